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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.OKButt = New System.Windows.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.DG.Size = New System.Drawing.Size(626, 300)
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.CNCLButt)
        Me.GroupBox1.Controls.Add(Me.OKButt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 334)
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
        Me.ClientSize = New System.Drawing.Size(642, 384)
        Me.Controls.Add(Me.TabIDLabel)
        Me.Controls.Add(Me.SourceTabName)
        Me.Controls.Add(Me.DestTabName)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Column Mapping"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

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
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents OKButt As System.Windows.Forms.Button
#End Region
End Class
