<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form14SQL
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = MDIForm1
		MDIForm1.Show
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
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents RowPro As System.Windows.Forms.ProgressBar
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public cdSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents SrcDestLabel As System.Windows.Forms.Label
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    '**NOTE: The following procedure is required by the Windows Form Designer
    '**It can be modified using the Windows Form Designer.  
    '**Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form14SQL))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.Frame5 = New System.Windows.Forms.GroupBox()
Me.RowPro = New System.Windows.Forms.ProgressBar()
Me.Label2 = New System.Windows.Forms.Label()
Me.cdSave = New System.Windows.Forms.SaveFileDialog()
Me.SrcDestLabel = New System.Windows.Forms.Label()
Me.LogTxt = New System.Windows.Forms.RichTextBox()
Me.PictureBox1 = New System.Windows.Forms.PictureBox()
Me.UpgButt = New System.Windows.Forms.Button()
Me.CancelButt = New System.Windows.Forms.Button()
Me.FinishButton = New System.Windows.Forms.Button()
Me.Image1 = New System.Windows.Forms.PictureBox()
Me.Image3 = New System.Windows.Forms.PictureBox()
Me.Image2 = New System.Windows.Forms.PictureBox()
Me.Frame5.SuspendLayout()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'Timer1
'
Me.Timer1.Interval = 1000
'
'Frame5
'
Me.Frame5.BackColor = System.Drawing.SystemColors.Window
Me.Frame5.Controls.Add(Me.RowPro)
Me.Frame5.Controls.Add(Me.Label2)
Me.Frame5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Frame5.Location = New System.Drawing.Point(6, 83)
Me.Frame5.Name = "Frame5"
Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame5.Size = New System.Drawing.Size(541, 66)
Me.Frame5.TabIndex = 25
Me.Frame5.TabStop = False
'
'RowPro
'
Me.RowPro.Location = New System.Drawing.Point(6, 25)
Me.RowPro.Name = "RowPro"
Me.RowPro.Size = New System.Drawing.Size(511, 18)
Me.RowPro.TabIndex = 27
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.BackColor = System.Drawing.SystemColors.Window
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label2.Location = New System.Drawing.Point(6, 46)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(51, 14)
Me.Label2.TabIndex = 28
Me.Label2.Text = "Progress"
'
'SrcDestLabel
'
Me.SrcDestLabel.AutoSize = True
Me.SrcDestLabel.BackColor = System.Drawing.SystemColors.Window
Me.SrcDestLabel.Cursor = System.Windows.Forms.Cursors.Default
Me.SrcDestLabel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SrcDestLabel.ForeColor = System.Drawing.SystemColors.WindowText
Me.SrcDestLabel.Location = New System.Drawing.Point(256, 130)
Me.SrcDestLabel.Name = "SrcDestLabel"
Me.SrcDestLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SrcDestLabel.Size = New System.Drawing.Size(0, 14)
Me.SrcDestLabel.TabIndex = 1
'
'LogTxt
'
Me.LogTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LogTxt.Location = New System.Drawing.Point(5, 155)
Me.LogTxt.Name = "LogTxt"
Me.LogTxt.Size = New System.Drawing.Size(535, 234)
Me.LogTxt.TabIndex = 38
Me.LogTxt.Text = ""
'
'PictureBox1
'
Me.PictureBox1.BackgroundImage = My.Resources.Resources.gray_line
Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
Me.PictureBox1.Location = New System.Drawing.Point(6, 67)
Me.PictureBox1.Name = "PictureBox1"
Me.PictureBox1.Size = New System.Drawing.Size(534, 10)
Me.PictureBox1.TabIndex = 39
Me.PictureBox1.TabStop = False
'
'UpgButt
'
Me.UpgButt.Anchor = System.Windows.Forms.AnchorStyles.Right
Me.UpgButt.BackgroundImage = CType(resources.GetObject("UpgButt.BackgroundImage"), System.Drawing.Image)
Me.UpgButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.UpgButt.ForeColor = System.Drawing.Color.White
Me.UpgButt.Location = New System.Drawing.Point(209, 395)
Me.UpgButt.Name = "UpgButt"
Me.UpgButt.Size = New System.Drawing.Size(129, 37)
Me.UpgButt.TabIndex = 37
Me.UpgButt.Text = "Upgrade"
Me.UpgButt.UseVisualStyleBackColor = True
Me.UpgButt.Visible = False
'
'CancelButt
'
Me.CancelButt.BackgroundImage = CType(resources.GetObject("CancelButt.BackgroundImage"), System.Drawing.Image)
Me.CancelButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.CancelButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.CancelButt.ForeColor = System.Drawing.Color.White
Me.CancelButt.Location = New System.Drawing.Point(15, 396)
Me.CancelButt.Name = "CancelButt"
Me.CancelButt.Size = New System.Drawing.Size(99, 34)
Me.CancelButt.TabIndex = 36
Me.CancelButt.Text = "Cancel"
Me.CancelButt.UseVisualStyleBackColor = True
'
'FinishButton
'
Me.FinishButton.BackgroundImage = CType(resources.GetObject("FinishButton.BackgroundImage"), System.Drawing.Image)
Me.FinishButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.FinishButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.FinishButton.ForeColor = System.Drawing.Color.White
Me.FinishButton.Location = New System.Drawing.Point(438, 396)
Me.FinishButton.Name = "FinishButton"
Me.FinishButton.Size = New System.Drawing.Size(99, 34)
Me.FinishButton.TabIndex = 35
Me.FinishButton.Text = "Finish"
Me.FinishButton.UseVisualStyleBackColor = True
'
'Image1
'
Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
Me.Image1.Location = New System.Drawing.Point(7, 17)
Me.Image1.Name = "Image1"
Me.Image1.Size = New System.Drawing.Size(48, 48)
Me.Image1.TabIndex = 26
Me.Image1.TabStop = False
'
'Image3
'
Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
Me.Image3.Location = New System.Drawing.Point(61, 32)
Me.Image3.Name = "Image3"
Me.Image3.Size = New System.Drawing.Size(139, 36)
Me.Image3.TabIndex = 27
Me.Image3.TabStop = False
'
'Image2
'
Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
Me.Image2.Location = New System.Drawing.Point(0, 0)
Me.Image2.Name = "Image2"
Me.Image2.Size = New System.Drawing.Size(549, 64)
Me.Image2.TabIndex = 28
Me.Image2.TabStop = False
'
'Form14SQL
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.White
Me.ClientSize = New System.Drawing.Size(549, 436)
Me.ControlBox = False
Me.Controls.Add(Me.PictureBox1)
Me.Controls.Add(Me.LogTxt)
Me.Controls.Add(Me.UpgButt)
Me.Controls.Add(Me.CancelButt)
Me.Controls.Add(Me.FinishButton)
Me.Controls.Add(Me.Frame5)
Me.Controls.Add(Me.Image1)
Me.Controls.Add(Me.SrcDestLabel)
Me.Controls.Add(Me.Image3)
Me.Controls.Add(Me.Image2)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Location = New System.Drawing.Point(1, 1)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "Form14SQL"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Frame5.ResumeLayout(False)
Me.Frame5.PerformLayout()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents FinishButton As System.Windows.Forms.Button
    Friend WithEvents CancelButt As System.Windows.Forms.Button
    Friend WithEvents UpgButt As System.Windows.Forms.Button
    Friend WithEvents LogTxt As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox1 As PictureBox
#End Region
End Class
