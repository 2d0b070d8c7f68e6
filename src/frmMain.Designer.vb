Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents mnuPsychoGUI As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileClose As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInstall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRun As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents ttpPsychoGUI As System.Windows.Forms.ToolTip
    Friend WithEvents tlbMain As System.Windows.Forms.ToolBar
    Friend WithEvents Open As System.Windows.Forms.ToolBarButton
    Friend WithEvents Save As System.Windows.Forms.ToolBarButton
    Friend WithEvents Install As System.Windows.Forms.ToolBarButton
    Friend WithEvents Run As System.Windows.Forms.ToolBarButton
    Friend WithEvents Help As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgPsychoGUI As System.Windows.Forms.ImageList
    Friend WithEvents rtbMain As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuUpdateStats As System.Windows.Forms.MenuItem
    Friend WithEvents UpdatePsychostats As System.Windows.Forms.ToolBarButton
    Friend WithEvents ofdOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpAboutPGUI As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileNew As System.Windows.Forms.MenuItem
    Friend WithEvents sbrMain As System.Windows.Forms.StatusBar
    Friend WithEvents pnlFileName As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlDirty As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlDate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents tbbSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSep2 As System.Windows.Forms.ToolBarButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuPsychoGUI = New System.Windows.Forms.MainMenu()
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuFileNew = New System.Windows.Forms.MenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem()
        Me.mnuFileClose = New System.Windows.Forms.MenuItem()
        Me.mnuFileSave = New System.Windows.Forms.MenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.MenuItem()
        Me.mnuFileSep = New System.Windows.Forms.MenuItem()
        Me.mnuFileExit = New System.Windows.Forms.MenuItem()
        Me.mnuInstall = New System.Windows.Forms.MenuItem()
        Me.mnuRun = New System.Windows.Forms.MenuItem()
        Me.mnuUpdateStats = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelpAboutPGUI = New System.Windows.Forms.MenuItem()
        Me.ttpPsychoGUI = New System.Windows.Forms.ToolTip(Me.components)
        Me.tlbMain = New System.Windows.Forms.ToolBar()
        Me.Open = New System.Windows.Forms.ToolBarButton()
        Me.Save = New System.Windows.Forms.ToolBarButton()
        Me.tbbSep1 = New System.Windows.Forms.ToolBarButton()
        Me.Install = New System.Windows.Forms.ToolBarButton()
        Me.Run = New System.Windows.Forms.ToolBarButton()
        Me.UpdatePsychostats = New System.Windows.Forms.ToolBarButton()
        Me.tbbSep2 = New System.Windows.Forms.ToolBarButton()
        Me.Help = New System.Windows.Forms.ToolBarButton()
        Me.imgPsychoGUI = New System.Windows.Forms.ImageList(Me.components)
        Me.rtbMain = New System.Windows.Forms.RichTextBox()
        Me.ofdOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.sfdSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.sbrMain = New System.Windows.Forms.StatusBar()
        Me.pnlFileName = New System.Windows.Forms.StatusBarPanel()
        Me.pnlDirty = New System.Windows.Forms.StatusBarPanel()
        Me.pnlDate = New System.Windows.Forms.StatusBarPanel()
        CType(Me.pnlFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDirty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuPsychoGUI
        '
        Me.mnuPsychoGUI.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuInstall, Me.mnuRun, Me.mnuUpdateStats, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileClose, Me.mnuFileSave, Me.mnuSaveAs, Me.mnuFileSep, Me.mnuFileExit})
        Me.mnuFile.Text = "File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Index = 0
        Me.mnuFileNew.Text = "&New File..."
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 1
        Me.mnuFileOpen.Text = "&Open File..."
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Index = 2
        Me.mnuFileClose.Text = "&Close File"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Index = 3
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Index = 4
        Me.mnuSaveAs.Text = "Save &As..."
        '
        'mnuFileSep
        '
        Me.mnuFileSep.Index = 5
        Me.mnuFileSep.Text = "-"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 6
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuInstall
        '
        Me.mnuInstall.Index = 1
        Me.mnuInstall.Text = "Install"
        '
        'mnuRun
        '
        Me.mnuRun.Index = 2
        Me.mnuRun.Text = "Run"
        '
        'mnuUpdateStats
        '
        Me.mnuUpdateStats.Index = 3
        Me.mnuUpdateStats.Text = "Update Psychostats"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpAboutPGUI})
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpAboutPGUI
        '
        Me.mnuHelpAboutPGUI.Index = 0
        Me.mnuHelpAboutPGUI.Text = "About PsychoGUI.net"
        '
        'tlbMain
        '
        Me.tlbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.Open, Me.Save, Me.tbbSep1, Me.Install, Me.Run, Me.UpdatePsychostats, Me.tbbSep2, Me.Help})
        Me.tlbMain.DropDownArrows = True
        Me.tlbMain.ImageList = Me.imgPsychoGUI
        Me.tlbMain.Location = New System.Drawing.Point(0, 0)
        Me.tlbMain.Name = "tlbMain"
        Me.tlbMain.ShowToolTips = True
        Me.tlbMain.Size = New System.Drawing.Size(792, 28)
        Me.tlbMain.TabIndex = 0
        '
        'Open
        '
        Me.Open.ImageIndex = 0
        Me.Open.ToolTipText = "Open File..."
        '
        'Save
        '
        Me.Save.ImageIndex = 1
        Me.Save.ToolTipText = "Save..."
        '
        'tbbSep1
        '
        Me.tbbSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Install
        '
        Me.Install.ImageIndex = 7
        Me.Install.ToolTipText = "Install Psychostats"
        '
        'Run
        '
        Me.Run.ImageIndex = 4
        Me.Run.ToolTipText = "Run Psychostats"
        '
        'UpdatePsychostats
        '
        Me.UpdatePsychostats.ImageIndex = 6
        Me.UpdatePsychostats.ToolTipText = "Update Psychostats"
        '
        'tbbSep2
        '
        Me.tbbSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Help
        '
        Me.Help.ImageIndex = 3
        Me.Help.ToolTipText = "Help..."
        '
        'imgPsychoGUI
        '
        Me.imgPsychoGUI.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgPsychoGUI.ImageStream = CType(resources.GetObject("imgPsychoGUI.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPsychoGUI.TransparentColor = System.Drawing.Color.Transparent
        '
        'rtbMain
        '
        Me.rtbMain.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.rtbMain.Location = New System.Drawing.Point(0, 32)
        Me.rtbMain.Name = "rtbMain"
        Me.rtbMain.Size = New System.Drawing.Size(792, 464)
        Me.rtbMain.TabIndex = 1
        Me.rtbMain.Text = ""
        '
        'ofdOpenFile
        '
        Me.ofdOpenFile.Filter = "Configuration files (*.cfg)|*.cfg|Text files (*.txt)|*.txt|Rich Text Files(*.rtf)" & _
        "|*.rtf|All Files (*.*)|*.*"
        Me.ofdOpenFile.InitialDirectory = Application.StartupPath
        Me.ofdOpenFile.Title = "Select a file to open"
        '
        'sfdSaveFile
        '
        Me.sfdSaveFile.Filter = "Configuration files (*.cfg)|*.cfg|Text files (*.txt)|*.txt"
        Me.sfdSaveFile.InitialDirectory = Application.StartupPath
        Me.sfdSaveFile.Title = "Select a file to save"
        '
        'sbrMain
        '
        Me.sbrMain.Location = New System.Drawing.Point(0, 497)
        Me.sbrMain.Name = "sbrMain"
        Me.sbrMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlFileName, Me.pnlDirty, Me.pnlDate})
        Me.sbrMain.ShowPanels = True
        Me.sbrMain.Size = New System.Drawing.Size(792, 22)
        Me.sbrMain.TabIndex = 2
        '
        'pnlFileName
        '
        Me.pnlFileName.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlFileName.Width = 676
        '
        'pnlDirty
        '
        Me.pnlDirty.Icon = CType(resources.GetObject("pnlDirty.Icon"), System.Drawing.Icon)
        Me.pnlDirty.MinWidth = 0
        Me.pnlDirty.Width = 0
        '
        'pnlDate
        '
        Me.pnlDate.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 519)
        Me.Controls.Add(Me.sbrMain)
        Me.Controls.Add(Me.rtbMain)
        Me.Controls.Add(Me.tlbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuPsychoGUI
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PsychoGUI.net"
        CType(Me.pnlFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDirty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
