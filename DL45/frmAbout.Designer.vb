<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.EditionLabel = New System.Windows.Forms.Label()
        Me.CloseButt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.Color.Transparent
        Me.NameLabel.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.SlateGray
        Me.NameLabel.Location = New System.Drawing.Point(18, 18)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(120, 22)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "Data Loader"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Location = New System.Drawing.Point(20, 55)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(45, 14)
        Me.VersionLabel.TabIndex = 1
        Me.VersionLabel.Text = "Version"
        '
        'EditionLabel
        '
        Me.EditionLabel.AutoSize = True
        Me.EditionLabel.BackColor = System.Drawing.Color.Transparent
        Me.EditionLabel.Location = New System.Drawing.Point(20, 78)
        Me.EditionLabel.Name = "EditionLabel"
        Me.EditionLabel.Size = New System.Drawing.Size(41, 14)
        Me.EditionLabel.TabIndex = 2
        Me.EditionLabel.Text = "Edition"
        '
        'CloseButt
        '
        Me.CloseButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CloseButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButt.ForeColor = System.Drawing.Color.White
        Me.CloseButt.Location = New System.Drawing.Point(223, 110)
        Me.CloseButt.Name = "CloseButt"
        Me.CloseButt.Size = New System.Drawing.Size(105, 34)
        Me.CloseButt.TabIndex = 3
        Me.CloseButt.Text = "Close"
        Me.CloseButt.UseVisualStyleBackColor = False
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.DL45.My.Resources.Resources.light_blue_background
        Me.ClientSize = New System.Drawing.Size(342, 158)
        Me.Controls.Add(Me.CloseButt)
        Me.Controls.Add(Me.EditionLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Data Loader"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents EditionLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButt As System.Windows.Forms.Button
#End Region
End Class
