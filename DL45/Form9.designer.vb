<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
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
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EZ_Chk = New System.Windows.Forms.CheckBox
        Me.OraDirectLoad = New System.Windows.Forms.CheckBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.Option4 = New System.Windows.Forms.RadioButton
        Me.ORCLDSNList = New System.Windows.Forms.ComboBox
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.OrclODBCDrvList = New System.Windows.Forms.ComboBox
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TB_PORTNO = New System.Windows.Forms.TextBox
        Me.TB_SID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.HostOrIP = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ValidTxt = New System.Windows.Forms.Label
        Me.DirectOpt = New System.Windows.Forms.RadioButton
        Me.NetSrvOpt = New System.Windows.Forms.RadioButton
        Me.TB_OrclSvc = New System.Windows.Forms.TextBox
        Me.OrclUsr = New System.Windows.Forms.TextBox
        Me.OrclPwd = New System.Windows.Forms.TextBox
        Me.OraVer = New System.Windows.Forms.ComboBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me.ConnButt = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.HLPButt = New System.Windows.Forms.Button
        Me.CNCLButt = New System.Windows.Forms.Button
        Me.BCKButt = New System.Windows.Forms.Button
        Me.NXTButt = New System.Windows.Forms.Button
        Me.Frame4.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolTip1.IsBalloon = True
        '
        'EZ_Chk
        '
        Me.EZ_Chk.AutoSize = True
        Me.EZ_Chk.BackColor = System.Drawing.Color.Transparent
        Me.EZ_Chk.Checked = True
        Me.EZ_Chk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EZ_Chk.Cursor = System.Windows.Forms.Cursors.Default
        Me.EZ_Chk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EZ_Chk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EZ_Chk.ForeColor = System.Drawing.Color.Black
        Me.EZ_Chk.Location = New System.Drawing.Point(10, 10)
        Me.EZ_Chk.Name = "EZ_Chk"
        Me.EZ_Chk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EZ_Chk.Size = New System.Drawing.Size(139, 18)
        Me.EZ_Chk.TabIndex = 47
        Me.EZ_Chk.Text = "Use EZ Connect Naming"
        Me.ToolTip1.SetToolTip(Me.EZ_Chk, "Check this to use EZ Connect Naming Method to connect to Oracle Server")
        Me.EZ_Chk.UseVisualStyleBackColor = False
        '
        'OraDirectLoad
        '
        Me.OraDirectLoad.AutoSize = True
        Me.OraDirectLoad.Checked = True
        Me.OraDirectLoad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OraDirectLoad.Location = New System.Drawing.Point(128, 249)
        Me.OraDirectLoad.Name = "OraDirectLoad"
        Me.OraDirectLoad.Size = New System.Drawing.Size(103, 18)
        Me.OraDirectLoad.TabIndex = 23
        Me.OraDirectLoad.Text = "Use Direct Load"
        Me.ToolTip1.SetToolTip(Me.OraDirectLoad, "Check this to load data in Direct Mode. If checked Data Loader will load data at b" & _
                "lazing speed!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.OraDirectLoad.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me.Option4)
        Me.Frame4.Controls.Add(Me.ORCLDSNList)
        Me.Frame4.Controls.Add(Me.Option2)
        Me.Frame4.Controls.Add(Me.OrclODBCDrvList)
        Me.Frame4.Controls.Add(Me.Option1)
        Me.Frame4.Controls.Add(Me.Option3)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame4.Location = New System.Drawing.Point(106, 273)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(432, 115)
        Me.Frame4.TabIndex = 10
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "( Connect Through )"
        Me.Frame4.Visible = False
        '
        'Option4
        '
        Me.Option4.BackColor = System.Drawing.Color.Transparent
        Me.Option4.Checked = True
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option4.Location = New System.Drawing.Point(12, 25)
        Me.Option4.Name = "Option4"
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(159, 17)
        Me.Option4.TabIndex = 22
        Me.Option4.TabStop = True
        Me.Option4.Text = "Oracle Data Provider"
        Me.Option4.UseVisualStyleBackColor = False
        '
        'ORCLDSNList
        '
        Me.ORCLDSNList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ORCLDSNList.FormattingEnabled = True
        Me.ORCLDSNList.Location = New System.Drawing.Point(224, 96)
        Me.ORCLDSNList.Name = "ORCLDSNList"
        Me.ORCLDSNList.Size = New System.Drawing.Size(170, 22)
        Me.ORCLDSNList.TabIndex = 20
        Me.ORCLDSNList.Visible = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.Color.Transparent
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option2.Location = New System.Drawing.Point(224, 70)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(170, 25)
        Me.Option2.TabIndex = 19
        Me.Option2.Text = "Following ODBC DSN"
        Me.Option2.UseVisualStyleBackColor = False
        Me.Option2.Visible = False
        '
        'OrclODBCDrvList
        '
        Me.OrclODBCDrvList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OrclODBCDrvList.FormattingEnabled = True
        Me.OrclODBCDrvList.Location = New System.Drawing.Point(12, 98)
        Me.OrclODBCDrvList.Name = "OrclODBCDrvList"
        Me.OrclODBCDrvList.Size = New System.Drawing.Size(170, 22)
        Me.OrclODBCDrvList.TabIndex = 13
        Me.OrclODBCDrvList.Visible = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.Color.Transparent
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.Location = New System.Drawing.Point(12, 72)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(170, 25)
        Me.Option1.TabIndex = 12
        Me.Option1.Text = "Following ODBC Driver"
        Me.Option1.UseVisualStyleBackColor = False
        Me.Option1.Visible = False
        '
        'Option3
        '
        Me.Option3.BackColor = System.Drawing.Color.Transparent
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option3.Location = New System.Drawing.Point(225, 27)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(159, 17)
        Me.Option3.TabIndex = 11
        Me.Option3.Text = "Oracle Provider for OLE DB"
        Me.Option3.UseVisualStyleBackColor = False
        Me.Option3.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.Color.White
        Me.Picture1.Location = New System.Drawing.Point(2, 8)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(102, 380)
        Me.Picture1.TabIndex = 8
        Me.Picture1.TabStop = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(2, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(95, 44)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Oracle Client Software not needed"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(95, 44)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Enter User Name, Password, Host name and SID"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(2, 289)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(95, 44)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Click Connect to Connect to the Destination DB"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.GroupBox2)
        Me.Frame2.Controls.Add(Me.ValidTxt)
        Me.Frame2.Controls.Add(Me.DirectOpt)
        Me.Frame2.Controls.Add(Me.NetSrvOpt)
        Me.Frame2.Controls.Add(Me.TB_OrclSvc)
        Me.Frame2.Controls.Add(Me.OrclUsr)
        Me.Frame2.Controls.Add(Me.OrclPwd)
        Me.Frame2.Controls.Add(Me.OraVer)
        Me.Frame2.Controls.Add(Me._Label1_0)
        Me.Frame2.Controls.Add(Me._Label1_1)
        Me.Frame2.Controls.Add(Me.ConnButt)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(106, 29)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(435, 214)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.EZ_Chk)
        Me.GroupBox2.Controls.Add(Me.TB_PORTNO)
        Me.GroupBox2.Controls.Add(Me.TB_SID)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.HostOrIP)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(12, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(418, 72)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        '
        'TB_PORTNO
        '
        Me.TB_PORTNO.Location = New System.Drawing.Point(358, 33)
        Me.TB_PORTNO.Name = "TB_PORTNO"
        Me.TB_PORTNO.Size = New System.Drawing.Size(54, 20)
        Me.TB_PORTNO.TabIndex = 46
        Me.TB_PORTNO.Text = "1521"
        '
        'TB_SID
        '
        Me.TB_SID.Location = New System.Drawing.Point(265, 33)
        Me.TB_SID.Name = "TB_SID"
        Me.TB_SID.Size = New System.Drawing.Size(54, 20)
        Me.TB_SID.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(329, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 14)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Port"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(238, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 14)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "SID"
        '
        'HostOrIP
        '
        Me.HostOrIP.Location = New System.Drawing.Point(134, 33)
        Me.HostOrIP.Name = "HostOrIP"
        Me.HostOrIP.Size = New System.Drawing.Size(89, 20)
        Me.HostOrIP.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 14)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Host Name or IP Address"
        '
        'ValidTxt
        '
        Me.ValidTxt.BackColor = System.Drawing.Color.Transparent
        Me.ValidTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ValidTxt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValidTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ValidTxt.Location = New System.Drawing.Point(175, 121)
        Me.ValidTxt.Name = "ValidTxt"
        Me.ValidTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValidTxt.Size = New System.Drawing.Size(257, 21)
        Me.ValidTxt.TabIndex = 49
        Me.ValidTxt.Text = "Please Click Connect to establish connection"
        Me.ValidTxt.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'DirectOpt
        '
        Me.DirectOpt.AutoSize = True
        Me.DirectOpt.Checked = True
        Me.DirectOpt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DirectOpt.ForeColor = System.Drawing.Color.Black
        Me.DirectOpt.Location = New System.Drawing.Point(13, 116)
        Me.DirectOpt.Name = "DirectOpt"
        Me.DirectOpt.Size = New System.Drawing.Size(123, 18)
        Me.DirectOpt.TabIndex = 42
        Me.DirectOpt.TabStop = True
        Me.DirectOpt.Text = "Direct Connection"
        Me.DirectOpt.UseVisualStyleBackColor = True
        '
        'NetSrvOpt
        '
        Me.NetSrvOpt.AutoSize = True
        Me.NetSrvOpt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetSrvOpt.ForeColor = System.Drawing.Color.Black
        Me.NetSrvOpt.Location = New System.Drawing.Point(13, 83)
        Me.NetSrvOpt.Name = "NetSrvOpt"
        Me.NetSrvOpt.Size = New System.Drawing.Size(124, 18)
        Me.NetSrvOpt.TabIndex = 41
        Me.NetSrvOpt.Text = "TNS Service Name"
        Me.NetSrvOpt.UseVisualStyleBackColor = True
        Me.NetSrvOpt.Visible = False
        '
        'TB_OrclSvc
        '
        Me.TB_OrclSvc.AcceptsReturn = True
        Me.TB_OrclSvc.BackColor = System.Drawing.Color.White
        Me.TB_OrclSvc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TB_OrclSvc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TB_OrclSvc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_OrclSvc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TB_OrclSvc.Location = New System.Drawing.Point(140, 81)
        Me.TB_OrclSvc.MaxLength = 0
        Me.TB_OrclSvc.Name = "TB_OrclSvc"
        Me.TB_OrclSvc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TB_OrclSvc.Size = New System.Drawing.Size(84, 20)
        Me.TB_OrclSvc.TabIndex = 40
        Me.TB_OrclSvc.Visible = False
        '
        'OrclUsr
        '
        Me.OrclUsr.AcceptsReturn = True
        Me.OrclUsr.BackColor = System.Drawing.Color.White
        Me.OrclUsr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrclUsr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrclUsr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrclUsr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OrclUsr.Location = New System.Drawing.Point(90, 16)
        Me.OrclUsr.MaxLength = 0
        Me.OrclUsr.Name = "OrclUsr"
        Me.OrclUsr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrclUsr.Size = New System.Drawing.Size(132, 20)
        Me.OrclUsr.TabIndex = 22
        '
        'OrclPwd
        '
        Me.OrclPwd.AcceptsReturn = True
        Me.OrclPwd.BackColor = System.Drawing.Color.White
        Me.OrclPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrclPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrclPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrclPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OrclPwd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.OrclPwd.Location = New System.Drawing.Point(90, 47)
        Me.OrclPwd.MaxLength = 0
        Me.OrclPwd.Name = "OrclPwd"
        Me.OrclPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.OrclPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrclPwd.Size = New System.Drawing.Size(132, 20)
        Me.OrclPwd.TabIndex = 23
        '
        'OraVer
        '
        Me.OraVer.BackColor = System.Drawing.SystemColors.Window
        Me.OraVer.Cursor = System.Windows.Forms.Cursors.Default
        Me.OraVer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OraVer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OraVer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OraVer.Location = New System.Drawing.Point(309, 17)
        Me.OraVer.Name = "OraVer"
        Me.OraVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OraVer.Size = New System.Drawing.Size(99, 22)
        Me.OraVer.TabIndex = 24
        Me.OraVer.Visible = False
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_0.Location = New System.Drawing.Point(11, 22)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(64, 13)
        Me._Label1_0.TabIndex = 26
        Me._Label1_0.Text = "Username"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_1.Location = New System.Drawing.Point(11, 53)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(64, 13)
        Me._Label1_1.TabIndex = 25
        Me._Label1_1.Text = "Password"
        '
        'ConnButt
        '
        Me.ConnButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ConnButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConnButt.ForeColor = System.Drawing.Color.White
        Me.ConnButt.Location = New System.Drawing.Point(321, 83)
        Me.ConnButt.Name = "ConnButt"
        Me.ConnButt.Size = New System.Drawing.Size(107, 33)
        Me.ConnButt.TabIndex = 21
        Me.ConnButt.Text = "Connect"
        Me.ConnButt.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(109, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(429, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Choose Oracle destination where you want to transfer data"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.HLPButt)
        Me.GroupBox1.Controls.Add(Me.CNCLButt)
        Me.GroupBox1.Controls.Add(Me.BCKButt)
        Me.GroupBox1.Controls.Add(Me.NXTButt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 388)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(542, 58)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'HLPButt
        '
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPButt.ForeColor = System.Drawing.Color.Lime
        Me.HLPButt.Location = New System.Drawing.Point(112, 15)
        Me.HLPButt.Name = "HLPButt"
        Me.HLPButt.Size = New System.Drawing.Size(92, 40)
        Me.HLPButt.TabIndex = 20
        Me.HLPButt.Text = "Help"
        Me.HLPButt.UseVisualStyleBackColor = False
        Me.HLPButt.Visible = False
        '
        'CNCLButt
        '
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(6, 15)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(92, 40)
        Me.CNCLButt.TabIndex = 19
        Me.CNCLButt.Text = "Cancel"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'BCKButt
        '
        Me.BCKButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCKButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCKButt.ForeColor = System.Drawing.Color.White
        Me.BCKButt.Location = New System.Drawing.Point(331, 15)
        Me.BCKButt.Name = "BCKButt"
        Me.BCKButt.Size = New System.Drawing.Size(92, 40)
        Me.BCKButt.TabIndex = 18
        Me.BCKButt.Text = "Back"
        Me.BCKButt.UseVisualStyleBackColor = False
        '
        'NXTButt
        '
        Me.NXTButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXTButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXTButt.Enabled = False
        Me.NXTButt.ForeColor = System.Drawing.Color.White
        Me.NXTButt.Location = New System.Drawing.Point(438, 15)
        Me.NXTButt.Name = "NXTButt"
        Me.NXTButt.Size = New System.Drawing.Size(92, 40)
        Me.NXTButt.TabIndex = 17
        Me.NXTButt.Text = "Next"
        Me.NXTButt.UseVisualStyleBackColor = False
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(542, 446)
        Me.Controls.Add(Me.OraDirectLoad)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 23)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.Name = "Form9"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Choose Oracle Destination"
        Me.Frame4.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents BCKButt As System.Windows.Forms.Button
    Friend WithEvents NXTButt As System.Windows.Forms.Button
    Friend WithEvents ConnButt As System.Windows.Forms.Button
    Friend WithEvents HLPButt As System.Windows.Forms.Button
    Public WithEvents OrclUsr As System.Windows.Forms.TextBox
    Public WithEvents OrclPwd As System.Windows.Forms.TextBox
    Public WithEvents OraVer As System.Windows.Forms.ComboBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents DirectOpt As System.Windows.Forms.RadioButton
    Friend WithEvents NetSrvOpt As System.Windows.Forms.RadioButton
    Public WithEvents TB_OrclSvc As System.Windows.Forms.TextBox
    Friend WithEvents OrclODBCDrvList As System.Windows.Forms.ComboBox
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents ORCLDSNList As System.Windows.Forms.ComboBox
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents ValidTxt As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents EZ_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents TB_PORTNO As System.Windows.Forms.TextBox
    Friend WithEvents TB_SID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HostOrIP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Option4 As System.Windows.Forms.RadioButton
    Friend WithEvents OraDirectLoad As System.Windows.Forms.CheckBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
#End Region 
End Class
