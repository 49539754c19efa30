<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackupRepo
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = MDIForm1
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
	Public WithEvents BckDest As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BckDest = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BelvanorButton1 = New System.Windows.Forms.Button()
        Me.BelvanorButton2 = New System.Windows.Forms.Button()
        Me.BelvanorButton3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BckDest
        '
        Me.BckDest.AcceptsReturn = True
        Me.BckDest.BackColor = System.Drawing.Color.White
        Me.BckDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BckDest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BckDest.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BckDest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BckDest.Location = New System.Drawing.Point(19, 74)
        Me.BckDest.MaxLength = 0
        Me.BckDest.Name = "BckDest"
        Me.BckDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BckDest.Size = New System.Drawing.Size(459, 20)
        Me.BckDest.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(18, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(181, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Enter the Backup Destination Folder:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(10, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(156, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Backup Repository"
        '
        'BelvanorButton1
        '
        Me.BelvanorButton1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BelvanorButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BelvanorButton1.ForeColor = System.Drawing.Color.White
        Me.BelvanorButton1.Location = New System.Drawing.Point(484, 70)
        Me.BelvanorButton1.Name = "BelvanorButton1"
        Me.BelvanorButton1.Size = New System.Drawing.Size(30, 26)
        Me.BelvanorButton1.TabIndex = 7
        Me.BelvanorButton1.Text = "..."
        Me.BelvanorButton1.UseVisualStyleBackColor = False
        '
        'BelvanorButton2
        '
        Me.BelvanorButton2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BelvanorButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BelvanorButton2.ForeColor = System.Drawing.Color.White
        Me.BelvanorButton2.Location = New System.Drawing.Point(279, 112)
        Me.BelvanorButton2.Name = "BelvanorButton2"
        Me.BelvanorButton2.Size = New System.Drawing.Size(105, 34)
        Me.BelvanorButton2.TabIndex = 8
        Me.BelvanorButton2.Text = "Cancel"
        Me.BelvanorButton2.UseVisualStyleBackColor = False
        '
        'BelvanorButton3
        '
        Me.BelvanorButton3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BelvanorButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BelvanorButton3.ForeColor = System.Drawing.Color.White
        Me.BelvanorButton3.Location = New System.Drawing.Point(413, 112)
        Me.BelvanorButton3.Name = "BelvanorButton3"
        Me.BelvanorButton3.Size = New System.Drawing.Size(101, 34)
        Me.BelvanorButton3.TabIndex = 9
        Me.BelvanorButton3.Text = "OK"
        Me.BelvanorButton3.UseVisualStyleBackColor = False
        '
        'BackupRepo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.DL45.My.Resources.Resources.new_green_bg
        Me.ClientSize = New System.Drawing.Size(526, 161)
        Me.Controls.Add(Me.BelvanorButton3)
        Me.Controls.Add(Me.BelvanorButton2)
        Me.Controls.Add(Me.BelvanorButton1)
        Me.Controls.Add(Me.BckDest)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(3, 21)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackupRepo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backup Repository"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BelvanorButton1 As System.Windows.Forms.Button
    Friend WithEvents BelvanorButton2 As System.Windows.Forms.Button
    Friend WithEvents BelvanorButton3 As System.Windows.Forms.Button
#End Region
End Class
