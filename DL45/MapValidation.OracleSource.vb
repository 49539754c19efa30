' Validates one proposed column mapping from a source whose type names include NUMBER, VARCHAR2,
' CLOB and LONG RAW, against the destination family chosen by the shared value DDB_Renamed.
' OrclSrcMapping builds its result as a string: empty means the mapping passed, and anything else
' is readable text describing each problem found. For some destinations a name or width check runs
' first and may set a message. The source-type check then keeps that message and appends a
' mismatch block when the destination type is not in the allowed list for that source type. The
' result depends on DDB_Renamed and, for FOXPRO, on VFPDirDBC, both set outside this function.
Partial Module MapValidation
    ''' <summary>
    ''' The return value starts empty and is only ever set or appended to, so any non-empty result
    ''' means at least one check failed.
    ''' </summary>
    Public Function OrclSrcMapping(ByVal SCN As String, ByVal DCN As String, ByVal SDT As String, ByVal DDT As String, ByVal SCW As Integer, ByVal DCW As Integer, ByVal SDEC As Integer, ByVal DDEC As Integer) As String
        ' Empty string is the success value. If DDB_Renamed matches none of the branches below,
        ' this is what is returned, whatever the types are.
        OrclSrcMapping = ""
        Dim DestDT As String

        ' The destination type is trimmed and upper-cased once, so the comparisons accept input
        ' like " numeric". The messages still print the raw DDT and SDT text.
        DestDT = UCase(Trim(DDT))
        ' DDB_Renamed is used without UCase or Trim, unlike the type names, so its value must
        ' match one of the labels as written, including the mixed-case MySQL.
        Select Case DDB_Renamed
            Case "FOXPRO"

                'Column Name len must be <= 10 chars in Free table
                If Len(DCN) > 10 And VFPDirDBC = "DIR" Then
                    ' The checks form one ElseIf chain, so only the first failure is reported. For
                    ' example, with VFPDirDBC = "DIR", DCN "CUSTOMER_NAME" (13 chars) and DCW 300
                    ' on a CHARACTER column, only the length message is set. When VFPDirDBC is
                    ' anything else, long names pass.
                    OrclSrcMapping = DCN & " Col. Name Length must be <= 10 Chars in Free table DBF File"

                    'Character Col Width must be < 255
                ElseIf DestDT = "CHARACTER" And DCW > 255 Then
                    ' Width 255 passes and 256 sets this message, since the test is DCW > 255.
                    OrclSrcMapping = "Character Column width must be < 255 Col:" & DCN
                    'Numeric Col Width must be <= 20 Chars
                ElseIf DestDT = "NUMERIC" And DCW > 20 Then
                    ' Same pattern: a NUMERIC width of 20 passes and 21 fails. Other destination
                    ' types skip both width checks.
                    OrclSrcMapping = "Numeric Column width must be <= 20 Col:" & DCN

                    'No Spaces Allowed in Column Name
                ElseIf InStr(1, DCN, " ") Then
                    ' InStr returns the 1-based position of the first space, or 0 if there is
                    ' none. Any non-zero position counts as True, so "ORDER DATE" (space at 6)
                    ' fails here.
                    OrclSrcMapping = "No Spaces Allowed in Column Names. Col:" & DCN
                End If

                ' The source type is normalised the same way as DestDT. There is no Case Else, so
                ' a source type not listed, such as TIMESTAMP or RAW in this branch, adds no
                ' mismatch text. The result is then whatever the checks above left.
                Select Case UCase(Trim(SDT)) 'Source Data Type

                    Case "NUMBER"
                        If DestDT = "NUMERIC" Or DestDT = "INTEGER" Or DestDT = "CURRENCY" Or DestDT = "DOUBLE" Or DestDT = "SINGLE" _
                        Or DestDT = "CHARACTER" Or DestDT = "MEMO" Then
                            ' The self-assignment keeps any message set by the name and width
                            ' checks, so an allowed type adds nothing.
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            ' Mismatch text is appended with a leading vbNewLine, so when the
                            ' earlier checks passed, the result begins with a line break. For
                            ' example, NUMBER to DATE returns vbNewLine & "Invalid Datatype
                            ' Mapping." followed by the four labelled lines.
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' String sources may only land in CHARACTER or MEMO. Unlike NUMBER, no numeric
                    ' destination is accepted.
                    Case "VARCHAR", "VARCHAR2", "NCHAR", "NVARCHAR", "NVARCHAR2"
                        If DestDT = "CHARACTER" Or DestDT = "MEMO" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' Long text sources are narrower still: MEMO is the only accepted destination,
                    ' so CHARACTER fails whatever DCW is.
                    Case "LONG", "CLOB"
                        If DestDT = "MEMO" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    ' Binary sources go to GENERAL or MEMOBIN only.
                    Case "LONG RAW", "BLOB"
                        If DestDT = "GENERAL" Or DestDT = "MEMOBIN" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    ' DATE accepts either DATE or DATETIME as the destination.
                    Case "DATE"
                        If DestDT = "DATE" Or DestDT = "DATETIME" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                End Select

            ' The ACCESS branch runs no name-length, space or width checks. Its result can only
            ' come from the mismatch block, and when set it always starts with vbNewLine.
            Case "ACCESS"

                Select Case UCase(Trim(SDT)) 'Source Data Type

                    ' NUMBER accepts the listed numeric names plus TEXT and MEMO. LONG appears
                    ' here as an accepted destination name, separate from the LONG source case
                    ' below.
                    Case "NUMBER"
                        If DestDT = "LONG" Or DestDT = "FLOAT" Or DestDT = "INTEGER" Or DestDT = "CURRENCY" Or DestDT = "DOUBLE" Or DestDT = "SINGLE" _
                        Or DestDT = "TEXT" Or DestDT = "MEMO" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    Case "VARCHAR", "VARCHAR2", "NCHAR", "NVARCHAR", "NVARCHAR2"
                        If DestDT = "TEXT" Or DestDT = "MEMO" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    Case "LONG", "CLOB"
                        If DestDT = "MEMO" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    ' Binary sources map to BINARY or MEMOBIN. GENERAL, accepted in the FOXPRO
                    ' branch, fails here.
                    Case "LONG RAW", "BLOB"
                        If DestDT = "BINARY" Or DestDT = "MEMOBIN" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "DATE"
                        If DestDT = "DATE" Or DestDT = "DATETIME" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select


            ' This branch runs a name check with its own limit, then the same per-source-type list
            ' approach.
            Case "ORACLE"
                'Column Name len must be <= 30 chars
                If Len(DCN) > 30 Then
                    ' The limit allows exactly 30 characters (Len > 30 fails at 31). Unlike the
                    ' other messages, this one does not include the column name.
                    OrclSrcMapping = "Column Name must be less than 30 Chars"

                    'No Spaces Allowed in Column Name
                ElseIf InStr(1, DCN, " ") Then
                    ' Reached only when the name length passes, and uses the same space test as
                    ' the FOXPRO branch.
                    OrclSrcMapping = "No Spaces Allowed in Column Names. Col:" & DCN
                End If

                ' This branch has the widest source list: RAW gets its own case, and NCLOB is
                ' grouped with the short string types.
                Select Case UCase(Trim(SDT)) 'Source Data Type

                    Case "NUMBER"
                        If DestDT = "NUMBER" Or DestDT = "VARCHAR2" Or DestDT = "VARCHAR" Or DestDT = "CHAR" Or DestDT = "LONG" Or DestDT = "CLOB" Or DestDT = "NCLOB" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' NCLOB as a source is handled here, while CLOB falls into the LONG case
                    ' below. Both cases accept the same six destinations.
                    Case "VARCHAR", "VARCHAR2", "NCHAR", "NVARCHAR2", "NVARCHAR", "NCLOB"
                        If DestDT = "VARCHAR2" Or DestDT = "VARCHAR" Or DestDT = "CHAR" Or DestDT = "LONG" Or DestDT = "CLOB" Or DestDT = "NCLOB" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    Case "LONG", "CLOB"
                        If DestDT = "VARCHAR2" Or DestDT = "VARCHAR" Or DestDT = "CHAR" Or DestDT = "LONG" Or DestDT = "CLOB" Or DestDT = "NCLOB" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' Binary data may stay binary only: BLOB or LONG RAW.
                    Case "LONG RAW", "BLOB"
                        If DestDT = "BLOB" Or DestDT = "LONG RAW" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                             vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' Only DATE is allowed. DATETIME, accepted by the FOXPRO and ACCESS branches,
                    ' fails for this destination.
                    Case "DATE"
                        If DestDT = "DATE" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' RAW may become RAW or a character type (VARCHAR2 or CHAR), but not VARCHAR,
                    ' which the other string cases here accept.
                    Case "RAW"
                        If DestDT = "RAW" Or DestDT = "VARCHAR2" Or DestDT = "CHAR" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                End Select


            ' The lists in this branch mix type names from several destinations, as the inline
            ' comments mark, so a type passes if it appears in any of them. TIMESTAMP is
            ' recognised as a source type only here and in the MSSQL branch.
            Case "MySQL"  'also includes the mapping with other DBs

                Select Case UCase(Trim(SDT)) 'Source Data Type

                    ' NUMBER passes through either of two lists. Both outcomes leave the result
                    ' unchanged, so the split only groups the names.
                    Case "NUMBER"

                        'MySQL
                        If DestDT = "BIT" Or DestDT = "TINYINT" Or DestDT = "SMALLINT" _
                        Or DestDT = "MEDIUMINT" Or DestDT = "BIGINT" Or DestDT = "INTEGER" _
                        Or DestDT = "FLOAT" Or DestDT = "DOUBLE" Or DestDT = "DECIMAL" _
                        Or DestDT = "INT" Then
                            OrclSrcMapping = OrclSrcMapping
                            'MSSQL and Oracle
                        ElseIf DestDT = "VARCHAR" Or DestDT = "VARCHAR2" _
                        Or DestDT = "LONG" Or DestDT = "CLOB" Or DestDT = "NCLOB" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' Eight string-like source types share one list. LONG and CLOB are treated
                    ' like VARCHAR2 here, with no separate long-text rule.
                    Case "VARCHAR", "VARCHAR2", _
                         "LONG", "CLOB", "NCLOB", _
                         "NCHAR", "NVARCHAR", "NVARCHAR2"

                        'MySQL
                        If DestDT = "TEXT" Or DestDT = "CHAR" Or DestDT = "NCHAR" Or DestDT = "NVARCHAR" _
                        Or DestDT = "VARCHAR" Or DestDT = "TINYTEXT" Or DestDT = "MEDIUMTEXT" _
                        Or DestDT = "LONGTEXT" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' RAW joins LONG RAW and BLOB, so a RAW source may map to any of the six
                    ' binary names.
                    Case "LONG RAW", "BLOB", "RAW"
                        'MSSQL and MySQL
                        If DestDT = "TINYBLOB" Or DestDT = "MEDIUMBLOB" Or DestDT = "LONGBLOB" Or DestDT = "BLOB" Or _
                        DestDT = "VARBINARY" Or DestDT = "BINARY" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' DATE and TIMESTAMP sources accept the same four temporal destinations,
                    ' including TIME.
                    Case "DATE", "TIMESTAMP"
                        If DestDT = "DATE" Or DestDT = "TIMESTAMP" Or DestDT = "TIME" Or DestDT = "DATETIME" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select


            ' Built the same way as the MySQL branch, but with destination names such as MONEY,
            ' NTEXT and IMAGE.
            Case "MSSQL"  'also includes the mapping with other DBs

                Select Case UCase(Trim(SDT)) 'Source Data Type

                    ' NUMBER accepts nine numeric names. BIGINT and BIT, accepted in the MySQL
                    ' branch, fail here.
                    Case "NUMBER"

                        'MSSQL
                        If DestDT = "INT" Or DestDT = "FLOAT" Or DestDT = "REAL" Or DestDT = "MONEY" Or _
                            DestDT = "SMALLINT" Or DestDT = "NUMERIC" Or DestDT = "DECIMAL" Or DestDT = "TINYINT" Or _
                            DestDT = "SMALLMONEY" Then
                            OrclSrcMapping = OrclSrcMapping
                            'MySQL and Oracle
                        ElseIf DestDT = "TEXT" Or DestDT = "CHAR" Or DestDT = "NCHAR" _
                        Or DestDT = "NVARCHAR" Or DestDT = "VARCHAR" Or DestDT = "NTEXT" Then
                            ' A number may also land in any of the six text types; VARCHAR2 is not
                            ' among them.
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' The same eight string-like sources as the MySQL branch are checked against
                    ' six text types.
                    Case "VARCHAR", "VARCHAR2", _
                         "LONG", "CLOB", "NCLOB", _
                         "NCHAR", "NVARCHAR", "NVARCHAR2"

                        'MSSQL and MySQL
                        If DestDT = "TEXT" Or DestDT = "CHAR" Or DestDT = "NCHAR" _
                        Or DestDT = "NVARCHAR" Or DestDT = "VARCHAR" Or DestDT = "NTEXT" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' Binary sources accept BINARY, VARBINARY or IMAGE. BLOB as a destination
                    ' fails here.
                    Case "LONG RAW", "BLOB", "RAW"
                        'MSSQL and MySQL
                        If DestDT = "BINARY" Or DestDT = "VARBINARY" Or DestDT = "IMAGE" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If

                    ' DATE is not itself an accepted destination here; only the four
                    ' datetime-family names pass, for both DATE and TIMESTAMP sources.
                    Case "DATE", "TIMESTAMP"
                        If DestDT = "DATETIME" Or DestDT = "DATETIME2" Or DestDT = "SMALLDATETIME" Or _
                        DestDT = "TIMESTAMP" Then
                            OrclSrcMapping = OrclSrcMapping
                        Else
                            OrclSrcMapping = OrclSrcMapping & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & _
                                              vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select

        End Select


    End Function

End Module
