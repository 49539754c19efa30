<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5SQL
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
        Me.SrcNam = New System.Windows.Forms.Label()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.SrcCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SrcType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SrcWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SrcScale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.WhereLbl = New System.Windows.Forms.Label()
        Me.WhereTBox = New System.Windows.Forms.TextBox()
        Me.LoadOptLbl = New System.Windows.Forms.Label()
        Me.LoadOptCombo = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.OKButt = New System.Windows.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabIDLabel
        '
        Me.TabIDLabel.Location = New System.Drawing.Point(360, 8)
        Me.TabIDLabel.Name = "TabIDLabel"
        Me.TabIDLabel.Size = New System.Drawing.Size(30, 14)
        Me.TabIDLabel.Visible = False
        '
        'SrcNam
        '
        Me.SrcNam.BackColor = System.Drawing.Color.Transparent
        Me.SrcNam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcNam.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.SrcNam.Location = New System.Drawing.Point(8, 8)
        Me.SrcNam.Name = "SrcNam"
        Me.SrcNam.Size = New System.Drawing.Size(380, 14)
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG.BackgroundColor = System.Drawing.Color.White
        Me.DG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SrcCol, Me.SrcType, Me.SrcWidth, Me.SrcScale, Me.Sel})
        Me.DG.Location = New System.Drawing.Point(8, 28)
        Me.DG.Name = "DG"
        Me.DG.RowHeadersVisible = False
        Me.DG.Size = New System.Drawing.Size(386, 240)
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
        'Sel
        '
        Me.Sel.HeaderText = "Include"
        Me.Sel.Name = "Sel"
        Me.Sel.Width = 50
        '
        'WhereLbl
        '
        Me.WhereLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WhereLbl.BackColor = System.Drawing.Color.Transparent
        Me.WhereLbl.Location = New System.Drawing.Point(8, 276)
        Me.WhereLbl.Name = "WhereLbl"
        Me.WhereLbl.Size = New System.Drawing.Size(50, 14)
        Me.WhereLbl.Text = "WHERE"
        '
        'WhereTBox
        '
        Me.WhereTBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WhereTBox.Location = New System.Drawing.Point(90, 273)
        Me.WhereTBox.Name = "WhereTBox"
        Me.WhereTBox.Size = New System.Drawing.Size(304, 20)
        Me.WhereTBox.TabIndex = 1
        '
        'LoadOptLbl
        '
        Me.LoadOptLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LoadOptLbl.BackColor = System.Drawing.Color.Transparent
        Me.LoadOptLbl.Location = New System.Drawing.Point(8, 302)
        Me.LoadOptLbl.Name = "LoadOptLbl"
        Me.LoadOptLbl.Size = New System.Drawing.Size(80, 14)
        Me.LoadOptLbl.Text = "Load Option"
        '
        'LoadOptCombo
        '
        Me.LoadOptCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LoadOptCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LoadOptCombo.Items.AddRange(New Object() {"CREATE", "CREATEDROP", "DELETE", "APPEND"})
        Me.LoadOptCombo.Location = New System.Drawing.Point(90, 299)
        Me.LoadOptCombo.Name = "LoadOptCombo"
        Me.LoadOptCombo.Size = New System.Drawing.Size(120, 22)
        Me.LoadOptCombo.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.CNCLButt)
        Me.GroupBox1.Controls.Add(Me.OKButt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 334)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 50)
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
        Me.OKButt.Location = New System.Drawing.Point(302, 12)
        Me.OKButt.Name = "OKButt"
        Me.OKButt.Size = New System.Drawing.Size(92, 34)
        Me.OKButt.TabIndex = 1
        Me.OKButt.Text = "OK"
        Me.OKButt.UseVisualStyleBackColor = False
        '
        'Form5SQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CNCLButt
        Me.ClientSize = New System.Drawing.Size(402, 384)
        Me.Controls.Add(Me.TabIDLabel)
        Me.Controls.Add(Me.SrcNam)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.WhereLbl)
        Me.Controls.Add(Me.WhereTBox)
        Me.Controls.Add(Me.LoadOptLbl)
        Me.Controls.Add(Me.LoadOptCombo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form5SQL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Column Selection"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabIDLabel As System.Windows.Forms.Label
    Friend WithEvents SrcNam As System.Windows.Forms.Label
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents SrcCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrcType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrcWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrcScale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents WhereLbl As System.Windows.Forms.Label
    Friend WithEvents WhereTBox As System.Windows.Forms.TextBox
    Friend WithEvents LoadOptLbl As System.Windows.Forms.Label
    Friend WithEvents LoadOptCombo As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents OKButt As System.Windows.Forms.Button
#End Region
End Class
