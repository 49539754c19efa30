<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartConvertViewsSQLDump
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartConvertViewsSQLDump))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SaveTgtButton = New System.Windows.Forms.Button()
        Me.SaveSrcButton = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SaveAllButton = New System.Windows.Forms.Button()
        Me.OverWriteChkBox = New System.Windows.Forms.CheckBox()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.UpgButton = New System.Windows.Forms.Button()
        Me.FinishButt = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SrcTxtBox = New System.Windows.Forms.RichTextBox()
        Me.TgtTxtBox = New System.Windows.Forms.RichTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Image1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.SaveTgtButton)
        Me.Panel1.Controls.Add(Me.SaveSrcButton)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.SaveAllButton)
        Me.Panel1.Controls.Add(Me.OverWriteChkBox)
        Me.Panel1.Controls.Add(Me.StartButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(898, 130)
        Me.Panel1.TabIndex = 35
        '
        'Image1
        '
        Me.Image1.BackgroundImage = My.Resources.Resources.green_dl_logo
        Me.Image1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(7, 2)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(38, 38)
        Me.Image1.TabIndex = 56
        Me.Image1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(41, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 36)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Data Loader"
        '
        'SaveTgtButton
        '
        Me.SaveTgtButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SaveTgtButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SaveTgtButton.Image = My.Resources.Resources.new_save
        Me.SaveTgtButton.Location = New System.Drawing.Point(870, 100)
        Me.SaveTgtButton.Name = "SaveTgtButton"
        Me.SaveTgtButton.Size = New System.Drawing.Size(25, 27)
        Me.SaveTgtButton.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.SaveTgtButton, "Save")
        Me.SaveTgtButton.UseVisualStyleBackColor = True
        '
        'SaveSrcButton
        '
        Me.SaveSrcButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SaveSrcButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SaveSrcButton.Image = My.Resources.Resources.new_save
        Me.SaveSrcButton.Location = New System.Drawing.Point(7, 100)
        Me.SaveSrcButton.Name = "SaveSrcButton"
        Me.SaveSrcButton.Size = New System.Drawing.Size(25, 27)
        Me.SaveSrcButton.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.SaveSrcButton, "Save")
        Me.SaveSrcButton.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Image = My.Resources.Resources.fontsize_increase
        Me.Button2.Location = New System.Drawing.Point(860, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(37, 31)
        Me.Button2.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.Button2, "Increase Font Size")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Image = My.Resources.Resources.fontsize_descrease
        Me.Button1.Location = New System.Drawing.Point(821, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 31)
        Me.Button1.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.Button1, "Descrease Font Size")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(103, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 16)
        Me.Label3.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(740, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Converted Views"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 17)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Source Views"
        '
        'SaveAllButton
        '
        Me.SaveAllButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveAllButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SaveAllButton.Image = My.Resources.Resources.save_all
        Me.SaveAllButton.Location = New System.Drawing.Point(782, 0)
        Me.SaveAllButton.Name = "SaveAllButton"
        Me.SaveAllButton.Size = New System.Drawing.Size(37, 31)
        Me.SaveAllButton.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.SaveAllButton, "Save")
        Me.SaveAllButton.UseVisualStyleBackColor = True
        '
        'OverWriteChkBox
        '
        Me.OverWriteChkBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OverWriteChkBox.AutoSize = True
        Me.OverWriteChkBox.Checked = True
        Me.OverWriteChkBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OverWriteChkBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OverWriteChkBox.Location = New System.Drawing.Point(631, 3)
        Me.OverWriteChkBox.Name = "OverWriteChkBox"
        Me.OverWriteChkBox.Size = New System.Drawing.Size(141, 17)
        Me.OverWriteChkBox.TabIndex = 34
        Me.OverWriteChkBox.Text = "Create or Replace Views"
        Me.OverWriteChkBox.UseVisualStyleBackColor = True
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.DarkSlateGray
        Me.StartButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StartButton.ForeColor = System.Drawing.Color.White
        Me.StartButton.Location = New System.Drawing.Point(12, 59)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(124, 31)
        Me.StartButton.TabIndex = 33
        Me.StartButton.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.StartButton, "Click Start to Generate SQL dump of Selected Views")
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CNCLButt)
        Me.Panel2.Controls.Add(Me.UpgButton)
        Me.Panel2.Controls.Add(Me.FinishButt)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 457)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(898, 49)
        Me.Panel2.TabIndex = 36
        '
        'CNCLButt
        '
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.Enabled = False
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(12, 5)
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
        Me.UpgButton.Location = New System.Drawing.Point(139, 6)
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
        Me.FinishButt.Location = New System.Drawing.Point(793, 6)
        Me.FinishButt.Name = "FinishButt"
        Me.FinishButt.Size = New System.Drawing.Size(93, 37)
        Me.FinishButt.TabIndex = 29
        Me.FinishButt.Text = "Finish"
        Me.FinishButt.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 130)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SrcTxtBox)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TgtTxtBox)
        Me.SplitContainer1.Size = New System.Drawing.Size(898, 327)
        Me.SplitContainer1.SplitterDistance = 440
        Me.SplitContainer1.TabIndex = 37
        '
        'SrcTxtBox
        '
        Me.SrcTxtBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SrcTxtBox.Location = New System.Drawing.Point(0, 0)
        Me.SrcTxtBox.Name = "SrcTxtBox"
        Me.SrcTxtBox.Size = New System.Drawing.Size(440, 327)
        Me.SrcTxtBox.TabIndex = 0
        Me.SrcTxtBox.Text = ""
        '
        'TgtTxtBox
        '
        Me.TgtTxtBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgtTxtBox.Location = New System.Drawing.Point(0, 0)
        Me.TgtTxtBox.Name = "TgtTxtBox"
        Me.TgtTxtBox.Size = New System.Drawing.Size(454, 327)
        Me.TgtTxtBox.TabIndex = 0
        Me.TgtTxtBox.Text = ""
        '
        'StartConvertViewsSQLDump
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.ClientSize = New System.Drawing.Size(898, 506)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StartConvertViewsSQLDump"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Generate SQL Views Dump"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents UpgButton As System.Windows.Forms.Button
    Friend WithEvents FinishButt As System.Windows.Forms.Button
    Friend WithEvents OverWriteChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SrcTxtBox As System.Windows.Forms.RichTextBox
    Friend WithEvents TgtTxtBox As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveSrcButton As System.Windows.Forms.Button
    Friend WithEvents SaveAllButton As System.Windows.Forms.Button
    Friend WithEvents SaveTgtButton As System.Windows.Forms.Button
    Public WithEvents Image1 As PictureBox
    Friend WithEvents Label4 As Label
End Class
