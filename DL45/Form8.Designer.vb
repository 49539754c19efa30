<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form8
#Region "Windows Form Designer generated code "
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
	Public WithEvents SysDBFileName As System.Windows.Forms.TextBox
	Public WithEvents Option4 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Mdbfilename As System.Windows.Forms.TextBox
	Public WithEvents MdbUsr As System.Windows.Forms.TextBox
	Public WithEvents MdbPwd As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public cdOpen As System.Windows.Forms.OpenFileDialog
	Public cdSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents ACCStatus As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HLP As System.Windows.Forms.Button
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents BCK As System.Windows.Forms.Button
    Friend WithEvents NXT As System.Windows.Forms.Button
    Friend WithEvents BROW As System.Windows.Forms.Button
    Friend WithEvents LOADBUTT As System.Windows.Forms.Button
    Friend WithEvents JallemexButton2 As System.Windows.Forms.Button
    Friend WithEvents JallemexButton1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form8))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BROW = New System.Windows.Forms.Button()
        Me.JallemexButton1 = New System.Windows.Forms.Button()
        Me.SysDBFileName = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Mdbfilename = New System.Windows.Forms.TextBox()
        Me.MdbUsr = New System.Windows.Forms.TextBox()
        Me.MdbPwd = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cdSave = New System.Windows.Forms.SaveFileDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ACCStatus = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HLP = New System.Windows.Forms.Button()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.BCK = New System.Windows.Forms.Button()
        Me.NXT = New System.Windows.Forms.Button()
        Me.LOADBUTT = New System.Windows.Forms.Button()
        Me.JallemexButton2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BROW
        '
        Me.BROW.BackgroundImage = My.Resources.Resources.Places_folder_yellow_icon
        Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BROW.ForeColor = System.Drawing.Color.Black
        Me.BROW.Location = New System.Drawing.Point(397, 65)
        Me.BROW.Name = "BROW"
        Me.BROW.Size = New System.Drawing.Size(24, 25)
        Me.BROW.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.BROW, "Browse")
        Me.BROW.UseVisualStyleBackColor = True
        '
        'JallemexButton1
        '
        Me.JallemexButton1.BackgroundImage = My.Resources.Resources._1334059940_folder_horizontal_open
        Me.JallemexButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JallemexButton1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JallemexButton1.ForeColor = System.Drawing.Color.Black
        Me.JallemexButton1.Location = New System.Drawing.Point(487, 113)
        Me.JallemexButton1.Name = "JallemexButton1"
        Me.JallemexButton1.Size = New System.Drawing.Size(24, 25)
        Me.JallemexButton1.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.JallemexButton1, "Browse")
        Me.JallemexButton1.UseVisualStyleBackColor = True
        '
        'SysDBFileName
        '
        Me.SysDBFileName.AcceptsReturn = True
        Me.SysDBFileName.BackColor = System.Drawing.Color.White
        Me.SysDBFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SysDBFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SysDBFileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SysDBFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SysDBFileName.Location = New System.Drawing.Point(374, 115)
        Me.SysDBFileName.MaxLength = 0
        Me.SysDBFileName.Name = "SysDBFileName"
        Me.SysDBFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SysDBFileName.Size = New System.Drawing.Size(112, 20)
        Me.SysDBFileName.TabIndex = 22
        '
        'Frame2
        '
        Me.Frame2.AutoSize = True
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.Option4)
        Me.Frame2.Controls.Add(Me.Option1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(110, 158)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(427, 80)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "( Connect Through )"
        '
        'Option4
        '
        Me.Option4.AutoSize = True
        Me.Option4.BackColor = System.Drawing.Color.Transparent
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option4.Location = New System.Drawing.Point(217, 23)
        Me.Option4.Name = "Option4"
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(174, 18)
        Me.Option4.TabIndex = 28
        Me.Option4.TabStop = True
        Me.Option4.Text = "Microsoft ACE OLEDB Provider"
        Me.Option4.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.BackColor = System.Drawing.Color.Transparent
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.Location = New System.Drawing.Point(10, 24)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(159, 18)
        Me.Option1.TabIndex = 10
        Me.Option1.TabStop = True
        Me.Option1.Text = "Microsoft Jet OLE DB Driver"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Mdbfilename
        '
        Me.Mdbfilename.AcceptsReturn = True
        Me.Mdbfilename.BackColor = System.Drawing.Color.White
        Me.Mdbfilename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Mdbfilename.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mdbfilename.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mdbfilename.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mdbfilename.Location = New System.Drawing.Point(115, 68)
        Me.Mdbfilename.MaxLength = 0
        Me.Mdbfilename.Name = "Mdbfilename"
        Me.Mdbfilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mdbfilename.Size = New System.Drawing.Size(282, 20)
        Me.Mdbfilename.TabIndex = 3
        '
        'MdbUsr
        '
        Me.MdbUsr.AcceptsReturn = True
        Me.MdbUsr.BackColor = System.Drawing.Color.White
        Me.MdbUsr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MdbUsr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MdbUsr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MdbUsr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MdbUsr.Location = New System.Drawing.Point(116, 115)
        Me.MdbUsr.MaxLength = 0
        Me.MdbUsr.Name = "MdbUsr"
        Me.MdbUsr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MdbUsr.Size = New System.Drawing.Size(118, 20)
        Me.MdbUsr.TabIndex = 2
        '
        'MdbPwd
        '
        Me.MdbPwd.AcceptsReturn = True
        Me.MdbPwd.BackColor = System.Drawing.Color.White
        Me.MdbPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MdbPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MdbPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MdbPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MdbPwd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MdbPwd.Location = New System.Drawing.Point(249, 115)
        Me.MdbPwd.MaxLength = 0
        Me.MdbPwd.Name = "MdbPwd"
        Me.MdbPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MdbPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MdbPwd.Size = New System.Drawing.Size(112, 20)
        Me.MdbPwd.TabIndex = 1
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(4, 6)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(104, 344)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 267)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(98, 45)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "After entering information Click Load"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(2, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(97, 36)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Select Connection method."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(7, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(94, 74)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Enter MS Access Database Filename where you want to copy the data"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(373, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(102, 14)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "System Database"
        '
        'ACCStatus
        '
        Me.ACCStatus.AutoSize = True
        Me.ACCStatus.BackColor = System.Drawing.Color.Transparent
        Me.ACCStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.ACCStatus.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ACCStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ACCStatus.Location = New System.Drawing.Point(114, 274)
        Me.ACCStatus.Name = "ACCStatus"
        Me.ACCStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ACCStatus.Size = New System.Drawing.Size(0, 19)
        Me.ACCStatus.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(116, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(195, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "MS Access MDB / ACCDB Filename"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(116, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Username"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(251, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(63, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.HLP)
        Me.GroupBox1.Controls.Add(Me.CNCL)
        Me.GroupBox1.Controls.Add(Me.BCK)
        Me.GroupBox1.Controls.Add(Me.NXT)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 348)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(542, 54)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        '
        'HLP
        '
        Me.HLP.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HLP.ForeColor = System.Drawing.Color.White
        Me.HLP.Location = New System.Drawing.Point(110, 7)
        Me.HLP.Name = "HLP"
        Me.HLP.Size = New System.Drawing.Size(92, 40)
        Me.HLP.TabIndex = 20
        Me.HLP.Text = "Help"
        Me.HLP.UseVisualStyleBackColor = False
        Me.HLP.Visible = False
        '
        'CNCL
        '
        Me.CNCL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CNCL.ForeColor = System.Drawing.Color.White
        Me.CNCL.Location = New System.Drawing.Point(9, 7)
        Me.CNCL.Name = "CNCL"
        Me.CNCL.Size = New System.Drawing.Size(92, 40)
        Me.CNCL.TabIndex = 19
        Me.CNCL.Text = "Cancel"
        Me.CNCL.UseVisualStyleBackColor = False
        '
        'BCK
        '
        Me.BCK.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCK.ForeColor = System.Drawing.Color.White
        Me.BCK.Location = New System.Drawing.Point(329, 7)
        Me.BCK.Name = "BCK"
        Me.BCK.Size = New System.Drawing.Size(92, 40)
        Me.BCK.TabIndex = 18
        Me.BCK.Text = "Back"
        Me.BCK.UseVisualStyleBackColor = False
        '
        'NXT
        '
        Me.NXT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NXT.ForeColor = System.Drawing.Color.White
        Me.NXT.Location = New System.Drawing.Point(438, 7)
        Me.NXT.Name = "NXT"
        Me.NXT.Size = New System.Drawing.Size(92, 40)
        Me.NXT.TabIndex = 17
        Me.NXT.Text = "Next"
        Me.NXT.UseVisualStyleBackColor = False
        '
        'LOADBUTT
        '
        Me.LOADBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.LOADBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LOADBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LOADBUTT.ForeColor = System.Drawing.Color.White
        Me.LOADBUTT.Location = New System.Drawing.Point(436, 65)
        Me.LOADBUTT.Name = "LOADBUTT"
        Me.LOADBUTT.Size = New System.Drawing.Size(86, 25)
        Me.LOADBUTT.TabIndex = 33
        Me.LOADBUTT.Text = "Load"
        Me.LOADBUTT.UseVisualStyleBackColor = False
        '
        'JallemexButton2
        '
        Me.JallemexButton2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.JallemexButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JallemexButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.JallemexButton2.ForeColor = System.Drawing.Color.White
        Me.JallemexButton2.Location = New System.Drawing.Point(490, 144)
        Me.JallemexButton2.Name = "JallemexButton2"
        Me.JallemexButton2.Size = New System.Drawing.Size(50, 25)
        Me.JallemexButton2.TabIndex = 35
        Me.JallemexButton2.Text = "New"
        Me.JallemexButton2.UseVisualStyleBackColor = False
        Me.JallemexButton2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateGray
        Me.Label8.Location = New System.Drawing.Point(112, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(213, 24)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "MS Access Destination"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(497, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 46
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(521, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 16)
        Me.Button1.TabIndex = 45
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(542, 402)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.JallemexButton1)
        Me.Controls.Add(Me.JallemexButton2)
        Me.Controls.Add(Me.BROW)
        Me.Controls.Add(Me.LOADBUTT)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SysDBFileName)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Mdbfilename)
        Me.Controls.Add(Me.MdbUsr)
        Me.Controls.Add(Me.MdbPwd)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ACCStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "Form8"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
