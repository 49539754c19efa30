<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
        Me.TabIDLabel = New System.Windows.Forms.Label()
        Me.SourceTabName = New System.Windows.Forms.Label()
        Me.DestTabName = New System.Windows.Forms.Label()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.SrcCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SrcType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SrcWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SrcScale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TgtCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TgtType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TgtWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TgtScale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.WhereLbl = New System.Windows.Forms.Label()
        Me.WhereTBox = New System.Windows.Forms.TextBox()
        Me.LoadOptFrame = New System.Windows.Forms.GroupBox()
        Me.LoadOptLbl = New System.Windows.Forms.Label()
        Me.LoadOptCombo = New System.Windows.Forms.ComboBox()
        Me.JustUpdateChk = New System.Windows.Forms.CheckBox()
        Me.DelRowsChk = New System.Windows.Forms.CheckBox()
        Me.KeyDG = New System.Windows.Forms.DataGridView()
        Me.SrcKey = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TgtKey = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.OKButt = New System.Windows.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyDG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LoadOptFrame.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabIDLabel
        '
        Me.TabIDLabel.Location = New System.Drawing.Point(600, 8)
        Me.TabIDLabel.Name = "TabIDLabel"
        Me.TabIDLabel.Size = New System.Drawing.Size(30, 14)
        Me.TabIDLabel.Visible = False
        '
        'SourceTabName
        '
        Me.SourceTabName.BackColor = System.Drawing.Color.Transparent
        Me.SourceTabName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceTabName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.SourceTabName.Location = New System.Drawing.Point(8, 8)
        Me.SourceTabName.Name = "SourceTabName"
        Me.SourceTabName.Size = New System.Drawing.Size(290, 14)
        '
        'DestTabName
        '
        Me.DestTabName.BackColor = System.Drawing.Color.Transparent
        Me.DestTabName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DestTabName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.DestTabName.Location = New System.Drawing.Point(304, 8)
        Me.DestTabName.Name = "DestTabName"
        Me.DestTabName.Size = New System.Drawing.Size(290, 14)
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG.BackgroundColor = System.Drawing.Color.White
        Me.DG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SrcCol, Me.SrcType, Me.SrcWidth, Me.SrcScale, Me.TgtCol, Me.TgtType, Me.TgtWidth, Me.TgtScale, Me.Sel})
        Me.DG.Location = New System.Drawing.Point(8, 28)
        Me.DG.Name = "DG"
        Me.DG.RowHeadersVisible = False
        Me.DG.Size = New System.Drawing.Size(626, 220)
        Me.DG.TabIndex = 0
        '
        'SrcCol
        '
        Me.SrcCol.HeaderText = "Source Column"
        Me.SrcCol.Name = "SrcCol"
        Me.SrcCol.ReadOnly = True
        '
        'SrcType
        '
        Me.SrcType.HeaderText = "Type"
        Me.SrcType.Name = "SrcType"
        Me.SrcType.ReadOnly = True
        Me.SrcType.Width = 70
        '
        'SrcWidth
        '
        Me.SrcWidth.HeaderText = "Width"
        Me.SrcWidth.Name = "SrcWidth"
        Me.SrcWidth.ReadOnly = True
        Me.SrcWidth.Width = 45
        '
        'SrcScale
        '
        Me.SrcScale.HeaderText = "Scale"
        Me.SrcScale.Name = "SrcScale"
        Me.SrcScale.ReadOnly = True
        Me.SrcScale.Width = 45
        '
        'TgtCol
        '
        Me.TgtCol.HeaderText = "Target Column"
        Me.TgtCol.Name = "TgtCol"
        '
        'TgtType
        '
        Me.TgtType.HeaderText = "Type"
        Me.TgtType.Name = "TgtType"
        Me.TgtType.Width = 70
        '
        'TgtWidth
        '
        Me.TgtWidth.HeaderText = "Width"
        Me.TgtWidth.Name = "TgtWidth"
        Me.TgtWidth.Width = 45
        '
        'TgtScale
        '
        Me.TgtScale.HeaderText = "Scale"
        Me.TgtScale.Name = "TgtScale"
        Me.TgtScale.Width = 45
        '
        'Sel
        '
        Me.Sel.HeaderText = "Load"
        Me.Sel.Name = "Sel"
        Me.Sel.Width = 40
        '
        'WhereLbl
        '
        Me.WhereLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WhereLbl.BackColor = System.Drawing.Color.Transparent
        Me.WhereLbl.Location = New System.Drawing.Point(8, 256)
        Me.WhereLbl.Name = "WhereLbl"
        Me.WhereLbl.Size = New System.Drawing.Size(50, 14)
        Me.WhereLbl.Text = "WHERE"
        '
        'WhereTBox
        '
        Me.WhereTBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WhereTBox.Location = New System.Drawing.Point(60, 253)
        Me.WhereTBox.Name = "WhereTBox"
        Me.WhereTBox.Size = New System.Drawing.Size(574, 20)
        Me.WhereTBox.TabIndex = 1
        '
        'LoadOptFrame
        '
        Me.LoadOptFrame.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LoadOptFrame.BackColor = System.Drawing.Color.Transparent
        Me.LoadOptFrame.Controls.Add(Me.LoadOptLbl)
        Me.LoadOptFrame.Controls.Add(Me.LoadOptCombo)
        Me.LoadOptFrame.Controls.Add(Me.JustUpdateChk)
        Me.LoadOptFrame.Controls.Add(Me.DelRowsChk)
        Me.LoadOptFrame.Controls.Add(Me.KeyDG)
        Me.LoadOptFrame.Location = New System.Drawing.Point(8, 278)
        Me.LoadOptFrame.Name = "LoadOptFrame"
        Me.LoadOptFrame.Size = New System.Drawing.Size(626, 142)
        Me.LoadOptFrame.TabStop = False
        Me.LoadOptFrame.Text = "Target Table Exists"
        '
        'LoadOptLbl
        '
        Me.LoadOptLbl.AutoSize = True
        Me.LoadOptLbl.Location = New System.Drawing.Point(8, 22)
        Me.LoadOptLbl.Name = "LoadOptLbl"
        Me.LoadOptLbl.Size = New System.Drawing.Size(66, 14)
        Me.LoadOptLbl.Text = "Load Option"
        '
        'LoadOptCombo
        '
        Me.LoadOptCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LoadOptCombo.Items.AddRange(New Object() {"DROP", "DELETE", "APPEND", "UPSERT", "INSERT"})
        Me.LoadOptCombo.Location = New System.Drawing.Point(90, 19)
        Me.LoadOptCombo.Name = "LoadOptCombo"
        Me.LoadOptCombo.Size = New System.Drawing.Size(120, 22)
        Me.LoadOptCombo.TabIndex = 0
        '
        'JustUpdateChk
        '
        Me.JustUpdateChk.AutoSize = True
        Me.JustUpdateChk.Location = New System.Drawing.Point(11, 50)
        Me.JustUpdateChk.Name = "JustUpdateChk"
        Me.JustUpdateChk.Size = New System.Drawing.Size(263, 18)
        Me.JustUpdateChk.TabIndex = 1
        Me.JustUpdateChk.Text = "UPSERT: Only Update Rows, Insert No New Rows"
        '
        'DelRowsChk
        '
        Me.DelRowsChk.AutoSize = True
        Me.DelRowsChk.Location = New System.Drawing.Point(11, 73)
        Me.DelRowsChk.Name = "DelRowsChk"
        Me.DelRowsChk.Size = New System.Drawing.Size(310, 18)
        Me.DelRowsChk.TabIndex = 2
        Me.DelRowsChk.Text = "UPSERT / INSERT: Delete Target Rows Not in the Source"
        '
        'KeyDG
        '
        Me.KeyDG.AllowUserToAddRows = False
        Me.KeyDG.AllowUserToDeleteRows = False
        Me.KeyDG.BackgroundColor = System.Drawing.Color.White
        Me.KeyDG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SrcKey, Me.TgtKey})
        Me.KeyDG.Location = New System.Drawing.Point(330, 12)
        Me.KeyDG.Name = "KeyDG"
        Me.KeyDG.RowHeadersVisible = False
        Me.KeyDG.Size = New System.Drawing.Size(288, 124)
        Me.KeyDG.TabIndex = 3
        '
        'SrcKey
        '
        Me.SrcKey.HeaderText = "Compare Source"
        Me.SrcKey.Name = "SrcKey"
        Me.SrcKey.Width = 140
        '
        'TgtKey
        '
        Me.TgtKey.HeaderText = "With Target"
        Me.TgtKey.Name = "TgtKey"
        Me.TgtKey.Width = 140
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.CNCLButt)
        Me.GroupBox1.Controls.Add(Me.OKButt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 426)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(642, 50)
        Me.GroupBox1.TabStop = False
        '
        'CNCLButt
        '
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(6, 12)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(92, 34)
        Me.CNCLButt.TabIndex = 2
        Me.CNCLButt.Text = "Cancel"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'OKButt
        '
        Me.OKButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.OKButt.ForeColor = System.Drawing.Color.White
        Me.OKButt.Location = New System.Drawing.Point(542, 12)
        Me.OKButt.Name = "OKButt"
        Me.OKButt.Size = New System.Drawing.Size(92, 34)
        Me.OKButt.TabIndex = 1
        Me.OKButt.Text = "OK"
        Me.OKButt.UseVisualStyleBackColor = False
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CNCLButt
        Me.ClientSize = New System.Drawing.Size(642, 476)
        Me.Controls.Add(Me.TabIDLabel)
        Me.Controls.Add(Me.SourceTabName)
        Me.Controls.Add(Me.DestTabName)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.WhereLbl)
        Me.Controls.Add(Me.WhereTBox)
        Me.Controls.Add(Me.LoadOptFrame)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Column Mapping"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyDG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LoadOptFrame.ResumeLayout(False)
        Me.LoadOptFrame.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabIDLabel As System.Windows.Forms.Label
    Friend WithEvents SourceTabName As System.Windows.Forms.Label
    Friend WithEvents DestTabName As System.Windows.Forms.Label
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents SrcCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrcType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrcWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrcScale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TgtScale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents WhereLbl As System.Windows.Forms.Label
    Friend WithEvents WhereTBox As System.Windows.Forms.TextBox
    Friend WithEvents LoadOptFrame As System.Windows.Forms.GroupBox
    Friend WithEvents LoadOptLbl As System.Windows.Forms.Label
    Friend WithEvents LoadOptCombo As System.Windows.Forms.ComboBox
    Friend WithEvents JustUpdateChk As System.Windows.Forms.CheckBox
    Friend WithEvents DelRowsChk As System.Windows.Forms.CheckBox
    Friend WithEvents KeyDG As System.Windows.Forms.DataGridView
    Friend WithEvents SrcKey As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TgtKey As System.Windows.Forms.DataGridViewComboBoxColumn
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents OKButt As System.Windows.Forms.Button
#End Region
End Class
