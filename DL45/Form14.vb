' Runs one data-loading session and shows its progress log. The Start button picks a loader from
' the source type SDB, the target type DDB_Renamed and the SQLDump flag, and passes it this form
' and the session log file name. Finish is enabled and Cancel disabled only after that call
' returns. Cancel, once confirmed, only raises the shared CancelSession and CancelTable flags.
' While Cancel is enabled, closing the window is refused and turned into the cancel prompt; after
' that, closing tears down the session or, when Editing, the related editor forms.
Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe
Imports MySql.Data.MySqlClient
Friend Class Form14
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Session log file name handed to whichever loader StartButton_Click calls.
    ''' </summary>
    Public SesLogFname As String

    Private Sub CNCLBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        Dim Ans As Short

        ' DefaultButton2 makes No the default button, so pressing Enter does not cancel.
        Ans = MsgBox("Are you sure to cancel Loading", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "Cancel Loading")


        If Ans = MsgBoxResult.Yes Then
            CancelSession = True
            CancelTable = True
            ' Disabling the button also lets the next close attempt get past the check in
            ' FormClosing.
            CNCLButt.Enabled = False
            Exit Sub
        End If

    End Sub

    Private Sub FINISHBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles FinishButt.Click
        ' With both flags set, only this window is closed and the explicit teardown calls below
        ' are skipped.
        If DLR And DLShowOutput Then
            Me.Close()
            Exit Sub
        End If
        If Not Editing Then
            Me.Close()
            CloseSession()
        Else
            Me.Close()
            Form1.Close()
            Form4.Close()
            Form4SQL.Close()
        End If

    End Sub

    Private Sub Form14_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub Form14_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel stays enabled until the loader call returns. The close is refused even when the
        ' user answers Yes, so the window has to be closed a second time.
        If CNCLButt.Enabled Then
            CnclButt_Click(sender, e)

            e.Cancel = True
            Exit Sub
        End If

        If Not Editing Then
            CloseSession()
        Else
            Form1.Close()
            Form4.Close()
            Form4SQL.Close()
        End If
    End Sub

    Private Sub Form14_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        SrcDestLabel.Text = "Source DB:" & SDB & " Target DB:" & DDB_Renamed
        ' Finish becomes available only after StartButton_Click's loader call returns.
        FinishButt.Enabled = False
        ' The database browser needs a database target, so it is hidden for text output and for
        ' SQL dump runs.
        If DDB_Renamed = "TEXT" Or SQLDump Then
            HLPButt.Visible = False
        Else
            HLPButt.Visible = True
        End If
    End Sub

    Private Sub SamiButton1_Click()
        Dim i As Short
        i = MsgBox("Are you sure to cancel loading?", MsgBoxStyle.YesNo, "Cancel?")
        If i = MsgBoxResult.Yes Then
            Me.Close()
            End
        End If
    End Sub


    Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPButt.Click
        If DDB_Renamed = "TEXT" Then Exit Sub
        Dim DbBrowse As New DBBrowser
        DbBrowse.CnStr = DConn
        DbBrowse.ConnType = DConnType
        DbBrowse.DBType = DDB_Renamed
        DbBrowse.Show()
        DbBrowse.LoadDB()
    End Sub

    Private Sub StartButton_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        StartButton.Enabled = False
        If Not SQLDump Then
            ' Any run with a TEXT target goes to DBToText, whatever the source. For example, SDB =
            ' "TEXTPOLL" with DDB_Renamed = "TEXT" takes the third branch. Every other combination
            ' uses Module2.StartLoading.
            If (SDB = "TEXT" Or SDB = "TEXTPOLL") And DDB_Renamed <> "TEXT" Then
                Module2.StartLoading(SesLogFname, Me)
            ElseIf SDB <> "TEXT" And SDB <> "TEXTPOLL" And DDB_Renamed = "TEXT" Then
                DBToText.StartLoadFromDB2Text(SesLogFname, Me)
            ElseIf (SDB = "TEXT" Or SDB = "TEXTPOLL") And DDB_Renamed = "TEXT" Then
                DBToText.StartLoadFromDB2Text(SesLogFname, Me)
            Else
                Module2.StartLoading(SesLogFname, Me)
            End If
        Else
            ' SQL dump runs ignore the source and target types and execute the file named by
            ' SQLTgt.SQLFName.
            RunSQLSession.StartLoadingSQL(SQLTgt.SQLFName, SesLogFname, Me)
        End If
        FinishButt.Enabled = True
        CNCLButt.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' On each tick, processes pending window messages and repaints the form.
        Application.DoEvents()
        Refresh()
    End Sub

    Private Sub UpgButton_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles UpgButton.Click
        Dim scr As Integer
        scr = MDIForm1.Handle.ToInt32
        ShellExecute(scr, "open", "http://www.vendor.example/purchase.htm", "", "", 1)
    End Sub


    Private Sub AutoVerbMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AutoVerbMenu.Opening
        ' Copy is offered only when part of the log is selected.
        If LogTxt.SelectedText <> "" Then
            Copy.Enabled = True
        Else
            Copy.Enabled = False
        End If
    End Sub


    Private Sub Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy.Click
        If LogTxt.SelectedText <> "" Then LogTxt.Copy()
    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAll.Click
        LogTxt.SelectAll()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Form14_MaximumSizeChanged(sender As Object, e As EventArgs) Handles Me.MaximumSizeChanged

    End Sub

    Private Sub Form14_MinimumSizeChanged(sender As Object, e As EventArgs) Handles Me.MinimumSizeChanged

    End Sub
End Class
