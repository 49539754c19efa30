' Lets the user pick a folder of delimited text files, keeps per-file parsing settings, previews
' the chosen file and writes Schema.ini before handing over to the destination step. LoadFiles
' fills FilesList and a parallel TxtTabs array, and Pos marks the entry now shown. Selecting a
' file copies its delimiter, qualifier and header flag into the controls, then LoadTextFile reads
' up to 100 lines through DelimitedPreview1 into TextPreview and the grid DG. Changes to
' delimiter, qualifier or header are saved back into TxtTabs(Pos) and re-previewed once a preview
' exists. NXTButt_Click writes a Schema.ini section per checked file, sets SConn, SConnType and
' STabs, then hides the form and calls GotoDestForm.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.OleDb
Imports System.ComponentModel
Friend Class Form11
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------
    ' Data Loader Text Delimited Text /csv Files Source Selection Form
    '----------------------------------------------------------------------------------------
    Private NoOfCols As Short
    ''' <summary>
    ''' Column names from the first line: header text with the qualifier removed by ChopQ, or F1, F2
    ''' and so on when there is no header.
    ''' </summary>
    Private CNames() As String
    ''' <summary>
    ''' Reset to True by each LoadTextFile and cleared when the first line fails SplitQuoted;
    ''' NXTButt_Click will not go on while it is False.
    ''' </summary>
    Private IsFileValid As Boolean
    ''' <summary>
    ''' One entry per file LoadFiles found, in Dir order; TableName holds the bare file name and is
    ''' the key matched against FilesList items.
    ''' </summary>
    Private TxtTabs() As DLTabs
    Private TxtFile As String
    ''' <summary>
    ''' True only while Form11_Load sets the extension combo, so that change does not call LoadFiles
    ''' before any folder is chosen.
    ''' </summary>
    Private FormInit As Boolean
    ''' <summary>
    ''' Raised around the code-driven CheckState change in FilesList_SelectedIndexChanged so
    ''' ChkNames_Click does not write ColHeader back.
    ''' </summary>
    Private NoChkBoxClick As Boolean
    ''' <summary>
    ''' Index into TxtTabs of the file being previewed; every settings handler writes to this entry.
    ''' </summary>
    Private Pos As Short
    Private IsInitializing As Boolean
    ''' <summary>
    ''' Grid row count so far; LoadTextFile stops at 100 and passes it to DelimitedPreview1 as the
    ''' row index to fill.
    ''' </summary>
    Dim n As Integer
    Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As EventArgs) Handles BCKBUTT.Click
        Close()
        Form1.Show()
    End Sub

    Private Sub ChkNames_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkNames.CheckStateChanged

    End Sub

    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLBUTT.Click
        If VB.MsgBox("Are you sure you want to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    Private Sub Brow_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles Brow.Click
        Dim MFolder As String
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Select Folder Where CSV/Delimited Text Files are located"
        ' A remembered folder is preselected, and the keystrokes are queued before ShowDialog so
        ' they land in the dialog once it opens.
        If VB.Len(My.Settings.LastFolderPath) > 0 Then
            FolderBrowserDialog1.SelectedPath = My.Settings.LastFolderPath
            SendKeys.Send("{TAB}{TAB}{RIGHT}")
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            MFolder = FolderBrowserDialog1.SelectedPath
            ' Saved before the length check, so the next browse starts from this folder.
            My.Settings.LastFolderPath = FolderBrowserDialog1.SelectedPath
            My.Settings.Save()
            If VB.Len(MFolder) > 0 Then
                FolderName.Text = MFolder
                LoadFiles()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Lists files in the chosen folder that match the extension pattern and gives each a default
    ''' setting of comma delimiter, double-quote qualifier and header row.
    ''' </summary>
    Private Sub LoadFiles()

        Dim i As Short
        Dim NoMoreFiles As Boolean
        i = 1
        NoMoreFiles = True
        FilesList.Items.Clear()
        TextPreview.Text = ""
        ' Folder "C:\data" with "*.csv" gives the pattern "C:\data\*.csv"; this call starts the
        ' search and each later argument-less Dir() returns the next match until it returns "".
        Dim fName As String = Dir(FolderName.Text & "\" & FileExtCombo.Text)
        ' With no match the list and preview are cleared but TxtTabs keeps the entries from the
        ' previous folder.
        If VB.Len(fName) = 0 Then
            MsgBox("No Files Found in the selected directory matching extention:" & FileExtCombo.Text)
            Exit Sub
        End If
        ReDim TxtTabs(0)
        FilesList.Items.Clear()
        TxtTabs(0).TabId = i
        TxtTabs(0).TableName = fName
        TxtTabs(0).DelimChar = ","
        TxtTabs(0).ColHeader = 1
        TxtTabs(0).TextQualifier = """"
        FilesList.Items.Add(fName)
        Do While NoMoreFiles
            fName = Dir()
            If fName <> "" Then
                ReDim Preserve TxtTabs(i)
                TxtTabs(i).TabId = i
                TxtTabs(i).TableName = fName
                TxtTabs(i).DelimChar = ","
                TxtTabs(i).TextQualifier = """"
                TxtTabs(i).ColHeader = 1
                i += 1
                FilesList.Items.Add(fName)
            Else
                NoMoreFiles = False
            End If
        Loop

    End Sub

    Private Sub FileExtCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileExtCombo.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        If Not FormInit Then
            LoadFiles()
        End If
    End Sub
    ''' <summary>
    ''' Finds the TxtTabs entry whose TableName equals the selected text; with no match Pos keeps
    ''' its old value. The stored settings are then mapped onto the controls and the file is
    ''' previewed.
    ''' </summary>
    Private Sub FilesList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FilesList.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        If FilesList.Text = "" Then Exit Sub
        TxtFile = FolderName.Text & "\" & FilesList.Text
        Dim i As Short
        For i = 0 To UBound(TxtTabs)
            If TxtTabs(i).TableName = FilesList.Text Then
                Pos = i
            End If
        Next
        TextQ = TxtTabs(Pos).TextQualifier
        ' Double quote, single quote and empty map to list positions 0, 1 and 2; any other
        ' qualifier is shown as typed text.
        If TextQ = DQ Then
            TQ.SelectedIndex = 0
        ElseIf TextQ = "'" Then
            TQ.SelectedIndex = 1
        ElseIf TextQ = "" Then
            TQ.SelectedIndex = 2
        Else
            TQ.Text = TextQ
        End If
        ' Comma, tab and semicolon select radio buttons 0 to 2; any other character is put in
        ' OthChr and selects button 3.
        If TxtTabs(Pos).DelimChar = "," Then
            Option1(0).Checked = True
        ElseIf TxtTabs(Pos).DelimChar = vbTab Then
            Option1(1).Checked = True
        ElseIf TxtTabs(Pos).DelimChar = ";" Then
            Option1(2).Checked = True
        Else
            OthChr.Text = TxtTabs(Pos).DelimChar
            Option1(3).Checked = True
        End If
        NoChkBoxClick = True
        ' ColHeader 1 gives Checked and 0 gives Unchecked, since those are the CheckState values.
        ChkNames.CheckState = TxtTabs(Pos).ColHeader
        NoChkBoxClick = False
        LoadTextFile()
    End Sub

    Private Sub Form11_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Call CenterForm(Me)
    End Sub
    ''' <summary>
    ''' Only a close whose reason is None asks for confirmation; answering No cancels it, and other
    ''' reasons close without asking.
    ''' </summary>
    Private Sub Form11_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Select Case UnloadMode
            Case CloseReason.None
                If VB.MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                    Call CloseSession()
                Else
                    Cancel = True
                End If
        End Select
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Form11_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SFormat = ","
        ' The order of these items sets the indexes that TQ_SelectedIndexChanged maps to qualifier
        ' characters.
        TQ.Items.Add("Double Qoutes """)
        TQ.Items.Add("Single Quote '")
        TQ.Items.Add("<none>")
        TQ.SelectedIndex = 0
        TextQ = """"
        FormInit = True
        FileExtCombo.SelectedIndex = 1
        FormInit = False
        NoChkBoxClick = False
        CharSetCombo.Text = "ANSI"

    End Sub
    Private Sub HLPBUTT_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles HLPBUTT.Click
        ShowDLHelp()
    End Sub
    ''' <summary>
    ''' Option1 is a radio control array, and GetIndex gives the button's position: 0 comma, 1 tab,
    ''' 2 semicolon, 3 the OthChr character. Only with a preview showing is the choice stored in
    ''' TxtTabs(Pos) and the preview rebuilt.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Exit Sub
        If eventSender.Checked Then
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
            If VB.Len(TextPreview.Text) > 0 Then
                ' An empty custom character stops here, before it is stored or used to split
                ' lines.
                If Index = 3 And VB.Len(OthChr.Text) = 0 Then
                    VB.MsgBox("Please enter Delimiting Char", MsgBoxStyle.Critical, "Stop")
                    OthChr.Focus()
                    Exit Sub
                End If
                TxtTabs(Pos).DelimChar = SFormat
                LoadTextFile()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each edit of OthChr becomes the delimiter and, when a preview exists, is stored and
    ''' re-previewed at once; a nonzero length counts as True.
    ''' </summary>
    Private Sub OthChr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OthChr.TextChanged
        If IsInitializing Then Exit Sub
        SFormat = OthChr.Text
        If VB.Len(TextPreview.Text) Then
            TxtTabs(Pos).DelimChar = SFormat
            LoadTextFile()
        End If
    End Sub
    ''' <summary>
    ''' The check marks, not the highlighted item, decide which files NXTButt_Click exports.
    ''' </summary>
    Private Sub SelAll_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles SelAll.Click
        Dim i As Integer
        For i = 0 To FilesList.Items.Count - 1
            FilesList.SetItemChecked(i, True)
        Next i
    End Sub


    Private Sub SelNone_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles SelNone.Click
        Dim i As Integer
        For i = 0 To FilesList.Items.Count - 1
            FilesList.SetItemChecked(i, False)
        Next i
    End Sub

    ''' <summary>
    ''' Copies the current delimiter, qualifier and header state to every file; On Error Resume Next
    ''' covers TxtTabs not yet allocated before any folder was loaded.
    ''' </summary>
    Private Sub ApplyToAll_Butt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ApplyToAll_Butt.Click
        Dim i As Integer
        On Error Resume Next
        For i = 0 To UBound(TxtTabs)
            TxtTabs(i).DelimChar = SFormat
            TxtTabs(i).TextQualifier = TextQ
            TxtTabs(i).ColHeader = ChkNames.CheckState
        Next

    End Sub

    ''' <summary>
    ''' Positions 0 to 2 map to fixed qualifiers; otherwise the typed text is used, so typing "|"
    ''' makes TextQ "|".
    ''' </summary>
    Private Sub TQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TQ.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        If TQ.SelectedIndex = 0 Then
            TextQ = """"
        ElseIf TQ.SelectedIndex = 1 Then
            TextQ = "'"
        ElseIf TQ.SelectedIndex = 2 Then
            TextQ = ""
        Else
            TextQ = TQ.Text
        End If
        If VB.Len(TextPreview.Text) > 0 Then
            TxtTabs(Pos).TextQualifier = TextQ
            LoadTextFile()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the preview of TxtFile. Lines are read until end of file or until n reaches 100,
    ''' and n only advances inside DelimitedPreview1.
    ''' </summary>
    Private Sub LoadTextFile()
        Dim rd As Integer
        Dim LineFeed As String
        Dim FirstRec As Boolean
        Dim FStr As StreamReader
        On Error GoTo L0

        If VB.Len(VB.Trim(TxtFile)) = 0 Then Exit Sub
        DG.Columns.Clear()
        DG.Rows.Clear()
        TextPreview.Text = ""
        n = 0
        FirstRec = True
        IsFileValid = True
        FStr = New StreamReader(TxtFile)
        Do While Not FStr.EndOfStream And n < 100
            LineFeed = FStr.ReadLine()
            ' Lines are joined with CRLF, with no separator before the first.
            TextPreview.Text = TextPreview.Text & IIf(VB.Len(TextPreview.Text) = 0, "", vbCrLf) & LineFeed
            DelimitedPreview1(LineFeed, FirstRec, n)
            FirstRec = False
            LineFeed = ""
        Loop
        FStr.Close()
        FStr.Dispose()
        Exit Sub
