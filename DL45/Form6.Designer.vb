<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.EZ_Chk = New System.Windows.Forms.CheckBox
        Me.TB_PORTNO = New System.Windows.Forms.TextBox
        Me.TB_SID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.HostOrIP = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ValidTxt = New System.Windows.Forms.Label
        Me.OrclUsr = New System.Windows.Forms.TextBox
        Me.OrclPwd = New System.Windows.Forms.TextBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me.ConnButt = New System.Windows.Forms.Button
        Me._Label1_5 = New System.Windows.Forms.Label
        Me.OraSrcTables = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CNCLButt = New System.Windows.Forms.Button
        Me.BCKButt = New System.Windows.Forms.Button
        Me.NXTButt = New System.Windows.Forms.Button
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.ForeColor = System.Drawing.Color.White
        Me.Picture1.Location = New System.Drawing.Point(2, 8)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(102, 380)
        Me.Picture1.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(2, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 44)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Enter User Name, Password, Host name and SID"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 44)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Click Connect to list the Source Tables"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(2, 289)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 44)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Select the Tables and click Next"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(109, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(429, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Choose Oracle source from where you want to transfer data"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.GroupBox2)
        Me.Frame2.Controls.Add(Me.ValidTxt)
        Me.Frame2.Controls.Add(Me.OrclUsr)
        Me.Frame2.Controls.Add(Me.OrclPwd)
        Me.Frame2.Controls.Add(Me._Label1_0)
        Me.Frame2.Controls.Add(Me._Label1_1)
        Me.Frame2.Controls.Add(Me.ConnButt)
        Me.Frame2.Location = New System.Drawing.Point(106, 29)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(435, 196)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.EZ_Chk)
        Me.GroupBox2.Controls.Add(Me.TB_PORTNO)
        Me.GroupBox2.Controls.Add(Me.TB_SID)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.HostOrIP)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(418, 72)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        '
        'EZ_Chk
        '
        Me.EZ_Chk.AutoSize = True
        Me.EZ_Chk.Checked = True
        Me.EZ_Chk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EZ_Chk.Location = New System.Drawing.Point(10, 10)
        Me.EZ_Chk.Name = "EZ_Chk"
        Me.EZ_Chk.Size = New System.Drawing.Size(139, 18)
        Me.EZ_Chk.TabIndex = 47
        Me.EZ_Chk.Text = "Use EZ Connect Naming"
        '
        'TB_PORTNO
        '
        Me.TB_PORTNO.Location = New System.Drawing.Point(358, 33)
        Me.TB_PORTNO.Name = "TB_PORTNO"
        Me.TB_PORTNO.Size = New System.Drawing.Size(54, 20)
        Me.TB_PORTNO.TabIndex = 46
        Me.TB_PORTNO.Text = "1521"
        '
        'TB_SID
        '
        Me.TB_SID.Location = New System.Drawing.Point(265, 33)
        Me.TB_SID.Name = "TB_SID"
        Me.TB_SID.Size = New System.Drawing.Size(54, 20)
        Me.TB_SID.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(329, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 14)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Port"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(238, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 14)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "SID"
        '
        'HostOrIP
        '
        Me.HostOrIP.Location = New System.Drawing.Point(134, 33)
        Me.HostOrIP.Name = "HostOrIP"
        Me.HostOrIP.Size = New System.Drawing.Size(89, 20)
        Me.HostOrIP.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 14)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Host Name or IP Address"
        '
        'ValidTxt
        '
        Me.ValidTxt.BackColor = System.Drawing.Color.Transparent
        Me.ValidTxt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValidTxt.Location = New System.Drawing.Point(175, 94)
        Me.ValidTxt.Name = "ValidTxt"
        Me.ValidTxt.Size = New System.Drawing.Size(257, 21)
        Me.ValidTxt.TabIndex = 49
        Me.ValidTxt.Text = "Please Click Connect to establish connection"
        Me.ValidTxt.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'OrclUsr
        '
        Me.OrclUsr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrclUsr.Location = New System.Drawing.Point(90, 16)
        Me.OrclUsr.Name = "OrclUsr"
        Me.OrclUsr.Size = New System.Drawing.Size(132, 20)
        Me.OrclUsr.TabIndex = 22
        '
        'OrclPwd
        '
        Me.OrclPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrclPwd.Location = New System.Drawing.Point(90, 47)
        Me.OrclPwd.Name = "OrclPwd"
        Me.OrclPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.OrclPwd.Size = New System.Drawing.Size(132, 20)
        Me.OrclPwd.TabIndex = 23
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.Location = New System.Drawing.Point(11, 22)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.Size = New System.Drawing.Size(64, 13)
        Me._Label1_0.TabIndex = 26
        Me._Label1_0.Text = "Username"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.Location = New System.Drawing.Point(11, 53)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.Size = New System.Drawing.Size(64, 13)
        Me._Label1_1.TabIndex = 25
        Me._Label1_1.Text = "Password"
        '
        'ConnButt
        '
        Me.ConnButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ConnButt.ForeColor = System.Drawing.Color.White
        Me.ConnButt.Location = New System.Drawing.Point(321, 16)
        Me.ConnButt.Name = "ConnButt"
        Me.ConnButt.Size = New System.Drawing.Size(107, 33)
        Me.ConnButt.TabIndex = 21
        Me.ConnButt.Text = "Connect"
        Me.ConnButt.UseVisualStyleBackColor = False
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.Color.Transparent
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.Location = New System.Drawing.Point(110, 232)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.Size = New System.Drawing.Size(200, 14)
        Me._Label1_5.TabIndex = 27
        Me._Label1_5.Text = "Select Tables"
        '
        'OraSrcTables
        '
        Me.OraSrcTables.Location = New System.Drawing.Point(110, 250)
        Me.OraSrcTables.Name = "OraSrcTables"
        Me.OraSrcTables.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.OraSrcTables.Size = New System.Drawing.Size(425, 130)
        Me.OraSrcTables.Sorted = True
        Me.OraSrcTables.TabIndex = 28
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.CNCLButt)
        Me.GroupBox1.Controls.Add(Me.BCKButt)
        Me.GroupBox1.Controls.Add(Me.NXTButt)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 388)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(542, 58)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'CNCLButt
        '
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(6, 15)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(92, 40)
        Me.CNCLButt.TabIndex = 19
        Me.CNCLButt.Text = "Cancel"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'BCKButt
        '
        Me.BCKButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.BCKButt.ForeColor = System.Drawing.Color.White
        Me.BCKButt.Location = New System.Drawing.Point(331, 15)
        Me.BCKButt.Name = "BCKButt"
        Me.BCKButt.Size = New System.Drawing.Size(92, 40)
        Me.BCKButt.TabIndex = 18
        Me.BCKButt.Text = "Back"
        Me.BCKButt.UseVisualStyleBackColor = False
        '
        'NXTButt
        '
        Me.NXTButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NXTButt.ForeColor = System.Drawing.Color.White
        Me.NXTButt.Location = New System.Drawing.Point(438, 15)
        Me.NXTButt.Name = "NXTButt"
        Me.NXTButt.Size = New System.Drawing.Size(92, 40)
        Me.NXTButt.TabIndex = 17
        Me.NXTButt.Text = "Next"
        Me.NXTButt.UseVisualStyleBackColor = False
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.light_blue_background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(542, 446)
        Me.ControlBox = False
        Me.Controls.Add(Me.OraSrcTables)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label5)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Loader: Choose Oracle Source"
        Me.Picture1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents EZ_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents TB_PORTNO As System.Windows.Forms.TextBox
    Friend WithEvents TB_SID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HostOrIP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ValidTxt As System.Windows.Forms.Label
    Public WithEvents OrclUsr As System.Windows.Forms.TextBox
    Public WithEvents OrclPwd As System.Windows.Forms.TextBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents ConnButt As System.Windows.Forms.Button
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Friend WithEvents OraSrcTables As System.Windows.Forms.ListBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents BCKButt As System.Windows.Forms.Button
    Friend WithEvents NXTButt As System.Windows.Forms.Button
#End Region
End Class
