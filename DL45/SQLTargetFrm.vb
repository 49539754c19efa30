''' <summary>
''' Collects the settings for an SQL dump target and stores them in the shared SQLTgt record, as one
''' step of a chain of forms hosted in MDIForm1. On load, the MySQL options are shown only when
''' DDB_Renamed is "MySQL", and when Editing is set the saved SQLTgt values are put back into the
''' controls. Next checks the input, writes every control back into SQLTgt using the same text codes
''' the load step reads, then hides this form and shows Form4SQL. Back closes the form and returns
''' to the source step, and Cancel ends the session only after the user confirms.
''' </summary>
Public Class SQLTargetFrm
    Private IsInitializing As Boolean
    Sub New()

        IsInitializing = True

        InitializeComponent()

        IsInitializing = False

        ' Makes the form a child of MDIForm1, and shows MDIForm1 so the child has a visible
        ' container.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub


    Private Sub SQLTargetFrm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub SQLTargetFrm_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' For targets other than MySQL, the dump group moves up into the MySQL group's place so no
        ' gap is left; for MySQL it sits at a fixed Top of 216, below the MySQL group.
        If DDB_Renamed <> "MySQL" Then
            SQLDumpGroupBox.Top = MySQLGroupBox.Top
            MySQLGroupBox.Visible = False
        Else
            MySQLGroupBox.Visible = True
            ' Fills the lists and sets the utf8 and InnoDB defaults first, so the Editing branch
            ' below can still overwrite them with saved values.
            InitializeComboBoxes()
            SQLDumpGroupBox.Top = 216
        End If

        If Editing Then
            SQLFName.Text = SQLTgt.SQLFName
            ' A DBNull flag counts as checked.
            InsComments.Checked = IIf(IsDBNull(SQLTgt.InsertComments) = True, True, SQLTgt.InsertComments)
            MySQLDB.Text = SQLTgt.MySQLDBName
            CRDBChk.Checked = SQLTgt.CreateDatabase


            ' Any value other than "OLD" or "4.5", including an empty one, selects the 5.6 option,
            ' which is also the fallback that Next writes.
            If SQLTgt.MySQLVersion = "OLD" Then
                Option4.Checked = True
            ElseIf SQLTgt.MySQLVersion = "4.5" Then
                Option3.Checked = True
            Else
                OptionMySQLVer56.Checked = True
            End If
            ' An empty saved engine falls back to InnoDB.
            TgtEngine.Text = IIf(Len(SQLTgt.MySQLTargetDBEngine) = 0, "InnoDB", SQLTgt.MySQLTargetDBEngine)
            CharSetList.Text = SQLTgt.MySQLTargetCharSet

            ' Any value other than NEW or APPEND selects Overwrite.
            If SQLTgt.SQLFNameOpt = "NEW" Then
                SQLFNameNewOpt.Checked = True
            ElseIf SQLTgt.SQLFNameOpt = "APPEND" Then
                SQLFNameAppendOpt.Checked = True
            Else
                SQLFNameOverwriteOpt.Checked = True
            End If


            ' Any value other than UNIX selects Windows line breaks.
            If SQLTgt.LineBreak = "UNIX" Then
                Option2.Checked = True
            Else
                Option1.Checked = True
            End If
            BulkInsertChk.Checked = SQLTgt.MySQLBulkInsert

        End If
    End Sub

    ''' <summary>
    ''' The items appear in the order they are added here.
    ''' </summary>
    Private Sub InitializeComboBoxes()

        CharSetList.Items.Add("big5")
        CharSetList.Items.Add("dec8")
        CharSetList.Items.Add("cp850")
        CharSetList.Items.Add("hp8")
        CharSetList.Items.Add("koi8r")
        CharSetList.Items.Add("latin1")
        CharSetList.Items.Add("latin2")
        CharSetList.Items.Add("swe7")
        CharSetList.Items.Add("ascii")
        CharSetList.Items.Add("ujis")
        CharSetList.Items.Add("sjis")
        CharSetList.Items.Add("hebrew")
        CharSetList.Items.Add("tis620")
        CharSetList.Items.Add("euckr")
        CharSetList.Items.Add("koi8u")
        CharSetList.Items.Add("gb2312")
        CharSetList.Items.Add("greek")
        CharSetList.Items.Add("cp1250")
        CharSetList.Items.Add("gbk")
        CharSetList.Items.Add("latin5")
        CharSetList.Items.Add("armscii8")
        CharSetList.Items.Add("utf8")
        CharSetList.Items.Add("ucs2")
        CharSetList.Items.Add("eucjpms")
        CharSetList.Items.Add("keybcs2")
        CharSetList.Items.Add("macce")
        CharSetList.Items.Add("macroman")
        CharSetList.Items.Add("cp852")
        CharSetList.Items.Add("latin7")
        CharSetList.Items.Add("cp1251")
        CharSetList.Items.Add("cp1256")
        CharSetList.Items.Add("cp1257")
        CharSetList.Items.Add("Binary")
        CharSetList.Items.Add("geostd8")
        CharSetList.Items.Add("cp932")
        CharSetList.Items.Add("cp866")

        CharSetList.Text = "utf8"

        TgtEngine.Text = "InnoDB"


    End Sub
    Private Sub BCKButt_Click(sender As Object, e As EventArgs) Handles BCKButt.Click
        Me.Close()
        Go_Back_To_Source_Form()
    End Sub

    Private Sub NXTButt_Click(sender As Object, e As EventArgs) Handles NXTButt.Click

        ' A name made only of spaces is rejected. The database name is needed only for MySQL with
        ' Create Database checked, and it is not trimmed.
        If Len(Trim(SQLFName.Text)) = 0 Then
            MsgBox("Please enter the output SQL Filename")
            SQLFName.Focus()
            Exit Sub
        ElseIf DDB_Renamed = "MySQL" Then
            If CRDBChk.CheckState = CheckState.Checked And Len(MySQLDB.Text) = 0 Then
                MsgBox("Please enter the name from target MySQL Database")
                MySQLDB.Focus()
                Exit Sub
            End If

        End If


        ' All fields are saved whatever the target, so hidden MySQL settings are stored too.
        SQLTgt.SQLFName = SQLFName.Text

        If SQLFNameNewOpt.Checked Then
            SQLTgt.SQLFNameOpt = "NEW"
        ElseIf SQLFNameAppendOpt.Checked Then
            SQLTgt.SQLFNameOpt = "APPEND"
        Else
            SQLTgt.SQLFNameOpt = "OVERWRITE"

        End If


        SQLTgt.InsertComments = InsComments.Checked
        SQLTgt.CreateDatabase = CRDBChk.Checked

        SQLTgt.MySQLDBName = MySQLDB.Text

        SQLTgt.MySQLTargetCharSet = CharSetList.Text
        SQLTgt.MySQLTargetDBEngine = TgtEngine.Text

        ' Option1 gives WIN and anything else gives UNIX, which mirrors the load step.
        If Option1.Checked Then
            SQLTgt.LineBreak = "WIN"
        Else
            SQLTgt.LineBreak = "UNIX"
        End If

        If Option3.Checked Then
            SQLTgt.MySQLVersion = "4.5"
        ElseIf Option4.Checked Then
            SQLTgt.MySQLVersion = "OLD"
        Else
            SQLTgt.MySQLVersion = "5.6"
        End If

        SQLTgt.MySQLBulkInsert = BulkInsertChk.Checked

        ' The form is hidden rather than closed, so its controls keep their values.
        Me.Hide()
        Form4SQL.Show()

    End Sub

    Private Sub BROW_Click(sender As Object, e As EventArgs) Handles BROW.Click
        ' Starts the dialog at the current name. If the user cancels, the text box is left
        ' unchanged.
        cdSave.FileName = SQLFName.Text
        cdSave.Filter = "SQL File (*.sql)|*.sql|All Files (*.*)|*.*"
        If cdSave.ShowDialog = DialogResult.OK Then
            SQLFName.Text = cdSave.FileName
        End If

    End Sub

    Private Sub CNCLButt_Click(sender As Object, e As EventArgs) Handles CNCLButt.Click
        ' Only a Yes answer ends the session.
        If MsgBox("Are you sure you want to cancel this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub
End Class
