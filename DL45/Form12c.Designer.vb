<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form12c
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
	Public WithEvents DefExt As System.Windows.Forms.ComboBox
	Public WithEvents _FileFormatOpt_1 As System.Windows.Forms.RadioButton
	Public WithEvents _FileFormatOpt_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents TQ As System.Windows.Forms.ComboBox
	Public WithEvents OthFormat As System.Windows.Forms.TextBox
	Public WithEvents _Option1_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents ColNames As System.Windows.Forms.CheckBox
	Public cdOpen As OpenFileDialog
	Public cdSave As SaveFileDialog
    Public cdFont As FontDialog
    Public cdColor As ColorDialog
	Public cdPrint As PrintDialog
	Public WithEvents FName As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents NoOfRows As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents FileFormatOpt As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLBUTT As System.Windows.Forms.Button
    Friend WithEvents HLPBUTT As System.Windows.Forms.Button
    Friend WithEvents BCKBUTT As System.Windows.Forms.Button
    Friend WithEvents NXTBUTT As System.Windows.Forms.Button
    Friend WithEvents BROW As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form12c))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.DefExt = New System.Windows.Forms.ComboBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me._FileFormatOpt_1 = New System.Windows.Forms.RadioButton()
		Me._FileFormatOpt_0 = New System.Windows.Forms.RadioButton()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.TQ = New System.Windows.Forms.ComboBox()
		Me.OthFormat = New System.Windows.Forms.TextBox()
		Me._Option1_3 = New System.Windows.Forms.RadioButton()
		Me._Option1_2 = New System.Windows.Forms.RadioButton()
		Me._Option1_1 = New System.Windows.Forms.RadioButton()
		Me._Option1_0 = New System.Windows.Forms.RadioButton()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.ColNames = New System.Windows.Forms.CheckBox()
		Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
		Me.cdSave = New System.Windows.Forms.SaveFileDialog()
		Me.cdFont = New System.Windows.Forms.FontDialog()
		Me.cdColor = New System.Windows.Forms.ColorDialog()
		Me.cdPrint = New System.Windows.Forms.PrintDialog()
		Me.FName = New System.Windows.Forms.TextBox()
		Me.Picture1 = New System.Windows.Forms.Panel()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.NoOfRows = New System.Windows.Forms.Label()
		Me._Label1_1 = New System.Windows.Forms.Label()
		Me._Label1_0 = New System.Windows.Forms.Label()
		Me.FileFormatOpt = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.CNCLBUTT = New System.Windows.Forms.Button()
		Me.HLPBUTT = New System.Windows.Forms.Button()
		Me.BCKBUTT = New System.Windows.Forms.Button()
		Me.NXTBUTT = New System.Windows.Forms.Button()
		Me.BROW = New System.Windows.Forms.Button()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.Button3 = New System.Windows.Forms.Button()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Picture1.SuspendLayout()
		CType(Me.FileFormatOpt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'DefExt
		'
		Me.DefExt.BackColor = System.Drawing.Color.White
		Me.DefExt.Cursor = System.Windows.Forms.Cursors.Default
		Me.DefExt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DefExt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DefExt.Items.AddRange(New Object() {".csv", ".tab", ".dat", ".txt"})
		Me.DefExt.Location = New System.Drawing.Point(124, 328)
		Me.DefExt.Name = "DefExt"
		Me.DefExt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DefExt.Size = New System.Drawing.Size(68, 22)
		Me.DefExt.TabIndex = 18
		Me.DefExt.Text = ".csv"
		'
		'Frame1
		'
		Me.Frame1.AutoSize = True
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me._FileFormatOpt_1)
		Me.Frame1.Controls.Add(Me._FileFormatOpt_0)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame1.Location = New System.Drawing.Point(121, 65)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(402, 72)
		Me.Frame1.TabIndex = 1
		Me.Frame1.TabStop = False
		'
		'_FileFormatOpt_1
		'
		Me._FileFormatOpt_1.AutoSize = True
		Me._FileFormatOpt_1.BackColor = System.Drawing.Color.Transparent
		Me._FileFormatOpt_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._FileFormatOpt_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._FileFormatOpt_1.ForeColor = System.Drawing.Color.SlateGray
		Me.FileFormatOpt.SetIndex(Me._FileFormatOpt_1, CType(1, Short))
		Me._FileFormatOpt_1.Location = New System.Drawing.Point(13, 38)
		Me._FileFormatOpt_1.Name = "_FileFormatOpt_1"
		Me._FileFormatOpt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._FileFormatOpt_1.Size = New System.Drawing.Size(214, 18)
		Me._FileFormatOpt_1.TabIndex = 4
		Me._FileFormatOpt_1.TabStop = True
		Me._FileFormatOpt_1.Text = "Fixed Field: Columns are of fixed length"
		Me._FileFormatOpt_1.UseVisualStyleBackColor = False
		'
		'_FileFormatOpt_0
		'
		Me._FileFormatOpt_0.AutoSize = True
		Me._FileFormatOpt_0.BackColor = System.Drawing.Color.Transparent
		Me._FileFormatOpt_0.Checked = True
		Me._FileFormatOpt_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._FileFormatOpt_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._FileFormatOpt_0.ForeColor = System.Drawing.Color.SlateGray
		Me.FileFormatOpt.SetIndex(Me._FileFormatOpt_0, CType(0, Short))
		Me._FileFormatOpt_0.Location = New System.Drawing.Point(13, 13)
		Me._FileFormatOpt_0.Name = "_FileFormatOpt_0"
		Me._FileFormatOpt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._FileFormatOpt_0.Size = New System.Drawing.Size(276, 18)
		Me._FileFormatOpt_0.TabIndex = 3
		Me._FileFormatOpt_0.TabStop = True
		Me._FileFormatOpt_0.Text = "Delimited Format: Columns seperated by a character"
		Me._FileFormatOpt_0.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.AutoSize = True
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.TQ)
		Me.Frame2.Controls.Add(Me.OthFormat)
		Me.Frame2.Controls.Add(Me._Option1_3)
		Me.Frame2.Controls.Add(Me._Option1_2)
		Me.Frame2.Controls.Add(Me._Option1_1)
		Me.Frame2.Controls.Add(Me._Option1_0)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Frame2.Location = New System.Drawing.Point(121, 135)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(402, 96)
		Me.Frame2.TabIndex = 8
		Me.Frame2.TabStop = False
		'
		'TQ
		'
		Me.TQ.BackColor = System.Drawing.SystemColors.Window
		Me.TQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.TQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TQ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TQ.Location = New System.Drawing.Point(347, 58)
		Me.TQ.Name = "TQ"
		Me.TQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TQ.Size = New System.Drawing.Size(43, 22)
		Me.TQ.TabIndex = 26
		'
		'OthFormat
		'
		Me.OthFormat.AcceptsReturn = True
		Me.OthFormat.BackColor = System.Drawing.Color.White
		Me.OthFormat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.OthFormat.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.OthFormat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OthFormat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.OthFormat.Location = New System.Drawing.Point(308, 31)
		Me.OthFormat.MaxLength = 0
		Me.OthFormat.Name = "OthFormat"
		Me.OthFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OthFormat.Size = New System.Drawing.Size(25, 20)
		Me.OthFormat.TabIndex = 13
		'
		'_Option1_3
		'
		Me._Option1_3.AutoSize = True
		Me._Option1_3.BackColor = System.Drawing.Color.Transparent
		Me._Option1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Option1_3.ForeColor = System.Drawing.Color.Black
		Me.Option1.SetIndex(Me._Option1_3, CType(3, Short))
		Me._Option1_3.Location = New System.Drawing.Point(256, 34)
		Me._Option1_3.Name = "_Option1_3"
		Me._Option1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_3.Size = New System.Drawing.Size(52, 18)
		Me._Option1_3.TabIndex = 12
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
		Me._Option1_2.ForeColor = System.Drawing.Color.Black
		Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
		Me._Option1_2.Location = New System.Drawing.Point(166, 34)
		Me._Option1_2.Name = "_Option1_2"
		Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_2.Size = New System.Drawing.Size(75, 18)
		Me._Option1_2.TabIndex = 11
		Me._Option1_2.TabStop = True
		Me._Option1_2.Text = "SemiColon"
		Me._Option1_2.UseVisualStyleBackColor = False
		'
		'_Option1_1
		'
		Me._Option1_1.AutoSize = True
		Me._Option1_1.BackColor = System.Drawing.Color.Transparent
		Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Option1_1.ForeColor = System.Drawing.Color.Black
		Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
		Me._Option1_1.Location = New System.Drawing.Point(98, 34)
		Me._Option1_1.Name = "_Option1_1"
		Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_1.Size = New System.Drawing.Size(43, 18)
		Me._Option1_1.TabIndex = 10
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
		Me._Option1_0.ForeColor = System.Drawing.Color.Black
		Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
		Me._Option1_0.Location = New System.Drawing.Point(13, 35)
		Me._Option1_0.Name = "_Option1_0"
		Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_0.Size = New System.Drawing.Size(60, 18)
		Me._Option1_0.TabIndex = 9
		Me._Option1_0.TabStop = True
		Me._Option1_0.Text = "Comma"
		Me._Option1_0.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(13, 12)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(106, 14)
		Me.Label6.TabIndex = 28
		Me.Label6.Text = "Fields Terminated by"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(216, 62)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(130, 14)
		Me.Label4.TabIndex = 27
		Me.Label4.Text = "Enclosed Text Fields with"
		'
		'ColNames
		'
		Me.ColNames.AutoSize = True
		Me.ColNames.BackColor = System.Drawing.Color.Transparent
		Me.ColNames.Cursor = System.Windows.Forms.Cursors.Default
		Me.ColNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ColNames.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ColNames.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ColNames.Location = New System.Drawing.Point(122, 232)
		Me.ColNames.Name = "ColNames"
		Me.ColNames.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ColNames.Size = New System.Drawing.Size(163, 18)
		Me.ColNames.TabIndex = 7
		Me.ColNames.Text = "Put Column names in first line"
		Me.ColNames.UseVisualStyleBackColor = False
		'
		'FName
		'
		Me.FName.AcceptsReturn = True
		Me.FName.BackColor = System.Drawing.Color.White
		Me.FName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.FName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FName.Location = New System.Drawing.Point(122, 274)
		Me.FName.MaxLength = 0
		Me.FName.Name = "FName"
		Me.FName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FName.Size = New System.Drawing.Size(291, 20)
		Me.FName.TabIndex = 2
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
		Me.Picture1.Controls.Add(Me.Label7)
		Me.Picture1.Controls.Add(Me.Label5)
		Me.Picture1.Controls.Add(Me.Label3)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture1.Location = New System.Drawing.Point(4, 4)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(109, 389)
		Me.Picture1.TabIndex = 0
		Me.Picture1.TabStop = True
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(5, 276)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(97, 51)
		Me.Label7.TabIndex = 17
		Me.Label7.Text = "Enter the Folder name where Text Files should be created"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(4, 150)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(102, 32)
		Me.Label5.TabIndex = 16
		Me.Label5.Text = "Select Delimiting Character for fields"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(6, 13)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(98, 80)
		Me.Label3.TabIndex = 15
		Me.Label3.Text = "Select the Destination text file format. You can choose either Delimited or Fixed Length format."
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(124, 312)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(185, 14)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "What should be extension for all files"
		'
		'NoOfRows
		'
		Me.NoOfRows.AutoSize = True
		Me.NoOfRows.BackColor = System.Drawing.SystemColors.Control
		Me.NoOfRows.Cursor = System.Windows.Forms.Cursors.Default
		Me.NoOfRows.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.NoOfRows.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NoOfRows.Location = New System.Drawing.Point(239, 305)
		Me.NoOfRows.Name = "NoOfRows"
		Me.NoOfRows.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NoOfRows.Size = New System.Drawing.Size(0, 14)
		Me.NoOfRows.TabIndex = 14
		'
		'_Label1_1
		'
		Me._Label1_1.AutoSize = True
		Me._Label1_1.BackColor = System.Drawing.Color.Transparent
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(121, 257)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(303, 14)
		Me._Label1_1.TabIndex = 6
		Me._Label1_1.Text = "Enter the Folder Name where the Text files should be created"
		'
		'_Label1_0
		'
		Me._Label1_0.AutoSize = True
		Me._Label1_0.BackColor = System.Drawing.Color.Transparent
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.Color.SlateGray
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(124, 48)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(235, 14)
		Me._Label1_0.TabIndex = 5
		Me._Label1_0.Text = "Please select the Format of the Text Files"
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox1.Controls.Add(Me.CNCLBUTT)
		Me.GroupBox1.Controls.Add(Me.HLPBUTT)
		Me.GroupBox1.Controls.Add(Me.BCKBUTT)
		Me.GroupBox1.Controls.Add(Me.NXTBUTT)
		Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GroupBox1.Location = New System.Drawing.Point(0, 391)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(543, 49)
		Me.GroupBox1.TabIndex = 26
		Me.GroupBox1.TabStop = False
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
		Me.BCKBUTT.Location = New System.Drawing.Point(346, 9)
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
		Me.NXTBUTT.Location = New System.Drawing.Point(448, 9)
		Me.NXTBUTT.Name = "NXTBUTT"
		Me.NXTBUTT.Size = New System.Drawing.Size(83, 35)
		Me.NXTBUTT.TabIndex = 26
		Me.NXTBUTT.Text = "Next"
		Me.NXTBUTT.UseVisualStyleBackColor = False
		'
		'BROW
		'
		Me.BROW.BackgroundImage = My.Resources.Resources.folder_open
		Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BROW.ForeColor = System.Drawing.Color.Black
		Me.BROW.Location = New System.Drawing.Point(432, 274)
		Me.BROW.Name = "BROW"
		Me.BROW.Size = New System.Drawing.Size(24, 25)
		Me.BROW.TabIndex = 35
		Me.BROW.Text = "..."
		Me.BROW.UseVisualStyleBackColor = True
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.Color.Transparent
		Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
		Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.Button2.FlatAppearance.BorderSize = 0
		Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button2.Location = New System.Drawing.Point(495, 4)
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
		Me.Button3.Location = New System.Drawing.Point(519, 4)
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(16, 16)
		Me.Button3.TabIndex = 49
		Me.Button3.UseVisualStyleBackColor = False
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.SlateGray
		Me.Label8.Location = New System.Drawing.Point(116, 7)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(294, 26)
		Me.Label8.TabIndex = 51
		Me.Label8.Text = "CSV / Text files Destination"
		'
		'Form12c
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BackColor = System.Drawing.Color.White
		Me.BackgroundImage = My.Resources.Resources.light_blue_background
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(543, 440)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.BROW)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.DefExt)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.ColNames)
		Me.Controls.Add(Me.FName)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.NoOfRows)
		Me.Controls.Add(Me._Label1_1)
		Me.Controls.Add(Me._Label1_0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form12c"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Picture1.ResumeLayout(False)
		CType(Me.FileFormatOpt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
