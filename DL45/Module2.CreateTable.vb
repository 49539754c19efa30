' Builds and runs one CREATE TABLE statement for the table at a given position. It picks
' identifier quoting and column type syntax by the destination database name held in DDB_Renamed.
' Columns come from the SDCols entries whose TabId matches the destination table and whose
' SSelected is 1. When STabs(Pos).TableExists is False, the destination names and types (DCName,
' DDType) are used as given. Otherwise, source names and original types are mapped through
' GetTgtDatatype. The statement runs on a new DLClass connection, and the outcome is logged
' through SetLogTxt.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic



Partial Module Module2

    ''' <summary>
    ''' Pos indexes both STabs and DTabs, so the two arrays must describe the same table at that
    ''' position. Returns True only when the statement executes without an exception.
    ''' </summary>
    Public Function DoCreateTable(ByVal Pos As Short) As Boolean

        Dim sCreateSql As String
        Dim Colid As Integer
        SetLogTxt("T", vbCrLf & "About To Create Table " & STabs(Pos).TableName & vbCrLf)


        ' GetColNullAttributes runs before any column text is built. For any other ImpCons value,
        ' NullAttr and the other column attributes are used as they already stand.
        If STabs(Pos).ImpCons = "Y" Then
            GetColNullAttributes(Pos)
        End If

        ' The two branches build the same header and differ only in which column fields feed the
        ' column list. This branch uses DCName and DDType directly, without type mapping.
        If STabs(Pos).TableExists = False Then
            ' FoxPro in DIR mode names a .dbf file under DBFPath. A name containing a space is
            ' bracketed, so table "My Tab" gives Create Table [<DBFPath>My Tab.dbf] (.
            If (DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR") Then
                If InStr(DTabs(Pos).TableName, " ") <> 0 Then

                    sCreateSql = "Create Table [" & DBFPath & DTabs(Pos).TableName & ".dbf] ("
                Else

                    sCreateSql = "Create Table " & DBFPath & DTabs(Pos).TableName & ".dbf" & " ("
                End If

            ElseIf (DDB_Renamed = "FOXPRO" And VFPDirDBC = "DBC" And InStr(DTabs(Pos).TableName, " ") <> 0) Then
                ' In DBC mode only names containing a space are bracketed. A DBC name without a
                ' space falls through to the final Else and is written bare.
                sCreateSql = "Create Table [" & DTabs(Pos).TableName & "] ("
            ElseIf (DDB_Renamed = "ACCESS") Then
                sCreateSql = "Create Table [" & DTabs(Pos).TableName & "] ("
            ElseIf (DDB_Renamed = "MySQL") Then
                sCreateSql = "Create Table `" & DTabs(Pos).TableName & "` ("
            ElseIf (DDB_Renamed = "MSSQL") Then
                ' A non-empty owner becomes a bracketed prefix, so owner dbo and table Orders give
                ' [dbo].[Orders].
                If Len(DTabs(Pos).OwnName) > 0 Then

                    sCreateSql = "Create Table [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] ("
                Else

                    sCreateSql = "Create Table [" & DTabs(Pos).TableName & "] ("
                End If
            ElseIf (DDB_Renamed = "ORACLE") Then
                ' ToOracle is applied to the table and column names only for Oracle.
                sCreateSql = "Create Table " & ToOracle(DTabs(Pos).TableName) & "("
            Else
                sCreateSql = "Create Table " & DTabs(Pos).TableName & "("
            End If
            ' Scans the columns of every table, keeping the selected ones of this table. Each kept
            ' column is written on a new vbCr-separated line ending in a comma.
            For Colid = 0 To UBound(SDCols)
                If SDCols(Colid).TabId = DTabs(Pos).TabId Then
                    If SDCols(Colid).SSelected = 1 Then
                        ' FoxPro currency and double columns get the type codes Y and B, with no
                        ' width, null or default text.
                        If (DDB_Renamed = "FOXPRO" And UCase(SDCols(Colid).DDType) = "CURRENCY") Then
                            sCreateSql = sCreateSql & vbCr & (SDCols(Colid).DCName & " " & "Y" & ",")

                        ElseIf (DDB_Renamed = "FOXPRO" And UCase(SDCols(Colid).DDType) = "DOUBLE") Then
                            sCreateSql = sCreateSql & vbCr & (SDCols(Colid).DCName & " " & "B" & ",")

                        ElseIf DDB_Renamed = "ACCESS" Then   'dest is Access
                            If UCase(SDCols(Colid).DDType) = "BINARY" Then
                                ' Access binary columns become OLEOBJECT and booleans become
                                ' yesno. The boolean form carries no NullAttr.
                                sCreateSql = sCreateSql & vbCr & " [" & SDCols(Colid).DCName & "] " & " OLEOBJECT" & SDCols(Colid).NullAttr & ","
                            ElseIf UCase(SDCols(Colid).DDType) = "BOOLEAN" Then
                                sCreateSql = sCreateSql & vbCr & " [" & SDCols(Colid).DCName & "] " & " yesno" & ","
                            Else
                                sCreateSql = sCreateSql & vbCr & " [" & SDCols(Colid).DCName & "] " & SDCols(Colid).DDType & GtWidth(Colid, "N") & SDCols(Colid).NullAttr & ","
                            End If
                        ElseIf DDB_Renamed = "MySQL" Then
                            sCreateSql = sCreateSql & vbCr & "`" & SDCols(Colid).DCName & "` " & SDCols(Colid).DDType & GtWidth(Colid, "N") & SDCols(Colid).NullAttr & SDCols(Colid).DefAttr & ","
                        ElseIf DDB_Renamed = "MSSQL" Then
                            sCreateSql = sCreateSql & vbCr & "[" & SDCols(Colid).DCName & "] " & SDCols(Colid).DDType & GtWidth(Colid, "N") & SDCols(Colid).NullAttr & SDCols(Colid).DefAttr & ","
                        ElseIf DDB_Renamed = "ORACLE" Then
                            ' Oracle places DefAttr before NullAttr, while the other destinations
                            ' place NullAttr first.
                            sCreateSql = sCreateSql & vbCr & ToOracle(SDCols(Colid).DCName) & " " & SDCols(Colid).DDType & GtWidth(Colid, "N") & SDCols(Colid).DefAttr & SDCols(Colid).NullAttr & ","
                        Else
                            sCreateSql = sCreateSql & vbCr & SDCols(Colid).DCName & " " & SDCols(Colid).DDType & GtWidth(Colid, "N") & SDCols(Colid).NullAttr & SDCols(Colid).DefAttr & ","
                        End If
                    End If
                End If
            Next

            ' Drops the comma after the last column. If no column qualified, the character dropped
            ' is the opening parenthesis instead.
            sCreateSql = Left(sCreateSql, Len(sCreateSql) - 1)
            sCreateSql = sCreateSql & vbCr & ")"
        Else
            ' Identical header logic to the first branch; only the column loop below differs.
            If (DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR") Then
                If InStr(DTabs(Pos).TableName, " ") <> 0 Then

                    sCreateSql = "Create Table [" & DBFPath & DTabs(Pos).TableName & ".dbf] ("
                Else

                    sCreateSql = "Create Table " & DBFPath & DTabs(Pos).TableName & ".dbf" & " ("
                End If
            ElseIf (DDB_Renamed = "FOXPRO" And VFPDirDBC = "DBC" And InStr(DTabs(Pos).TableName, " ") <> 0) Then
                sCreateSql = "Create Table [" & DTabs(Pos).TableName & "] ("
            ElseIf (DDB_Renamed = "ACCESS") Then
                sCreateSql = "Create Table [" & DTabs(Pos).TableName & "] ("
            ElseIf (DDB_Renamed = "MySQL") Then
                sCreateSql = "Create Table `" & DTabs(Pos).TableName & "` ("
            ElseIf (DDB_Renamed = "MSSQL") Then
                If Len(DTabs(Pos).OwnName) > 0 Then
                    sCreateSql = "Create Table [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] ("
                Else
                    sCreateSql = "Create Table [" & DTabs(Pos).TableName & "] ("
                End If
            ElseIf (DDB_Renamed = "ORACLE") Then
                sCreateSql = "Create Table " & ToOracle(DTabs(Pos).TableName) & "("
            Else
                sCreateSql = "Create Table " & DTabs(Pos).TableName & "("
            End If


            For Colid = 0 To UBound(SDCols)
                If SDCols(Colid).TabId = DTabs(Pos).TabId Then
                    'Collecting the column which are enabled.
                    If SDCols(Colid).SSelected = 1 Then
                        ' FoxPro checks the source's original type first, then the type mapped by
                        ' GetTgtDatatype with an empty second argument.
                        If DDB_Renamed = "FOXPRO" Then
                            If UCase(SDCols(Colid).SOrgDtype) = "CURRENCY" Then
                                sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & "Y" & ",")
                            ElseIf UCase(SDCols(Colid).SOrgDtype) = "DOUBLE" Then
                                sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & "B" & ",")
                            ElseIf UCase(GetTgtDatatype(SDCols(Colid).SOrgDtype, "")) = "DOUBLE" Then
                                sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & "B" & ",")  'added this part for doublw issue in logics
                            ElseIf UCase(GetTgtDatatype(SDCols(Colid).SOrgDtype, "")) = "CHARACTER" Then
                                ' Mapped character columns wider than 254 become MEMO. For
                                ' example, SWidth 300 gives "NAME MEMO", while 254 keeps the
                                ' character type plus GtWidth(Colid, "O").
                                If SDCols(Colid).SWidth > 254 Then
                                    sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & "MEMO" & ",")
                                Else
                                    sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & GetTgtDatatype(SDCols(Colid).SOrgDtype, "") & GtWidth(Colid, "O") & ",")
                                End If
                            Else
                                sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & GetTgtDatatype(SDCols(Colid).SOrgDtype, "") & GtWidth(Colid, "O") & ",")
                            End If
                        ElseIf DDB_Renamed = "ACCESS" Then   'dest is Access
                            ' As in the first branch, Access binary and boolean columns omit
                            ' NullAttr here.
                            If UCase(GetTgtDatatype(SDCols(Colid).SOrgDtype, "")) = "BINARY" Then
                                sCreateSql = sCreateSql & vbCr & " [" & SDCols(Colid).SCName & "] " & " oleobject" & ","
                            ElseIf UCase(GetTgtDatatype(SDCols(Colid).SOrgDtype, "")) = "BOOLEAN" Then
                                sCreateSql = sCreateSql & vbCr & " [" & SDCols(Colid).SCName & "] " & " yesno" & ","
                            Else
                                sCreateSql = sCreateSql & vbCr & " [" & SDCols(Colid).SCName & "] " & GetTgtDatatype(SDCols(Colid).SOrgDtype, "") & GtWidth(Colid, "O") & SDCols(Colid).NullAttr & ","
                            End If
                        ElseIf DDB_Renamed = "MySQL" Then
                            ' MySQL, MSSQL, Oracle and the default case pass GenericDatatype to
                            ' GetTgtDatatype, where FoxPro and Access pass an empty string.
                            sCreateSql = sCreateSql & vbCr & "`" & SDCols(Colid).SCName & "` " & GetTgtDatatype(SDCols(Colid).SOrgDtype, SDCols(Colid).GenericDatatype) & GtWidth(Colid, "O") & SDCols(Colid).NullAttr & SDCols(Colid).DefAttr & ","
                        ElseIf DDB_Renamed = "MSSQL" Then
                            sCreateSql = sCreateSql & vbCr & "[" & SDCols(Colid).SCName & "] " & GetTgtDatatype(SDCols(Colid).SOrgDtype, SDCols(Colid).GenericDatatype) & GtWidth(Colid, "O") & SDCols(Colid).NullAttr & SDCols(Colid).DefAttr & ","
                        ElseIf DDB_Renamed = "ORACLE" Then
                            sCreateSql = sCreateSql & vbCr & (ToOracle(SDCols(Colid).SCName) & " " & GetTgtDatatype(SDCols(Colid).SOrgDtype, SDCols(Colid).GenericDatatype) & GtWidth(Colid, "O") & SDCols(Colid).DefAttr & SDCols(Colid).NullAttr & ",")
                        Else
                            sCreateSql = sCreateSql & vbCr & (SDCols(Colid).SCName & " " & GetTgtDatatype(SDCols(Colid).SOrgDtype, SDCols(Colid).GenericDatatype) & GtWidth(Colid, "O") & SDCols(Colid).NullAttr & SDCols(Colid).DefAttr & ",")
                        End If
                    End If
                End If
            Next
            ' Same trailing-comma removal and closing parenthesis as the first branch.
            sCreateSql = Left(sCreateSql, Len(sCreateSql) - 1)
            sCreateSql = sCreateSql & vbCr & ")"
        End If

        ' Each call opens its own connection from DConn, DConnType and the destination name.
        ' Failures in OpenConnection or GetCommand occur before the Try and are not caught here.
        Dim MyDLClass As New DLClass()
        MyDLClass.OpenConnection(DConn, DConnType, DDB_Renamed)


        Dim connObj As IDbCommand = MyDLClass.GetCommand(sCreateSql)


        Try
            ' On failure the error is logged with "E" and SessionFlag is set. The function returns
            ' False rather than rethrowing.
            connObj.ExecuteNonQuery()
            SetLogTxt("T", vbCrLf & DTabs(Pos).TableName & " Table Created Successfully" & vbCrLf)
            Return True
        Catch Exp As System.Exception
            SetLogTxt("E", vbCrLf & "Error Creating Table " & DTabs(Pos).TableName & vbCrLf & Exp.Message)
            SessionFlag = True
            Return False
        Finally
            ' The Finally block runs after either Return, so the command and connection are
            ' released whether the statement succeeds or fails. DoEvents lets pending window
            ' messages be processed first.
            Application.DoEvents()
            connObj.Dispose()
            MyDLClass.CloseConnection()
            ' The reference is cleared only after CloseConnection has run.
            If MyDLClass IsNot Nothing Then
                MyDLClass = Nothing
            End If
        End Try
    End Function


End Module
