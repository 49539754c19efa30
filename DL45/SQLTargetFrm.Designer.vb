<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SQLTargetFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SQLTargetFrm))
        Me.MySQLGroupBox = New System.Windows.Forms.GroupBox()
        Me.BulkInsertChk = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.OptionMySQLVer56 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.CharSetList = New System.Windows.Forms.ComboBox()
        Me.CRDBChk = New System.Windows.Forms.CheckBox()
        Me.TgtEngine = New System.Windows.Forms.ComboBox()
        Me.MySQLDB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.InsComments = New System.Windows.Forms.CheckBox()
        Me.SQLFName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HLPButt = New System.Windows.Forms.Button()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.BCKButt = New System.Windows.Forms.Button()
        Me.NXTButt = New System.Windows.Forms.Button()
        Me.cdSave = New System.Windows.Forms.SaveFileDialog()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.BROW = New System.Windows.Forms.Button()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.SQLFNameOverwriteOpt = New System.Windows.Forms.RadioButton()
        Me.SQLFNameAppendOpt = New System.Windows.Forms.RadioButton()
        Me.SQLFNameNewOpt = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SQLDumpGroupBox = New System.Windows.Forms.GroupBox()
        Me.MySQLGroupBox.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SQLDumpGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MySQLGroupBox
        '
        Me.MySQLGroupBox.AutoSize = True
        Me.MySQLGroupBox.BackColor = System.Drawing.SystemColors.Window
        Me.MySQLGroupBox.Controls.Add(Me.BulkInsertChk)
        Me.MySQLGroupBox.Controls.Add(Me.Frame4)
        Me.MySQLGroupBox.Controls.Add(Me.CharSetList)
        Me.MySQLGroupBox.Controls.Add(Me.CRDBChk)
        Me.MySQLGroupBox.Controls.Add(Me.TgtEngine)
        Me.MySQLGroupBox.Controls.Add(Me.MySQLDB)
        Me.MySQLGroupBox.Controls.Add(Me.Label5)
        Me.MySQLGroupBox.Controls.Add(Me.Label4)
        Me.MySQLGroupBox.Controls.Add(Me.Label3)
        Me.MySQLGroupBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySQLGroupBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MySQLGroupBox.Location = New System.Drawing.Point(7, 127)
        Me.MySQLGroupBox.Name = "MySQLGroupBox"
        Me.MySQLGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.MySQLGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MySQLGroupBox.Size = New System.Drawing.Size(540, 107)
        Me.MySQLGroupBox.TabIndex = 31
        Me.MySQLGroupBox.TabStop = False
        Me.MySQLGroupBox.Text = "( MySQL )"
        '
        'BulkInsertChk
        '
        Me.BulkInsertChk.AutoSize = True
        Me.BulkInsertChk.BackColor = System.Drawing.SystemColors.Window
        Me.BulkInsertChk.Checked = True
        Me.BulkInsertChk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BulkInsertChk.Cursor = System.Windows.Forms.Cursors.Default
        Me.BulkInsertChk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BulkInsertChk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BulkInsertChk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BulkInsertChk.Location = New System.Drawing.Point(434, 62)
        Me.BulkInsertChk.Name = "BulkInsertChk"
        Me.BulkInsertChk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BulkInsertChk.Size = New System.Drawing.Size(95, 18)
        Me.BulkInsertChk.TabIndex = 23
        Me.BulkInsertChk.Text = "Use Bulk Insert"
        Me.BulkInsertChk.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.AutoSize = True
        Me.Frame4.BackColor = System.Drawing.SystemColors.Window
        Me.Frame4.Controls.Add(Me.OptionMySQLVer56)
        Me.Frame4.Controls.Add(Me.Option3)
        Me.Frame4.Controls.Add(Me.Option4)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame4.Location = New System.Drawing.Point(162, 17)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(204, 74)
        Me.Frame4.TabIndex = 20
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "( Target MySQL Version )"
        '
        'OptionMySQLVer56
        '
        Me.OptionMySQLVer56.AutoSize = True
        Me.OptionMySQLVer56.BackColor = System.Drawing.SystemColors.Window
        Me.OptionMySQLVer56.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionMySQLVer56.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionMySQLVer56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OptionMySQLVer56.Location = New System.Drawing.Point(6, 40)
        Me.OptionMySQLVer56.Name = "OptionMySQLVer56"
        Me.OptionMySQLVer56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionMySQLVer56.Size = New System.Drawing.Size(107, 18)
        Me.OptionMySQLVer56.TabIndex = 23
        Me.OptionMySQLVer56.Text = "Ver. 5.6 && above"
        Me.OptionMySQLVer56.UseVisualStyleBackColor = False
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.BackColor = System.Drawing.SystemColors.Window
        Me.Option3.Checked = True
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option3.Location = New System.Drawing.Point(6, 16)
        Me.Option3.Name = "Option3"
        Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option3.Size = New System.Drawing.Size(107, 18)
        Me.Option3.TabIndex = 22
        Me.Option3.TabStop = True
        Me.Option3.Text = "Ver. 4.1 && above"
        Me.Option3.UseVisualStyleBackColor = False
        '
        'Option4
        '
        Me.Option4.AutoSize = True
        Me.Option4.BackColor = System.Drawing.SystemColors.Window
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option4.Location = New System.Drawing.Point(113, 16)
        Me.Option4.Name = "Option4"
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(68, 18)
        Me.Option4.TabIndex = 21
        Me.Option4.Text = "Old Ver. "
        Me.Option4.UseVisualStyleBackColor = False
        '
        'CharSetList
        '
        Me.CharSetList.BackColor = System.Drawing.SystemColors.Window
        Me.CharSetList.Cursor = System.Windows.Forms.Cursors.Default
        Me.CharSetList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CharSetList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CharSetList.Location = New System.Drawing.Point(457, 37)
        Me.CharSetList.Name = "CharSetList"
        Me.CharSetList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CharSetList.Size = New System.Drawing.Size(71, 22)
        Me.CharSetList.Sorted = True
        Me.CharSetList.TabIndex = 19
        '
        'CRDBChk
        '
        Me.CRDBChk.AutoSize = True
        Me.CRDBChk.BackColor = System.Drawing.SystemColors.Window
        Me.CRDBChk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRDBChk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CRDBChk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDBChk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CRDBChk.Location = New System.Drawing.Point(5, 62)
        Me.CRDBChk.Name = "CRDBChk"
        Me.CRDBChk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CRDBChk.Size = New System.Drawing.Size(104, 18)
        Me.CRDBChk.TabIndex = 17
        Me.CRDBChk.Text = "Create Database"
        Me.CRDBChk.UseVisualStyleBackColor = False
        '
        'TgtEngine
        '
        Me.TgtEngine.BackColor = System.Drawing.SystemColors.Window
        Me.TgtEngine.Cursor = System.Windows.Forms.Cursors.Default
        Me.TgtEngine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TgtEngine.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgtEngine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TgtEngine.Items.AddRange(New Object() {"InnoDB", "ISAM", "MyISAM", "Heap", "BDB"})
        Me.TgtEngine.Location = New System.Drawing.Point(372, 38)
        Me.TgtEngine.Name = "TgtEngine"
        Me.TgtEngine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TgtEngine.Size = New System.Drawing.Size(73, 22)
        Me.TgtEngine.TabIndex = 15
        '
        'MySQLDB
        '
        Me.MySQLDB.AcceptsReturn = True
        Me.MySQLDB.BackColor = System.Drawing.SystemColors.Window
        Me.MySQLDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MySQLDB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MySQLDB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySQLDB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MySQLDB.Location = New System.Drawing.Point(6, 38)
        Me.MySQLDB.MaxLength = 0
        Me.MySQLDB.Name = "MySQLDB"
        Me.MySQLDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MySQLDB.Size = New System.Drawing.Size(146, 20)
        Me.MySQLDB.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(456, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(74, 14)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Character Set"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(372, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(88, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Target Engine"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(6, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(149, 14)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Enter MySQL Database Name"
        '
        'Frame2
        '
        Me.Frame2.AutoSize = True
        Me.Frame2.BackColor = System.Drawing.SystemColors.Window
        Me.Frame2.Controls.Add(Me.Option2)
        Me.Frame2.Controls.Add(Me.Option1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(415, 64)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(129, 62)
        Me.Frame2.TabIndex = 30
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "( Line Breaks )"
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.BackColor = System.Drawing.SystemColors.Window
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option2.Location = New System.Drawing.Point(11, 28)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(73, 18)
        Me.Option2.TabIndex = 11
        Me.Option2.TabStop = True
        Me.Option2.Text = "Unix Style"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.BackColor = System.Drawing.SystemColors.Window
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.Location = New System.Drawing.Point(11, 13)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(98, 18)
        Me.Option1.TabIndex = 10
        Me.Option1.TabStop = True
        Me.Option1.Text = "Windows Style"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.AutoSize = True
        Me.Frame1.BackColor = System.Drawing.SystemColors.Window
        Me.Frame1.Controls.Add(Me.BROW)
        Me.Frame1.Controls.Add(Me.InsComments)
        Me.Frame1.Controls.Add(Me.SQLFName)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(5, 65)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(377, 62)
        Me.Frame1.TabIndex = 29
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "( Output File Name )"
        '
        'InsComments
        '
        Me.InsComments.AutoSize = True
        Me.InsComments.BackColor = System.Drawing.SystemColors.Window
        Me.InsComments.Checked = True
        Me.InsComments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.InsComments.Cursor = System.Windows.Forms.Cursors.Default
        Me.InsComments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InsComments.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsComments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InsComments.Location = New System.Drawing.Point(271, 19)
        Me.InsComments.Name = "InsComments"
        Me.InsComments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsComments.Size = New System.Drawing.Size(103, 18)
        Me.InsComments.TabIndex = 24
        Me.InsComments.Text = "Insert Comments"
        Me.InsComments.UseVisualStyleBackColor = False
        '
        'SQLFName
        '
        Me.SQLFName.AcceptsReturn = True
        Me.SQLFName.BackColor = System.Drawing.SystemColors.Window
        Me.SQLFName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SQLFName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SQLFName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SQLFName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SQLFName.Location = New System.Drawing.Point(10, 18)
        Me.SQLFName.MaxLength = 0
        Me.SQLFName.Name = "SQLFName"
        Me.SQLFName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SQLFName.Size = New System.Drawing.Size(220, 20)
        Me.SQLFName.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.HLPButt)
        Me.GroupBox1.Controls.Add(Me.CNCLButt)
        Me.GroupBox1.Controls.Add(Me.BCKButt)
        Me.GroupBox1.Controls.Add(Me.NXTButt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(0, 357)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(550, 54)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'HLPButt
        '
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLPButt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.HLPButt.ForeColor = System.Drawing.Color.Lime
        Me.HLPButt.Location = New System.Drawing.Point(115, 11)
        Me.HLPButt.Name = "HLPButt"
        Me.HLPButt.Size = New System.Drawing.Size(92, 40)
        Me.HLPButt.TabIndex = 20
        Me.HLPButt.Text = "Help"
        Me.HLPButt.UseVisualStyleBackColor = False
        Me.HLPButt.Visible = False
        '
        'CNCLButt
        '
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(9, 11)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(92, 40)
        Me.CNCLButt.TabIndex = 19
        Me.CNCLButt.Text = "Cancel"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'BCKButt
        '
        Me.BCKButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCKButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCKButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCKButt.ForeColor = System.Drawing.Color.White
        Me.BCKButt.Location = New System.Drawing.Point(334, 11)
        Me.BCKButt.Name = "BCKButt"
        Me.BCKButt.Size = New System.Drawing.Size(92, 40)
        Me.BCKButt.TabIndex = 18
        Me.BCKButt.Text = "Back"
        Me.BCKButt.UseVisualStyleBackColor = False
        '
        'NXTButt
        '
        Me.NXTButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXTButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXTButt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NXTButt.ForeColor = System.Drawing.Color.White
        Me.NXTButt.Location = New System.Drawing.Point(441, 11)
        Me.NXTButt.Name = "NXTButt"
        Me.NXTButt.Size = New System.Drawing.Size(92, 40)
        Me.NXTButt.TabIndex = 17
        Me.NXTButt.Text = "Next"
        Me.NXTButt.UseVisualStyleBackColor = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(7, 8)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(48, 48)
        Me.Image1.TabIndex = 33
        Me.Image1.TabStop = False
        '
        'Image3
        '
        Me.Image3.BackColor = System.Drawing.Color.Transparent
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(61, 20)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(139, 36)
        Me.Image3.TabIndex = 34
        Me.Image3.TabStop = False
        '
        'BROW
        '
        Me.BROW.BackgroundImage = My.Resources.Resources.icons8_folder_24_blue
        Me.BROW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BROW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BROW.ForeColor = System.Drawing.SystemColors.Control
        Me.BROW.Location = New System.Drawing.Point(234, 16)
        Me.BROW.Name = "BROW"
        Me.BROW.Size = New System.Drawing.Size(24, 24)
        Me.BROW.TabIndex = 35
        Me.BROW.UseVisualStyleBackColor = True
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Location = New System.Drawing.Point(1, -1)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(549, 64)
        Me.Image2.TabIndex = 32
        Me.Image2.TabStop = False
        '
        'SQLFNameOverwriteOpt
        '
        Me.SQLFNameOverwriteOpt.AutoSize = True
        Me.SQLFNameOverwriteOpt.Checked = True
        Me.SQLFNameOverwriteOpt.Location = New System.Drawing.Point(81, 45)
        Me.SQLFNameOverwriteOpt.Name = "SQLFNameOverwriteOpt"
        Me.SQLFNameOverwriteOpt.Size = New System.Drawing.Size(70, 17)
        Me.SQLFNameOverwriteOpt.TabIndex = 0
        Me.SQLFNameOverwriteOpt.TabStop = True
        Me.SQLFNameOverwriteOpt.Text = "Overwrite"
        Me.SQLFNameOverwriteOpt.UseVisualStyleBackColor = True
        '
        'SQLFNameAppendOpt
        '
        Me.SQLFNameAppendOpt.AutoSize = True
        Me.SQLFNameAppendOpt.Location = New System.Drawing.Point(81, 68)
        Me.SQLFNameAppendOpt.Name = "SQLFNameAppendOpt"
        Me.SQLFNameAppendOpt.Size = New System.Drawing.Size(62, 17)
        Me.SQLFNameAppendOpt.TabIndex = 1
        Me.SQLFNameAppendOpt.TabStop = True
        Me.SQLFNameAppendOpt.Text = "Append"
        Me.SQLFNameAppendOpt.UseVisualStyleBackColor = True
        '
        'SQLFNameNewOpt
        '
        Me.SQLFNameNewOpt.AutoSize = True
        Me.SQLFNameNewOpt.Location = New System.Drawing.Point(81, 91)
        Me.SQLFNameNewOpt.Name = "SQLFNameNewOpt"
        Me.SQLFNameNewOpt.Size = New System.Drawing.Size(271, 17)
        Me.SQLFNameNewOpt.TabIndex = 2
        Me.SQLFNameNewOpt.TabStop = True
        Me.SQLFNameNewOpt.Text = "Generate New Filename with Current Date and Time"
        Me.SQLFNameNewOpt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "At Subsequent runs"
        '
        'SQLDumpGroupBox
        '
        Me.SQLDumpGroupBox.AutoSize = True
        Me.SQLDumpGroupBox.Controls.Add(Me.Label1)
        Me.SQLDumpGroupBox.Controls.Add(Me.SQLFNameNewOpt)
        Me.SQLDumpGroupBox.Controls.Add(Me.SQLFNameAppendOpt)
        Me.SQLDumpGroupBox.Controls.Add(Me.SQLFNameOverwriteOpt)
        Me.SQLDumpGroupBox.Location = New System.Drawing.Point(7, 233)
        Me.SQLDumpGroupBox.Name = "SQLDumpGroupBox"
        Me.SQLDumpGroupBox.Size = New System.Drawing.Size(539, 127)
        Me.SQLDumpGroupBox.TabIndex = 36
        Me.SQLDumpGroupBox.TabStop = False
        Me.SQLDumpGroupBox.Text = "( SQL Dump File )"
        '
        'SQLTargetFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(550, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.SQLDumpGroupBox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.MySQLGroupBox)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Image2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "SQLTargetFrm"
        Me.MySQLGroupBox.ResumeLayout(False)
        Me.MySQLGroupBox.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SQLDumpGroupBox.ResumeLayout(False)
        Me.SQLDumpGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MySQLGroupBox As GroupBox
    Public WithEvents BulkInsertChk As CheckBox
    Public WithEvents Frame4 As GroupBox
    Public WithEvents Option3 As RadioButton
    Public WithEvents Option4 As RadioButton
    Public WithEvents CharSetList As ComboBox
    Public WithEvents CRDBChk As CheckBox
    Public WithEvents TgtEngine As ComboBox
    Public WithEvents MySQLDB As TextBox
    Public WithEvents Label5 As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Frame2 As GroupBox
    Public WithEvents Option2 As RadioButton
    Public WithEvents Option1 As RadioButton
    Public WithEvents Frame1 As GroupBox
    Friend WithEvents BROW As Button
    Public WithEvents InsComments As CheckBox
    Public WithEvents SQLFName As TextBox
    Public WithEvents Image2 As PictureBox
    Public WithEvents Image1 As PictureBox
    Public WithEvents Image3 As PictureBox
    Public WithEvents GroupBox1 As GroupBox
    Friend WithEvents HLPButt As Button
    Friend WithEvents CNCLButt As Button
    Friend WithEvents BCKButt As Button
    Friend WithEvents NXTButt As Button
    Public WithEvents cdSave As SaveFileDialog
    Public WithEvents OptionMySQLVer56 As RadioButton
    Friend WithEvents SQLFNameOverwriteOpt As RadioButton
    Friend WithEvents SQLFNameAppendOpt As RadioButton
    Friend WithEvents SQLFNameNewOpt As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents SQLDumpGroupBox As GroupBox
End Class
