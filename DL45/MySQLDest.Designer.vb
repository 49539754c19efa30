<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MySQLDest
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
		Me.MdiParent = My.Forms.MDIForm1
		My.Forms.MDIForm1.Show()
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
	Public WithEvents PortTBox As System.Windows.Forms.TextBox
	Public WithEvents PassTbox As System.Windows.Forms.TextBox
	Public WithEvents MySQLDBCombo As System.Windows.Forms.ComboBox
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents MySQLODBCDriverList As System.Windows.Forms.ComboBox
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents MySQLDSNList As System.Windows.Forms.ComboBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents UserTBox As System.Windows.Forms.TextBox
	Public WithEvents SrvTBox As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MySQLDest))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MySQLBulkModeChk = New System.Windows.Forms.CheckBox()
        Me.PortTBox = New System.Windows.Forms.TextBox()
        Me.PassTbox = New System.Windows.Forms.TextBox()
        Me.MySQLDBCombo = New System.Windows.Forms.ComboBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.MySQLODBCDriverList = New System.Windows.Forms.ComboBox()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.MySQLDSNList = New System.Windows.Forms.ComboBox()
        Me.UserTBox = New System.Windows.Forms.TextBox()
        Me.SrvTBox = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ConnButt = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HLP = New System.Windows.Forms.Button()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.BCK = New System.Windows.Forms.Button()
        Me.NXT = New System.Windows.Forms.Button()
        Me.CharSetList = New System.Windows.Forms.ComboBox()
        Me.FKChkBox = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SSLCombo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AllowZeroDTChk = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Picture1.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.AliceBlue
        Me.ToolTip1.IsBalloon = True
        '
        'MySQLBulkModeChk
        '
        Me.MySQLBulkModeChk.AutoSize = True
        Me.MySQLBulkModeChk.BackColor = System.Drawing.Color.Transparent
        Me.MySQLBulkModeChk.Checked = True
        Me.MySQLBulkModeChk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MySQLBulkModeChk.Location = New System.Drawing.Point(6, 95)
        Me.MySQLBulkModeChk.Name = "MySQLBulkModeChk"
        Me.MySQLBulkModeChk.Size = New System.Drawing.Size(143, 18)
        Me.MySQLBulkModeChk.TabIndex = 39
        Me.MySQLBulkModeChk.Text = "Use MySQL Bulk Loader"
        Me.ToolTip1.SetToolTip(Me.MySQLBulkModeChk, "Check this to use Bulk Load method.  If Checked, Data Loader will load at Blazing " &
        "Speed!")
        Me.MySQLBulkModeChk.UseVisualStyleBackColor = False
        '
        'PortTBox
        '
        Me.PortTBox.AcceptsReturn = True
        Me.PortTBox.BackColor = System.Drawing.Color.White
        Me.PortTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PortTBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PortTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortTBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PortTBox.Location = New System.Drawing.Point(319, 73)
        Me.PortTBox.MaxLength = 0
        Me.PortTBox.Name = "PortTBox"
        Me.PortTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortTBox.Size = New System.Drawing.Size(64, 20)
        Me.PortTBox.TabIndex = 5
        Me.PortTBox.Text = "3306"
        '
        'PassTbox
        '
        Me.PassTbox.AcceptsReturn = True
        Me.PassTbox.BackColor = System.Drawing.Color.White
        Me.PassTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PassTbox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PassTbox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassTbox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PassTbox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.PassTbox.Location = New System.Drawing.Point(318, 126)
        Me.PassTbox.MaxLength = 0
        Me.PassTbox.Name = "PassTbox"
        Me.PassTbox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PassTbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PassTbox.Size = New System.Drawing.Size(153, 20)
        Me.PassTbox.TabIndex = 7
        '
        'MySQLDBCombo
        '
        Me.MySQLDBCombo.BackColor = System.Drawing.Color.White
        Me.MySQLDBCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.MySQLDBCombo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySQLDBCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MySQLDBCombo.Location = New System.Drawing.Point(318, 186)
        Me.MySQLDBCombo.Name = "MySQLDBCombo"
        Me.MySQLDBCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MySQLDBCombo.Size = New System.Drawing.Size(201, 22)
        Me.MySQLDBCombo.TabIndex = 9
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.Option1)
        Me.Frame2.Controls.Add(Me.MySQLODBCDriverList)
        Me.Frame2.Controls.Add(Me.Option2)
        Me.Frame2.Controls.Add(Me.MySQLDSNList)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(427, 345)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(180, 64)
        Me.Frame2.TabIndex = 15
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "( Connect Through )"
        Me.Frame2.Visible = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Window
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.Location = New System.Drawing.Point(12, 16)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(140, 18)
        Me.Option1.TabIndex = 19
        Me.Option1.TabStop = True
        Me.Option1.Text = "Following ODBC Driver"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'MySQLODBCDriverList
        '
        Me.MySQLODBCDriverList.BackColor = System.Drawing.SystemColors.Window
        Me.MySQLODBCDriverList.Cursor = System.Windows.Forms.Cursors.Default
        Me.MySQLODBCDriverList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MySQLODBCDriverList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySQLODBCDriverList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MySQLODBCDriverList.Location = New System.Drawing.Point(12, 37)
        Me.MySQLODBCDriverList.Name = "MySQLODBCDriverList"
        Me.MySQLODBCDriverList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MySQLODBCDriverList.Size = New System.Drawing.Size(163, 22)
        Me.MySQLODBCDriverList.TabIndex = 18
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Window
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option2.Location = New System.Drawing.Point(12, 67)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(95, 19)
        Me.Option2.TabIndex = 17
        Me.Option2.TabStop = True
        Me.Option2.Text = "Following DSN"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'MySQLDSNList
        '
        Me.MySQLDSNList.BackColor = System.Drawing.SystemColors.Window
        Me.MySQLDSNList.Cursor = System.Windows.Forms.Cursors.Default
        Me.MySQLDSNList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MySQLDSNList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySQLDSNList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MySQLDSNList.Location = New System.Drawing.Point(12, 86)
        Me.MySQLDSNList.Name = "MySQLDSNList"
        Me.MySQLDSNList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MySQLDSNList.Size = New System.Drawing.Size(163, 22)
        Me.MySQLDSNList.TabIndex = 16
        '
        'UserTBox
        '
        Me.UserTBox.AcceptsReturn = True
        Me.UserTBox.BackColor = System.Drawing.Color.White
        Me.UserTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UserTBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UserTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserTBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UserTBox.Location = New System.Drawing.Point(137, 126)
        Me.UserTBox.MaxLength = 0
        Me.UserTBox.Name = "UserTBox"
        Me.UserTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserTBox.Size = New System.Drawing.Size(153, 20)
        Me.UserTBox.TabIndex = 6
        Me.UserTBox.Text = "root"
        '
        'SrvTBox
        '
        Me.SrvTBox.AcceptsReturn = True
        Me.SrvTBox.BackColor = System.Drawing.Color.White
        Me.SrvTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SrvTBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SrvTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrvTBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SrvTBox.Location = New System.Drawing.Point(136, 72)
        Me.SrvTBox.MaxLength = 0
        Me.SrvTBox.Name = "SrvTBox"
        Me.SrvTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SrvTBox.Size = New System.Drawing.Size(155, 20)
        Me.SrvTBox.TabIndex = 4
        Me.SrvTBox.Text = "localhost"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(5, 20)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(111, 358)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(4, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(98, 83)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Enter the Server Name of MySQL Server. Enter the Port Number if it is " &
    "different"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(98, 110)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Enter the Username and Password to Connect to the MySQL Database. After " &
    "Entering the Required information Please Click Connect Button"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(4, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(101, 43)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Select Desired Database && Click Next."
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(319, 55)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(26, 14)
        Me._Label1_1.TabIndex = 25
        Me._Label1_1.Text = "Port"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(318, 111)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(57, 14)
        Me._Label1_3.TabIndex = 24
        Me._Label1_3.Text = "Password"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.Color.Black
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(318, 170)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(133, 14)
        Me._Label1_4.TabIndex = 23
        Me._Label1_4.Text = "Select Target Database"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(136, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(0, 14)
        Me.Label2.TabIndex = 8
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(135, 111)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(56, 14)
        Me._Label1_2.TabIndex = 7
        Me._Label1_2.Text = "Username"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(135, 55)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(40, 14)
        Me._Label1_0.TabIndex = 6
        Me._Label1_0.Text = "Server"
        '
        'ConnButt
        '
        Me.ConnButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ConnButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConnButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ConnButt.ForeColor = System.Drawing.Color.White
        Me.ConnButt.Location = New System.Drawing.Point(136, 160)
        Me.ConnButt.Name = "ConnButt"
        Me.ConnButt.Size = New System.Drawing.Size(108, 35)
        Me.ConnButt.TabIndex = 8
        Me.ConnButt.Text = "Connect"
        Me.ConnButt.UseVisualStyleBackColor = False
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 378)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(544, 66)
        Me.GroupBox1.TabIndex = 36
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
        Me.BCK.Location = New System.Drawing.Point(339, 14)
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
        Me.NXT.Location = New System.Drawing.Point(442, 14)
        Me.NXT.Name = "NXT"
        Me.NXT.Size = New System.Drawing.Size(92, 40)
        Me.NXT.TabIndex = 17
        Me.NXT.Text = "Next"
        Me.NXT.UseVisualStyleBackColor = False
        '
        'CharSetList
        '
        Me.CharSetList.BackColor = System.Drawing.SystemColors.Window
        Me.CharSetList.Cursor = System.Windows.Forms.Cursors.Default
        Me.CharSetList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CharSetList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CharSetList.Location = New System.Drawing.Point(10, 42)
        Me.CharSetList.Name = "CharSetList"
        Me.CharSetList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CharSetList.Size = New System.Drawing.Size(71, 22)
        Me.CharSetList.Sorted = True
        Me.CharSetList.TabIndex = 38
        '
        'FKChkBox
        '
        Me.FKChkBox.AutoSize = True
        Me.FKChkBox.BackColor = System.Drawing.Color.Transparent
        Me.FKChkBox.Location = New System.Drawing.Point(6, 118)
        Me.FKChkBox.Name = "FKChkBox"
        Me.FKChkBox.Size = New System.Drawing.Size(169, 18)
        Me.FKChkBox.TabIndex = 40
        Me.FKChkBox.Text = "Disable Foreign Key Checking"
        Me.FKChkBox.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CharSetList)
        Me.Panel1.Controls.Add(Me.FKChkBox)
        Me.Panel1.Controls.Add(Me.MySQLBulkModeChk)
        Me.Panel1.Controls.Add(Me.SSLCombo)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.AllowZeroDTChk)
        Me.Panel1.Location = New System.Drawing.Point(136, 223)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 140)
        Me.Panel1.TabIndex = 43
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(86, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 14)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Encryption (SSL)"
        '
        'SSLCombo
        '
        Me.SSLCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SSLCombo.FormattingEnabled = True
        Me.SSLCombo.Items.AddRange(New Object() {"<None>", "Preferred", "Required"})
        Me.SSLCombo.Location = New System.Drawing.Point(87, 42)
        Me.SSLCombo.Name = "SSLCombo"
        Me.SSLCombo.Size = New System.Drawing.Size(88, 22)
        Me.SSLCombo.TabIndex = 42
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.expand
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(179, 24)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "Advance"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(5, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(74, 14)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Character Set"
        '
        'AllowZeroDTChk
        '
        Me.AllowZeroDTChk.AutoSize = True
        Me.AllowZeroDTChk.Checked = True
        Me.AllowZeroDTChk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AllowZeroDTChk.Location = New System.Drawing.Point(6, 72)
        Me.AllowZeroDTChk.Name = "AllowZeroDTChk"
        Me.AllowZeroDTChk.Size = New System.Drawing.Size(164, 18)
        Me.AllowZeroDTChk.TabIndex = 38
        Me.AllowZeroDTChk.Text = "Allow Zero DateTime Values"
        Me.AllowZeroDTChk.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateGray
        Me.Label4.Location = New System.Drawing.Point(128, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 24)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "MySQL Destination"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(497, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 46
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
        Me.Button3.Location = New System.Drawing.Point(521, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 45
        Me.Button3.UseVisualStyleBackColor = False
        '
        'MySQLDest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(544, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ConnButt)
        Me.Controls.Add(Me.PortTBox)
        Me.Controls.Add(Me.PassTbox)
        Me.Controls.Add(Me.MySQLDBCombo)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.UserTBox)
        Me.Controls.Add(Me.SrvTBox)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MySQLDest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame2.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ConnButt As Button
    Public WithEvents GroupBox1 As GroupBox
    Friend WithEvents HLP As Button
    Friend WithEvents CNCL As Button
    Friend WithEvents BCK As Button
    Public WithEvents CharSetList As ComboBox
    Friend WithEvents MySQLBulkModeChk As CheckBox
    Friend WithEvents FKChkBox As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents SSLCombo As ComboBox
    Friend WithEvents Button1 As Button
    Public WithEvents Label3 As Label
    Friend WithEvents AllowZeroDTChk As CheckBox
    Friend WithEvents NXT As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
#End Region
End Class
