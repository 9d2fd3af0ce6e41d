<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MDIMain
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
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
	Public WithEvents mnuTrackMessage As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBlank1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrackMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBlank1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenuItems = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripPanel1 = New System.Windows.Forms.ToolStripPanel
        Me.tbLogs = New System.Windows.Forms.ToolStrip
        Me._tbLogs_Button1 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button2 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button3 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button4 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button5 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button6 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button7 = New System.Windows.Forms.ToolStripButton
        Me._tbLogs_Button8 = New System.Windows.Forms.ToolStripButton
        Me.MainMenu1.SuspendLayout()
        Me.ToolStripPanel1.SuspendLayout()
        Me.tbLogs.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.WindowsMenuItems, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.MdiWindowListItem = Me.WindowsMenuItems
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(925, 24)
        Me.MainMenu1.TabIndex = 1
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTrackMessage, Me.mnuBlank1, Me.mnuFileExit})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuTrackMessage
        '
        Me.mnuTrackMessage.Name = "mnuTrackMessage"
        Me.mnuTrackMessage.Size = New System.Drawing.Size(159, 22)
        Me.mnuTrackMessage.Text = "&Track Message .."
        Me.mnuTrackMessage.Visible = False
        '
        'mnuBlank1
        '
        Me.mnuBlank1.Name = "mnuBlank1"
        Me.mnuBlank1.Size = New System.Drawing.Size(156, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(159, 22)
        Me.mnuFileExit.Text = "E&xit"
        '
        'WindowsMenuItems
        '
        Me.WindowsMenuItems.Name = "WindowsMenuItems"
        Me.WindowsMenuItems.Size = New System.Drawing.Size(63, 20)
        Me.WindowsMenuItems.Text = "Window"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
        Me.mnuHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelpAbout.Text = "&About"
        '
        'ToolStripPanel1
        '
        Me.ToolStripPanel1.Controls.Add(Me.tbLogs)
        Me.ToolStripPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripPanel1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripPanel1.Name = "ToolStripPanel1"
        Me.ToolStripPanel1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.ToolStripPanel1.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ToolStripPanel1.Size = New System.Drawing.Size(925, 56)
        '
        'tbLogs
        '
        Me.tbLogs.Dock = System.Windows.Forms.DockStyle.None
        Me.tbLogs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._tbLogs_Button1, Me._tbLogs_Button8, Me._tbLogs_Button2, Me._tbLogs_Button3, Me._tbLogs_Button4, Me._tbLogs_Button5, Me._tbLogs_Button6, Me._tbLogs_Button7})
        Me.tbLogs.Location = New System.Drawing.Point(3, 0)
        Me.tbLogs.Name = "tbLogs"
        Me.tbLogs.Padding = New System.Windows.Forms.Padding(0, 0, 1, 4)
        Me.tbLogs.Size = New System.Drawing.Size(652, 56)
        Me.tbLogs.TabIndex = 1
        '
        '_tbLogs_Button1
        '
        Me._tbLogs_Button1.AutoSize = False
        Me._tbLogs_Button1.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button1.Name = "_tbLogs_Button1"
        Me._tbLogs_Button1.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button1.Text = "SMTP"
        Me._tbLogs_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button2
        '
        Me._tbLogs_Button2.AutoSize = False
        Me._tbLogs_Button2.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button2.Name = "_tbLogs_Button2"
        Me._tbLogs_Button2.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button2.Text = "MTA"
        Me._tbLogs_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button3
        '
        Me._tbLogs_Button3.AutoSize = False
        Me._tbLogs_Button3.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button3.Name = "_tbLogs_Button3"
        Me._tbLogs_Button3.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button3.Text = "POP"
        Me._tbLogs_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button4
        '
        Me._tbLogs_Button4.AutoSize = False
        Me._tbLogs_Button4.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button4.Name = "_tbLogs_Button4"
        Me._tbLogs_Button4.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button4.Text = "Postoffice"
        Me._tbLogs_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button5
        '
        Me._tbLogs_Button5.AutoSize = False
        Me._tbLogs_Button5.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button5.Name = "_tbLogs_Button5"
        Me._tbLogs_Button5.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button5.Text = "HTTPMail"
        Me._tbLogs_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button6
        '
        Me._tbLogs_Button6.AutoSize = False
        Me._tbLogs_Button6.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button6.Name = "_tbLogs_Button6"
        Me._tbLogs_Button6.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button6.Text = "POP Retrieval"
        Me._tbLogs_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button7
        '
        Me._tbLogs_Button7.AutoSize = False
        Me._tbLogs_Button7.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button7.Name = "_tbLogs_Button7"
        Me._tbLogs_Button7.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button7.Text = "List server"
        Me._tbLogs_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_tbLogs_Button8
        '
        Me._tbLogs_Button8.AutoSize = False
        Me._tbLogs_Button8.Image = My.Resources.resIcons.Images_Large_LogFile
        Me._tbLogs_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._tbLogs_Button8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._tbLogs_Button8.Name = "_tbLogs_Button8"
        Me._tbLogs_Button8.Size = New System.Drawing.Size(80, 49)
        Me._tbLogs_Button8.Text = "IMAP"
        Me._tbLogs_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MDIMain
        '
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(925, 507)
        Me.Controls.Add(Me.ToolStripPanel1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(15, 57)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "MDIMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "CylaTia Real Time Activity Monitor"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ToolStripPanel1.ResumeLayout(False)
        Me.ToolStripPanel1.PerformLayout()
        Me.tbLogs.ResumeLayout(False)
        Me.tbLogs.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WindowsMenuItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripPanel1 As System.Windows.Forms.ToolStripPanel
    Public WithEvents tbLogs As System.Windows.Forms.ToolStrip
    Public WithEvents _tbLogs_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbLogs_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbLogs_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbLogs_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbLogs_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbLogs_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents _tbLogs_Button7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents _tbLogs_Button8 As System.Windows.Forms.ToolStripButton
#End Region
End Class