' Any read error is reported and the reader is closed if it was opened.
L0:
        MsgBox("Error :" & Err.Description, MsgBoxStyle.Critical)
        If FStr IsNot Nothing Then
            FStr.Close()
            FStr.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' On the first line it builds the grid columns; on later lines it fills row CRow and advances
    ''' n.
    ''' </summary>
    Private Sub DelimitedPreview1(ByVal TLine As String, ByVal Init As Boolean, ByVal CRow As Integer)
        On Error GoTo LError
        Dim LS As Integer
        Dim AllString() As String = {}
        Dim LimLen As Short
        Dim IsValid As Boolean

        IsValid = True
        If Init Then
            ' With no qualifier a plain split is used; otherwise SplitQuoted also reports through
            ' IsValid whether the line could be parsed.
            If TextQ = "" Then
                AllString = VB.Split(TLine, SFormat)
            Else
                SplitQuoted(TLine, AllString, IsValid, SFormat)
            End If
            If VB.Len(TextQ) = 0 Then
                NoOfCols = UBound(AllString) + 1
            Else
                ' A first line rejected by SplitQuoted marks the file invalid and leaves the grid
                ' with no columns.
                If IsValid Then
                    NoOfCols = UBound(AllString) + 1
                Else
                    IsFileValid = False
                    VB.MsgBox("Invalid Text ")
                    Exit Sub
                End If
            End If

            ReDim CNames(UBound(AllString))
            For LS = 0 To UBound(AllString)
                ' Without a header the first line is data: "a,b,c" makes columns F1, F2, F3, fills
                ' row 0 with a, b, c and sets n to 1 so the next line goes to row 1.
                If ChkNames.CheckState = System.Windows.Forms.CheckState.Checked Then
                    CNames(LS) = ChopQ(AllString(LS), TextQ)
                    DG.Columns.Add("Col" & LS, CNames(LS))
                Else
                    DG.Columns.Add("Col" & LS, "F" & VB.Trim(Str(LS + 1)))
                    If LS = 0 Then DG.Rows.Add(1)
                    CNames(LS) = "F" & VB.Trim(Str(LS + 1))
                    DG.Rows(0).Cells(LS).Value = ChopQ(AllString(LS), TextQ)
                End If
            Next
            If (ChkNames.CheckState = System.Windows.Forms.CheckState.Unchecked) Then
                n += 1
            End If
        Else
            DG.Rows.Add(1)
            If VB.Len(TextQ) = 0 Then
                AllString = VB.Split(TLine, SFormat)
            Else
                SplitQuoted(TLine, AllString, IsValid, SFormat)
            End If
            ' A line SplitQuoted rejects leaves its added row empty and n unchanged, so the next line
            ' writes to the same row index.
            If Not IsValid Then
                Exit Sub
            End If
            ' A one-field line is stored in cell 0 as read, without ChopQ.
            If UBound(AllString) = 0 Then
                DG.Rows(CRow).Cells(0).Value = AllString(0)
            Else
                ' Extra fields are dropped: with 3 columns a 5-field line gives LimLen 2 and fills
                ' cells 0 to 2, and a shorter line fills only the cells it has.
                If UBound(AllString) + 1 > NoOfCols Then
                    LimLen = NoOfCols - 1
                Else
                    LimLen = UBound(AllString)
                End If
                For LS = 0 To LimLen
                    DG.Rows(CRow).Cells(LS).Value = ChopQ(AllString(LS), TextQ)
                Next
            End If
            n += 1
        End If

        Exit Sub
