<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NavForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _NavChoice_2 As System.Windows.Forms.RadioButton
    Public WithEvents _NavChoice_1 As System.Windows.Forms.RadioButton
    Public WithEvents _NavChoice_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents NavChoice As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NavForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._NavChoice_2 = New System.Windows.Forms.RadioButton()
        Me._NavChoice_1 = New System.Windows.Forms.RadioButton()
        Me._NavChoice_0 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NavChoice = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.NxtButt = New System.Windows.Forms.Button()
        Me.CNCLButt = New System.Windows.Forms.Button()
        Me.HLPButt = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me._NavChoice_3 = New System.Windows.Forms.RadioButton()
        Me.cboDSNList = New System.Windows.Forms.ListBox()
        CType(Me.NavChoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_NavChoice_2
        '
        Me._NavChoice_2.AutoSize = True
        Me._NavChoice_2.BackColor = System.Drawing.Color.Transparent
        Me._NavChoice_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._NavChoice_2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._NavChoice_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NavChoice.SetIndex(Me._NavChoice_2, CType(2, Short))
        Me._NavChoice_2.Location = New System.Drawing.Point(66, 217)
        Me._NavChoice_2.Name = "_NavChoice_2"
        Me._NavChoice_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NavChoice_2.Size = New System.Drawing.Size(224, 21)
        Me._NavChoice_2.TabIndex = 3
        Me._NavChoice_2.Text = "Learn How to use Data Loader"
        Me._NavChoice_2.UseVisualStyleBackColor = False
        Me._NavChoice_2.Visible = False
        '
        '_NavChoice_1
        '
        Me._NavChoice_1.AutoSize = True
        Me._NavChoice_1.BackColor = System.Drawing.Color.Transparent
        Me._NavChoice_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._NavChoice_1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._NavChoice_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NavChoice.SetIndex(Me._NavChoice_1, CType(1, Short))
        Me._NavChoice_1.Location = New System.Drawing.Point(57, 145)
        Me._NavChoice_1.Name = "_NavChoice_1"
        Me._NavChoice_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NavChoice_1.Size = New System.Drawing.Size(197, 21)
        Me._NavChoice_1.TabIndex = 2
        Me._NavChoice_1.Text = "Manage Existing Sessions"
        Me._NavChoice_1.UseVisualStyleBackColor = False
        Me._NavChoice_1.Visible = False
        '
        '_NavChoice_0
        '
        Me._NavChoice_0.AutoSize = True
        Me._NavChoice_0.BackColor = System.Drawing.Color.Transparent
        Me._NavChoice_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._NavChoice_0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me._NavChoice_0.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._NavChoice_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NavChoice.SetIndex(Me._NavChoice_0, CType(0, Short))
        Me._NavChoice_0.Location = New System.Drawing.Point(56, 113)
        Me._NavChoice_0.Name = "_NavChoice_0"
        Me._NavChoice_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NavChoice_0.Size = New System.Drawing.Size(158, 21)
        Me._NavChoice_0.TabIndex = 1
        Me._NavChoice_0.Text = "Start a New Session"
        Me._NavChoice_0.UseVisualStyleBackColor = False
        Me._NavChoice_0.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(346, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Ver. 4.0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(23, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(201, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "What do you want to do..."
        '
        'NxtButt
        '
        Me.NxtButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NxtButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.NxtButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.NxtButt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NxtButt.ForeColor = System.Drawing.Color.White
        Me.NxtButt.Location = New System.Drawing.Point(133, 266)
        Me.NxtButt.Name = "NxtButt"
        Me.NxtButt.Size = New System.Drawing.Size(107, 34)
        Me.NxtButt.TabIndex = 9
        Me.NxtButt.Text = "Next"
        Me.NxtButt.UseVisualStyleBackColor = False
        Me.NxtButt.Visible = False
        '
        'CNCLButt
        '
        Me.CNCLButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CNCLButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CNCLButt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CNCLButt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CNCLButt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CNCLButt.ForeColor = System.Drawing.Color.White
        Me.CNCLButt.Location = New System.Drawing.Point(293, 266)
        Me.CNCLButt.Name = "CNCLButt"
        Me.CNCLButt.Size = New System.Drawing.Size(96, 34)
        Me.CNCLButt.TabIndex = 10
        Me.CNCLButt.Text = "Exit"
        Me.CNCLButt.UseVisualStyleBackColor = False
        '
        'HLPButt
        '
        Me.HLPButt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HLPButt.BackColor = System.Drawing.Color.DarkSlateGray
        Me.HLPButt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.HLPButt.ForeColor = System.Drawing.Color.White
        Me.HLPButt.Location = New System.Drawing.Point(22, 266)
        Me.HLPButt.Name = "HLPButt"
        Me.HLPButt.Size = New System.Drawing.Size(96, 34)
        Me.HLPButt.TabIndex = 11
        Me.HLPButt.Text = "Help"
        Me.HLPButt.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SlateGray
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(188, 36)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Data Loader"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.black_line_very_small
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(22, 244)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(367, 16)
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.SlateGray
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(55, 113)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(158, 18)
        Me.LinkLabel1.TabIndex = 31
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Start New Session"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ForeColor = System.Drawing.Color.SlateGray
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(55, 148)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(220, 18)
        Me.LinkLabel2.TabIndex = 32
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Manage Existing Sessions"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.ForeColor = System.Drawing.Color.SlateGray
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(55, 217)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(258, 18)
        Me.LinkLabel3.TabIndex = 33
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Learn How to use Data Loader"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.ForeColor = System.Drawing.Color.SlateGray
        Me.LinkLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel4.Location = New System.Drawing.Point(55, 183)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(125, 18)
        Me.LinkLabel4.TabIndex = 34
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Convert Views"
        '
        '_NavChoice_3
        '
        Me._NavChoice_3.AutoSize = True
        Me._NavChoice_3.BackColor = System.Drawing.Color.Transparent
        Me._NavChoice_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._NavChoice_3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._NavChoice_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._NavChoice_3.Location = New System.Drawing.Point(66, 188)
        Me._NavChoice_3.Name = "_NavChoice_3"
        Me._NavChoice_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NavChoice_3.Size = New System.Drawing.Size(14, 13)
        Me._NavChoice_3.TabIndex = 35
        Me._NavChoice_3.UseVisualStyleBackColor = False
        Me._NavChoice_3.Visible = False
        '
        'cboDSNList
        '
        Me.cboDSNList.BackColor = System.Drawing.SystemColors.Window
        Me.cboDSNList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDSNList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDSNList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDSNList.ItemHeight = 14
        Me.cboDSNList.Location = New System.Drawing.Point(319, 60)
        Me.cboDSNList.Name = "cboDSNList"
        Me.cboDSNList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDSNList.Size = New System.Drawing.Size(70, 18)
        Me.cboDSNList.TabIndex = 36
        Me.cboDSNList.Visible = False
        '
        'NavForm
        '
        Me.AcceptButton = Me.NxtButt
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.CNCLButt
        Me.ClientSize = New System.Drawing.Size(414, 312)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboDSNList)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.HLPButt)
        Me.Controls.Add(Me.CNCLButt)
        Me.Controls.Add(Me.NxtButt)
        Me.Controls.Add(Me._NavChoice_2)
        Me.Controls.Add(Me._NavChoice_1)
        Me.Controls.Add(Me._NavChoice_0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._NavChoice_3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NavForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TransparencyKey = System.Drawing.Color.White
        CType(Me.NavChoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NxtButt As System.Windows.Forms.Button
    Friend WithEvents CNCLButt As System.Windows.Forms.Button
    Friend WithEvents HLPButt As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Public WithEvents _NavChoice_3 As System.Windows.Forms.RadioButton
    Public WithEvents cboDSNList As System.Windows.Forms.ListBox
#End Region
End Class
