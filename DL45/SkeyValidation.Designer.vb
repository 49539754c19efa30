<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SkeyValidation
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
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ActivationMainPage = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.OnlineActivationPage = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SkeyTBox = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CustEmailTbox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CustNameTbox = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OfflineActivationPage = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SKeyTBox1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CEmailTbox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CNameTbox = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.EnterActivationCodePage = New System.Windows.Forms.TabPage()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ACResponseFileTbox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.ActivationMainPage.SuspendLayout()
        Me.OnlineActivationPage.SuspendLayout()
        Me.OfflineActivationPage.SuspendLayout()
        Me.EnterActivationCodePage.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.ActivationMainPage)
        Me.TabControl1.Controls.Add(Me.OnlineActivationPage)
        Me.TabControl1.Controls.Add(Me.OfflineActivationPage)
        Me.TabControl1.Controls.Add(Me.EnterActivationCodePage)
        Me.TabControl1.Location = New System.Drawing.Point(-4, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(555, 398)
        Me.TabControl1.TabIndex = 29
        '
        'ActivationMainPage
        '
        Me.ActivationMainPage.BackColor = System.Drawing.Color.White
        Me.ActivationMainPage.BackgroundImage = My.Resources.Resources.TestBG111
        Me.ActivationMainPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ActivationMainPage.Controls.Add(Me.Label24)
        Me.ActivationMainPage.Controls.Add(Me.CNCLButt)
        Me.ActivationMainPage.Controls.Add(Me.LinkLabel3)
        Me.ActivationMainPage.Controls.Add(Me.LinkLabel2)
        Me.ActivationMainPage.Controls.Add(Me.LinkLabel1)
        Me.ActivationMainPage.Location = New System.Drawing.Point(4, 22)
        Me.ActivationMainPage.Name = "ActivationMainPage"
        Me.ActivationMainPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ActivationMainPage.Size = New System.Drawing.Size(547, 372)
        Me.ActivationMainPage.TabIndex = 2
        Me.ActivationMainPage.Text = "Activation"
        Me.ActivationMainPage.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(30, 45)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(269, 25)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Data Loader Activation Wizard"
        '
        'CNCLButt
        '
        Me.CNCLButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CNCLButt.BackgroundImage = My.Resources.Resources.TestBG4
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CNCLButt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(327, 315)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(164, 34)
        Me.CNCLButt.TabIndex = 11
        Me.CNCLButt.Text = "Exit"
        Me.CNCLButt.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Navy
        Me.LinkLabel3.Location = New System.Drawing.Point(60, 223)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(242, 20)
        Me.LinkLabel3.TabIndex = 2
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Already have the Activation Code"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Navy
        Me.LinkLabel2.Location = New System.Drawing.Point(60, 170)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(339, 20)
        Me.LinkLabel2.TabIndex = 1
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Request Activation by Email (Offline Activation)"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Navy
        Me.LinkLabel1.Location = New System.Drawing.Point(60, 122)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(374, 20)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Activate Online (Instant Activation - Recommended)"
        '
        'OnlineActivationPage
        '
        Me.OnlineActivationPage.BackColor = System.Drawing.Color.White
        Me.OnlineActivationPage.BackgroundImage = My.Resources.Resources.TestBG111
        Me.OnlineActivationPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OnlineActivationPage.Controls.Add(Me.Label27)
        Me.OnlineActivationPage.Controls.Add(Me.Label23)
        Me.OnlineActivationPage.Controls.Add(Me.Label22)
        Me.OnlineActivationPage.Controls.Add(Me.Label6)
        Me.OnlineActivationPage.Controls.Add(Me.SkeyTBox)
        Me.OnlineActivationPage.Controls.Add(Me.Button2)
        Me.OnlineActivationPage.Controls.Add(Me.Label1)
        Me.OnlineActivationPage.Controls.Add(Me.CustEmailTbox)
        Me.OnlineActivationPage.Controls.Add(Me.Label4)
        Me.OnlineActivationPage.Controls.Add(Me.CustNameTbox)
        Me.OnlineActivationPage.Controls.Add(Me.Button1)
        Me.OnlineActivationPage.Location = New System.Drawing.Point(4, 22)
        Me.OnlineActivationPage.Name = "OnlineActivationPage"
        Me.OnlineActivationPage.Padding = New System.Windows.Forms.Padding(3)
        Me.OnlineActivationPage.Size = New System.Drawing.Size(547, 372)
        Me.OnlineActivationPage.TabIndex = 0
        Me.OnlineActivationPage.Text = "Online"
        Me.OnlineActivationPage.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(375, 178)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(158, 61)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Enter the Product Key you have received in Order Confirmation Page / Email"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(39, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(211, 16)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "Instant Activation - Recommended"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(38, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 20)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Online Activation"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(74, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Serial Key"
        '
        'SkeyTBox
        '
        Me.SkeyTBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SkeyTBox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SkeyTBox.Location = New System.Drawing.Point(144, 188)
        Me.SkeyTBox.Name = "SkeyTBox"
        Me.SkeyTBox.Size = New System.Drawing.Size(225, 24)
        Me.SkeyTBox.TabIndex = 32
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(66, 262)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(118, 29)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(70, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 16)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Your Email"
        '
        'CustEmailTbox
        '
        Me.CustEmailTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustEmailTbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustEmailTbox.Location = New System.Drawing.Point(145, 142)
        Me.CustEmailTbox.Name = "CustEmailTbox"
        Me.CustEmailTbox.Size = New System.Drawing.Size(225, 24)
        Me.CustEmailTbox.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(32, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 16)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Name / Company"
        '
        'CustNameTbox
        '
        Me.CustNameTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustNameTbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustNameTbox.Location = New System.Drawing.Point(145, 99)
        Me.CustNameTbox.Name = "CustNameTbox"
        Me.CustNameTbox.Size = New System.Drawing.Size(225, 24)
        Me.CustNameTbox.TabIndex = 30
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(341, 262)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 29)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Activate Now"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OfflineActivationPage
        '
        Me.OfflineActivationPage.BackColor = System.Drawing.Color.White
        Me.OfflineActivationPage.BackgroundImage = My.Resources.Resources.TestBG111
        Me.OfflineActivationPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OfflineActivationPage.Controls.Add(Me.Button10)
        Me.OfflineActivationPage.Controls.Add(Me.Label21)
        Me.OfflineActivationPage.Controls.Add(Me.Label19)
        Me.OfflineActivationPage.Controls.Add(Me.Label8)
        Me.OfflineActivationPage.Controls.Add(Me.Label17)
        Me.OfflineActivationPage.Controls.Add(Me.SKeyTBox1)
        Me.OfflineActivationPage.Controls.Add(Me.Label20)
        Me.OfflineActivationPage.Controls.Add(Me.CEmailTbox)
        Me.OfflineActivationPage.Controls.Add(Me.Label5)
        Me.OfflineActivationPage.Controls.Add(Me.CNameTbox)
        Me.OfflineActivationPage.Controls.Add(Me.Button7)
        Me.OfflineActivationPage.Controls.Add(Me.Label18)
        Me.OfflineActivationPage.Controls.Add(Me.Label7)
        Me.OfflineActivationPage.Controls.Add(Me.Label3)
        Me.OfflineActivationPage.Controls.Add(Me.Label2)
        Me.OfflineActivationPage.Controls.Add(Me.Label16)
        Me.OfflineActivationPage.Controls.Add(Me.Label9)
        Me.OfflineActivationPage.Controls.Add(Me.Button4)
        Me.OfflineActivationPage.Location = New System.Drawing.Point(4, 22)
        Me.OfflineActivationPage.Name = "OfflineActivationPage"
        Me.OfflineActivationPage.Padding = New System.Windows.Forms.Padding(3)
        Me.OfflineActivationPage.Size = New System.Drawing.Size(547, 372)
        Me.OfflineActivationPage.TabIndex = 1
        Me.OfflineActivationPage.Text = "Offline"
        Me.OfflineActivationPage.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(64, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(381, 18)
        Me.Label21.TabIndex = 63
        Me.Label21.Text = "Enter the Following details and Click Save button"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(68, 278)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(381, 30)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "In the Activation Main Page, Click ""Already have Activation Code"" and locate the" & _
    " Activation Response File you received in email reply"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(23, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 16)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "Step 2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(104, 123)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 16)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "Serial Key"
        '
        'SKeyTBox1
        '
        Me.SKeyTBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SKeyTBox1.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SKeyTBox1.Location = New System.Drawing.Point(175, 121)
        Me.SKeyTBox1.Name = "SKeyTBox1"
        Me.SKeyTBox1.Size = New System.Drawing.Size(225, 24)
        Me.SKeyTBox1.TabIndex = 59
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(100, 101)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 16)
        Me.Label20.TabIndex = 58
        Me.Label20.Text = "Your Email"
        '
        'CEmailTbox
        '
        Me.CEmailTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CEmailTbox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEmailTbox.Location = New System.Drawing.Point(175, 99)
        Me.CEmailTbox.Name = "CEmailTbox"
        Me.CEmailTbox.Size = New System.Drawing.Size(225, 24)
        Me.CEmailTbox.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(62, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 16)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Name / Company"
        '
        'CNameTbox
        '
        Me.CNameTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNameTbox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNameTbox.Location = New System.Drawing.Point(175, 79)
        Me.CNameTbox.Name = "CNameTbox"
        Me.CNameTbox.Size = New System.Drawing.Size(225, 24)
        Me.CNameTbox.TabIndex = 55
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(233, 171)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(167, 23)
        Me.Button7.TabIndex = 54
        Me.Button7.Text = "Save"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(23, 259)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 16)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Step 3"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(230, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Save the Activation Request File"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(68, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(381, 34)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Send the file to support@vendor.example and we will send the Activation Code in Activ" & _
    "ation Response File as soon as possible"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(23, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Step 1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(9, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(454, 16)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Please use manual activation if you are not directly connected to the Internet"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(146, 20)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Offline Activation"
        '
        'Button4
        '
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(345, 311)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(118, 29)
        Me.Button4.TabIndex = 42
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'EnterActivationCodePage
        '
        Me.EnterActivationCodePage.BackColor = System.Drawing.Color.White
        Me.EnterActivationCodePage.BackgroundImage = My.Resources.Resources.TestBG111
        Me.EnterActivationCodePage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EnterActivationCodePage.Controls.Add(Me.Button9)
        Me.EnterActivationCodePage.Controls.Add(Me.Button8)
        Me.EnterActivationCodePage.Controls.Add(Me.Button3)
        Me.EnterActivationCodePage.Controls.Add(Me.Label26)
        Me.EnterActivationCodePage.Controls.Add(Me.ACResponseFileTbox)
        Me.EnterActivationCodePage.Controls.Add(Me.Label25)
        Me.EnterActivationCodePage.Location = New System.Drawing.Point(4, 22)
        Me.EnterActivationCodePage.Name = "EnterActivationCodePage"
        Me.EnterActivationCodePage.Padding = New System.Windows.Forms.Padding(3)
        Me.EnterActivationCodePage.Size = New System.Drawing.Size(547, 372)
        Me.EnterActivationCodePage.TabIndex = 3
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.BackgroundImage = My.Resources.Resources.TestBG4
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(42, 145)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(71, 21)
        Me.Button9.TabIndex = 14
        Me.Button9.Text = "Browse"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.BackgroundImage = My.Resources.Resources.TestBG4
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(42, 303)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(164, 34)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "Cancel"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackgroundImage = My.Resources.Resources.TestBG4
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(350, 303)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(164, 34)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "Activate"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(37, 41)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(469, 25)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Please locate the Activation Response File received in email"
        '
        'ACResponseFileTbox
        '
        Me.ACResponseFileTbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ACResponseFileTbox.Location = New System.Drawing.Point(41, 119)
        Me.ACResponseFileTbox.Name = "ACResponseFileTbox"
        Me.ACResponseFileTbox.Size = New System.Drawing.Size(465, 20)
        Me.ACResponseFileTbox.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(39, 96)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(170, 18)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Activation Response File"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Label9"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(72, 249)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Activation Code"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(174, 247)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(225, 24)
        Me.TextBox7.TabIndex = 44
        '
        'Button5
        '
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.Location = New System.Drawing.Point(109, 308)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(118, 29)
        Me.Button5.TabIndex = 43
        Me.Button5.Text = "Cancel"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(310, 308)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(118, 29)
        Me.Button6.TabIndex = 42
        Me.Button6.Text = "Activate Now"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(104, 159)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 16)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Serial Key"
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(174, 157)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(225, 24)
        Me.TextBox8.TabIndex = 40
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(148, 207)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 16)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "ID"
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(174, 199)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(225, 24)
        Me.TextBox9.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(99, 122)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 16)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Your Email"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(174, 114)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(225, 24)
        Me.TextBox10.TabIndex = 36
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(93, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 16)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Your  Name"
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(174, 71)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(225, 24)
        Me.TextBox11.TabIndex = 34
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button10
        '
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button10.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.Location = New System.Drawing.Point(51, 311)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(118, 29)
        Me.Button10.TabIndex = 64
        Me.Button10.Text = "Cancel"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'SkeyValidation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 372)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "SkeyValidation"
        Me.Text = "Data Loader Activation"
        Me.TabControl1.ResumeLayout(False)
        Me.ActivationMainPage.ResumeLayout(False)
        Me.ActivationMainPage.PerformLayout()
        Me.OnlineActivationPage.ResumeLayout(False)
        Me.OnlineActivationPage.PerformLayout()
        Me.OfflineActivationPage.ResumeLayout(False)
        Me.OfflineActivationPage.PerformLayout()
        Me.EnterActivationCodePage.ResumeLayout(False)
        Me.EnterActivationCodePage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents OnlineActivationPage As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CustEmailTbox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CustNameTbox As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OfflineActivationPage As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SkeyTBox As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ActivationMainPage As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents EnterActivationCodePage As System.Windows.Forms.TabPage
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CNameTbox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SKeyTBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CEmailTbox As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ACResponseFileTbox As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button10 As System.Windows.Forms.Button
End Class
