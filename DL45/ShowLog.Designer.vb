<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowLog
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
        Me.LogTxt = New System.Windows.Forms.RichTextBox()
        Me.CloseButt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LogTxt
        '
        Me.LogTxt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogTxt.BackColor = System.Drawing.Color.White
        Me.LogTxt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogTxt.Location = New System.Drawing.Point(8, 8)
        Me.LogTxt.Name = "LogTxt"
        Me.LogTxt.ReadOnly = True
        Me.LogTxt.Size = New System.Drawing.Size(584, 370)
        Me.LogTxt.TabIndex = 0
        Me.LogTxt.Text = ""
        Me.LogTxt.WordWrap = False
        '
        'CloseButt
        '
        Me.CloseButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CloseButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButt.ForeColor = System.Drawing.Color.White
        Me.CloseButt.Location = New System.Drawing.Point(487, 386)
        Me.CloseButt.Name = "CloseButt"
        Me.CloseButt.Size = New System.Drawing.Size(105, 34)
        Me.CloseButt.TabIndex = 1
        Me.CloseButt.Text = "Close"
        Me.CloseButt.UseVisualStyleBackColor = False
        '
        'ShowLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.DL45.My.Resources.Resources.light_blue_background
        Me.ClientSize = New System.Drawing.Size(600, 428)
        Me.Controls.Add(Me.CloseButt)
        Me.Controls.Add(Me.LogTxt)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "ShowLog"
        Me.ShowInTaskbar = False
        Me.Text = "Session Log"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogTxt As System.Windows.Forms.RichTextBox
    Friend WithEvents CloseButt As System.Windows.Forms.Button
#End Region
End Class
