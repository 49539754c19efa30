<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvertViewsFrm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub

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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SrcFrame = New System.Windows.Forms.GroupBox()
        Me.SrcOracleOpt = New System.Windows.Forms.RadioButton()
        Me.SrcMSSQLOpt = New System.Windows.Forms.RadioButton()
        Me.SrcMySQLOpt = New System.Windows.Forms.RadioButton()
        Me.TgtFrame = New System.Windows.Forms.GroupBox()
        Me.SQLFileChk = New System.Windows.Forms.CheckBox()
        Me.TgtOracleOpt = New System.Windows.Forms.RadioButton()
        Me.TgtMSSQLOpt = New System.Windows.Forms.RadioButton()
        Me.TgtMySQLOpt = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.BCK = New System.Windows.Forms.Button()
        Me.NXT = New System.Windows.Forms.Button()
        Me.SrcFrame.SuspendLayout()
        Me.TgtFrame.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateGray
        Me.Label2.Location = New System.Drawing.Point(28, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Convert Views"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(27, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Please Select Source and Target Database Types and Click Next"
        '
        'SrcFrame
        '
        Me.SrcFrame.BackColor = System.Drawing.Color.Transparent
        Me.SrcFrame.Controls.Add(Me.SrcOracleOpt)
        Me.SrcFrame.Controls.Add(Me.SrcMSSQLOpt)
        Me.SrcFrame.Controls.Add(Me.SrcMySQLOpt)
        Me.SrcFrame.Location = New System.Drawing.Point(30, 90)
        Me.SrcFrame.Name = "SrcFrame"
        Me.SrcFrame.Size = New System.Drawing.Size(220, 130)
        Me.SrcFrame.TabIndex = 2
        Me.SrcFrame.TabStop = False
        Me.SrcFrame.Text = "Source Database Type"
        '
        'SrcMySQLOpt
        '
        Me.SrcMySQLOpt.AutoSize = True
        Me.SrcMySQLOpt.Checked = True
        Me.SrcMySQLOpt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcMySQLOpt.Location = New System.Drawing.Point(16, 25)
        Me.SrcMySQLOpt.Name = "SrcMySQLOpt"
        Me.SrcMySQLOpt.Size = New System.Drawing.Size(62, 20)
        Me.SrcMySQLOpt.TabIndex = 0
        Me.SrcMySQLOpt.TabStop = True
        Me.SrcMySQLOpt.Text = "MySQL"
        '
        'SrcMSSQLOpt
        '
        Me.SrcMSSQLOpt.AutoSize = True
        Me.SrcMSSQLOpt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcMSSQLOpt.Location = New System.Drawing.Point(16, 55)
        Me.SrcMSSQLOpt.Name = "SrcMSSQLOpt"
        Me.SrcMSSQLOpt.Size = New System.Drawing.Size(122, 20)
        Me.SrcMSSQLOpt.TabIndex = 1
        Me.SrcMSSQLOpt.Text = "MS SQL Server"
        '
        'SrcOracleOpt
        '
        Me.SrcOracleOpt.AutoSize = True
        Me.SrcOracleOpt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcOracleOpt.Location = New System.Drawing.Point(16, 85)
        Me.SrcOracleOpt.Name = "SrcOracleOpt"
        Me.SrcOracleOpt.Size = New System.Drawing.Size(62, 20)
        Me.SrcOracleOpt.TabIndex = 2
        Me.SrcOracleOpt.Text = "Oracle"
        '
        'TgtFrame
        '
        Me.TgtFrame.BackColor = System.Drawing.Color.Transparent
        Me.TgtFrame.Controls.Add(Me.SQLFileChk)
        Me.TgtFrame.Controls.Add(Me.TgtOracleOpt)
        Me.TgtFrame.Controls.Add(Me.TgtMSSQLOpt)
        Me.TgtFrame.Controls.Add(Me.TgtMySQLOpt)
        Me.TgtFrame.Location = New System.Drawing.Point(300, 90)
        Me.TgtFrame.Name = "TgtFrame"
        Me.TgtFrame.Size = New System.Drawing.Size(220, 160)
        Me.TgtFrame.TabIndex = 3
        Me.TgtFrame.TabStop = False
        Me.TgtFrame.Text = "Target Database Type"
        '
        'TgtMySQLOpt
        '
        Me.TgtMySQLOpt.AutoSize = True
        Me.TgtMySQLOpt.Checked = True
        Me.TgtMySQLOpt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtMySQLOpt.Location = New System.Drawing.Point(16, 25)
        Me.TgtMySQLOpt.Name = "TgtMySQLOpt"
        Me.TgtMySQLOpt.Size = New System.Drawing.Size(62, 20)
        Me.TgtMySQLOpt.TabIndex = 0
        Me.TgtMySQLOpt.TabStop = True
        Me.TgtMySQLOpt.Text = "MySQL"
        '
        'TgtMSSQLOpt
        '
        Me.TgtMSSQLOpt.AutoSize = True
        Me.TgtMSSQLOpt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtMSSQLOpt.Location = New System.Drawing.Point(16, 55)
        Me.TgtMSSQLOpt.Name = "TgtMSSQLOpt"
        Me.TgtMSSQLOpt.Size = New System.Drawing.Size(122, 20)
        Me.TgtMSSQLOpt.TabIndex = 1
        Me.TgtMSSQLOpt.Text = "MS SQL Server"
        '
        'TgtOracleOpt
        '
        Me.TgtOracleOpt.AutoSize = True
        Me.TgtOracleOpt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtOracleOpt.Location = New System.Drawing.Point(16, 85)
        Me.TgtOracleOpt.Name = "TgtOracleOpt"
        Me.TgtOracleOpt.Size = New System.Drawing.Size(62, 20)
        Me.TgtOracleOpt.TabIndex = 2
        Me.TgtOracleOpt.Text = "Oracle"
        '
        'SQLFileChk
        '
        Me.SQLFileChk.AutoSize = True
        Me.SQLFileChk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SQLFileChk.Location = New System.Drawing.Point(16, 120)
        Me.SQLFileChk.Name = "SQLFileChk"
        Me.SQLFileChk.Size = New System.Drawing.Size(150, 20)
        Me.SQLFileChk.TabIndex = 3
        Me.SQLFileChk.Text = "Save to a SQL File"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.CNCL)
        Me.Frame2.Controls.Add(Me.BCK)
        Me.Frame2.Controls.Add(Me.NXT)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame2.Location = New System.Drawing.Point(0, 371)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(549, 49)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        '
        'CNCL
        '
        Me.CNCL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CNCL.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CNCL.Location = New System.Drawing.Point(12, 11)
        Me.CNCL.Name = "CNCL"
        Me.CNCL.Size = New System.Drawing.Size(81, 32)
        Me.CNCL.TabIndex = 2
        Me.CNCL.Text = "Cancel"
        Me.CNCL.UseVisualStyleBackColor = False
        '
        'BCK
        '
        Me.BCK.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCK.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.BCK.Location = New System.Drawing.Point(355, 11)
        Me.BCK.Name = "BCK"
        Me.BCK.Size = New System.Drawing.Size(81, 32)
        Me.BCK.TabIndex = 1
        Me.BCK.Text = "Back"
        Me.BCK.UseVisualStyleBackColor = False
        '
        'NXT
        '
        Me.NXT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NXT.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.NXT.Location = New System.Drawing.Point(456, 11)
        Me.NXT.Name = "NXT"
        Me.NXT.Size = New System.Drawing.Size(81, 32)
        Me.NXT.TabIndex = 0
        Me.NXT.Text = "Next"
        Me.NXT.UseVisualStyleBackColor = False
        '
        'ConvertViewsFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(549, 420)
        Me.ControlBox = False
        Me.Controls.Add(Me.TgtFrame)
        Me.Controls.Add(Me.SrcFrame)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConvertViewsFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Convert Views"
        Me.SrcFrame.ResumeLayout(False)
        Me.SrcFrame.PerformLayout()
        Me.TgtFrame.ResumeLayout(False)
        Me.TgtFrame.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SrcFrame As System.Windows.Forms.GroupBox
    Friend WithEvents SrcMySQLOpt As System.Windows.Forms.RadioButton
    Friend WithEvents SrcMSSQLOpt As System.Windows.Forms.RadioButton
    Friend WithEvents SrcOracleOpt As System.Windows.Forms.RadioButton
    Friend WithEvents TgtFrame As System.Windows.Forms.GroupBox
    Friend WithEvents TgtMySQLOpt As System.Windows.Forms.RadioButton
    Friend WithEvents TgtMSSQLOpt As System.Windows.Forms.RadioButton
    Friend WithEvents TgtOracleOpt As System.Windows.Forms.RadioButton
    Friend WithEvents SQLFileChk As System.Windows.Forms.CheckBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents BCK As System.Windows.Forms.Button
    Friend WithEvents NXT As System.Windows.Forms.Button
End Class
