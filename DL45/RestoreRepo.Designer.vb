<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestoreRepo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public cdOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents BckDest As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.BckDest = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RestoreButt = New System.Windows.Forms.Button()
        Me.CancelButt = New System.Windows.Forms.Button()
        Me.BROW = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BckDest
        '
        Me.BckDest.AcceptsReturn = True
        Me.BckDest.BackColor = System.Drawing.Color.White
        Me.BckDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BckDest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BckDest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BckDest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BckDest.Location = New System.Drawing.Point(13, 118)
        Me.BckDest.MaxLength = 0
        Me.BckDest.Name = "BckDest"
        Me.BckDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BckDest.Size = New System.Drawing.Size(345, 20)
        Me.BckDest.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(14, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(374, 48)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Warning: Restoring the Repository will Overwrite Existing Repository. All Sessi" &
    "ons in current Repository will be Lost. Please ensure that you have taken a Back" &
    "up of Existing Repository"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(14, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(157, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Restore Repository"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(14, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(212, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Enter the Path of the Repository Database:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(157, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Restore Repository"
        '
        'RestoreButt
        '
        Me.RestoreButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.RestoreButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RestoreButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RestoreButt.ForeColor = System.Drawing.Color.White
        Me.RestoreButt.Location = New System.Drawing.Point(302, 157)
        Me.RestoreButt.Name = "RestoreButt"
        Me.RestoreButt.Size = New System.Drawing.Size(93, 30)
        Me.RestoreButt.TabIndex = 37
        Me.RestoreButt.Text = "Restore"
        Me.RestoreButt.UseVisualStyleBackColor = False
        '
        'CancelButt
        '
        Me.CancelButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CancelButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CancelButt.ForeColor = System.Drawing.Color.White
        Me.CancelButt.Location = New System.Drawing.Point(192, 157)
        Me.CancelButt.Name = "CancelButt"
        Me.CancelButt.Size = New System.Drawing.Size(93, 30)
        Me.CancelButt.TabIndex = 38
        Me.CancelButt.Text = "Cancel"
        Me.CancelButt.UseVisualStyleBackColor = False
        '
        'BROW
        '
        Me.BROW.BackgroundImage = My.Resources.Resources.folder_open
        Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BROW.ForeColor = System.Drawing.Color.Black
        Me.BROW.Location = New System.Drawing.Point(364, 116)
        Me.BROW.Name = "BROW"
        Me.BROW.Size = New System.Drawing.Size(24, 25)
        Me.BROW.TabIndex = 39
        Me.BROW.Text = "..."
        Me.BROW.UseVisualStyleBackColor = True
        '
        'RestoreRepo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.ClientSize = New System.Drawing.Size(407, 190)
        Me.Controls.Add(Me.BROW)
        Me.Controls.Add(Me.CancelButt)
        Me.Controls.Add(Me.RestoreButt)
        Me.Controls.Add(Me.BckDest)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(3, 21)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(413, 220)
        Me.MinimizeBox = False
        Me.Name = "RestoreRepo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Restore Repository"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RestoreButt As Button
    Friend WithEvents CancelButt As Button
    Friend WithEvents BROW As Button
End Class
