<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewTables
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewTables))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DDBLabel = New System.Windows.Forms.Label()
        Me.SDBLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SesNameLabel = New System.Windows.Forms.Label()
        Me.SesIDLable = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CloseButt = New System.Windows.Forms.Button()
        Me.RemoveTablesButt = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.DDBLabel)
        Me.Panel1.Controls.Add(Me.SDBLabel)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.SesNameLabel)
        Me.Panel1.Controls.Add(Me.SesIDLable)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(336, 93)
        Me.Panel1.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(12, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(167, 14)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "List of Tables in this Session"
        '
        'DDBLabel
        '
        Me.DDBLabel.AutoSize = True
        Me.DDBLabel.BackColor = System.Drawing.SystemColors.Window
        Me.DDBLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DDBLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDBLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DDBLabel.Location = New System.Drawing.Point(290, 49)
        Me.DDBLabel.Name = "DDBLabel"
        Me.DDBLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DDBLabel.Size = New System.Drawing.Size(38, 14)
        Me.DDBLabel.TabIndex = 19
        Me.DDBLabel.Text = "Target"
        '
        'SDBLabel
        '
        Me.SDBLabel.AutoSize = True
        Me.SDBLabel.BackColor = System.Drawing.SystemColors.Window
        Me.SDBLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SDBLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SDBLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SDBLabel.Location = New System.Drawing.Point(122, 48)
        Me.SDBLabel.Name = "SDBLabel"
        Me.SDBLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDBLabel.Size = New System.Drawing.Size(42, 14)
        Me.SDBLabel.TabIndex = 18
        Me.SDBLabel.Text = "Source"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(180, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(99, 14)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Target Database:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(102, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Source Database:"
        '
        'SesNameLabel
        '
        Me.SesNameLabel.AutoSize = True
        Me.SesNameLabel.BackColor = System.Drawing.SystemColors.Window
        Me.SesNameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SesNameLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SesNameLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SesNameLabel.Location = New System.Drawing.Point(101, 29)
        Me.SesNameLabel.Name = "SesNameLabel"
        Me.SesNameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SesNameLabel.Size = New System.Drawing.Size(53, 14)
        Me.SesNameLabel.TabIndex = 15
        Me.SesNameLabel.Text = "SesName"
        '
        'SesIDLable
        '
        Me.SesIDLable.AutoSize = True
        Me.SesIDLable.BackColor = System.Drawing.SystemColors.Window
        Me.SesIDLable.Cursor = System.Windows.Forms.Cursors.Default
        Me.SesIDLable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SesIDLable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SesIDLable.Location = New System.Drawing.Point(77, 9)
        Me.SesIDLable.Name = "SesIDLable"
        Me.SesIDLable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SesIDLable.Size = New System.Drawing.Size(13, 14)
        Me.SesIDLable.TabIndex = 14
        Me.SesIDLable.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(12, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 14)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Session Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(68, 14)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Session ID:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CloseButt)
        Me.Panel2.Controls.Add(Me.RemoveTablesButt)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(249, 93)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 201)
        Me.Panel2.TabIndex = 41
        '
        'CloseButt
        '
        Me.CloseButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButt.BackgroundImage = CType(resources.GetObject("CloseButt.BackgroundImage"), System.Drawing.Image)
        Me.CloseButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseButt.ForeColor = System.Drawing.Color.White
        Me.CloseButt.Location = New System.Drawing.Point(3, 161)
        Me.CloseButt.Name = "CloseButt"
        Me.CloseButt.Size = New System.Drawing.Size(87, 33)
        Me.CloseButt.TabIndex = 41
        Me.CloseButt.Text = "Close"
        Me.CloseButt.UseVisualStyleBackColor = True
        '
        'RemoveTablesButt
        '
        Me.RemoveTablesButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemoveTablesButt.BackgroundImage = CType(resources.GetObject("RemoveTablesButt.BackgroundImage"), System.Drawing.Image)
        Me.RemoveTablesButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RemoveTablesButt.ForeColor = System.Drawing.Color.BurlyWood
        Me.RemoveTablesButt.Location = New System.Drawing.Point(3, 116)
        Me.RemoveTablesButt.Name = "RemoveTablesButt"
        Me.RemoveTablesButt.Size = New System.Drawing.Size(87, 33)
        Me.RemoveTablesButt.TabIndex = 40
        Me.RemoveTablesButt.Text = "Remove"
        Me.RemoveTablesButt.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.List1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 93)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(249, 201)
        Me.Panel3.TabIndex = 42
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 14
        Me.List1.Location = New System.Drawing.Point(0, 0)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.List1.Size = New System.Drawing.Size(249, 198)
        Me.List1.TabIndex = 1
        '
        'ViewTables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(336, 294)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewTables"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "View Tables "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents DDBLabel As System.Windows.Forms.Label
    Public WithEvents SDBLabel As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents SesNameLabel As System.Windows.Forms.Label
    Public WithEvents SesIDLable As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CloseButt As System.Windows.Forms.Button
    Friend WithEvents RemoveTablesButt As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public ToolTip1 As System.Windows.Forms.ToolTip
End Class
