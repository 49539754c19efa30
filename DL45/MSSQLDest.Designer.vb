<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MSSQLDest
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
    Public WithEvents InsName As System.Windows.Forms.TextBox
    Public WithEvents SQLVer As System.Windows.Forms.CheckBox
    Public WithEvents SchemaCombo As System.Windows.Forms.ComboBox
    Public WithEvents ConnOLE As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents MSSQLDBCombo As System.Windows.Forms.ComboBox
    Public WithEvents PassTbox As System.Windows.Forms.TextBox
    Public WithEvents UserTBox As System.Windows.Forms.TextBox
    Public WithEvents SrvTBox As System.Windows.Forms.TextBox
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSSQLDest))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SQLVer = New System.Windows.Forms.CheckBox()
		Me.SQLExpress = New System.Windows.Forms.CheckBox()
		Me.IDInsertCheckBox = New System.Windows.Forms.CheckBox()
		Me.MSSQLBulkChkBox = New System.Windows.Forms.CheckBox()
		Me.InsName = New System.Windows.Forms.TextBox()
		Me.SchemaCombo = New System.Windows.Forms.ComboBox()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.OLEDBCombo = New System.Windows.Forms.ComboBox()
		Me.ODBCDrv = New System.Windows.Forms.ComboBox()
		Me.ConnODBC = New System.Windows.Forms.RadioButton()
		Me.ConnOLE = New System.Windows.Forms.RadioButton()
		Me.Option2 = New System.Windows.Forms.RadioButton()
		Me.Option1 = New System.Windows.Forms.RadioButton()
		Me.Picture1 = New System.Windows.Forms.Panel()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.MSSQLDBCombo = New System.Windows.Forms.ComboBox()
		Me.PassTbox = New System.Windows.Forms.TextBox()
		Me.UserTBox = New System.Windows.Forms.TextBox()
		Me.SrvTBox = New System.Windows.Forms.TextBox()
		Me._Label1_1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me._Label1_4 = New System.Windows.Forms.Label()
		Me._Label1_3 = New System.Windows.Forms.Label()
		Me._Label1_2 = New System.Windows.Forms.Label()
		Me._Label1_0 = New System.Windows.Forms.Label()
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.ConnButt = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.HLP = New System.Windows.Forms.Button()
		Me.CNCL = New System.Windows.Forms.Button()
		Me.BCK = New System.Windows.Forms.Button()
		Me.NXT = New System.Windows.Forms.Button()
		Me.CEChk = New System.Windows.Forms.CheckBox()
		Me.BROW = New System.Windows.Forms.Button()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.Frame2.SuspendLayout()
		Me.Picture1.SuspendLayout()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'SQLVer
		'
		Me.SQLVer.AutoSize = True
		Me.SQLVer.BackColor = System.Drawing.Color.Transparent
		Me.SQLVer.Checked = True
		Me.SQLVer.CheckState = System.Windows.Forms.CheckState.Checked
		Me.SQLVer.Cursor = System.Windows.Forms.Cursors.Default
		Me.SQLVer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.SQLVer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SQLVer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SQLVer.Location = New System.Drawing.Point(322, 191)
		Me.SQLVer.Name = "SQLVer"
		Me.SQLVer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SQLVer.Size = New System.Drawing.Size(195, 18)
		Me.SQLVer.TabIndex = 29
		Me.SQLVer.Text = "MS SQL Server Ver. 2005 or above"
		Me.ToolTip1.SetToolTip(Me.SQLVer, "Check or Uncheck this depending upon which version of MS SQL Server you are conne" &
        "cting to")
		Me.SQLVer.UseVisualStyleBackColor = False
		'
		'SQLExpress
		'
		Me.SQLExpress.BackColor = System.Drawing.Color.Transparent
		Me.SQLExpress.Cursor = System.Windows.Forms.Cursors.Default
		Me.SQLExpress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SQLExpress.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.SQLExpress.Location = New System.Drawing.Point(121, 103)
		Me.SQLExpress.Name = "SQLExpress"
		Me.SQLExpress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SQLExpress.Size = New System.Drawing.Size(104, 19)
		Me.SQLExpress.TabIndex = 36
		Me.SQLExpress.Text = "Instance Name"
		Me.ToolTip1.SetToolTip(Me.SQLExpress, "Check this if you need to connect to a Named SQL Server Instance. For Example: SQ" &
        "LEXPRESS instance if connecting to SQL Server Express Edition")
		Me.SQLExpress.UseVisualStyleBackColor = False
		'
		'IDInsertCheckBox
		'
		Me.IDInsertCheckBox.AutoSize = True
		Me.IDInsertCheckBox.BackColor = System.Drawing.Color.Transparent
		Me.IDInsertCheckBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDInsertCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.IDInsertCheckBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.IDInsertCheckBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IDInsertCheckBox.Location = New System.Drawing.Point(323, 237)
		Me.IDInsertCheckBox.Name = "IDInsertCheckBox"
		Me.IDInsertCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDInsertCheckBox.Size = New System.Drawing.Size(140, 18)
		Me.IDInsertCheckBox.TabIndex = 40
		Me.IDInsertCheckBox.Text = "Enable IDENTITY INSERT"
		Me.ToolTip1.SetToolTip(Me.IDInsertCheckBox, "Check this to insert values in IDENTITY columns")
		Me.IDInsertCheckBox.UseVisualStyleBackColor = False
		'
		'MSSQLBulkChkBox
		'
		Me.MSSQLBulkChkBox.AutoSize = True
		Me.MSSQLBulkChkBox.BackColor = System.Drawing.Color.Transparent
		Me.MSSQLBulkChkBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.MSSQLBulkChkBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.MSSQLBulkChkBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MSSQLBulkChkBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MSSQLBulkChkBox.Location = New System.Drawing.Point(323, 213)
		Me.MSSQLBulkChkBox.Name = "MSSQLBulkChkBox"
		Me.MSSQLBulkChkBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MSSQLBulkChkBox.Size = New System.Drawing.Size(106, 18)
		Me.MSSQLBulkChkBox.TabIndex = 41
		Me.MSSQLBulkChkBox.Text = "Use Bulk Loading"
		Me.ToolTip1.SetToolTip(Me.MSSQLBulkChkBox, "Check it to load data using MSSQL Bulk Loading")
		Me.MSSQLBulkChkBox.UseVisualStyleBackColor = False
		'
		'InsName
		'
		Me.InsName.AcceptsReturn = True
		Me.InsName.BackColor = System.Drawing.SystemColors.Window
		Me.InsName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.InsName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.InsName.Enabled = False
		Me.InsName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.InsName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.InsName.Location = New System.Drawing.Point(225, 103)
		Me.InsName.MaxLength = 0
		Me.InsName.Name = "InsName"
		Me.InsName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.InsName.Size = New System.Drawing.Size(75, 20)
		Me.InsName.TabIndex = 30
		Me.InsName.Text = "SQLExpress"
		'
		'SchemaCombo
		'
		Me.SchemaCombo.BackColor = System.Drawing.SystemColors.Window
		Me.SchemaCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.SchemaCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.SchemaCombo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SchemaCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SchemaCombo.Location = New System.Drawing.Point(339, 341)
		Me.SchemaCombo.Name = "SchemaCombo"
		Me.SchemaCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SchemaCombo.Size = New System.Drawing.Size(158, 22)
		Me.SchemaCombo.TabIndex = 27
		'
		'Frame2
		'
		Me.Frame2.AutoSize = True
		Me.Frame2.BackColor = System.Drawing.SystemColors.Window
		Me.Frame2.Controls.Add(Me.OLEDBCombo)
		Me.Frame2.Controls.Add(Me.ODBCDrv)
		Me.Frame2.Controls.Add(Me.ConnODBC)
		Me.Frame2.Controls.Add(Me.ConnOLE)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame2.Location = New System.Drawing.Point(123, 255)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(193, 124)
		Me.Frame2.TabIndex = 21
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "( Connect Through )"
		'
		'OLEDBCombo
		'
		Me.OLEDBCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.OLEDBCombo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.OLEDBCombo.FormattingEnabled = True
		Me.OLEDBCombo.Location = New System.Drawing.Point(12, 38)
		Me.OLEDBCombo.Name = "OLEDBCombo"
		Me.OLEDBCombo.Size = New System.Drawing.Size(142, 22)
		Me.OLEDBCombo.TabIndex = 28
		'
		'ODBCDrv
		'
		Me.ODBCDrv.BackColor = System.Drawing.SystemColors.Window
		Me.ODBCDrv.Cursor = System.Windows.Forms.Cursors.Default
		Me.ODBCDrv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ODBCDrv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ODBCDrv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ODBCDrv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ODBCDrv.Location = New System.Drawing.Point(12, 86)
		Me.ODBCDrv.Name = "ODBCDrv"
		Me.ODBCDrv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ODBCDrv.Size = New System.Drawing.Size(142, 22)
		Me.ODBCDrv.TabIndex = 27
		'
		'ConnODBC
		'
		Me.ConnODBC.AutoSize = True
		Me.ConnODBC.BackColor = System.Drawing.Color.Transparent
		Me.ConnODBC.Cursor = System.Windows.Forms.Cursors.Default
		Me.ConnODBC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ConnODBC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ConnODBC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ConnODBC.Location = New System.Drawing.Point(12, 66)
		Me.ConnODBC.Name = "ConnODBC"
		Me.ConnODBC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ConnODBC.Size = New System.Drawing.Size(134, 18)
		Me.ConnODBC.TabIndex = 26
		Me.ConnODBC.Text = "Following ODBC Driver"
		Me.ConnODBC.UseVisualStyleBackColor = False
		'
		'ConnOLE
		'
		Me.ConnOLE.AutoSize = True
		Me.ConnOLE.BackColor = System.Drawing.Color.Transparent
		Me.ConnOLE.Checked = True
		Me.ConnOLE.Cursor = System.Windows.Forms.Cursors.Default
		Me.ConnOLE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ConnOLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ConnOLE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ConnOLE.Location = New System.Drawing.Point(12, 18)
		Me.ConnOLE.Name = "ConnOLE"
		Me.ConnOLE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ConnOLE.Size = New System.Drawing.Size(146, 18)
		Me.ConnOLE.TabIndex = 22
		Me.ConnOLE.TabStop = True
		Me.ConnOLE.Text = "MS SQL OLE DB Provider"
		Me.ConnOLE.UseVisualStyleBackColor = False
		'
		'Option2
		'
		Me.Option2.AutoSize = True
		Me.Option2.BackColor = System.Drawing.Color.Transparent
		Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option2.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.Option2.Location = New System.Drawing.Point(221, 147)
		Me.Option2.Name = "Option2"
		Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option2.Size = New System.Drawing.Size(58, 18)
		Me.Option2.TabIndex = 19
		Me.Option2.TabStop = True
		Me.Option2.Text = "Server"
		Me.Option2.UseVisualStyleBackColor = False
		'
		'Option1
		'
		Me.Option1.AutoSize = True
		Me.Option1.BackColor = System.Drawing.Color.Transparent
		Me.Option1.Checked = True
		Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option1.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.Option1.Location = New System.Drawing.Point(121, 149)
		Me.Option1.Name = "Option1"
		Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option1.Size = New System.Drawing.Size(71, 18)
		Me.Option1.TabIndex = 18
		Me.Option1.TabStop = True
		Me.Option1.Text = "Windows"
		Me.Option1.UseVisualStyleBackColor = False
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
		Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.Picture1.Controls.Add(Me.Label6)
		Me.Picture1.Controls.Add(Me.Label7)
		Me.Picture1.Controls.Add(Me.Label5)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture1.Location = New System.Drawing.Point(5, 9)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(111, 370)
		Me.Picture1.TabIndex = 9
		Me.Picture1.TabStop = True
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(6, 193)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(98, 56)
		Me.Label6.TabIndex = 11
		Me.Label6.Text = "If you want you can choose OLE DB or ODBC Driver fo" &
    "r connection"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(6, 290)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(101, 50)
		Me.Label7.TabIndex = 12
		Me.Label7.Text = "Select Desired Database && Select the Tables and Click N" &
    "ext."
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(6, 11)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(102, 148)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "Enter the Server name of MS SQL Ser" &
    "ver and Select Authentication Method. If you choose Server " &
    "authentication you have to enter Username and Password"
		'
		'MSSQLDBCombo
		'
		Me.MSSQLDBCombo.BackColor = System.Drawing.SystemColors.Window
		Me.MSSQLDBCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.MSSQLDBCombo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MSSQLDBCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MSSQLDBCombo.Location = New System.Drawing.Point(340, 281)
		Me.MSSQLDBCombo.Name = "MSSQLDBCombo"
		Me.MSSQLDBCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MSSQLDBCombo.Size = New System.Drawing.Size(159, 22)
		Me.MSSQLDBCombo.TabIndex = 3
		'
		'PassTbox
		'
		Me.PassTbox.AcceptsReturn = True
		Me.PassTbox.BackColor = System.Drawing.Color.White
		Me.PassTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PassTbox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PassTbox.Enabled = False
		Me.PassTbox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PassTbox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PassTbox.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.PassTbox.Location = New System.Drawing.Point(320, 123)
		Me.PassTbox.MaxLength = 0
		Me.PassTbox.Name = "PassTbox"
		Me.PassTbox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.PassTbox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PassTbox.Size = New System.Drawing.Size(153, 20)
		Me.PassTbox.TabIndex = 2
		'
		'UserTBox
		'
		Me.UserTBox.AcceptsReturn = True
		Me.UserTBox.BackColor = System.Drawing.Color.White
		Me.UserTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.UserTBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.UserTBox.Enabled = False
		Me.UserTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UserTBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UserTBox.Location = New System.Drawing.Point(320, 74)
		Me.UserTBox.MaxLength = 0
		Me.UserTBox.Name = "UserTBox"
		Me.UserTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UserTBox.Size = New System.Drawing.Size(153, 20)
		Me.UserTBox.TabIndex = 1
		Me.UserTBox.Text = "administrator"
		'
		'SrvTBox
		'
		Me.SrvTBox.AcceptsReturn = True
		Me.SrvTBox.BackColor = System.Drawing.Color.White
		Me.SrvTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SrvTBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SrvTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SrvTBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SrvTBox.Location = New System.Drawing.Point(121, 73)
		Me.SrvTBox.MaxLength = 0
		Me.SrvTBox.Name = "SrvTBox"
		Me.SrvTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SrvTBox.Size = New System.Drawing.Size(155, 20)
		Me.SrvTBox.TabIndex = 0
		Me.SrvTBox.Text = "(local)"
		'
		'_Label1_1
		'
		Me._Label1_1.AutoSize = True
		Me._Label1_1.BackColor = System.Drawing.Color.White
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(338, 325)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(79, 14)
		Me._Label1_1.TabIndex = 28
		Me._Label1_1.Text = "Select Schema"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.Label3.Location = New System.Drawing.Point(121, 129)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(76, 14)
		Me.Label3.TabIndex = 20
		Me.Label3.Text = "Authentication"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(120, 217)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(0, 14)
		Me.Label2.TabIndex = 8
		'
		'_Label1_4
		'
		Me._Label1_4.AutoSize = True
		Me._Label1_4.BackColor = System.Drawing.Color.White
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
		Me._Label1_4.Location = New System.Drawing.Point(339, 264)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.Size = New System.Drawing.Size(123, 14)
		Me._Label1_4.TabIndex = 7
		Me._Label1_4.Text = "Select Target  Database"
		'
		'_Label1_3
		'
		Me._Label1_3.AutoSize = True
		Me._Label1_3.BackColor = System.Drawing.Color.Transparent
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_3.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
		Me._Label1_3.Location = New System.Drawing.Point(320, 105)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(57, 14)
		Me._Label1_3.TabIndex = 6
		Me._Label1_3.Text = "Password"
		'
		'_Label1_2
		'
		Me._Label1_2.AutoSize = True
		Me._Label1_2.BackColor = System.Drawing.Color.Transparent
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(320, 54)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(56, 14)
		Me._Label1_2.TabIndex = 5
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
		Me._Label1_0.Location = New System.Drawing.Point(121, 55)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(40, 14)
		Me._Label1_0.TabIndex = 4
		Me._Label1_0.Text = "Server"
		'
		'ConnButt
		'
		Me.ConnButt.BackColor = System.Drawing.Color.DarkSlateGray
		Me.ConnButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ConnButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ConnButt.ForeColor = System.Drawing.Color.White
		Me.ConnButt.Location = New System.Drawing.Point(121, 172)
		Me.ConnButt.Name = "ConnButt"
		Me.ConnButt.Size = New System.Drawing.Size(108, 35)
		Me.ConnButt.TabIndex = 34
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
		Me.GroupBox1.Location = New System.Drawing.Point(0, 377)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(566, 66)
		Me.GroupBox1.TabIndex = 35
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
		Me.BCK.Location = New System.Drawing.Point(356, 14)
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
		Me.NXT.Location = New System.Drawing.Point(459, 14)
		Me.NXT.Name = "NXT"
		Me.NXT.Size = New System.Drawing.Size(92, 40)
		Me.NXT.TabIndex = 17
		Me.NXT.Text = "Next"
		Me.NXT.UseVisualStyleBackColor = False
		'
		'CEChk
		'
		Me.CEChk.AutoSize = True
		Me.CEChk.BackColor = System.Drawing.Color.Transparent
		Me.CEChk.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.CEChk.Location = New System.Drawing.Point(441, 34)
		Me.CEChk.Name = "CEChk"
		Me.CEChk.Size = New System.Drawing.Size(102, 18)
		Me.CEChk.TabIndex = 37
		Me.CEChk.Text = "Compact Edition"
		Me.CEChk.UseVisualStyleBackColor = False
		Me.CEChk.Visible = False
		'
		'BROW
		'
		Me.BROW.BackgroundImage = My.Resources.Resources.folder_open
		Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BROW.ForeColor = System.Drawing.Color.Black
		Me.BROW.Location = New System.Drawing.Point(277, 70)
		Me.BROW.Name = "BROW"
		Me.BROW.Size = New System.Drawing.Size(24, 25)
		Me.BROW.TabIndex = 39
		Me.BROW.Text = "..."
		Me.BROW.UseVisualStyleBackColor = True
		Me.BROW.Visible = False
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.SlateGray
		Me.Label4.Location = New System.Drawing.Point(122, 9)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(258, 24)
		Me.Label4.TabIndex = 42
		Me.Label4.Text = "MS SQL Server Destination"
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.Color.Transparent
		Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
		Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.Button2.FlatAppearance.BorderSize = 0
		Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button2.Location = New System.Drawing.Point(519, 4)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(16, 16)
		Me.Button2.TabIndex = 44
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
		Me.Button1.Location = New System.Drawing.Point(543, 4)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(16, 16)
		Me.Button1.TabIndex = 43
		Me.Button1.UseVisualStyleBackColor = False
		'
		'MSSQLDest
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.BackColor = System.Drawing.Color.White
		Me.BackgroundImage = My.Resources.Resources.light_blue_background
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(566, 443)
		Me.ControlBox = False
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.MSSQLBulkChkBox)
		Me.Controls.Add(Me.IDInsertCheckBox)
		Me.Controls.Add(Me.BROW)
		Me.Controls.Add(Me.CEChk)
		Me.Controls.Add(Me.SQLExpress)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.ConnButt)
		Me.Controls.Add(Me.InsName)
		Me.Controls.Add(Me.SQLVer)
		Me.Controls.Add(Me.SchemaCombo)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Option2)
		Me.Controls.Add(Me.Option1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.MSSQLDBCombo)
		Me.Controls.Add(Me.PassTbox)
		Me.Controls.Add(Me.UserTBox)
		Me.Controls.Add(Me.SrvTBox)
		Me.Controls.Add(Me._Label1_1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me._Label1_4)
		Me.Controls.Add(Me._Label1_3)
		Me.Controls.Add(Me._Label1_2)
		Me.Controls.Add(Me._Label1_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "MSSQLDest"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Picture1.ResumeLayout(False)
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents ConnButt As System.Windows.Forms.Button
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HLP As System.Windows.Forms.Button
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents BCK As System.Windows.Forms.Button
    Friend WithEvents NXT As System.Windows.Forms.Button
    Public WithEvents SQLExpress As System.Windows.Forms.CheckBox
    Public WithEvents ODBCDrv As System.Windows.Forms.ComboBox
    Public WithEvents ConnODBC As System.Windows.Forms.RadioButton
    Friend WithEvents CEChk As System.Windows.Forms.CheckBox
    Friend WithEvents BROW As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OLEDBCombo As System.Windows.Forms.ComboBox
    Public WithEvents IDInsertCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents MSSQLBulkChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
#End Region
End Class
