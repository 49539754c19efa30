''' <summary>
''' Exports selected tables from a source database to text files, one file per table, as either
''' delimited lines or fixed-width columns, and reports progress and messages on a Form14. For each
''' STabs entry the loaders build a SELECT of that table's selected SDCols and a COUNT(*) with the
''' same FROM and WHERE. They then open a DLClass connection and read the count to size the row
''' progress bar. Next they walk the reader, writing an optional header line and then one line per
''' row to the file named by the DTabs entry at the same index. StartLoadFromDB2Text hands
''' text-to-text loads to StartLoadFromText2Text, which picks each cell's format from the
''' destination type in SDCols instead of the reader's .NET type. Both share module state (Frm14 and
''' LogFname for SetLogTxt, TabName for GetFieldSize), and both send errors to a handler that
''' resumes at the next statement until the error count passes the table's allowance.
''' </summary>
Module DBToText
    ''' <summary>
    ''' Table name that GetFieldSize matches against SDCols(..).TName; each table pass sets it
    ''' before any fixed-width value is padded.
    ''' </summary>
    Dim TabName As String
    ''' <summary>
    ''' Log file path; when non-empty, SetLogTxt appends every message to this file as well as to
    ''' the form.
    ''' </summary>
    Dim LogFname As String = ""
    ''' <summary>
    ''' Form that SetLogTxt writes to and whose labels and progress bars the loaders update; each
    ''' loader assigns it before logging anything.
    ''' </summary>
    Dim Frm14 As Form14
    ''' <summary>
    ''' Exports every table in STabs in order, opening and closing a connection inside each loop
    ''' pass. STabs, SDCols and DTabs must already be filled: DTabs(z1) names the output file for
    ''' STabs(z1), and SDCols rows belong to a table through TabId.
    ''' </summary>
    Sub StartLoadFromDB2Text(ByVal LogFn As String, ByRef _Frm14 As Form14)
        On Error GoTo err
        ' Text-to-text loads go to the other loader, which sets Frm14 and LogFname itself; the
        ' jump to L100 then ends this sub without running anything below.
        If SDB = "TEXT" And DDB_Renamed = "TEXT" Then
            StartLoadFromText2Text(LogFn, _Frm14)
            GoTo L100
        End If
        Frm14 = _Frm14
        LogFname = LogFn
        Dim vals() As String
        Dim valz As String
        Dim k As Short
        Dim i, j As Short
        Dim RowsFetched, RowsRead As Double
        Dim HasLongDT, Switch1 As Boolean
        Dim Switch As Boolean
        ' CErrCount is never reset between tables, so errors add up over the whole run, while
        ' MaxErrors is replaced by each table's own limit.
        Dim CErrCount, MaxErrors As Integer
        MaxErrors = 50
        SetLogTxt("TB", "Started Loading at " & Now())
        SetLogTxt("L", "")

        Dim Q1, Q2 As String
        Q1 = "SELECT "
        Q2 = " Select count(*) "
        ' Cleared so that a cancel left over from an earlier run does not stop this one.
        CancelSession = False
        CancelTable = False

        Dim RowCount As Double
        Dim DLClassObj As New DLClass
        Frm14.TabProgBar.Minimum = 0
        Dim z1 As Short
        ' With STabs empty, UBound is -1, the maximum keeps its old value and the table loop runs
        ' zero times.
        If UBound(STabs) >= 0 Then Frm14.TabProgBar.Maximum = UBound(STabs) + 1
        Dim rdr As Data.Common.DbDataReader

        For z1 = 0 To UBound(STabs)
            TabName = STabs(z1).TableName ' Pass to log file class name
            ' A polled file's columns carry its name before the first dot, as GetFieldSize needs.
            If SDB = "TEXTPOLL" Then TabName = Split(TabName, ".")(0)
            ' The table's own error allowance replaces the default of 50 set above.
            MaxErrors = STabs(z1).ErrAllowed
            CancelTable = False
            Q1 = "SELECT "
            Q2 = " Select count(*) "
            SetLogTxt("L", "")
            ' The logged path adds a backslash after a destination directory that lacks one, and
            ' adds FileExt for every source other than TEXT.
            SetLogTxt("T", vbCrLf & "About to Start Loading Rows in :" & TextDirDest & IIf(Right(TextDirDest, 1) <> "\", "\", "") & STabs(z1).TableName & IIf(SDB = "TEXT", "", FileExt))
            Frm14.Label3.Text = "Loading Table " & z1 + 1 & " of " & UBound(STabs) + 1

            ' Builds the column list from this table's SDCols rows with SSelected = 1, in SDCols
            ' order; the header loop walks the same rows in the same order, so header cell k lines
            ' up with reader column k. Oracle names are wrapped in DQ, FoxPro and ODBC names are
            ' left bare, MySQL names get backticks and every other source gets brackets.
            For j = 0 To UBound(SDCols)
                If SDCols(j).TabId = STabs(z1).TabId Then
                    If SDCols(j).SSelected = 1 Then
                        If SDB = "ORACLE" Then
                            Q1 = Q1 & DQ & SDCols(j).SCName & DQ & ","
                        Else
                            If SDB = "FOXPRO" Or SDB = "ODBC" Then
                                Q1 = Q1 & SDCols(j).SCName & ","
                            Else
                                If SDB = "MySQL" Then
                                    Q1 = Q1 & "`" & SDCols(j).SCName & "`,"
                                Else
                                    Q1 = Q1 & "[" & SDCols(j).SCName & "],"
                                End If
                            End If
                        End If
                    End If

                End If
            Next j
            ' DQ is set back to a double quote before the FROM clause, where a FoxPro directory
            ' path is wrapped in it.
            DQ = Chr(34) 'reset
            ' Drops the comma left after the last column; if no column was selected, this removes
            ' the space of "SELECT " instead.
            Q1 = Left(Q1, Len(Q1) - 1)
            ' The COUNT query gets the same FROM as the SELECT so both refer to the same rows.
            ' Oracle and MSSQL tables are owner-qualified only when OwnName is not blank, and
            ' FoxPro in DIR mode reads the quoted file under SrcDBFPath.
            If SDB = "ORACLE" Then
                If Len(Trim(STabs(z1).OwnName)) = 0 Then
                    Q1 = Q1 & " FROM " & STabs(z1).TableName
                    Q2 = Q2 & " FROM " & STabs(z1).TableName
                Else
                    Q1 = Q1 & " FROM " & STabs(z1).OwnName & "." & STabs(z1).TableName
                    Q2 = Q2 & " FROM " & STabs(z1).OwnName & "." & STabs(z1).TableName
                End If
            Else
                If SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
                    Q1 = Q1 & " FROM " & DQ & SrcDBFPath & STabs(z1).TableName & DQ
                    Q2 = Q2 & " FROM " & DQ & SrcDBFPath & STabs(z1).TableName & DQ
                Else
                    If SDB = "MySQL" Then
                        Q1 = Q1 & " FROM " & "`" & STabs(z1).TableName & "`"
                        Q2 = Q2 & " FROM " & "`" & STabs(z1).TableName & "`"
                    Else
                        If SDB = "MSSQL" Then
                            If Len(Trim(STabs(z1).OwnName)) = 0 Then
                                Q1 = Q1 & " FROM " & "[" & STabs(z1).TableName & "]"
                                Q2 = Q2 & " FROM " & "[" & STabs(z1).TableName & "]"
                            Else
                                Q1 = Q1 & " FROM [" & STabs(z1).OwnName & "].[" & STabs(z1).TableName & "]"
                                Q2 = Q2 & " FROM [" & STabs(z1).OwnName & "].[" & STabs(z1).TableName & "]"
                            End If
                        Else
                            If SDB = "ODBC" Then
                                Q1 = Q1 & " FROM " & STabs(z1).TableName
                                Q2 = Q2 & " FROM " & STabs(z1).TableName
                            Else
                                Q1 = Q1 & " FROM " & "[" & STabs(z1).TableName & "]"
                                Q2 = Q2 & " FROM " & "[" & STabs(z1).TableName & "]"
                            End If
                        End If
                    End If
                End If
            End If
            ' The filter text is appended verbatim to both queries, keeping the count in step with
            ' the rows that get exported.
            If Len(STabs(z1).WhereCond) > 0 Then
                Q1 = Q1 & " WHERE " & STabs(z1).WhereCond
                Q2 = Q2 & " WHERE " & STabs(z1).WhereCond
            End If

            DLClassObj.OpenConnection(SConn, SConnType, SDB)
            '*********** row count
            rdr = DLClassObj.GetReader(Q2)
            RowCount = 0
            rdr.Read()
            RowCount = rdr(0)
            If Not rdr.IsClosed Then rdr.Close() 'cr
            Frm14.RowPro.Minimum = 1
            ' For a count of 0 or 1 the bar's maximum keeps its previous value.
            If RowCount > 1 Then Frm14.RowPro.Maximum = RowCount
            '*************none text
            rdr = DLClassObj.GetReader(Q1)
            ' Moves onto the first row before the loop; the Do ... Loop While below handles the
            ' current row first and calls Read only at its end, so this row is not skipped.
            rdr.Read()
            ' Fixed-width lines have no width for byte or char array columns, so one such column
            ' marks the whole table; the header below is still written, but no data rows are.
            If FileFormat = "FIXED" Then
                HasLongDT = False
                k = 0
                For j = 0 To rdr.FieldCount - 1
                    Select Case rdr.GetFieldType(j).FullName
                        Case "System.Byte[]", "System.Char[]"
                            HasLongDT = True
                            k += 1
                    End Select
                Next
                If HasLongDT Then
                    SetLogTxt("T", vbCrLf & "Table Contains Long Datatypes. Cannot Create Fixed Length File. Pl Choose Delimited Format or De-Select the Long Columns.")
                End If
            End If
            ' One slot per reader column, reused for the header and for every row.
            ReDim vals(rdr.FieldCount - 1)
            i = FreeFile()
            ' The output file is created or overwritten (append is False) and written as UTF-8,
            ' one WriteLine per header or row.
            Dim sw As New IO.StreamWriter(DTabs(z1).TableName, False, System.Text.Encoding.UTF8)
            ' Fixed header cells take the width of their destination type: dates 20, numeric types
            ' through GetNumberStrForColName, booleans 5, anything else DWidth, cutting or
            ' right-padding the name. Example: "Active" as BIT becomes "Activ"; "Amount" as
            ' VARCHAR with DWidth 10 becomes "Amount" plus 4 spaces.
            If DFirstColLine Then
                k = 0
                For j = 0 To UBound(SDCols)
                    If SDCols(j).TabId = STabs(z1).TabId And SDCols(j).SSelected = 1 Then
                        If FileFormat = "DELIMITED" Then
                            vals(k) = SDCols(j).DCName
                        Else
                            Select Case UCase(SDCols(j).DDType)
                                Case "DATE", "DATETIME", "SHORTDATE", "TIMESTAMP"
                                    '20 Chars
                                    If Len(SDCols(j).DCName) <= 20 Then
                                        vals(k) = SDCols(j).DCName & MySpace(20 - Len(SDCols(j).DCName))
                                    Else
                                        vals(k) = Left(SDCols(j).DCName, 20)
                                    End If
                                Case "SMALLINT", "INTEGER", "DOUBLE", "CURRENCY", "LONG", "MONEY", "MEDIUMINT", "LONGINT"
                                    vals(k) = GetNumberStrForColName(SDCols(j).DCName, SDCols(j).DDType, True)
                                Case "BOOLEAN", "BIT"
                                    ' 5 chars
                                    If Len(SDCols(j).DCName) < 5 Then
                                        vals(k) = SDCols(j).DCName & MySpace(5 - Len(SDCols(j).DCName))
                                    Else
                                        vals(k) = Left(SDCols(j).DCName, 5)
                                    End If
                                Case Else
                                    If SDCols(j).DWidth < Len(SDCols(j).DCName) Then
                                        vals(k) = Left(SDCols(j).DCName, SDCols(j).DWidth)
                                    Else
                                        vals(k) = SDCols(j).DCName & MySpace(SDCols(j).DWidth - Len(SDCols(j).DCName))
                                    End If
                            End Select
                        End If
                        k = k + 1
                    End If
                Next j
                ' Delimited lines put DFormat between cells; fixed lines join cells with no
                ' separator, so each cell's width alone sets the column positions.
                If FileFormat = "DELIMITED" Then
                    valz = Join(vals, DFormat)
                Else
                    valz = Join(vals, "")
                End If

                sw.WriteLine(valz)

            End If

            ' Both counters restart for every table.
            RowsFetched = 0
            RowsRead = 0
            If FileFormat = "FIXED" And HasLongDT Then
                SetLogTxt("T", vbCrLf & "Skipping table")
            Else

                ' A count of 0 skips the loop, since Read above found no current row.
                If RowCount > 0 Then

                    Do
                        ' Set for each row; the error handler clears it, so a row whose formatting
                        ' raised an error is still written but is not counted in RowsFetched.
                        Switch1 = True
                        ' Each cell's format follows the reader's .NET type for that column, not
                        ' the column definitions in SDCols.
                        For k = 0 To rdr.FieldCount - 1
                            Select Case rdr.GetFieldType(k).FullName
                                Case "System.Char", "System.String"
                                    ' Delimited strings are trimmed and wrapped in DTextQ; fixed
                                    ' strings are left-aligned and right-padded to GetFieldSize,
                                    ' and nulls become that many spaces. Example: "Smith" with
                                    ' SWidth 8 becomes "Smith" plus 3 spaces; a 10-character value
                                    ' in that column is written whole, because MySpace returns ""
                                    ' for the negative pad.
                                    If IsDBNull(rdr(k)) Then
                                        If FileFormat = "DELIMITED" Then
                                            vals(k) = ""
                                        Else
                                            If FileFormat = "FIXED" Then
                                                vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                            End If
                                        End If
                                    Else
                                        If FileFormat = "DELIMITED" Then
                                            vals(k) = DTextQ & Trim(rdr(k)) & DTextQ
                                        Else
                                            vals(k) = rdr(k) & MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr(k)))
                                        End If
                                    End If

                                ' Fixed dates fill 20 characters: the value's text plus enough
                                ' spaces to reach 20, measured on GetDateTime(k).ToString; a null
                                ' is 20 spaces.
                                Case "System.Date", "System.DateTime"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(20)
                                        Else
                                            vals(k) = rdr(k) & MySpace(20 - Len(rdr.GetDateTime(k).ToString))
                                        End If
                                    End If
                                ' Timestamps take 22 characters in fixed format, with nulls
                                ' written as 22 spaces.
                                Case "System.TimeStamp"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(22)
                                        Else
                                            vals(k) = Str(rdr(k)) & MySpace(22 - Len(rdr(k)))
                                        End If
                                    End If
                                ' Fixed numbers go through GetNumberStr, which right-aligns Single
                                ' and integer values in 7 characters.
                                Case "System.Single", "System.Int16", "System.Int32", "System.Int64", "System.UInt16", "System.UInt32", "System.UInt64"
                                    'numeric
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        vals(k) = GetNumberStr(rdr(k), rdr.GetFieldType(k).FullName, False)
                                    End If

                                ' Fixed doubles are right-aligned within GetFieldSize characters;
                                ' when the value's Len exceeds that size, the cell becomes blanks
                                ' of the field's width instead of a cut value.
                                Case "System.Double"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                        Else
                                            If GetFieldSize(rdr.GetName(k)) >= Len(rdr(k)) Then
                                                vals(k) = MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr(k))) & Trim(rdr(k))
                                            Else
                                                vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                            End If
                                        End If
                                    End If

                                ' Fixed decimals are right-aligned within 40 characters, and nulls
                                ' are 40 spaces.
                                Case "System.Decimal"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(40)
                                        Else
                                            vals(k) = MySpace(40 - Len(rdr(k))) & rdr(k)
                                        End If
                                    End If
                                ' "True " carries a trailing space so both boolean values fill the
                                ' same 5 characters.
                                Case "System.Boolean"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If rdr(k) = True Then
                                            vals(k) = "True "
                                        Else
                                            vals(k) = "False"
                                        End If
                                    End If
                                ' GUIDs are written in their string form; in fixed format that
                                ' text is right-aligned within GetFieldSize characters.
                                Case "System.Guid"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr.GetGuid(k).ToString)
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                        Else
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr.GetGuid(k).ToString)) & rdr.GetGuid(k).ToString
                                        End If
                                    End If
                                Case "System.Byte[]"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr.GetValue(k).ToString)
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                        Else
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr.GetValue(k).ToString)) & rdr.GetValue(k).ToString
                                        End If
                                    End If
                                ' Any other type is written as its default text, right-aligned
                                ' within GetFieldSize when fixed; nulls become an empty cell or
                                ' all blanks.
                                Case Else
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                        Else
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr(k))) & rdr(k)
                                        End If
                                    End If

                            End Select

                        Next k


                        If FileFormat = "DELIMITED" Then
                            valz = Join(vals, DFormat)
                        Else
                            valz = Join(vals, "")
                        End If

                        sw.WriteLine(valz)

                        ' Every 100 counted rows the form processes pending events, and the cancel
                        ' flags are checked right after, so a cancel stops the table after the
                        ' current row has been written. Rows that raised errors do not advance
                        ' RowsFetched, so this check can fire again on the same count.
                        If RowsFetched Mod 100 = 0 Then
                            Application.DoEvents()
                        End If
                        If CancelSession Or CancelTable Then Exit Do
                        'time this part up
                        RowsRead += 1

                        ' RowsRead, raised just above for every row, is the number error messages
                        ' report; RowsFetched, raised here, counts only rows that formatted
                        ' without error and drives the display.
                        If Switch1 Then
                            RowsFetched = RowsFetched + 1
                            ' The bar's maximum is RowCount, so the value stops there if more rows
                            ' arrive than were counted.
                            If RowsFetched <= RowCount Then Frm14.RowPro.Value = RowsFetched
                            Frm14.Label2.Text = RowsFetched & " of " & RowCount & " Rows Loaded" 'UPGDVDL
                            Frm14.Label2.Refresh()

                        End If
                        ' Outside edition "E" the table stops once RowsFetched reaches
                        ' MaxRowsLimit, logging LimitMsg and showing UpgButton; since RowsFetched
                        ' restarts per table, the limit applies to each table separately.
                        If DLEdition <> "E" Then
                            If RowsFetched >= MaxRowsLimit Then
                                SetLogTxt("T", vbCrLf & LimitMsg)
                                Frm14.UpgButton.Visible = True
                                Exit Do
                            End If
                        End If
                    Loop While rdr.Read()
                    If Not rdr.IsClosed Then rdr.Close()
                    ' The logged total is RowsFetched, so rows that raised errors are left out of
                    ' it.
                    SetLogTxt("T", vbCrLf & RowsFetched & " Rows Loaded") 'Rows fetched
                    SetLogTxt("L", "")
                End If
            End If
            ' Closed before the cancel check below, so a cancelled table's file still receives the
            ' lines written so far.
            sw.Close()

            ' A cancel ends the whole run, not only the current table; the tables after it are not
            ' exported.
            If CancelSession Or CancelTable Then '2309 not re-opened
                Exit For
            End If
            'Rename the File For DTS Trans
            If SDB = "TEXTPOLL" Then
                If Switch Then
                    DLRenameFile(STabs(z1).TableName)
                End If
            End If
            ' Each table uses its own connection, opened at the top of the pass.
            DLClassObj.CloseConnection()
            ' Advances the table bar by one for each finished table, keeping the value within the
            ' maximum set from STabs.
            If z1 + 1 <= Frm14.TabProgBar.Maximum Then
                Frm14.TabProgBar.Value = z1 + 1
                Frm14.TabProgBar.Refresh()
            End If
        Next z1
        SetLogTxt("TB", vbCrLf & "End Time is :" & Now())
        SetLogTxt("TB", vbCrLf & "******( FINISH )*******")
        If CancelSession Or CancelTable Then
            SetLogTxt("T", vbCrLf & "User Requested to abort loading")
        End If
        Exit Sub
' Any error in the sub lands here, not only errors in the row loop. While the count stays within
' MaxErrors, the handler clears Switch1 and resumes at the statement after the failing one. Once
' the count passes the limit, the handler falls through to L100 and the sub ends, leaving the
' remaining rows and tables unexported.
err:
        CErrCount += 1
        SetLogTxt("E", vbCrLf & "Error Loading Row:" & RowsRead & vbCrLf & Err.Description)
        If CErrCount > MaxErrors Then
            SetLogTxt("E", vbCrLf & "Aborting loading as Errors exceed " & MaxErrors & " allowed")
        Else
            Switch1 = False
            Resume Next
        End If

L100:
    End Sub
    ''' <summary>
    ''' Builds a fixed-width header cell for a numeric column. The name is left-aligned and cut to
    ''' the type's width: INTEGER/SMALLINT/MEDIUMINT/LONGINT 7, DOUBLE/LONG 17, CURRENCY/MONEY 21.
    ''' Any other type gives an empty string.
    ''' </summary>
    Private Function GetNumberStrForColName(ByVal FVal As Object, ByVal FType As String, ByVal IsColName As Boolean) As String
        Dim Val1 As String
        Val1 = ""
        Dim Valx As String
        Valx = ""
        ' Header cells pass the column name unchanged. Values are converted with Str and trimmed,
        ' which drops the leading space Str gives non-negative numbers; a null leaves Valx empty
        ' and is caught by the IsDBNull checks below.
        If IsColName Then
            Valx = FVal
        Else
            If Not IsDBNull(FVal) Then Valx = Trim(Str(FVal))
        End If
        If UCase(FType) = "INTEGER" Or UCase(FType) = "SMALLINT" Or UCase(FType) = "MEDIUMINT" Or UCase(FType) = "LONGINT" Then
            If IsDBNull(FVal) Then
                Val1 = MySpace(7)
            Else
                If Len(Valx) >= 7 Then
                    Val1 = Left(Valx, 7)
                Else
                    Val1 = Valx & MySpace(7 - Len(Valx))
                End If
            End If
        Else
            If UCase(FType) = "DOUBLE" Or UCase(FType) = "LONG" Then
                If IsDBNull(FVal) Then
                    Val1 = MySpace(17)
                Else
                    If Len(Valx) >= 17 Then
                        Val1 = Left(Valx, 17)
                    Else
                        Val1 = Valx & MySpace(17 - Len(Valx))
                    End If
                End If
            Else
                If UCase(FType) = "CURRENCY" Or UCase(FType) = "MONEY" Then
                    If IsDBNull(FVal) Then
                        Val1 = MySpace(21)
                    Else
                        If Len(Valx) >= 21 Then
                            Val1 = Left(Valx, 21)
                        Else
                            Val1 = Valx & MySpace(21 - Len(Valx))
                        End If
                    End If
                End If
            End If
        End If
        GetNumberStrForColName = Val1
    End Function
    ''' <summary>
    ''' Turns a numeric reader value into a right-aligned fixed-width cell chosen by its .NET type
    ''' name: Single and integer types 7 characters, Decimal 21, Double 17, and any other type an
    ''' empty string. Longer text keeps its first characters and nulls become all spaces. Example:
    ''' Int32 12345 gives Str " 12345", trimmed to "12345", then two spaces plus "12345"; 12345678
    ''' becomes "1234567".
    ''' </summary>
    Private Function GetNumberStr(ByVal FVal As Object, ByVal FType As String, ByVal IsColName As Boolean) As String
        Dim Val1 As String
        Val1 = ""
        Dim Valx As String
        Valx = ""
        If IsColName Then
            Valx = FVal
        Else
            If Not IsDBNull(FVal) Then Valx = Trim(Str(FVal))
        End If
        Select Case FType
            Case "System.Single", "System.Int16", "System.Int32", "System.Int64", "System.UInt16", "System.UInt32", "System.UInt64"
                If IsDBNull(FVal) Then
                    Val1 = MySpace(7)
                Else
                    If Len(Valx) >= 7 Then
                        Val1 = Left(Valx, 7)
                    Else
                        Val1 = MySpace(7 - Len(Valx)) & Valx
                    End If
                End If
            Case "System.Decimal"
                If IsDBNull(FVal) Then
                    Val1 = MySpace(21)
                Else
                    If Len(Valx) >= 21 Then
                        Val1 = Left(Valx, 21)
                    Else
                        Val1 = MySpace(21 - Len(Valx)) & Valx
                    End If
                End If
            Case "System.Double"
                If IsDBNull(FVal) Then
                    Val1 = MySpace(17)
                Else
                    If Len(Valx) >= 17 Then
                        Val1 = Left(Valx, 17)
                    Else
                        Val1 = MySpace(17 - Len(Valx)) & Valx
                    End If
                End If
        End Select
        GetNumberStr = Val1
    End Function
    ''' <summary>
    ''' Padding helper: a negative length returns "" instead of raising an error, so callers can
    ''' subtract a value's length from a width without checking, and an overlong value is simply
    ''' left unpadded.
    ''' </summary>
    Private Function MySpace(ByVal Length As Integer) As String
        If Length < 0 Then
            Return ""
        Else
            Return Space(Length)
        End If
    End Function
    ''' <summary>
    ''' Writes a log through file number 1. "DLOPEN" opens LFile for append and writes a start
    ''' header with the time as an OLE Automation date number, "DLCLOSE" closes the file, and any
    ''' other text is printed as a line, so DLOPEN must come first. An empty LFile does nothing, and
    ''' any error ends the sub quietly at the err label.
    ''' </summary>
    Private Sub WriteToLogFile(ByVal LFile As String, ByVal txt As String)
        On Error GoTo err
        Dim tempstring As String
        tempstring = ""
        If Len(LFile) > 0 Then
            If txt = "DLOPEN" Then
                FileOpen(1, LFile, OpenMode.Append)
                PrintLine(1, "Starting Session " & tempstring & ControlChars.NewLine)
                PrintLine(1, "Start Time is :" & Str(Now.ToOADate()) & ControlChars.NewLine)
            Else
                If txt = "DLCLOSE" Then
                    FileClose(1)
                Else
                    PrintLine(1, txt & ControlChars.NewLine)
                End If
            End If

        End If
