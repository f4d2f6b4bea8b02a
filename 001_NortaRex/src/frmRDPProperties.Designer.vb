<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRDPProperties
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRDPProperties))
        Me.lblHeader = New System.Windows.Forms.Label
        Me.tabRDP = New System.Windows.Forms.TabControl
        Me.pagGeneral = New System.Windows.Forms.TabPage
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblComputer = New System.Windows.Forms.Label
        Me.txtComputer = New System.Windows.Forms.TextBox
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblDomain = New System.Windows.Forms.Label
        Me.txtDomain = New System.Windows.Forms.TextBox
        Me.lblRDPPort = New System.Windows.Forms.Label
        Me.nudRDPPort = New System.Windows.Forms.NumericUpDown
        Me.chkConsole = New System.Windows.Forms.CheckBox
        Me.pagDisplay = New System.Windows.Forms.TabPage
        Me.rabInTab = New System.Windows.Forms.RadioButton
        Me.rabFloated = New System.Windows.Forms.RadioButton
        Me.lblLess = New System.Windows.Forms.Label
        Me.trbResolution = New Dotnetrix.Controls.TrackBar
        Me.lblMore = New System.Windows.Forms.Label
        Me.lblResolution = New System.Windows.Forms.Label
        Me.lblColors = New System.Windows.Forms.Label
        Me.cboColorDepth = New System.Windows.Forms.ComboBox
        Me.pagResources = New System.Windows.Forms.TabPage
        Me.lblSound = New System.Windows.Forms.Label
        Me.cboSound = New System.Windows.Forms.ComboBox
        Me.lblKeys = New System.Windows.Forms.Label
        Me.cboKeyCombinations = New System.Windows.Forms.ComboBox
        Me.chkPrinters = New System.Windows.Forms.CheckBox
        Me.chkClipboard = New System.Windows.Forms.CheckBox
        Me.chkSmartCards = New System.Windows.Forms.CheckBox
        Me.chkSerialPorts = New System.Windows.Forms.CheckBox
        Me.chkDiskDrives = New System.Windows.Forms.CheckBox
        Me.chkPnPDevices = New System.Windows.Forms.CheckBox
        Me.pagExperience = New System.Windows.Forms.TabPage
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.cboConnectionSpeed = New System.Windows.Forms.ComboBox
        Me.chkDesktopBackground = New System.Windows.Forms.CheckBox
        Me.chkFontSmoothing = New System.Windows.Forms.CheckBox
        Me.chkDesktopComposition = New System.Windows.Forms.CheckBox
        Me.chkShowContentsOnDrag = New System.Windows.Forms.CheckBox
        Me.chkMenuAnimation = New System.Windows.Forms.CheckBox
        Me.chkThemes = New System.Windows.Forms.CheckBox
        Me.chkBitmapCaching = New System.Windows.Forms.CheckBox
        Me.chkAutoReconnect = New System.Windows.Forms.CheckBox
        Me.pagAdvanced = New System.Windows.Forms.TabPage
        Me.lblSecurity = New System.Windows.Forms.Label
        Me.cboSecurity = New System.Windows.Forms.ComboBox
        Me.chkRemoteProgram = New System.Windows.Forms.CheckBox
        Me.lblExecutable = New System.Windows.Forms.Label
        Me.txtExecutable = New System.Windows.Forms.TextBox
        Me.lblStartIn = New System.Windows.Forms.Label
        Me.txtStartIn = New System.Windows.Forms.TextBox
        Me.cmdTSGateway = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tmrRDPProp = New System.Windows.Forms.Timer(Me.components)
        Me.tabRDP.SuspendLayout()
        Me.pagGeneral.SuspendLayout()
        Me.pagDisplay.SuspendLayout()
        Me.pagResources.SuspendLayout()
        Me.pagExperience.SuspendLayout()
        Me.pagAdvanced.SuspendLayout()
        CType(Me.nudRDPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Image = CType(resources.GetObject("lblHeader.Image"), System.Drawing.Image)
        Me.lblHeader.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(398, 52)
        Me.lblHeader.Text = "RDP Connection Properties"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeader.TabIndex = 0
        '
        'tabRDP
        '
        Me.tabRDP.Controls.Add(Me.pagGeneral)
        Me.tabRDP.Controls.Add(Me.pagDisplay)
        Me.tabRDP.Controls.Add(Me.pagResources)
        Me.tabRDP.Controls.Add(Me.pagExperience)
        Me.tabRDP.Controls.Add(Me.pagAdvanced)
        Me.tabRDP.Location = New System.Drawing.Point(12, 65)
        Me.tabRDP.Name = "tabRDP"
        Me.tabRDP.Size = New System.Drawing.Size(374, 238)
        Me.tabRDP.TabIndex = 1
        '
        'pagGeneral
        '
        Me.pagGeneral.Controls.Add(Me.lblName)
        Me.pagGeneral.Controls.Add(Me.txtName)
        Me.pagGeneral.Controls.Add(Me.lblDescr)
        Me.pagGeneral.Controls.Add(Me.txtDescription)
        Me.pagGeneral.Controls.Add(Me.lblComputer)
        Me.pagGeneral.Controls.Add(Me.txtComputer)
        Me.pagGeneral.Controls.Add(Me.lblUserName)
        Me.pagGeneral.Controls.Add(Me.txtUserName)
        Me.pagGeneral.Controls.Add(Me.lblPassword)
        Me.pagGeneral.Controls.Add(Me.txtPassword)
        Me.pagGeneral.Controls.Add(Me.lblDomain)
        Me.pagGeneral.Controls.Add(Me.txtDomain)
        Me.pagGeneral.Controls.Add(Me.lblRDPPort)
        Me.pagGeneral.Controls.Add(Me.nudRDPPort)
        Me.pagGeneral.Controls.Add(Me.chkConsole)
        Me.pagGeneral.Location = New System.Drawing.Point(4, 22)
        Me.pagGeneral.Name = "pagGeneral"
        Me.pagGeneral.Text = "General"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(10, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(245, 20)
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(10, 41)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(110, 38)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(245, 20)
        '
        'lblComputer
        '
        Me.lblComputer.AutoSize = True
        Me.lblComputer.Location = New System.Drawing.Point(10, 67)
        Me.lblComputer.Name = "lblComputer"
        Me.lblComputer.Text = "Computer:"
        '
        'txtComputer
        '
        Me.txtComputer.Location = New System.Drawing.Point(110, 64)
        Me.txtComputer.Name = "txtComputer"
        Me.txtComputer.Size = New System.Drawing.Size(245, 20)
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(10, 93)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Text = "User name:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(110, 90)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(245, 20)
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(10, 119)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(110, 116)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPassword.Size = New System.Drawing.Size(245, 20)
        '
        'lblDomain
        '
        Me.lblDomain.AutoSize = True
        Me.lblDomain.Location = New System.Drawing.Point(10, 145)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Text = "Domain:"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(110, 142)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(245, 20)
        '
        'lblRDPPort
        '
        Me.lblRDPPort.AutoSize = True
        Me.lblRDPPort.Location = New System.Drawing.Point(10, 171)
        Me.lblRDPPort.Name = "lblRDPPort"
        Me.lblRDPPort.Text = "RDP Port:"
        '
        'nudRDPPort
        '
        Me.nudRDPPort.Location = New System.Drawing.Point(110, 168)
        Me.nudRDPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudRDPPort.Name = "nudRDPPort"
        Me.nudRDPPort.Size = New System.Drawing.Size(245, 20)
        Me.nudRDPPort.Value = New Decimal(New Integer() {3389, 0, 0, 0})
        '
        'chkConsole
        '
        Me.chkConsole.AutoSize = True
        Me.chkConsole.Location = New System.Drawing.Point(110, 194)
        Me.chkConsole.Name = "chkConsole"
        Me.chkConsole.Text = "Connect to console"
        '
        'pagDisplay
        '
        Me.pagDisplay.Controls.Add(Me.rabInTab)
        Me.pagDisplay.Controls.Add(Me.rabFloated)
        Me.pagDisplay.Controls.Add(Me.lblLess)
        Me.pagDisplay.Controls.Add(Me.trbResolution)
        Me.pagDisplay.Controls.Add(Me.lblMore)
        Me.pagDisplay.Controls.Add(Me.lblResolution)
        Me.pagDisplay.Controls.Add(Me.lblColors)
        Me.pagDisplay.Controls.Add(Me.cboColorDepth)
        Me.pagDisplay.Location = New System.Drawing.Point(4, 22)
        Me.pagDisplay.Name = "pagDisplay"
        Me.pagDisplay.Text = "Display"
        '
        'rabInTab
        '
        Me.rabInTab.AutoSize = True
        Me.rabInTab.Checked = True
        Me.rabInTab.Location = New System.Drawing.Point(10, 12)
        Me.rabInTab.Name = "rabInTab"
        Me.rabInTab.Text = "Open and fit in Tab"
        '
        'rabFloated
        '
        Me.rabFloated.AutoSize = True
        Me.rabFloated.Location = New System.Drawing.Point(10, 35)
        Me.rabFloated.Name = "rabFloated"
        Me.rabFloated.Text = "Open in new (floated) Window"
        '
        'lblLess
        '
        Me.lblLess.AutoSize = True
        Me.lblLess.Enabled = False
        Me.lblLess.Location = New System.Drawing.Point(40, 72)
        Me.lblLess.Name = "lblLess"
        Me.lblLess.Text = "Less"
        '
        'trbResolution
        '
        Me.trbResolution.Enabled = False
        Me.trbResolution.Location = New System.Drawing.Point(75, 60)
        Me.trbResolution.Maximum = 7
        Me.trbResolution.Minimum = 1
        Me.trbResolution.Name = "trbResolution"
        Me.trbResolution.Size = New System.Drawing.Size(104, 42)
        Me.trbResolution.Value = 7
        '
        'lblMore
        '
        Me.lblMore.AutoSize = True
        Me.lblMore.Enabled = False
        Me.lblMore.Location = New System.Drawing.Point(185, 72)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Text = "More"
        '
        'lblResolution
        '
        Me.lblResolution.Enabled = False
        Me.lblResolution.Location = New System.Drawing.Point(75, 105)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(104, 16)
        Me.lblResolution.Text = "Full Screen"
        Me.lblResolution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColors
        '
        Me.lblColors.AutoSize = True
        Me.lblColors.Location = New System.Drawing.Point(10, 143)
        Me.lblColors.Name = "lblColors"
        Me.lblColors.Text = "Colors:"
        '
        'cboColorDepth
        '
        Me.cboColorDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColorDepth.Items.AddRange(New Object() {"256 Colors", "High Color (15 bit)", "High Color (16 bit)", "True Color (24 bit)", "Highest Quality (32 bit)"})
        Me.cboColorDepth.Location = New System.Drawing.Point(110, 140)
        Me.cboColorDepth.Name = "cboColorDepth"
        Me.cboColorDepth.Size = New System.Drawing.Size(245, 21)
        '
        'pagResources
        '
        Me.pagResources.Controls.Add(Me.lblSound)
        Me.pagResources.Controls.Add(Me.cboSound)
        Me.pagResources.Controls.Add(Me.lblKeys)
        Me.pagResources.Controls.Add(Me.cboKeyCombinations)
        Me.pagResources.Controls.Add(Me.chkPrinters)
        Me.pagResources.Controls.Add(Me.chkClipboard)
        Me.pagResources.Controls.Add(Me.chkSmartCards)
        Me.pagResources.Controls.Add(Me.chkSerialPorts)
        Me.pagResources.Controls.Add(Me.chkDiskDrives)
        Me.pagResources.Controls.Add(Me.chkPnPDevices)
        Me.pagResources.Location = New System.Drawing.Point(4, 22)
        Me.pagResources.Name = "pagResources"
        Me.pagResources.Text = "Local Resources"
        '
        'lblSound
        '
        Me.lblSound.AutoSize = True
        Me.lblSound.Location = New System.Drawing.Point(10, 15)
        Me.lblSound.Name = "lblSound"
        Me.lblSound.Text = "Remote computer sound:"
        '
        'cboSound
        '
        Me.cboSound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSound.Items.AddRange(New Object() {"Bring to this computer", "Leave at remote computer", "Do not play"})
        Me.cboSound.Location = New System.Drawing.Point(155, 12)
        Me.cboSound.Name = "cboSound"
        Me.cboSound.Size = New System.Drawing.Size(200, 21)
        '
        'lblKeys
        '
        Me.lblKeys.AutoSize = True
        Me.lblKeys.Location = New System.Drawing.Point(10, 42)
        Me.lblKeys.Name = "lblKeys"
        Me.lblKeys.Text = "Windows key combinations:"
        '
        'cboKeyCombinations
        '
        Me.cboKeyCombinations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyCombinations.Items.AddRange(New Object() {"On the local computer", "On the remote computer", "In full screen mode only"})
        Me.cboKeyCombinations.Location = New System.Drawing.Point(155, 39)
        Me.cboKeyCombinations.Name = "cboKeyCombinations"
        Me.cboKeyCombinations.Size = New System.Drawing.Size(200, 21)
        '
        'chkPrinters
        '
        Me.chkPrinters.AutoSize = True
        Me.chkPrinters.Location = New System.Drawing.Point(10, 75)
        Me.chkPrinters.Name = "chkPrinters"
        Me.chkPrinters.Text = "Printers"
        '
        'chkClipboard
        '
        Me.chkClipboard.AutoSize = True
        Me.chkClipboard.Location = New System.Drawing.Point(10, 98)
        Me.chkClipboard.Name = "chkClipboard"
        Me.chkClipboard.Text = "Clipboard"
        '
        'chkSmartCards
        '
        Me.chkSmartCards.AutoSize = True
        Me.chkSmartCards.Location = New System.Drawing.Point(10, 121)
        Me.chkSmartCards.Name = "chkSmartCards"
        Me.chkSmartCards.Text = "Smart cards"
        '
        'chkSerialPorts
        '
        Me.chkSerialPorts.AutoSize = True
        Me.chkSerialPorts.Location = New System.Drawing.Point(10, 144)
        Me.chkSerialPorts.Name = "chkSerialPorts"
        Me.chkSerialPorts.Text = "Serial ports"
        '
        'chkDiskDrives
        '
        Me.chkDiskDrives.AutoSize = True
        Me.chkDiskDrives.Location = New System.Drawing.Point(10, 167)
        Me.chkDiskDrives.Name = "chkDiskDrives"
        Me.chkDiskDrives.Text = "Disk drives"
        '
        'chkPnPDevices
        '
        Me.chkPnPDevices.AutoSize = True
        Me.chkPnPDevices.Location = New System.Drawing.Point(10, 190)
        Me.chkPnPDevices.Name = "chkPnPDevices"
        Me.chkPnPDevices.Text = "Supported Plug and Play devices"
        '
        'pagExperience
        '
        Me.pagExperience.Controls.Add(Me.lblSpeed)
        Me.pagExperience.Controls.Add(Me.cboConnectionSpeed)
        Me.pagExperience.Controls.Add(Me.chkDesktopBackground)
        Me.pagExperience.Controls.Add(Me.chkFontSmoothing)
        Me.pagExperience.Controls.Add(Me.chkDesktopComposition)
        Me.pagExperience.Controls.Add(Me.chkShowContentsOnDrag)
        Me.pagExperience.Controls.Add(Me.chkMenuAnimation)
        Me.pagExperience.Controls.Add(Me.chkThemes)
        Me.pagExperience.Controls.Add(Me.chkBitmapCaching)
        Me.pagExperience.Controls.Add(Me.chkAutoReconnect)
        Me.pagExperience.Location = New System.Drawing.Point(4, 22)
        Me.pagExperience.Name = "pagExperience"
        Me.pagExperience.Text = "Experience"
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Location = New System.Drawing.Point(10, 15)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Text = "Connection speed:"
        '
        'cboConnectionSpeed
        '
        Me.cboConnectionSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConnectionSpeed.Items.AddRange(New Object() {"Modem (28.8 Kbps)", "Modem (56 Kbps)", "Broadband (128 Kbps - 1.5 Mbps)", "LAN (10 Mbps or higher)", "Custom"})
        Me.cboConnectionSpeed.Location = New System.Drawing.Point(110, 12)
        Me.cboConnectionSpeed.Name = "cboConnectionSpeed"
        Me.cboConnectionSpeed.Size = New System.Drawing.Size(245, 21)
        '
        'chkDesktopBackground
        '
        Me.chkDesktopBackground.AutoSize = True
        Me.chkDesktopBackground.Location = New System.Drawing.Point(10, 42)
        Me.chkDesktopBackground.Name = "chkDesktopBackground"
        Me.chkDesktopBackground.Text = "Desktop background"
        '
        'chkFontSmoothing
        '
        Me.chkFontSmoothing.AutoSize = True
        Me.chkFontSmoothing.Location = New System.Drawing.Point(10, 63)
        Me.chkFontSmoothing.Name = "chkFontSmoothing"
        Me.chkFontSmoothing.Text = "Font smoothing"
        '
        'chkDesktopComposition
        '
        Me.chkDesktopComposition.AutoSize = True
        Me.chkDesktopComposition.Location = New System.Drawing.Point(10, 84)
        Me.chkDesktopComposition.Name = "chkDesktopComposition"
        Me.chkDesktopComposition.Text = "Desktop composition"
        '
        'chkShowContentsOnDrag
        '
        Me.chkShowContentsOnDrag.AutoSize = True
        Me.chkShowContentsOnDrag.Location = New System.Drawing.Point(10, 105)
        Me.chkShowContentsOnDrag.Name = "chkShowContentsOnDrag"
        Me.chkShowContentsOnDrag.Text = "Show contents of window while dragging"
        '
        'chkMenuAnimation
        '
        Me.chkMenuAnimation.AutoSize = True
        Me.chkMenuAnimation.Location = New System.Drawing.Point(10, 126)
        Me.chkMenuAnimation.Name = "chkMenuAnimation"
        Me.chkMenuAnimation.Text = "Menu and window animation"
        '
        'chkThemes
        '
        Me.chkThemes.AutoSize = True
        Me.chkThemes.Location = New System.Drawing.Point(10, 147)
        Me.chkThemes.Name = "chkThemes"
        Me.chkThemes.Text = "Themes"
        '
        'chkBitmapCaching
        '
        Me.chkBitmapCaching.AutoSize = True
        Me.chkBitmapCaching.Location = New System.Drawing.Point(10, 168)
        Me.chkBitmapCaching.Name = "chkBitmapCaching"
        Me.chkBitmapCaching.Text = "Bitmap caching"
        '
        'chkAutoReconnect
        '
        Me.chkAutoReconnect.AutoSize = True
        Me.chkAutoReconnect.Location = New System.Drawing.Point(10, 189)
        Me.chkAutoReconnect.Name = "chkAutoReconnect"
        Me.chkAutoReconnect.Text = "Reconnect if connection is dropped"
        '
        'pagAdvanced
        '
        Me.pagAdvanced.Controls.Add(Me.lblSecurity)
        Me.pagAdvanced.Controls.Add(Me.cboSecurity)
        Me.pagAdvanced.Controls.Add(Me.chkRemoteProgram)
        Me.pagAdvanced.Controls.Add(Me.lblExecutable)
        Me.pagAdvanced.Controls.Add(Me.txtExecutable)
        Me.pagAdvanced.Controls.Add(Me.lblStartIn)
        Me.pagAdvanced.Controls.Add(Me.txtStartIn)
        Me.pagAdvanced.Controls.Add(Me.cmdTSGateway)
        Me.pagAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.pagAdvanced.Name = "pagAdvanced"
        Me.pagAdvanced.Text = "Advanced"
        '
        'lblSecurity
        '
        Me.lblSecurity.AutoSize = True
        Me.lblSecurity.Location = New System.Drawing.Point(10, 12)
        Me.lblSecurity.Name = "lblSecurity"
        Me.lblSecurity.Text = "If server authentication fails:"
        '
        'cboSecurity
        '
        Me.cboSecurity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecurity.Items.AddRange(New Object() {"Connect and don't warn me", "Do not connect", "Warn me"})
        Me.cboSecurity.Location = New System.Drawing.Point(10, 30)
        Me.cboSecurity.Name = "cboSecurity"
        Me.cboSecurity.Size = New System.Drawing.Size(345, 21)
        '
        'chkRemoteProgram
        '
        Me.chkRemoteProgram.AutoSize = True
        Me.chkRemoteProgram.Location = New System.Drawing.Point(10, 63)
        Me.chkRemoteProgram.Name = "chkRemoteProgram"
        Me.chkRemoteProgram.Text = "Start the following program on connection:"
        '
        'lblExecutable
        '
        Me.lblExecutable.AutoSize = True
        Me.lblExecutable.Location = New System.Drawing.Point(26, 87)
        Me.lblExecutable.Name = "lblExecutable"
        Me.lblExecutable.Text = "Program path and file name:"
        '
        'txtExecutable
        '
        Me.txtExecutable.Location = New System.Drawing.Point(29, 103)
        Me.txtExecutable.Name = "txtExecutable"
        Me.txtExecutable.Size = New System.Drawing.Size(326, 20)
        '
        'lblStartIn
        '
        Me.lblStartIn.AutoSize = True
        Me.lblStartIn.Location = New System.Drawing.Point(26, 129)
        Me.lblStartIn.Name = "lblStartIn"
        Me.lblStartIn.Text = "Start in the following folder:"
        '
        'txtStartIn
        '
        Me.txtStartIn.Location = New System.Drawing.Point(29, 145)
        Me.txtStartIn.Name = "txtStartIn"
        Me.txtStartIn.Size = New System.Drawing.Size(326, 20)
        '
        'cmdTSGateway
        '
        Me.cmdTSGateway.Location = New System.Drawing.Point(10, 180)
        Me.cmdTSGateway.Name = "cmdTSGateway"
        Me.cmdTSGateway.Size = New System.Drawing.Size(150, 23)
        Me.cmdTSGateway.Text = "TS &Gateway Settings..."
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(310, 309)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(229, 309)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TabIndex = 3
        '
        'tmrRDPProp
        '
        Me.tmrRDPProp.Interval = 1
        '
        'frmRDPProperties
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 340)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabRDP)
        Me.Controls.Add(Me.lblHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRDPProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RDP Connection Properties"
        Me.tabRDP.ResumeLayout(False)
        Me.pagGeneral.ResumeLayout(False)
        Me.pagGeneral.PerformLayout()
        Me.pagDisplay.ResumeLayout(False)
        Me.pagDisplay.PerformLayout()
        Me.pagResources.ResumeLayout(False)
        Me.pagResources.PerformLayout()
        Me.pagExperience.ResumeLayout(False)
        Me.pagExperience.PerformLayout()
        Me.pagAdvanced.ResumeLayout(False)
        Me.pagAdvanced.PerformLayout()
        CType(Me.nudRDPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents tabRDP As System.Windows.Forms.TabControl
    Friend WithEvents pagGeneral As System.Windows.Forms.TabPage
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblComputer As System.Windows.Forms.Label
    Friend WithEvents txtComputer As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents lblRDPPort As System.Windows.Forms.Label
    Friend WithEvents nudRDPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkConsole As System.Windows.Forms.CheckBox
    Friend WithEvents pagDisplay As System.Windows.Forms.TabPage
    Friend WithEvents rabInTab As System.Windows.Forms.RadioButton
    Friend WithEvents rabFloated As System.Windows.Forms.RadioButton
    Friend WithEvents lblLess As System.Windows.Forms.Label
    Friend WithEvents trbResolution As Dotnetrix.Controls.TrackBar
    Friend WithEvents lblMore As System.Windows.Forms.Label
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents lblColors As System.Windows.Forms.Label
    Friend WithEvents cboColorDepth As System.Windows.Forms.ComboBox
    Friend WithEvents pagResources As System.Windows.Forms.TabPage
    Friend WithEvents lblSound As System.Windows.Forms.Label
    Friend WithEvents cboSound As System.Windows.Forms.ComboBox
    Friend WithEvents lblKeys As System.Windows.Forms.Label
    Friend WithEvents cboKeyCombinations As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrinters As System.Windows.Forms.CheckBox
    Friend WithEvents chkClipboard As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmartCards As System.Windows.Forms.CheckBox
    Friend WithEvents chkSerialPorts As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiskDrives As System.Windows.Forms.CheckBox
    Friend WithEvents chkPnPDevices As System.Windows.Forms.CheckBox
    Friend WithEvents pagExperience As System.Windows.Forms.TabPage
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents cboConnectionSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents chkDesktopBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chkFontSmoothing As System.Windows.Forms.CheckBox
    Friend WithEvents chkDesktopComposition As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowContentsOnDrag As System.Windows.Forms.CheckBox
    Friend WithEvents chkMenuAnimation As System.Windows.Forms.CheckBox
    Friend WithEvents chkThemes As System.Windows.Forms.CheckBox
    Friend WithEvents chkBitmapCaching As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoReconnect As System.Windows.Forms.CheckBox
    Friend WithEvents pagAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents lblSecurity As System.Windows.Forms.Label
    Friend WithEvents cboSecurity As System.Windows.Forms.ComboBox
    Friend WithEvents chkRemoteProgram As System.Windows.Forms.CheckBox
    Friend WithEvents lblExecutable As System.Windows.Forms.Label
    Friend WithEvents txtExecutable As System.Windows.Forms.TextBox
    Friend WithEvents lblStartIn As System.Windows.Forms.Label
    Friend WithEvents txtStartIn As System.Windows.Forms.TextBox
    Friend WithEvents cmdTSGateway As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents tmrRDPProp As System.Windows.Forms.Timer
End Class
