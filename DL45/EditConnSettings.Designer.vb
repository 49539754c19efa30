<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditConnSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SrcConnTB = New System.Windows.Forms.TextBox()
        Me.TgtConnTB = New System.Windows.Forms.TextBox()
        Me.SesNameLabel = New System.Windows.Forms.Label()
        Me.SesIDLable = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TgtGroupBox = New System.Windows.Forms.GroupBox()
        Me.SrcGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TgtGroupBox.SuspendLayout()
        Me.SrcGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(522, 203)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(203, 38)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.DarkSlateGray
        Me.OK_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OK_Button.Enabled = False
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.ForeColor = System.Drawing.Color.White
        Me.OK_Button.Location = New System.Drawing.Point(7, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(86, 31)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Save"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.ForeColor = System.Drawing.Color.White
        Me.Cancel_Button.Location = New System.Drawing.Point(109, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(85, 31)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'SrcConnTB
        '
        Me.SrcConnTB.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.SrcConnTB.Location = New System.Drawing.Point(6, 19)
        Me.SrcConnTB.Name = "SrcConnTB"
        Me.SrcConnTB.Size = New System.Drawing.Size(697, 20)
        Me.SrcConnTB.TabIndex = 1
        '
        'TgtConnTB
        '
        Me.TgtConnTB.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtConnTB.Location = New System.Drawing.Point(6, 19)
        Me.TgtConnTB.Name = "TgtConnTB"
        Me.TgtConnTB.Size = New System.Drawing.Size(697, 20)
        Me.TgtConnTB.TabIndex = 2
        '
        'SesNameLabel
        '
        Me.SesNameLabel.AutoSize = True
        Me.SesNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.SesNameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SesNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SesNameLabel.ForeColor = System.Drawing.Color.SlateGray
        Me.SesNameLabel.Location = New System.Drawing.Point(276, 11)
        Me.SesNameLabel.Name = "SesNameLabel"
        Me.SesNameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SesNameLabel.Size = New System.Drawing.Size(69, 15)
        Me.SesNameLabel.TabIndex = 15
        Me.SesNameLabel.Text = "SesName"
        '
        'SesIDLable
        '
        Me.SesIDLable.AutoSize = True
        Me.SesIDLable.BackColor = System.Drawing.Color.Transparent
        Me.SesIDLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.SesIDLable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SesIDLable.ForeColor = System.Drawing.Color.SlateGray
        Me.SesIDLable.Location = New System.Drawing.Point(108, 11)
        Me.SesIDLable.Name = "SesIDLable"
        Me.SesIDLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SesIDLable.Size = New System.Drawing.Size(15, 15)
        Me.SesIDLable.TabIndex = 14
        Me.SesIDLable.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(166, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(104, 15)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Session Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SlateGray
        Me.Label6.Location = New System.Drawing.Point(15, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Session ID:"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(13, 203)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 30)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Reset"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TgtGroupBox
        '
        Me.TgtGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.TgtGroupBox.Controls.Add(Me.TgtConnTB)
        Me.TgtGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtGroupBox.ForeColor = System.Drawing.Color.SlateGray
        Me.TgtGroupBox.Location = New System.Drawing.Point(13, 105)
        Me.TgtGroupBox.Name = "TgtGroupBox"
        Me.TgtGroupBox.Size = New System.Drawing.Size(709, 52)
        Me.TgtGroupBox.TabIndex = 21
        Me.TgtGroupBox.TabStop = False
        Me.TgtGroupBox.Text = "( Target Connection String )"
        '
        'SrcGroupBox
        '
        Me.SrcGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.SrcGroupBox.Controls.Add(Me.SrcConnTB)
        Me.SrcGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcGroupBox.ForeColor = System.Drawing.Color.SlateGray
        Me.SrcGroupBox.Location = New System.Drawing.Point(12, 39)
        Me.SrcGroupBox.Name = "SrcGroupBox"
        Me.SrcGroupBox.Size = New System.Drawing.Size(709, 52)
        Me.SrcGroupBox.TabIndex = 22
        Me.SrcGroupBox.TabStop = False
        Me.SrcGroupBox.Text = "( Source Connection String )"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(538, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Please Change Username, Password and Host address  only. Changing other setting" &
    "s may invalidate the Session"
        '
        'EditConnSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.DL45.My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(737, 245)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SrcGroupBox)
        Me.Controls.Add(Me.TgtGroupBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SesNameLabel)
        Me.Controls.Add(Me.SesIDLable)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditConnSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Connection Strings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TgtGroupBox.ResumeLayout(False)
        Me.TgtGroupBox.PerformLayout()
        Me.SrcGroupBox.ResumeLayout(False)
        Me.SrcGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents SrcConnTB As TextBox
    Friend WithEvents TgtConnTB As TextBox
    Public WithEvents SesNameLabel As Label
    Public WithEvents SesIDLable As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents TgtGroupBox As GroupBox
    Friend WithEvents SrcGroupBox As GroupBox
    Friend WithEvents Label1 As Label
End Class
