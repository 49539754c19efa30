' Checks whether one column mapping from a Microsoft SQL Server source to the destination engine
' named by the module-level DDB_Renamed is allowed, and returns the problems as text. An empty
' return means no problem was found. For FoxPro the column name and width are checked first, and
' the datatype pairing is then checked for every engine. Each destination branch groups source
' types into families (numeric, text, binary, date) and lists the destination types each family
' accepts. VFPDirDBC, also read here and not set, decides whether the FoxPro name-length limit
' applies.
Partial Module MapValidation
    Public Function MSSQLSrcMapping(SCN As String, DCN As String, SDT As String, DDT As String, SCW As Integer, DCW As Integer, SDEC As Integer, DDEC As Integer) As String
        ' Start with an empty result so that a destination whose name is not listed, or a mapping
        ' that passes every check, returns an empty string.
        MSSQLSrcMapping = ""
        Dim DDT1 As String
        ' The destination type is trimmed and upper-cased once, so " numeric " matches "NUMERIC".
        ' The messages still show the raw DDT and SDT as the caller passed them.
        DDT1 = UCase(Trim(DDT))
        ' Only the four literal engine names below are handled, and the value must match one of
        ' them exactly as written.
        Select Case DDB_Renamed
            Case "FOXPRO"
                ' The ElseIf chain plainly assigns the result, so only the first failing rule is
                ' reported. For example, with DCN "Order Total" (11 chars) and VFPDirDBC "DIR",
                ' only the length message is returned and the space rule is not reached.
                If Len(DCN) > 10 And VFPDirDBC = "DIR" Then
                    MSSQLSrcMapping = DCN & " Col. Name Length must be <= 10 Chars in Free table DBF File"
                ElseIf DDT1 = "CHARACTER" And DCW > 255 Then
                    MSSQLSrcMapping = "Character Column width must be <= 255 Col:" & DCN
                ElseIf DDT1 = "NUMERIC" And DCW > 20 Then
                    MSSQLSrcMapping = "Numeric Column width must be <= 20 Col:" & DCN
                ElseIf InStr(1, DCN, " ") Then
                    MSSQLSrcMapping = "No Spaces Allowed in Column Names. Col:" & DCN
                End If
                ' Datatype errors are appended to whatever the name and width checks produced, so
                ' one call can return both kinds. An appended message begins with a newline even
                ' when nothing came before it.
                Select Case UCase(Trim(SDT))
                    Case "BIGINT", "INT", "FLOAT", "MONEY", "DECIMAL", "NUMERIC", "REAL", "SMALLINT", "SMALLMONEY", "TINYINT", "UNIQUEIDENTIFIER"
                        Select Case DDT1
                            ' An empty Case arm is how an accepted pairing is expressed: it
                            ' matches and does nothing, which leaves the result unchanged.
                            Case "NUMERIC", "INTEGER", "CURRENCY", "DOUBLE", "SINGLE"
                            ' Numeric sources may also land in FoxPro character or memo columns,
                            ' so widening a number into text is not reported.
                            Case "CHARACTER", "MEMO"
                            Case Else
                                ' Example: SDT "int" with DDT "Date" gives DDT1 "DATE", which is
                                ' in neither list, so the five-line mismatch block is appended.
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "CHAR", "NCHAR", "NVARCHAR", "NTEXT", "TEXT", "VARCHAR"
                        Select Case DDT1
                            Case "CHARACTER", "MEMO"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT

                        End Select
                    Case "BINARY", "IMAGE", "VARBINARY"
                        Select Case DDT1
                            ' Binary and image sources are only accepted into FoxPro GENERAL or
                            ' MEMOBIN columns.
                            Case "GENERAL", "MEMOBIN"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT

                        End Select
                    ' Source types not named in any Case, such as BIT in the FoxPro branch, fall
                    ' through the outer Select and add no message.
                    Case "DATETIME", "SMALLDATETIME", "TIMESTAMP"
                        Select Case DDT1
                            Case "DATETIME", "DATE"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT

                        End Select
                End Select
            ' Access has no name or width checks, only the datatype pairing table.
            Case "ACCESS"
                Select Case UCase(Trim(SDT))
                    Case "BIGINT", "INT", "FLOAT", "MONEY", "DECIMAL", "NUMERIC", "REAL", "SMALLINT", "SMALLMONEY", "TINYINT", "UNIQUEIDENTIFIER"
                        Select Case DDT1
                            ' For Access the numeric family accepts numeric, text and memo
                            ' destinations in one list.
                            Case "LONG", "INTEGER", "CURRENCY", "DOUBLE", "SINGLE", "TEXT", "MEMO", "NUMERIC"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "CHAR", "NCHAR", "NVARCHAR", "NTEXT", "TEXT", "VARCHAR"
                        Select Case DDT1
                            Case "TEXT", "MEMO"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    ' BIT is listed only in the Access branch, where it must map to BOOLEAN.
                    Case "BIT"
                        Select Case DDT1
                            Case "BOOLEAN"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "BINARY", "IMAGE", "VARBINARY"
                        Select Case DDT1
                            Case "BINARY", "MEMOBIN"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "DATETIME", "SMALLDATETIME", "TIMESTAMP"
                        Select Case DDT1
                            Case "DATETIME", "DATE"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                End Select
            Case "ORACLE"
                If Len(DCN) > 30 Then
                ElseIf InStr(1, DCN, " ") Then
                End If
                ' For Oracle only the datatype table decides the result, so the returned text
                ' contains nothing but mismatch blocks.
                Select Case UCase(Trim(SDT))
                    Case "BIGINT", "INT", "FLOAT", "MONEY", "DECIMAL", "NUMERIC", "REAL", "SMALLINT", "SMALLMONEY", "TINYINT", "UNIQUEIDENTIFIER"
                        Select Case DDT1
                            Case "NUMBER"
                            ' Numbers may also go into Oracle character and large-text types,
                            ' which the code treats as valid.
                            Case "CHAR", "VARCHAR", "VARCHAR2", "LONG", "CLOB"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    ' NVARCHAR2 appears as a source type only in this branch.
                    Case "CHAR", "NCHAR", "NVARCHAR", "NTEXT", "TEXT", "VARCHAR", "NVARCHAR2"
                        Select Case DDT1
                            Case "CHAR", "NCHAR", "VARCHAR", "NVARCHAR", "VARCHAR2", "NVARCHAR2", "LONG", "CLOB", "NCLOB"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "BINARY", "IMAGE", "VARBINARY"
                        Select Case DDT1
                            ' "LONG RAW" contains a space, so it matches only if the caller passes
                            ' it with exactly one inner space, since Trim removes only leading and
                            ' trailing blanks.
                            Case "LONG RAW", "BLOB"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "DATETIME", "SMALLDATETIME", "TIMESTAMP"
                        Select Case DDT1
                            Case "DATETIME", "DATE", "TIMESTAMP"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                End Select

            ' This engine name is compared in mixed case, unlike the all-caps names above.
            Case "MySQL"
                Select Case UCase(Trim(SDT))
                    Case "BIGINT", "INT", "FLOAT", "MONEY", "DECIMAL", "NUMERIC", "REAL", "SMALLINT", "SMALLMONEY", "TINYINT", "UNIQUEIDENTIFIER"
                        Select Case DDT1
                            ' Any MySQL integer, float or decimal type accepts the numeric family.
                            Case "TINYINT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL", "INT"
                            ' Text destinations are accepted as well, and the assignment leaves
                            ' the result unchanged.
                            Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                                MSSQLSrcMapping = MSSQLSrcMapping
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "CHAR", "NCHAR", "NVARCHAR", "NTEXT", "TEXT", "VARCHAR"
                        Select Case DDT1
                            ' Destinations listed here are the ones accepted for text sources, and
                            ' every other destination type appends the mismatch block.
                            Case "TEXT", "VARCHAR", "CHAR", "NVARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "TINYINT", "NCHAR"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "BINARY", "IMAGE", "VARBINARY"
                        Select Case DDT1
                            ' Binary sources must map to one of the four MySQL BLOB sizes.
                            Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "DATETIME", "SMALLDATETIME", "TIMESTAMP"
                        Select Case DDT1
                            ' Date and time sources are accepted into any of the four MySQL
                            ' temporal types listed, TIME included.
                            Case "DATE", "TIMESTAMP", "TIME", "DATETIME"
                            Case Else
                                MSSQLSrcMapping = MSSQLSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                End Select
        End Select
        ' The caller can test the returned string for emptiness to decide whether the mapping is
        ' valid.
        Return MSSQLSrcMapping
    End Function

End Module
