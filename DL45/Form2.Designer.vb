<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents Option4 As System.Windows.Forms.RadioButton
	Public WithEvents AccDSNList As System.Windows.Forms.ComboBox
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents ACCOdbcDrv As System.Windows.Forms.ComboBox
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public cdOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents mdbtables As System.Windows.Forms.ListBox
	Public WithEvents MdbPwd As System.Windows.Forms.TextBox
	Public WithEvents MdbUsr As System.Windows.Forms.TextBox
	Public WithEvents Mdbfilename As System.Windows.Forms.TextBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Option4 = New System.Windows.Forms.RadioButton()
		Me.BROW = New System.Windows.Forms.Button()
		Me.SYSDBBrow = New System.Windows.Forms.Button()
		Me.SysDBFileName = New System.Windows.Forms.TextBox()
		Me.Picture1 = New System.Windows.Forms.Panel()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.AccDSNList = New System.Windows.Forms.ComboBox()
		Me.Option3 = New System.Windows.Forms.RadioButton()
		Me.ACCOdbcDrv = New System.Windows.Forms.ComboBox()
		Me.Option2 = New System.Windows.Forms.RadioButton()
		Me.Option1 = New System.Windows.Forms.RadioButton()
		Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
		Me.mdbtables = New System.Windows.Forms.ListBox()
		Me.MdbPwd = New System.Windows.Forms.TextBox()
		Me.MdbUsr = New System.Windows.Forms.TextBox()
		Me.Mdbfilename = New System.Windows.Forms.TextBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.HLP = New System.Windows.Forms.Button()
		Me.CNCL = New System.Windows.Forms.Button()
		Me.BCK = New System.Windows.Forms.Button()
		Me.NXT = New System.Windows.Forms.Button()
		Me.LOADBUTT = New System.Windows.Forms.Button()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.Button3 = New System.Windows.Forms.Button()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Picture1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Option4
		'
		Me.Option4.AutoSize = True
		Me.Option4.BackColor = System.Drawing.Color.Transparent
		Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option4.Location = New System.Drawing.Point(14, 58)
		Me.Option4.Name = "Option4"
		Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option4.Size = New System.Drawing.Size(173, 18)
		Me.Option4.TabIndex = 31
		Me.Option4.TabStop = True
		Me.Option4.Text = "Microsoft Ace OLEDB Provider"
		Me.ToolTip1.SetToolTip(Me.Option4, "Select this for Access 2010, 2007 ACCDB database")
		Me.Option4.UseVisualStyleBackColor = False
		'
		'BROW
		'
		Me.BROW.BackgroundImage = My.Resources.Places_folder_yellow_icon
		Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BROW.ForeColor = System.Drawing.Color.Black
		Me.BROW.Location = New System.Drawing.Point(419, 76)
		Me.BROW.Name = "BROW"
		Me.BROW.Size = New System.Drawing.Size(29, 24)
		Me.BROW.TabIndex = 31
		Me.ToolTip1.SetToolTip(Me.BROW, "Browse MDB files")
		Me.BROW.UseVisualStyleBackColor = True
		'
		'SYSDBBrow
		'
		Me.SYSDBBrow.BackgroundImage = My.Resources._1334059940_folder_horizontal_open
		Me.SYSDBBrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.SYSDBBrow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SYSDBBrow.ForeColor = System.Drawing.Color.Black
		Me.SYSDBBrow.Location = New System.Drawing.Point(502, 127)
		Me.SYSDBBrow.Name = "SYSDBBrow"
		Me.SYSDBBrow.Size = New System.Drawing.Size(24, 25)
		Me.SYSDBBrow.TabIndex = 32
		Me.ToolTip1.SetToolTip(Me.SYSDBBrow, "Browse System Database")
		Me.SYSDBBrow.UseVisualStyleBackColor = True
		'
		'SysDBFileName
		'
		Me.SysDBFileName.AcceptsReturn = True
		Me.SysDBFileName.BackColor = System.Drawing.SystemColors.Window
		Me.SysDBFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SysDBFileName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SysDBFileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SysDBFileName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SysDBFileName.Location = New System.Drawing.Point(371, 129)
		Me.SysDBFileName.MaxLength = 0
		Me.SysDBFileName.Name = "SysDBFileName"
		Me.SysDBFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SysDBFileName.Size = New System.Drawing.Size(125, 20)
		Me.SysDBFileName.TabIndex = 28
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
		Me.Picture1.Controls.Add(Me.Label11)
		Me.Picture1.Controls.Add(Me.Label10)
		Me.Picture1.Controls.Add(Me.Label7)
		Me.Picture1.Controls.Add(Me.Label6)
		Me.Picture1.Controls.Add(Me.Label5)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture1.Location = New System.Drawing.Point(6, 4)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(111, 379)
		Me.Picture1.TabIndex = 12
		Me.Picture1.TabStop = True
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.White
		Me.Label11.Location = New System.Drawing.Point(5, 273)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(101, 28)
		Me.Label11.TabIndex = 30
		Me.Label11.Text = "Click Load Button to Show Tables"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.White
		Me.Label10.Location = New System.Drawing.Point(5, 96)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(98, 54)
		Me.Label10.TabIndex = 29
		Me.Label10.Text = "Enter the Username Password and System Database if applicable"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(6, 319)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(101, 28)
		Me.Label7.TabIndex = 15
		Me.Label7.Text = "Select Desired tables && Click Next."
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(6, 177)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(98, 85)
		Me.Label6.TabIndex = 14
		Me.Label6.Text = "Select Connection method. OLE DB or ODBC Driver or DSN . You can choose only one method"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(6, 9)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(98, 54)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "Enter the Microsoft Access MDB Filename OR Click button to browse"
		'
		'Frame2
		'
		Me.Frame2.AutoSize = True
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.Option4)
		Me.Frame2.Controls.Add(Me.AccDSNList)
		Me.Frame2.Controls.Add(Me.Option3)
		Me.Frame2.Controls.Add(Me.ACCOdbcDrv)
		Me.Frame2.Controls.Add(Me.Option2)
		Me.Frame2.Controls.Add(Me.Option1)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame2.Location = New System.Drawing.Point(134, 170)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(194, 202)
		Me.Frame2.TabIndex = 8
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "( Connect Through )"
		'
		'AccDSNList
		'
		Me.AccDSNList.BackColor = System.Drawing.SystemColors.Window
		Me.AccDSNList.Cursor = System.Windows.Forms.Cursors.Default
		Me.AccDSNList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.AccDSNList.Enabled = False
		Me.AccDSNList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AccDSNList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AccDSNList.Location = New System.Drawing.Point(14, 160)
		Me.AccDSNList.Name = "AccDSNList"
		Me.AccDSNList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AccDSNList.Size = New System.Drawing.Size(177, 22)
		Me.AccDSNList.TabIndex = 25
		Me.AccDSNList.Visible = False
		'
		'Option3
		'
		Me.Option3.AutoSize = True
		Me.Option3.BackColor = System.Drawing.SystemColors.Window
		Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option3.Location = New System.Drawing.Point(14, 144)
		Me.Option3.Name = "Option3"
		Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option3.Size = New System.Drawing.Size(95, 18)
		Me.Option3.TabIndex = 24
		Me.Option3.TabStop = True
		Me.Option3.Text = "Following DSN"
		Me.Option3.UseVisualStyleBackColor = False
		Me.Option3.Visible = False
		'
		'ACCOdbcDrv
		'
		Me.ACCOdbcDrv.BackColor = System.Drawing.SystemColors.Window
		Me.ACCOdbcDrv.Cursor = System.Windows.Forms.Cursors.Default
		Me.ACCOdbcDrv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ACCOdbcDrv.Enabled = False
		Me.ACCOdbcDrv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ACCOdbcDrv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ACCOdbcDrv.Location = New System.Drawing.Point(14, 104)
		Me.ACCOdbcDrv.Name = "ACCOdbcDrv"
		Me.ACCOdbcDrv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ACCOdbcDrv.Size = New System.Drawing.Size(171, 22)
		Me.ACCOdbcDrv.TabIndex = 11
		Me.ACCOdbcDrv.Visible = False
		'
		'Option2
		'
		Me.Option2.AutoSize = True
		Me.Option2.BackColor = System.Drawing.SystemColors.Window
		Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option2.Location = New System.Drawing.Point(14, 88)
		Me.Option2.Name = "Option2"
		Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option2.Size = New System.Drawing.Size(135, 18)
		Me.Option2.TabIndex = 10
		Me.Option2.TabStop = True
		Me.Option2.Text = "Following ODBC Driver"
		Me.Option2.UseVisualStyleBackColor = False
		Me.Option2.Visible = False
		'
		'Option1
		'
		Me.Option1.AutoSize = True
		Me.Option1.BackColor = System.Drawing.Color.Transparent
		Me.Option1.Checked = True
		Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option1.Location = New System.Drawing.Point(14, 19)
		Me.Option1.Name = "Option1"
		Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option1.Size = New System.Drawing.Size(159, 18)
		Me.Option1.TabIndex = 9
		Me.Option1.TabStop = True
		Me.Option1.Text = "Microsoft Jet OLE DB Driver"
		Me.Option1.UseVisualStyleBackColor = False
		'
		'mdbtables
		'
		Me.mdbtables.BackColor = System.Drawing.Color.White
		Me.mdbtables.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.mdbtables.Cursor = System.Windows.Forms.Cursors.Default
		Me.mdbtables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mdbtables.ForeColor = System.Drawing.SystemColors.WindowText
		Me.mdbtables.ItemHeight = 14
		Me.mdbtables.Location = New System.Drawing.Point(345, 171)
		Me.mdbtables.Name = "mdbtables"
		Me.mdbtables.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mdbtables.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.mdbtables.Size = New System.Drawing.Size(194, 198)
		Me.mdbtables.Sorted = True
		Me.mdbtables.TabIndex = 4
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
		Me.MdbPwd.Location = New System.Drawing.Point(250, 129)
		Me.MdbPwd.MaxLength = 0
		Me.MdbPwd.Name = "MdbPwd"
		Me.MdbPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.MdbPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MdbPwd.Size = New System.Drawing.Size(101, 20)
		Me.MdbPwd.TabIndex = 2
		'
		'MdbUsr
		'
		Me.MdbUsr.AcceptsReturn = True
		Me.MdbUsr.BackColor = System.Drawing.Color.White
		Me.MdbUsr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.MdbUsr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MdbUsr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MdbUsr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MdbUsr.Location = New System.Drawing.Point(131, 129)
		Me.MdbUsr.MaxLength = 0
		Me.MdbUsr.Name = "MdbUsr"
		Me.MdbUsr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MdbUsr.Size = New System.Drawing.Size(98, 20)
		Me.MdbUsr.TabIndex = 1
		'
		'Mdbfilename
		'
		Me.Mdbfilename.AcceptsReturn = True
		Me.Mdbfilename.BackColor = System.Drawing.Color.White
		Me.Mdbfilename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Mdbfilename.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mdbfilename.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Mdbfilename.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mdbfilename.Location = New System.Drawing.Point(134, 77)
		Me.Mdbfilename.MaxLength = 0
		Me.Mdbfilename.Name = "Mdbfilename"
		Me.Mdbfilename.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mdbfilename.Size = New System.Drawing.Size(282, 20)
		Me.Mdbfilename.TabIndex = 0
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.SlateGray
		Me.Label9.Location = New System.Drawing.Point(371, 114)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(92, 14)
		Me.Label9.TabIndex = 26
		Me.Label9.Text = "System Database"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.SlateGray
		Me.Label8.Location = New System.Drawing.Point(134, 34)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(282, 21)
		Me.Label8.TabIndex = 16
		Me.Label8.Text = "Choose MS Access Source database and tables"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(346, 155)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(39, 14)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "Tables"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.SlateGray
		Me.Label3.Location = New System.Drawing.Point(250, 114)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(57, 14)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Password"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.SlateGray
		Me.Label2.Location = New System.Drawing.Point(131, 114)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(56, 14)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "Username"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.SlateGray
		Me.Label1.Location = New System.Drawing.Point(134, 63)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(178, 14)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "MS Access MDB / ACCDB Filename"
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
		Me.GroupBox1.Location = New System.Drawing.Point(0, 387)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(553, 66)
		Me.GroupBox1.TabIndex = 30
		Me.GroupBox1.TabStop = False
		'
		'HLP
		'
		Me.HLP.BackColor = System.Drawing.Color.DarkSlateGray
		Me.HLP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.HLP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.HLP.ForeColor = System.Drawing.Color.White
		Me.HLP.Location = New System.Drawing.Point(111, 14)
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
		Me.CNCL.Location = New System.Drawing.Point(10, 14)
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
		Me.BCK.Location = New System.Drawing.Point(340, 14)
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
		Me.NXT.Location = New System.Drawing.Point(449, 14)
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
		Me.LOADBUTT.ForeColor = System.Drawing.Color.White
		Me.LOADBUTT.Location = New System.Drawing.Point(465, 76)
		Me.LOADBUTT.Name = "LOADBUTT"
		Me.LOADBUTT.Size = New System.Drawing.Size(75, 25)
		Me.LOADBUTT.TabIndex = 29
		Me.LOADBUTT.Text = "Load"
		Me.LOADBUTT.UseVisualStyleBackColor = False
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.Color.Transparent
		Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
		Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.Button2.FlatAppearance.BorderSize = 0
		Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button2.Location = New System.Drawing.Point(505, 4)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(16, 16)
		Me.Button2.TabIndex = 52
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
		Me.Button3.Location = New System.Drawing.Point(529, 4)
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(16, 16)
		Me.Button3.TabIndex = 51
		Me.Button3.UseVisualStyleBackColor = False
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.SlateGray
		Me.Label12.Location = New System.Drawing.Point(132, 8)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(199, 26)
		Me.Label12.TabIndex = 53
		Me.Label12.Text = "MS Access Source"
		'
		'Form2
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.BackgroundImage = My.Resources.light_blue_background
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(553, 453)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.SYSDBBrow)
		Me.Controls.Add(Me.BROW)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.LOADBUTT)
		Me.Controls.Add(Me.SysDBFileName)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.mdbtables)
		Me.Controls.Add(Me.MdbPwd)
		Me.Controls.Add(Me.MdbUsr)
		Me.Controls.Add(Me.Mdbfilename)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form2"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Picture1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents LOADBUTT As System.Windows.Forms.Button
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HLP As System.Windows.Forms.Button
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents BCK As System.Windows.Forms.Button
    Friend WithEvents NXT As System.Windows.Forms.Button
    Friend WithEvents BROW As System.Windows.Forms.Button
    Friend WithEvents SYSDBBrow As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
#End Region
End Class
