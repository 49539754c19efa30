<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MapErrForm
	Inherits System.Windows.Forms.Form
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
	Public ToolTip1 As ToolTip
	Public WithEvents t1 As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.OKButt = New System.Windows.Forms.Button()
        Me.IgnoreButt = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        't1
        '
        Me.t1.AcceptsReturn = True
        Me.t1.BackColor = System.Drawing.Color.White
        Me.t1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.t1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.t1.Location = New System.Drawing.Point(0, 0)
        Me.t1.MaxLength = 0
        Me.t1.Multiline = True
        Me.t1.Name = "t1"
        Me.t1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t1.Size = New System.Drawing.Size(449, 168)
        Me.t1.TabIndex = 0
        '
        'OKButt
        '
        Me.OKButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.OKButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OKButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OKButt.ForeColor = System.Drawing.Color.White
        Me.OKButt.Location = New System.Drawing.Point(352, 5)
        Me.OKButt.Name = "OKButt"
        Me.OKButt.Size = New System.Drawing.Size(85, 32)
        Me.OKButt.TabIndex = 34
        Me.OKButt.Text = "OK"
        Me.OKButt.UseVisualStyleBackColor = False
        '
        'IgnoreButt
        '
        Me.IgnoreButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IgnoreButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.IgnoreButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IgnoreButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IgnoreButt.ForeColor = System.Drawing.Color.White
        Me.IgnoreButt.Location = New System.Drawing.Point(261, 5)
        Me.IgnoreButt.Name = "IgnoreButt"
        Me.IgnoreButt.Size = New System.Drawing.Size(85, 32)
        Me.IgnoreButt.TabIndex = 35
        Me.IgnoreButt.Text = "Ignore"
        Me.IgnoreButt.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.IgnoreButt)
        Me.Panel1.Controls.Add(Me.OKButt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(449, 43)
        Me.Panel1.TabIndex = 36
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.t1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(449, 168)
        Me.Panel2.TabIndex = 37
        '
        'MapErrForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(449, 211)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "MapErrForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Loader: Column Mapping Errors"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents OKButt As System.Windows.Forms.Button
	Friend WithEvents IgnoreButt As System.Windows.Forms.Button
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
#End Region
End Class
