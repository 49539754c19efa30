<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PostGSrc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PostGSrc))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HLP = New System.Windows.Forms.Button()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.BCK = New System.Windows.Forms.Button()
        Me.NXT = New System.Windows.Forms.Button()
        Me.ConnButt = New System.Windows.Forms.Button()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PostGSrcTables = New System.Windows.Forms.ListBox()
        Me.PostGDBCombo = New System.Windows.Forms.ComboBox()
        Me.PassTbox = New System.Windows.Forms.TextBox()
        Me.UserTBox = New System.Windows.Forms.TextBox()
        Me.PortTBox = New System.Windows.Forms.TextBox()
        Me.SrvTBox = New System.Windows.Forms.TextBox()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShowViewsChkBox = New System.Windows.Forms.CheckBox()
        Me.ShowTablesChkBox = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SSLCombo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(499, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 66
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(523, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 65
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateGray
        Me.Label9.Location = New System.Drawing.Point(127, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(187, 24)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "PostgreSQL Source"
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 358)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(547, 62)
        Me.GroupBox1.TabIndex = 63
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
        'ConnButt
        '
        Me.ConnButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ConnButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConnButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ConnButt.ForeColor = System.Drawing.Color.White
        Me.ConnButt.Location = New System.Drawing.Point(130, 140)
        Me.ConnButt.Name = "ConnButt"
        Me.ConnButt.Size = New System.Drawing.Size(87, 26)
        Me.ConnButt.TabIndex = 62
        Me.ConnButt.Text = "Connect"
        Me.ConnButt.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(4, 11)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(111, 358)
        Me.Picture1.TabIndex = 61
        Me.Picture1.TabStop = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 290)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(101, 56)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Select Desired Database && Select the Tables and Click Next."
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(98, 137)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Enter Username and Password to Connect to the PostgreSQL Server. After Entering t" & _
    "he Required information Please Click Connect Button"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(98, 88)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Enter the Server address of PostgreSQL Server. Enter the Port Number if it is dif" & _
    "ferent"
        '
        'PostGSrcTables
        '
        Me.PostGSrcTables.BackColor = System.Drawing.Color.White
        Me.PostGSrcTables.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PostGSrcTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.PostGSrcTables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostGSrcTables.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PostGSrcTables.HorizontalScrollbar = True
        Me.PostGSrcTables.ItemHeight = 14
        Me.PostGSrcTables.Location = New System.Drawing.Point(334, 161)
        Me.PostGSrcTables.Name = "PostGSrcTables"
        Me.PostGSrcTables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PostGSrcTables.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.PostGSrcTables.Size = New System.Drawing.Size(203, 198)
        Me.PostGSrcTables.Sorted = True
        Me.PostGSrcTables.TabIndex = 59
        '
        'PostGDBCombo
        '
        Me.PostGDBCombo.BackColor = System.Drawing.SystemColors.Window
        Me.PostGDBCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PostGDBCombo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PostGDBCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PostGDBCombo.Location = New System.Drawing.Point(131, 211)
        Me.PostGDBCombo.Name = "PostGDBCombo"
        Me.PostGDBCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PostGDBCombo.Size = New System.Drawing.Size(159, 22)
        Me.PostGDBCombo.TabIndex = 53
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
        Me.PassTbox.Location = New System.Drawing.Point(293, 106)
        Me.PassTbox.MaxLength = 0
        Me.PassTbox.Name = "PassTbox"
        Me.PassTbox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PassTbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PassTbox.Size = New System.Drawing.Size(134, 20)
        Me.PassTbox.TabIndex = 52
        '
        'UserTBox
        '
        Me.UserTBox.AcceptsReturn = True
        Me.UserTBox.BackColor = System.Drawing.Color.White
        Me.UserTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UserTBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UserTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserTBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UserTBox.Location = New System.Drawing.Point(131, 106)
        Me.UserTBox.MaxLength = 0
        Me.UserTBox.Name = "UserTBox"
        Me.UserTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserTBox.Size = New System.Drawing.Size(153, 20)
        Me.UserTBox.TabIndex = 51
        Me.UserTBox.Text = "postgres"
        '
        'PortTBox
        '
        Me.PortTBox.AcceptsReturn = True
        Me.PortTBox.BackColor = System.Drawing.Color.White
        Me.PortTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PortTBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PortTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortTBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PortTBox.Location = New System.Drawing.Point(293, 61)
        Me.PortTBox.MaxLength = 0
        Me.PortTBox.Name = "PortTBox"
        Me.PortTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PortTBox.Size = New System.Drawing.Size(64, 20)
        Me.PortTBox.TabIndex = 50
        Me.PortTBox.Text = "5432"
        '
        'SrvTBox
        '
        Me.SrvTBox.AcceptsReturn = True
        Me.SrvTBox.BackColor = System.Drawing.Color.White
        Me.SrvTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SrvTBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SrvTBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrvTBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SrvTBox.Location = New System.Drawing.Point(132, 61)
        Me.SrvTBox.MaxLength = 0
        Me.SrvTBox.Name = "SrvTBox"
        Me.SrvTBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SrvTBox.Size = New System.Drawing.Size(155, 20)
        Me.SrvTBox.TabIndex = 49
        Me.SrvTBox.Text = "localhost"
        '
        '_Label1_5
        '
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.Color.Transparent
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_5.Location = New System.Drawing.Point(331, 148)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(112, 14)
        Me._Label1_5.TabIndex = 60
        Me._Label1_5.Text = "Select Tables / Views"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.Color.Transparent
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_4.Location = New System.Drawing.Point(131, 195)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(86, 14)
        Me._Label1_4.TabIndex = 58
        Me._Label1_4.Text = "Select Database"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me._Label1_3.Location = New System.Drawing.Point(291, 89)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(57, 14)
        Me._Label1_3.TabIndex = 57
        Me._Label1_3.Text = "Password"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me._Label1_2.Location = New System.Drawing.Point(128, 89)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(56, 14)
        Me._Label1_2.TabIndex = 56
        Me._Label1_2.Text = "Username"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me._Label1_1.Location = New System.Drawing.Point(293, 45)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(26, 14)
        Me._Label1_1.TabIndex = 55
        Me._Label1_1.Text = "Port"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.Color.DarkSlateGray
        Me._Label1_0.Location = New System.Drawing.Point(132, 43)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(40, 14)
        Me._Label1_0.TabIndex = 54
        Me._Label1_0.Text = "Server"
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.BackColor = System.Drawing.Color.Transparent
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Option2.Location = New System.Drawing.Point(457, 65)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(58, 18)
        Me.Option2.TabIndex = 68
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
        Me.Option1.Location = New System.Drawing.Point(377, 65)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(71, 18)
        Me.Option1.TabIndex = 67
        Me.Option1.TabStop = True
        Me.Option1.Text = "Windows"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(376, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 14)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Authentication"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(132, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(0, 14)
        Me.Label2.TabIndex = 70
        '
        'ShowViewsChkBox
        '
        Me.ShowViewsChkBox.AutoSize = True
        Me.ShowViewsChkBox.BackColor = System.Drawing.Color.Transparent
        Me.ShowViewsChkBox.Location = New System.Drawing.Point(431, 131)
        Me.ShowViewsChkBox.Name = "ShowViewsChkBox"
        Me.ShowViewsChkBox.Size = New System.Drawing.Size(84, 17)
        Me.ShowViewsChkBox.TabIndex = 72
        Me.ShowViewsChkBox.Text = "Show Views"
        Me.ShowViewsChkBox.UseVisualStyleBackColor = False
        '
        'ShowTablesChkBox
        '
        Me.ShowTablesChkBox.AutoSize = True
        Me.ShowTablesChkBox.BackColor = System.Drawing.Color.Transparent
        Me.ShowTablesChkBox.Checked = True
        Me.ShowTablesChkBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowTablesChkBox.Location = New System.Drawing.Point(335, 131)
        Me.ShowTablesChkBox.Name = "ShowTablesChkBox"
        Me.ShowTablesChkBox.Size = New System.Drawing.Size(88, 17)
        Me.ShowTablesChkBox.TabIndex = 71
        Me.ShowTablesChkBox.Text = "Show Tables"
        Me.ShowTablesChkBox.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.SSLCombo)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(130, 246)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(179, 111)
        Me.Panel1.TabIndex = 73
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Encryption (SSL)"
        '
        'SSLCombo
        '
        Me.SSLCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SSLCombo.FormattingEnabled = True
        Me.SSLCombo.Items.AddRange(New Object() {"<None>", "Disable", "Require", "Prefer"})
        Me.SSLCombo.Location = New System.Drawing.Point(6, 43)
        Me.SSLCombo.Name = "SSLCombo"
        Me.SSLCombo.Size = New System.Drawing.Size(88, 21)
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(547, 14)
        Me.Panel2.TabIndex = 74
        '
        'PostGSrc
        '
        Me.AcceptButton = Me.ConnButt
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.ClientSize = New System.Drawing.Size(547, 420)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ShowViewsChkBox)
        Me.Controls.Add(Me.ShowTablesChkBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ConnButt)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PostGSrcTables)
        Me.Controls.Add(Me.PostGDBCombo)
        Me.Controls.Add(Me.PassTbox)
        Me.Controls.Add(Me.UserTBox)
        Me.Controls.Add(Me.PortTBox)
        Me.Controls.Add(Me.SrvTBox)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PostGSrc"
        Me.Text = "PostGSrc"
        Me.GroupBox1.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label9 As Label
    Public WithEvents GroupBox1 As GroupBox
    Friend WithEvents HLP As Button
    Friend WithEvents CNCL As Button
    Friend WithEvents BCK As Button
    Friend WithEvents NXT As Button
    Friend WithEvents ConnButt As Button
    Public WithEvents Picture1 As Panel
    Public WithEvents Label7 As Label
    Public WithEvents Label6 As Label
    Public WithEvents Label5 As Label
    Public WithEvents PostGSrcTables As ListBox
    Public WithEvents PostGDBCombo As ComboBox
    Public WithEvents PassTbox As TextBox
    Public WithEvents UserTBox As TextBox
    Public WithEvents PortTBox As TextBox
    Public WithEvents SrvTBox As TextBox
    Public WithEvents _Label1_5 As Label
    Public WithEvents _Label1_4 As Label
    Public WithEvents _Label1_3 As Label
    Public WithEvents _Label1_2 As Label
    Public WithEvents _Label1_1 As Label
    Public WithEvents _Label1_0 As Label
    Public WithEvents Option2 As RadioButton
    Public WithEvents Option1 As RadioButton
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Friend WithEvents ShowViewsChkBox As CheckBox
    Friend WithEvents ShowTablesChkBox As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents SSLCombo As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel2 As Panel
End Class
