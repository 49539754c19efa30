' Builds the parenthesized size suffix, such as "(10,2)" or "(254)", that follows a column's
' datatype for the destination database named by DDB_Renamed. The column is SDCols(Pos). With TOpt
' "N" the suffix uses its destination type and DWidth/DScale. With TOpt "O" it maps the source
' type through GetTgtDatatype and uses SWidth/SScale. A branch yields "" when its type takes no
' size or the size is out of range, and a final check on SDB can override any branch's result.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Partial Module Module2

    Public Function GtWidth(ByVal Pos As Integer, ByVal TOpt As String) As String
        ' Starting empty means an unmatched DDB_Renamed, or a type that no inner Select Case
        ' lists, returns no suffix.
        GtWidth = ""

        Select Case DDB_Renamed
            Case "FOXPRO"
                If TOpt = "N" Then
                    If UCase(Trim(SDCols(Pos).DDType)) = "NUMERIC" Then
                        ' Str gives a positive number a leading space, and only the width is
                        ' trimmed, so DWidth 10 with DScale 2 yields "(10, 2)".
                        GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & "," & Str(SDCols(Pos).DScale) & ")"
                    ElseIf UCase(Trim(SDCols(Pos).DDType)) = "CHARACTER" Then
                        ' A width of 255 becomes 254 and any other width passes unchanged, so 255
                        ' gives "(254)" and 100 gives "(100)".
                        GtWidth = "(" & Trim(Str(IIf(SDCols(Pos).DWidth = 255, 254, SDCols(Pos).DWidth))) & ")"
                    Else
                        GtWidth = ""
                    End If
                Else
                    ' Any TOpt other than "N" takes this path. The NUMERIC test passes
                    ' GenericDatatype to GetTgtDatatype, while the CHARACTER test below passes "".
                    If UCase(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype)) = "NUMERIC" Then
                        GtWidth = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & Str(SDCols(Pos).SScale) & ")"
                    ElseIf UCase(GetTgtDatatype(SDCols(Pos).SOrgDtype, "")) = "CHARACTER" Then
                        GtWidth = "(" & Trim(Str(IIf(SDCols(Pos).SWidth = 255, 254, SDCols(Pos).SWidth))) & ")"
                    Else
                        GtWidth = ""
                    End If
                End If
            Case "ACCESS"
                If TOpt = "N" Then
                    If UCase(Trim(SDCols(Pos).DDType)) = "TEXT" Then
                        ' TEXT wider than 255 gets no suffix, so 300 gives "" and 50 gives "(50)".
                        If SDCols(Pos).DWidth > 255 Then
                            GtWidth = ""
                        Else
                            GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                        End If
                    Else
                        GtWidth = ""
                    End If
                ElseIf TOpt = "O" Then
                    If UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype, ""))) = "TEXT" Then
                        If SDCols(Pos).SWidth > 255 Then
                            GtWidth = ""
                        Else
                            GtWidth = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        End If
                    Else
                        GtWidth = ""
                    End If
                End If
            Case "ORACLE"
                If TOpt = "N" Then
                    'Replace coulmn-width based on oracle datatype   
                    Select Case UCase(Trim(SDCols(Pos).DDType))
                        ' These Oracle types are emitted without any length or precision.
                        Case "BLOB", "CLOB", "LONG", "LONG RAW", "BFILE", "DATE"
                            GtWidth = ""
                        Case "CHAR", "VARCHAR", "VARCHAR2", "NVARCHAR2", "RAW", "NCHAR"
                            GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                        Case "NUMBER"

                            ' For a NUMBER destination, the source type decides the suffix.
                            ' Integer and floating types get none, BIT and LOGICAL get "(1)", and
                            ' anything else gets width and scale.
                            Select Case UCase(Trim(SDCols(Pos).SDtype))
                                Case "LONG", "DOUBLE", "INTEGER", "SINGLE", "CURRENCY", "INT", "MONEY", "SMALLINT", "TINYINT", "REAL", "FLOAT", "DECIMAL", "BIGINT"
                                    GtWidth = ""
                                Case "BIT", "LOGICAL"
                                    GtWidth = "(1)"
                                Case Else
                                    ' The trimmed string is compared with the number 0, so a zero
                                    ' width gives "" rather than "(0,0)".
                                    If Trim(Str(SDCols(Pos).DWidth)) = 0 Then
                                        GtWidth = ""
                                    Else
                                        GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & "," & Trim(Str(SDCols(Pos).DScale)) & ")"
                                    End If

                            End Select
                    End Select

                    ' When the source is also Oracle, a VARNUMERIC original type clears whatever
                    ' suffix the Select chose.
                    If SDB = "ORACLE" Then
                        If UCase(Trim(SDCols(Pos).SOrgDtype)) = "VARNUMERIC" Then GtWidth = ""
                    End If

                ElseIf TOpt = "O" Then
                    'Replace coulmn-width based on oracle datatype    
                    Select Case UCase(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype))
                        Case "BLOB", "CLOB", "LONG", "LONG RAW", "BFILE", "DATE"
                            GtWidth = ""
                        ' Here VARCHAR is not listed, so a mapped type of VARCHAR falls through
                        ' and keeps "".
                        Case "CHAR", "VARCHAR2", "NVARCHAR2", "RAW", "NCHAR"
                            GtWidth = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        Case "NUMBER"

                            Select Case UCase(SDCols(Pos).SDtype)
                                Case "LONG", "DOUBLE", "INTEGER", "SINGLE", "CURRENCY", "INT", "MONEY", "SMALLINT", "TINYINT", "REAL", "FLOAT", "DECIMAL", "BIGINT"
                                    GtWidth = ""
                                Case "BIT", "LOGICAL"
                                    GtWidth = "(1)"
                                Case Else
                                    ' This branch has no zero-width test, so SWidth 0 with SScale
                                    ' 0 produces "(0,0)".
                                    GtWidth = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & Trim(Str(SDCols(Pos).SScale)) & ")"
                            End Select
                    End Select

                    If SDB = "ORACLE" Then
                        ' This branch tests GenericDatatype for VARNUMERIC, whereas the "N" path
                        ' tests SOrgDtype.
                        If UCase(Trim(SDCols(Pos).GenericDatatype)) = "VARNUMERIC" Then GtWidth = ""
                    End If

                End If
            Case "MSSQL"
                'MSSQL-Padding
                If TOpt = "N" Then
                    Select Case UCase(Trim(SDCols(Pos).DDType))
                        ' These three Case groups all leave the suffix empty, because those SQL
                        ' Server types take no size here.
                        Case "DATE", "DATETIME", "BIT", "FLOAT", "IMAGE"
                            GtWidth = ""
                        Case "INT", "MONEY", "NTEXT", "REAL", "SMALLDATETIME", "SMALLINT", "SMALLMONEY", "TEXT", "BIGINT"
                            GtWidth = ""
                        Case "TIMESTAMP", "TINYINT", "UNIQUEIDENTIFIER"
                            GtWidth = ""
                        Case "CHAR", "VARCHAR", "VARBINARY", "NCHAR", "NVARCHAR", "BINARY"
                            GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                        Case "DECIMAL", "NUMERIC"
                            ' Precision is capped at 38 and built without Str, so DWidth 50 with
                            ' DScale 4 gives "(38,4)". A width of 0 or less gives "".
                            If SDCols(Pos).DWidth > 0 Then
                                GtWidth = "(" & IIf(SDCols(Pos).DWidth > 38, 38, SDCols(Pos).DWidth) & "," & SDCols(Pos).DScale & ")"
                            Else
                                GtWidth = ""
                            End If
                    End Select
                ElseIf TOpt = "O" Then
                    ' The source type is mapped to its destination name first, so the same case
                    ' lists as the "N" branch apply to the mapped name.
                    Select Case UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype)))
                        Case "DATE", "DATETIME", "BIT", "FLOAT", "IMAGE"
                            GtWidth = ""
                        Case "INT", "MONEY", "NTEXT", "REAL", "SMALLDATETIME", "SMALLINT", "SMALLMONEY", "TEXT", "BIGINT"
                            GtWidth = ""
                        Case "TIMESTAMP", "TINYINT", "UNIQUEIDENTIFIER"
                            GtWidth = ""
                        Case "CHAR", "VARCHAR", "VARBINARY", "NCHAR", "NVARCHAR", "BINARY"
                            GtWidth = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        Case "DECIMAL", "NUMERIC"
                            If SDCols(Pos).SWidth > 0 Then
                                GtWidth = "(" & IIf(SDCols(Pos).SWidth > 38, 38, SDCols(Pos).SWidth) & "," & SDCols(Pos).SScale & ")"
                            Else
                                GtWidth = ""
                            End If
                    End Select
                End If

            ' The case label "MySQL" is mixed case, so DDB_Renamed must hold exactly that spelling
            ' to reach this branch.
            Case "MySQL"
                'Replace coulmn-width based on MYSQL datatype   
                If TOpt = "N" Then
                    Select Case UCase(Trim(SDCols(Pos).DDType))
                        Case "LONGBLOB", "MEDIUMBLOB", "TINYBLOB", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "DATE", "DATETIME"
                            GtWidth = ""
                        Case "CHAR", "VARCHAR", "TEXT", "NVARCHAR", "NCHAR", "VARBINARY", "BINARY"
                            GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                        Case "BIT", "TINYINT", "SMALLINT", "BIGINT", "DOUBLE"
                            GtWidth = ""
                        Case "INTEGER", "INT"
                            ' The test is >= 0, so a zero width still yields "(0)" and only a
                            ' negative width yields "".
                            If SDCols(Pos).DWidth >= 0 Then
                                GtWidth = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                            Else
                                GtWidth = ""
                            End If
                        Case "DECIMAL", "FLOAT"
                            ' Widths above 65 get no suffix. If the scale is at least the width,
                            ' only the width is emitted, so 10 with scale 12 gives "(10)".
                            ' Otherwise the scale is capped at 20, so 40 with scale 25 gives
                            ' "(40,20)".
                            If SDCols(Pos).DWidth > 0 Then
                                If SDCols(Pos).DWidth > 65 Then
                                    GtWidth = ""
                                Else
                                    If SDCols(Pos).DScale >= SDCols(Pos).DWidth Then
                                        GtWidth = "(" & SDCols(Pos).DWidth & ")"
                                    Else
                                        GtWidth = "(" & SDCols(Pos).DWidth & "," & IIf(SDCols(Pos).DScale > 20, 20, SDCols(Pos).DScale) & ")"
                                    End If
                                End If
                            Else
                                GtWidth = ""
                            End If
                    End Select
                ElseIf TOpt = "O" Then

                    Select Case UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype)))
                        Case "LONGBLOB", "MEDIUMBLOB", "TINYBLOB", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "DATE", "DATETIME"
                            GtWidth = ""
                        Case "CHAR", "VARCHAR", "TEXT", "NVARCHAR", "NCHAR", "VARBINARY", "BINARY"
                            GtWidth = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        Case "BIT", "TINYINT", "SMALLINT", "BIGINT", "DOUBLE"
                            GtWidth = ""
                        Case "INTEGER", "INT"
                            If SDCols(Pos).SWidth >= 0 Then
                                ' Unlike the "N" branch, the width is concatenated directly rather
                                ' than through Str and Trim, so no leading space can appear.
                                GtWidth = "(" & SDCols(Pos).SWidth & ")"
                            Else
                                GtWidth = ""
                            End If
                        Case "DECIMAL", "FLOAT"
                            ' These are the same rules as the "N" branch, applied to SWidth and
                            ' SScale. For example, SWidth 12 with SScale 3 gives "(12,3)".
                            If SDCols(Pos).SWidth > 0 Then
                                If SDCols(Pos).SWidth > 65 Then
                                    GtWidth = ""
                                Else
                                    If SDCols(Pos).SScale >= SDCols(Pos).SWidth Then
                                        GtWidth = "(" & SDCols(Pos).SWidth & ")"
                                    Else
                                        GtWidth = "(" & SDCols(Pos).SWidth & "," & IIf(SDCols(Pos).SScale > 20, 20, SDCols(Pos).SScale) & ")"
                                    End If
                                End If
                            Else
                                GtWidth = ""
                            End If
                    End Select
                End If
        End Select

        ' This runs after the Select, so it overrides any branch's result. A SQL Server source
        ' column whose original type is UNIQUEIDENTIFIER gets "(36)" whenever the destination is
        ' not MSSQL.
        If SDB = "MSSQL" And TOpt = "O" And UCase(SDCols(Pos).SOrgDtype) = "UNIQUEIDENTIFIER" Then
            If DDB_Renamed <> "MSSQL" Then GtWidth = "(36)"
        End If

        ' Every path assigns GtWidth, so the function always returns a string, possibly empty, and
        ' never Nothing.
        Return GtWidth
    End Function


End Module
