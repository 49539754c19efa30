<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelSrc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents HDR_Check1 As System.Windows.Forms.CheckBox
    Public cdOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents Option4 As System.Windows.Forms.RadioButton
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents XLFile As System.Windows.Forms.TextBox
    Public WithEvents XLTables As System.Windows.Forms.ListBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExcelSrc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HDR_Check1 = New System.Windows.Forms.CheckBox()
        Me.cdOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Option4 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.XLFile = New System.Windows.Forms.TextBox()
        Me.XLTables = New System.Windows.Forms.ListBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CNCL = New System.Windows.Forms.Button()
        Me.HLP = New System.Windows.Forms.Button()
        Me.BCK = New System.Windows.Forms.Button()
        Me.NXT = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JallemexButton2 = New System.Windows.Forms.Button()
        Me.JallemexButton1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'HDR_Check1
        '
        Me.HDR_Check1.BackColor = System.Drawing.Color.Transparent
        Me.HDR_Check1.Checked = True
        Me.HDR_Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HDR_Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HDR_Check1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HDR_Check1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HDR_Check1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HDR_Check1.Location = New System.Drawing.Point(25, 179)
        Me.HDR_Check1.Name = "HDR_Check1"
        Me.HDR_Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HDR_Check1.Size = New System.Drawing.Size(239, 49)
        Me.HDR_Check1.TabIndex = 22
        Me.HDR_Check1.Text = "First Row Contains Column Names"
        Me.HDR_Check1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.Option4)
        Me.Frame2.Controls.Add(Me.Option1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame2.Location = New System.Drawing.Point(25, 247)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(273, 125)
        Me.Frame2.TabIndex = 15
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "( Connect Through )"
        '
        'Option4
        '
        Me.Option4.BackColor = System.Drawing.Color.Transparent
        Me.Option4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option4.Location = New System.Drawing.Point(11, 78)
        Me.Option4.Name = "Option4"
        Me.Option4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option4.Size = New System.Drawing.Size(172, 22)
        Me.Option4.TabIndex = 21
        Me.Option4.TabStop = True
        Me.Option4.Text = "Microsoft ACE OLE DB Driver For Excel 2007"
        Me.Option4.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.Color.Transparent
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Option1.Location = New System.Drawing.Point(11, 34)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(172, 16)
        Me.Option1.TabIndex = 20
        Me.Option1.TabStop = True
        Me.Option1.Text = "Microsoft Jet OLE DB Driver"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'XLFile
        '
        Me.XLFile.AcceptsReturn = True
        Me.XLFile.BackColor = System.Drawing.SystemColors.Window
        Me.XLFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XLFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XLFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XLFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XLFile.Location = New System.Drawing.Point(23, 92)
        Me.XLFile.MaxLength = 0
        Me.XLFile.Name = "XLFile"
        Me.XLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XLFile.Size = New System.Drawing.Size(398, 20)
        Me.XLFile.TabIndex = 14
        '
        'XLTables
        '
        Me.XLTables.BackColor = System.Drawing.SystemColors.Window
        Me.XLTables.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XLTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.XLTables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XLTables.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XLTables.ItemHeight = 14
        Me.XLTables.Location = New System.Drawing.Point(304, 160)
        Me.XLTables.Name = "XLTables"
        Me.XLTables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XLTables.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.XLTables.Size = New System.Drawing.Size(236, 212)
        Me.XLTables.TabIndex = 10
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.CNCL)
        Me.Frame1.Controls.Add(Me.HLP)
        Me.Frame1.Controls.Add(Me.BCK)
        Me.Frame1.Controls.Add(Me.NXT)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(1, 369)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(542, 47)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'CNCL
        '
        Me.CNCL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CNCL.ForeColor = System.Drawing.Color.White
        Me.CNCL.Location = New System.Drawing.Point(8, 11)
        Me.CNCL.Name = "CNCL"
        Me.CNCL.Size = New System.Drawing.Size(83, 35)
        Me.CNCL.TabIndex = 28
        Me.CNCL.Text = "Cancel"
        Me.CNCL.UseVisualStyleBackColor = False
        '
        'HLP
        '
        Me.HLP.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HLP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.HLP.ForeColor = System.Drawing.Color.White
        Me.HLP.Location = New System.Drawing.Point(111, 11)
        Me.HLP.Name = "HLP"
        Me.HLP.Size = New System.Drawing.Size(83, 35)
        Me.HLP.TabIndex = 27
        Me.HLP.Text = "Help"
        Me.HLP.UseVisualStyleBackColor = False
        Me.HLP.Visible = False
        '
        'BCK
        '
        Me.BCK.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BCK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BCK.ForeColor = System.Drawing.Color.White
        Me.BCK.Location = New System.Drawing.Point(351, 11)
        Me.BCK.Name = "BCK"
        Me.BCK.Size = New System.Drawing.Size(83, 35)
        Me.BCK.TabIndex = 26
        Me.BCK.Text = "Back"
        Me.BCK.UseVisualStyleBackColor = False
        '
        'NXT
        '
        Me.NXT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NXT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NXT.ForeColor = System.Drawing.Color.White
        Me.NXT.Location = New System.Drawing.Point(451, 11)
        Me.NXT.Name = "NXT"
        Me.NXT.Size = New System.Drawing.Size(83, 35)
        Me.NXT.TabIndex = 25
        Me.NXT.Text = "Next"
        Me.NXT.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(301, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(72, 14)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Select Tables"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(22, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(220, 19)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Enter the Path of the Excel File"
        '
        'JallemexButton2
        '
        Me.JallemexButton2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.JallemexButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JallemexButton2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.JallemexButton2.ForeColor = System.Drawing.Color.White
        Me.JallemexButton2.Location = New System.Drawing.Point(427, 89)
        Me.JallemexButton2.Name = "JallemexButton2"
        Me.JallemexButton2.Size = New System.Drawing.Size(67, 23)
        Me.JallemexButton2.TabIndex = 24
        Me.JallemexButton2.Text = "Browse"
        Me.JallemexButton2.UseVisualStyleBackColor = False
        '
        'JallemexButton1
        '
        Me.JallemexButton1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.JallemexButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.JallemexButton1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.JallemexButton1.ForeColor = System.Drawing.Color.White
        Me.JallemexButton1.Location = New System.Drawing.Point(23, 124)
        Me.JallemexButton1.Name = "JallemexButton1"
        Me.JallemexButton1.Size = New System.Drawing.Size(102, 36)
        Me.JallemexButton1.TabIndex = 25
        Me.JallemexButton1.Text = "Load"
        Me.JallemexButton1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SlateGray
        Me.Label2.Location = New System.Drawing.Point(18, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(163, 29)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Excel Source"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(498, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 52
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightCyan
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(522, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 51
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ExcelSrc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BackgroundImage = Global.DL45.My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(544, 419)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JallemexButton1)
        Me.Controls.Add(Me.JallemexButton2)
        Me.Controls.Add(Me.HDR_Check1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.XLFile)
        Me.Controls.Add(Me.XLTables)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExcelSrc"
        Me.Opacity = 0.5R
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents JallemexButton2 As System.Windows.Forms.Button
    Friend WithEvents CNCL As System.Windows.Forms.Button
    Friend WithEvents HLP As System.Windows.Forms.Button
    Friend WithEvents BCK As System.Windows.Forms.Button
    Friend WithEvents NXT As System.Windows.Forms.Button
    Friend WithEvents JallemexButton1 As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
