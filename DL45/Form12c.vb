' Collects the settings for writing text output files: the destination folder, delimited or fixed
' format, the delimiter, the TQ character, the file extension and whether the first line holds
' column names. DDFormat tracks the chosen delimiter as the Option1 and OthFormat handlers change
' it. Next validates the inputs and copies them into shared variables before showing Form4. Back
' closes the form and shows the earlier form that matches SDB. IsInitializing keeps the change
' handlers quiet while the designer sets initial control values.
Option Strict Off
Option Explicit On
Friend Class Form12c
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' DDFormat holds the current delimiter. Load sets it to a comma, the Option1 and OthFormat
	''' handlers change it, and Next copies it to DFormat.
	''' </summary>
	Private DDFormat, FFormat As String
    ''' <summary>
    ''' Stays True until InitializeComponent returns, so CheckedChanged and TextChanged events
    ''' raised while the designer sets initial values exit early.
    ''' </summary>
    Private IsInitializing As Boolean = True

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
        ' Makes this form an MDI child of MDIForm1 and makes sure the parent is visible.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()

    End Sub

    Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKBUTT.Click

        ' The form closes first, then the form chosen by SDB is shown. An SDB value not listed
        ' here only closes the form.
        Me.Close()
        If SDB = "FOXPRO" Then
            Form10.Show()
        ElseIf SDB = "ORACLE" Then
            Form6.Show()
        ElseIf SDB = "ACCESS" Then
            Form2.Show()
        ElseIf SDB = "MySQL" Then
            MySQLSrc.Show()
        ElseIf SDB = "MSSQL" Then
            MSSQLSrc.Show()
        ElseIf SDB = "TEXT" Then
            Form11.Show()
        End If

    End Sub

    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLBUTT.Click

        If MsgBox("Are you sure you want to cancel this session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If

    End Sub


    Private Sub BROW_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BROW.Click

        Dim TextDirDest As String

        TextDirDest = SelectFolder.BrowseFolder("Select Folder Where CSV/Delimited Text Files should be created")
        ' An empty result leaves the current folder text unchanged.
        If Len(TextDirDest) > 0 Then
            FName.Text = TextDirDest
        End If

    End Sub

    Private Sub FName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FName.Leave
        ' Dir returns an empty string when no directory matches the text. Focus is then sent back
        ' to the box.
        If Dir(FName.Text, FileAttribute.Directory) = "" Then
            MsgBox("Directory does not exist", MsgBoxStyle.Critical, "Stop")
            FName.Focus()
        End If

    End Sub

    Private Sub Form12c_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub Form12c_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel starts from the incoming value and is written back at the end, so only the None
        ' branch can change it.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' Only CloseReason.None asks for confirmation. Every other reason closes with the incoming
        ' Cancel value.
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

    Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPBUTT.Click

        ShowDLHelp()

    End Sub

    Private Sub FileFormatOpt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileFormatOpt.CheckedChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' CheckedChanged fires for the option being cleared as well as the one being set, so only
        ' the newly checked option acts.
        If eventSender.Checked Then

            ' Index 0 is the delimited choice, as Next treats it. It enables the delimiter and TQ
            ' controls, and any other index disables them.
            Select Case FileFormatOpt.GetIndex(eventSender)
                Case 0
                    Frame2.Enabled = True
                    Dim Index As Short
                    For Index = 0 To 3
                        Option1(Index).Enabled = True
                    Next Index
                    OthFormat.Enabled = True
                    TQ.Enabled = True
                    Label4.Enabled = True
                    Label6.Enabled = True

                Case Else
                    Frame2.Enabled = False
                    Dim Index As Short
                    For Index = 0 To 3
                        Option1(Index).Enabled = False
                    Next Index
                    OthFormat.Enabled = False
                    TQ.Enabled = False
                    Label4.Enabled = False
                    Label6.Enabled = False

            End Select
        End If

    End Sub

    Private Sub Form12c_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DDFormat = ","
        FFormat = "D"
        ' The list offers a double quote and a single quote, and the double quote is selected
        ' first.
        TQ.Items.Add("""")
        TQ.Items.Add("'")
        TQ.SelectedIndex = 0

    End Sub

    Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTBUTT.Click

        ' The folder is checked first. The custom delimiter is required only when format 0 and
        ' Option1(3) are both checked.
        If Not Len(FName.Text) > 0 Then
            MsgBox("Please enter the Folder Name", MsgBoxStyle.Critical, "Stop")
            FName.Focus()
            Exit Sub
        ElseIf FileFormatOpt(0).Checked And Option1(3).Checked And Len(OthFormat.Text) = 0 Then
            MsgBox("Please enter Delimiting Characater", MsgBoxStyle.Critical, "Stop")
            OthFormat.Focus()
            Exit Sub
        End If
        If FileFormatOpt(0).Checked Then
            FileFormat = "DELIMITED"
        Else
            FileFormat = "FIXED"
        End If
        ' Normalises the extension. For example, empty becomes ".txt", "csv" becomes ".csv", and
        ' ".dat" stays the same.
        If Len(DefExt.Text) = 0 Then
            DefExt.Text = ".txt"
        ElseIf Strings.Left(DefExt.Text, 1) <> "." Then
            DefExt.Text = "." & DefExt.Text
        End If
        ' These shared variables hold the choices after this form, so they must be set before
        ' Form4 is shown.
        DTextQ = TQ.Text
        FileExt = DefExt.Text
        DFormat = DDFormat
        TextDirDest = FName.Text
        If CheckState.Checked = ColNames.CheckState Then
            DFirstColLine = True
        Else
            DFirstColLine = False
        End If
        Form4.Show()

    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then

            Dim Index As Short = Option1.GetIndex(eventSender)
            ' OthFormat is disabled for every choice except index 3. Index 3 re-enables it and
            ' takes its current text, which may be empty; Next catches that case.
            OthFormat.Enabled = False
            Select Case Index
                Case 0 : DDFormat = ","
                Case 1 : DDFormat = vbTab
                Case 2 : DDFormat = ";"
                Case 3 : DDFormat = OthFormat.Text : OthFormat.Enabled = True
            End Select
        End If

    End Sub

    Private Sub OthFormat_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OthFormat.TextChanged
        If IsInitializing Then
            Exit Sub
        End If

        ' A double quote is refused and the box is cleared.
        If OthFormat.Text = """" Then
            MsgBox("Invalid Delimiting Character", MsgBoxStyle.Critical, "Stop")
            OthFormat.Text = ""
            Exit Sub
        End If
        ' Any other text becomes the delimiter, including an empty string.
        DDFormat = OthFormat.Text
    End Sub

    Private Sub OthFormat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OthFormat.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Once the box holds a character, each further key press becomes Chr(0) with Handled set,
        ' so the text stays at one character.
        If Len(OthFormat.Text) > 0 Then
            KeyAscii = 0 'Allow only one character as delimiting character
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns Length spaces, or an empty string when Length is negative. For example, -3 gives ""
    ''' and 4 gives four spaces.
    ''' </summary>
    Function MySpace(ByVal Length As Integer) As String
        If Length < 0 Then
            MySpace = ""
        Else
            MySpace = Space(Length)
        End If
    End Function


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Uses the same Yes/No confirmation as the cancel button.
        CnclButt_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
