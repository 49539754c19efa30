<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents VFPODBCDrvList As System.Windows.Forms.ComboBox
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents VFPDSNList As System.Windows.Forms.ComboBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public cdOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents VFPFilename As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents FoxDir As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents FoxIndFilesOpt As System.Windows.Forms.RadioButton
	Public WithEvents VFPFileOpt As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer
    'Do not modify it using the code editor
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.VFPODBCDrvList = New System.Windows.Forms.ComboBox()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.VFPDSNList = New System.Windows.Forms.ComboBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.brow2 = New System.Windows.Forms.Button()
        Me.VFPFilename = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.brow1 = New System.Windows.Forms.Button()
        Me.FoxDir = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FoxIndFilesOpt = New System.Windows.Forms.RadioButton()
        Me.VFPFileOpt = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HLPButt = New System.Windows.Forms.Button()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.BCKButt = New System.Windows.Forms.Button()
        Me.NXTButt = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Frame4.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.AutoSize = True
        Me.Frame4.BackColor = System.Drawing.SystemColors.Window
        Me.Frame4.Controls.Add(Me.VFPODBCDrvList)
        Me.Frame4.Controls.Add(Me.Option1)
        Me.Frame4.Controls.Add(Me.Option2)
        Me.Frame4.Controls.Add(Me.Option3)
        Me.Frame4.Controls.Add(Me.VFPDSNList)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame4.Location = New System.Drawing.Point(116, 262)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(414, 121)
        Me.Frame4.TabIndex = 20
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "( Connect Through )"
        '
        'VFPODBCDrvList
        '
        Me.VFPODBCDrvList.BackColor = System.Drawing.SystemColors.Window
        Me.VFPODBCDrvList.Cursor = System.Windows.Forms.Cursors.Default
        Me.VFPODBCDrvList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VFPODBCDrvList.Enabled = False
        Me.VFPODBCDrvList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VFPODBCDrvList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.VFPODBCDrvList.Location = New System.Drawing.Point(206, 83)
        Me.VFPODBCDrvList.Name = "VFPODBCDrvList"
        Me.VFPODBCDrvList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VFPODBCDrvList.Size = New System.Drawing.Size(177, 22)
        Me.VFPODBCDrvList.TabIndex = 25
        Me.VFPODBCDrvList.Visible = False
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.BackColor = System.Drawing.SystemColors.Window
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Enabled = False
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.Location = New System.Drawing.Point(206, 62)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(135, 18)
        Me.Option1.TabIndex = 24
        Me.Option1.Text = "Following ODBC Driver"
        Me.Option1.UseVisualStyleBackColor = False
        Me.Option1.Visible = False
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.BackColor = System.Drawing.SystemColors.Window
        Me.Option2.Checked = True
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option2.Location = New System.Drawing.Point(15, 37)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(179, 18)
        Me.Option2.TabIndex = 23
        Me.Option2.TabStop = True
        Me.Option2.Text = "Microsoft  VFP OLE DB Provider"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.BackColor = System.Drawing.SystemColors.Window
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option3.Location = New System.Drawing.Point(205, 16)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(95, 18)
        Me.Option3.TabIndex = 22
        Me.Option3.Text = "Following DSN"
        Me.Option3.UseVisualStyleBackColor = False
        '
        'VFPDSNList
        '
        Me.VFPDSNList.BackColor = System.Drawing.SystemColors.Window
        Me.VFPDSNList.Cursor = System.Windows.Forms.Cursors.Default
        Me.VFPDSNList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VFPDSNList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VFPDSNList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.VFPDSNList.Location = New System.Drawing.Point(206, 37)
        Me.VFPDSNList.Name = "VFPDSNList"
        Me.VFPDSNList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VFPDSNList.Size = New System.Drawing.Size(177, 22)
        Me.VFPDSNList.TabIndex = 21
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me._Label4_0)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(4, 3)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(108, 378)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(7, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(102, 63)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "If you want to copy tables to a VFP Database(DBC), then select the Foxpro DBC fi" &
    "lename"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(7, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(97, 65)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "If you want Individual files then select the Directory where the DBF's should be " &
    "created"
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_0.ForeColor = System.Drawing.Color.White
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(5, 20)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(102, 36)
        Me._Label4_0.TabIndex = 10
        Me._Label4_0.Text = "Please Select the Foxpro Destination."
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.White
        Me.Frame3.Controls.Add(Me.brow2)
        Me.Frame3.Controls.Add(Me.VFPFilename)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Enabled = False
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame3.Location = New System.Drawing.Point(116, 177)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(414, 63)
        Me.Frame3.TabIndex = 7
        Me.Frame3.TabStop = False
        '
        'brow2
        '
        Me.brow2.BackgroundImage = My.Resources.Resources.folder_open
        Me.brow2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.brow2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brow2.ForeColor = System.Drawing.Color.Black
        Me.brow2.Location = New System.Drawing.Point(368, 27)
        Me.brow2.Name = "brow2"
        Me.brow2.Size = New System.Drawing.Size(24, 25)
        Me.brow2.TabIndex = 32
        Me.brow2.Text = "..."
        Me.brow2.UseVisualStyleBackColor = True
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
        Me.VFPFilename.Location = New System.Drawing.Point(12, 29)
        Me.VFPFilename.MaxLength = 0
        Me.VFPFilename.Name = "VFPFilename"
        Me.VFPFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VFPFilename.Size = New System.Drawing.Size(356, 20)
        Me.VFPFilename.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(12, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(349, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Enter the name of VFP Database file (*.dbc). OR Click button to browse"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.White
        Me.Frame2.Controls.Add(Me.brow1)
        Me.Frame2.Controls.Add(Me.FoxDir)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(117, 92)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(417, 61)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        '
        'brow1
        '
        Me.brow1.BackgroundImage = My.Resources.Resources.folder_open
        Me.brow1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.brow1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brow1.ForeColor = System.Drawing.Color.Black
        Me.brow1.Location = New System.Drawing.Point(367, 27)
        Me.brow1.Name = "brow1"
        Me.brow1.Size = New System.Drawing.Size(24, 25)
        Me.brow1.TabIndex = 32
        Me.brow1.Text = "..."
        Me.brow1.UseVisualStyleBackColor = True
        '
        'FoxDir
        '
        Me.FoxDir.AcceptsReturn = True
        Me.FoxDir.BackColor = System.Drawing.Color.White
        Me.FoxDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FoxDir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FoxDir.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoxDir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FoxDir.Location = New System.Drawing.Point(14, 29)
        Me.FoxDir.MaxLength = 0
        Me.FoxDir.Name = "FoxDir"
        Me.FoxDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FoxDir.Size = New System.Drawing.Size(350, 20)
        Me.FoxDir.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(14, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(273, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Enter the Directory where you want to create DBF files"
        '
        'FoxIndFilesOpt
        '
        Me.FoxIndFilesOpt.AutoSize = True
        Me.FoxIndFilesOpt.BackColor = System.Drawing.Color.Transparent
        Me.FoxIndFilesOpt.Checked = True
        Me.FoxIndFilesOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.FoxIndFilesOpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FoxIndFilesOpt.ForeColor = System.Drawing.Color.SlateGray
        Me.FoxIndFilesOpt.Location = New System.Drawing.Point(122, 70)
        Me.FoxIndFilesOpt.Name = "FoxIndFilesOpt"
        Me.FoxIndFilesOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FoxIndFilesOpt.Size = New System.Drawing.Size(165, 18)
        Me.FoxIndFilesOpt.TabIndex = 3
        Me.FoxIndFilesOpt.TabStop = True
        Me.FoxIndFilesOpt.Text = "Individual DBF Files (*.dbf)"
        Me.FoxIndFilesOpt.UseVisualStyleBackColor = False
        '
        'VFPFileOpt
        '
        Me.VFPFileOpt.AutoSize = True
        Me.VFPFileOpt.BackColor = System.Drawing.Color.White
        Me.VFPFileOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.VFPFileOpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VFPFileOpt.ForeColor = System.Drawing.Color.SlateGray
        Me.VFPFileOpt.Location = New System.Drawing.Point(118, 161)
        Me.VFPFileOpt.Name = "VFPFileOpt"
        Me.VFPFileOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VFPFileOpt.Size = New System.Drawing.Size(213, 18)
        Me.VFPFileOpt.TabIndex = 2
        Me.VFPFileOpt.TabStop = True
        Me.VFPFileOpt.Text = "Visual Foxpro Database File (*.dbc)"
        Me.VFPFileOpt.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(119, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(359, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select the Destination where you want to copy the data"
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 382)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(544, 54)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'HLPButt
        '
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HLPButt.ForeColor = System.Drawing.Color.White
        Me.HLPButt.Location = New System.Drawing.Point(115, 7)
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
        Me.CNCLButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(9, 7)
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
        Me.BCKButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCKButt.ForeColor = System.Drawing.Color.White
        Me.BCKButt.Location = New System.Drawing.Point(334, 7)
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
        Me.NXTButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NXTButt.ForeColor = System.Drawing.Color.White
        Me.NXTButt.Location = New System.Drawing.Point(441, 7)
        Me.NXTButt.Name = "NXTButt"
        Me.NXTButt.Size = New System.Drawing.Size(92, 40)
        Me.NXTButt.TabIndex = 17
        Me.NXTButt.Text = "Next"
        Me.NXTButt.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SlateGray
        Me.Label7.Location = New System.Drawing.Point(117, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(212, 26)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "FoxPro Destination"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(499, 3)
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
        Me.Button3.Location = New System.Drawing.Point(523, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 51
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.ClientSize = New System.Drawing.Size(544, 436)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.FoxIndFilesOpt)
        Me.Controls.Add(Me.VFPFileOpt)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents HLPButt As System.Windows.Forms.Button
	Friend WithEvents CNCLButt As System.Windows.Forms.Button
	Friend WithEvents BCKButt As System.Windows.Forms.Button
	Friend WithEvents NXTButt As System.Windows.Forms.Button
	Friend WithEvents brow2 As System.Windows.Forms.Button
	Friend WithEvents brow1 As System.Windows.Forms.Button
	Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
#End Region
End Class
