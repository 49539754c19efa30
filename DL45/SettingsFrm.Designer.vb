<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsFrm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LoadOptCombo = New System.Windows.Forms.ComboBox()
        Me.ConsChk = New System.Windows.Forms.CheckBox()
        Me.IndChk = New System.Windows.Forms.CheckBox()
        Me.ImpDefValChk = New System.Windows.Forms.CheckBox()
        Me.JustUpdateChk = New System.Windows.Forms.CheckBox()
        Me.DelRowsChk = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ErrAllowedNum = New System.Windows.Forms.NumericUpDown()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BatchSizeNum = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TimeoutNum = New System.Windows.Forms.NumericUpDown()
        Me.TruncChk = New System.Windows.Forms.CheckBox()
        Me.MySQLBulkChk = New System.Windows.Forms.CheckBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.MSSQLBulkChk = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CodePageCombo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.WorkDirTBox = New System.Windows.Forms.TextBox()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.SaveButt = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        CType(Me.ErrAllowedNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.BatchSizeNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeoutNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Default Load Options"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.LoadOptCombo)
        Me.Frame1.Controls.Add(Me.ConsChk)
        Me.Frame1.Controls.Add(Me.IndChk)
        Me.Frame1.Controls.Add(Me.ImpDefValChk)
        Me.Frame1.Controls.Add(Me.JustUpdateChk)
        Me.Frame1.Controls.Add(Me.DelRowsChk)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.ErrAllowedNum)
        Me.Frame1.Location = New System.Drawing.Point(12, 42)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(460, 205)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tables of a New Session"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Load Option"
        '
        'LoadOptCombo
        '
        Me.LoadOptCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LoadOptCombo.Items.AddRange(New Object() {"DROP", "DELETE", "APPEND", "UPSERT", "INSERT"})
        Me.LoadOptCombo.Location = New System.Drawing.Point(200, 21)
        Me.LoadOptCombo.Name = "LoadOptCombo"
        Me.LoadOptCombo.Size = New System.Drawing.Size(120, 22)
        Me.LoadOptCombo.TabIndex = 1
        '
        'ConsChk
        '
        Me.ConsChk.AutoSize = True
        Me.ConsChk.Location = New System.Drawing.Point(15, 52)
        Me.ConsChk.Name = "ConsChk"
        Me.ConsChk.Size = New System.Drawing.Size(122, 18)
        Me.ConsChk.TabIndex = 2
        Me.ConsChk.Text = "Import Constraints"
        '
        'IndChk
        '
        Me.IndChk.AutoSize = True
        Me.IndChk.Location = New System.Drawing.Point(15, 75)
        Me.IndChk.Name = "IndChk"
        Me.IndChk.Size = New System.Drawing.Size(101, 18)
        Me.IndChk.TabIndex = 3
        Me.IndChk.Text = "Import Indexes"
        '
        'ImpDefValChk
        '
        Me.ImpDefValChk.AutoSize = True
        Me.ImpDefValChk.Location = New System.Drawing.Point(15, 98)
        Me.ImpDefValChk.Name = "ImpDefValChk"
        Me.ImpDefValChk.Size = New System.Drawing.Size(136, 18)
        Me.ImpDefValChk.TabIndex = 4
        Me.ImpDefValChk.Text = "Import Default Values"
        '
        'JustUpdateChk
        '
        Me.JustUpdateChk.AutoSize = True
        Me.JustUpdateChk.Location = New System.Drawing.Point(15, 121)
        Me.JustUpdateChk.Name = "JustUpdateChk"
        Me.JustUpdateChk.Size = New System.Drawing.Size(263, 18)
        Me.JustUpdateChk.TabIndex = 5
        Me.JustUpdateChk.Text = "UPSERT: Only Update Rows, Insert No New Rows"
        '
        'DelRowsChk
        '
        Me.DelRowsChk.AutoSize = True
        Me.DelRowsChk.Location = New System.Drawing.Point(15, 144)
        Me.DelRowsChk.Name = "DelRowsChk"
        Me.DelRowsChk.Size = New System.Drawing.Size(310, 18)
        Me.DelRowsChk.TabIndex = 6
        Me.DelRowsChk.Text = "UPSERT / INSERT: Delete Target Rows Not in the Source"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Errors Allowed per Table (0 = 100)"
        '
        'ErrAllowedNum
        '
        Me.ErrAllowedNum.Location = New System.Drawing.Point(200, 172)
        Me.ErrAllowedNum.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ErrAllowedNum.Name = "ErrAllowedNum"
        Me.ErrAllowedNum.Size = New System.Drawing.Size(120, 20)
        Me.ErrAllowedNum.TabIndex = 8
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.BatchSizeNum)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.TimeoutNum)
        Me.Frame2.Controls.Add(Me.TruncChk)
        Me.Frame2.Controls.Add(Me.MySQLBulkChk)
        Me.Frame2.Location = New System.Drawing.Point(12, 253)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(460, 125)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Loading"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 14)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Rows per Batch"
        '
        'BatchSizeNum
        '
        Me.BatchSizeNum.Location = New System.Drawing.Point(200, 21)
        Me.BatchSizeNum.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BatchSizeNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BatchSizeNum.Name = "BatchSizeNum"
        Me.BatchSizeNum.Size = New System.Drawing.Size(120, 20)
        Me.BatchSizeNum.TabIndex = 1
        Me.BatchSizeNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Command Timeout (Seconds)"
        '
        'TimeoutNum
        '
        Me.TimeoutNum.Location = New System.Drawing.Point(200, 47)
        Me.TimeoutNum.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TimeoutNum.Name = "TimeoutNum"
        Me.TimeoutNum.Size = New System.Drawing.Size(120, 20)
        Me.TimeoutNum.TabIndex = 3
        '
        'TruncChk
        '
        Me.TruncChk.AutoSize = True
        Me.TruncChk.Location = New System.Drawing.Point(15, 75)
        Me.TruncChk.Name = "TruncChk"
        Me.TruncChk.Size = New System.Drawing.Size(365, 18)
        Me.TruncChk.TabIndex = 4
        Me.TruncChk.Text = "DELETE: Empty MySQL, MS SQL and Oracle Tables with TRUNCATE"
        '
        'MySQLBulkChk
        '
        Me.MySQLBulkChk.AutoSize = True
        Me.MySQLBulkChk.Location = New System.Drawing.Point(15, 98)
        Me.MySQLBulkChk.Name = "MySQLBulkChk"
        Me.MySQLBulkChk.Size = New System.Drawing.Size(272, 18)
        Me.MySQLBulkChk.TabIndex = 5
        Me.MySQLBulkChk.Text = "MySQL: Insert Rows in Batches (Bulk Insert)"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.MSSQLBulkChk)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.CodePageCombo)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.WorkDirTBox)
        Me.Frame3.Location = New System.Drawing.Point(12, 384)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(460, 105)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "MS SQL Server Target"
        '
        'MSSQLBulkChk
        '
        Me.MSSQLBulkChk.AutoSize = True
        Me.MSSQLBulkChk.Location = New System.Drawing.Point(15, 21)
        Me.MSSQLBulkChk.Name = "MSSQLBulkChk"
        Me.MSSQLBulkChk.Size = New System.Drawing.Size(112, 18)
        Me.MSSQLBulkChk.TabIndex = 0
        Me.MSSQLBulkChk.Text = "Use Bulk Loading"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 14)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Bulk Insert Code Page"
        '
        'CodePageCombo
        '
        Me.CodePageCombo.Items.AddRange(New Object() {"ACP", "OEM", "RAW"})
        Me.CodePageCombo.Location = New System.Drawing.Point(200, 45)
        Me.CodePageCombo.Name = "CodePageCombo"
        Me.CodePageCombo.Size = New System.Drawing.Size(120, 22)
        Me.CodePageCombo.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 14)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Bulk Insert Working Folder"
        '
        'WorkDirTBox
        '
        Me.WorkDirTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WorkDirTBox.Location = New System.Drawing.Point(200, 73)
        Me.WorkDirTBox.Name = "WorkDirTBox"
        Me.WorkDirTBox.Size = New System.Drawing.Size(245, 20)
        Me.WorkDirTBox.TabIndex = 4
        '
        'CNCL
        '
        Me.CNCL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CNCL.ForeColor = System.Drawing.Color.White
        Me.CNCL.Location = New System.Drawing.Point(236, 500)
        Me.CNCL.Name = "CNCL"
        Me.CNCL.Size = New System.Drawing.Size(105, 34)
        Me.CNCL.TabIndex = 4
        Me.CNCL.Text = "Cancel"
        Me.CNCL.UseVisualStyleBackColor = False
        '
        'SaveButt
        '
        Me.SaveButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.SaveButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveButt.ForeColor = System.Drawing.Color.White
        Me.SaveButt.Location = New System.Drawing.Point(367, 500)
        Me.SaveButt.Name = "SaveButt"
        Me.SaveButt.Size = New System.Drawing.Size(105, 34)
        Me.SaveButt.TabIndex = 5
        Me.SaveButt.Text = "Save"
        Me.SaveButt.UseVisualStyleBackColor = False
        '
        'SettingsFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.DL45.My.Resources.Resources.new_green_bg
        Me.ClientSize = New System.Drawing.Size(486, 546)
        Me.Controls.Add(Me.SaveButt)
        Me.Controls.Add(Me.CNCL)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsFrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Load Option"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ErrAllowedNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.BatchSizeNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeoutNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LoadOptCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ConsChk As System.Windows.Forms.CheckBox
    Friend WithEvents IndChk As System.Windows.Forms.CheckBox
    Friend WithEvents ImpDefValChk As System.Windows.Forms.CheckBox
    Friend WithEvents JustUpdateChk As System.Windows.Forms.CheckBox
    Friend WithEvents DelRowsChk As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ErrAllowedNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BatchSizeNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TimeoutNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents TruncChk As System.Windows.Forms.CheckBox
    Friend WithEvents MySQLBulkChk As System.Windows.Forms.CheckBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents MSSQLBulkChk As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CodePageCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents WorkDirTBox As System.Windows.Forms.TextBox
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents SaveButt As System.Windows.Forms.Button
#End Region
End Class
