<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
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
    Public WithEvents _DOpt_8 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_7 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_5 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_4 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_3 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_0 As System.Windows.Forms.RadioButton
    Public cdOpen As System.Windows.Forms.OpenFileDialog
    Public cdSave As System.Windows.Forms.SaveFileDialog
    Public cdFont As System.Windows.Forms.FontDialog
    Public cdColor As System.Windows.Forms.ColorDialog
    Public cdPrint As System.Windows.Forms.PrintDialog

    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _DOpt_6 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_2 As System.Windows.Forms.RadioButton
    Public WithEvents _DOpt_1 As System.Windows.Forms.RadioButton

    Public WithEvents _SOpt_8 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_0 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_1 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_2 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_6 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_3 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_4 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_7 As System.Windows.Forms.RadioButton
    Public WithEvents _SOpt_5 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DOpt As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents SOpt As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._DOpt_8 = New System.Windows.Forms.RadioButton()
        Me._DOpt_7 = New System.Windows.Forms.RadioButton()
        Me._DOpt_5 = New System.Windows.Forms.RadioButton()
        Me._DOpt_4 = New System.Windows.Forms.RadioButton()
        Me._DOpt_3 = New System.Windows.Forms.RadioButton()
        Me._DOpt_0 = New System.Windows.Forms.RadioButton()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cdSave = New System.Windows.Forms.SaveFileDialog()
        Me.cdFont = New System.Windows.Forms.FontDialog()
        Me.cdColor = New System.Windows.Forms.ColorDialog()
        Me.cdPrint = New System.Windows.Forms.PrintDialog()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._DOpt_6 = New System.Windows.Forms.RadioButton()
        Me._DOpt_2 = New System.Windows.Forms.RadioButton()
        Me._DOpt_1 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._SOpt_8 = New System.Windows.Forms.RadioButton()
        Me._SOpt_0 = New System.Windows.Forms.RadioButton()
        Me._SOpt_1 = New System.Windows.Forms.RadioButton()
        Me._SOpt_2 = New System.Windows.Forms.RadioButton()
        Me._SOpt_6 = New System.Windows.Forms.RadioButton()
        Me._SOpt_3 = New System.Windows.Forms.RadioButton()
        Me._SOpt_4 = New System.Windows.Forms.RadioButton()
        Me._SOpt_7 = New System.Windows.Forms.RadioButton()
        Me._SOpt_5 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.HLP = New System.Windows.Forms.Button()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.BCK = New System.Windows.Forms.Button()
        Me.NXT = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DOpt = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.SOpt = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.DOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_DOpt_8
        '
        Me._DOpt_8.AutoSize = True
        Me._DOpt_8.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_8, CType(8, Short))
        Me._DOpt_8.Location = New System.Drawing.Point(16, 101)
        Me._DOpt_8.Name = "_DOpt_8"
        Me._DOpt_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_8.Size = New System.Drawing.Size(132, 20)
        Me._DOpt_8.TabIndex = 21
        Me._DOpt_8.Text = "Oracle SQL Dump"
        Me.ToolTip1.SetToolTip(Me._DOpt_8, "Choose this to create an Oracle SQL Dump file")
        Me._DOpt_8.UseVisualStyleBackColor = False
        Me._DOpt_8.Visible = False
        '
        '_DOpt_7
        '
        Me._DOpt_7.AutoSize = True
        Me._DOpt_7.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_7, CType(7, Short))
        Me._DOpt_7.Location = New System.Drawing.Point(16, 51)
        Me._DOpt_7.Name = "_DOpt_7"
        Me._DOpt_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_7.Size = New System.Drawing.Size(108, 20)
        Me._DOpt_7.TabIndex = 20
        Me._DOpt_7.Text = "MySQL Dump"
        Me.ToolTip1.SetToolTip(Me._DOpt_7, "Select this to create a MySQL SQL Dump file")
        Me._DOpt_7.UseVisualStyleBackColor = False
        Me._DOpt_7.Visible = False
        '
        '_DOpt_5
        '
        Me._DOpt_5.AutoSize = True
        Me._DOpt_5.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_5, CType(5, Short))
        Me._DOpt_5.Location = New System.Drawing.Point(16, 226)
        Me._DOpt_5.Name = "_DOpt_5"
        Me._DOpt_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_5.Size = New System.Drawing.Size(154, 20)
        Me._DOpt_5.TabIndex = 19
        Me._DOpt_5.Text = "MS SQL Server Dump"
        Me.ToolTip1.SetToolTip(Me._DOpt_5, "Select this to create a MSSQL SQL Dump file")
        Me._DOpt_5.UseVisualStyleBackColor = False
        Me._DOpt_5.Visible = False
        '
        '_DOpt_4
        '
        Me._DOpt_4.AutoSize = True
        Me._DOpt_4.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_4, CType(4, Short))
        Me._DOpt_4.Location = New System.Drawing.Point(16, 201)
        Me._DOpt_4.Name = "_DOpt_4"
        Me._DOpt_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_4.Size = New System.Drawing.Size(116, 20)
        Me._DOpt_4.TabIndex = 17
        Me._DOpt_4.Text = "MS SQL Server"
        Me.ToolTip1.SetToolTip(Me._DOpt_4, "Select this to directly load data into MS SQL Server Database")
        Me._DOpt_4.UseVisualStyleBackColor = False
        Me._DOpt_4.Visible = False
        '
        '_DOpt_3
        '
        Me._DOpt_3.AutoSize = True
        Me._DOpt_3.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_3.Checked = True
        Me._DOpt_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_3, CType(3, Short))
        Me._DOpt_3.Location = New System.Drawing.Point(16, 26)
        Me._DOpt_3.Name = "_DOpt_3"
        Me._DOpt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_3.Size = New System.Drawing.Size(70, 20)
        Me._DOpt_3.TabIndex = 12
        Me._DOpt_3.TabStop = True
        Me._DOpt_3.Text = "MySQL"
        Me.ToolTip1.SetToolTip(Me._DOpt_3, "Select this to directly load data into MySQL Database")
        Me._DOpt_3.UseVisualStyleBackColor = False
        Me._DOpt_3.Visible = False
        '
        '_DOpt_0
        '
        Me._DOpt_0.AutoSize = True
        Me._DOpt_0.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_0, CType(0, Short))
        Me._DOpt_0.Location = New System.Drawing.Point(16, 76)
        Me._DOpt_0.Name = "_DOpt_0"
        Me._DOpt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_0.Size = New System.Drawing.Size(64, 20)
        Me._DOpt_0.TabIndex = 4
        Me._DOpt_0.Text = "Oracle"
        Me.ToolTip1.SetToolTip(Me._DOpt_0, "Select this to directly load data into Oracle Database")
        Me._DOpt_0.UseVisualStyleBackColor = False
        Me._DOpt_0.Visible = False
        '
        'Frame3
        '
        Me.Frame3.AutoSize = True
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me._DOpt_8)
        Me.Frame3.Controls.Add(Me._DOpt_7)
        Me.Frame3.Controls.Add(Me._DOpt_5)
        Me.Frame3.Controls.Add(Me._DOpt_4)
        Me.Frame3.Controls.Add(Me._DOpt_3)
        Me.Frame3.Controls.Add(Me._DOpt_6)
        Me.Frame3.Controls.Add(Me._DOpt_2)
        Me.Frame3.Controls.Add(Me._DOpt_1)
        Me.Frame3.Controls.Add(Me._DOpt_0)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.Color.SlateGray
        Me.Frame3.Location = New System.Drawing.Point(294, 108)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(243, 262)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Destination Database Type"
        '
        '_DOpt_6
        '
        Me._DOpt_6.AutoSize = True
        Me._DOpt_6.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_6, CType(6, Short))
        Me._DOpt_6.Location = New System.Drawing.Point(16, 176)
        Me._DOpt_6.Name = "_DOpt_6"
        Me._DOpt_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_6.Size = New System.Drawing.Size(167, 20)
        Me._DOpt_6.TabIndex = 7
        Me._DOpt_6.Text = "CSV/Text or Fixed width"
        Me._DOpt_6.UseVisualStyleBackColor = False
        Me._DOpt_6.Visible = False
        '
        '_DOpt_2
        '
        Me._DOpt_2.AutoSize = True
        Me._DOpt_2.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_2, CType(2, Short))
        Me._DOpt_2.Location = New System.Drawing.Point(16, 151)
        Me._DOpt_2.Name = "_DOpt_2"
        Me._DOpt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_2.Size = New System.Drawing.Size(128, 20)
        Me._DOpt_2.TabIndex = 6
        Me._DOpt_2.Text = "Foxpro/DBF Files"
        Me._DOpt_2.UseVisualStyleBackColor = False
        Me._DOpt_2.Visible = False
        '
        '_DOpt_1
        '
        Me._DOpt_1.AutoSize = True
        Me._DOpt_1.BackColor = System.Drawing.Color.Transparent
        Me._DOpt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._DOpt_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._DOpt_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DOpt.SetIndex(Me._DOpt_1, CType(1, Short))
        Me._DOpt_1.Location = New System.Drawing.Point(16, 126)
        Me._DOpt_1.Name = "_DOpt_1"
        Me._DOpt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._DOpt_1.Size = New System.Drawing.Size(94, 20)
        Me._DOpt_1.TabIndex = 5
        Me._DOpt_1.Text = "MS Access"
        Me._DOpt_1.UseVisualStyleBackColor = False
        Me._DOpt_1.Visible = False
        '
        'Frame1
        '
        Me.Frame1.AutoSize = True
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me._SOpt_8)
        Me.Frame1.Controls.Add(Me._SOpt_0)
        Me.Frame1.Controls.Add(Me._SOpt_1)
        Me.Frame1.Controls.Add(Me._SOpt_2)
        Me.Frame1.Controls.Add(Me._SOpt_6)
        Me.Frame1.Controls.Add(Me._SOpt_3)
        Me.Frame1.Controls.Add(Me._SOpt_4)
        Me.Frame1.Controls.Add(Me._SOpt_7)
        Me.Frame1.Controls.Add(Me._SOpt_5)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.SlateGray
        Me.Frame1.Location = New System.Drawing.Point(21, 104)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(244, 265)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Source Database Type"
        '
        '_SOpt_8
        '
        Me._SOpt_8.AutoSize = True
        Me._SOpt_8.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_8, CType(8, Short))
        Me._SOpt_8.Location = New System.Drawing.Point(22, 229)
        Me._SOpt_8.Name = "_SOpt_8"
        Me._SOpt_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_8.Size = New System.Drawing.Size(59, 20)
        Me._SOpt_8.TabIndex = 29
        Me._SOpt_8.Text = "Excel"
        Me._SOpt_8.UseVisualStyleBackColor = False
        Me._SOpt_8.Visible = False
        '
        '_SOpt_0
        '
        Me._SOpt_0.AutoSize = True
        Me._SOpt_0.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_0, CType(0, Short))
        Me._SOpt_0.Location = New System.Drawing.Point(22, 60)
        Me._SOpt_0.Name = "_SOpt_0"
        Me._SOpt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_0.Size = New System.Drawing.Size(64, 20)
        Me._SOpt_0.TabIndex = 28
        Me._SOpt_0.Text = "Oracle"
        Me._SOpt_0.UseVisualStyleBackColor = False
        Me._SOpt_0.Visible = False
        '
        '_SOpt_1
        '
        Me._SOpt_1.AutoSize = True
        Me._SOpt_1.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_1, CType(1, Short))
        Me._SOpt_1.Location = New System.Drawing.Point(22, 88)
        Me._SOpt_1.Name = "_SOpt_1"
        Me._SOpt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_1.Size = New System.Drawing.Size(94, 20)
        Me._SOpt_1.TabIndex = 27
        Me._SOpt_1.Text = "MS Access"
        Me._SOpt_1.UseVisualStyleBackColor = False
        Me._SOpt_1.Visible = False
        '
        '_SOpt_2
        '
        Me._SOpt_2.AutoSize = True
        Me._SOpt_2.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_2, CType(2, Short))
        Me._SOpt_2.Location = New System.Drawing.Point(22, 117)
        Me._SOpt_2.Name = "_SOpt_2"
        Me._SOpt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_2.Size = New System.Drawing.Size(128, 20)
        Me._SOpt_2.TabIndex = 26
        Me._SOpt_2.Text = "Foxpro/DBF Files"
        Me._SOpt_2.UseVisualStyleBackColor = False
        Me._SOpt_2.Visible = False
        '
        '_SOpt_6
        '
        Me._SOpt_6.AutoSize = True
        Me._SOpt_6.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_6, CType(6, Short))
        Me._SOpt_6.Location = New System.Drawing.Point(22, 145)
        Me._SOpt_6.Name = "_SOpt_6"
        Me._SOpt_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_6.Size = New System.Drawing.Size(82, 20)
        Me._SOpt_6.TabIndex = 25
        Me._SOpt_6.Text = "CSV/Text"
        Me._SOpt_6.UseVisualStyleBackColor = False
        Me._SOpt_6.Visible = False
        '
        '_SOpt_3
        '
        Me._SOpt_3.AutoSize = True
        Me._SOpt_3.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_3, CType(3, Short))
        Me._SOpt_3.Location = New System.Drawing.Point(22, 31)
        Me._SOpt_3.Name = "_SOpt_3"
        Me._SOpt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_3.Size = New System.Drawing.Size(70, 20)
        Me._SOpt_3.TabIndex = 24
        Me._SOpt_3.Text = "MySQL"
        Me._SOpt_3.UseVisualStyleBackColor = False
        Me._SOpt_3.Visible = False
        '
        '_SOpt_4
        '
        Me._SOpt_4.AutoSize = True
        Me._SOpt_4.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_4.Checked = True
        Me._SOpt_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_4, CType(4, Short))
        Me._SOpt_4.Location = New System.Drawing.Point(22, 173)
        Me._SOpt_4.Name = "_SOpt_4"
        Me._SOpt_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_4.Size = New System.Drawing.Size(116, 20)
        Me._SOpt_4.TabIndex = 23
        Me._SOpt_4.TabStop = True
        Me._SOpt_4.Text = "MS SQL Server"
        Me._SOpt_4.UseVisualStyleBackColor = False
        Me._SOpt_4.Visible = False
        '
        '_SOpt_7
        '
        Me._SOpt_7.AutoSize = True
        Me._SOpt_7.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_7, CType(7, Short))
        Me._SOpt_7.Location = New System.Drawing.Point(22, 202)
        Me._SOpt_7.Name = "_SOpt_7"
        Me._SOpt_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_7.Size = New System.Drawing.Size(173, 20)
        Me._SOpt_7.TabIndex = 22
        Me._SOpt_7.Text = "CSV/Text (Folder Polling)"
        Me._SOpt_7.UseVisualStyleBackColor = False
        Me._SOpt_7.Visible = False
        '
        '_SOpt_5
        '
        Me._SOpt_5.BackColor = System.Drawing.Color.Transparent
        Me._SOpt_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._SOpt_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SOpt_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SOpt.SetIndex(Me._SOpt_5, CType(5, Short))
        Me._SOpt_5.Location = New System.Drawing.Point(22, 89)
        Me._SOpt_5.Name = "_SOpt_5"
        Me._SOpt_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SOpt_5.Size = New System.Drawing.Size(145, 25)
        Me._SOpt_5.TabIndex = 18
        Me._SOpt_5.Text = "ODBC DSN"
        Me._SOpt_5.UseVisualStyleBackColor = False
        Me._SOpt_5.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.HLP)
        Me.Frame2.Controls.Add(Me.CNCL)
        Me.Frame2.Controls.Add(Me.BCK)
        Me.Frame2.Controls.Add(Me.NXT)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(0, 371)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(549, 49)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        '
        'HLP
        '
        Me.HLP.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HLP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.HLP.Location = New System.Drawing.Point(107, 11)
        Me.HLP.Name = "HLP"
        Me.HLP.Size = New System.Drawing.Size(81, 32)
        Me.HLP.TabIndex = 20
        Me.HLP.Text = "Help"
        Me.HLP.UseVisualStyleBackColor = False
        '
        'CNCL
        '
        Me.CNCL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CNCL.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CNCL.Location = New System.Drawing.Point(12, 11)
        Me.CNCL.Name = "CNCL"
        Me.CNCL.Size = New System.Drawing.Size(81, 32)
        Me.CNCL.TabIndex = 19
        Me.CNCL.Text = "Cancel"
        Me.CNCL.UseVisualStyleBackColor = False
        '
        'BCK
        '
        Me.BCK.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCK.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.BCK.Location = New System.Drawing.Point(355, 11)
        Me.BCK.Name = "BCK"
        Me.BCK.Size = New System.Drawing.Size(81, 32)
        Me.BCK.TabIndex = 18
        Me.BCK.Text = "Back"
        Me.BCK.UseVisualStyleBackColor = False
        '
        'NXT
        '
        Me.NXT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NXT.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.NXT.Location = New System.Drawing.Point(456, 11)
        Me.NXT.Name = "NXT"
        Me.NXT.Size = New System.Drawing.Size(81, 32)
        Me.NXT.TabIndex = 17
        Me.NXT.Text = "Next"
        Me.NXT.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(28, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(408, 29)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "This Wizard will guide you through the steps to import and export data between th" & _
    "e following databases"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateGray
        Me.Label2.Location = New System.Drawing.Point(28, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(134, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Starting a New Session"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(27, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(340, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please Select Source and Destination Database Types and Click Next"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(525, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 16)
        Me.Button1.TabIndex = 12
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(500, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 13
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.Enabled = False
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(307, 98)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(220, 28)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "Destination Database Type"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.Enabled = False
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(33, 95)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(220, 28)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Source Database Type"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(549, 420)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.DOpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HLP As System.Windows.Forms.Button
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents BCK As System.Windows.Forms.Button
    Friend WithEvents NXT As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
#End Region
End Class
