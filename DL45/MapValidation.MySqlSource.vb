' Checks whether one source column, typed with MySQL type names such as TINYINT, MEDIUMTEXT or
' LONGBLOB, may be copied into a destination column of the target database named by DDB_Renamed,
' and reports the problems as text. MySqlSrcMapping first branches on DDB_Renamed, then on the
' trimmed, upper-cased source type, and each branch accepts only a fixed set of destination type
' names. Failures are appended to one string, so an empty result means the mapping passed. For the
' FoxPro target, a column-name or width rule can add a message before the type check. The function
' reads DDB_Renamed and VFPDirDBC and changes no shared state.
Partial Module MapValidation

    ''' <summary>
    ''' The checks use SCN and DCN (column names), SDT and DDT (type names) and DCW (destination
    ''' width); the result is the accumulated message text.
    ''' </summary>
    Public Function MySqlSrcMapping(ByVal SCN As String, ByVal DCN As String, ByVal SDT As String, ByVal DDT As String, ByVal SCW As Integer, ByVal DCW As Integer, ByVal SDEC As Integer, ByVal DDEC As Integer) As String
        ' Starts empty, and every accepting path leaves it untouched, so an empty return means no
        ' rule failed.
        Dim validstring As String = ""
        ' Computed once so that destination comparisons ignore case and surrounding spaces; for
        ' example " memo " becomes "MEMO" and matches.
        Dim uddt As String = UCase(Trim(DDT))
        ' A DDB_Renamed value that matches none of the five Case labels skips every check and
        ' returns the empty string. Within a target, a source type that matches no Case label also
        ' adds nothing.
        Select Case DDB_Renamed
            Case "FOXPRO"
                ' The name-length rule applies only when VFPDirDBC is "DIR". Len counts every
                ' character, including spaces, so "ORDER_TOTAL" (11 characters) fails here.
                If Len(DCN) > 10 And VFPDirDBC = "DIR" Then
                    validstring = DCN & " Col. Name Length must be <= 10 Chars in Free table DBF File"
                ElseIf UCase(Trim(DDT)) = "CHARACTER" And DCW >= 255 Then
                    validstring = "Character Column width must be <= 254 Col:" + DCN
                ElseIf UCase(Trim(DDT)) = "NUMERIC" And DCW > 20 Then
                    validstring = "Numeric Column width must be <= 20 Col:" + DCN
                ElseIf InStr(1, DCN, " ") <> 0 Then
                    validstring = "No Spaces Allowed in Column Names. Col:" + DCN
                End If
                ' The type check runs whatever the name and width rules found, and it appends. The
                ' result can therefore hold two messages, for example a width message followed by
                ' a mapping message.
                Select Case UCase(Trim(SDT))
                    ' Numeric sources may land in FoxPro numeric types or be stored as text in
                    ' CHARACTER or MEMO.
                    Case "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL"
                        If uddt = "BIGINT" Or uddt = "NUMERIC" Or uddt = "INTEGER" Or uddt = "CURRENCY" Or uddt = "DOUBLE" Or uddt = "SINGLE" Or uddt = "CHARACTER" Or uddt = "MEMO" Then
                            ' Assigning the string to itself leaves the accumulated text
                            ' unchanged; this is the accept path throughout the function.
                            validstring = validstring
                        Else
                            ' Each message begins with a line break, so even a lone message starts
                            ' on a new line. It shows SDT and DDT as passed, not upper-cased. For
                            ' example, SDT "double" with DDT "date" gives uddt "DATE", which is
                            ' not in the list, so the text ends "Source Datatype:double" and
                            ' "Dest. Datatype:date".
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    ' BIT and TINYINT may map to LOGICAL as well as to integer, floating and text
                    ' types, but not to NUMERIC or BIGINT.
                    Case "BIT", "TINYINT"
                        If uddt = "LOGICAL" Or uddt = "INTEGER" Or uddt = "LONG" Or uddt = "DOUBLE" Or uddt = "SINGLE" Or uddt = "CHARACTER" Or uddt = "MEMO" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    ' TIME is grouped with the text sources, so it must land in CHARACTER or MEMO.
                    Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "TIME"
                        If uddt = "CHARACTER" Or uddt = "MEMO" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    ' Binary sources are accepted only into GENERAL or MEMOBIN.
                    Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                        If uddt = "GENERAL" Or uddt = "MEMOBIN" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT

                        End If
                    ' Date and time-stamp sources are accepted only into DATE or DATETIME.
                    Case "DATE", "TIMESTAMP", "DATETIME"
                        If uddt = "DATE" Or uddt = "DATETIME" Then
                            validstring = validstring
                        Else
                            ' Chr(13) followed by Chr(10) is the same CR LF pair as vbNewLine, so
                            ' this message has the same layout as the others.
                            validstring = validstring + Chr(13) & Chr(10) + "Invalid Datatype Mapping." + Chr(13) + Chr(10) + "Src Col Name :" + SCN + Chr(13) + Chr(10) + "Dest Col Name:" + DCN + Chr(13) + Chr(10) + "Source Datatype:" + SDT + Chr(13) + Chr(10) + "Dest. Datatype:" + DDT
                        End If

                End Select
            ' The Access target has no name or width rules, so at most one message can be
            ' returned.
            Case "ACCESS"
                Select Case UCase(Trim(SDT))
                    ' This list also accepts "INT". Numeric sources go to Access numeric types or
                    ' to TEXT or MEMO.
                    Case "INT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL"
                        If uddt = "LONG" Or uddt = "INTEGER" Or uddt = "CURRENCY" Or uddt = "DOUBLE" Or uddt = "NUMERIC" Or uddt = "SINGLE" Or uddt = "TEXT" Or uddt = "MEMO" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    ' BOOLEAN is the Access counterpart of LOGICAL used in the FoxPro branch.
                    Case "BIT", "TINYINT"
                        If uddt = "BOOLEAN" Or uddt = "INTEGER" Or uddt = "SINGLE" Or uddt = "LONG" Or uddt = "DOUBLE" Or uddt = "TEXT" Or uddt = "MEMO" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "TIME"
                        If uddt = "TEXT" Or uddt = "MEMO" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    ' Binary sources are accepted only into BINARY or MEMOBIN.
                    Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                        If uddt = "BINARY" Or uddt = "MEMOBIN" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    Case "DATE", "TIMESTAMP", "DATETIME"
                        If uddt = "DATE" Or uddt = "DATETIME" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                End Select
            ' The name-length and space tests below add no message, so only the type check can
            ' fill validstring for Oracle.
            Case "ORACLE"

                If Len(DCN) > 30 Then

                ElseIf InStr(1, DCN, " ") <> 0 Then

                End If
                ' "TIME" appears in both the text Case and the date Case. Select Case runs only
                ' the first match, so a TIME source is judged by the text rule: TIME to VARCHAR2
                ' passes, while TIME to DATE fails.
                Select Case UCase(Trim(SDT))
                    Case "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL"
                        ' Numeric sources go to NUMBER or to Oracle character and large-object
                        ' types.
                        If uddt = "NUMBER" Or uddt = "VARCHAR2" Or uddt = "VARCHAR" Or uddt = "CHAR" Or uddt = "LONG" Or uddt = "CLOB" Or uddt = "NCLOB" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    Case "BIT", "TINYINT"
                        If uddt = "NUMBER" Or uddt = "VARCHAR2" Or uddt = "VARCHAR" Or uddt = "CHAR" Or uddt = "LONG" Or uddt = "CLOB" Or uddt = "NCLOB" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "NTEXT", "NCHAR", "NVARCHAR", "TIME"

                        If uddt = "VARCHAR2" Or uddt = "VARCHAR" Or uddt = "CHAR" Or uddt = "LONG" Or uddt = "CLOB" Or uddt = "NCLOB" Or uddt = "NCHAR" Or uddt = "NVARCHAR" Or uddt = "NVARCHAR2" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                        ' "LONG RAW" contains an inner space. Trim removes only outer spaces, so
                        ' DDT must have exactly one space between the two words to match.
                        If uddt = "BLOB" Or uddt = "LONG RAW" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    Case "DATE", "DATETIME", "TIMESTAMP", "TIME"
                        If uddt = "DATE" Or uddt = "TIMESTAMP" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                    ' RAW is accepted only into RAW.
                    Case "RAW"
                        If uddt = "RAW" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If


                End Select
            ' For a MySQL target, each source family accepts any type from the same family, and
            ' numeric sources may also go to text types.
            Case "MySQL"

                Select Case UCase(Trim(SDT))
                    Case "BIT", "TINYINT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL", "INT"
                        ' The nested Select has two accepting Cases, and Case Else appends the
                        ' message. For example, SDT "int" with DDT "varchar" hits the second Case
                        ' and passes, while DDT "blob" reaches Case Else.
                        Select Case uddt
                            Case "BIT", "TINYINT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL", "INT"
                                validstring = validstring
                            Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                                validstring = validstring
                            Case Else
                                validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End Select

                    ' Text sources accept only the six MySQL text type names.
                    Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                        If uddt = "CHAR" Or uddt = "TEXT" Or uddt = "VARCHAR" Or uddt = "TINYTEXT" Or uddt = "MEDIUMTEXT" Or uddt = "LONGTEXT" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If

                    ' Blob sizes may be swapped freely, so a LONGBLOB source passes into TINYBLOB
                    ' too; no size is compared.
                    Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                        If uddt = "TINYBLOB" Or uddt = "MEDIUMBLOB" Or uddt = "LONGBLOB" Or uddt = "BLOB" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If

                    ' Any of the four date and time types may go into any of the four.
                    Case "DATE", "TIMESTAMP", "TIME", "DATETIME"
                        If uddt = "DATE" Or uddt = "TIMESTAMP" Or uddt = "TIME" Or uddt = "DATETIME" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                End Select
            ' For SQL Server, numeric sources are accepted into numeric types or the text types
            ' listed in the ElseIf.
            Case "MSSQL"
                Select Case UCase(Trim(SDT))
                    Case "BIT", "TINYINT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL", "INT", "UNSIGNEDINT"
                        If uddt = "BIGINT" Or uddt = "INT" Or uddt = "FLOAT" Or uddt = "REAL" Or uddt = "MONEY" Or uddt = "SMALLINT" Or uddt = "NUMERIC" Or uddt = "DECIMAL" Or uddt = "TINYINT" Or uddt = "SMALLMONEY" Or uddt = "BIT" Then
                            validstring = validstring
                        ElseIf uddt = "TEXT" Or uddt = "CHAR" Or uddt = "NCHAR" Or uddt = "NVARCHAR" Or uddt = "VARCHAR" Or uddt = "NTEXT" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If

                    ' Text sources, including TIME, go to SQL Server character types or to TIME.
                    Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "TIME"
                        If uddt = "TEXT" Or uddt = "CHAR" Or uddt = "NCHAR" Or uddt = "NVARCHAR" Or uddt = "VARCHAR" Or uddt = "NTEXT" Or uddt = "TIME" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If

                    ' Blob sources are accepted only into BINARY, VARBINARY or IMAGE.
                    Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                        If uddt = "BINARY" Or uddt = "VARBINARY" Or uddt = "IMAGE" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If

                    ' Date sources are accepted only into the five date and time names listed
                    ' here.
                    Case "DATE", "TIMESTAMP", "DATETIME"
                        If uddt = "DATETIME" Or uddt = "DATETIME2" Or uddt = "SMALLDATETIME" Or uddt = "TIMESTAMP" Or uddt = "TIME" Then
                            validstring = validstring
                        Else
                            validstring = validstring & vbNewLine + "Invalid Datatype Mapping." & vbNewLine + "Src Col Name :" + SCN + vbNewLine + "Dest Col Name:" + DCN + vbNewLine + "Source Datatype:" + SDT + vbNewLine + "Dest. Datatype:" + DDT
                        End If
                End Select
        End Select
        ' Returns "" when every check passed; otherwise it returns one or more messages, each
        ' preceded by a line break.
        Return validstring
    End Function

End Module
