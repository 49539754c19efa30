<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartConvertViews
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.UpgButton = New System.Windows.Forms.Button()
        Me.FinishButt = New System.Windows.Forms.Button()
        Me.LogTxt = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SaveTgtButton = New System.Windows.Forms.Button()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.OverWriteChkBox = New System.Windows.Forms.CheckBox()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CNCLButt)
        Me.Panel2.Controls.Add(Me.UpgButton)
        Me.Panel2.Controls.Add(Me.FinishButt)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 414)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(898, 60)
        Me.Panel2.TabIndex = 36
        '
        'CNCLButt
        '
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.Enabled = False
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(12, 15)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(102, 37)
        Me.CNCLButt.TabIndex = 31
        Me.CNCLButt.Text = "Cancel"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'UpgButton
        '
        Me.UpgButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UpgButton.BackColor = System.Drawing.Color.DarkSlateGray
        Me.UpgButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UpgButton.ForeColor = System.Drawing.Color.White
        Me.UpgButton.Location = New System.Drawing.Point(359, 15)
        Me.UpgButton.Name = "UpgButton"
        Me.UpgButton.Size = New System.Drawing.Size(83, 37)
        Me.UpgButton.TabIndex = 30
        Me.UpgButton.Text = "Upgrade"
        Me.UpgButton.UseVisualStyleBackColor = False
        Me.UpgButton.Visible = False
        '
        'FinishButt
        '
        Me.FinishButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FinishButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.FinishButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FinishButt.Enabled = False
        Me.FinishButt.ForeColor = System.Drawing.Color.Gold
        Me.FinishButt.Location = New System.Drawing.Point(793, 15)
        Me.FinishButt.Name = "FinishButt"
        Me.FinishButt.Size = New System.Drawing.Size(93, 37)
        Me.FinishButt.TabIndex = 29
        Me.FinishButt.Text = "Finish"
        Me.FinishButt.UseVisualStyleBackColor = False
        '
        'LogTxt
        '
        Me.LogTxt.BackColor = System.Drawing.Color.White
        Me.LogTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogTxt.Location = New System.Drawing.Point(0, 100)
        Me.LogTxt.Name = "LogTxt"
        Me.LogTxt.ReadOnly = True
        Me.LogTxt.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.LogTxt.Size = New System.Drawing.Size(898, 314)
        Me.LogTxt.TabIndex = 37
        Me.LogTxt.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.new_green_bg
        Me.Panel1.Controls.Add(Me.SaveTgtButton)
        Me.Panel1.Controls.Add(Me.Image1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.OverWriteChkBox)
        Me.Panel1.Controls.Add(Me.StartButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(898, 100)
        Me.Panel1.TabIndex = 35
        '
        'SaveTgtButton
        '
        Me.SaveTgtButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveTgtButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SaveTgtButton.Image = My.Resources.new_save
        Me.SaveTgtButton.Location = New System.Drawing.Point(861, 67)
        Me.SaveTgtButton.Name = "SaveTgtButton"
        Me.SaveTgtButton.Size = New System.Drawing.Size(25, 27)
        Me.SaveTgtButton.TabIndex = 56
        Me.SaveTgtButton.UseVisualStyleBackColor = True
        '
        'Image1
        '
        Me.Image1.BackgroundImage = My.Resources.green_dl_logo
        Me.Image1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(12, 2)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(48, 48)
        Me.Image1.TabIndex = 30
        Me.Image1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(56, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 36)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Data Loader"
        '
        'OverWriteChkBox
        '
        Me.OverWriteChkBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OverWriteChkBox.AutoSize = True
        Me.OverWriteChkBox.BackColor = System.Drawing.Color.Transparent
        Me.OverWriteChkBox.Checked = True
        Me.OverWriteChkBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OverWriteChkBox.Location = New System.Drawing.Point(712, 77)
        Me.OverWriteChkBox.Name = "OverWriteChkBox"
        Me.OverWriteChkBox.Size = New System.Drawing.Size(143, 17)
        Me.OverWriteChkBox.TabIndex = 34
        Me.OverWriteChkBox.Text = "Create or Replace Views"
        Me.OverWriteChkBox.UseVisualStyleBackColor = False
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.DarkSlateGray
        Me.StartButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StartButton.ForeColor = System.Drawing.Color.White
        Me.StartButton.Location = New System.Drawing.Point(12, 57)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(85, 31)
        Me.StartButton.TabIndex = 33
        Me.StartButton.Text = "Start"
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'StartConvertViews
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(898, 474)
        Me.Controls.Add(Me.LogTxt)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "StartConvertViews"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Convert Views"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents UpgButton As System.Windows.Forms.Button
    Friend WithEvents FinishButt As System.Windows.Forms.Button
    Public WithEvents LogTxt As System.Windows.Forms.RichTextBox
    Friend WithEvents OverWriteChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SaveTgtButton As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
