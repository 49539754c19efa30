<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form11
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
    'Form overrides Dispose to clean up component list.  Do not change
    'this method's contents.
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
    Public WithEvents GuessDatatypesChk As System.Windows.Forms.CheckBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents FileExtCombo As System.Windows.Forms.ComboBox
	Public WithEvents FilesList As System.Windows.Forms.CheckedListBox
	Public WithEvents TQ As System.Windows.Forms.ComboBox
	Public WithEvents TextPreview As System.Windows.Forms.TextBox
    Public cdOpen As System.Windows.Forms.OpenFileDialog
    Public cdSave As System.Windows.Forms.SaveFileDialog
    Public cdFont As System.Windows.Forms.FontDialog
    Public cdColor As System.Windows.Forms.ColorDialog
    Public cdPrint As System.Windows.Forms.PrintDialog
    Public WithEvents ChkNames As System.Windows.Forms.CheckBox
	Public WithEvents OthChr As System.Windows.Forms.TextBox
	Public WithEvents _Option1_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents FolderName As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents Brow As System.Windows.Forms.Button
    Friend WithEvents SelAll As System.Windows.Forms.Button
    Friend WithEvents SelNone As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLBUTT As System.Windows.Forms.Button
    Friend WithEvents HLPBUTT As System.Windows.Forms.Button
    Friend WithEvents NXTBUTT As System.Windows.Forms.Button
    Friend WithEvents ApplyToAll_Butt As System.Windows.Forms.Button
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents CharSetCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BCKBUTT As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form11))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FilesList = New System.Windows.Forms.CheckedListBox()
        Me.GuessDatatypesChk = New System.Windows.Forms.CheckBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FileExtCombo = New System.Windows.Forms.ComboBox()
        Me.TQ = New System.Windows.Forms.ComboBox()
        Me.TextPreview = New System.Windows.Forms.TextBox()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cdSave = New System.Windows.Forms.SaveFileDialog()
        Me.cdFont = New System.Windows.Forms.FontDialog()
        Me.cdColor = New System.Windows.Forms.ColorDialog()
        Me.cdPrint = New System.Windows.Forms.PrintDialog()
        Me.ChkNames = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.OthChr = New System.Windows.Forms.TextBox()
        Me._Option1_3 = New System.Windows.Forms.RadioButton()
        Me._Option1_2 = New System.Windows.Forms.RadioButton()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me.FolderName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Brow = New System.Windows.Forms.Button()
        Me.SelAll = New System.Windows.Forms.Button()
        Me.SelNone = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CNCLBUTT = New System.Windows.Forms.Button()
        Me.HLPBUTT = New System.Windows.Forms.Button()
        Me.BCKBUTT = New System.Windows.Forms.Button()
        Me.NXTBUTT = New System.Windows.Forms.Button()
        Me.ApplyToAll_Butt = New System.Windows.Forms.Button()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CharSetCombo = New System.Windows.Forms.ComboBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilesList
        '
        Me.FilesList.BackColor = System.Drawing.SystemColors.Window
        Me.FilesList.Cursor = System.Windows.Forms.Cursors.Default
        Me.FilesList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilesList.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilesList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FilesList.HorizontalScrollbar = True
        Me.FilesList.Location = New System.Drawing.Point(0, 0)
        Me.FilesList.Name = "FilesList"
        Me.FilesList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FilesList.Size = New System.Drawing.Size(210, 259)
        Me.FilesList.Sorted = True
        Me.FilesList.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.FilesList, "You can select multiple files")
        '
        'GuessDatatypesChk
        '
        Me.GuessDatatypesChk.BackColor = System.Drawing.SystemColors.Window
        Me.GuessDatatypesChk.Checked = True
        Me.GuessDatatypesChk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GuessDatatypesChk.Cursor = System.Windows.Forms.Cursors.Default
        Me.GuessDatatypesChk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GuessDatatypesChk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GuessDatatypesChk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GuessDatatypesChk.Location = New System.Drawing.Point(224, 3)
        Me.GuessDatatypesChk.Name = "GuessDatatypesChk"
        Me.GuessDatatypesChk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GuessDatatypesChk.Size = New System.Drawing.Size(66, 34)
        Me.GuessDatatypesChk.TabIndex = 29
        Me.GuessDatatypesChk.Text = "Guess Datatypes"
        Me.GuessDatatypesChk.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(0, 105)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(112, 338)
        Me.Picture1.TabIndex = 22
        Me.Picture1.TabStop = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(4, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(98, 66)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Enter the Folder where text files are located. Or Click button to show Open Dialo" & _
            "g"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(5, 161)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(104, 172)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'FileExtCombo
        '
        Me.FileExtCombo.BackColor = System.Drawing.SystemColors.Window
        Me.FileExtCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.FileExtCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FileExtCombo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileExtCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileExtCombo.Items.AddRange(New Object() {"*.txt", "*.csv", "*.tab", "*.asc", "*.tmp"})
        Me.FileExtCombo.Location = New System.Drawing.Point(366, 66)
        Me.FileExtCombo.Name = "FileExtCombo"
        Me.FileExtCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileExtCombo.Size = New System.Drawing.Size(65, 22)
        Me.FileExtCombo.TabIndex = 20
        '
        'TQ
        '
        Me.TQ.BackColor = System.Drawing.SystemColors.Window
        Me.TQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.TQ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TQ.Location = New System.Drawing.Point(161, 7)
        Me.TQ.Name = "TQ"
        Me.TQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TQ.Size = New System.Drawing.Size(59, 22)
        Me.TQ.TabIndex = 11
        '
        'TextPreview
        '
        Me.TextPreview.AcceptsReturn = True
        Me.TextPreview.BackColor = System.Drawing.Color.White
        Me.TextPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextPreview.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPreview.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextPreview.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPreview.Location = New System.Drawing.Point(0, 0)
        Me.TextPreview.MaxLength = 0
        Me.TextPreview.Multiline = True
        Me.TextPreview.Name = "TextPreview"
        Me.TextPreview.ReadOnly = True
        Me.TextPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextPreview.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextPreview.Size = New System.Drawing.Size(526, 153)
        Me.TextPreview.TabIndex = 10
        Me.TextPreview.WordWrap = False
        '
        'ChkNames
        '
        Me.ChkNames.BackColor = System.Drawing.Color.White
        Me.ChkNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkNames.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNames.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkNames.Location = New System.Drawing.Point(6, 3)
        Me.ChkNames.Name = "ChkNames"
        Me.ChkNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNames.Size = New System.Drawing.Size(95, 33)
        Me.ChkNames.TabIndex = 8
        Me.ChkNames.Text = "First Row has column names"
        Me.ChkNames.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.AutoSize = True
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.OthChr)
        Me.Frame2.Controls.Add(Me._Option1_3)
        Me.Frame2.Controls.Add(Me._Option1_2)
        Me.Frame2.Controls.Add(Me._Option1_1)
        Me.Frame2.Controls.Add(Me._Option1_0)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(0, 103)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(526, 50)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "File Delimited by :"
        '
        'OthChr
        '
        Me.OthChr.AcceptsReturn = True
        Me.OthChr.BackColor = System.Drawing.Color.White
        Me.OthChr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OthChr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OthChr.Enabled = False
        Me.OthChr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OthChr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OthChr.Location = New System.Drawing.Point(315, 14)
        Me.OthChr.MaxLength = 0
        Me.OthChr.Name = "OthChr"
        Me.OthChr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OthChr.Size = New System.Drawing.Size(25, 20)
        Me.OthChr.TabIndex = 6
        '
        '_Option1_3
        '
        Me._Option1_3.AutoSize = True
        Me._Option1_3.BackColor = System.Drawing.Color.Transparent
        Me._Option1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Option1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.SetIndex(Me._Option1_3, CType(3, Short))
        Me._Option1_3.Location = New System.Drawing.Point(257, 14)
        Me._Option1_3.Name = "_Option1_3"
        Me._Option1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_3.Size = New System.Drawing.Size(52, 18)
        Me._Option1_3.TabIndex = 5
        Me._Option1_3.TabStop = True
        Me._Option1_3.Text = "Other"
        Me._Option1_3.UseVisualStyleBackColor = False
        '
        '_Option1_2
        '
        Me._Option1_2.AutoSize = True
        Me._Option1_2.BackColor = System.Drawing.Color.Transparent
        Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Option1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
        Me._Option1_2.Location = New System.Drawing.Point(168, 14)
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_2.Size = New System.Drawing.Size(74, 18)
        Me._Option1_2.TabIndex = 4
        Me._Option1_2.TabStop = True
        Me._Option1_2.Text = "Semicolon"
        Me._Option1_2.UseVisualStyleBackColor = False
        '
        '_Option1_1
        '
        Me._Option1_1.AutoSize = True
        Me._Option1_1.BackColor = System.Drawing.Color.Transparent
        Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Option1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
        Me._Option1_1.Location = New System.Drawing.Point(100, 14)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_1.Size = New System.Drawing.Size(43, 18)
        Me._Option1_1.TabIndex = 3
        Me._Option1_1.TabStop = True
        Me._Option1_1.Text = "Tab"
        Me._Option1_1.UseVisualStyleBackColor = False
        '
        '_Option1_0
        '
        Me._Option1_0.AutoSize = True
        Me._Option1_0.BackColor = System.Drawing.Color.Transparent
        Me._Option1_0.Checked = True
        Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Option1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
        Me._Option1_0.Location = New System.Drawing.Point(16, 14)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_0.Size = New System.Drawing.Size(60, 18)
        Me._Option1_0.TabIndex = 2
        Me._Option1_0.TabStop = True
        Me._Option1_0.Text = "Comma"
        Me._Option1_0.UseVisualStyleBackColor = False
        '
        'FolderName
        '
        Me.FolderName.AcceptsReturn = True
        Me.FolderName.BackColor = System.Drawing.Color.White
        Me.FolderName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FolderName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FolderName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FolderName.Location = New System.Drawing.Point(12, 68)
        Me.FolderName.MaxLength = 0
        Me.FolderName.Name = "FolderName"
        Me.FolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FolderName.Size = New System.Drawing.Size(290, 20)
        Me.FolderName.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(6, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(201, 20)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "You can select Single or Multiple files"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SlateGray
        Me.Label4.Location = New System.Drawing.Point(363, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "File Extention"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(103, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(52, 34)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Text Qualifier"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(14, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(254, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Enter The Folder Name where Files are located"
        '
        'Brow
        '
        Me.Brow.BackgroundImage = My.Resources.Resources.folder_open1
        Me.Brow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Brow.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Brow.ForeColor = System.Drawing.Color.Black
        Me.Brow.Location = New System.Drawing.Point(304, 68)
        Me.Brow.Name = "Brow"
        Me.Brow.Size = New System.Drawing.Size(31, 20)
        Me.Brow.TabIndex = 35
        Me.Brow.UseVisualStyleBackColor = True
        '
        'SelAll
        '
        Me.SelAll.BackColor = System.Drawing.Color.DarkSlateGray
        Me.SelAll.ForeColor = System.Drawing.Color.White
        Me.SelAll.Location = New System.Drawing.Point(6, 28)
        Me.SelAll.Name = "SelAll"
        Me.SelAll.Size = New System.Drawing.Size(78, 29)
        Me.SelAll.TabIndex = 36
        Me.SelAll.Text = "Select All"
        Me.SelAll.UseVisualStyleBackColor = False
        '
        'SelNone
        '
        Me.SelNone.BackColor = System.Drawing.Color.DarkSlateGray
        Me.SelNone.ForeColor = System.Drawing.Color.White
        Me.SelNone.Location = New System.Drawing.Point(99, 28)
        Me.SelNone.Name = "SelNone"
        Me.SelNone.Size = New System.Drawing.Size(78, 29)
        Me.SelNone.TabIndex = 37
        Me.SelNone.Text = "Select None"
        Me.SelNone.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.CNCLBUTT)
        Me.Frame1.Controls.Add(Me.HLPBUTT)
        Me.Frame1.Controls.Add(Me.BCKBUTT)
        Me.Frame1.Controls.Add(Me.NXTBUTT)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(0, 443)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(852, 47)
        Me.Frame1.TabIndex = 38
        Me.Frame1.TabStop = False
        '
        'CNCLBUTT
        '
        Me.CNCLBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CNCLBUTT.ForeColor = System.Drawing.Color.White
        Me.CNCLBUTT.Location = New System.Drawing.Point(9, 6)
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
        Me.HLPBUTT.Location = New System.Drawing.Point(112, 6)
        Me.HLPBUTT.Name = "HLPBUTT"
        Me.HLPBUTT.Size = New System.Drawing.Size(83, 35)
        Me.HLPBUTT.TabIndex = 28
        Me.HLPBUTT.Text = "Help"
        Me.HLPBUTT.UseVisualStyleBackColor = False
        Me.HLPBUTT.Visible = False
        '
        'BCKBUTT
        '
        Me.BCKBUTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCKBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCKBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCKBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BCKBUTT.ForeColor = System.Drawing.Color.White
        Me.BCKBUTT.Location = New System.Drawing.Point(659, 6)
        Me.BCKBUTT.Name = "BCKBUTT"
        Me.BCKBUTT.Size = New System.Drawing.Size(83, 35)
        Me.BCKBUTT.TabIndex = 27
        Me.BCKBUTT.Text = "Back"
        Me.BCKBUTT.UseVisualStyleBackColor = False
        '
        'NXTBUTT
        '
        Me.NXTBUTT.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.NXTBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXTBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXTBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NXTBUTT.ForeColor = System.Drawing.Color.White
        Me.NXTBUTT.Location = New System.Drawing.Point(757, 6)
        Me.NXTBUTT.Name = "NXTBUTT"
        Me.NXTBUTT.Size = New System.Drawing.Size(83, 35)
        Me.NXTBUTT.TabIndex = 26
        Me.NXTBUTT.Text = "Next"
        Me.NXTBUTT.UseVisualStyleBackColor = False
        '
        'ApplyToAll_Butt
        '
        Me.ApplyToAll_Butt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ApplyToAll_Butt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ApplyToAll_Butt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ApplyToAll_Butt.ForeColor = System.Drawing.Color.White
        Me.ApplyToAll_Butt.Location = New System.Drawing.Point(296, 6)
        Me.ApplyToAll_Butt.Name = "ApplyToAll_Butt"
        Me.ApplyToAll_Butt.Size = New System.Drawing.Size(71, 27)
        Me.ApplyToAll_Butt.TabIndex = 39
        Me.ApplyToAll_Butt.Text = "Apply To all"
        Me.ApplyToAll_Butt.UseVisualStyleBackColor = False
        '
        'DG
        '
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG.Location = New System.Drawing.Point(0, 0)
        Me.DG.Name = "DG"
        Me.DG.ReadOnly = True
        Me.DG.RowHeadersVisible = False
        Me.DG.Size = New System.Drawing.Size(526, 142)
        Me.DG.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SlateGray
        Me.Label5.Location = New System.Drawing.Point(452, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(74, 14)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Character Set"
        '
        'CharSetCombo
        '
        Me.CharSetCombo.BackColor = System.Drawing.SystemColors.Window
        Me.CharSetCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CharSetCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CharSetCombo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CharSetCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CharSetCombo.Items.AddRange(New Object() {"ANSI", "UTF8"})
        Me.CharSetCombo.Location = New System.Drawing.Point(455, 66)
        Me.CharSetCombo.Name = "CharSetCombo"
        Me.CharSetCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CharSetCombo.Size = New System.Drawing.Size(65, 22)
        Me.CharSetCombo.TabIndex = 42
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.FolderName)
        Me.Panel1.Controls.Add(Me.CharSetCombo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.FileExtCombo)
        Me.Panel1.Controls.Add(Me.Brow)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(852, 105)
        Me.Panel1.TabIndex = 43
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = My.Resources.Resources.Window_Maximize
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(812, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 16)
        Me.Button1.TabIndex = 52
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.Button2.Location = New System.Drawing.Point(786, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 51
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
        Me.Button3.Location = New System.Drawing.Point(833, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 50
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SlateGray
        Me.Label8.Location = New System.Drawing.Point(12, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(362, 26)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "CSV / Delimited Text Files Source"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(112, 105)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(740, 338)
        Me.SplitContainer1.SplitterDistance = 210
        Me.SplitContainer1.TabIndex = 44
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.FilesList)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 77)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(210, 261)
        Me.Panel3.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.SelNone)
        Me.Panel2.Controls.Add(Me.SelAll)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 77)
        Me.Panel2.TabIndex = 38
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 153)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(526, 185)
        Me.Panel5.TabIndex = 42
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.DG)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 43)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(526, 142)
        Me.Panel7.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ChkNames)
        Me.Panel6.Controls.Add(Me.ApplyToAll_Butt)
        Me.Panel6.Controls.Add(Me.GuessDatatypesChk)
        Me.Panel6.Controls.Add(Me.TQ)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(526, 43)
        Me.Panel6.TabIndex = 40
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Frame2)
        Me.Panel4.Controls.Add(Me.TextPreview)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(526, 153)
        Me.Panel4.TabIndex = 41
        '
        'Form11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(852, 490)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "Form11"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Picture1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
