<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form10
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
		Me.MdiParent = MDIForm1
		MDIForm1.Show()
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
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public cdOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents VFPFileOpt As System.Windows.Forms.RadioButton
    Public WithEvents FoxIndFilesOpt As System.Windows.Forms.RadioButton
    Public WithEvents FoxDir As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents VFPFilename As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form10))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CNCLBUTT = New System.Windows.Forms.Button()
        Me.HLPBUTT = New System.Windows.Forms.Button()
        Me.BCKBUTT = New System.Windows.Forms.Button()
        Me.NXTBUTT = New System.Windows.Forms.Button()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.VFPFileOpt = New System.Windows.Forms.RadioButton()
        Me.FoxIndFilesOpt = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.brow1 = New System.Windows.Forms.Button()
        Me.DirLoadButt = New System.Windows.Forms.Button()
        Me.FoxDir = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.brow2 = New System.Windows.Forms.Button()
        Me.DBCLoadButt = New System.Windows.Forms.Button()
        Me.VFPFilename = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.CNCLBUTT)
        Me.Frame1.Controls.Add(Me.HLPBUTT)
        Me.Frame1.Controls.Add(Me.BCKBUTT)
        Me.Frame1.Controls.Add(Me.NXTBUTT)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(3, 384)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(542, 47)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        '
        'CNCLBUTT
        '
        Me.CNCLBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CNCLBUTT.ForeColor = System.Drawing.Color.White
        Me.CNCLBUTT.Location = New System.Drawing.Point(9, 8)
        Me.CNCLBUTT.Name = "CNCLBUTT"
        Me.CNCLBUTT.Size = New System.Drawing.Size(83, 35)
        Me.CNCLBUTT.TabIndex = 29
        Me.CNCLBUTT.Text = "Cancel"
        Me.CNCLBUTT.UseVisualStyleBackColor = False
        '
        'HLPBUTT
        '
        Me.HLPBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.HLPBUTT.ForeColor = System.Drawing.Color.White
        Me.HLPBUTT.Location = New System.Drawing.Point(112, 8)
        Me.HLPBUTT.Name = "HLPBUTT"
        Me.HLPBUTT.Size = New System.Drawing.Size(83, 35)
        Me.HLPBUTT.TabIndex = 28
        Me.HLPBUTT.Text = "Help"
        Me.HLPBUTT.UseVisualStyleBackColor = False
        Me.HLPBUTT.Visible = False
        '
        'BCKBUTT
        '
        Me.BCKBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCKBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCKBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BCKBUTT.ForeColor = System.Drawing.Color.White
        Me.BCKBUTT.Location = New System.Drawing.Point(346, 8)
        Me.BCKBUTT.Name = "BCKBUTT"
        Me.BCKBUTT.Size = New System.Drawing.Size(83, 35)
        Me.BCKBUTT.TabIndex = 27
        Me.BCKBUTT.Text = "Back"
        Me.BCKBUTT.UseVisualStyleBackColor = False
        '
        'NXTBUTT
        '
        Me.NXTBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXTBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXTBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NXTBUTT.ForeColor = System.Drawing.Color.White
        Me.NXTBUTT.Location = New System.Drawing.Point(448, 8)
        Me.NXTBUTT.Name = "NXTBUTT"
        Me.NXTBUTT.Size = New System.Drawing.Size(83, 35)
        Me.NXTBUTT.TabIndex = 26
        Me.NXTBUTT.Text = "Next"
        Me.NXTBUTT.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(3, 4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(102, 385)
        Me.Picture1.TabIndex = 9
        Me.Picture1.TabStop = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(4, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(93, 59)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Specify VFP DBC Filename if you want to copy data from VFP Database"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 57)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Specify the Dir if you want to copy the Data from Individual DBF's"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(94, 30)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Select Foxpro Source. "
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.White
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 14
        Me.List1.Location = New System.Drawing.Point(325, 212)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.List1.Size = New System.Drawing.Size(209, 170)
        Me.List1.TabIndex = 8
        '
        'VFPFileOpt
        '
        Me.VFPFileOpt.AutoSize = True
        Me.VFPFileOpt.BackColor = System.Drawing.Color.Transparent
        Me.VFPFileOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.VFPFileOpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VFPFileOpt.ForeColor = System.Drawing.Color.SlateGray
        Me.VFPFileOpt.Location = New System.Drawing.Point(115, 122)
        Me.VFPFileOpt.Name = "VFPFileOpt"
        Me.VFPFileOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VFPFileOpt.Size = New System.Drawing.Size(213, 18)
        Me.VFPFileOpt.TabIndex = 7
        Me.VFPFileOpt.TabStop = True
        Me.VFPFileOpt.Text = "Visual Foxpro Database File (*.dbc)"
        Me.VFPFileOpt.UseVisualStyleBackColor = False
        '
        'FoxIndFilesOpt
        '
        Me.FoxIndFilesOpt.AutoSize = True
        Me.FoxIndFilesOpt.BackColor = System.Drawing.Color.Transparent
        Me.FoxIndFilesOpt.Checked = True
        Me.FoxIndFilesOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.FoxIndFilesOpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoxIndFilesOpt.ForeColor = System.Drawing.Color.SlateGray
        Me.FoxIndFilesOpt.Location = New System.Drawing.Point(113, 37)
        Me.FoxIndFilesOpt.Name = "FoxIndFilesOpt"
        Me.FoxIndFilesOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FoxIndFilesOpt.Size = New System.Drawing.Size(165, 18)
        Me.FoxIndFilesOpt.TabIndex = 6
        Me.FoxIndFilesOpt.TabStop = True
        Me.FoxIndFilesOpt.Text = "Individual DBF Files (*.dbf)"
        Me.FoxIndFilesOpt.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.AutoSize = True
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.brow1)
        Me.Frame2.Controls.Add(Me.DirLoadButt)
        Me.Frame2.Controls.Add(Me.FoxDir)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(115, 53)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(417, 69)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        '
        'brow1
        '
        Me.brow1.BackgroundImage = My.Resources.Resources.folder_open
        Me.brow1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.brow1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.brow1.Location = New System.Drawing.Point(326, 28)
        Me.brow1.Name = "brow1"
        Me.brow1.Size = New System.Drawing.Size(28, 20)
        Me.brow1.TabIndex = 20
        Me.brow1.UseVisualStyleBackColor = True
        '
        'DirLoadButt
        '
        Me.DirLoadButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.DirLoadButt.ForeColor = System.Drawing.Color.White
        Me.DirLoadButt.Location = New System.Drawing.Point(364, 24)
        Me.DirLoadButt.Name = "DirLoadButt"
        Me.DirLoadButt.Size = New System.Drawing.Size(47, 29)
        Me.DirLoadButt.TabIndex = 19
        Me.DirLoadButt.Text = "Load"
        Me.DirLoadButt.UseVisualStyleBackColor = False
        '
        'FoxDir
        '
        Me.FoxDir.AcceptsReturn = True
        Me.FoxDir.BackColor = System.Drawing.Color.White
        Me.FoxDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FoxDir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FoxDir.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoxDir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FoxDir.Location = New System.Drawing.Point(11, 28)
        Me.FoxDir.MaxLength = 0
        Me.FoxDir.Name = "FoxDir"
        Me.FoxDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FoxDir.Size = New System.Drawing.Size(313, 20)
        Me.FoxDir.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateGray
        Me.Label2.Location = New System.Drawing.Point(10, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(333, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Enter the Directory where DBF files exist.OR Click button to browse"
        '
        'Frame3
        '
        Me.Frame3.AutoSize = True
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.brow2)
        Me.Frame3.Controls.Add(Me.DBCLoadButt)
        Me.Frame3.Controls.Add(Me.VFPFilename)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Enabled = False
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame3.Location = New System.Drawing.Point(112, 137)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(420, 69)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        '
        'brow2
        '
        Me.brow2.BackgroundImage = My.Resources.Resources.Places_folder_yellow_icon
        Me.brow2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.brow2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.brow2.Location = New System.Drawing.Point(332, 29)
        Me.brow2.Name = "brow2"
        Me.brow2.Size = New System.Drawing.Size(28, 20)
        Me.brow2.TabIndex = 21
        Me.brow2.UseVisualStyleBackColor = True
        '
        'DBCLoadButt
        '
        Me.DBCLoadButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.DBCLoadButt.ForeColor = System.Drawing.Color.White
        Me.DBCLoadButt.Location = New System.Drawing.Point(367, 24)
        Me.DBCLoadButt.Name = "DBCLoadButt"
        Me.DBCLoadButt.Size = New System.Drawing.Size(47, 29)
        Me.DBCLoadButt.TabIndex = 20
        Me.DBCLoadButt.Text = "Load"
        Me.DBCLoadButt.UseVisualStyleBackColor = False
        '
        'VFPFilename
        '
        Me.VFPFilename.AcceptsReturn = True
        Me.VFPFilename.BackColor = System.Drawing.Color.White
        Me.VFPFilename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VFPFilename.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VFPFilename.Enabled = False
        Me.VFPFilename.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VFPFilename.ForeColor = System.Drawing.SystemColors.WindowText
        Me.VFPFilename.Location = New System.Drawing.Point(9, 29)
        Me.VFPFilename.MaxLength = 0
        Me.VFPFilename.Name = "VFPFilename"
        Me.VFPFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VFPFilename.Size = New System.Drawing.Size(318, 20)
        Me.VFPFilename.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(13, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(349, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Enter the name of VFP Database file (*.dbc). OR Click button to browse"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(121, 212)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(0, 14)
        Me.Label6.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateGray
        Me.Label7.Location = New System.Drawing.Point(110, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(166, 26)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "FoxPro Source"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(494, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 50
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(518, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 49
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(544, 433)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.VFPFileOpt)
        Me.Controls.Add(Me.FoxIndFilesOpt)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Label6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form10"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame1.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CNCLBUTT As System.Windows.Forms.Button
    Friend WithEvents HLPBUTT As System.Windows.Forms.Button
    Friend WithEvents BCKBUTT As System.Windows.Forms.Button
    Friend WithEvents DirLoadButt As System.Windows.Forms.Button
    Friend WithEvents DBCLoadButt As System.Windows.Forms.Button
    Friend WithEvents brow1 As System.Windows.Forms.Button
    Friend WithEvents brow2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NXTBUTT As System.Windows.Forms.Button
#End Region
End Class
