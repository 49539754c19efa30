<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CopySessFrm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
#End Region 
	Public WithEvents NewLogFname As System.Windows.Forms.TextBox
	Public WithEvents NewSesName As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents SesIDLable As System.Windows.Forms.Label
	Public WithEvents SesNameLabel As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents SDBLabel As System.Windows.Forms.Label
	Public WithEvents DDBLabel As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'Note: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CopySessFrm))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NewLogFname = New System.Windows.Forms.TextBox()
        Me.NewSesName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SesIDLable = New System.Windows.Forms.Label()
        Me.SesNameLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SDBLabel = New System.Windows.Forms.Label()
        Me.DDBLabel = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Window
        Me.Frame2.Controls.Add(Me.NewLogFname)
        Me.Frame2.Controls.Add(Me.NewSesName)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Text = "( As )"
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Size = New System.Drawing.Size(337, 108)
        Me.Frame2.Location = New System.Drawing.Point(13, 108)
        Me.Frame2.TabIndex = 9
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.Enabled = True
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Visible = True
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.Name = "Frame2"
        '
        'NewLogFname
        '
        Me.NewLogFname.AutoSize = False
        Me.NewLogFname.Size = New System.Drawing.Size(219, 24)
        Me.NewLogFname.Location = New System.Drawing.Point(104, 69)
        Me.NewLogFname.TabIndex = 15
        Me.NewLogFname.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewLogFname.AcceptsReturn = True
        Me.NewLogFname.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.NewLogFname.BackColor = System.Drawing.SystemColors.Window
        Me.NewLogFname.CausesValidation = True
        Me.NewLogFname.Enabled = True
        Me.NewLogFname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NewLogFname.HideSelection = True
        Me.NewLogFname.ReadOnly = False
        Me.NewLogFname.Maxlength = 0
        Me.NewLogFname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NewLogFname.MultiLine = False
        Me.NewLogFname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NewLogFname.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NewLogFname.TabStop = True
        Me.NewLogFname.Visible = True
        Me.NewLogFname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NewLogFname.Name = "NewLogFname"
        '
        'NewSesName
        '
        Me.NewSesName.AutoSize = False
        Me.NewSesName.Size = New System.Drawing.Size(219, 21)
        Me.NewSesName.Location = New System.Drawing.Point(104, 44)
        Me.NewSesName.TabIndex = 14
        Me.NewSesName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewSesName.AcceptsReturn = True
        Me.NewSesName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.NewSesName.BackColor = System.Drawing.SystemColors.Window
        Me.NewSesName.CausesValidation = True
        Me.NewSesName.Enabled = True
        Me.NewSesName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NewSesName.HideSelection = True
        Me.NewSesName.ReadOnly = False
        Me.NewSesName.Maxlength = 0
        Me.NewSesName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NewSesName.MultiLine = False
        Me.NewSesName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NewSesName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NewSesName.TabStop = True
        Me.NewSesName.Visible = True
        Me.NewSesName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NewSesName.Name = "NewSesName"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.Text = "Log File Name:"
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.Location = New System.Drawing.Point(14, 75)
        Me.Label8.TabIndex = 13
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label8.Enabled = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.UseMnemonic = True
        Me.Label8.Visible = True
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.Text = "Session Name:"
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.Location = New System.Drawing.Point(13, 48)
        Me.Label7.TabIndex = 12
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label7.Enabled = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.UseMnemonic = True
        Me.Label7.Visible = True
        Me.Label7.AutoSize = True
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.Text = "Session ID:"
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.Location = New System.Drawing.Point(13, 26)
        Me.Label6.TabIndex = 11
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.Enabled = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Text = "1"
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Size = New System.Drawing.Size(8, 13)
        Me.Label3.Location = New System.Drawing.Point(104, 26)
        Me.Label3.TabIndex = 10
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.Enabled = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Window
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.SesIDLable)
        Me.Frame1.Controls.Add(Me.SesNameLabel)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.SDBLabel)
        Me.Frame1.Controls.Add(Me.DDBLabel)
        Me.Frame1.Text = "( Copy Session )"
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Size = New System.Drawing.Size(337, 86)
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.TabIndex = 0
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.Enabled = True
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.Name = "Frame1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.Text = "Session ID:"
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Enabled = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Text = "Session Name:"
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.TabIndex = 7
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Enabled = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'SesIDLable
        '
        Me.SesIDLable.BackColor = System.Drawing.SystemColors.Window
        Me.SesIDLable.Text = "1"
        Me.SesIDLable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SesIDLable.Size = New System.Drawing.Size(6, 13)
        Me.SesIDLable.Location = New System.Drawing.Point(76, 19)
        Me.SesIDLable.TabIndex = 6
        Me.SesIDLable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SesIDLable.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SesIDLable.Enabled = True
        Me.SesIDLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.SesIDLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SesIDLable.UseMnemonic = True
        Me.SesIDLable.Visible = True
        Me.SesIDLable.AutoSize = True
        Me.SesIDLable.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SesIDLable.Name = "SesIDLable"
        '
        'SesNameLabel
        '
        Me.SesNameLabel.BackColor = System.Drawing.SystemColors.Window
        Me.SesNameLabel.Text = "SesName"
        Me.SesNameLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SesNameLabel.Size = New System.Drawing.Size(46, 13)
        Me.SesNameLabel.Location = New System.Drawing.Point(99, 40)
        Me.SesNameLabel.TabIndex = 5
        Me.SesNameLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SesNameLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SesNameLabel.Enabled = True
        Me.SesNameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SesNameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SesNameLabel.UseMnemonic = True
        Me.SesNameLabel.Visible = True
        Me.SesNameLabel.AutoSize = True
        Me.SesNameLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SesNameLabel.Name = "SesNameLabel"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.Text = "Source Database:"
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.Location = New System.Drawing.Point(10, 59)
        Me.Label4.TabIndex = 4
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Enabled = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.Text = "Target Database:"
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.Location = New System.Drawing.Point(178, 60)
        Me.Label5.TabIndex = 3
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Enabled = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        '
        'SDBLabel
        '
        Me.SDBLabel.BackColor = System.Drawing.SystemColors.Window
        Me.SDBLabel.Text = "Source"
        Me.SDBLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SDBLabel.Size = New System.Drawing.Size(34, 13)
        Me.SDBLabel.Location = New System.Drawing.Point(120, 59)
        Me.SDBLabel.TabIndex = 2
        Me.SDBLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SDBLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SDBLabel.Enabled = True
        Me.SDBLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SDBLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDBLabel.UseMnemonic = True
        Me.SDBLabel.Visible = True
        Me.SDBLabel.AutoSize = True
        Me.SDBLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SDBLabel.Name = "SDBLabel"
        '
        'DDBLabel
        '
        Me.DDBLabel.BackColor = System.Drawing.SystemColors.Window
        Me.DDBLabel.Text = "Target"
        Me.DDBLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DDBLabel.Size = New System.Drawing.Size(31, 13)
        Me.DDBLabel.Location = New System.Drawing.Point(288, 60)
        Me.DDBLabel.TabIndex = 1
        Me.DDBLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDBLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.DDBLabel.Enabled = True
        Me.DDBLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DDBLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DDBLabel.UseMnemonic = True
        Me.DDBLabel.Visible = True
        Me.DDBLabel.AutoSize = True
        Me.DDBLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DDBLabel.Name = "DDBLabel"
        '
        'CopySessFrm
        '
        Me.Text = "Copy Session"
        Me.ClientSize = New System.Drawing.Size(365, 262)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Icon = CType(resources.GetObject("CopySessFrm.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "CopySessFrm"
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