' Errors while filling a row are passed over without a message, and n stays unchanged.
LError:

    End Sub
    ''' <summary>
    ''' Requires a valid last preview and at least one checked file. It writes Schema.ini in the
    ''' folder and fills the source-side settings before moving on.
    ''' </summary>
    Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As EventArgs) Handles NXTBUTT.Click
        Dim FNumber As Short
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim Tline As String
        Dim c As Short
        Dim OldSpec As String = ""
        Dim Fname As String
        Dim FPath As String
        On Error GoTo L0
        If Not IsFileValid Then
            VB.MsgBox("Invalid File", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        FPath = GetPathFromFileName(TxtFile)
        Fname = GetPathExt(TxtFile)
        Dim Valid As Boolean
        Valid = False
        For k = 0 To FilesList.Items.Count - 1
            If FilesList.GetItemChecked(k) Then
                Valid = True
                Exit For
            End If
        Next k
        If Not Valid Then
            VB.MsgBox("Please Select atleast one file for transfer")
            Exit Sub
        End If
        c = 0
        ' A backslash is added only when the folder text does not already end in one; any earlier
        ' Schema.ini text is kept in OldSpec, each line preceded by CRLF.
        If Dir(FolderName.Text & IIf(VB.Right(FolderName.Text, 1) <> "\", "\", "") & "Schema.ini") <> "" Then
            FNumber = FreeFile()
            FileOpen(FNumber, FolderName.Text & IIf(VB.Right(FolderName.Text, 1) <> "\", "\", "") & "Schema.ini", OpenMode.Input)
            Do While Not EOF(FNumber)
                Tline = LineInput(FNumber)
                OldSpec = OldSpec & vbCrLf & Tline
            Loop
            FileClose(FNumber)
        End If
        FNumber = FreeFile()
        ' Output mode rewrites the file, so the new sections come first and the earlier text is
        ' added after them.
        FileOpen(FNumber, FolderName.Text & IIf(VB.Right(FolderName.Text, 1) <> "\", "\", "") & "Schema.ini", OpenMode.Output)
        For i = 0 To UBound(TxtTabs)
            For j = 0 To FilesList.Items.Count - 1
                ' A file gets a section only when its list item is checked; c counts the sections
                ' written.
                If FilesList.Items(j).ToString = TxtTabs(i).TableName And FilesList.GetItemChecked(j) Then
                    PrintLine(FNumber, vbCrLf)
                    PrintLine(FNumber, "[" & TxtTabs(i).TableName & "]")
                    ' Comma gives CSVDelimited and tab gives TabDelimited; any other character is
                    ' put inline, so ";" gives Format=Delimited(;).
                    If TxtTabs(i).DelimChar = "," Then
                        PrintLine(FNumber, "Format=CSVDelimited")
                    ElseIf TxtTabs(i).DelimChar = vbTab Then
                        PrintLine(FNumber, "Format=TabDelimited")
                    Else
                        PrintLine(FNumber, "Format=Delimited(" & TxtTabs(i).DelimChar & ")")
                    End If
                    PrintLine(FNumber, "ColNameHeader=" & IIf(TxtTabs(i).ColHeader = 1, "True", "False"))
                    ' 25 lets the driver scan rows to guess column types, and 0 leaves that choice
                    ' to the driver's default.
                    PrintLine(FNumber, IIf(GuessDatatypesChk.CheckState = System.Windows.Forms.CheckState.Checked, "MaxScanRows=25", "MaxScanRows=0"))
                    ' The qualifier line follows each file's TextQualifier. A double quote writes
                    ' no TextDelimiter line, and a typed value is written as typed.
                    If TxtTabs(i).TextQualifier = "'" Then
                        PrintLine(FNumber, "TextDelimiter=""'""")
                    ElseIf TxtTabs(i).TextQualifier = "" Then
                        PrintLine(FNumber, "TextDelimiter=""""")
                    ElseIf TxtTabs(i).TextQualifier <> DQ Then
                        PrintLine(FNumber, "TextDelimiter=""" & TxtTabs(i).TextQualifier & """")
                    End If
                    ' UTF8 writes code page 65001; for ANSI no CharacterSet line is written.
                    If CharSetCombo.Text = "UTF8" Then
                        PrintLine(FNumber, "CharacterSet=65001")
                    End If
                    c += 1
                End If
            Next
        Next
        If VB.Len(OldSpec) > 0 Then
            PrintLine(FNumber, vbCrLf & OldSpec)
        End If
        FileClose(FNumber)
        ' The Jet text provider treats the folder as the database and each file as a table,
        ' reading the Schema.ini just written.
        SConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderName.Text & ";Extended Properties=""text;FMT=Delimited"""
        SConnType = "OLEDB"
        ' Sized from c, and the loop below walks TxtTabs and the list in the same order so k ends
        ' at c.
        ReDim STabs(c - 1)
        k = 0
        For i = 0 To UBound(TxtTabs)
            For j = 0 To FilesList.Items.Count - 1
                If FilesList.Items(j).ToString = TxtTabs(i).TableName And FilesList.GetItemChecked(j) Then
                    STabs(k).TabId = k
                    STabs(k).TableName = TxtTabs(i).TableName
                    STabs(k).DelimChar = TxtTabs(i).DelimChar
                    STabs(k).ColHeader = TxtTabs(i).ColHeader
                    STabs(k).TextQualifier = TxtTabs(i).TextQualifier
                    STabs(k).SourceTextDir = FolderName.Text
                    k += 1
                End If
            Next
        Next
        ' Hidden rather than closed, so its state stays available.
        Me.Hide()
        GotoDestForm()
        Exit Sub
L0:
        VB.MsgBox("Error while preparing Text Source. Please Contact Data Loader Support" & vbCrLf & Err.Description)
    End Sub
    ''' <summary>
    ''' Repeated InStr calls find the last backslash, and the result keeps it: "C:\data\a.csv" has
    ''' backslashes at 3 and 8, so SPos becomes 9 and "C:\data\" is returned; with no backslash the
    ''' result is "".
    ''' </summary>
    Private Function GetPathFromFileName(ByVal FName As String) As String
        Dim FPos As Short
        Dim SPos As Short
        FPos = 1
        SPos = 1
        Do While FPos
            FPos = InStr(SPos, FName, "\")
            If FPos Then
                SPos = FPos + 1
            End If
        Loop
        GetPathFromFileName = Mid(FName, 1, SPos - 1)
    End Function
    ''' <summary>
    ''' Finds the last dot and returns "*." plus the text after it: in "C:\data\a.csv" the dot is at
    ''' 10 of 13 characters, so Right takes 3 and gives "*.csv".
    ''' </summary>
    Private Function GetPathExt(ByVal FName As String) As String
        Dim i As Short
        Dim DPos As Short
        DPos = 0
        For i = 1 To Len(FName)
            If Mid(FName, i, 1) = "." Then DPos = i
        Next
        GetPathExt = "*." & VB.Right(FName, Len(FName) - DPos)
    End Function

    ''' <summary>
    ''' Typed text is not a list item, so the handler runs again on leaving to pick up what was
    ''' typed.
    ''' </summary>
    Private Sub TQ_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TQ.Leave
        TQ_SelectedIndexChanged(TQ, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Click fires after the check toggles, so the preview is rebuilt with the new header choice
    ''' before the state is stored in TxtTabs(Pos).
    ''' </summary>
    Private Sub ChkNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNames.Click
        If IsInitializing Then Exit Sub
        If Len(TextPreview.Text) > 0 Then
            LoadTextFile()
        End If
        If Not NoChkBoxClick Then
            TxtTabs(Pos).ColHeader = ChkNames.CheckState
        End If
    End Sub

    ''' <summary>
    ''' Cancelling stops the grid from raising its own error dialog for a cell value it cannot show.
    ''' </summary>
    Private Sub DG_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DG.DataError
        e.Cancel = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CnclButt_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Toggles between maximized and normal and swaps the button image to match.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.Button1.BackgroundImage = My.Resources.Window_Maximize
        Else
            Me.WindowState = FormWindowState.Maximized
            Me.Button1.BackgroundImage = My.Resources.window_restore
        End If
    End Sub
End Class
