<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form14
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents LogTxt As System.Windows.Forms.RichTextBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents RowPro As System.Windows.Forms.ProgressBar
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents SrcDestLabel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form14))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HLPButt = New System.Windows.Forms.Button()
        Me.LogTxt = New System.Windows.Forms.RichTextBox()
        Me.AutoVerbMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RowPro = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SrcDestLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.UpgButton = New System.Windows.Forms.Button()
        Me.FinishButt = New System.Windows.Forms.Button()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.TabProgBar = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.AutoVerbMenu.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'HLPButt
        '
        Me.HLPButt.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPButt.ForeColor = System.Drawing.Color.White
        Me.HLPButt.Location = New System.Drawing.Point(555, 8)
        Me.HLPButt.Name = "HLPButt"
        Me.HLPButt.Size = New System.Drawing.Size(95, 37)
        Me.HLPButt.TabIndex = 26
        Me.HLPButt.Text = "Browse DB"
        Me.ToolTip1.SetToolTip(Me.HLPButt, "Click to View Target Database")
        Me.HLPButt.UseVisualStyleBackColor = False
        '
        'LogTxt
        '
        Me.LogTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogTxt.ContextMenuStrip = Me.AutoVerbMenu
        Me.LogTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogTxt.Location = New System.Drawing.Point(0, 0)
        Me.LogTxt.Name = "LogTxt"
        Me.LogTxt.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.LogTxt.Size = New System.Drawing.Size(764, 192)
        Me.LogTxt.TabIndex = 9
        Me.LogTxt.Text = ""
        '
        'AutoVerbMenu
        '
        Me.AutoVerbMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Copy, Me.ToolStripSeparator2, Me.SelectAll})
        Me.AutoVerbMenu.Name = "AutoVerbMenu"
        Me.AutoVerbMenu.ShowImageMargin = False
        Me.AutoVerbMenu.Size = New System.Drawing.Size(132, 54)
        '
        'Copy
        '
        Me.Copy.Name = "Copy"
        Me.Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.Copy.Size = New System.Drawing.Size(131, 22)
        Me.Copy.Text = "Copy"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(128, 6)
        '
        'SelectAll
        '
        Me.SelectAll.Name = "SelectAll"
        Me.SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAll.Size = New System.Drawing.Size(131, 22)
        Me.SelectAll.Text = "Select All"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'RowPro
        '
        Me.RowPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RowPro.BackColor = System.Drawing.Color.White
        Me.RowPro.Location = New System.Drawing.Point(151, 164)
        Me.RowPro.Name = "RowPro"
        Me.RowPro.Size = New System.Drawing.Size(592, 22)
        Me.RowPro.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(148, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(0, 14)
        Me.Label2.TabIndex = 3
        '
        'SrcDestLabel
        '
        Me.SrcDestLabel.AutoSize = True
        Me.SrcDestLabel.BackColor = System.Drawing.SystemColors.Window
        Me.SrcDestLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SrcDestLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcDestLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SrcDestLabel.Location = New System.Drawing.Point(256, 94)
        Me.SrcDestLabel.Name = "SrcDestLabel"
        Me.SrcDestLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SrcDestLabel.Size = New System.Drawing.Size(136, 14)
        Me.SrcDestLabel.TabIndex = 1
        Me.SrcDestLabel.Text = "Source and Destination DB"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(0, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(215, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Now press Start Button to start conversion"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.gray_line
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(8, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(738, 10)
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'CNCLButt
        '
        Me.CNCLButt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(11, 8)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(102, 37)
        Me.CNCLButt.TabIndex = 28
        Me.CNCLButt.Text = "Cancel"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'UpgButton
        '
        Me.UpgButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UpgButton.BackColor = System.Drawing.Color.DarkSlateGray
        Me.UpgButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UpgButton.ForeColor = System.Drawing.Color.White
        Me.UpgButton.Location = New System.Drawing.Point(160, 8)
        Me.UpgButton.Name = "UpgButton"
        Me.UpgButton.Size = New System.Drawing.Size(129, 37)
        Me.UpgButton.TabIndex = 27
        Me.UpgButton.Text = "Upgrade"
        Me.UpgButton.UseVisualStyleBackColor = False
        Me.UpgButton.Visible = False
        '
        'FinishButt
        '
        Me.FinishButt.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FinishButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.FinishButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FinishButt.ForeColor = System.Drawing.Color.Gold
        Me.FinishButt.Location = New System.Drawing.Point(659, 8)
        Me.FinishButt.Name = "FinishButt"
        Me.FinishButt.Size = New System.Drawing.Size(93, 37)
        Me.FinishButt.TabIndex = 25
        Me.FinishButt.Text = "Finish"
        Me.FinishButt.UseVisualStyleBackColor = False
        '
        'StartButton
        '
        Me.StartButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.StartButton.BackColor = System.Drawing.Color.DarkSlateGray
        Me.StartButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StartButton.ForeColor = System.Drawing.Color.White
        Me.StartButton.Location = New System.Drawing.Point(12, 139)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(117, 46)
        Me.StartButton.TabIndex = 24
        Me.StartButton.Text = "Start"
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'Image1
        '
        Me.Image1.BackgroundImage = CType(resources.GetObject("Image1.BackgroundImage"), System.Drawing.Image)
        Me.Image1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(5, 5)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(48, 48)
        Me.Image1.TabIndex = 10
        Me.Image1.TabStop = False
        '
        'TabProgBar
        '
        Me.TabProgBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabProgBar.BackColor = System.Drawing.Color.White
        Me.TabProgBar.Location = New System.Drawing.Point(151, 118)
        Me.TabProgBar.Name = "TabProgBar"
        Me.TabProgBar.Size = New System.Drawing.Size(592, 22)
        Me.TabProgBar.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(148, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(0, 14)
        Me.Label3.TabIndex = 31
        '
        'Image3
        '
        Me.Image3.BackColor = System.Drawing.Color.Transparent
        Me.Image3.BackgroundImage = CType(resources.GetObject("Image3.BackgroundImage"), System.Drawing.Image)
        Me.Image3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Image3.Location = New System.Drawing.Point(259, 103)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(222, 34)
        Me.Image3.TabIndex = 32
        Me.Image3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.new_green_bg
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Image1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.SrcDestLabel)
        Me.Panel1.Controls.Add(Me.RowPro)
        Me.Panel1.Controls.Add(Me.StartButton)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.TabProgBar)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 199)
        Me.Panel1.TabIndex = 54
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(49, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 36)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Data Loader"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CNCLButt)
        Me.Panel2.Controls.Add(Me.FinishButt)
        Me.Panel2.Controls.Add(Me.UpgButton)
        Me.Panel2.Controls.Add(Me.HLPButt)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 391)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(764, 53)
        Me.Panel2.TabIndex = 55
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LogTxt)
        Me.Panel3.Controls.Add(Me.Image3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 199)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(764, 192)
        Me.Panel3.TabIndex = 56
        '
        'Form14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(764, 444)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(1, 1)
        Me.Name = "Form14"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Loader"
        Me.AutoVerbMenu.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents FinishButt As System.Windows.Forms.Button
    Friend WithEvents UpgButton As System.Windows.Forms.Button
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AutoVerbMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TabProgBar As System.Windows.Forms.ProgressBar
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HLPButt As System.Windows.Forms.Button
    Friend WithEvents Image3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As Label
#End Region
End Class
