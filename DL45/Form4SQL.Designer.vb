<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4SQL
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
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
    Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4SQL))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HLPButt = New System.Windows.Forms.Button()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.BCKButt = New System.Windows.Forms.Button()
        Me.NXTButt = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Picture1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(4, 300)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(89, 43)
        Me.CheckBox1.TabIndex = 21
        Me.CheckBox1.Text = "Don't Import Rows"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Check it if you just want to generate DDL Statements")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Controls.Add(Me.CheckBox1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(100, 350)
        Me.Picture1.TabIndex = 1
        Me.Picture1.TabStop = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(1, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(100, 100)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Please Click The Columns Button to filter Columns, Specify WHERE Condition and L" &
    "oading Options"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(99, 85)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "This forms shows the Selected Source tables."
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 350)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(544, 54)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'HLPButt
        '
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPButt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.HLPButt.ForeColor = System.Drawing.Color.Lime
        Me.HLPButt.Location = New System.Drawing.Point(121, 7)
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Colbutt.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Colbutt1.bmp")
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.AllowUserToResizeRows = False
        Me.DG.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.DG.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG.Location = New System.Drawing.Point(100, 0)
        Me.DG.Name = "DG"
        Me.DG.Size = New System.Drawing.Size(444, 350)
        Me.DG.TabIndex = 34
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DG)
        Me.Panel1.Controls.Add(Me.Picture1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 350)
        Me.Panel1.TabIndex = 35
        '
        'Form4SQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(544, 404)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(3, 22)
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4SQL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Source and Destination Tables"
        Me.Picture1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HLPButt As System.Windows.Forms.Button
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents BCKButt As System.Windows.Forms.Button
    Friend WithEvents NXTButt As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
#End Region
End Class
