<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrialSplash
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
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrialSplash))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.ShahButton1 = New System.Windows.Forms.Button
		Me.ShahButton2 = New System.Windows.Forms.Button
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(275, 2)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(285, 32)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Data Loader Ver.  4.5"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(77, Byte), Integer))
		Me.Label1.Location = New System.Drawing.Point(27, 348)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(162, 24)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Example Software"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(77, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(-2, 347)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(42, 22)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "©"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(0, -1)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(565, 405)
		Me.Image1.TabIndex = 6
		Me.Image1.TabStop = False
		'
		'ShahButton1
		'
		Me.ShahButton1.BackgroundImage = CType(resources.GetObject("ShahButton1.BackgroundImage"), System.Drawing.Image)
		Me.ShahButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ShahButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ShahButton1.ForeColor = System.Drawing.Color.White
		Me.ShahButton1.Location = New System.Drawing.Point(413, 378)
		Me.ShahButton1.Name = "ShahButton1"
		Me.ShahButton1.Size = New System.Drawing.Size(140, 43)
		Me.ShahButton1.TabIndex = 18
		Me.ShahButton1.Text = "Buy It"
		Me.ShahButton1.UseVisualStyleBackColor = True
		'
		'ShahButton2
		'
		Me.ShahButton2.BackgroundImage = CType(resources.GetObject("ShahButton2.BackgroundImage"), System.Drawing.Image)
		Me.ShahButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ShahButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ShahButton2.ForeColor = System.Drawing.Color.White
		Me.ShahButton2.Location = New System.Drawing.Point(267, 378)
		Me.ShahButton2.Name = "ShahButton2"
		Me.ShahButton2.Size = New System.Drawing.Size(140, 43)
		Me.ShahButton2.TabIndex = 19
		Me.ShahButton2.Text = "Continue Evaluation"
		Me.ShahButton2.UseVisualStyleBackColor = True
		'
		'frmTrialSplash
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.ClientSize = New System.Drawing.Size(565, 431)
		Me.ControlBox = False
		Me.Controls.Add(Me.ShahButton2)
		Me.Controls.Add(Me.ShahButton1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Image1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(15, 92)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTrialSplash"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents ShahButton1 As System.Windows.Forms.Button
    Friend WithEvents ShahButton2 As System.Windows.Forms.Button
#End Region 
End Class
