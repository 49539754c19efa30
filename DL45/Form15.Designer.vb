<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form15
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = DL45.MDIForm1
        MDIForm1.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.CloseButt = New System.Windows.Forms.Button
        Me.HLPButt = New System.Windows.Forms.Button
        Me.DelAllButt = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.RunButt = New System.Windows.Forms.Button
        Me.EditButt = New System.Windows.Forms.Button
        Me.DelButt = New System.Windows.Forms.Button
        Me.VLogButt = New System.Windows.Forms.Button
        Me.ViewTablesButt = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.EditConnButt = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SesDBGrid = New System.Windows.Forms.DataGridView
        Me.Picture1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SesDBGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Controls.Add(Me.CloseButt)
        Me.Picture1.Controls.Add(Me.HLPButt)
        Me.Picture1.Controls.Add(Me.DelAllButt)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(0, 367)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(685, 46)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = True
        '
        'CloseButt
        '
        Me.CloseButt.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CloseButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CloseButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseButt.ForeColor = System.Drawing.Color.White
        Me.CloseButt.Location = New System.Drawing.Point(591, 8)
        Me.CloseButt.Name = "CloseButt"
        Me.CloseButt.Size = New System.Drawing.Size(81, 32)
        Me.CloseButt.TabIndex = 23
        Me.CloseButt.Text = "Close"
        Me.CloseButt.UseVisualStyleBackColor = False
        '
        'HLPButt
        '
        Me.HLPButt.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPButt.ForeColor = System.Drawing.Color.White
        Me.HLPButt.Location = New System.Drawing.Point(493, 7)
        Me.HLPButt.Name = "HLPButt"
        Me.HLPButt.Size = New System.Drawing.Size(81, 32)
        Me.HLPButt.TabIndex = 22
        Me.HLPButt.Text = "Help"
        Me.HLPButt.UseVisualStyleBackColor = False
        '
        'DelAllButt
        '
        Me.DelAllButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.DelAllButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DelAllButt.ForeColor = System.Drawing.Color.SandyBrown
        Me.DelAllButt.Location = New System.Drawing.Point(10, 8)
        Me.DelAllButt.Name = "DelAllButt"
        Me.DelAllButt.Size = New System.Drawing.Size(95, 32)
        Me.DelAllButt.TabIndex = 21
        Me.DelAllButt.Text = "Delete All"
        Me.DelAllButt.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(103, 24)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Sessions"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(548, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(87, 14)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "No of Sessions :"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(641, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(13, 14)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "0"
        '
        'RunButt
        '
        Me.RunButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.RunButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RunButt.ForeColor = System.Drawing.Color.White
        Me.RunButt.Location = New System.Drawing.Point(3, 38)
        Me.RunButt.Name = "RunButt"
        Me.RunButt.Size = New System.Drawing.Size(69, 32)
        Me.RunButt.TabIndex = 28
        Me.RunButt.Text = "Run"
        Me.RunButt.UseVisualStyleBackColor = False
        '
        'EditButt
        '
        Me.EditButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.EditButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.EditButt.ForeColor = System.Drawing.Color.White
        Me.EditButt.Location = New System.Drawing.Point(73, 38)
        Me.EditButt.Name = "EditButt"
        Me.EditButt.Size = New System.Drawing.Size(69, 32)
        Me.EditButt.TabIndex = 29
        Me.EditButt.Text = "Edit"
        Me.EditButt.UseVisualStyleBackColor = False
        '
        'DelButt
        '
        Me.DelButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.DelButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DelButt.ForeColor = System.Drawing.Color.White
        Me.DelButt.Location = New System.Drawing.Point(143, 38)
        Me.DelButt.Name = "DelButt"
        Me.DelButt.Size = New System.Drawing.Size(69, 32)
        Me.DelButt.TabIndex = 30
        Me.DelButt.Text = "Delete"
        Me.DelButt.UseVisualStyleBackColor = False
        '
        'VLogButt
        '
        Me.VLogButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.VLogButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.VLogButt.ForeColor = System.Drawing.Color.White
        Me.VLogButt.Location = New System.Drawing.Point(213, 38)
        Me.VLogButt.Name = "VLogButt"
        Me.VLogButt.Size = New System.Drawing.Size(69, 32)
        Me.VLogButt.TabIndex = 31
        Me.VLogButt.Text = "View Log"
        Me.VLogButt.UseVisualStyleBackColor = False
        '
        'ViewTablesButt
        '
        Me.ViewTablesButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ViewTablesButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ViewTablesButt.ForeColor = System.Drawing.Color.White
        Me.ViewTablesButt.Location = New System.Drawing.Point(288, 38)
        Me.ViewTablesButt.Name = "ViewTablesButt"
        Me.ViewTablesButt.Size = New System.Drawing.Size(93, 32)
        Me.ViewTablesButt.TabIndex = 32
        Me.ViewTablesButt.Text = "View Tables"
        Me.ViewTablesButt.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.Panel1.Controls.Add(Me.EditConnButt)
        Me.Panel1.Controls.Add(Me.ViewTablesButt)
        Me.Panel1.Controls.Add(Me.VLogButt)
        Me.Panel1.Controls.Add(Me.DelButt)
        Me.Panel1.Controls.Add(Me.EditButt)
        Me.Panel1.Controls.Add(Me.RunButt)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(685, 73)
        Me.Panel1.TabIndex = 12
        '
        'EditConnButt
        '
        Me.EditConnButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.EditConnButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.EditConnButt.ForeColor = System.Drawing.Color.White
        Me.EditConnButt.Location = New System.Drawing.Point(387, 38)
        Me.EditConnButt.Name = "EditConnButt"
        Me.EditConnButt.Size = New System.Drawing.Size(111, 32)
        Me.EditConnButt.TabIndex = 33
        Me.EditConnButt.Text = "Edit Connection"
        Me.EditConnButt.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SesDBGrid)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(685, 294)
        Me.Panel2.TabIndex = 13
        '
        'SesDBGrid
        '
        Me.SesDBGrid.AllowUserToAddRows = False
        Me.SesDBGrid.AllowUserToDeleteRows = False
        Me.SesDBGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SesDBGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SesDBGrid.Location = New System.Drawing.Point(0, 0)
        Me.SesDBGrid.Name = "SesDBGrid"
        Me.SesDBGrid.Size = New System.Drawing.Size(685, 294)
        Me.SesDBGrid.TabIndex = 0
        '
        'Form15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.TestBG1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(685, 413)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Picture1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "Form15"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Data Loader: Saved Sessions"
        Me.Picture1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.SesDBGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents CloseButt As System.Windows.Forms.Button
    Friend WithEvents HLPButt As System.Windows.Forms.Button
    Friend WithEvents DelAllButt As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RunButt As System.Windows.Forms.Button
    Friend WithEvents EditButt As System.Windows.Forms.Button
    Friend WithEvents DelButt As System.Windows.Forms.Button
    Friend WithEvents VLogButt As System.Windows.Forms.Button
    Friend WithEvents ViewTablesButt As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SesDBGrid As System.Windows.Forms.DataGridView
    Friend WithEvents EditConnButt As System.Windows.Forms.Button
#End Region
End Class
