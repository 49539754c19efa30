' Checks whether one column mapping from an Access source can be created in the chosen destination
' database, and returns readable error text instead of throwing. AccessSrcMapping reads the
' module-level destination kind DDB_Renamed, and for FoxPro also VFPDirDBC, so both must be set
' before it is called. For each destination it first applies any column-name and width rules. It
' then looks up the normalized source type and checks the destination type against the types
' allowed for it. An empty result means the mapping was accepted, and each rejection adds a block
' of lines that names both columns and both types.
Partial Module MapValidation

    ''' <summary>
    ''' Source and destination types are trimmed and upper-cased before comparison, so callers may
    ''' pass them in any case and with surrounding spaces. The error text repeats SDT and DDT
    ''' exactly as they were passed.
    ''' </summary>
    Public Function AccessSrcMapping(ByVal SCN As String, ByVal DCN As String, ByVal SDT As String, ByVal DDT As String, ByVal SCW As Integer, ByVal DCW As Integer, ByVal SDEC As Integer, ByVal DDEC As Integer) As String
        ' Stays empty when every check passes, so callers can treat an empty string as success.
        ' Messages are added to it, which lets one call report a width problem and a type problem
        ' together.
        Dim DstrDT As String = ""

        ' Upper-cased once here so every branch below compares against upper-case literals, while
        ' DDT keeps its original form for the message.
        Dim DestDT As String = UCase(Trim(DDT))
        ' A destination value that matches none of these cases skips every check, and the function
        ' returns an empty string.
        Select Case DDB_Renamed
            Case "FOXPRO"
                ' The name and width rules form one ElseIf chain, so at most one of these four
                ' messages appears, the first that applies. The 10-character name limit only
                ' applies when VFPDirDBC is DIR. These lines assign rather than append, and
                ' nothing is lost because DstrDT is still empty here.
                If Len(DCN) > 10 And VFPDirDBC = "DIR" Then
                    DstrDT = DCN & " Col. Name Length must be <= 10 Chars in Free table DBF File"
                ElseIf DestDT = "CHARACTER" And DCW > 255 Then
                    DstrDT = "Character Column width must be < 255 Col:" & DCN
                ElseIf DestDT = "NUMERIC" And DCW > 20 Then
                    DstrDT = "Numeric Column width must be <= 20 Col:" & DCN
                ElseIf InStr(1, DCN, " ") Then
                    DstrDT = "No Spaces Allowed in Column Names. Col:" & DCN
                End If
                ' Runs whatever the checks above found. A source type outside every Case here, in
                ' this branch and the others, falls through without a message and is treated as
                ' valid.
                Select Case UCase(Trim(SDT))
                    Case "INTEGER", "DOUBLE", "LONG", "SINGLE", "CURRENCY"
                        If DestDT = "BIGINT" Or DestDT = "NUMERIC" Or DestDT = "INTEGER" Or DestDT = "CURRENCY" Or DestDT = "DOUBLE" Or DestDT = "SINGLE" Or DestDT = "TEXT" Or DestDT = "MEMO" Then
                            ' The self-assignment leaves the text unchanged and only marks this
                            ' destination type as accepted.
                            DstrDT = DstrDT
                        Else
                            ' The block starts with a newline even when no earlier message exists,
                            ' so a rejected type-only mapping begins with an empty line. For
                            ' example, SDT 'Long' with DDT ' date ' gives DestDT DATE, which is
                            ' not in the numeric list, so the block is appended with ' date ' as
                            ' passed.
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "TEXT"
                        ' An Access TEXT source may only go to CHARACTER here, while MEMO is
                        ' accepted only from a MEMO source.
                        If DestDT = "CHARACTER" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "MEMO"
                        If DestDT <> "MEMO" Then
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "BINARY"
                        ' Binary data is accepted only into GENERAL or MEMOBIN.
                        If DestDT = "GENERAL" Or DestDT = "MEMOBIN" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "DATETIME", "DATE"
                        If DestDT = "DATETIME" Or DestDT = "DATE" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select
            ' Access to Access has no name or width rules. TEXT and MEMO are interchangeable here,
            ' and numeric sources may also land in TEXT or MEMO.
            Case "ACCESS"
                Select Case UCase(Trim(SDT))
                    Case "INTEGER", "DOUBLE", "LONG", "SINGLE", "CURRENCY"
                        If DestDT = "LONG" Or DestDT = "INTEGER" Or DestDT = "CURRENCY" Or DestDT = "DOUBLE" Or DestDT = "SINGLE" Or DestDT = "TEXT" Or DestDT = "MEMO" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "TEXT", "MEMO"
                        If DestDT = "TEXT" Or DestDT = "MEMO" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "BINARY"
                        If DestDT = "BINARY" Or DestDT = "MEMOBIN" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "DATETIME", "DATE"
                        If DestDT = "DATETIME" Or DestDT = "DATE" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select
            Case "ORACLE"
                If Len(DCN) > 30 Then

                ElseIf InStr(1, DCN, " ") Then

                End If
                ' In this branch only the type lists below decide whether a message is produced.
                Select Case UCase(Trim(SDT))
                    Case "INTEGER", "DOUBLE", "LONG", "SINGLE", "CURRENCY"
                        If DestDT = "NUMBER" Or DestDT = "VARCHAR" Or DestDT = "VARCHAR2" Or DestDT = "LONG" Or DestDT = "CLOB" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "TEXT", "MEMO"
                        ' Text sources may go to CHAR, VARCHAR, VARCHAR2, LONG or CLOB, or to the
                        ' national character types NCHAR, NVARCHAR and NVARCHAR2.
                        If DestDT = "CHAR" Or DestDT = "VARCHAR" Or DestDT = "VARCHAR2" Or DestDT = "LONG" Or DestDT = "CLOB" Or DestDT = "NVARCHAR" Or DestDT = "NCHAR" Or DestDT = "NVARCHAR2" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "BINARY"
                        ' A multi-word type such as LONG RAW still matches, because Trim removes
                        ' only leading and trailing spaces and keeps the inner one.
                        If DestDT = "LONG RAW" Or DestDT = "BLOB" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "DATETIME", "DATE"
                        ' TIMESTAMP is accepted here along with DATE and DATETIME.
                        If DestDT = "DATETIME" Or DestDT = "DATE" Or DestDT = "TIMESTAMP" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select
            Case "MySQL"
                Select Case UCase(Trim(SDT))
                    'https://www.w3schools.com/Sql/sql_datatypes_general.asp
                    'BIT	Limit to 0 or 1. Use b'value'. 
                    'TINYINT	-128 to 127 normal. 0 to 255 UNSIGNED*.	
                    'SMALLINT	-32768 to 32767 normal. 0 to 65535 UNSIGNED*.	
                    'MEDIUMINT	-8388608 to 8388607 normal. 0 to 16777215 UNSIGNED*.	
                    'INT	-2147483648 to 2147483647 normal. 0 to 4294967295 UNSIGNED*.	
                    'BIGINT	-9223372036854775808 to 9223372036854775807 normal. 0 to 18446744073709551615 UNSIGNED*.	

                    'DECIMAL(M,D)	MAXIMUM NUMBER OF DIGITS
                    'DECIMAL(M, D) where M is the maximum number of digit(s) (the precision) and D is the number of digits to the right of the decimal point (the scale).	The maximum value for M is 65, but the actual maximum is dependent on your maximum row size. The 65-digit limit includes any sign or decimal point.
                    'The maximum value for D is 30, but must not be larger than M.	

                    'Note: A many times used type is INT(M), where M indicates the column width (a width of 11 is sufficient to describe the complete range of signed INT values). M is not related to the storage size of the type.	 
                    Case "INTEGER", "DOUBLE", "LONG", "SINGLE", "CURRENCY"
                        ' A Case with an empty body means acceptance. A destination listed in
                        ' either of the first two Cases leaves DstrDT unchanged, and only Case
                        ' Else appends the error. Numeric sources can therefore go to integer,
                        ' floating, decimal or character types.
                        Select Case DestDT
                            Case "BIT", "TINYINT", "SMALLINT", "MEDIUMINT", "BIGINT", "INTEGER", "FLOAT", "DOUBLE", "DECIMAL", "INT"
                            Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                            Case Else
                                DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "TEXT", "MEMO"

                        Select Case DestDT
                            ' Text and memo sources are accepted only into the character types. No
                            ' width is compared, because widths are checked only in the FoxPro
                            ' branch.
                            Case "CHAR", "TEXT", "VARCHAR", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT"
                            Case Else
                                DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "BINARY"
                        Select Case DestDT
                            ' Binary sources are accepted only into one of the BLOB variants.
                            Case "TINYBLOB", "MEDIUMBLOB", "LONGBLOB", "BLOB"
                            Case Else
                                DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                    Case "DATETIME", "DATE"
                        Select Case DestDT
                            ' TIME and TIMESTAMP pass as well as DATE and DATETIME.
                            Case "DATE", "TIMESTAMP", "TIME", "DATETIME"
                            Case Else
                                DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End Select
                End Select
            Case "MSSQL"
                Select Case UCase(Trim(SDT))
                    ' Accepted destinations are split over two branches that both leave DstrDT
                    ' unchanged, numeric types in the first and character types in the second.
                    Case "INTEGER", "DOUBLE", "LONG", "SINGLE", "CURRENCY"
                        'Exact numerics	
                        'bigint	
                        '-2^63 (-9,223,372,036,854,775,808) to 2^63-1 (9,223,372,036,854,775,807)

                        'int	
                        '-2^31 (-2,147,483,648) to 2^31-1 (2,147,483,647)

                        'smallint	
                        '-2^15 (-32,768) to 2^15-1 (32,767)

                        'tinyint	
                        '0 to 255

                        'bit	
                        '0 to 1

                        'decimal	
                        '-10^38 +1 to 10^38 -1

                        'numeric	
                        '-10^38 +1 to 10^38 –1

                        'money	
                        '-922,337,203,685,477.5808 to 922,337,203,685,477.5807

                        'smallmoney	
                        '-214,748.3648 to 214,748.3647

                        'Approximate numerics	
                        'float	
                        '-1.79E + 308 to 1.79E + 308

                        'real	
                        '-3.40E + 38 to 3.40E + 38

                        If DestDT = "BIGINT" Or DestDT = "INT" Or DestDT = "FLOAT" Or DestDT = "REAL" Or DestDT = "MONEY" Or DestDT = "SMALLINT" Or DestDT = "NUMERIC" Or DestDT = "DECIMAL" Or DestDT = "TINYINT" Or DestDT = "SMALLMONEY" Then
                            ' Numeric destinations covering both exact and approximate types are
                            ' accepted here.
                            DstrDT = DstrDT

                        ElseIf DestDT = "TEXT" Or DestDT = "CHAR" Or DestDT = "NCHAR" Or DestDT = "NVARCHAR" Or DestDT = "VARCHAR" Or DestDT = "NTEXT" Then
                            ' A numeric source mapped to a character destination is also accepted
                            ' and falls into this second empty branch.
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If


                    Case "TEXT", "MEMO"
                        ' Text sources may go to single-byte or Unicode character types, including
                        ' NTEXT.
                        If DestDT = "TEXT" Or DestDT = "CHAR" Or DestDT = "NCHAR" Or DestDT = "NVARCHAR" Or DestDT = "VARCHAR" Or DestDT = "NTEXT" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "BINARY"
                        ' Binary sources are accepted into BINARY, VARBINARY or IMAGE.
                        If DestDT = "BINARY" Or DestDT = "VARBINARY" Or DestDT = "IMAGE" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                    Case "DATETIME", "DATE"
                        ' Only these four types are accepted, so a destination typed DATE receives
                        ' the error block in this branch.
                        If DestDT = "DATETIME" Or DestDT = "DATETIME2" Or DestDT = "SMALLDATETIME" Or DestDT = "TIMESTAMP" Then
                            DstrDT = DstrDT
                        Else
                            DstrDT = DstrDT & vbNewLine & "Invalid Datatype Mapping." & vbNewLine & "Src Col Name :" & SCN & vbNewLine & "Dest Col Name:" & DCN & vbNewLine & "Source Datatype:" & SDT & vbNewLine & "Dest. Datatype:" & DDT
                        End If
                End Select
        End Select
        ' An empty string means the mapping is accepted. Otherwise the result is the joined
        ' messages: an optional name or width message first, then at most one type-mismatch block.
        Return DstrDT
    End Function

End Module