err:
    End Sub
    ''' <summary>
    ''' Text-to-text variant that follows the same per-table steps as StartLoadFromDB2Text. It
    ''' writes through a FreeFile number with PrintLine instead of a UTF-8 StreamWriter. It chooses
    ''' each cell's format from the destination type in SDCols instead of the reader's field type.
    ''' </summary>
    Sub StartLoadFromText2Text(ByVal LogFn As String, ByVal _Frm14 As Form14)
        On Error GoTo err
        Dim Switch As Boolean = False
        Frm14 = _Frm14
        LogFname = LogFn
        Dim COLSF(), vals() As String
        Dim valz As String
        Dim k As Short
        Dim i, j As Short
        Dim RowsRead As Double
        Dim HasLongDT, Switch1 As Boolean
        Dim CErrCount, MaxErrors As Integer
        MaxErrors = 50
        SetLogTxt("TB", "Started Loading at " & Now())
        SetLogTxt("L", "")

        Dim Q1, Q2 As String
        Q1 = "SELECT "
        Q2 = " Select count(*) "
        CancelSession = False
        CancelTable = False

        Dim RowCount As Double
        Dim DLClassObj As New DLClass

        Dim z1 As Short
        Dim rdr As Data.Common.DbDataReader

        For z1 = 0 To UBound(STabs)
            ' GetFieldSize matches this on the column's TName, the file name before its first dot.
            TabName = Split(STabs(z1).TableName, ".")(0)
            MaxErrors = STabs(z1).ErrAllowed
            CancelTable = False
            Q1 = "SELECT "
            Q2 = " Select count(*) "
            SetLogTxt("L", "")

            SetLogTxt("T", vbCrLf & "About to Start Loading Rows in :" & TextDirDest & IIf(Right(TextDirDest, 1) <> "\", "\", "") & STabs(z1).TableName & IIf(SDB = "TEXT", "", FileExt))
            ' COLSF collects the DDType of each selected column in select-list order, so COLSF(k)
            ' describes reader column k in the row loop; with no selected column it keeps the
            ' single slot from this ReDim.
            ReDim COLSF(0)
            j = 0
            For k = 0 To UBound(SDCols)
                If SDCols(k).TabId = STabs(z1).TabId Then
                    If SDCols(k).SSelected = 1 Then
                        ReDim Preserve COLSF(j)
                        COLSF(j) = SDCols(k).DDType
                        j = j + 1
                        ' Same quoting rules as the other loader, except that ODBC sources fall
                        ' through to the bracket form here.
                        If SDB = "ORACLE" Then
                            Q1 = Q1 & DQ & SDCols(k).SCName & DQ & ","
                        Else
                            If SDB = "FOXPRO" Then
                                Q1 = Q1 & SDCols(k).SCName & ","
                            Else
                                If SDB = "MySQL" Then
                                    Q1 = Q1 & "`" & SDCols(k).SCName & "`,"
                                Else
                                    Q1 = Q1 & "[" & SDCols(k).SCName & "],"
                                End If
                            End If
                        End If
                    End If

                End If
            Next k
            DQ = Chr(34) 'reset
            Q1 = Left(Q1, Len(Q1) - 1)
            ' Oracle and MSSQL tables are qualified with OwnName here in every case, without the
            ' blank check made by the other loader.
            If SDB = "ORACLE" Then
                Q1 = Q1 & " FROM " & STabs(z1).OwnName & "." & STabs(z1).TableName
                Q2 = Q2 & " FROM " & STabs(z1).OwnName & "." & STabs(z1).TableName
            Else
                If SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
                    Q1 = Q1 & " FROM " & DQ & SrcDBFPath & STabs(z1).TableName & DQ
                    Q2 = Q2 & " FROM " & DQ & SrcDBFPath & STabs(z1).TableName & DQ

                Else
                    If SDB = "MySQL" Then
                        Q1 = Q1 & " FROM " & "`" & STabs(z1).TableName & "`"
                        Q2 = Q2 & " FROM " & "`" & STabs(z1).TableName & "`"
                    Else
                        If SDB = "MSSQL" Then '2409
                            Q1 = Q1 & " FROM [" & STabs(z1).OwnName & "].[" & STabs(z1).TableName & "]"
                            Q2 = Q2 & " FROM [" & STabs(z1).OwnName & "].[" & STabs(z1).TableName & "]"
                        Else
                            Q1 = Q1 & " FROM " & "[" & STabs(z1).TableName & "]"
                            Q2 = Q2 & " FROM " & "[" & STabs(z1).TableName & "]"
                        End If
                    End If
                End If
            End If
            If Len(STabs(z1).WhereCond) > 0 Then
                Q1 = Q1 & " WHERE " & STabs(z1).WhereCond
                Q2 = Q2 & " WHERE " & STabs(z1).WhereCond
            End If

            DLClassObj.OpenConnection(SConn, SConnType, SDB)
            rdr = DLClassObj.GetReader(Q2)
            RowCount = 0
            rdr.Read()
            RowCount = rdr(0)
            rdr.Close()
            Frm14.RowPro.Minimum = 1
            If RowCount > 1 Then Frm14.RowPro.Maximum = RowCount
            ' The first row is read before the loop, as in the other loader, so Loop While handles
            ' it before calling Read again.
            rdr = DLClassObj.GetReader(Q1)
            rdr.Read()
            If FileFormat = "FIXED" Then
                HasLongDT = False
                k = 0
                For j = 0 To rdr.FieldCount - 1
                    Select Case rdr.GetFieldType(j).FullName
                        Case "System.Char[]", "System.Byte[]"
                            HasLongDT = True
                            k += 1
                    End Select
                Next
                If HasLongDT Then
                    SetLogTxt("T", vbCrLf & "Table Contains Long Datatypes. Cannot Create Fixed Length File. Pl Choose Delimited Format or De-Select the Long Columns.")
                End If
            End If
            ReDim vals(rdr.FieldCount - 1)

            i = FreeFile()
            ' Output mode creates or empties the file named by DTabs(z1); every PrintLine and the
            ' FileClose below use the number from FreeFile.
            FileOpen(i, DTabs(z1).TableName, OpenMode.Output)
            If DFirstColLine Then
                k = 0
                For j = 0 To UBound(SDCols)
                    If SDCols(j).TabId = STabs(z1).TabId And SDCols(j).SSelected = 1 Then
                        If FileFormat = "DELIMITED" Then
                            vals(k) = SDCols(j).DCName
                        Else
                            Select Case UCase(SDCols(j).DDType)
                                Case "DATE", "DATETIME", "SHORTDATE", "TIMESTAMP"
                                    '20 Chars
                                    If Len(SDCols(j).DCName) <= 20 Then
                                        vals(k) = SDCols(j).DCName & MySpace(20 - Len(SDCols(j).DCName))
                                    Else
                                        vals(k) = Left(SDCols(j).DCName, 20)
                                    End If
                                Case "SMALLINT", "INTEGER", "DOUBLE", "CURRENCY", "LONG", "MONEY", "MEDIUMINT", "LONGINT"
                                    vals(k) = GetNumberStrForColName(SDCols(j).DCName, SDCols(j).DDType, True)
                                Case "BOOLEAN", "BIT"
                                    ' 5 chars
                                    If Len(SDCols(j).DCName) < 5 Then
                                        vals(k) = SDCols(j).DCName & MySpace(5 - Len(SDCols(j).DCName))
                                    Else
                                        vals(k) = Left(SDCols(j).DCName, 5)
                                    End If
                                Case Else
                                    If SDCols(j).DWidth < Len(SDCols(j).DCName) Then
                                        vals(k) = Left(SDCols(j).DCName, SDCols(j).DWidth)
                                    Else
                                        vals(k) = SDCols(j).DCName & MySpace(SDCols(j).DWidth - Len(SDCols(j).DCName))
                                    End If
                            End Select
                        End If
                        k = k + 1
                    End If
                Next j
                If FileFormat = "DELIMITED" Then
                    valz = Join(vals, DFormat)
                Else
                    valz = Join(vals, "")
                End If
                PrintLine(i, valz)

            End If

            RowsRead = 0
            If FileFormat = "FIXED" And HasLongDT Then
                SetLogTxt("T", vbCrLf & "Skipping table")
            Else
                If RowCount > 0 Then
                    Do
                        Switch1 = True
                        For k = 0 To rdr.FieldCount - 1
                            ' The destination type text in COLSF is compared in upper case; any
                            ' type not listed in a case goes to Case Else.
                            Select Case UCase(COLSF(k))
                                Case "CHAR", "VARCHAR", "TEXT", "VARWCHAR", "STRING", "LONGVARCHAR", "LONGVARWCHAR"
                                    If IsDBNull(rdr(k)) Then
                                        If FileFormat = "DELIMITED" Then
                                            vals(k) = ""
                                        Else
                                            If FileFormat = "FIXED" Then
                                                vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                            End If
                                        End If
                                    Else
                                        If FileFormat = "DELIMITED" Then
                                            ' Unlike the other loader, delimited strings are
                                            ' wrapped in DTextQ without trimming.
                                            vals(k) = DTextQ & rdr(k) & DTextQ
                                        Else
                                            vals(k) = rdr(k) & MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr(k)))
                                        End If

                                    End If

                                ' Fixed dates take 20 characters and fixed TIMESTAMP values take
                                ' 22; nulls become that many spaces.
                                Case "DATE", "DATETIME"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(20)
                                        Else
                                            vals(k) = rdr(k) & MySpace(20 - Len(rdr(k)))
                                        End If
                                    End If
                                Case "TIMESTAMP"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(22)
                                        Else
                                            vals(k) = rdr(k) & MySpace(22 - Len(rdr(k)))
                                        End If
                                    End If
                                ' Fixed numeric cells go through GetNumberStr with the reader's
                                ' .NET type name, so the width follows that type: 7 for Single and
                                ' integers, 17 for Double, 21 for Decimal, and an empty cell for
                                ' any other type, such as String.
                                Case "INTEGER", "DOUBLE", "DECIMAL", "INT", "NUMBER", "NUMERIC", "SINGLE"
                                    'numeric
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        vals(k) = GetNumberStr(rdr(k), rdr.GetFieldType(k).FullName, False)
                                    End If

                                ' "True " is padded so both boolean values fill the same 5
                                ' characters.
                                Case "BOOLEAN", "BIT", "LOGICAL"
                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If rdr(k) = True Then
                                            vals(k) = "True "
                                        Else
                                            vals(k) = "False"
                                        End If
                                    End If

                                ' For unlisted destination types, fixed cells apply Str to the
                                ' value and then pad it: a reader Decimal pads against 20
                                ' characters, while anything else pads against GetFieldSize.
                                Case Else

                                    If FileFormat = "DELIMITED" Then
                                        vals(k) = IIf(IsDBNull(rdr(k)), "", rdr(k))
                                    Else
                                        If IsDBNull(rdr(k)) Then
                                            vals(k) = MySpace(GetFieldSize(rdr.GetName(k)))
                                        Else
                                            If rdr.GetFieldType(k).FullName = "System.Decimal" Then
                                                vals(k) = Str(rdr(k)) & MySpace(20 - Len(rdr(k)))
                                            Else
                                                vals(k) = Str(rdr(k)) & MySpace(GetFieldSize(rdr.GetName(k)) - Len(rdr(k)))
                                            End If
                                        End If
                                    End If


                            End Select

                        Next k


                        If FileFormat = "DELIMITED" Then
                            valz = Join(vals, DFormat)
                        Else
                            valz = Join(vals, "")
                        End If

                        PrintLine(i, valz)

                        ' Events are processed every 100 rows counted by RowsRead, which in this
                        ' loader counts only rows without errors.
                        If RowsRead Mod 100 = 0 Then
                            Application.DoEvents()
                        End If
                        If CancelSession Or CancelTable Then Exit Do
                        'time this part up
                        If Switch1 Then
                            ' In this loader RowsRead skips rows that raised errors; it is the
                            ' count shown on the form, logged below and compared with
                            ' MaxRowsLimit.
                            RowsRead = RowsRead + 1
                            If RowsRead <= RowCount Then Frm14.RowPro.Value = RowsRead
                            Frm14.Label2.Text = RowsRead & " of " & RowCount & " Rows Loaded" 'UPGDVDL
                            Frm14.Label2.Refresh()

                        End If
                        If DLEdition <> "E" Then
                            If RowsRead >= MaxRowsLimit Then
                                SetLogTxt("T", vbCrLf & LimitMsg)
                                Frm14.UpgButton.Visible = True
                                Exit Do
                            End If
                        End If
                    Loop While rdr.Read()

                    SetLogTxt("T", vbCrLf & RowsRead & " Rows Loaded") 'Rows fetched
                    SetLogTxt("L", "")

                End If
            End If
            ' The file is closed before the cancel check, so the lines printed so far are kept.
            FileClose(i)

            If CancelSession Or CancelTable Then '2309 not re-opened
                Exit For
            End If
            'Rename the File For DTS Trans
            If SDB = "TEXTPOLL" Then
                If Switch Then
                    DLRenameFile(STabs(z1).TableName)
                End If
            End If
            ' The reader is closed after the file, and the connection after the reader.
            If Not rdr.IsClosed Then rdr.Close() 'cr
            DLClassObj.CloseConnection()
        Next z1

        ' The end time here is logged as an OLE Automation date number, not as date text.
        SetLogTxt("TB", vbCrLf & "End Time is :" & Str(Now.ToOADate()))
        SetLogTxt("TB", vbCrLf & "******( FINISH )*******")
        If CancelSession Or CancelTable Then
            SetLogTxt("T", vbCrLf & "User Requested to abort loading")
        End If
        Exit Sub
' Same error policy as the other loader, but the message carries no row number; once errors exceed
' MaxErrors the sub ends.
err:
        CErrCount += 1
        SetLogTxt("E", vbCrLf & Err.Description)
        If CErrCount > MaxErrors Then
            SetLogTxt("E", vbCrLf & "Aborting loading as Errors exceed " & MaxErrors & " allowed")
        Else
            Switch1 = False
            Resume Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the fixed-width size for a column of the current table. It scans all SDCols for a
    ''' row whose TName equals the module's TabName and whose SCName equals ColName, both compared
    ''' case-insensitively, and returns that row's SWidth; the last match wins and no match gives
    ''' 50. Example: TabName "CUST" and column "name" against a CUST/NAME row with SWidth 30 give
    ''' 30.
    ''' </summary>
    Private Function GetFieldSize(ByVal ColName As String) As Integer
        Dim z As Integer
        Dim FSize As Integer
        FSize = 50
        For z = 0 To UBound(SDCols)
            If UCase(SDCols(z).TName) = UCase(TabName) And UCase(SDCols(z).SCName) = UCase(ColName) Then
                FSize = SDCols(z).SWidth
            End If
        Next z
        Return FSize
    End Function
    ''' <summary>
    ''' Appends Msg to Frm14.LogTxt in a style chosen by TextMode: "E" in red, "T" plain, "TB" in
    ''' bold 8-point Arial, and "L" as a separator line whatever Msg holds; any other mode adds
    ''' nothing to the box. The previous color or font is restored after the append, so later text
    ''' keeps the normal style.
    ''' </summary>
    Private Sub SetLogTxt(ByVal TextMode As String, ByVal Msg As String)
        ' Any failure, in the box or in the file, resumes at the next statement, so an error while
        ' logging does not stop a load.
        On Error GoTo S100

        Dim clr As System.Drawing.Color
        Dim fnt As System.Drawing.Font
        If TextMode = "E" Then
            clr = Frm14.LogTxt.SelectionColor
            Frm14.LogTxt.SelectionColor = System.Drawing.Color.Red

            Frm14.LogTxt.AppendText(Msg)
            Frm14.LogTxt.SelectionColor = clr
        Else
            If TextMode = "T" Then

                Frm14.LogTxt.AppendText(Msg)
            Else
                If TextMode = "TB" Then
                    fnt = Frm14.LogTxt.SelectionFont
                    Frm14.LogTxt.SelectionFont = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
                    Frm14.LogTxt.AppendText(Msg)
                    Frm14.LogTxt.SelectionFont = fnt

                Else
                    If TextMode = "L" Then
                        Frm14.LogTxt.AppendText(vbCrLf & "___________________________________________________" & vbCrLf)
                    End If
                End If
            End If
        End If
        ' Scrolls so the newest message stays in view.
        Frm14.LogTxt.ScrollToCaret()
        ' The file receives Msg itself, so an "L" call with an empty Msg writes a blank line there
        ' instead of the separator. The writer is opened in append mode and closed again on every
        ' call.
        If Len(LogFname) > 0 Then
            Dim sw As New IO.StreamWriter(LogFname, True) 'Pick Path from Options and File
            sw.WriteLine(Msg)
            sw.Close()
        End If
        Exit Sub
S100:
        Resume Next
    End Sub
End Module
