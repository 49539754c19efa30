' Checks whether one source column with a FoxPro type name can be mapped onto a destination
' column, using the rule set picked by the module-level destination name DDB_Renamed. The function
' returns an empty string when the pairing is accepted and message text naming both columns and
' both types when it is not. For a FoxPro destination it also checks the destination column name
' and character width, reading the module-level VFPDirDBC setting. Any non-empty result marks a
' failed mapping, and the text is ready to show as is.
Partial Module MapValidation
    ''' <summary>
    ''' SCN and DCN are printed as the source and destination column names and SDT and DDT as the
    ''' two type names. DCW is read only for a FoxPro destination, and SCW, SDEC and DDEC take no
    ''' part in the result.
    ''' </summary>
    Function FoxproSrcMapping(ByVal SCN As String, ByVal DCN As String, ByVal SDT As String, ByVal DDT As String, ByVal SCW As Integer, _
                              ByVal DCW As Integer, ByVal SDEC As Integer, ByVal DDEC As Integer) As String
        ' The result starts empty, and each accepting branch assigns it to itself, so it stays
        ' empty. If DDB_Renamed matches none of the names below, or SDT matches no listed source
        ' type in the chosen branch, the empty string is returned and the mapping counts as
        ' accepted.
        FoxproSrcMapping = ""
        ' The destination type is normalised once so that every branch compares upper-case text
        ' with no outer spaces; "  varchar2 " becomes "VARCHAR2". Inner spaces are kept, which
        ' matters for the two-word "LONG RAW" test.
        Dim DDT1 As String = UCase(Trim(DDT))
        ' Each case is an exact literal, including the mixed-case "MySQL", so the destination name
        ' must arrive in that form.
        Select Case DDB_Renamed
            Case "ACCESS"
                ' Only this branch trims SDT before upper-casing it; the other branches upper-case
                ' it as given.
                Select Case UCase(Trim(SDT))
                    'SDT Left String represents Source Common Foxpro DataTypes
                    Case "NUMERIC", "INTEGER", "LONG", "DOUBLE", "CURRENCY"
                        'DDT1 Left String represents Access DataTypeS
                        If DDT1 = "LONG" Or DDT1 = "NUMERIC" Or DDT1 = "DOUBLE" Or DDT1 = "INTEGER" Or DDT1 = "SINGLE" Or DDT1 = "CURRENCY" Or DDT1 = "TEXT" Or DDT1 = "MEMO" Then
                            ' FoxPro numeric types are accepted into any Access numeric type and
                            ' also into TEXT or MEMO.
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            ' The message starts with a line break and prints SDT and DDT as
                            ' passed in, not in their normalised form. For example, NUMERIC to
                            ' DATETIME gives lines for "Invalid Datatype Mapping.", both column
                            ' names, "Source Datatype:NUMERIC" and "Dest. Datatype:DATETIME".
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    ' Character and memo sources may go only to the two Access text types, never
                    ' to a numeric type.
                    Case "CHARACTER", "MEMO"
                        'DDT1 Left String represents Access DataTypeS
                        If DDT1 = "TEXT" Or DDT1 = "MEMO" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                              "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                              "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    ' A datetime source has exactly one accepted Access target.
                    Case "DATETIME"
                        'DDT1 Left String represents Access DataTypeS
                        If DDT1 = "DATETIME" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                              "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                              "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    ' Only GENERAL is listed for Access. A MEMOBIN source matches no case here, so
                    ' it returns an empty result.
                    Case "GENERAL"
                        'DDT1 Left String represents Access DataTypeS
                        If DDT1 = "BINARY" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                                      "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                                      "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                End Select
            Case "ORACLE"
                ' SDT is upper-cased without trimming in this branch.
                Select Case UCase(SDT)
                    Case "NUMERIC", "INTEGER", "LONG", "DOUBLE", "CURRENCY"
                        ' Numeric sources are accepted into NUMBER and into the listed character
                        ' types, including LONG.
                        If DDT1 = "NUMBER" Or DDT1 = "VARCHAR2" Or DDT1 = "CHAR" Or DDT1 = "VARCHAR" Or DDT1 = "CLOB" Or DDT1 = "LONG" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                                                "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                                                "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    Case "CHARACTER", "MEMO"
                        ' Character and memo sources may also go to the national character types
                        ' NCHAR, NVARCHAR and NVARCHAR2 and to NCLOB.
                        If DDT1 = "VARCHAR2" Or DDT1 = "CHAR" Or DDT1 = "VARCHAR" Or DDT1 = "CLOB" Or DDT1 = "NCLOB" Or DDT1 = "LONG" Or _
                                DDT1 = "NCHAR" Or DDT1 = "NVARCHAR" Or DDT1 = "NVARCHAR2" Then ' DDT Left String represents oracle dest dt 
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                                "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                                "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    ' The only accepted Oracle target for DATETIME is DATE.
                    Case "DATETIME"
                        If DDT1 = "DATE" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                                  "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                                  "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    Case "GENERAL", "MEMOBIN"
                        ' "LONG RAW" matches only with a single inner space, because DDT1 was
                        ' trimmed at the ends only.
                        If DDT1 = "LONG RAW" Or DDT1 = "BLOB" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                                   "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                                   "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If

                End Select
            ' A FoxPro destination runs the name and width checks first. Their message replaces
            ' the empty start value and is not prefixed with a line break.
            Case "FOXPRO"
                ' The ElseIf chain reports at most one naming or width problem. With VFPDirDBC =
                ' "DIR", "CUSTOMER_NAME" (13 chars) gives the length message, and the later checks
                ' are skipped. With any other setting the length rule is not applied.
                If Len(DCN) > 10 And VFPDirDBC = "DIR" Then
                    FoxproSrcMapping = DCN & " Col. Name Length must be <= 10 Chars in Free table DBF File"
                ElseIf DDT1 = "CHARACTER" And DCW >= 255 Then
                    FoxproSrcMapping = "Character Column width must be <= 254 Col:" & DCN
                ElseIf InStr(1, DCN, " ") <> 0 Then
                    FoxproSrcMapping = "No Spaces Allowed in Column Names. Col:" & DCN
                End If
                ' The type check runs after the name checks and appends its text. One result can
                ' therefore hold a name message, a line break, and then the datatype message.
                Select Case UCase(SDT)
                    Case "NUMERIC", "INTEGER", "LONG", "DOUBLE", "CURRENCY"
                        ' Unlike the other destinations, a FoxPro destination accepts numeric
                        ' sources only into its own numeric types, with no text fallback.
                        If DDT1 = "NUMERIC" Or DDT1 = "INTEGER" Or DDT1 = "LONG" Or DDT1 = "DOUBLE" Or DDT1 = "CURRENCY" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    ' Character and memo sources may each be written to either CHARACTER or MEMO.
                    Case "CHARACTER", "MEMO"
                        If DDT1 = "CHARACTER" Or DDT1 = "MEMO" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    Case "DATETIME"
                        If DDT1 = "DATETIME" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                    ' GENERAL and MEMOBIN are interchangeable, so either source type may go to
                    ' either destination type.
                    Case "GENERAL", "MEMOBIN"
                        If DDT1 = "GENERAL" Or DDT1 = "MEMOBIN" Then
                            FoxproSrcMapping = FoxproSrcMapping
                        Else
                            FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End If
                End Select
            Case "MySQL"
                Select Case UCase(SDT)
                    Case "NUMERIC", "INTEGER", "LONG", "DOUBLE", "CURRENCY"
                        ' Here the destination type is picked with Select Case, so only a listed
                        ' type can leave the result empty.
                        Select Case DDT1
                            Case "BIT", "TINYINT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL", "INT"
                                FoxproSrcMapping = FoxproSrcMapping
                            ' This second accepting case also lets numeric sources go into MySQL
                            ' text types. It has the same effect as the case above, leaving the
                            ' result unchanged.
                            Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select
                    ' Character and memo sources are limited to the text types, so a numeric
                    ' target such as INT is rejected.
                    Case "CHARACTER", "MEMO"
                        Select Case DDT1
                            Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select
                    Case "DATETIME"
                        Select Case DDT1
                            ' A FoxPro DATETIME may map to a date-only, time-only or combined
                            ' MySQL type; all four are accepted alike.
                            Case "DATE", "TIMESTAMP", "TIME", "DATETIME"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select
                    Case "GENERAL", "MEMOBIN"
                        Select Case DDT1
                            ' Binary FoxPro types are accepted only into the four BLOB sizes.
                            Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select

                End Select
            Case "MSSQL"
                Select Case UCase(SDT)
                    'SDT Left String represents Source Common Foxpro DataTypes
                    Case "NUMERIC", "INTEGER", "LONG", "DOUBLE", "CURRENCY"
                        'DDT1 Left String represents MsSql DataTypeS
                        Select Case DDT1
                            ' Numeric sources are accepted into any of these SQL Server numeric
                            ' types, both exact and approximate.
                            Case "BIGINT", "INT", "FLOAT", "REAL", "MONEY", "SMALLINT", "NUMERIC", "DECIMAL", "TINYINT", "SMALLMONEY"
                                FoxproSrcMapping = FoxproSrcMapping
                            ' Numeric sources are also accepted into the character types,
                            ' including the national ones.
                            Case "TEXT", "CHAR", "NCHAR", "NVARCHAR", "VARCHAR", "NTEXT"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select
                    Case "CHARACTER", "MEMO"
                        Select Case DDT1
                            ' For character and memo sources, only the character types are
                            ' accepted.
                            Case "TEXT", "CHAR", "NCHAR", "NVARCHAR", "VARCHAR", "NTEXT"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select
                    Case "DATETIME"
                        Select Case DDT1
                            ' TIMESTAMP is accepted for a datetime source along with the three
                            ' date-and-time types.
                            Case "DATETIME", "DATETIME2", "SMALLDATETIME", "TIMESTAMP"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select
                    Case "GENERAL", "MEMOBIN"
                        Select Case DDT1
                            ' GENERAL and MEMOBIN sources are accepted only into BINARY, VARBINARY
                            ' or IMAGE.
                            Case "BINARY", "VARBINARY", "IMAGE"
                                FoxproSrcMapping = FoxproSrcMapping
                            Case Else
                                FoxproSrcMapping = FoxproSrcMapping & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & _
                                               "Src Col Name :" & SCN & vbCrLf & "Dest Col Name:" & DCN & vbCrLf & _
                                               "Source Datatype:" & SDT & vbCrLf & "Dest. Datatype:" & DDT
                        End Select


                End Select
        End Select
    End Function

End Module
