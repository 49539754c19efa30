<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIForm1
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mRepOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mSep As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mRepStatus As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mSep2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mRep As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mCreateNewSes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mOpenSes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mSesSep As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mStatSes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mSesS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuDefLoadOption As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DLSettings As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mShowNavigator As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mWindow As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mContents As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mIndex As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mTakeTour As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mHelpSep As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mHelpSep2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mOtherProd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mSepOtherProd As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mDLWeb As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIForm1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mRep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mRepOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSep = New System.Windows.Forms.ToolStripSeparator()
        Me.mRepStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSesS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mCreateNewSes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mOpenSes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSesSep = New System.Windows.Forms.ToolStripSeparator()
        Me.mStatSes = New System.Windows.Forms.ToolStripMenuItem()
        Me.DLSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDefLoadOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.mWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mShowNavigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mTakeTour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mHelpSep = New System.Windows.Forms.ToolStripSeparator()
        Me.mAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mHelpSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mOtherProd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSepOtherProd = New System.Windows.Forms.ToolStripSeparator()
        Me.mDLWeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mRep, Me.mSesS, Me.DLSettings, Me.mWindow, Me.mHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(715, 24)
        Me.MainMenu1.TabIndex = 1
        '
        'mRep
        '
        Me.mRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mRep.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mRepOpen, Me.mSep, Me.mRepStatus, Me.mSep2, Me.mExit})
        Me.mRep.ForeColor = System.Drawing.Color.White
        Me.mRep.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mRep.Name = "mRep"
        Me.mRep.Size = New System.Drawing.Size(71, 20)
        Me.mRep.Text = "Repository"
        '
        'mRepOpen
        '
        Me.mRepOpen.BackColor = System.Drawing.SystemColors.Control
        Me.mRepOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mRepOpen.Image = My.Resources.Resources.blue_backup
        Me.mRepOpen.Name = "mRepOpen"
        Me.mRepOpen.Size = New System.Drawing.Size(193, 22)
        Me.mRepOpen.Text = "Backup Repository"
        '
        'mSep
        '
        Me.mSep.BackColor = System.Drawing.Color.White
        Me.mSep.ForeColor = System.Drawing.SystemColors.Control
        Me.mSep.Name = "mSep"
        Me.mSep.Size = New System.Drawing.Size(190, 6)
        '
        'mRepStatus
        '
        Me.mRepStatus.BackColor = System.Drawing.SystemColors.Control
        Me.mRepStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mRepStatus.Image = My.Resources.Resources.gnome_view_restore
        Me.mRepStatus.Name = "mRepStatus"
        Me.mRepStatus.Size = New System.Drawing.Size(193, 22)
        Me.mRepStatus.Text = "Restore from the Backup"
        '
        'mSep2
        '
        Me.mSep2.BackColor = System.Drawing.Color.White
        Me.mSep2.Name = "mSep2"
        Me.mSep2.Size = New System.Drawing.Size(190, 6)
        '
        'mExit
        '
        Me.mExit.BackColor = System.Drawing.SystemColors.Control
        Me.mExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mExit.Image = My.Resources.Resources._exit
        Me.mExit.Name = "mExit"
        Me.mExit.Size = New System.Drawing.Size(193, 22)
        Me.mExit.Text = "Exit"
        '
        'mSesS
        '
        Me.mSesS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mCreateNewSes, Me.mOpenSes, Me.mSesSep, Me.mStatSes})
        Me.mSesS.ForeColor = System.Drawing.Color.White
        Me.mSesS.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mSesS.Name = "mSesS"
        Me.mSesS.Size = New System.Drawing.Size(55, 20)
        Me.mSesS.Text = "Session"
        '
        'mCreateNewSes
        '
        Me.mCreateNewSes.Name = "mCreateNewSes"
        Me.mCreateNewSes.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mCreateNewSes.Size = New System.Drawing.Size(236, 22)
        Me.mCreateNewSes.Text = "Create New Session..."
        '
        'mOpenSes
        '
        Me.mOpenSes.Name = "mOpenSes"
        Me.mOpenSes.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mOpenSes.Size = New System.Drawing.Size(236, 22)
        Me.mOpenSes.Text = "Open Existing Sessions..."
        '
        'mSesSep
        '
        Me.mSesSep.Name = "mSesSep"
        Me.mSesSep.Size = New System.Drawing.Size(233, 6)
        Me.mSesSep.Visible = False
        '
        'mStatSes
        '
        Me.mStatSes.Name = "mStatSes"
        Me.mStatSes.Size = New System.Drawing.Size(236, 22)
        Me.mStatSes.Text = "Check Status of Scheduler"
        '
        'DLSettings
        '
        Me.DLSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDefLoadOption})
        Me.DLSettings.ForeColor = System.Drawing.Color.White
        Me.DLSettings.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.DLSettings.Name = "DLSettings"
        Me.DLSettings.Size = New System.Drawing.Size(58, 20)
        Me.DLSettings.Text = "Se&ttings"
        '
        'MenuDefLoadOption
        '
        Me.MenuDefLoadOption.Name = "MenuDefLoadOption"
        Me.MenuDefLoadOption.Size = New System.Drawing.Size(170, 22)
        Me.MenuDefLoadOption.Text = "Default Load Option"
        '
        'mWindow
        '
        Me.mWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mShowNavigator})
        Me.mWindow.ForeColor = System.Drawing.Color.White
        Me.mWindow.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mWindow.Name = "mWindow"
        Me.mWindow.Size = New System.Drawing.Size(57, 20)
        Me.mWindow.Text = "Window"
        '
        'mShowNavigator
        '
        Me.mShowNavigator.Name = "mShowNavigator"
        Me.mShowNavigator.Size = New System.Drawing.Size(150, 22)
        Me.mShowNavigator.Text = "Show Navigator"
        '
        'mHelp
        '
        Me.mHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mContents, Me.mIndex, Me.mTakeTour, Me.mHelpSep, Me.mAbout, Me.mHelpSep2, Me.mOtherProd, Me.mSepOtherProd, Me.mDLWeb})
        Me.mHelp.ForeColor = System.Drawing.Color.White
        Me.mHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mHelp.Name = "mHelp"
        Me.mHelp.Size = New System.Drawing.Size(40, 20)
        Me.mHelp.Text = "Help"
        '
        'mContents
        '
        Me.mContents.Name = "mContents"
        Me.mContents.Size = New System.Drawing.Size(192, 22)
        Me.mContents.Text = "Contents"
        '
        'mIndex
        '
        Me.mIndex.Name = "mIndex"
        Me.mIndex.Size = New System.Drawing.Size(192, 22)
        Me.mIndex.Text = "Index"
        '
        'mTakeTour
        '
        Me.mTakeTour.Name = "mTakeTour"
        Me.mTakeTour.Size = New System.Drawing.Size(192, 22)
        Me.mTakeTour.Text = "Take A Tour"
        '
        'mHelpSep
        '
        Me.mHelpSep.Name = "mHelpSep"
        Me.mHelpSep.Size = New System.Drawing.Size(189, 6)
        '
        'mAbout
        '
        Me.mAbout.Name = "mAbout"
        Me.mAbout.Size = New System.Drawing.Size(192, 22)
        Me.mAbout.Text = "About"
        '
        'mHelpSep2
        '
        Me.mHelpSep2.Name = "mHelpSep2"
        Me.mHelpSep2.Size = New System.Drawing.Size(189, 6)
        '
        'mOtherProd
        '
        Me.mOtherProd.Name = "mOtherProd"
        Me.mOtherProd.Size = New System.Drawing.Size(192, 22)
        Me.mOtherProd.Text = "Our Other Products"
        '
        'mSepOtherProd
        '
        Me.mSepOtherProd.Name = "mSepOtherProd"
        Me.mSepOtherProd.Size = New System.Drawing.Size(189, 6)
        '
        'mDLWeb
        '
        Me.mDLWeb.Name = "mDLWeb"
        Me.mDLWeb.Size = New System.Drawing.Size(192, 22)
        Me.mDLWeb.Text = "Data Loader on the Web"
        '
        'MDIForm1
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(715, 407)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(4, 50)
        Me.Name = "MDIForm1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Loader Ver.3.5 Enterprise Edition"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
