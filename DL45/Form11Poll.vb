' Lets the user pick a delimited text file, previews up to 100 of its lines in a grid, and then
' describes the file for the Jet text driver. Browsing calls LoadTextFile, which passes each line
' to DelimitedPreview1. The first call builds the columns and later calls fill rows, sharing
' NoOfCols, CNames, IsFileValid and the row counter n. The delimiter (SFormat) and text qualifier
' (TextQ) are set by the option buttons, the OthChr box and the TQ combo, and each of these
' rebuilds the preview once a file is shown. The Next button writes a section for the file into
' Schema.ini in its folder, sets the connection string and the single STabs entry, hides the form
' and calls GotoDestForm.
Option Strict Off
Option Explicit On
Imports System.IO

Friend Class Form11Poll
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Field count of the first line; later rows are cut to this many cells.
	''' </summary>
	Dim NoOfCols As Short
	''' <summary>
	''' Grid column names, taken either from the header line or generated as F1, F2, and so on.
	''' </summary>
	Dim CNames() As String
	''' <summary>
	''' Starts False, so Next rejects the form until a file has loaded. DelimitedPreview1 clears it
	''' only when the first line fails SplitQuoted.
	''' </summary>
	Dim IsFileValid As Boolean
	''' <summary>
	''' Grid index of the next data row. LoadTextFile resets it and DelimitedPreview1 advances it.
	''' </summary>
	Dim n As Integer

    ''' <summary>
    ''' Stays True while InitializeComponent sets up the controls, so the change handlers that check
    ''' it do not reload a preview during construction.
    ''' </summary>
    Private IsInitializing As Boolean = True

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        IsInitializing = False
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub
	
	Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKBUTT.Click
		Close()
		Form1.Show()
	End Sub
	
	Private Sub ChkNames_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkNames.CheckStateChanged
	End Sub

    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLBUTT.Click
        If MsgBox("Are you sure you want to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    Private Sub Brow_click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BROW.Click
        cdOpen.Title = "Open CSV/Delimited File"
        cdOpen.Filter = "Comma Seperated Values (*.csv)|*.csv|Tab Delimited Files (*.tab)|*.tab|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        cdOpen.ShowDialog()
        If Len(cdOpen.FileName) Then
            TxtFile.Text = cdOpen.FileName
            ' The pattern is built from the chosen file's extension. When GetExt returns an empty
            ' string, it becomes "*.*".
            FPatternTbox.Text = "*." & IIf(Len(GetExt(cdOpen.FileName)) = 0, "*", GetExt(cdOpen.FileName))
            LoadTextFile()
        End If
    End Sub

    Private Sub Form11Poll_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub Form11Poll_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only CloseReason.None asks for confirmation. Declining sets Cancel, which is copied back
        ' below to keep the form open, and any other reason closes without a prompt.
        Select Case UnloadMode
            Case System.Windows.Forms.CloseReason.None
                If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                    CloseSession()
                Else
                    Cancel = True
                End If
        End Select
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub Form11Poll_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' These defaults match TQ index 0 and a comma. Setting SelectedIndex fires
        ' TQ_SelectedIndexChanged because IsInitializing is already False, but the preview is
        ' empty, so nothing reloads.
        SFormat = ","
        TQ.Items.Add("Double Qoutes " + Chr(34))
        TQ.Items.Add("Single Quote '")
        TQ.Items.Add("<none>")
        TQ.SelectedIndex = 0
        TextQ = Chr(34)
    End Sub
	
	Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPBUTT.Click
		ShowDLHelp()
	End Sub

	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Return
		
		If eventSender.Checked Then
            ' Option1 is a control array. Index 0 is a comma, 1 a tab, 2 a semicolon, and 3 the
            ' text in OthChr, which is enabled only for that choice.
            Dim Index As Short = Option1.GetIndex(eventSender)

            OthChr.Enabled = False
            If Index = 0 Then
                SFormat = ","
            ElseIf Index = 1 Then
                SFormat = vbTab
            ElseIf Index = 2 Then
                SFormat = ";"
            ElseIf Index = 3 Then
                SFormat = OthChr.Text
                OthChr.Enabled = True
            End If


            ' A non-empty TextPreview shows that a file is loaded, so the preview is rebuilt with
            ' the new delimiter. If "other" is chosen and OthChr is empty, it asks for a character
            ' instead.
            If Len(TextPreview.Text) > 0 Then
                If Index = 3 And Len(OthChr.Text) = 0 Then
                    MsgBox("Please enter Delimiting Char", MsgBoxStyle.Critical, "Stop")
                    OthChr.Focus()
                    Exit Sub
                End If
                LoadTextFile()
            End If
        End If
	End Sub
	
	Private Sub OthChr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OthChr.TextChanged
        If IsInitializing Then Return
        ' OthChr is disabled unless option 3 is checked, so edits here come with that choice, and
        ' each keystroke reloads a shown preview.
        SFormat = OthChr.Text
        If Len(TextPreview.Text) Then LoadTextFile()
    End Sub

    Private Sub JallemexButton1_Click()
    End Sub

	Private Sub TQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TQ.SelectedIndexChanged
        If IsInitializing Then Return
        If TQ.SelectedIndex = 0 Then
            TextQ = Chr(34)
        ElseIf TQ.SelectedIndex = 1 Then
            TextQ = "'"
        ElseIf TQ.SelectedIndex = 2 Then
            ' An empty TextQ makes the preview split with plain Split instead of SplitQuoted.
            TextQ = ""
        Else
            ' Any index outside 0 to 2, such as -1 for typed text, uses the combo's text as the
            ' qualifier.
            TextQ = TQ.Text
        End If

        If Len(TextPreview.Text) > 0 Then
            LoadTextFile()
        End If

    End Sub
	

    Private Sub LoadTextFile()
        On Error GoTo Err1
        ' Clearing the grid, the preview and n first means every reload starts again from line one
        ' with the current delimiter, qualifier and header setting.
        DG.Rows.Clear()
        DG.Columns.Clear()
        TextPreview.Text = ""

        n = 0

        Dim Contents As String
        Dim IsInit As Boolean = True
        ' Reset here so a header that failed on an earlier load does not keep blocking Next.
        IsFileValid = True

        Dim oStream As New StreamReader(TxtFile.Text)

        ' At most 100 preview rows. n advances only when a data row is stored, so the header line
        ' and lines rejected by SplitQuoted do not count.
        Do While Not oStream.EndOfStream And n < 100
            Contents = oStream.ReadLine()
            TextPreview.Text = TextPreview.Text & IIf(Len(TextPreview.Text) = 0, "", vbCrLf) & Contents
            ' n is passed by value as the target row, and DelimitedPreview1 updates the field n
            ' itself.
            DelimitedPreview1(Contents, IsInit, n)
            IsInit = False
            Contents = ""
        Loop

        oStream.Close()
        oStream.Dispose()
        Exit Sub
Err1:
        ' On any failure, such as a missing file, the message is shown and the reader is closed if
        ' it was created.
        MsgBox(Err.Description)
        If oStream IsNot Nothing Then
            oStream.Close()
            oStream.Dispose()
        End If

    End Sub

    Private Sub DelimitedPreview1(ByVal TLine As String, ByVal Init As Boolean, ByVal CRow As Integer)
        On Error GoTo Err1
        Dim i As Integer

        Dim mArr() As String = {}
        Dim IsValid As Boolean = True


        ' The first line sets the column layout. With no qualifier, a plain Split is always
        ' accepted. With a qualifier, a SplitQuoted failure marks the file invalid and leaves the
        ' grid without columns.
        If Init Then
            If TextQ = "" Then
                mArr = Split(TLine, SFormat)
            Else
                SplitQuoted(TLine, mArr, IsValid, SFormat)
            End If
            If Len(TextQ) = 0 Then
                NoOfCols = UBound(mArr) + 1
            Else
                If IsValid Then
                    NoOfCols = UBound(mArr) + 1
                Else
                    IsFileValid = False
                    MsgBox("Invalid Text ")
                    Exit Sub
                End If
            End If

            ReDim CNames(UBound(mArr))
            For i = 0 To UBound(mArr)

                ' With the header on, fields stripped of qualifiers become column captions. With
                ' it off, the columns are named F1 and onward and the line itself goes into row 0.
                ' For example, "a,b,c" unchecked gives F1, F2 and F3 with row 0 holding a, b and
                ' c.
                If ChkNames.CheckState = CheckState.Checked Then
                    CNames(i) = ChopQ(mArr(i), TextQ)
                    DG.Columns.Add("Col" & CStr(i), CNames(i))
                Else

                    DG.Columns.Add("Col" & CStr(i), "F" & Trim(Str(i + 1)))
                    If i = 0 Then DG.Rows.Add(1)
                    CNames(i) = "F" & Trim(Str(i + 1))
                    DG.Rows(0).Cells(i).Value = ChopQ(mArr(i), TextQ)
                End If

            Next i

            ' Moves n past row 0, so the next line goes into row 1.
            If ChkNames.CheckState = CheckState.Unchecked Then
                n = n + 1
            End If
        Else
            ' The row is added before splitting. When the split is rejected, n is unchanged, so
            ' the next line is written at the same index CRow.
            DG.Rows.Add(1)


            If Len(TextQ) = 0 Then
                mArr = Split(TLine, SFormat)
            Else
                SplitQuoted(TLine, mArr, IsValid, SFormat)
            End If

            If Not IsValid Then

                Exit Sub
            End If
            ' A line with a single field is stored as it is, without ChopQ.
            If UBound(mArr) = 0 Then
                DG.Rows(CRow).Cells(0).Value = mArr(0)
            Else
                Dim Ub As Short
                ' Extra fields are dropped and short lines fill only the leading cells. For
                ' example, NoOfCols 3 with a 5-field line gives Ub 2, which keeps fields 1 to 3.
                If UBound(mArr) + 1 > NoOfCols Then
                    Ub = NoOfCols - 1
                Else
                    Ub = UBound(mArr)
                End If

                For i = 0 To Ub
                    DG.Rows(CRow).Cells(i).Value = ChopQ(mArr(i), TextQ)
                Next i
            End If
            n = n + 1
        End If

        Exit Sub
' Any runtime error lands here, and the method returns without a message.
Err1:
    End Sub

    Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTBUTT.Click
        On Error GoTo Err1
        Dim LineStr As String = ""

        If Not IsFileValid Then
            MsgBox("Invalid File", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If

        Dim Line As String
        Dim pth As String = GetPathFromFileName(TxtFile.Text)
        Dim Ext As String = GetPathExt(TxtFile.Text)
        Dim FName As String = GetFileName(TxtFile.Text)
        FPattern = FPatternTbox.Text
        FRename = FRenameTbox.Text

        FolderName_V = pth
        Dim FH As Short
        Dim I As Short = 0

        ' An existing Schema.ini is read whole, each line prefixed with CRLF, so it can be written
        ' back after the new section. A backslash is added only when pth lacks one.
        If Dir$(pth & IIf(Strings.Right(pth, 1) <> "\", "\", "") & "Schema.ini") <> "" Then
            FH = FreeFile()
            FileOpen(FH, pth & IIf(Strings.Right(pth, 1) <> "\", "\", "") & "Schema.ini", OpenMode.Input)
            Do Until EOF(FH)
                Line = LineInput(FH)
                LineStr = LineStr & Chr(13) & Chr(10) & Line
            Loop
            FileClose(FH)
        End If
        FH = FreeFile()
        ' Output mode recreates the file. The new section for FName is written first, then the
        ' earlier text.
        FileOpen(FH, pth & IIf(Strings.Right(pth, 1) <> "\", "\", "") & "Schema.ini", OpenMode.Output)
        PrintLine(FH, Chr(13) & Chr(10))
        PrintLine(FH, "[" & FName & "]")

        ' Comma and tab map to Jet's named formats, and any other delimiter is written as
        ' Delimited(x).
        If SFormat = "," Then
            PrintLine(FH, "Format=CSVDelimited")

        ElseIf SFormat = vbTab Then
            PrintLine(FH, "Format=TabDelimited")
        Else
            PrintLine(FH, "Format=Delimited(" & SFormat & ")")
        End If

        PrintLine(FH, "ColNameHeader=" & IIf(ChkNames.CheckState = CheckState.Checked, "True", "False"))

        PrintLine(FH, "MaxScanRows=10")

        ' Index 1 writes a single quote and index 2 an empty pair of quotes. Typed text (index -1)
        ' is written when it differs from DQ, and index 0 writes no TextDelimiter line.
        If TQ.SelectedIndex = 1 Then
            PrintLine(FH, "TextDelimiter=" & """'""")
        ElseIf TQ.SelectedIndex = 2 Then
            PrintLine(FH, "TextDelimiter=" & """""")
        Else
            If TQ.SelectedIndex = -1 And (TQ.Text <> DQ) Then
                PrintLine(FH, "TextDelimiter=""" & TQ.Text & """")
            End If
        End If
        If Len(LineStr) > 0 Then
            PrintLine(FH, Chr(13) & Chr(10) & LineStr)
        End If
        FileClose(FH)
        ' The Jet text driver takes the folder as its data source and each file as a table, and
        ' reads the Schema.ini just written there.
        SConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pth & ";Extended Properties=""text;FMT=Delimited"""
        SConnType = "OLEDB"
        ' Exactly one table is described, at index 0, named after the file with its extension.
        ReDim STabs(0)

        I = 0
        STabs(I).TabId = I
        STabs(I).TableName = FName
        STabs(I).DelimChar = SFormat
        ' ColHeader receives the CheckState value, not a Boolean.
        STabs(I).ColHeader = ChkNames.CheckState
        STabs(I).TextQualifier = TextQ
        STabs(I).SourceTextDir = pth

        FPattern = FPatternTbox.Text
        FRename = FRenameTbox.Text
		' The form is hidden rather than closed, so it and its settings stay alive while
		' GotoDestForm moves on.
		Me.Hide()
		GotoDestForm()
		Exit Sub
Err1:
		MsgBox("Error while preparing Text Source. Please Contact Data Loader Support" & Chr(13) & Chr(10) & Err.Description)
	End Sub

    ''' <summary>
    ''' Repeats InStr from just past each backslash until none is left, and returns the text up to
    ''' and including the last one. "C:\data\a.csv" gives "C:\data\", and a name with no backslash
    ''' gives "".
    ''' </summary>
    Private Function GetPathFromFileName(ByVal FName As String) As String
        Dim i As Short
        Dim Index As Short = 1
        i = 1

        Do While Index
            Index = InStr(i, FName, "\", CompareMethod.Binary)
            If Index Then
                i = Index + 1
            End If
        Loop
        GetPathFromFileName = Mid(FName, 1, i - 1)

    End Function
    ''' <summary>
    ''' Returns "*." followed by the text after the last dot, so "a.csv" gives "*.csv". With no dot,
    ''' it gives "*." plus the whole name.
    ''' </summary>
    Private Function GetPathExt(ByVal FName As String) As String
        Dim i As Short
        Dim LastIndex As Short = 0

        For i = 1 To Len(FName)
            If Mid(FName, i, 1) = "." Then
                LastIndex = i
            End If
        Next i
        GetPathExt = "*." & Strings.Right(FName, Len(FName) - LastIndex)
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash, or the whole string if there is none.
    ''' </summary>
    Private Function GetFileName(ByVal FName As String) As String
        Dim i As Short
        Dim LastIndex As Short = 0

        For i = 1 To Len(FName)
            If Mid(FName, i, 1) = "\" Then
                LastIndex = i
            End If
        Next i
        GetFileName = Strings.Right(FName, Len(FName) - LastIndex)
    End Function

    ''' <summary>
    ''' Returns the text before the last dot, so "a.csv" gives "a". Without a dot, Left gets length
    ''' -1 and raises an ArgumentException.
    ''' </summary>
    Private Function GetJustTabName(ByVal FName As String) As String
        Dim i As Short
        Dim LastIndex As Short = 0

        For i = 1 To Len(FName)
            If Mid(FName, i, 1) = "." Then
                LastIndex = i
            End If
        Next i
        GetJustTabName = Strings.Left(FName, LastIndex - 1)
    End Function

	Private Sub ChkNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkNames.Click
        If IsInitializing Then Return
        ' Toggling the header changes the column names and whether line one is data, so a loaded
        ' preview is rebuilt.
        If Len(TextPreview.Text) > 0 Then
			LoadTextFile()
		End If
	End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Gives the same confirmation prompt as the cancel button.
        CnclButt_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
