Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuMainFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainFileBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainFileRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainConnections = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainConnectionsSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainConnectionsAddFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainConnectionsAddConnection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainConnectionsProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainConnectionsDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainConnectionsExpand = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainConnectionsCollapse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainConnectionsConnectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainConnectionsStartup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainConnectionsRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsToolbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsAlignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsAlgnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsAlgnBottom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsAlgnLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsAlgnRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainToolsDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsDefaultsRDP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsDefaultsVNC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsDefaultsWeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainToolsDefaultsTerminal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainToolsMasterPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainToolsImportWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainHelpRelease = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainHelpWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMainAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainHelpMSTSCLIB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainHelpAboutVNCSharp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMainHelpAboutPuTTY = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrMain = New System.Windows.Forms.ToolStrip()
        Me.tbrMainBackup = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainRestore = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMainAddFolder = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainAddConnection = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainProperties = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMainExpand = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainCollapse = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMainMaster = New System.Windows.Forms.ToolStripButton()
        Me.tbrMainHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrMainSearchLabel = New System.Windows.Forms.ToolStripLabel()
        Me.tbrMainSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.splMain = New System.Windows.Forms.SplitContainer()
        Me.tvwCons = New System.Windows.Forms.TreeView()
        Me.ctxRoot = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxRootAddFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRootAddConnection = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRootExpand = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRootCollapse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRootConnectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRootRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.imlMain = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCons = New System.Windows.Forms.Label()
        Me.tabSess = New System.Windows.Forms.TabControl()
        Me.ctxTabs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxTabsRDPDetach = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTabsCloseTab = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTabsCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTabsCloseAllExcept = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTabsVNC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTabsVNCCtrlAltDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTabsVNCCtrlEsc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTabsVNCAltF4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTabsVNCRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxFolderAddConnection = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxFolderDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxFolderConnectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxFolderProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxFolderRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxRDPConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPConnectSpecial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPConnectConsole = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPConnectSession = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRDPConnectDetached = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetached640 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetached800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetached1024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetached1280 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetached1600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetached2048 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPDetachedFS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRDPWoL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPMAC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRDPDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRDPProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxRDPExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxRDPRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxWebConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWebConnectSpecial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWebConnectSpecialDetached = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb640 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb1024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb1280 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb1600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWeb2048 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWebFS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxWebDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxWebProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxWebRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgBackup = New System.Windows.Forms.SaveFileDialog()
        Me.dlgRestore = New System.Windows.Forms.OpenFileDialog()
        Me.ctxVNC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxVNCConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNCConnectSpecial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNCConnectSpecialDetached = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNC640 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNC800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNC1024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNC1280 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNC1600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNC2048 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNCFS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxVNCWoL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxVNCMAC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxVNCDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxVNCProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxVNCRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.ctxTerminal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxTerminalConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminal640 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminal800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminal1024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminal1280 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminal1600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminal2048 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminalFS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTerminalWoL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTerminalMAC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTerminalDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTerminalProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxTerminalRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.tbrMain.SuspendLayout()
        Me.splMain.Panel1.SuspendLayout()
        Me.splMain.Panel2.SuspendLayout()
        Me.splMain.SuspendLayout()
        Me.ctxRoot.SuspendLayout()
        Me.ctxTabs.SuspendLayout()
        Me.ctxFolder.SuspendLayout()
        Me.ctxRDP.SuspendLayout()
        Me.ctxWeb.SuspendLayout()
        Me.ctxVNC.SuspendLayout()
        Me.ctxTerminal.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainFile, Me.mnuMainConnections, Me.mnuMainTools, Me.mnuMainHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(917, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuMainFile
        '
        Me.mnuMainFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainFileBackup, Me.mnuMainFileRestore, Me.ToolStripSeparator1, Me.mnuMainFileExit})
        Me.mnuMainFile.Name = "mnuMainFile"
        Me.mnuMainFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuMainFile.Text = "&File"
        '
        'mnuMainFileBackup
        '
        Me.mnuMainFileBackup.Image = CType(resources.GetObject("mnuMainFileBackup.Image"), System.Drawing.Image)
        Me.mnuMainFileBackup.Name = "mnuMainFileBackup"
        Me.mnuMainFileBackup.Size = New System.Drawing.Size(143, 22)
        Me.mnuMainFileBackup.Text = "&Backup"
        '
        'mnuMainFileRestore
        '
        Me.mnuMainFileRestore.Image = CType(resources.GetObject("mnuMainFileRestore.Image"), System.Drawing.Image)
        Me.mnuMainFileRestore.Name = "mnuMainFileRestore"
        Me.mnuMainFileRestore.Size = New System.Drawing.Size(143, 22)
        Me.mnuMainFileRestore.Text = "&Restore"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'mnuMainFileExit
        '
        Me.mnuMainFileExit.Image = CType(resources.GetObject("mnuMainFileExit.Image"), System.Drawing.Image)
        Me.mnuMainFileExit.Name = "mnuMainFileExit"
        Me.mnuMainFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuMainFileExit.Size = New System.Drawing.Size(143, 22)
        Me.mnuMainFileExit.Text = "E&xit"
        '
        'mnuMainConnections
        '
        Me.mnuMainConnections.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainConnectionsSearch, Me.ToolStripSeparator17, Me.mnuMainConnectionsAddFolder, Me.mnuMainConnectionsAddConnection, Me.mnuMainConnectionsProperties, Me.ToolStripMenuItem1, Me.mnuMainConnectionsDelete, Me.ToolStripMenuItem2, Me.mnuMainConnectionsExpand, Me.mnuMainConnectionsCollapse, Me.ToolStripMenuItem3, Me.mnuMainConnectionsConnectAll, Me.mnuMainConnectionsStartup, Me.ToolStripMenuItem24, Me.mnuMainConnectionsRefresh})
        Me.mnuMainConnections.Name = "mnuMainConnections"
        Me.mnuMainConnections.Size = New System.Drawing.Size(78, 20)
        Me.mnuMainConnections.Text = "&Connections"
        '
        'mnuMainConnectionsSearch
        '
        Me.mnuMainConnectionsSearch.Image = CType(resources.GetObject("mnuMainConnectionsSearch.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsSearch.Name = "mnuMainConnectionsSearch"
        Me.mnuMainConnectionsSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuMainConnectionsSearch.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsSearch.Text = "&Search Connection"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(261, 6)
        '
        'mnuMainConnectionsAddFolder
        '
        Me.mnuMainConnectionsAddFolder.Image = CType(resources.GetObject("mnuMainConnectionsAddFolder.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsAddFolder.Name = "mnuMainConnectionsAddFolder"
        Me.mnuMainConnectionsAddFolder.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuMainConnectionsAddFolder.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsAddFolder.Text = "Add &Folder"
        '
        'mnuMainConnectionsAddConnection
        '
        Me.mnuMainConnectionsAddConnection.Image = CType(resources.GetObject("mnuMainConnectionsAddConnection.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsAddConnection.Name = "mnuMainConnectionsAddConnection"
        Me.mnuMainConnectionsAddConnection.ShortcutKeys = System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Insert
        Me.mnuMainConnectionsAddConnection.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsAddConnection.Text = "&Add Connection"
        '
        'mnuMainConnectionsProperties
        '
        Me.mnuMainConnectionsProperties.Image = CType(resources.GetObject("mnuMainConnectionsProperties.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsProperties.Name = "mnuMainConnectionsProperties"
        Me.mnuMainConnectionsProperties.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuMainConnectionsProperties.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsProperties.Text = "&Properties of Selected Object"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(261, 6)
        '
        'mnuMainConnectionsDelete
        '
        Me.mnuMainConnectionsDelete.Image = CType(resources.GetObject("mnuMainConnectionsDelete.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsDelete.Name = "mnuMainConnectionsDelete"
        Me.mnuMainConnectionsDelete.ShortcutKeys = System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Delete
        Me.mnuMainConnectionsDelete.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsDelete.Text = "&Delete selected Object"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(261, 6)
        '
        'mnuMainConnectionsExpand
        '
        Me.mnuMainConnectionsExpand.Image = CType(resources.GetObject("mnuMainConnectionsExpand.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsExpand.Name = "mnuMainConnectionsExpand"
        Me.mnuMainConnectionsExpand.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsExpand.Text = "&Expand All"
        '
        'mnuMainConnectionsCollapse
        '
        Me.mnuMainConnectionsCollapse.Image = CType(resources.GetObject("mnuMainConnectionsCollapse.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsCollapse.Name = "mnuMainConnectionsCollapse"
        Me.mnuMainConnectionsCollapse.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsCollapse.Text = "&Collapse All"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(261, 6)
        '
        'mnuMainConnectionsConnectAll
        '
        Me.mnuMainConnectionsConnectAll.Image = CType(resources.GetObject("mnuMainConnectionsConnectAll.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsConnectAll.Name = "mnuMainConnectionsConnectAll"
        Me.mnuMainConnectionsConnectAll.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsConnectAll.Text = "Connect &to all Connections"
        '
        'mnuMainConnectionsStartup
        '
        Me.mnuMainConnectionsStartup.Image = CType(resources.GetObject("mnuMainConnectionsStartup.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsStartup.Name = "mnuMainConnectionsStartup"
        Me.mnuMainConnectionsStartup.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsStartup.Text = "Connect on Start&up"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(261, 6)
        '
        'mnuMainConnectionsRefresh
        '
        Me.mnuMainConnectionsRefresh.Image = CType(resources.GetObject("mnuMainConnectionsRefresh.Image"), System.Drawing.Image)
        Me.mnuMainConnectionsRefresh.Name = "mnuMainConnectionsRefresh"
        Me.mnuMainConnectionsRefresh.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuMainConnectionsRefresh.Size = New System.Drawing.Size(264, 22)
        Me.mnuMainConnectionsRefresh.Text = "&Refresh"
        '
        'mnuMainTools
        '
        Me.mnuMainTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainToolsToolbar, Me.mnuMainToolsPing, Me.mnuMainToolsAlignment, Me.ToolStripSeparator2, Me.mnuMainToolsDefaults, Me.ToolStripMenuItem23, Me.mnuMainToolsMasterPassword, Me.ToolStripSeparator12, Me.mnuMainToolsImportWizard})
        Me.mnuMainTools.Name = "mnuMainTools"
        Me.mnuMainTools.Size = New System.Drawing.Size(44, 20)
        Me.mnuMainTools.Text = "&Tools"
        '
        'mnuMainToolsToolbar
        '
        Me.mnuMainToolsToolbar.Checked = True
        Me.mnuMainToolsToolbar.CheckOnClick = True
        Me.mnuMainToolsToolbar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainToolsToolbar.Name = "mnuMainToolsToolbar"
        Me.mnuMainToolsToolbar.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainToolsToolbar.Text = "&Show Toolbar"
        '
        'mnuMainToolsPing
        '
        Me.mnuMainToolsPing.Checked = True
        Me.mnuMainToolsPing.CheckOnClick = True
        Me.mnuMainToolsPing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuMainToolsPing.Name = "mnuMainToolsPing"
        Me.mnuMainToolsPing.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainToolsPing.Text = "Require Ping"
        '
        'mnuMainToolsAlignment
        '
        Me.mnuMainToolsAlignment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainToolsAlgnTop, Me.mnuMainToolsAlgnBottom, Me.mnuMainToolsAlgnLeft, Me.mnuMainToolsAlgnRight})
        Me.mnuMainToolsAlignment.Name = "mnuMainToolsAlignment"
        Me.mnuMainToolsAlignment.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainToolsAlignment.Text = "&Tab Alignment"
        '
        'mnuMainToolsAlgnTop
        '
        Me.mnuMainToolsAlgnTop.Name = "mnuMainToolsAlgnTop"
        Me.mnuMainToolsAlgnTop.Size = New System.Drawing.Size(119, 22)
        Me.mnuMainToolsAlgnTop.Text = "Top"
        '
        'mnuMainToolsAlgnBottom
        '
        Me.mnuMainToolsAlgnBottom.Name = "mnuMainToolsAlgnBottom"
        Me.mnuMainToolsAlgnBottom.Size = New System.Drawing.Size(119, 22)
        Me.mnuMainToolsAlgnBottom.Text = "Bottom"
        '
        'mnuMainToolsAlgnLeft
        '
        Me.mnuMainToolsAlgnLeft.Name = "mnuMainToolsAlgnLeft"
        Me.mnuMainToolsAlgnLeft.Size = New System.Drawing.Size(119, 22)
        Me.mnuMainToolsAlgnLeft.Text = "Left"
        '
        'mnuMainToolsAlgnRight
        '
        Me.mnuMainToolsAlgnRight.Name = "mnuMainToolsAlgnRight"
        Me.mnuMainToolsAlgnRight.Size = New System.Drawing.Size(119, 22)
        Me.mnuMainToolsAlgnRight.Text = "Right"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(164, 6)
        '
        'mnuMainToolsDefaults
        '
        Me.mnuMainToolsDefaults.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainToolsDefaultsRDP, Me.mnuMainToolsDefaultsVNC, Me.mnuMainToolsDefaultsWeb, Me.mnuMainToolsDefaultsTerminal})
        Me.mnuMainToolsDefaults.Name = "mnuMainToolsDefaults"
        Me.mnuMainToolsDefaults.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainToolsDefaults.Text = "&Defaults"
        '
        'mnuMainToolsDefaultsRDP
        '
        Me.mnuMainToolsDefaultsRDP.Image = CType(resources.GetObject("mnuMainToolsDefaultsRDP.Image"), System.Drawing.Image)
        Me.mnuMainToolsDefaultsRDP.Name = "mnuMainToolsDefaultsRDP"
        Me.mnuMainToolsDefaultsRDP.Size = New System.Drawing.Size(182, 22)
        Me.mnuMainToolsDefaultsRDP.Text = "RDP Connection"
        '
        'mnuMainToolsDefaultsVNC
        '
        Me.mnuMainToolsDefaultsVNC.Image = CType(resources.GetObject("mnuMainToolsDefaultsVNC.Image"), System.Drawing.Image)
        Me.mnuMainToolsDefaultsVNC.Name = "mnuMainToolsDefaultsVNC"
        Me.mnuMainToolsDefaultsVNC.Size = New System.Drawing.Size(182, 22)
        Me.mnuMainToolsDefaultsVNC.Text = "VNC Connection"
        '
        'mnuMainToolsDefaultsWeb
        '
        Me.mnuMainToolsDefaultsWeb.Image = CType(resources.GetObject("mnuMainToolsDefaultsWeb.Image"), System.Drawing.Image)
        Me.mnuMainToolsDefaultsWeb.Name = "mnuMainToolsDefaultsWeb"
        Me.mnuMainToolsDefaultsWeb.Size = New System.Drawing.Size(182, 22)
        Me.mnuMainToolsDefaultsWeb.Text = "Web Connection"
        '
        'mnuMainToolsDefaultsTerminal
        '
        Me.mnuMainToolsDefaultsTerminal.Image = CType(resources.GetObject("mnuMainToolsDefaultsTerminal.Image"), System.Drawing.Image)
        Me.mnuMainToolsDefaultsTerminal.Name = "mnuMainToolsDefaultsTerminal"
        Me.mnuMainToolsDefaultsTerminal.Size = New System.Drawing.Size(182, 22)
        Me.mnuMainToolsDefaultsTerminal.Text = "Terminal Connection"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(164, 6)
        '
        'mnuMainToolsMasterPassword
        '
        Me.mnuMainToolsMasterPassword.Image = CType(resources.GetObject("mnuMainToolsMasterPassword.Image"), System.Drawing.Image)
        Me.mnuMainToolsMasterPassword.Name = "mnuMainToolsMasterPassword"
        Me.mnuMainToolsMasterPassword.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainToolsMasterPassword.Text = "Master &Password"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(164, 6)
        '
        'mnuMainToolsImportWizard
        '
        Me.mnuMainToolsImportWizard.Image = CType(resources.GetObject("mnuMainToolsImportWizard.Image"), System.Drawing.Image)
        Me.mnuMainToolsImportWizard.Name = "mnuMainToolsImportWizard"
        Me.mnuMainToolsImportWizard.Size = New System.Drawing.Size(167, 22)
        Me.mnuMainToolsImportWizard.Text = "&Import Wizard"
        '
        'mnuMainHelp
        '
        Me.mnuMainHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMainIndex, Me.mnuMainHelpRelease, Me.ToolStripMenuItem5, Me.mnuMainHelpWebsite, Me.ToolStripMenuItem6, Me.mnuMainAbout, Me.mnuMainHelpMSTSCLIB, Me.mnuMainHelpAboutVNCSharp, Me.mnuMainHelpAboutPuTTY})
        Me.mnuMainHelp.Name = "mnuMainHelp"
        Me.mnuMainHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuMainHelp.Text = "&Help"
        '
        'mnuMainIndex
        '
        Me.mnuMainIndex.Image = CType(resources.GetObject("mnuMainIndex.Image"), System.Drawing.Image)
        Me.mnuMainIndex.Name = "mnuMainIndex"
        Me.mnuMainIndex.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuMainIndex.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainIndex.Text = "&Index"
        '
        'mnuMainHelpRelease
        '
        Me.mnuMainHelpRelease.Image = CType(resources.GetObject("mnuMainHelpRelease.Image"), System.Drawing.Image)
        Me.mnuMainHelpRelease.Name = "mnuMainHelpRelease"
        Me.mnuMainHelpRelease.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainHelpRelease.Text = "&Release Notes"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(198, 6)
        '
        'mnuMainHelpWebsite
        '
        Me.mnuMainHelpWebsite.Image = CType(resources.GetObject("mnuMainHelpWebsite.Image"), System.Drawing.Image)
        Me.mnuMainHelpWebsite.Name = "mnuMainHelpWebsite"
        Me.mnuMainHelpWebsite.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainHelpWebsite.Text = "BrimeRen &Website"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(198, 6)
        '
        'mnuMainAbout
        '
        Me.mnuMainAbout.Image = CType(resources.GetObject("mnuMainAbout.Image"), System.Drawing.Image)
        Me.mnuMainAbout.Name = "mnuMainAbout"
        Me.mnuMainAbout.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainAbout.Text = "&About Remote Desktops"
        '
        'mnuMainHelpMSTSCLIB
        '
        Me.mnuMainHelpMSTSCLIB.Image = CType(resources.GetObject("mnuMainHelpMSTSCLIB.Image"), System.Drawing.Image)
        Me.mnuMainHelpMSTSCLIB.Name = "mnuMainHelpMSTSCLIB"
        Me.mnuMainHelpMSTSCLIB.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainHelpMSTSCLIB.Text = "About Ax&MSTSCLib"
        '
        'mnuMainHelpAboutVNCSharp
        '
        Me.mnuMainHelpAboutVNCSharp.Image = CType(resources.GetObject("mnuMainHelpAboutVNCSharp.Image"), System.Drawing.Image)
        Me.mnuMainHelpAboutVNCSharp.Name = "mnuMainHelpAboutVNCSharp"
        Me.mnuMainHelpAboutVNCSharp.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainHelpAboutVNCSharp.Text = "About &VncSharp"
        '
        'mnuMainHelpAboutPuTTY
        '
        Me.mnuMainHelpAboutPuTTY.Image = CType(resources.GetObject("mnuMainHelpAboutPuTTY.Image"), System.Drawing.Image)
        Me.mnuMainHelpAboutPuTTY.Name = "mnuMainHelpAboutPuTTY"
        Me.mnuMainHelpAboutPuTTY.Size = New System.Drawing.Size(201, 22)
        Me.mnuMainHelpAboutPuTTY.Text = "About &PuTTY"
        '
        'tbrMain
        '
        Me.tbrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrMainBackup, Me.tbrMainRestore, Me.ToolStripSeparator10, Me.tbrMainAddFolder, Me.tbrMainAddConnection, Me.tbrMainProperties, Me.tbrMainDelete, Me.ToolStripSeparator5, Me.tbrMainExpand, Me.tbrMainCollapse, Me.tbrMainRefresh, Me.ToolStripSeparator11, Me.tbrMainMaster, Me.tbrMainHelp, Me.ToolStripSeparator18, Me.tbrMainSearchLabel, Me.tbrMainSearch})
        Me.tbrMain.Location = New System.Drawing.Point(0, 24)
        Me.tbrMain.Name = "tbrMain"
        Me.tbrMain.Size = New System.Drawing.Size(917, 25)
        Me.tbrMain.TabIndex = 1
        Me.tbrMain.Text = "ToolStrip1"
        '
        'tbrMainBackup
        '
        Me.tbrMainBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainBackup.Image = CType(resources.GetObject("tbrMainBackup.Image"), System.Drawing.Image)
        Me.tbrMainBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainBackup.Name = "tbrMainBackup"
        Me.tbrMainBackup.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainBackup.Text = "ToolStripButton1"
        Me.tbrMainBackup.ToolTipText = "Backup Connections and Settings"
        '
        'tbrMainRestore
        '
        Me.tbrMainRestore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainRestore.Image = CType(resources.GetObject("tbrMainRestore.Image"), System.Drawing.Image)
        Me.tbrMainRestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainRestore.Name = "tbrMainRestore"
        Me.tbrMainRestore.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainRestore.Text = "ToolStripButton1"
        Me.tbrMainRestore.ToolTipText = "Restore Connections and Settings"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainAddFolder
        '
        Me.tbrMainAddFolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainAddFolder.Image = CType(resources.GetObject("tbrMainAddFolder.Image"), System.Drawing.Image)
        Me.tbrMainAddFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainAddFolder.Name = "tbrMainAddFolder"
        Me.tbrMainAddFolder.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainAddFolder.Text = "ToolStripButton1"
        Me.tbrMainAddFolder.ToolTipText = "Add a new Folder to the Connection list"
        '
        'tbrMainAddConnection
        '
        Me.tbrMainAddConnection.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainAddConnection.Image = CType(resources.GetObject("tbrMainAddConnection.Image"), System.Drawing.Image)
        Me.tbrMainAddConnection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainAddConnection.Name = "tbrMainAddConnection"
        Me.tbrMainAddConnection.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainAddConnection.Text = "ToolStripButton1"
        Me.tbrMainAddConnection.ToolTipText = "Add a new Connection to the Connection list"
        '
        'tbrMainProperties
        '
        Me.tbrMainProperties.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainProperties.Image = CType(resources.GetObject("tbrMainProperties.Image"), System.Drawing.Image)
        Me.tbrMainProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainProperties.Name = "tbrMainProperties"
        Me.tbrMainProperties.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainProperties.Text = "ToolStripButton1"
        Me.tbrMainProperties.ToolTipText = "Display Properties of selected Object"
        '
        'tbrMainDelete
        '
        Me.tbrMainDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainDelete.Image = CType(resources.GetObject("tbrMainDelete.Image"), System.Drawing.Image)
        Me.tbrMainDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainDelete.Name = "tbrMainDelete"
        Me.tbrMainDelete.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainDelete.Text = "ToolStripButton1"
        Me.tbrMainDelete.ToolTipText = "Delete selected object"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainExpand
        '
        Me.tbrMainExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainExpand.Image = CType(resources.GetObject("tbrMainExpand.Image"), System.Drawing.Image)
        Me.tbrMainExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainExpand.Name = "tbrMainExpand"
        Me.tbrMainExpand.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainExpand.Text = "ToolStripButton1"
        Me.tbrMainExpand.ToolTipText = "Expand all Folders"
        '
        'tbrMainCollapse
        '
        Me.tbrMainCollapse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainCollapse.Image = CType(resources.GetObject("tbrMainCollapse.Image"), System.Drawing.Image)
        Me.tbrMainCollapse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainCollapse.Name = "tbrMainCollapse"
        Me.tbrMainCollapse.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainCollapse.Text = "ToolStripButton1"
        Me.tbrMainCollapse.ToolTipText = "Collapse all Folders"
        '
        'tbrMainRefresh
        '
        Me.tbrMainRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainRefresh.Image = CType(resources.GetObject("tbrMainRefresh.Image"), System.Drawing.Image)
        Me.tbrMainRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainRefresh.Name = "tbrMainRefresh"
        Me.tbrMainRefresh.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainRefresh.Text = "ToolStripButton1"
        Me.tbrMainRefresh.ToolTipText = "Refresh Connection list"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainMaster
        '
        Me.tbrMainMaster.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainMaster.Image = CType(resources.GetObject("tbrMainMaster.Image"), System.Drawing.Image)
        Me.tbrMainMaster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainMaster.Name = "tbrMainMaster"
        Me.tbrMainMaster.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainMaster.Text = "ToolStripButton1"
        Me.tbrMainMaster.ToolTipText = "Set or change Master Password"
        '
        'tbrMainHelp
        '
        Me.tbrMainHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrMainHelp.Image = CType(resources.GetObject("tbrMainHelp.Image"), System.Drawing.Image)
        Me.tbrMainHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrMainHelp.Name = "tbrMainHelp"
        Me.tbrMainHelp.Size = New System.Drawing.Size(23, 22)
        Me.tbrMainHelp.Text = "ToolStripButton1"
        Me.tbrMainHelp.ToolTipText = "Display Remote Desktops Help"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'tbrMainSearchLabel
        '
        Me.tbrMainSearchLabel.Name = "tbrMainSearchLabel"
        Me.tbrMainSearchLabel.Size = New System.Drawing.Size(130, 22)
        Me.tbrMainSearchLabel.Text = "Quick Connection Search:"
        '
        'tbrMainSearch
        '
        Me.tbrMainSearch.AutoSize = False
        Me.tbrMainSearch.ForeColor = System.Drawing.Color.DarkGray
        Me.tbrMainSearch.Name = "tbrMainSearch"
        Me.tbrMainSearch.Size = New System.Drawing.Size(150, 25)
        Me.tbrMainSearch.Text = "[Search Connection]"
        '
        'splMain
        '
        Me.splMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splMain.Location = New System.Drawing.Point(0, 49)
        Me.splMain.Name = "splMain"
        '
        'splMain.Panel1
        '
        Me.splMain.Panel1.Controls.Add(Me.tvwCons)
        Me.splMain.Panel1.Controls.Add(Me.lblCons)
        Me.splMain.Panel1MinSize = 140
        '
        'splMain.Panel2
        '
        Me.splMain.Panel2.Controls.Add(Me.tabSess)
        Me.splMain.Size = New System.Drawing.Size(917, 615)
        Me.splMain.SplitterDistance = 165
        Me.splMain.TabIndex = 2
        '
        'tvwCons
        '
        Me.tvwCons.AllowDrop = True
        Me.tvwCons.ContextMenuStrip = Me.ctxRoot
        Me.tvwCons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwCons.FullRowSelect = True
        Me.tvwCons.HideSelection = False
        Me.tvwCons.ImageIndex = 0
        Me.tvwCons.ImageList = Me.imlMain
        Me.tvwCons.Location = New System.Drawing.Point(0, 23)
        Me.tvwCons.Name = "tvwCons"
        Me.tvwCons.SelectedImageIndex = 0
        Me.tvwCons.ShowNodeToolTips = True
        Me.tvwCons.Size = New System.Drawing.Size(165, 592)
        Me.tvwCons.TabIndex = 2
        '
        'ctxRoot
        '
        Me.ctxRoot.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxRootAddFolder, Me.ctxRootAddConnection, Me.ToolStripMenuItem7, Me.ctxRootExpand, Me.ctxRootCollapse, Me.ToolStripSeparator6, Me.ctxRootConnectAll, Me.ToolStripMenuItem8, Me.ctxRootRefresh})
        Me.ctxRoot.Name = "ctxRoot"
        Me.ctxRoot.Size = New System.Drawing.Size(215, 154)
        '
        'ctxRootAddFolder
        '
        Me.ctxRootAddFolder.Image = CType(resources.GetObject("ctxRootAddFolder.Image"), System.Drawing.Image)
        Me.ctxRootAddFolder.Name = "ctxRootAddFolder"
        Me.ctxRootAddFolder.Size = New System.Drawing.Size(214, 22)
        Me.ctxRootAddFolder.Text = "Add Folder"
        '
        'ctxRootAddConnection
        '
        Me.ctxRootAddConnection.Image = CType(resources.GetObject("ctxRootAddConnection.Image"), System.Drawing.Image)
        Me.ctxRootAddConnection.Name = "ctxRootAddConnection"
        Me.ctxRootAddConnection.Size = New System.Drawing.Size(214, 22)
        Me.ctxRootAddConnection.Text = "Add Connection"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(211, 6)
        '
        'ctxRootExpand
        '
        Me.ctxRootExpand.Image = CType(resources.GetObject("ctxRootExpand.Image"), System.Drawing.Image)
        Me.ctxRootExpand.Name = "ctxRootExpand"
        Me.ctxRootExpand.Size = New System.Drawing.Size(214, 22)
        Me.ctxRootExpand.Text = "Expand All"
        '
        'ctxRootCollapse
        '
        Me.ctxRootCollapse.Image = CType(resources.GetObject("ctxRootCollapse.Image"), System.Drawing.Image)
        Me.ctxRootCollapse.Name = "ctxRootCollapse"
        Me.ctxRootCollapse.Size = New System.Drawing.Size(214, 22)
        Me.ctxRootCollapse.Text = "Collapse All"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(211, 6)
        '
        'ctxRootConnectAll
        '
        Me.ctxRootConnectAll.Image = CType(resources.GetObject("ctxRootConnectAll.Image"), System.Drawing.Image)
        Me.ctxRootConnectAll.Name = "ctxRootConnectAll"
        Me.ctxRootConnectAll.Size = New System.Drawing.Size(214, 22)
        Me.ctxRootConnectAll.Text = "Connect to All Connections"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(211, 6)
        '
        'ctxRootRefresh
        '
        Me.ctxRootRefresh.Image = CType(resources.GetObject("ctxRootRefresh.Image"), System.Drawing.Image)
        Me.ctxRootRefresh.Name = "ctxRootRefresh"
        Me.ctxRootRefresh.Size = New System.Drawing.Size(214, 22)
        Me.ctxRootRefresh.Text = "Refresh"
        '
        'imlMain
        '
        Me.imlMain.ImageStream = CType(resources.GetObject("imlMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlMain.TransparentColor = System.Drawing.Color.Transparent
        Me.imlMain.Images.SetKeyName(0, "FavoritesFolder.ico")
        Me.imlMain.Images.SetKeyName(1, "Connection.ico")
        Me.imlMain.Images.SetKeyName(2, "http.ico")
        Me.imlMain.Images.SetKeyName(3, "vncviewer.ico")
        Me.imlMain.Images.SetKeyName(4, "TerminalClient.ico")
        '
        'lblCons
        '
        Me.lblCons.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCons.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCons.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCons.ForeColor = System.Drawing.Color.White
        Me.lblCons.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCons.ImageIndex = 1
        Me.lblCons.ImageList = Me.imlMain
        Me.lblCons.Location = New System.Drawing.Point(0, 0)
        Me.lblCons.Name = "lblCons"
        Me.lblCons.Size = New System.Drawing.Size(165, 23)
        Me.lblCons.TabIndex = 1
        Me.lblCons.Text = "Connections:"
        Me.lblCons.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabSess
        '
        Me.tabSess.ContextMenuStrip = Me.ctxTabs
        Me.tabSess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSess.ImageList = Me.imlMain
        Me.tabSess.Location = New System.Drawing.Point(0, 0)
        Me.tabSess.Name = "tabSess"
        Me.tabSess.SelectedIndex = 0
        Me.tabSess.Size = New System.Drawing.Size(748, 615)
        Me.tabSess.TabIndex = 0
        '
        'ctxTabs
        '
        Me.ctxTabs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxTabsRDPDetach, Me.ToolStripSeparator3, Me.ctxTabsCloseTab, Me.ctxTabsCloseAll, Me.ctxTabsCloseAllExcept, Me.ToolStripMenuItem18, Me.ctxTabsVNC})
        Me.ctxTabs.Name = "ctxTabs"
        Me.ctxTabs.Size = New System.Drawing.Size(275, 126)
        '
        'ctxTabsRDPDetach
        '
        Me.ctxTabsRDPDetach.Image = CType(resources.GetObject("ctxTabsRDPDetach.Image"), System.Drawing.Image)
        Me.ctxTabsRDPDetach.Name = "ctxTabsRDPDetach"
        Me.ctxTabsRDPDetach.Size = New System.Drawing.Size(274, 22)
        Me.ctxTabsRDPDetach.Text = "Detach selected Tab to floated Window"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(271, 6)
        '
        'ctxTabsCloseTab
        '
        Me.ctxTabsCloseTab.Image = CType(resources.GetObject("ctxTabsCloseTab.Image"), System.Drawing.Image)
        Me.ctxTabsCloseTab.Name = "ctxTabsCloseTab"
        Me.ctxTabsCloseTab.Size = New System.Drawing.Size(274, 22)
        Me.ctxTabsCloseTab.Text = "Close selected Tab"
        '
        'ctxTabsCloseAll
        '
        Me.ctxTabsCloseAll.Name = "ctxTabsCloseAll"
        Me.ctxTabsCloseAll.Size = New System.Drawing.Size(274, 22)
        Me.ctxTabsCloseAll.Text = "Close all Tabs"
        '
        'ctxTabsCloseAllExcept
        '
        Me.ctxTabsCloseAllExcept.Name = "ctxTabsCloseAllExcept"
        Me.ctxTabsCloseAllExcept.Size = New System.Drawing.Size(274, 22)
        Me.ctxTabsCloseAllExcept.Text = "Close all Tabs except selected"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(271, 6)
        '
        'ctxTabsVNC
        '
        Me.ctxTabsVNC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxTabsVNCCtrlAltDel, Me.ctxTabsVNCCtrlEsc, Me.ctxTabsVNCAltF4, Me.ToolStripMenuItem19, Me.ctxTabsVNCRefresh})
        Me.ctxTabsVNC.Image = CType(resources.GetObject("ctxTabsVNC.Image"), System.Drawing.Image)
        Me.ctxTabsVNC.Name = "ctxTabsVNC"
        Me.ctxTabsVNC.Size = New System.Drawing.Size(274, 22)
        Me.ctxTabsVNC.Text = "VNC"
        '
        'ctxTabsVNCCtrlAltDel
        '
        Me.ctxTabsVNCCtrlAltDel.Name = "ctxTabsVNCCtrlAltDel"
        Me.ctxTabsVNCCtrlAltDel.Size = New System.Drawing.Size(173, 22)
        Me.ctxTabsVNCCtrlAltDel.Text = "Send Ctrl+Alt+Del"
        '
        'ctxTabsVNCCtrlEsc
        '
        Me.ctxTabsVNCCtrlEsc.Name = "ctxTabsVNCCtrlEsc"
        Me.ctxTabsVNCCtrlEsc.Size = New System.Drawing.Size(173, 22)
        Me.ctxTabsVNCCtrlEsc.Text = "Send Ctrl+Esc"
        '
        'ctxTabsVNCAltF4
        '
        Me.ctxTabsVNCAltF4.Name = "ctxTabsVNCAltF4"
        Me.ctxTabsVNCAltF4.Size = New System.Drawing.Size(173, 22)
        Me.ctxTabsVNCAltF4.Text = "Send Alt+F4"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(170, 6)
        '
        'ctxTabsVNCRefresh
        '
        Me.ctxTabsVNCRefresh.Name = "ctxTabsVNCRefresh"
        Me.ctxTabsVNCRefresh.Size = New System.Drawing.Size(173, 22)
        Me.ctxTabsVNCRefresh.Text = "Refresh Screen"
        '
        'ctxFolder
        '
        Me.ctxFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxFolderAddConnection, Me.ToolStripMenuItem9, Me.ctxFolderDelete, Me.ToolStripSeparator7, Me.ctxFolderConnectAll, Me.ToolStripMenuItem10, Me.ctxFolderProperties, Me.ToolStripMenuItem11, Me.ctxFolderRefresh})
        Me.ctxFolder.Name = "ctxFolder"
        Me.ctxFolder.Size = New System.Drawing.Size(278, 138)
        '
        'ctxFolderAddConnection
        '
        Me.ctxFolderAddConnection.Image = CType(resources.GetObject("ctxFolderAddConnection.Image"), System.Drawing.Image)
        Me.ctxFolderAddConnection.Name = "ctxFolderAddConnection"
        Me.ctxFolderAddConnection.Size = New System.Drawing.Size(277, 22)
        Me.ctxFolderAddConnection.Text = "Add Connection"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(274, 6)
        '
        'ctxFolderDelete
        '
        Me.ctxFolderDelete.Image = CType(resources.GetObject("ctxFolderDelete.Image"), System.Drawing.Image)
        Me.ctxFolderDelete.Name = "ctxFolderDelete"
        Me.ctxFolderDelete.Size = New System.Drawing.Size(277, 22)
        Me.ctxFolderDelete.Text = "Delete Folder"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(274, 6)
        '
        'ctxFolderConnectAll
        '
        Me.ctxFolderConnectAll.Image = CType(resources.GetObject("ctxFolderConnectAll.Image"), System.Drawing.Image)
        Me.ctxFolderConnectAll.Name = "ctxFolderConnectAll"
        Me.ctxFolderConnectAll.Size = New System.Drawing.Size(277, 22)
        Me.ctxFolderConnectAll.Text = "Connect to all Connections in this Folder"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(274, 6)
        '
        'ctxFolderProperties
        '
        Me.ctxFolderProperties.Image = CType(resources.GetObject("ctxFolderProperties.Image"), System.Drawing.Image)
        Me.ctxFolderProperties.Name = "ctxFolderProperties"
        Me.ctxFolderProperties.Size = New System.Drawing.Size(277, 22)
        Me.ctxFolderProperties.Text = "Properties"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(274, 6)
        '
        'ctxFolderRefresh
        '
        Me.ctxFolderRefresh.Image = CType(resources.GetObject("ctxFolderRefresh.Image"), System.Drawing.Image)
        Me.ctxFolderRefresh.Name = "ctxFolderRefresh"
        Me.ctxFolderRefresh.Size = New System.Drawing.Size(277, 22)
        Me.ctxFolderRefresh.Text = "Refresh"
        '
        'ctxRDP
        '
        Me.ctxRDP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxRDPConnect, Me.ctxRDPConnectSpecial, Me.ToolStripSeparator8, Me.ctxRDPWoL, Me.ctxRDPMAC, Me.ToolStripMenuItem12, Me.ctxRDPDelete, Me.ToolStripMenuItem13, Me.ctxRDPProperties, Me.ctxRDPExport, Me.ToolStripMenuItem14, Me.ctxRDPRefresh})
        Me.ctxRDP.Name = "ctxRDP"
        Me.ctxRDP.Size = New System.Drawing.Size(207, 204)
        '
        'ctxRDPConnect
        '
        Me.ctxRDPConnect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxRDPConnect.Image = CType(resources.GetObject("ctxRDPConnect.Image"), System.Drawing.Image)
        Me.ctxRDPConnect.Name = "ctxRDPConnect"
        Me.ctxRDPConnect.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPConnect.Text = "Connect"
        '
        'ctxRDPConnectSpecial
        '
        Me.ctxRDPConnectSpecial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxRDPConnectConsole, Me.ctxRDPConnectSession, Me.ToolStripSeparator4, Me.ctxRDPConnectDetached})
        Me.ctxRDPConnectSpecial.Name = "ctxRDPConnectSpecial"
        Me.ctxRDPConnectSpecial.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPConnectSpecial.Text = "Connect Special"
        '
        'ctxRDPConnectConsole
        '
        Me.ctxRDPConnectConsole.Name = "ctxRDPConnectConsole"
        Me.ctxRDPConnectConsole.Size = New System.Drawing.Size(172, 22)
        Me.ctxRDPConnectConsole.Text = "To Console/Admin"
        '
        'ctxRDPConnectSession
        '
        Me.ctxRDPConnectSession.Name = "ctxRDPConnectSession"
        Me.ctxRDPConnectSession.Size = New System.Drawing.Size(172, 22)
        Me.ctxRDPConnectSession.Text = "To Session"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(169, 6)
        '
        'ctxRDPConnectDetached
        '
        Me.ctxRDPConnectDetached.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxRDPDetached640, Me.ctxRDPDetached800, Me.ctxRDPDetached1024, Me.ctxRDPDetached1280, Me.ctxRDPDetached1600, Me.ctxRDPDetached2048, Me.ctxRDPDetachedFS})
        Me.ctxRDPConnectDetached.Image = CType(resources.GetObject("ctxRDPConnectDetached.Image"), System.Drawing.Image)
        Me.ctxRDPConnectDetached.Name = "ctxRDPConnectDetached"
        Me.ctxRDPConnectDetached.Size = New System.Drawing.Size(172, 22)
        Me.ctxRDPConnectDetached.Text = "Detached Window"
        '
        'ctxRDPDetached640
        '
        Me.ctxRDPDetached640.Name = "ctxRDPDetached640"
        Me.ctxRDPDetached640.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetached640.Text = "640x480"
        '
        'ctxRDPDetached800
        '
        Me.ctxRDPDetached800.Name = "ctxRDPDetached800"
        Me.ctxRDPDetached800.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetached800.Text = "800x600"
        '
        'ctxRDPDetached1024
        '
        Me.ctxRDPDetached1024.Name = "ctxRDPDetached1024"
        Me.ctxRDPDetached1024.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetached1024.Text = "1024x768"
        '
        'ctxRDPDetached1280
        '
        Me.ctxRDPDetached1280.Name = "ctxRDPDetached1280"
        Me.ctxRDPDetached1280.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetached1280.Text = "1280x1024"
        '
        'ctxRDPDetached1600
        '
        Me.ctxRDPDetached1600.Name = "ctxRDPDetached1600"
        Me.ctxRDPDetached1600.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetached1600.Text = "1600x1200"
        '
        'ctxRDPDetached2048
        '
        Me.ctxRDPDetached2048.Name = "ctxRDPDetached2048"
        Me.ctxRDPDetached2048.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetached2048.Text = "2048x1536"
        '
        'ctxRDPDetachedFS
        '
        Me.ctxRDPDetachedFS.Name = "ctxRDPDetachedFS"
        Me.ctxRDPDetachedFS.Size = New System.Drawing.Size(139, 22)
        Me.ctxRDPDetachedFS.Text = "Full Screen"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(203, 6)
        '
        'ctxRDPWoL
        '
        Me.ctxRDPWoL.Image = CType(resources.GetObject("ctxRDPWoL.Image"), System.Drawing.Image)
        Me.ctxRDPWoL.Name = "ctxRDPWoL"
        Me.ctxRDPWoL.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPWoL.Text = "Send Magic Packet (WoL)"
        '
        'ctxRDPMAC
        '
        Me.ctxRDPMAC.Image = CType(resources.GetObject("ctxRDPMAC.Image"), System.Drawing.Image)
        Me.ctxRDPMAC.Name = "ctxRDPMAC"
        Me.ctxRDPMAC.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPMAC.Text = "View/Set MAC Address"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(203, 6)
        '
        'ctxRDPDelete
        '
        Me.ctxRDPDelete.Image = CType(resources.GetObject("ctxRDPDelete.Image"), System.Drawing.Image)
        Me.ctxRDPDelete.Name = "ctxRDPDelete"
        Me.ctxRDPDelete.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPDelete.Text = "Delete Connection"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(203, 6)
        '
        'ctxRDPProperties
        '
        Me.ctxRDPProperties.Image = CType(resources.GetObject("ctxRDPProperties.Image"), System.Drawing.Image)
        Me.ctxRDPProperties.Name = "ctxRDPProperties"
        Me.ctxRDPProperties.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPProperties.Text = "Properties"
        '
        'ctxRDPExport
        '
        Me.ctxRDPExport.Image = CType(resources.GetObject("ctxRDPExport.Image"), System.Drawing.Image)
        Me.ctxRDPExport.Name = "ctxRDPExport"
        Me.ctxRDPExport.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPExport.Text = "Export to RDP file"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(203, 6)
        '
        'ctxRDPRefresh
        '
        Me.ctxRDPRefresh.Image = CType(resources.GetObject("ctxRDPRefresh.Image"), System.Drawing.Image)
        Me.ctxRDPRefresh.Name = "ctxRDPRefresh"
        Me.ctxRDPRefresh.Size = New System.Drawing.Size(206, 22)
        Me.ctxRDPRefresh.Text = "Refresh"
        '
        'ctxWeb
        '
        Me.ctxWeb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxWebConnect, Me.ctxWebConnectSpecial, Me.ToolStripSeparator9, Me.ctxWebDelete, Me.ToolStripMenuItem16, Me.ctxWebProperties, Me.ToolStripMenuItem17, Me.ctxWebRefresh})
        Me.ctxWeb.Name = "ctxWeb"
        Me.ctxWeb.Size = New System.Drawing.Size(174, 132)
        '
        'ctxWebConnect
        '
        Me.ctxWebConnect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxWebConnect.Image = CType(resources.GetObject("ctxWebConnect.Image"), System.Drawing.Image)
        Me.ctxWebConnect.Name = "ctxWebConnect"
        Me.ctxWebConnect.Size = New System.Drawing.Size(173, 22)
        Me.ctxWebConnect.Text = "Connect"
        '
        'ctxWebConnectSpecial
        '
        Me.ctxWebConnectSpecial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxWebConnectSpecialDetached})
        Me.ctxWebConnectSpecial.Name = "ctxWebConnectSpecial"
        Me.ctxWebConnectSpecial.Size = New System.Drawing.Size(173, 22)
        Me.ctxWebConnectSpecial.Text = "Connect Special"
        '
        'ctxWebConnectSpecialDetached
        '
        Me.ctxWebConnectSpecialDetached.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxWeb640, Me.ctxWeb800, Me.ctxWeb1024, Me.ctxWeb1280, Me.ctxWeb1600, Me.ctxWeb2048, Me.ctxWebFS})
        Me.ctxWebConnectSpecialDetached.Image = CType(resources.GetObject("ctxWebConnectSpecialDetached.Image"), System.Drawing.Image)
        Me.ctxWebConnectSpecialDetached.Name = "ctxWebConnectSpecialDetached"
        Me.ctxWebConnectSpecialDetached.Size = New System.Drawing.Size(172, 22)
        Me.ctxWebConnectSpecialDetached.Text = "Detached Window"
        '
        'ctxWeb640
        '
        Me.ctxWeb640.Name = "ctxWeb640"
        Me.ctxWeb640.Size = New System.Drawing.Size(139, 22)
        Me.ctxWeb640.Text = "640x480"
        '
        'ctxWeb800
        '
        Me.ctxWeb800.Name = "ctxWeb800"
        Me.ctxWeb800.Size = New System.Drawing.Size(139, 22)
        Me.ctxWeb800.Text = "800x600"
        '
        'ctxWeb1024
        '
        Me.ctxWeb1024.Name = "ctxWeb1024"
        Me.ctxWeb1024.Size = New System.Drawing.Size(139, 22)
        Me.ctxWeb1024.Text = "1024x768"
        '
        'ctxWeb1280
        '
        Me.ctxWeb1280.Name = "ctxWeb1280"
        Me.ctxWeb1280.Size = New System.Drawing.Size(139, 22)
        Me.ctxWeb1280.Text = "1280x1024"
        '
        'ctxWeb1600
        '
        Me.ctxWeb1600.Name = "ctxWeb1600"
        Me.ctxWeb1600.Size = New System.Drawing.Size(139, 22)
        Me.ctxWeb1600.Text = "1600x1200"
        '
        'ctxWeb2048
        '
        Me.ctxWeb2048.Name = "ctxWeb2048"
        Me.ctxWeb2048.Size = New System.Drawing.Size(139, 22)
        Me.ctxWeb2048.Text = "2048x1536"
        '
        'ctxWebFS
        '
        Me.ctxWebFS.Name = "ctxWebFS"
        Me.ctxWebFS.Size = New System.Drawing.Size(139, 22)
        Me.ctxWebFS.Text = "Full Screen"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(170, 6)
        '
        'ctxWebDelete
        '
        Me.ctxWebDelete.Image = CType(resources.GetObject("ctxWebDelete.Image"), System.Drawing.Image)
        Me.ctxWebDelete.Name = "ctxWebDelete"
        Me.ctxWebDelete.Size = New System.Drawing.Size(173, 22)
        Me.ctxWebDelete.Text = "Delete Connection"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(170, 6)
        '
        'ctxWebProperties
        '
        Me.ctxWebProperties.Image = CType(resources.GetObject("ctxWebProperties.Image"), System.Drawing.Image)
        Me.ctxWebProperties.Name = "ctxWebProperties"
        Me.ctxWebProperties.Size = New System.Drawing.Size(173, 22)
        Me.ctxWebProperties.Text = "Properties"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(170, 6)
        '
        'ctxWebRefresh
        '
        Me.ctxWebRefresh.Image = CType(resources.GetObject("ctxWebRefresh.Image"), System.Drawing.Image)
        Me.ctxWebRefresh.Name = "ctxWebRefresh"
        Me.ctxWebRefresh.Size = New System.Drawing.Size(173, 22)
        Me.ctxWebRefresh.Text = "Refresh"
        '
        'dlgBackup
        '
        Me.dlgBackup.DefaultExt = "bak"
        Me.dlgBackup.Filter = "Backup files (*.bak)|*.bak|Allfiles (*.*)|*.*"
        Me.dlgBackup.Title = "Specify backup path and file..."
        '
        'dlgRestore
        '
        Me.dlgRestore.FileName = "OpenFileDialog1"
        '
        'ctxVNC
        '
        Me.ctxVNC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxVNCConnect, Me.ctxVNCConnectSpecial, Me.ToolStripMenuItem15, Me.ctxVNCWoL, Me.ctxVNCMAC, Me.ToolStripMenuItem20, Me.ctxVNCDelete, Me.ToolStripMenuItem21, Me.ctxVNCProperties, Me.ToolStripMenuItem22, Me.ctxVNCRefresh})
        Me.ctxVNC.Name = "ctxVNC"
        Me.ctxVNC.Size = New System.Drawing.Size(207, 182)
        '
        'ctxVNCConnect
        '
        Me.ctxVNCConnect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxVNCConnect.Image = CType(resources.GetObject("ctxVNCConnect.Image"), System.Drawing.Image)
        Me.ctxVNCConnect.Name = "ctxVNCConnect"
        Me.ctxVNCConnect.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCConnect.Text = "Connect"
        '
        'ctxVNCConnectSpecial
        '
        Me.ctxVNCConnectSpecial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxVNCConnectSpecialDetached})
        Me.ctxVNCConnectSpecial.Name = "ctxVNCConnectSpecial"
        Me.ctxVNCConnectSpecial.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCConnectSpecial.Text = "Connect Special"
        '
        'ctxVNCConnectSpecialDetached
        '
        Me.ctxVNCConnectSpecialDetached.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxVNC640, Me.ctxVNC800, Me.ctxVNC1024, Me.ctxVNC1280, Me.ctxVNC1600, Me.ctxVNC2048, Me.ctxVNCFS})
        Me.ctxVNCConnectSpecialDetached.Image = CType(resources.GetObject("ctxVNCConnectSpecialDetached.Image"), System.Drawing.Image)
        Me.ctxVNCConnectSpecialDetached.Name = "ctxVNCConnectSpecialDetached"
        Me.ctxVNCConnectSpecialDetached.Size = New System.Drawing.Size(172, 22)
        Me.ctxVNCConnectSpecialDetached.Text = "Detached Window"
        '
        'ctxVNC640
        '
        Me.ctxVNC640.Name = "ctxVNC640"
        Me.ctxVNC640.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNC640.Text = "640x480"
        '
        'ctxVNC800
        '
        Me.ctxVNC800.Name = "ctxVNC800"
        Me.ctxVNC800.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNC800.Text = "800x600"
        '
        'ctxVNC1024
        '
        Me.ctxVNC1024.Name = "ctxVNC1024"
        Me.ctxVNC1024.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNC1024.Text = "1024x768"
        '
        'ctxVNC1280
        '
        Me.ctxVNC1280.Name = "ctxVNC1280"
        Me.ctxVNC1280.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNC1280.Text = "1280x1024"
        '
        'ctxVNC1600
        '
        Me.ctxVNC1600.Name = "ctxVNC1600"
        Me.ctxVNC1600.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNC1600.Text = "1600x1200"
        '
        'ctxVNC2048
        '
        Me.ctxVNC2048.Name = "ctxVNC2048"
        Me.ctxVNC2048.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNC2048.Text = "2048x1536"
        '
        'ctxVNCFS
        '
        Me.ctxVNCFS.Name = "ctxVNCFS"
        Me.ctxVNCFS.Size = New System.Drawing.Size(139, 22)
        Me.ctxVNCFS.Text = "Full Screen"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(203, 6)
        '
        'ctxVNCWoL
        '
        Me.ctxVNCWoL.Image = CType(resources.GetObject("ctxVNCWoL.Image"), System.Drawing.Image)
        Me.ctxVNCWoL.Name = "ctxVNCWoL"
        Me.ctxVNCWoL.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCWoL.Text = "Send Magic Packet (WoL)"
        '
        'ctxVNCMAC
        '
        Me.ctxVNCMAC.Image = CType(resources.GetObject("ctxVNCMAC.Image"), System.Drawing.Image)
        Me.ctxVNCMAC.Name = "ctxVNCMAC"
        Me.ctxVNCMAC.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCMAC.Text = "View/Set MAC Address"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(203, 6)
        '
        'ctxVNCDelete
        '
        Me.ctxVNCDelete.Image = CType(resources.GetObject("ctxVNCDelete.Image"), System.Drawing.Image)
        Me.ctxVNCDelete.Name = "ctxVNCDelete"
        Me.ctxVNCDelete.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCDelete.Text = "Delete Connection"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(203, 6)
        '
        'ctxVNCProperties
        '
        Me.ctxVNCProperties.Image = CType(resources.GetObject("ctxVNCProperties.Image"), System.Drawing.Image)
        Me.ctxVNCProperties.Name = "ctxVNCProperties"
        Me.ctxVNCProperties.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCProperties.Text = "Properties"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(203, 6)
        '
        'ctxVNCRefresh
        '
        Me.ctxVNCRefresh.Image = CType(resources.GetObject("ctxVNCRefresh.Image"), System.Drawing.Image)
        Me.ctxVNCRefresh.Name = "ctxVNCRefresh"
        Me.ctxVNCRefresh.Size = New System.Drawing.Size(206, 22)
        Me.ctxVNCRefresh.Text = "Refresh"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 1
        '
        'ctxTerminal
        '
        Me.ctxTerminal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxTerminalConnect, Me.ToolStripMenuItem25, Me.ToolStripSeparator13, Me.ctxTerminalWoL, Me.ctxTerminalMAC, Me.ToolStripSeparator14, Me.ctxTerminalDelete, Me.ToolStripSeparator15, Me.ctxTerminalProperties, Me.ToolStripSeparator16, Me.ctxTerminalRefresh})
        Me.ctxTerminal.Name = "ctxVNC"
        Me.ctxTerminal.Size = New System.Drawing.Size(207, 182)
        '
        'ctxTerminalConnect
        '
        Me.ctxTerminalConnect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxTerminalConnect.Image = CType(resources.GetObject("ctxTerminalConnect.Image"), System.Drawing.Image)
        Me.ctxTerminalConnect.Name = "ctxTerminalConnect"
        Me.ctxTerminalConnect.Size = New System.Drawing.Size(206, 22)
        Me.ctxTerminalConnect.Text = "Connect"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem26})
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(206, 22)
        Me.ToolStripMenuItem25.Text = "Connect Special"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxTerminal640, Me.ctxTerminal800, Me.ctxTerminal1024, Me.ctxTerminal1280, Me.ctxTerminal1600, Me.ctxTerminal2048, Me.ctxTerminalFS})
        Me.ToolStripMenuItem26.Image = CType(resources.GetObject("ToolStripMenuItem26.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItem26.Text = "Detached Window"
        '
        'ctxTerminal640
        '
        Me.ctxTerminal640.Name = "ctxTerminal640"
        Me.ctxTerminal640.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminal640.Text = "640x480"
        '
        'ctxTerminal800
        '
        Me.ctxTerminal800.Name = "ctxTerminal800"
        Me.ctxTerminal800.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminal800.Text = "800x600"
        '
        'ctxTerminal1024
        '
        Me.ctxTerminal1024.Name = "ctxTerminal1024"
        Me.ctxTerminal1024.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminal1024.Text = "1024x768"
        '
        'ctxTerminal1280
        '
        Me.ctxTerminal1280.Name = "ctxTerminal1280"
        Me.ctxTerminal1280.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminal1280.Text = "1280x1024"
        '
        'ctxTerminal1600
        '
        Me.ctxTerminal1600.Name = "ctxTerminal1600"
        Me.ctxTerminal1600.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminal1600.Text = "1600x1200"
        '
        'ctxTerminal2048
        '
        Me.ctxTerminal2048.Name = "ctxTerminal2048"
        Me.ctxTerminal2048.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminal2048.Text = "2048x1536"
        '
        'ctxTerminalFS
        '
        Me.ctxTerminalFS.Name = "ctxTerminalFS"
        Me.ctxTerminalFS.Size = New System.Drawing.Size(139, 22)
        Me.ctxTerminalFS.Text = "Full Screen"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(203, 6)
        '
        'ctxTerminalWoL
        '
        Me.ctxTerminalWoL.Image = CType(resources.GetObject("ctxTerminalWoL.Image"), System.Drawing.Image)
        Me.ctxTerminalWoL.Name = "ctxTerminalWoL"
        Me.ctxTerminalWoL.Size = New System.Drawing.Size(206, 22)
        Me.ctxTerminalWoL.Text = "Send Magic Packet (WoL)"
        '
        'ctxTerminalMAC
        '
        Me.ctxTerminalMAC.Image = CType(resources.GetObject("ctxTerminalMAC.Image"), System.Drawing.Image)
        Me.ctxTerminalMAC.Name = "ctxTerminalMAC"
        Me.ctxTerminalMAC.Size = New System.Drawing.Size(206, 22)
        Me.ctxTerminalMAC.Text = "View/Set MAC Address"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(203, 6)
        '
        'ctxTerminalDelete
        '
        Me.ctxTerminalDelete.Image = CType(resources.GetObject("ctxTerminalDelete.Image"), System.Drawing.Image)
        Me.ctxTerminalDelete.Name = "ctxTerminalDelete"
        Me.ctxTerminalDelete.Size = New System.Drawing.Size(206, 22)
        Me.ctxTerminalDelete.Text = "Delete Connection"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(203, 6)
        '
        'ctxTerminalProperties
        '
        Me.ctxTerminalProperties.Image = CType(resources.GetObject("ctxTerminalProperties.Image"), System.Drawing.Image)
        Me.ctxTerminalProperties.Name = "ctxTerminalProperties"
        Me.ctxTerminalProperties.Size = New System.Drawing.Size(206, 22)
        Me.ctxTerminalProperties.Text = "Properties"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(203, 6)
        '
        'ctxTerminalRefresh
        '
        Me.ctxTerminalRefresh.Image = CType(resources.GetObject("ctxTerminalRefresh.Image"), System.Drawing.Image)
        Me.ctxTerminalRefresh.Name = "ctxTerminalRefresh"
        Me.ctxTerminalRefresh.Size = New System.Drawing.Size(206, 22)
        Me.ctxTerminalRefresh.Text = "Refresh"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(917, 664)
        Me.Controls.Add(Me.splMain)
        Me.Controls.Add(Me.tbrMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BrimeRen Remote Desktops"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tbrMain.ResumeLayout(False)
        Me.tbrMain.PerformLayout()
        Me.splMain.Panel1.ResumeLayout(False)
        Me.splMain.Panel2.ResumeLayout(False)
        Me.splMain.ResumeLayout(False)
        Me.ctxRoot.ResumeLayout(False)
        Me.ctxTabs.ResumeLayout(False)
        Me.ctxFolder.ResumeLayout(False)
        Me.ctxRDP.ResumeLayout(False)
        Me.ctxWeb.ResumeLayout(False)
        Me.ctxVNC.ResumeLayout(False)
        Me.ctxTerminal.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
