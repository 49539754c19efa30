<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MSSQLSrc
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
    Public WithEvents SQLExpress As System.Windows.Forms.CheckBox
    Public WithEvents ShowTables As System.Windows.Forms.CheckBox
    Public WithEvents ShowViews As System.Windows.Forms.CheckBox
    Public WithEvents ODBCDrv As System.Windows.Forms.ComboBox
    Public WithEvents ConnODBC As System.Windows.Forms.RadioButton
    Public WithEvents ConnOLE As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents MSSQLSrcTables As System.Windows.Forms.ListBox
    Public WithEvents MSSQLDBCombo As System.Windows.Forms.ComboBox
	Public WithEvents PassTbox As System.Windows.Forms.TextBox
	Public WithEvents UserTBox As System.Windows.Forms.TextBox
	Public WithEvents SrvTBox As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSSQLSrc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SQLVer = New System.Windows.Forms.CheckBox()
        Me.SQLExpress = New System.Windows.Forms.CheckBox()
        Me.InsName = New System.Windows.Forms.TextBox()
        Me.ShowTables = New System.Windows.Forms.CheckBox()
        Me.ShowViews = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.OLEDBCombo = New System.Windows.Forms.ComboBox()
        Me.ODBCDrv = New System.Windows.Forms.ComboBox()
        Me.ConnODBC = New System.Windows.Forms.RadioButton()
        Me.ConnOLE = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.MSSQLSrcTables = New System.Windows.Forms.ListBox()
        Me.MSSQLDBCombo = New System.Windows.Forms.ComboBox()
        Me.PassTbox = New System.Windows.Forms.TextBox()
        Me.UserTBox = New System.Windows.Forms.TextBox()
        Me.SrvTBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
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
        Me.BrowInstances = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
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
        Me.SQLVer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SQLVer.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.SQLVer.Location = New System.Drawing.Point(335, 144)
        Me.SQLVer.Name = "SQLVer"
        Me.SQLVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SQLVer.Size = New System.Drawing.Size(120, 18)
        Me.SQLVer.TabIndex = 30
        Me.SQLVer.Text = "Ver. 2005 or above"
        Me.ToolTip1.SetToolTip(Me.SQLVer, "Choose the Version of MS SQL Server you are connecting to")
        Me.SQLVer.UseVisualStyleBackColor = False
        '
        'SQLExpress
        '
        Me.SQLExpress.BackColor = System.Drawing.Color.Transparent
        Me.SQLExpress.Cursor = System.Windows.Forms.Cursors.Default
        Me.SQLExpress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SQLExpress.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.SQLExpress.Location = New System.Drawing.Point(16, 102)
        Me.SQLExpress.Name = "SQLExpress"
        Me.SQLExpress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SQLExpress.Size = New System.Drawing.Size(104, 19)
        Me.SQLExpress.TabIndex = 29
        Me.SQLExpress.Text = "Instance Name"
        Me.ToolTip1.SetToolTip(Me.SQLExpress, "Check this if you need to connect to a Named SQL Server Instance. For Example: SQ" &
        "LEXPRESS instance if connecting to SQL Server Express Edition")
        Me.SQLExpress.UseVisualStyleBackColor = False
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
        Me.InsName.Location = New System.Drawing.Point(126, 103)
        Me.InsName.MaxLength = 0
        Me.InsName.Name = "InsName"
        Me.InsName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsName.Size = New System.Drawing.Size(75, 20)
        Me.InsName.TabIndex = 31
        Me.InsName.Text = "SQLExpress"
        '
        'ShowTables
        '
        Me.ShowTables.AutoSize = True
        Me.ShowTables.BackColor = System.Drawing.Color.Transparent
        Me.ShowTables.Checked = True
        Me.ShowTables.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShowTables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShowTables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowTables.ForeColor = System.Drawing.Color.Black
        Me.ShowTables.Location = New System.Drawing.Point(336, 174)
        Me.ShowTables.Name = "ShowTables"
        Me.ShowTables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowTables.Size = New System.Drawing.Size(87, 18)
        Me.ShowTables.TabIndex = 28
        Me.ShowTables.Text = "Show Tables"
        Me.ShowTables.UseVisualStyleBackColor = False
        '
        'ShowViews
        '
        Me.ShowViews.AutoSize = True
        Me.ShowViews.BackColor = System.Drawing.Color.Transparent
        Me.ShowViews.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShowViews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShowViews.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowViews.ForeColor = System.Drawing.Color.Black
        Me.ShowViews.Location = New System.Drawing.Point(435, 172)
        Me.ShowViews.Name = "ShowViews"
        Me.ShowViews.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowViews.Size = New System.Drawing.Size(87, 18)
        Me.ShowViews.TabIndex = 27
        Me.ShowViews.Text = "Show Views"
        Me.ShowViews.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Window
        Me.Frame2.Controls.Add(Me.OLEDBCombo)
        Me.Frame2.Controls.Add(Me.ODBCDrv)
        Me.Frame2.Controls.Add(Me.ConnODBC)
        Me.Frame2.Controls.Add(Me.ConnOLE)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(5, 297)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(323, 95)
        Me.Frame2.TabIndex = 22
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "( Connect Through )"
        '
        'OLEDBCombo
        '
        Me.OLEDBCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OLEDBCombo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OLEDBCombo.FormattingEnabled = True
        Me.OLEDBCombo.Location = New System.Drawing.Point(164, 25)
        Me.OLEDBCombo.Name = "OLEDBCombo"
        Me.OLEDBCombo.Size = New System.Drawing.Size(119, 22)
        Me.OLEDBCombo.TabIndex = 26
        '
        'ODBCDrv
        '
        Me.ODBCDrv.BackColor = System.Drawing.SystemColors.Window
        Me.ODBCDrv.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODBCDrv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ODBCDrv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ODBCDrv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ODBCDrv.Location = New System.Drawing.Point(9, 70)
        Me.ODBCDrv.Name = "ODBCDrv"
        Me.ODBCDrv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODBCDrv.Size = New System.Drawing.Size(142, 22)
        Me.ODBCDrv.TabIndex = 25
        '
        'ConnODBC
        '
        Me.ConnODBC.AutoSize = True
        Me.ConnODBC.BackColor = System.Drawing.SystemColors.Window
        Me.ConnODBC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ConnODBC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnODBC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ConnODBC.Location = New System.Drawing.Point(9, 50)
        Me.ConnODBC.Name = "ConnODBC"
        Me.ConnODBC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConnODBC.Size = New System.Drawing.Size(135, 18)
        Me.ConnODBC.TabIndex = 24
        Me.ConnODBC.Text = "Following ODBC Driver"
        Me.ConnODBC.UseVisualStyleBackColor = False
        '
        'ConnOLE
        '
        Me.ConnOLE.AutoSize = True
        Me.ConnOLE.BackColor = System.Drawing.SystemColors.Window
        Me.ConnOLE.Checked = True
        Me.ConnOLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.ConnOLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnOLE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ConnOLE.Location = New System.Drawing.Point(11, 26)
        Me.ConnOLE.Name = "ConnOLE"
        Me.ConnOLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ConnOLE.Size = New System.Drawing.Size(147, 18)
        Me.ConnOLE.TabIndex = 23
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
        Me.Option2.Location = New System.Drawing.Point(118, 157)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(58, 18)
        Me.Option2.TabIndex = 20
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
        Me.Option1.Location = New System.Drawing.Point(19, 159)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(71, 18)
        Me.Option1.TabIndex = 19
        Me.Option1.TabStop = True
        Me.Option1.Text = "Windows"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'MSSQLSrcTables
        '
        Me.MSSQLSrcTables.BackColor = System.Drawing.Color.White
        Me.MSSQLSrcTables.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MSSQLSrcTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.MSSQLSrcTables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MSSQLSrcTables.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MSSQLSrcTables.HorizontalScrollbar = True
        Me.MSSQLSrcTables.ItemHeight = 14
        Me.MSSQLSrcTables.Location = New System.Drawing.Point(334, 207)
        Me.MSSQLSrcTables.Name = "MSSQLSrcTables"
        Me.MSSQLSrcTables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MSSQLSrcTables.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.MSSQLSrcTables.Size = New System.Drawing.Size(203, 184)
        Me.MSSQLSrcTables.Sorted = True
        Me.MSSQLSrcTables.TabIndex = 8
        '
        'MSSQLDBCombo
        '
        Me.MSSQLDBCombo.BackColor = System.Drawing.SystemColors.Window
        Me.MSSQLDBCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.MSSQLDBCombo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MSSQLDBCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MSSQLDBCombo.Location = New System.Drawing.Point(14, 266)
        Me.MSSQLDBCombo.Name = "MSSQLDBCombo"
        Me.MSSQLDBCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MSSQLDBCombo.Size = New System.Drawing.Size(217, 22)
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
        Me.PassTbox.Location = New System.Drawing.Point(334, 120)
        Me.PassTbox.MaxLength = 0
        Me.PassTbox.Name = "PassTbox"
        Me.PassTbox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PassTbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PassTbox.Size = New System.Drawing.Size(127, 20)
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
        Me.UserTBox.Location = New System.Drawing.Point(334, 71)
        Me.UserTBox.MaxLength = 0
        Me.UserTBox.Name = "UserTBox"
        Me.UserTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserTBox.Size = New System.Drawing.Size(126, 20)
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
        Me.SrvTBox.Location = New System.Drawing.Point(16, 77)
        Me.SrvTBox.MaxLength = 0
        Me.SrvTBox.Name = "SrvTBox"
        Me.SrvTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SrvTBox.Size = New System.Drawing.Size(174, 20)
        Me.SrvTBox.TabIndex = 0
        Me.SrvTBox.Text = "(local)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(18, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 14)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Authentication"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(126, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(0, 14)
        Me.Label2.TabIndex = 10
        '
        '_Label1_5
        '
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.Color.Transparent
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.Color.Black
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(333, 192)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(141, 14)
        Me._Label1_5.TabIndex = 9
        Me._Label1_5.Text = "Select Tables and/or Views"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(13, 248)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(86, 14)
        Me._Label1_4.TabIndex = 7
        Me._Label1_4.Text = "Select Database"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(334, 102)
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
        Me._Label1_2.Location = New System.Drawing.Point(334, 51)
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
        Me._Label1_0.Location = New System.Drawing.Point(13, 58)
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
        Me.ConnButt.Location = New System.Drawing.Point(12, 182)
        Me.ConnButt.Name = "ConnButt"
        Me.ConnButt.Size = New System.Drawing.Size(108, 35)
        Me.ConnButt.TabIndex = 35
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 393)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(547, 62)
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
        Me.BCK.Location = New System.Drawing.Point(336, 14)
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
        Me.NXT.Location = New System.Drawing.Point(445, 14)
        Me.NXT.Name = "NXT"
        Me.NXT.Size = New System.Drawing.Size(92, 40)
        Me.NXT.TabIndex = 17
        Me.NXT.Text = "Next"
        Me.NXT.UseVisualStyleBackColor = False
        '
        'BrowInstances
        '
        Me.BrowInstances.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BrowInstances.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BrowInstances.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BrowInstances.ForeColor = System.Drawing.Color.White
        Me.BrowInstances.Location = New System.Drawing.Point(196, 77)
        Me.BrowInstances.Name = "BrowInstances"
        Me.BrowInstances.Size = New System.Drawing.Size(57, 25)
        Me.BrowInstances.TabIndex = 37
        Me.BrowInstances.Text = "Browse"
        Me.BrowInstances.UseVisualStyleBackColor = False
        Me.BrowInstances.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateGray
        Me.Label4.Location = New System.Drawing.Point(11, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(253, 26)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "MS SQL Server Source"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(504, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 48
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
        Me.Button3.Location = New System.Drawing.Point(528, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 47
        Me.Button3.UseVisualStyleBackColor = False
        '
        'MSSQLSrc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(547, 455)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BrowInstances)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ConnButt)
        Me.Controls.Add(Me.InsName)
        Me.Controls.Add(Me.SQLVer)
        Me.Controls.Add(Me.SQLExpress)
        Me.Controls.Add(Me.ShowTables)
        Me.Controls.Add(Me.ShowViews)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.MSSQLSrcTables)
        Me.Controls.Add(Me.MSSQLDBCombo)
        Me.Controls.Add(Me.PassTbox)
        Me.Controls.Add(Me.UserTBox)
        Me.Controls.Add(Me.SrvTBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me._Label1_5)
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
        Me.Name = "MSSQLSrc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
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
    Friend WithEvents BrowInstances As System.Windows.Forms.Button
    Friend WithEvents OLEDBCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
#End Region
End Class
