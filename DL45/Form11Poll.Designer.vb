<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form11Poll
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents FRenameTbox As System.Windows.Forms.TextBox
    Public WithEvents FPatternTbox As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents TQ As System.Windows.Forms.ComboBox
    Public WithEvents TextPreview As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel

    Public cdOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents ChkNames As System.Windows.Forms.CheckBox
    Public WithEvents OthChr As System.Windows.Forms.TextBox
    Public WithEvents _Option1_3 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox

    Public WithEvents TxtFile As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form11Poll))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.FRenameTbox = New System.Windows.Forms.TextBox()
        Me.FPatternTbox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TQ = New System.Windows.Forms.ComboBox()
        Me.TextPreview = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ChkNames = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.OthChr = New System.Windows.Forms.TextBox()
        Me._Option1_3 = New System.Windows.Forms.RadioButton()
        Me._Option1_2 = New System.Windows.Forms.RadioButton()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me.TxtFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.BROW = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CNCLBUTT = New System.Windows.Forms.Button()
        Me.HLPBUTT = New System.Windows.Forms.Button()
        Me.BCKBUTT = New System.Windows.Forms.Button()
        Me.NXTBUTT = New System.Windows.Forms.Button()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Frame3.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.AutoSize = True
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.FRenameTbox)
        Me.Frame3.Controls.Add(Me.FPatternTbox)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame3.Location = New System.Drawing.Point(121, 379)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(409, 85)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "( Folder Polling )"
        '
        'FRenameTbox
        '
        Me.FRenameTbox.AcceptsReturn = True
        Me.FRenameTbox.BackColor = System.Drawing.SystemColors.Window
        Me.FRenameTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FRenameTbox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FRenameTbox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRenameTbox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FRenameTbox.Location = New System.Drawing.Point(187, 49)
        Me.FRenameTbox.MaxLength = 0
        Me.FRenameTbox.Name = "FRenameTbox"
        Me.FRenameTbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRenameTbox.Size = New System.Drawing.Size(185, 20)
        Me.FRenameTbox.TabIndex = 23
        Me.FRenameTbox.Text = "Loaded"
        '
        'FPatternTbox
        '
        Me.FPatternTbox.AcceptsReturn = True
        Me.FPatternTbox.BackColor = System.Drawing.SystemColors.Window
        Me.FPatternTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FPatternTbox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FPatternTbox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FPatternTbox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FPatternTbox.Location = New System.Drawing.Point(9, 49)
        Me.FPatternTbox.MaxLength = 0
        Me.FPatternTbox.Name = "FPatternTbox"
        Me.FPatternTbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FPatternTbox.Size = New System.Drawing.Size(69, 20)
        Me.FPatternTbox.TabIndex = 21
        Me.FPatternTbox.Text = "*.*"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(188, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(190, 31)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "After Contents are loaded rename the files and append the following extension"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(9, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(144, 30)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "At specified Interval load files matching the following pattern"
        '
        'TQ
        '
        Me.TQ.BackColor = System.Drawing.SystemColors.Window
        Me.TQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.TQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TQ.Location = New System.Drawing.Point(431, 241)
        Me.TQ.Name = "TQ"
        Me.TQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TQ.Size = New System.Drawing.Size(94, 22)
        Me.TQ.TabIndex = 12
        '
        'TextPreview
        '
        Me.TextPreview.AcceptsReturn = True
        Me.TextPreview.BackColor = System.Drawing.Color.White
        Me.TextPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextPreview.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextPreview.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextPreview.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPreview.Location = New System.Drawing.Point(125, 89)
        Me.TextPreview.MaxLength = 0
        Me.TextPreview.Multiline = True
        Me.TextPreview.Name = "TextPreview"
        Me.TextPreview.ReadOnly = True
        Me.TextPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextPreview.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextPreview.Size = New System.Drawing.Size(406, 101)
        Me.TextPreview.TabIndex = 11
        Me.TextPreview.WordWrap = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(4, 2)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(109, 465)
        Me.Picture1.TabIndex = 10
        Me.Picture1.TabStop = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(4, 350)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(96, 68)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Enter the pattern of files to search for and after loading which extension should " & _
    "be added"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(4, 242)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(96, 68)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Preview the Delimited Data and then click Next to Continue"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(5, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 61)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Choose The Delimiting Character and Text Qualifier Character."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(4, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(95, 66)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Specify the text filename from where the Data should be copied"
        '
        'ChkNames
        '
        Me.ChkNames.AutoSize = True
        Me.ChkNames.BackColor = System.Drawing.Color.Transparent
        Me.ChkNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkNames.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkNames.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkNames.Location = New System.Drawing.Point(125, 241)
        Me.ChkNames.Name = "ChkNames"
        Me.ChkNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNames.Size = New System.Drawing.Size(163, 18)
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
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(123, 188)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(405, 48)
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
        Me.OthChr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OthChr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OthChr.Location = New System.Drawing.Point(342, 12)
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
        Me._Option1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me._Option1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me._Option1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me._Option1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'TxtFile
        '
        Me.TxtFile.AcceptsReturn = True
        Me.TxtFile.BackColor = System.Drawing.Color.White
        Me.TxtFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFile.Location = New System.Drawing.Point(127, 54)
        Me.TxtFile.MaxLength = 0
        Me.TxtFile.Name = "TxtFile"
        Me.TxtFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFile.Size = New System.Drawing.Size(322, 20)
        Me.TxtFile.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(354, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(71, 14)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Text Qualifier"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(129, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(340, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Enter the name of delimited file from where you want to load the data"
        '
        'BROW
        '
        Me.BROW.BackgroundImage = My.Resources.Resources.folder_open
        Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BROW.ForeColor = System.Drawing.Color.Black
        Me.BROW.Location = New System.Drawing.Point(454, 52)
        Me.BROW.Name = "BROW"
        Me.BROW.Size = New System.Drawing.Size(24, 25)
        Me.BROW.TabIndex = 35
        Me.BROW.Text = "..."
        Me.BROW.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.CNCLBUTT)
        Me.Frame1.Controls.Add(Me.HLPBUTT)
        Me.Frame1.Controls.Add(Me.BCKBUTT)
        Me.Frame1.Controls.Add(Me.NXTBUTT)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(0, 462)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(535, 50)
        Me.Frame1.TabIndex = 36
        Me.Frame1.TabStop = False
        '
        'CNCLBUTT
        '
        Me.CNCLBUTT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLBUTT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLBUTT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CNCLBUTT.ForeColor = System.Drawing.Color.White
        Me.CNCLBUTT.Location = New System.Drawing.Point(9, 9)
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
        Me.HLPBUTT.Location = New System.Drawing.Point(112, 9)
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
        Me.BCKBUTT.Location = New System.Drawing.Point(331, 9)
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
        Me.NXTBUTT.Location = New System.Drawing.Point(433, 9)
        Me.NXTBUTT.Name = "NXTBUTT"
        Me.NXTBUTT.Size = New System.Drawing.Size(83, 35)
        Me.NXTBUTT.TabIndex = 26
        Me.NXTBUTT.Text = "Next"
        Me.NXTBUTT.UseVisualStyleBackColor = False
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Location = New System.Drawing.Point(124, 265)
        Me.DG.Name = "DG"
        Me.DG.ReadOnly = True
        Me.DG.RowHeadersVisible = False
        Me.DG.Size = New System.Drawing.Size(405, 112)
        Me.DG.TabIndex = 37
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(490, 6)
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
        Me.Button3.Location = New System.Drawing.Point(514, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 49
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SlateGray
        Me.Label9.Location = New System.Drawing.Point(120, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(313, 19)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "CSV/Text (Changing File Names) Datasource"
        '
        'Form11Poll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(535, 512)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.BROW)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.TQ)
        Me.Controls.Add(Me.TextPreview)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.ChkNames)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.TxtFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form11Poll"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BROW As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLBUTT As System.Windows.Forms.Button
    Friend WithEvents HLPBUTT As System.Windows.Forms.Button
    Friend WithEvents BCKBUTT As System.Windows.Forms.Button
    Friend WithEvents NXTBUTT As System.Windows.Forms.Button
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
