Imports System.Xml
Imports System.Net
Imports System.Net.Sockets
Imports System.Drawing
Imports System.Math
Imports System.IO
Imports avaxferman

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.cmdOpen = New System.Windows.Forms.Button()
		Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog()
		Me.tvOptionIndex = New System.Windows.Forms.TreeView()
		Me.MainTreeImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.TabControl = New AvaConfig.TabControlEx()
		Me.pgSystemSettings = New System.Windows.Forms.TabPage()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.txtSkinName = New System.Windows.Forms.TextBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.cmdFetchEEPROM = New System.Windows.Forms.Button()
		Me.chkAllowVideoSwitching = New System.Windows.Forms.CheckBox()
		Me.GroupBox10 = New System.Windows.Forms.GroupBox()
		Me.optBusyOrange = New System.Windows.Forms.RadioButton()
		Me.optBusyRed = New System.Windows.Forms.RadioButton()
		Me.optBusyGreen = New System.Windows.Forms.RadioButton()
		Me.optBusyOff = New System.Windows.Forms.RadioButton()
		Me.GroupBox9 = New System.Windows.Forms.GroupBox()
		Me.optIdleOrange = New System.Windows.Forms.RadioButton()
		Me.optIdleRed = New System.Windows.Forms.RadioButton()
		Me.optIdleGreen = New System.Windows.Forms.RadioButton()
		Me.optIdleOff = New System.Windows.Forms.RadioButton()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.txtWindowTransparency = New System.Windows.Forms.TextBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.txtIRRemoteSensitivity = New System.Windows.Forms.TextBox()
		Me.GroupBox7 = New System.Windows.Forms.GroupBox()
		Me.chkDriveMountGDrive = New System.Windows.Forms.CheckBox()
		Me.chkDriveMountFDrive = New System.Windows.Forms.CheckBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtFanSpeed = New System.Windows.Forms.TextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.GroupBox8 = New System.Windows.Forms.GroupBox()
		Me.optKeyboardXBTOOLBOX = New System.Windows.Forms.RadioButton()
		Me.optKeyboardxbftp = New System.Windows.Forms.RadioButton()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.txtSNTPPort = New System.Windows.Forms.TextBox()
		Me.txtSNTPIPAddress = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.chkSNTPEnabled = New System.Windows.Forms.CheckBox()
		Me.cboLanguage = New System.Windows.Forms.ComboBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.pgShoutcast = New System.Windows.Forms.TabPage()
		Me.GroupBox20 = New System.Windows.Forms.GroupBox()
		Me.GroupBox21 = New System.Windows.Forms.GroupBox()
		Me.cmdSetShoutcastStream = New System.Windows.Forms.Button()
		Me.lblShoutcastLinkBitrate = New System.Windows.Forms.Label()
		Me.cmdPreviewStream = New System.Windows.Forms.Button()
		Me.lblShoutcastLinkURL = New System.Windows.Forms.Label()
		Me.lblShoutcastLinkName = New System.Windows.Forms.Label()
		Me.tvShoutcast = New System.Windows.Forms.TreeView()
		Me.pgQuickStart = New System.Windows.Forms.TabPage()
		Me.txtYButton = New System.Windows.Forms.TextBox()
		Me.txtXButton = New System.Windows.Forms.TextBox()
		Me.txtBButton = New System.Windows.Forms.TextBox()
		Me.txtAButton = New System.Windows.Forms.TextBox()
		Me.txtRightTrigger = New System.Windows.Forms.TextBox()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.chkYButton = New System.Windows.Forms.CheckBox()
		Me.chkXButton = New System.Windows.Forms.CheckBox()
		Me.chkBButton = New System.Windows.Forms.CheckBox()
		Me.chkAbutton = New System.Windows.Forms.CheckBox()
		Me.chkRightTrigger = New System.Windows.Forms.CheckBox()
		Me.chkLeftTrigger = New System.Windows.Forms.CheckBox()
		Me.pgNetworkSettings = New System.Windows.Forms.TabPage()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.txtVoiceServerIPAddress = New System.Windows.Forms.TextBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.chkVoiceServerEnabled = New System.Windows.Forms.CheckBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.txtNetworkGateway = New System.Windows.Forms.TextBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.txtProxyPort = New System.Windows.Forms.TextBox()
		Me.txtProxyIPAddress = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.chkProxyEnabled = New System.Windows.Forms.CheckBox()
		Me.txtNetworkDns2 = New System.Windows.Forms.TextBox()
		Me.txtNetworkDns1 = New System.Windows.Forms.TextBox()
		Me.txtNetworkSubnet = New System.Windows.Forms.TextBox()
		Me.txtNetworkIPAddress = New System.Windows.Forms.TextBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.optNetworkTypeStatic = New System.Windows.Forms.RadioButton()
		Me.optNetworkTypeDHCP = New System.Windows.Forms.RadioButton()
		Me.chkNetworkEnabled = New System.Windows.Forms.CheckBox()
		Me.pgPreferences = New System.Windows.Forms.TabPage()
		Me.GroupBox18 = New System.Windows.Forms.GroupBox()
		Me.chkOverrideIcons = New System.Windows.Forms.CheckBox()
		Me.chkRotateIcons = New System.Windows.Forms.CheckBox()
		Me.chkDisplayIcons = New System.Windows.Forms.CheckBox()
		Me.GroupBox17 = New System.Windows.Forms.GroupBox()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.txtMoviePlayerPath = New System.Windows.Forms.TextBox()
		Me.chkEnableMoviePlayer = New System.Windows.Forms.CheckBox()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.txtAudioPlayerPath = New System.Windows.Forms.TextBox()
		Me.chkEnableAudioPlayer = New System.Windows.Forms.CheckBox()
		Me.GroupBox13 = New System.Windows.Forms.GroupBox()
		Me.optBGMusic4 = New System.Windows.Forms.RadioButton()
		Me.optBGMusic3 = New System.Windows.Forms.RadioButton()
		Me.optBGMusic2 = New System.Windows.Forms.RadioButton()
		Me.optBGMusicDisabled = New System.Windows.Forms.RadioButton()
		Me.txtBackgroundMusicPath = New System.Windows.Forms.TextBox()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.chkBackgroundMusicCDMP3 = New System.Windows.Forms.CheckBox()
		Me.chkBackgroundMusicCDDA = New System.Windows.Forms.CheckBox()
		Me.GroupBox12 = New System.Windows.Forms.GroupBox()
		Me.chkAPODExplaination = New System.Windows.Forms.CheckBox()
		Me.optAPODStatic = New System.Windows.Forms.RadioButton()
		Me.optAPODRandom = New System.Windows.Forms.RadioButton()
		Me.chkAPODEnable = New System.Windows.Forms.CheckBox()
		Me.GroupBox11 = New System.Windows.Forms.GroupBox()
		Me.txtScreensaverDelay = New System.Windows.Forms.TextBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.chkScreenSaverEnabled = New System.Windows.Forms.CheckBox()
		Me.pgLauncher = New System.Windows.Forms.TabPage()
		Me.GroupBox14 = New System.Windows.Forms.GroupBox()
		Me.cmdLaunchItemMoveDown = New System.Windows.Forms.Button()
		Me.cmdLaunchItemMoveUp = New System.Windows.Forms.Button()
		Me.cmdEditXML = New System.Windows.Forms.Button()
		Me.tvLauncherItems = New System.Windows.Forms.TreeView()
		Me.cmdLauncherDelete = New System.Windows.Forms.Button()
		Me.cmdLauncherNew = New System.Windows.Forms.Button()
		Me.panelLauncherItemProperties = New System.Windows.Forms.Panel()
		Me.grpLauncherItemProperties = New System.Windows.Forms.GroupBox()
		Me.panelItemProperties = New System.Windows.Forms.Panel()
		Me.txtLauncherItemXBEPath = New System.Windows.Forms.TextBox()
		Me.lblLauncherItemXBE = New System.Windows.Forms.Label()
		Me.optLauncherItemPreset = New System.Windows.Forms.RadioButton()
		Me.optLauncherItemXBE = New System.Windows.Forms.RadioButton()
		Me.cboLauncherPresetItems = New System.Windows.Forms.ComboBox()
		Me.lblLauncherItemPreset = New System.Windows.Forms.Label()
		Me.panelPathProperties = New System.Windows.Forms.Panel()
		Me.optLauncherItemsScanLevel2 = New System.Windows.Forms.RadioButton()
		Me.optLauncherItemsScanLevel1 = New System.Windows.Forms.RadioButton()
		Me.txtLauncherItemName = New System.Windows.Forms.TextBox()
		Me.lblLauncherItemTypeCaption = New System.Windows.Forms.Label()
		Me.grpLauncherItemType = New System.Windows.Forms.GroupBox()
		Me.optLauncherItemPath = New System.Windows.Forms.RadioButton()
		Me.optLauncherItemScanFolder = New System.Windows.Forms.RadioButton()
		Me.optLauncherItemTypeItem = New System.Windows.Forms.RadioButton()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.lblSelectedTreeNode = New System.Windows.Forms.Label()
		Me.pgFTPServer = New System.Windows.Forms.TabPage()
		Me.GroupBox6 = New System.Windows.Forms.GroupBox()
		Me.txtFTPPassword = New System.Windows.Forms.TextBox()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.txtFTPUserName = New System.Windows.Forms.TextBox()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.chkFTPServerAllowBoost = New System.Windows.Forms.CheckBox()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.txtFTPServerMaxUsers = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.chkFTPServerShowRootSpace = New System.Windows.Forms.CheckBox()
		Me.txtFTPServerPasvPortEnd = New System.Windows.Forms.TextBox()
		Me.txtFTPServerPasvPortStart = New System.Windows.Forms.TextBox()
		Me.txtFTPServerPort = New System.Windows.Forms.TextBox()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.chkFTPServerEnabled = New System.Windows.Forms.CheckBox()
		Me.pgNetworkPreferences = New System.Windows.Forms.TabPage()
		Me.GroupBox19 = New System.Windows.Forms.GroupBox()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.txtTelnetServer = New System.Windows.Forms.TextBox()
		Me.GroupBox16 = New System.Windows.Forms.GroupBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.txtIRCAlternateNick = New System.Windows.Forms.TextBox()
		Me.txtIRCNick = New System.Windows.Forms.TextBox()
		Me.txtIRCServer = New System.Windows.Forms.TextBox()
		Me.GroupBox15 = New System.Windows.Forms.GroupBox()
		Me.chkNewsfeedEnabled = New System.Windows.Forms.CheckBox()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.txtNewsFeedSource3 = New System.Windows.Forms.TextBox()
		Me.txtNewsFeedSource2 = New System.Windows.Forms.TextBox()
		Me.txtNewsfeedSource1 = New System.Windows.Forms.TextBox()
		Me.pgBlank = New System.Windows.Forms.TabPage()
		Me.MainMenu = New System.Windows.Forms.MainMenu()
		Me.MenuItem1 = New System.Windows.Forms.MenuItem()
		Me.mniOpen = New System.Windows.Forms.MenuItem()
		Me.mniLoadSettingsFromXBOX = New System.Windows.Forms.MenuItem()
		Me.mniSave = New System.Windows.Forms.MenuItem()
		Me.mniSaveAs = New System.Windows.Forms.MenuItem()
		Me.mniSaveSettingsToXBOX = New System.Windows.Forms.MenuItem()
		Me.MenuItem4 = New System.Windows.Forms.MenuItem()
		Me.MenuItem8 = New System.Windows.Forms.MenuItem()
		Me.MenuItem9 = New System.Windows.Forms.MenuItem()
		Me.MenuItem10 = New System.Windows.Forms.MenuItem()
		Me.MenuItem11 = New System.Windows.Forms.MenuItem()
		Me.mniExit = New System.Windows.Forms.MenuItem()
		Me.MenuItem2 = New System.Windows.Forms.MenuItem()
		Me.mniFetchEEPROM = New System.Windows.Forms.MenuItem()
		Me.MenuItem12 = New System.Windows.Forms.MenuItem()
		Me.MenuItem5 = New System.Windows.Forms.MenuItem()
		Me.MenuItem13 = New System.Windows.Forms.MenuItem()
		Me.MenuItem6 = New System.Windows.Forms.MenuItem()
		Me.MenuItem7 = New System.Windows.Forms.MenuItem()
		Me.MenuItem3 = New System.Windows.Forms.MenuItem()
		Me.cmdSendToXbox = New System.Windows.Forms.Button()
		Me.StatusBar = New System.Windows.Forms.StatusBar()
		Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
		Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
		Me.cboActiveConnection = New System.Windows.Forms.ComboBox()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.lblCurrentConnection = New System.Windows.Forms.Label()
		Me.GroupBox22 = New System.Windows.Forms.GroupBox()
		Me.cmdLoadXMLFromCurrentConnection = New System.Windows.Forms.Button()
		Me.TabControl.SuspendLayout()
		Me.pgSystemSettings.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.GroupBox8.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.pgShoutcast.SuspendLayout()
		Me.GroupBox20.SuspendLayout()
		Me.GroupBox21.SuspendLayout()
		Me.pgQuickStart.SuspendLayout()
		Me.pgNetworkSettings.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.pgPreferences.SuspendLayout()
		Me.GroupBox18.SuspendLayout()
		Me.GroupBox17.SuspendLayout()
		Me.GroupBox13.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		Me.pgLauncher.SuspendLayout()
		Me.GroupBox14.SuspendLayout()
		Me.panelLauncherItemProperties.SuspendLayout()
		Me.grpLauncherItemProperties.SuspendLayout()
		Me.panelItemProperties.SuspendLayout()
		Me.panelPathProperties.SuspendLayout()
		Me.grpLauncherItemType.SuspendLayout()
		Me.pgFTPServer.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.pgNetworkPreferences.SuspendLayout()
		Me.GroupBox19.SuspendLayout()
		Me.GroupBox16.SuspendLayout()
		Me.GroupBox15.SuspendLayout()
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox22.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdOpen
		'
		Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdOpen.Location = New System.Drawing.Point(446, 448)
		Me.cmdOpen.Name = "cmdOpen"
		Me.cmdOpen.Size = New System.Drawing.Size(56, 24)
		Me.cmdOpen.TabIndex = 3
		Me.cmdOpen.Text = "Open"
		'
		'dlgOpenFile
		'
		Me.dlgOpenFile.DefaultExt = "xml"
		Me.dlgOpenFile.FileName = STR_AVACONFIGXML_FILENAME
		Me.dlgOpenFile.Filter = "Xml File|*.xml|All files|*.*"
		Me.dlgOpenFile.Title = "Open XML File"
		'
		'cmdExit
		'
		Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdExit.Location = New System.Drawing.Point(576, 448)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(56, 24)
		Me.cmdExit.TabIndex = 5
		Me.cmdExit.Text = "Exit"
		'
		'cmdSave
		'
		Me.cmdSave.Enabled = False
		Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSave.Location = New System.Drawing.Point(505, 448)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(68, 24)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "Save As..."
		'
		'dlgSaveFile
		'
		Me.dlgSaveFile.DefaultExt = "xml"
		Me.dlgSaveFile.FileName = STR_AVACONFIGXML_FILENAME
		Me.dlgSaveFile.Filter = "XML File|*.xml|All Files *.*|*.*"
		'
		'tvOptionIndex
		'
		Me.tvOptionIndex.HideSelection = False
		Me.tvOptionIndex.ImageList = Me.MainTreeImageList
		Me.tvOptionIndex.Location = New System.Drawing.Point(0, 8)
		Me.tvOptionIndex.Name = "tvOptionIndex"
		Me.tvOptionIndex.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("AvaConfig", New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("System Settings", 2, 2), New System.Windows.Forms.TreeNode("Network Settings", 3, 3, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("FTP Server", 1, 1), New System.Windows.Forms.TreeNode("IRC, Telnet, News", 1, 1)}), New System.Windows.Forms.TreeNode("Quick Start", 3, 3), New System.Windows.Forms.TreeNode("Preferences", 3, 3), New System.Windows.Forms.TreeNode("Launcher", 3, 3), New System.Windows.Forms.TreeNode("Shoutcast", 3, 3)})})
		Me.tvOptionIndex.Size = New System.Drawing.Size(176, 448)
		Me.tvOptionIndex.TabIndex = 0
		'
		'MainTreeImageList
		'
		Me.MainTreeImageList.ImageSize = New System.Drawing.Size(16, 16)
		Me.MainTreeImageList.ImageStream = CType(resources.GetObject("MainTreeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.MainTreeImageList.TransparentColor = System.Drawing.Color.Transparent
		'
		'TabControl
		'
		Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.TabControl.Controls.Add(Me.pgSystemSettings)
		Me.TabControl.Controls.Add(Me.pgShoutcast)
		Me.TabControl.Controls.Add(Me.pgQuickStart)
		Me.TabControl.Controls.Add(Me.pgNetworkSettings)
		Me.TabControl.Controls.Add(Me.pgPreferences)
		Me.TabControl.Controls.Add(Me.pgLauncher)
		Me.TabControl.Controls.Add(Me.pgFTPServer)
		Me.TabControl.Controls.Add(Me.pgNetworkPreferences)
		Me.TabControl.Controls.Add(Me.pgBlank)
		Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabControl.Location = New System.Drawing.Point(177, 8)
		Me.TabControl.Name = "TabControl"
		Me.TabControl.SelectedIndex = 0
		Me.TabControl.Size = New System.Drawing.Size(463, 456)
		Me.TabControl.TabIndex = 1
		'
		'pgSystemSettings
		'
		Me.pgSystemSettings.Controls.Add(Me.Label35)
		Me.pgSystemSettings.Controls.Add(Me.txtSkinName)
		Me.pgSystemSettings.Controls.Add(Me.GroupBox2)
		Me.pgSystemSettings.Controls.Add(Me.GroupBox1)
		Me.pgSystemSettings.Controls.Add(Me.cboLanguage)
		Me.pgSystemSettings.Controls.Add(Me.Label1)
		Me.pgSystemSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgSystemSettings.Location = New System.Drawing.Point(4, 28)
		Me.pgSystemSettings.Name = "pgSystemSettings"
		Me.pgSystemSettings.Size = New System.Drawing.Size(455, 424)
		Me.pgSystemSettings.TabIndex = 0
		Me.pgSystemSettings.Text = "System Settings"
		'
		'Label35
		'
		Me.Label35.Location = New System.Drawing.Point(15, 88)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(70, 15)
		Me.Label35.TabIndex = 5
		Me.Label35.Text = "Skin"
		'
		'txtSkinName
		'
		Me.txtSkinName.Enabled = False
		Me.txtSkinName.Location = New System.Drawing.Point(88, 88)
		Me.txtSkinName.Name = "txtSkinName"
		Me.txtSkinName.Size = New System.Drawing.Size(164, 20)
		Me.txtSkinName.TabIndex = 1
		Me.txtSkinName.Text = "Default"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.cmdFetchEEPROM)
		Me.GroupBox2.Controls.Add(Me.chkAllowVideoSwitching)
		Me.GroupBox2.Controls.Add(Me.GroupBox10)
		Me.GroupBox2.Controls.Add(Me.GroupBox9)
		Me.GroupBox2.Controls.Add(Me.Label21)
		Me.GroupBox2.Controls.Add(Me.txtWindowTransparency)
		Me.GroupBox2.Controls.Add(Me.Label16)
		Me.GroupBox2.Controls.Add(Me.txtIRRemoteSensitivity)
		Me.GroupBox2.Controls.Add(Me.GroupBox7)
		Me.GroupBox2.Controls.Add(Me.Label6)
		Me.GroupBox2.Controls.Add(Me.txtFanSpeed)
		Me.GroupBox2.Controls.Add(Me.Label5)
		Me.GroupBox2.Controls.Add(Me.GroupBox8)
		Me.GroupBox2.Location = New System.Drawing.Point(16, 216)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(425, 208)
		Me.GroupBox2.TabIndex = 3
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Hardware"
		'
		'cmdFetchEEPROM
		'
		Me.cmdFetchEEPROM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdFetchEEPROM.Location = New System.Drawing.Point(219, 152)
		Me.cmdFetchEEPROM.Name = "cmdFetchEEPROM"
		Me.cmdFetchEEPROM.Size = New System.Drawing.Size(136, 26)
		Me.cmdFetchEEPROM.TabIndex = 8
		Me.cmdFetchEEPROM.Text = "Fetch EEPROM Backup"
		'
		'chkAllowVideoSwitching
		'
		Me.chkAllowVideoSwitching.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAllowVideoSwitching.Location = New System.Drawing.Point(17, 88)
		Me.chkAllowVideoSwitching.Name = "chkAllowVideoSwitching"
		Me.chkAllowVideoSwitching.Size = New System.Drawing.Size(135, 24)
		Me.chkAllowVideoSwitching.TabIndex = 3
		Me.chkAllowVideoSwitching.Text = "Allow Video Switching"
		'
		'GroupBox10
		'
		Me.GroupBox10.Controls.Add(Me.optBusyOrange)
		Me.GroupBox10.Controls.Add(Me.optBusyRed)
		Me.GroupBox10.Controls.Add(Me.optBusyGreen)
		Me.GroupBox10.Controls.Add(Me.optBusyOff)
		Me.GroupBox10.Location = New System.Drawing.Point(109, 112)
		Me.GroupBox10.Name = "GroupBox10"
		Me.GroupBox10.Size = New System.Drawing.Size(88, 88)
		Me.GroupBox10.TabIndex = 7
		Me.GroupBox10.TabStop = False
		Me.GroupBox10.Text = "Busy LED"
		'
		'optBusyOrange
		'
		Me.optBusyOrange.Location = New System.Drawing.Point(7, 66)
		Me.optBusyOrange.Name = "optBusyOrange"
		Me.optBusyOrange.Size = New System.Drawing.Size(71, 15)
		Me.optBusyOrange.TabIndex = 3
		Me.optBusyOrange.Text = "Orange"
		'
		'optBusyRed
		'
		Me.optBusyRed.Location = New System.Drawing.Point(7, 49)
		Me.optBusyRed.Name = "optBusyRed"
		Me.optBusyRed.Size = New System.Drawing.Size(71, 15)
		Me.optBusyRed.TabIndex = 2
		Me.optBusyRed.Text = "Red"
		'
		'optBusyGreen
		'
		Me.optBusyGreen.Location = New System.Drawing.Point(7, 32)
		Me.optBusyGreen.Name = "optBusyGreen"
		Me.optBusyGreen.Size = New System.Drawing.Size(71, 15)
		Me.optBusyGreen.TabIndex = 1
		Me.optBusyGreen.Text = "Green"
		'
		'optBusyOff
		'
		Me.optBusyOff.Location = New System.Drawing.Point(7, 15)
		Me.optBusyOff.Name = "optBusyOff"
		Me.optBusyOff.Size = New System.Drawing.Size(71, 15)
		Me.optBusyOff.TabIndex = 0
		Me.optBusyOff.Text = "Off"
		'
		'GroupBox9
		'
		Me.GroupBox9.Controls.Add(Me.optIdleOrange)
		Me.GroupBox9.Controls.Add(Me.optIdleRed)
		Me.GroupBox9.Controls.Add(Me.optIdleGreen)
		Me.GroupBox9.Controls.Add(Me.optIdleOff)
		Me.GroupBox9.Location = New System.Drawing.Point(19, 112)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.Size = New System.Drawing.Size(88, 88)
		Me.GroupBox9.TabIndex = 6
		Me.GroupBox9.TabStop = False
		Me.GroupBox9.Text = "Idle LED"
		'
		'optIdleOrange
		'
		Me.optIdleOrange.Location = New System.Drawing.Point(7, 66)
		Me.optIdleOrange.Name = "optIdleOrange"
		Me.optIdleOrange.Size = New System.Drawing.Size(71, 15)
		Me.optIdleOrange.TabIndex = 3
		Me.optIdleOrange.Text = "Orange"
		'
		'optIdleRed
		'
		Me.optIdleRed.Location = New System.Drawing.Point(7, 48)
		Me.optIdleRed.Name = "optIdleRed"
		Me.optIdleRed.Size = New System.Drawing.Size(71, 15)
		Me.optIdleRed.TabIndex = 2
		Me.optIdleRed.Text = "Red"
		'
		'optIdleGreen
		'
		Me.optIdleGreen.Location = New System.Drawing.Point(7, 32)
		Me.optIdleGreen.Name = "optIdleGreen"
		Me.optIdleGreen.Size = New System.Drawing.Size(71, 15)
		Me.optIdleGreen.TabIndex = 1
		Me.optIdleGreen.Text = "Green"
		'
		'optIdleOff
		'
		Me.optIdleOff.Location = New System.Drawing.Point(7, 16)
		Me.optIdleOff.Name = "optIdleOff"
		Me.optIdleOff.Size = New System.Drawing.Size(71, 15)
		Me.optIdleOff.TabIndex = 0
		Me.optIdleOff.Text = "Off"
		'
		'Label21
		'
		Me.Label21.Location = New System.Drawing.Point(17, 75)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(119, 15)
		Me.Label21.TabIndex = 9
		Me.Label21.Text = "Window Transparency"
		'
		'txtWindowTransparency
		'
		Me.txtWindowTransparency.Location = New System.Drawing.Point(137, 72)
		Me.txtWindowTransparency.Name = "txtWindowTransparency"
		Me.txtWindowTransparency.Size = New System.Drawing.Size(59, 20)
		Me.txtWindowTransparency.TabIndex = 2
		Me.txtWindowTransparency.Text = ""
		'
		'Label16
		'
		Me.Label16.Location = New System.Drawing.Point(17, 47)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(115, 17)
		Me.Label16.TabIndex = 7
		Me.Label16.Text = "IR-Remote Sensitivity"
		'
		'txtIRRemoteSensitivity
		'
		Me.txtIRRemoteSensitivity.Location = New System.Drawing.Point(137, 46)
		Me.txtIRRemoteSensitivity.Name = "txtIRRemoteSensitivity"
		Me.txtIRRemoteSensitivity.Size = New System.Drawing.Size(59, 20)
		Me.txtIRRemoteSensitivity.TabIndex = 1
		Me.txtIRRemoteSensitivity.Text = ""
		'
		'GroupBox7
		'
		Me.GroupBox7.Controls.Add(Me.chkDriveMountGDrive)
		Me.GroupBox7.Controls.Add(Me.chkDriveMountFDrive)
		Me.GroupBox7.Location = New System.Drawing.Point(218, 16)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(138, 58)
		Me.GroupBox7.TabIndex = 4
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Mount Partition"
		'
		'chkDriveMountGDrive
		'
		Me.chkDriveMountGDrive.Location = New System.Drawing.Point(6, 35)
		Me.chkDriveMountGDrive.Name = "chkDriveMountGDrive"
		Me.chkDriveMountGDrive.Size = New System.Drawing.Size(89, 15)
		Me.chkDriveMountGDrive.TabIndex = 1
		Me.chkDriveMountGDrive.Text = "Use G Drive"
		'
		'chkDriveMountFDrive
		'
		Me.chkDriveMountFDrive.Location = New System.Drawing.Point(6, 16)
		Me.chkDriveMountFDrive.Name = "chkDriveMountFDrive"
		Me.chkDriveMountFDrive.Size = New System.Drawing.Size(89, 16)
		Me.chkDriveMountFDrive.TabIndex = 0
		Me.chkDriveMountFDrive.Text = "Use F Drive"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(182, 22)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(13, 23)
		Me.Label6.TabIndex = 2
		Me.Label6.Text = "%"
		'
		'txtFanSpeed
		'
		Me.txtFanSpeed.Location = New System.Drawing.Point(137, 20)
		Me.txtFanSpeed.Name = "txtFanSpeed"
		Me.txtFanSpeed.Size = New System.Drawing.Size(40, 20)
		Me.txtFanSpeed.TabIndex = 0
		Me.txtFanSpeed.Text = ""
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(17, 23)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(70, 13)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "Fan Speed:"
		'
		'GroupBox8
		'
		Me.GroupBox8.Controls.Add(Me.optKeyboardXBTOOLBOX)
		Me.GroupBox8.Controls.Add(Me.optKeyboardxbftp)
		Me.GroupBox8.Location = New System.Drawing.Point(218, 80)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Size = New System.Drawing.Size(139, 60)
		Me.GroupBox8.TabIndex = 5
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = "Keyboard Type"
		'
		'optKeyboardXBTOOLBOX
		'
		Me.optKeyboardXBTOOLBOX.Location = New System.Drawing.Point(10, 35)
		Me.optKeyboardXBTOOLBOX.Name = "optKeyboardXBTOOLBOX"
		Me.optKeyboardXBTOOLBOX.Size = New System.Drawing.Size(126, 17)
		Me.optKeyboardXBTOOLBOX.TabIndex = 1
		Me.optKeyboardXBTOOLBOX.Text = "xToolBox Keyboard"
		'
		'optKeyboardxbftp
		'
		Me.optKeyboardxbftp.Location = New System.Drawing.Point(10, 16)
		Me.optKeyboardxbftp.Name = "optKeyboardxbftp"
		Me.optKeyboardxbftp.Size = New System.Drawing.Size(104, 17)
		Me.optKeyboardxbftp.TabIndex = 0
		Me.optKeyboardxbftp.Text = "xb-ftp Keyboard"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.txtSNTPPort)
		Me.GroupBox1.Controls.Add(Me.txtSNTPIPAddress)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.chkSNTPEnabled)
		Me.GroupBox1.Location = New System.Drawing.Point(16, 112)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(425, 96)
		Me.GroupBox1.TabIndex = 2
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Clock"
		'
		'txtSNTPPort
		'
		Me.txtSNTPPort.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSNTPPort.Location = New System.Drawing.Point(96, 64)
		Me.txtSNTPPort.Name = "txtSNTPPort"
		Me.txtSNTPPort.Size = New System.Drawing.Size(56, 20)
		Me.txtSNTPPort.TabIndex = 2
		Me.txtSNTPPort.Text = ""
		'
		'txtSNTPIPAddress
		'
		Me.txtSNTPIPAddress.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSNTPIPAddress.Location = New System.Drawing.Point(96, 40)
		Me.txtSNTPIPAddress.Name = "txtSNTPIPAddress"
		Me.txtSNTPIPAddress.Size = New System.Drawing.Size(152, 20)
		Me.txtSNTPIPAddress.TabIndex = 1
		Me.txtSNTPIPAddress.Text = ""
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(24, 64)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(72, 24)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "Port:"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(24, 40)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(72, 24)
		Me.Label3.TabIndex = 1
		Me.Label3.Text = "IP Address:"
		'
		'chkSNTPEnabled
		'
		Me.chkSNTPEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkSNTPEnabled.Location = New System.Drawing.Point(24, 16)
		Me.chkSNTPEnabled.Name = "chkSNTPEnabled"
		Me.chkSNTPEnabled.Size = New System.Drawing.Size(104, 16)
		Me.chkSNTPEnabled.TabIndex = 0
		Me.chkSNTPEnabled.Text = "SNTP Enabled"
		'
		'cboLanguage
		'
		Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboLanguage.Items.AddRange(New Object() {"default", "english", "dansk", "espanol", "francais", "h4x0r", "italiano", "m00", "nederlands", "norsk", "polski", "soumi", "svenska", "turkish"})
		Me.cboLanguage.Location = New System.Drawing.Point(88, 64)
		Me.cboLanguage.Name = "cboLanguage"
		Me.cboLanguage.Size = New System.Drawing.Size(121, 21)
		Me.cboLanguage.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(16, 64)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(72, 16)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Language:"
		'
		'pgShoutcast
		'
		Me.pgShoutcast.Controls.Add(Me.GroupBox20)
		Me.pgShoutcast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgShoutcast.Location = New System.Drawing.Point(4, 28)
		Me.pgShoutcast.Name = "pgShoutcast"
		Me.pgShoutcast.Size = New System.Drawing.Size(455, 424)
		Me.pgShoutcast.TabIndex = 8
		Me.pgShoutcast.Text = "Shoutcast"
		'
		'GroupBox20
		'
		Me.GroupBox20.Controls.Add(Me.GroupBox21)
		Me.GroupBox20.Controls.Add(Me.tvShoutcast)
		Me.GroupBox20.Location = New System.Drawing.Point(16, 56)
		Me.GroupBox20.Name = "GroupBox20"
		Me.GroupBox20.Size = New System.Drawing.Size(425, 360)
		Me.GroupBox20.TabIndex = 0
		Me.GroupBox20.TabStop = False
		Me.GroupBox20.Text = "Shoutcast Selection"
		'
		'GroupBox21
		'
		Me.GroupBox21.Controls.Add(Me.cmdSetShoutcastStream)
		Me.GroupBox21.Controls.Add(Me.lblShoutcastLinkBitrate)
		Me.GroupBox21.Controls.Add(Me.cmdPreviewStream)
		Me.GroupBox21.Controls.Add(Me.lblShoutcastLinkURL)
		Me.GroupBox21.Controls.Add(Me.lblShoutcastLinkName)
		Me.GroupBox21.Location = New System.Drawing.Point(8, 280)
		Me.GroupBox21.Name = "GroupBox21"
		Me.GroupBox21.Size = New System.Drawing.Size(408, 75)
		Me.GroupBox21.TabIndex = 1
		Me.GroupBox21.TabStop = False
		Me.GroupBox21.Text = "URL Details"
		'
		'cmdSetShoutcastStream
		'
		Me.cmdSetShoutcastStream.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSetShoutcastStream.Location = New System.Drawing.Point(320, 32)
		Me.cmdSetShoutcastStream.Name = "cmdSetShoutcastStream"
		Me.cmdSetShoutcastStream.Size = New System.Drawing.Size(75, 32)
		Me.cmdSetShoutcastStream.TabIndex = 2
		Me.cmdSetShoutcastStream.Text = "Set Stream on XBOX"
		'
		'lblShoutcastLinkBitrate
		'
		Me.lblShoutcastLinkBitrate.Location = New System.Drawing.Point(8, 32)
		Me.lblShoutcastLinkBitrate.Name = "lblShoutcastLinkBitrate"
		Me.lblShoutcastLinkBitrate.Size = New System.Drawing.Size(304, 16)
		Me.lblShoutcastLinkBitrate.TabIndex = 3
		Me.lblShoutcastLinkBitrate.Text = "Bitrate:"
		'
		'cmdPreviewStream
		'
		Me.cmdPreviewStream.Enabled = False
		Me.cmdPreviewStream.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdPreviewStream.Location = New System.Drawing.Point(320, 8)
		Me.cmdPreviewStream.Name = "cmdPreviewStream"
		Me.cmdPreviewStream.TabIndex = 1
		Me.cmdPreviewStream.Text = "Preview"
		'
		'lblShoutcastLinkURL
		'
		Me.lblShoutcastLinkURL.Location = New System.Drawing.Point(8, 48)
		Me.lblShoutcastLinkURL.Name = "lblShoutcastLinkURL"
		Me.lblShoutcastLinkURL.Size = New System.Drawing.Size(312, 16)
		Me.lblShoutcastLinkURL.TabIndex = 1
		Me.lblShoutcastLinkURL.Text = "URL:"
		'
		'lblShoutcastLinkName
		'
		Me.lblShoutcastLinkName.Location = New System.Drawing.Point(8, 16)
		Me.lblShoutcastLinkName.Name = "lblShoutcastLinkName"
		Me.lblShoutcastLinkName.Size = New System.Drawing.Size(304, 16)
		Me.lblShoutcastLinkName.TabIndex = 0
		Me.lblShoutcastLinkName.Text = "Name:"
		'
		'tvShoutcast
		'
		Me.tvShoutcast.ImageList = Me.MainTreeImageList
		Me.tvShoutcast.Location = New System.Drawing.Point(8, 16)
		Me.tvShoutcast.Name = "tvShoutcast"
		Me.tvShoutcast.Size = New System.Drawing.Size(408, 262)
		Me.tvShoutcast.Sorted = True
		Me.tvShoutcast.TabIndex = 0
		'
		'pgQuickStart
		'
		Me.pgQuickStart.Controls.Add(Me.txtYButton)
		Me.pgQuickStart.Controls.Add(Me.txtXButton)
		Me.pgQuickStart.Controls.Add(Me.txtBButton)
		Me.pgQuickStart.Controls.Add(Me.txtAButton)
		Me.pgQuickStart.Controls.Add(Me.txtRightTrigger)
		Me.pgQuickStart.Controls.Add(Me.Label15)
		Me.pgQuickStart.Controls.Add(Me.chkYButton)
		Me.pgQuickStart.Controls.Add(Me.chkXButton)
		Me.pgQuickStart.Controls.Add(Me.chkBButton)
		Me.pgQuickStart.Controls.Add(Me.chkAbutton)
		Me.pgQuickStart.Controls.Add(Me.chkRightTrigger)
		Me.pgQuickStart.Controls.Add(Me.chkLeftTrigger)
		Me.pgQuickStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgQuickStart.Location = New System.Drawing.Point(4, 28)
		Me.pgQuickStart.Name = "pgQuickStart"
		Me.pgQuickStart.Size = New System.Drawing.Size(455, 424)
		Me.pgQuickStart.TabIndex = 3
		Me.pgQuickStart.Text = "Quick Start"
		'
		'txtYButton
		'
		Me.txtYButton.Location = New System.Drawing.Point(121, 233)
		Me.txtYButton.Name = "txtYButton"
		Me.txtYButton.Size = New System.Drawing.Size(240, 20)
		Me.txtYButton.TabIndex = 10
		Me.txtYButton.Text = ""
		'
		'txtXButton
		'
		Me.txtXButton.Location = New System.Drawing.Point(121, 209)
		Me.txtXButton.Name = "txtXButton"
		Me.txtXButton.Size = New System.Drawing.Size(240, 20)
		Me.txtXButton.TabIndex = 8
		Me.txtXButton.Text = ""
		'
		'txtBButton
		'
		Me.txtBButton.Location = New System.Drawing.Point(121, 185)
		Me.txtBButton.Name = "txtBButton"
		Me.txtBButton.Size = New System.Drawing.Size(240, 20)
		Me.txtBButton.TabIndex = 6
		Me.txtBButton.Text = ""
		'
		'txtAButton
		'
		Me.txtAButton.Location = New System.Drawing.Point(121, 161)
		Me.txtAButton.Name = "txtAButton"
		Me.txtAButton.Size = New System.Drawing.Size(240, 20)
		Me.txtAButton.TabIndex = 4
		Me.txtAButton.Text = ""
		'
		'txtRightTrigger
		'
		Me.txtRightTrigger.Location = New System.Drawing.Point(121, 137)
		Me.txtRightTrigger.Name = "txtRightTrigger"
		Me.txtRightTrigger.Size = New System.Drawing.Size(240, 20)
		Me.txtRightTrigger.TabIndex = 2
		Me.txtRightTrigger.Text = ""
		'
		'Label15
		'
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(121, 113)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(100, 16)
		Me.Label15.TabIndex = 6
		Me.Label15.Text = "Path to Launch"
		'
		'chkYButton
		'
		Me.chkYButton.Location = New System.Drawing.Point(17, 233)
		Me.chkYButton.Name = "chkYButton"
		Me.chkYButton.Size = New System.Drawing.Size(96, 24)
		Me.chkYButton.TabIndex = 9
		Me.chkYButton.Text = "Y Button"
		'
		'chkXButton
		'
		Me.chkXButton.Location = New System.Drawing.Point(17, 209)
		Me.chkXButton.Name = "chkXButton"
		Me.chkXButton.Size = New System.Drawing.Size(96, 24)
		Me.chkXButton.TabIndex = 7
		Me.chkXButton.Text = "X Button"
		'
		'chkBButton
		'
		Me.chkBButton.Location = New System.Drawing.Point(17, 185)
		Me.chkBButton.Name = "chkBButton"
		Me.chkBButton.Size = New System.Drawing.Size(96, 24)
		Me.chkBButton.TabIndex = 5
		Me.chkBButton.Text = "B Button"
		'
		'chkAbutton
		'
		Me.chkAbutton.Location = New System.Drawing.Point(17, 161)
		Me.chkAbutton.Name = "chkAbutton"
		Me.chkAbutton.Size = New System.Drawing.Size(96, 24)
		Me.chkAbutton.TabIndex = 3
		Me.chkAbutton.Text = "A Button"
		'
		'chkRightTrigger
		'
		Me.chkRightTrigger.Location = New System.Drawing.Point(17, 137)
		Me.chkRightTrigger.Name = "chkRightTrigger"
		Me.chkRightTrigger.Size = New System.Drawing.Size(96, 24)
		Me.chkRightTrigger.TabIndex = 1
		Me.chkRightTrigger.Text = "Right Trigger"
		'
		'chkLeftTrigger
		'
		Me.chkLeftTrigger.Location = New System.Drawing.Point(17, 89)
		Me.chkLeftTrigger.Name = "chkLeftTrigger"
		Me.chkLeftTrigger.Size = New System.Drawing.Size(288, 18)
		Me.chkLeftTrigger.TabIndex = 0
		Me.chkLeftTrigger.Text = "Auto Launch last XBE when holding Left Trigger"
		'
		'pgNetworkSettings
		'
		Me.pgNetworkSettings.Controls.Add(Me.GroupBox5)
		Me.pgNetworkSettings.Controls.Add(Me.GroupBox3)
		Me.pgNetworkSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgNetworkSettings.Location = New System.Drawing.Point(4, 28)
		Me.pgNetworkSettings.Name = "pgNetworkSettings"
		Me.pgNetworkSettings.Size = New System.Drawing.Size(455, 424)
		Me.pgNetworkSettings.TabIndex = 1
		Me.pgNetworkSettings.Text = "Network Settings"
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.txtVoiceServerIPAddress)
		Me.GroupBox5.Controls.Add(Me.Label13)
		Me.GroupBox5.Controls.Add(Me.chkVoiceServerEnabled)
		Me.GroupBox5.Location = New System.Drawing.Point(16, 336)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(427, 68)
		Me.GroupBox5.TabIndex = 1
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Voice Server"
		'
		'txtVoiceServerIPAddress
		'
		Me.txtVoiceServerIPAddress.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVoiceServerIPAddress.Location = New System.Drawing.Point(114, 38)
		Me.txtVoiceServerIPAddress.Name = "txtVoiceServerIPAddress"
		Me.txtVoiceServerIPAddress.Size = New System.Drawing.Size(146, 20)
		Me.txtVoiceServerIPAddress.TabIndex = 1
		Me.txtVoiceServerIPAddress.Text = ""
		'
		'Label13
		'
		Me.Label13.Location = New System.Drawing.Point(42, 41)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(67, 16)
		Me.Label13.TabIndex = 14
		Me.Label13.Text = "IP Address"
		'
		'chkVoiceServerEnabled
		'
		Me.chkVoiceServerEnabled.Location = New System.Drawing.Point(13, 15)
		Me.chkVoiceServerEnabled.Name = "chkVoiceServerEnabled"
		Me.chkVoiceServerEnabled.Size = New System.Drawing.Size(152, 24)
		Me.chkVoiceServerEnabled.TabIndex = 0
		Me.chkVoiceServerEnabled.Text = "Voice Server Enabled"
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.txtNetworkGateway)
		Me.GroupBox3.Controls.Add(Me.Label12)
		Me.GroupBox3.Controls.Add(Me.txtProxyPort)
		Me.GroupBox3.Controls.Add(Me.txtProxyIPAddress)
		Me.GroupBox3.Controls.Add(Me.Label10)
		Me.GroupBox3.Controls.Add(Me.Label11)
		Me.GroupBox3.Controls.Add(Me.chkProxyEnabled)
		Me.GroupBox3.Controls.Add(Me.txtNetworkDns2)
		Me.GroupBox3.Controls.Add(Me.txtNetworkDns1)
		Me.GroupBox3.Controls.Add(Me.txtNetworkSubnet)
		Me.GroupBox3.Controls.Add(Me.txtNetworkIPAddress)
		Me.GroupBox3.Controls.Add(Me.Label9)
		Me.GroupBox3.Controls.Add(Me.Label8)
		Me.GroupBox3.Controls.Add(Me.Label7)
		Me.GroupBox3.Controls.Add(Me.Label2)
		Me.GroupBox3.Controls.Add(Me.GroupBox4)
		Me.GroupBox3.Controls.Add(Me.chkNetworkEnabled)
		Me.GroupBox3.Location = New System.Drawing.Point(16, 64)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(426, 271)
		Me.GroupBox3.TabIndex = 0
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Networking"
		'
		'txtNetworkGateway
		'
		Me.txtNetworkGateway.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetworkGateway.Location = New System.Drawing.Point(89, 72)
		Me.txtNetworkGateway.Name = "txtNetworkGateway"
		Me.txtNetworkGateway.Size = New System.Drawing.Size(146, 20)
		Me.txtNetworkGateway.TabIndex = 2
		Me.txtNetworkGateway.Text = ""
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(16, 80)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(67, 16)
		Me.Label12.TabIndex = 15
		Me.Label12.Text = "Gateway"
		'
		'txtProxyPort
		'
		Me.txtProxyPort.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProxyPort.Location = New System.Drawing.Point(90, 240)
		Me.txtProxyPort.Name = "txtProxyPort"
		Me.txtProxyPort.Size = New System.Drawing.Size(146, 20)
		Me.txtProxyPort.TabIndex = 9
		Me.txtProxyPort.Text = ""
		'
		'txtProxyIPAddress
		'
		Me.txtProxyIPAddress.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProxyIPAddress.Location = New System.Drawing.Point(90, 216)
		Me.txtProxyIPAddress.Name = "txtProxyIPAddress"
		Me.txtProxyIPAddress.Size = New System.Drawing.Size(146, 20)
		Me.txtProxyIPAddress.TabIndex = 8
		Me.txtProxyIPAddress.Text = ""
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(18, 248)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(67, 11)
		Me.Label10.TabIndex = 12
		Me.Label10.Text = "Port"
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(18, 216)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(67, 15)
		Me.Label11.TabIndex = 11
		Me.Label11.Text = "IP Address"
		'
		'chkProxyEnabled
		'
		Me.chkProxyEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkProxyEnabled.Location = New System.Drawing.Point(18, 184)
		Me.chkProxyEnabled.Name = "chkProxyEnabled"
		Me.chkProxyEnabled.Size = New System.Drawing.Size(104, 14)
		Me.chkProxyEnabled.TabIndex = 7
		Me.chkProxyEnabled.Text = "Proxy Enabled"
		'
		'txtNetworkDns2
		'
		Me.txtNetworkDns2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetworkDns2.Location = New System.Drawing.Point(89, 152)
		Me.txtNetworkDns2.Name = "txtNetworkDns2"
		Me.txtNetworkDns2.Size = New System.Drawing.Size(146, 20)
		Me.txtNetworkDns2.TabIndex = 5
		Me.txtNetworkDns2.Text = ""
		'
		'txtNetworkDns1
		'
		Me.txtNetworkDns1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetworkDns1.Location = New System.Drawing.Point(89, 128)
		Me.txtNetworkDns1.Name = "txtNetworkDns1"
		Me.txtNetworkDns1.Size = New System.Drawing.Size(146, 20)
		Me.txtNetworkDns1.TabIndex = 4
		Me.txtNetworkDns1.Text = ""
		'
		'txtNetworkSubnet
		'
		Me.txtNetworkSubnet.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetworkSubnet.Location = New System.Drawing.Point(89, 104)
		Me.txtNetworkSubnet.Name = "txtNetworkSubnet"
		Me.txtNetworkSubnet.Size = New System.Drawing.Size(146, 20)
		Me.txtNetworkSubnet.TabIndex = 3
		Me.txtNetworkSubnet.Text = ""
		'
		'txtNetworkIPAddress
		'
		Me.txtNetworkIPAddress.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNetworkIPAddress.Location = New System.Drawing.Point(89, 48)
		Me.txtNetworkIPAddress.Name = "txtNetworkIPAddress"
		Me.txtNetworkIPAddress.Size = New System.Drawing.Size(146, 20)
		Me.txtNetworkIPAddress.TabIndex = 1
		Me.txtNetworkIPAddress.Text = ""
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(16, 160)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(67, 16)
		Me.Label9.TabIndex = 5
		Me.Label9.Text = "DNS 2"
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(16, 128)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(67, 16)
		Me.Label8.TabIndex = 4
		Me.Label8.Text = "DNS 1"
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(16, 104)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(67, 16)
		Me.Label7.TabIndex = 3
		Me.Label7.Text = "Subnet"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(16, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(67, 16)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "IP Address"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.optNetworkTypeStatic)
		Me.GroupBox4.Controls.Add(Me.optNetworkTypeDHCP)
		Me.GroupBox4.Location = New System.Drawing.Point(250, 48)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(111, 64)
		Me.GroupBox4.TabIndex = 6
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Networking Type"
		'
		'optNetworkTypeStatic
		'
		Me.optNetworkTypeStatic.Location = New System.Drawing.Point(10, 37)
		Me.optNetworkTypeStatic.Name = "optNetworkTypeStatic"
		Me.optNetworkTypeStatic.Size = New System.Drawing.Size(83, 16)
		Me.optNetworkTypeStatic.TabIndex = 1
		Me.optNetworkTypeStatic.Text = "Static"
		'
		'optNetworkTypeDHCP
		'
		Me.optNetworkTypeDHCP.Location = New System.Drawing.Point(10, 18)
		Me.optNetworkTypeDHCP.Name = "optNetworkTypeDHCP"
		Me.optNetworkTypeDHCP.Size = New System.Drawing.Size(83, 19)
		Me.optNetworkTypeDHCP.TabIndex = 0
		Me.optNetworkTypeDHCP.Text = "DHCP"
		'
		'chkNetworkEnabled
		'
		Me.chkNetworkEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkNetworkEnabled.Location = New System.Drawing.Point(13, 16)
		Me.chkNetworkEnabled.Name = "chkNetworkEnabled"
		Me.chkNetworkEnabled.Size = New System.Drawing.Size(142, 24)
		Me.chkNetworkEnabled.TabIndex = 0
		Me.chkNetworkEnabled.Text = "Networking Enabled"
		'
		'pgPreferences
		'
		Me.pgPreferences.Controls.Add(Me.GroupBox18)
		Me.pgPreferences.Controls.Add(Me.GroupBox17)
		Me.pgPreferences.Controls.Add(Me.GroupBox13)
		Me.pgPreferences.Controls.Add(Me.GroupBox12)
		Me.pgPreferences.Controls.Add(Me.GroupBox11)
		Me.pgPreferences.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgPreferences.Location = New System.Drawing.Point(4, 28)
		Me.pgPreferences.Name = "pgPreferences"
		Me.pgPreferences.Size = New System.Drawing.Size(455, 424)
		Me.pgPreferences.TabIndex = 4
		Me.pgPreferences.Text = "Preferences"
		'
		'GroupBox18
		'
		Me.GroupBox18.Controls.Add(Me.chkOverrideIcons)
		Me.GroupBox18.Controls.Add(Me.chkRotateIcons)
		Me.GroupBox18.Controls.Add(Me.chkDisplayIcons)
		Me.GroupBox18.Location = New System.Drawing.Point(16, 56)
		Me.GroupBox18.Name = "GroupBox18"
		Me.GroupBox18.Size = New System.Drawing.Size(167, 69)
		Me.GroupBox18.TabIndex = 0
		Me.GroupBox18.TabStop = False
		Me.GroupBox18.Text = "Icons"
		'
		'chkOverrideIcons
		'
		Me.chkOverrideIcons.Location = New System.Drawing.Point(19, 47)
		Me.chkOverrideIcons.Name = "chkOverrideIcons"
		Me.chkOverrideIcons.Size = New System.Drawing.Size(104, 15)
		Me.chkOverrideIcons.TabIndex = 2
		Me.chkOverrideIcons.Text = "Override"
		'
		'chkRotateIcons
		'
		Me.chkRotateIcons.Location = New System.Drawing.Point(19, 30)
		Me.chkRotateIcons.Name = "chkRotateIcons"
		Me.chkRotateIcons.Size = New System.Drawing.Size(104, 17)
		Me.chkRotateIcons.TabIndex = 1
		Me.chkRotateIcons.Text = "Rotate"
		'
		'chkDisplayIcons
		'
		Me.chkDisplayIcons.Location = New System.Drawing.Point(19, 14)
		Me.chkDisplayIcons.Name = "chkDisplayIcons"
		Me.chkDisplayIcons.Size = New System.Drawing.Size(104, 16)
		Me.chkDisplayIcons.TabIndex = 0
		Me.chkDisplayIcons.Text = "Display"
		'
		'GroupBox17
		'
		Me.GroupBox17.Controls.Add(Me.Label26)
		Me.GroupBox17.Controls.Add(Me.txtMoviePlayerPath)
		Me.GroupBox17.Controls.Add(Me.chkEnableMoviePlayer)
		Me.GroupBox17.Controls.Add(Me.Label25)
		Me.GroupBox17.Controls.Add(Me.txtAudioPlayerPath)
		Me.GroupBox17.Controls.Add(Me.chkEnableAudioPlayer)
		Me.GroupBox17.Location = New System.Drawing.Point(16, 304)
		Me.GroupBox17.Name = "GroupBox17"
		Me.GroupBox17.Size = New System.Drawing.Size(426, 120)
		Me.GroupBox17.TabIndex = 4
		Me.GroupBox17.TabStop = False
		Me.GroupBox17.Text = "Media Players"
		'
		'Label26
		'
		Me.Label26.Location = New System.Drawing.Point(37, 88)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(34, 17)
		Me.Label26.TabIndex = 13
		Me.Label26.Text = "Path"
		'
		'txtMoviePlayerPath
		'
		Me.txtMoviePlayerPath.Location = New System.Drawing.Point(76, 88)
		Me.txtMoviePlayerPath.Name = "txtMoviePlayerPath"
		Me.txtMoviePlayerPath.Size = New System.Drawing.Size(243, 20)
		Me.txtMoviePlayerPath.TabIndex = 3
		Me.txtMoviePlayerPath.Text = ""
		'
		'chkEnableMoviePlayer
		'
		Me.chkEnableMoviePlayer.Location = New System.Drawing.Point(19, 64)
		Me.chkEnableMoviePlayer.Name = "chkEnableMoviePlayer"
		Me.chkEnableMoviePlayer.Size = New System.Drawing.Size(175, 24)
		Me.chkEnableMoviePlayer.TabIndex = 2
		Me.chkEnableMoviePlayer.Text = "Auto Launch Movie Player"
		'
		'Label25
		'
		Me.Label25.Location = New System.Drawing.Point(36, 43)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(34, 17)
		Me.Label25.TabIndex = 10
		Me.Label25.Text = "Path"
		'
		'txtAudioPlayerPath
		'
		Me.txtAudioPlayerPath.Location = New System.Drawing.Point(75, 41)
		Me.txtAudioPlayerPath.Name = "txtAudioPlayerPath"
		Me.txtAudioPlayerPath.Size = New System.Drawing.Size(243, 20)
		Me.txtAudioPlayerPath.TabIndex = 1
		Me.txtAudioPlayerPath.Text = ""
		'
		'chkEnableAudioPlayer
		'
		Me.chkEnableAudioPlayer.Location = New System.Drawing.Point(19, 17)
		Me.chkEnableAudioPlayer.Name = "chkEnableAudioPlayer"
		Me.chkEnableAudioPlayer.Size = New System.Drawing.Size(186, 24)
		Me.chkEnableAudioPlayer.TabIndex = 0
		Me.chkEnableAudioPlayer.Text = "Auto Launch Audio Player"
		'
		'GroupBox13
		'
		Me.GroupBox13.Controls.Add(Me.optBGMusic4)
		Me.GroupBox13.Controls.Add(Me.optBGMusic3)
		Me.GroupBox13.Controls.Add(Me.optBGMusic2)
		Me.GroupBox13.Controls.Add(Me.optBGMusicDisabled)
		Me.GroupBox13.Controls.Add(Me.txtBackgroundMusicPath)
		Me.GroupBox13.Controls.Add(Me.Label23)
		Me.GroupBox13.Controls.Add(Me.chkBackgroundMusicCDMP3)
		Me.GroupBox13.Controls.Add(Me.chkBackgroundMusicCDDA)
		Me.GroupBox13.Location = New System.Drawing.Point(16, 216)
		Me.GroupBox13.Name = "GroupBox13"
		Me.GroupBox13.Size = New System.Drawing.Size(425, 79)
		Me.GroupBox13.TabIndex = 3
		Me.GroupBox13.TabStop = False
		Me.GroupBox13.Text = "Background Music"
		'
		'optBGMusic4
		'
		Me.optBGMusic4.Location = New System.Drawing.Point(8, 61)
		Me.optBGMusic4.Name = "optBGMusic4"
		Me.optBGMusic4.Size = New System.Drawing.Size(104, 15)
		Me.optBGMusic4.TabIndex = 3
		Me.optBGMusic4.Text = "Shoutcast"
		'
		'optBGMusic3
		'
		Me.optBGMusic3.Location = New System.Drawing.Point(8, 45)
		Me.optBGMusic3.Name = "optBGMusic3"
		Me.optBGMusic3.Size = New System.Drawing.Size(151, 15)
		Me.optBGMusic3.TabIndex = 2
		Me.optBGMusic3.Text = "Hard Disk + Ripped WMA"
		'
		'optBGMusic2
		'
		Me.optBGMusic2.Location = New System.Drawing.Point(8, 29)
		Me.optBGMusic2.Name = "optBGMusic2"
		Me.optBGMusic2.Size = New System.Drawing.Size(104, 15)
		Me.optBGMusic2.TabIndex = 1
		Me.optBGMusic2.Text = "Harddrive"
		'
		'optBGMusicDisabled
		'
		Me.optBGMusicDisabled.Location = New System.Drawing.Point(8, 13)
		Me.optBGMusicDisabled.Name = "optBGMusicDisabled"
		Me.optBGMusicDisabled.Size = New System.Drawing.Size(104, 15)
		Me.optBGMusicDisabled.TabIndex = 0
		Me.optBGMusicDisabled.Text = "Disabled"
		'
		'txtBackgroundMusicPath
		'
		Me.txtBackgroundMusicPath.Location = New System.Drawing.Point(160, 32)
		Me.txtBackgroundMusicPath.Name = "txtBackgroundMusicPath"
		Me.txtBackgroundMusicPath.Size = New System.Drawing.Size(199, 20)
		Me.txtBackgroundMusicPath.TabIndex = 4
		Me.txtBackgroundMusicPath.Text = ""
		'
		'Label23
		'
		Me.Label23.Location = New System.Drawing.Point(160, 16)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(136, 16)
		Me.Label23.TabIndex = 3
		Me.Label23.Text = "Background Music Path"
		'
		'chkBackgroundMusicCDMP3
		'
		Me.chkBackgroundMusicCDMP3.Location = New System.Drawing.Point(160, 58)
		Me.chkBackgroundMusicCDMP3.Name = "chkBackgroundMusicCDMP3"
		Me.chkBackgroundMusicCDMP3.Size = New System.Drawing.Size(72, 16)
		Me.chkBackgroundMusicCDMP3.TabIndex = 5
		Me.chkBackgroundMusicCDMP3.Text = "CD MP3"
		'
		'chkBackgroundMusicCDDA
		'
		Me.chkBackgroundMusicCDDA.Location = New System.Drawing.Point(248, 58)
		Me.chkBackgroundMusicCDDA.Name = "chkBackgroundMusicCDDA"
		Me.chkBackgroundMusicCDDA.Size = New System.Drawing.Size(72, 16)
		Me.chkBackgroundMusicCDDA.TabIndex = 6
		Me.chkBackgroundMusicCDDA.Text = "CDDA"
		'
		'GroupBox12
		'
		Me.GroupBox12.Controls.Add(Me.chkAPODExplaination)
		Me.GroupBox12.Controls.Add(Me.optAPODStatic)
		Me.GroupBox12.Controls.Add(Me.optAPODRandom)
		Me.GroupBox12.Controls.Add(Me.chkAPODEnable)
		Me.GroupBox12.Location = New System.Drawing.Point(16, 136)
		Me.GroupBox12.Name = "GroupBox12"
		Me.GroupBox12.Size = New System.Drawing.Size(425, 72)
		Me.GroupBox12.TabIndex = 2
		Me.GroupBox12.TabStop = False
		Me.GroupBox12.Text = "Astronomy Picture of the Day (APOD)"
		'
		'chkAPODExplaination
		'
		Me.chkAPODExplaination.Location = New System.Drawing.Point(19, 40)
		Me.chkAPODExplaination.Name = "chkAPODExplaination"
		Me.chkAPODExplaination.Size = New System.Drawing.Size(169, 16)
		Me.chkAPODExplaination.TabIndex = 1
		Me.chkAPODExplaination.Text = "Display Official Explainations"
		'
		'optAPODStatic
		'
		Me.optAPODStatic.Location = New System.Drawing.Point(193, 39)
		Me.optAPODStatic.Name = "optAPODStatic"
		Me.optAPODStatic.Size = New System.Drawing.Size(176, 16)
		Me.optAPODStatic.TabIndex = 3
		Me.optAPODStatic.Text = "Download The Current Picture"
		'
		'optAPODRandom
		'
		Me.optAPODRandom.Location = New System.Drawing.Point(193, 23)
		Me.optAPODRandom.Name = "optAPODRandom"
		Me.optAPODRandom.Size = New System.Drawing.Size(168, 16)
		Me.optAPODRandom.TabIndex = 2
		Me.optAPODRandom.Text = "Download Random Pictures"
		'
		'chkAPODEnable
		'
		Me.chkAPODEnable.Location = New System.Drawing.Point(19, 24)
		Me.chkAPODEnable.Name = "chkAPODEnable"
		Me.chkAPODEnable.Size = New System.Drawing.Size(176, 16)
		Me.chkAPODEnable.TabIndex = 0
		Me.chkAPODEnable.Text = "Enable"
		'
		'GroupBox11
		'
		Me.GroupBox11.Controls.Add(Me.txtScreensaverDelay)
		Me.GroupBox11.Controls.Add(Me.Label22)
		Me.GroupBox11.Controls.Add(Me.chkScreenSaverEnabled)
		Me.GroupBox11.Location = New System.Drawing.Point(189, 56)
		Me.GroupBox11.Name = "GroupBox11"
		Me.GroupBox11.Size = New System.Drawing.Size(253, 69)
		Me.GroupBox11.TabIndex = 1
		Me.GroupBox11.TabStop = False
		Me.GroupBox11.Text = "Screen Saver"
		'
		'txtScreensaverDelay
		'
		Me.txtScreensaverDelay.Location = New System.Drawing.Point(104, 40)
		Me.txtScreensaverDelay.Name = "txtScreensaverDelay"
		Me.txtScreensaverDelay.Size = New System.Drawing.Size(64, 20)
		Me.txtScreensaverDelay.TabIndex = 1
		Me.txtScreensaverDelay.Text = ""
		'
		'Label22
		'
		Me.Label22.Location = New System.Drawing.Point(16, 40)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(88, 16)
		Me.Label22.TabIndex = 4
		Me.Label22.Text = "Delay (seconds)"
		'
		'chkScreenSaverEnabled
		'
		Me.chkScreenSaverEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkScreenSaverEnabled.Location = New System.Drawing.Point(16, 16)
		Me.chkScreenSaverEnabled.Name = "chkScreenSaverEnabled"
		Me.chkScreenSaverEnabled.Size = New System.Drawing.Size(104, 18)
		Me.chkScreenSaverEnabled.TabIndex = 0
		Me.chkScreenSaverEnabled.Text = "Enable"
		'
		'pgLauncher
		'
		Me.pgLauncher.Controls.Add(Me.GroupBox14)
		Me.pgLauncher.Controls.Add(Me.Button1)
		Me.pgLauncher.Controls.Add(Me.lblSelectedTreeNode)
		Me.pgLauncher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgLauncher.Location = New System.Drawing.Point(4, 28)
		Me.pgLauncher.Name = "pgLauncher"
		Me.pgLauncher.Size = New System.Drawing.Size(455, 424)
		Me.pgLauncher.TabIndex = 5
		Me.pgLauncher.Text = "Launcher"
		'
		'GroupBox14
		'
		Me.GroupBox14.Controls.Add(Me.cmdLaunchItemMoveDown)
		Me.GroupBox14.Controls.Add(Me.cmdLaunchItemMoveUp)
		Me.GroupBox14.Controls.Add(Me.cmdEditXML)
		Me.GroupBox14.Controls.Add(Me.tvLauncherItems)
		Me.GroupBox14.Controls.Add(Me.cmdLauncherDelete)
		Me.GroupBox14.Controls.Add(Me.cmdLauncherNew)
		Me.GroupBox14.Controls.Add(Me.panelLauncherItemProperties)
		Me.GroupBox14.Location = New System.Drawing.Point(0, 56)
		Me.GroupBox14.Name = "GroupBox14"
		Me.GroupBox14.Size = New System.Drawing.Size(455, 364)
		Me.GroupBox14.TabIndex = 0
		Me.GroupBox14.TabStop = False
		Me.GroupBox14.Text = "Launcher Menu"
		'
		'cmdLaunchItemMoveDown
		'
		Me.cmdLaunchItemMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdLaunchItemMoveDown.Image = CType(resources.GetObject("cmdLaunchItemMoveDown.Image"), System.Drawing.Image)
		Me.cmdLaunchItemMoveDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdLaunchItemMoveDown.Location = New System.Drawing.Point(104, 24)
		Me.cmdLaunchItemMoveDown.Name = "cmdLaunchItemMoveDown"
		Me.cmdLaunchItemMoveDown.Size = New System.Drawing.Size(88, 23)
		Me.cmdLaunchItemMoveDown.TabIndex = 1
		Me.cmdLaunchItemMoveDown.Text = "Move Down"
		Me.cmdLaunchItemMoveDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmdLaunchItemMoveUp
		'
		Me.cmdLaunchItemMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdLaunchItemMoveUp.Image = CType(resources.GetObject("cmdLaunchItemMoveUp.Image"), System.Drawing.Image)
		Me.cmdLaunchItemMoveUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdLaunchItemMoveUp.Location = New System.Drawing.Point(8, 24)
		Me.cmdLaunchItemMoveUp.Name = "cmdLaunchItemMoveUp"
		Me.cmdLaunchItemMoveUp.Size = New System.Drawing.Size(88, 23)
		Me.cmdLaunchItemMoveUp.TabIndex = 0
		Me.cmdLaunchItemMoveUp.Text = "Move Up"
		Me.cmdLaunchItemMoveUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdEditXML
		'
		Me.cmdEditXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdEditXML.Location = New System.Drawing.Point(344, 328)
		Me.cmdEditXML.Name = "cmdEditXML"
		Me.cmdEditXML.Size = New System.Drawing.Size(96, 23)
		Me.cmdEditXML.TabIndex = 6
		Me.cmdEditXML.Text = "View Menu XML"
		'
		'tvLauncherItems
		'
		Me.tvLauncherItems.AllowDrop = True
		Me.tvLauncherItems.HideSelection = False
		Me.tvLauncherItems.ImageList = Me.MainTreeImageList
		Me.tvLauncherItems.Location = New System.Drawing.Point(8, 56)
		Me.tvLauncherItems.Name = "tvLauncherItems"
		Me.tvLauncherItems.Size = New System.Drawing.Size(180, 264)
		Me.tvLauncherItems.TabIndex = 2
		'
		'cmdLauncherDelete
		'
		Me.cmdLauncherDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdLauncherDelete.Location = New System.Drawing.Point(104, 328)
		Me.cmdLauncherDelete.Name = "cmdLauncherDelete"
		Me.cmdLauncherDelete.Size = New System.Drawing.Size(88, 23)
		Me.cmdLauncherDelete.TabIndex = 4
		Me.cmdLauncherDelete.Text = "Delete"
		'
		'cmdLauncherNew
		'
		Me.cmdLauncherNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdLauncherNew.Location = New System.Drawing.Point(8, 328)
		Me.cmdLauncherNew.Name = "cmdLauncherNew"
		Me.cmdLauncherNew.Size = New System.Drawing.Size(88, 23)
		Me.cmdLauncherNew.TabIndex = 3
		Me.cmdLauncherNew.Text = "New"
		'
		'panelLauncherItemProperties
		'
		Me.panelLauncherItemProperties.Controls.Add(Me.grpLauncherItemProperties)
		Me.panelLauncherItemProperties.Controls.Add(Me.txtLauncherItemName)
		Me.panelLauncherItemProperties.Controls.Add(Me.lblLauncherItemTypeCaption)
		Me.panelLauncherItemProperties.Controls.Add(Me.grpLauncherItemType)
		Me.panelLauncherItemProperties.Location = New System.Drawing.Point(190, 16)
		Me.panelLauncherItemProperties.Name = "panelLauncherItemProperties"
		Me.panelLauncherItemProperties.Size = New System.Drawing.Size(256, 312)
		Me.panelLauncherItemProperties.TabIndex = 5
		'
		'grpLauncherItemProperties
		'
		Me.grpLauncherItemProperties.Controls.Add(Me.panelItemProperties)
		Me.grpLauncherItemProperties.Controls.Add(Me.panelPathProperties)
		Me.grpLauncherItemProperties.Location = New System.Drawing.Point(4, 132)
		Me.grpLauncherItemProperties.Name = "grpLauncherItemProperties"
		Me.grpLauncherItemProperties.Size = New System.Drawing.Size(248, 172)
		Me.grpLauncherItemProperties.TabIndex = 2
		Me.grpLauncherItemProperties.TabStop = False
		Me.grpLauncherItemProperties.Text = "Item Properties"
		'
		'panelItemProperties
		'
		Me.panelItemProperties.Controls.Add(Me.txtLauncherItemXBEPath)
		Me.panelItemProperties.Controls.Add(Me.lblLauncherItemXBE)
		Me.panelItemProperties.Controls.Add(Me.optLauncherItemPreset)
		Me.panelItemProperties.Controls.Add(Me.optLauncherItemXBE)
		Me.panelItemProperties.Controls.Add(Me.cboLauncherPresetItems)
		Me.panelItemProperties.Controls.Add(Me.lblLauncherItemPreset)
		Me.panelItemProperties.Location = New System.Drawing.Point(8, 16)
		Me.panelItemProperties.Name = "panelItemProperties"
		Me.panelItemProperties.Size = New System.Drawing.Size(232, 112)
		Me.panelItemProperties.TabIndex = 10
		'
		'txtLauncherItemXBEPath
		'
		Me.txtLauncherItemXBEPath.Location = New System.Drawing.Point(64, 56)
		Me.txtLauncherItemXBEPath.Name = "txtLauncherItemXBEPath"
		Me.txtLauncherItemXBEPath.Size = New System.Drawing.Size(160, 20)
		Me.txtLauncherItemXBEPath.TabIndex = 2
		Me.txtLauncherItemXBEPath.Text = ""
		'
		'lblLauncherItemXBE
		'
		Me.lblLauncherItemXBE.Location = New System.Drawing.Point(0, 56)
		Me.lblLauncherItemXBE.Name = "lblLauncherItemXBE"
		Me.lblLauncherItemXBE.Size = New System.Drawing.Size(64, 16)
		Me.lblLauncherItemXBE.TabIndex = 14
		Me.lblLauncherItemXBE.Text = "XBE Path"
		'
		'optLauncherItemPreset
		'
		Me.optLauncherItemPreset.Location = New System.Drawing.Point(8, 24)
		Me.optLauncherItemPreset.Name = "optLauncherItemPreset"
		Me.optLauncherItemPreset.Size = New System.Drawing.Size(160, 24)
		Me.optLauncherItemPreset.TabIndex = 1
		Me.optLauncherItemPreset.Text = "Run Function"
		'
		'optLauncherItemXBE
		'
		Me.optLauncherItemXBE.Location = New System.Drawing.Point(8, 8)
		Me.optLauncherItemXBE.Name = "optLauncherItemXBE"
		Me.optLauncherItemXBE.TabIndex = 0
		Me.optLauncherItemXBE.Text = "Launch XBE"
		'
		'cboLauncherPresetItems
		'
		Me.cboLauncherPresetItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboLauncherPresetItems.Items.AddRange(New Object() {"FileManager", "IRC", "Restart", "Settings", "Shutdown", "Telnet"})
		Me.cboLauncherPresetItems.Location = New System.Drawing.Point(64, 81)
		Me.cboLauncherPresetItems.Name = "cboLauncherPresetItems"
		Me.cboLauncherPresetItems.Size = New System.Drawing.Size(160, 21)
		Me.cboLauncherPresetItems.Sorted = True
		Me.cboLauncherPresetItems.TabIndex = 3
		'
		'lblLauncherItemPreset
		'
		Me.lblLauncherItemPreset.Location = New System.Drawing.Point(0, 81)
		Me.lblLauncherItemPreset.Name = "lblLauncherItemPreset"
		Me.lblLauncherItemPreset.Size = New System.Drawing.Size(72, 16)
		Me.lblLauncherItemPreset.TabIndex = 10
		Me.lblLauncherItemPreset.Text = "Preset Items"
		'
		'panelPathProperties
		'
		Me.panelPathProperties.Controls.Add(Me.optLauncherItemsScanLevel2)
		Me.panelPathProperties.Controls.Add(Me.optLauncherItemsScanLevel1)
		Me.panelPathProperties.Location = New System.Drawing.Point(8, 16)
		Me.panelPathProperties.Name = "panelPathProperties"
		Me.panelPathProperties.Size = New System.Drawing.Size(200, 72)
		Me.panelPathProperties.TabIndex = 11
		Me.panelPathProperties.Visible = False
		'
		'optLauncherItemsScanLevel2
		'
		Me.optLauncherItemsScanLevel2.Location = New System.Drawing.Point(8, 24)
		Me.optLauncherItemsScanLevel2.Name = "optLauncherItemsScanLevel2"
		Me.optLauncherItemsScanLevel2.Size = New System.Drawing.Size(168, 24)
		Me.optLauncherItemsScanLevel2.TabIndex = 1
		Me.optLauncherItemsScanLevel2.Text = "Scan for XBE's in Folders"
		'
		'optLauncherItemsScanLevel1
		'
		Me.optLauncherItemsScanLevel1.Location = New System.Drawing.Point(8, 8)
		Me.optLauncherItemsScanLevel1.Name = "optLauncherItemsScanLevel1"
		Me.optLauncherItemsScanLevel1.TabIndex = 0
		Me.optLauncherItemsScanLevel1.Text = "Scan for XBE's"
		'
		'txtLauncherItemName
		'
		Me.txtLauncherItemName.Location = New System.Drawing.Point(48, 8)
		Me.txtLauncherItemName.Name = "txtLauncherItemName"
		Me.txtLauncherItemName.Size = New System.Drawing.Size(200, 20)
		Me.txtLauncherItemName.TabIndex = 0
		Me.txtLauncherItemName.Text = ""
		'
		'lblLauncherItemTypeCaption
		'
		Me.lblLauncherItemTypeCaption.Location = New System.Drawing.Point(8, 8)
		Me.lblLauncherItemTypeCaption.Name = "lblLauncherItemTypeCaption"
		Me.lblLauncherItemTypeCaption.Size = New System.Drawing.Size(40, 24)
		Me.lblLauncherItemTypeCaption.TabIndex = 9
		Me.lblLauncherItemTypeCaption.Text = "Name:"
		'
		'grpLauncherItemType
		'
		Me.grpLauncherItemType.Controls.Add(Me.optLauncherItemPath)
		Me.grpLauncherItemType.Controls.Add(Me.optLauncherItemScanFolder)
		Me.grpLauncherItemType.Controls.Add(Me.optLauncherItemTypeItem)
		Me.grpLauncherItemType.Location = New System.Drawing.Point(8, 40)
		Me.grpLauncherItemType.Name = "grpLauncherItemType"
		Me.grpLauncherItemType.Size = New System.Drawing.Size(104, 80)
		Me.grpLauncherItemType.TabIndex = 1
		Me.grpLauncherItemType.TabStop = False
		Me.grpLauncherItemType.Text = "Type"
		'
		'optLauncherItemPath
		'
		Me.optLauncherItemPath.Location = New System.Drawing.Point(8, 48)
		Me.optLauncherItemPath.Name = "optLauncherItemPath"
		Me.optLauncherItemPath.Size = New System.Drawing.Size(88, 24)
		Me.optLauncherItemPath.TabIndex = 2
		Me.optLauncherItemPath.Text = "Scan Path"
		'
		'optLauncherItemScanFolder
		'
		Me.optLauncherItemScanFolder.Location = New System.Drawing.Point(8, 32)
		Me.optLauncherItemScanFolder.Name = "optLauncherItemScanFolder"
		Me.optLauncherItemScanFolder.Size = New System.Drawing.Size(88, 24)
		Me.optLauncherItemScanFolder.TabIndex = 1
		Me.optLauncherItemScanFolder.Text = "Scan Folder"
		'
		'optLauncherItemTypeItem
		'
		Me.optLauncherItemTypeItem.Location = New System.Drawing.Point(8, 16)
		Me.optLauncherItemTypeItem.Name = "optLauncherItemTypeItem"
		Me.optLauncherItemTypeItem.Size = New System.Drawing.Size(88, 24)
		Me.optLauncherItemTypeItem.TabIndex = 0
		Me.optLauncherItemTypeItem.Text = "Launch Item"
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(368, 424)
		Me.Button1.Name = "Button1"
		Me.Button1.TabIndex = 2
		Me.Button1.Text = "Check XML"
		Me.Button1.Visible = False
		'
		'lblSelectedTreeNode
		'
		Me.lblSelectedTreeNode.Location = New System.Drawing.Point(16, 424)
		Me.lblSelectedTreeNode.Name = "lblSelectedTreeNode"
		Me.lblSelectedTreeNode.Size = New System.Drawing.Size(336, 32)
		Me.lblSelectedTreeNode.TabIndex = 1
		Me.lblSelectedTreeNode.Text = "Selected Node ID:"
		Me.lblSelectedTreeNode.Visible = False
		'
		'pgFTPServer
		'
		Me.pgFTPServer.Controls.Add(Me.GroupBox6)
		Me.pgFTPServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgFTPServer.Location = New System.Drawing.Point(4, 28)
		Me.pgFTPServer.Name = "pgFTPServer"
		Me.pgFTPServer.Size = New System.Drawing.Size(455, 424)
		Me.pgFTPServer.TabIndex = 2
		Me.pgFTPServer.Text = "FTP Server"
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.txtFTPPassword)
		Me.GroupBox6.Controls.Add(Me.Label30)
		Me.GroupBox6.Controls.Add(Me.txtFTPUserName)
		Me.GroupBox6.Controls.Add(Me.Label31)
		Me.GroupBox6.Controls.Add(Me.chkFTPServerAllowBoost)
		Me.GroupBox6.Controls.Add(Me.Label17)
		Me.GroupBox6.Controls.Add(Me.txtFTPServerMaxUsers)
		Me.GroupBox6.Controls.Add(Me.Label14)
		Me.GroupBox6.Controls.Add(Me.chkFTPServerShowRootSpace)
		Me.GroupBox6.Controls.Add(Me.txtFTPServerPasvPortEnd)
		Me.GroupBox6.Controls.Add(Me.txtFTPServerPasvPortStart)
		Me.GroupBox6.Controls.Add(Me.txtFTPServerPort)
		Me.GroupBox6.Controls.Add(Me.Label18)
		Me.GroupBox6.Controls.Add(Me.Label19)
		Me.GroupBox6.Controls.Add(Me.Label20)
		Me.GroupBox6.Controls.Add(Me.chkFTPServerEnabled)
		Me.GroupBox6.Location = New System.Drawing.Point(16, 64)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(425, 225)
		Me.GroupBox6.TabIndex = 0
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "FTP Server"
		'
		'txtFTPPassword
		'
		Me.txtFTPPassword.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFTPPassword.Location = New System.Drawing.Point(98, 195)
		Me.txtFTPPassword.Name = "txtFTPPassword"
		Me.txtFTPPassword.Size = New System.Drawing.Size(101, 20)
		Me.txtFTPPassword.TabIndex = 8
		Me.txtFTPPassword.Text = ""
		'
		'Label30
		'
		Me.Label30.Location = New System.Drawing.Point(18, 193)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(67, 16)
		Me.Label30.TabIndex = 21
		Me.Label30.Text = "Password"
		'
		'txtFTPUserName
		'
		Me.txtFTPUserName.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFTPUserName.Location = New System.Drawing.Point(98, 169)
		Me.txtFTPUserName.Name = "txtFTPUserName"
		Me.txtFTPUserName.Size = New System.Drawing.Size(101, 20)
		Me.txtFTPUserName.TabIndex = 7
		Me.txtFTPUserName.Text = ""
		'
		'Label31
		'
		Me.Label31.Location = New System.Drawing.Point(18, 169)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(67, 16)
		Me.Label31.TabIndex = 19
		Me.Label31.Text = "Username"
		'
		'chkFTPServerAllowBoost
		'
		Me.chkFTPServerAllowBoost.Location = New System.Drawing.Point(23, 108)
		Me.chkFTPServerAllowBoost.Name = "chkFTPServerAllowBoost"
		Me.chkFTPServerAllowBoost.Size = New System.Drawing.Size(128, 24)
		Me.chkFTPServerAllowBoost.TabIndex = 5
		Me.chkFTPServerAllowBoost.Text = "Allow Boost Mode"
		'
		'Label17
		'
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.Location = New System.Drawing.Point(162, 29)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(88, 16)
		Me.Label17.TabIndex = 17
		Me.Label17.Text = "PASV Ports"
		'
		'txtFTPServerMaxUsers
		'
		Me.txtFTPServerMaxUsers.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFTPServerMaxUsers.Location = New System.Drawing.Point(96, 82)
		Me.txtFTPServerMaxUsers.Name = "txtFTPServerMaxUsers"
		Me.txtFTPServerMaxUsers.Size = New System.Drawing.Size(64, 20)
		Me.txtFTPServerMaxUsers.TabIndex = 2
		Me.txtFTPServerMaxUsers.Text = ""
		'
		'Label14
		'
		Me.Label14.Location = New System.Drawing.Point(16, 80)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(67, 16)
		Me.Label14.TabIndex = 15
		Me.Label14.Text = "Max Users"
		'
		'chkFTPServerShowRootSpace
		'
		Me.chkFTPServerShowRootSpace.Location = New System.Drawing.Point(23, 132)
		Me.chkFTPServerShowRootSpace.Name = "chkFTPServerShowRootSpace"
		Me.chkFTPServerShowRootSpace.Size = New System.Drawing.Size(144, 24)
		Me.chkFTPServerShowRootSpace.TabIndex = 6
		Me.chkFTPServerShowRootSpace.Text = "Show Root Free Space"
		'
		'txtFTPServerPasvPortEnd
		'
		Me.txtFTPServerPasvPortEnd.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFTPServerPasvPortEnd.Location = New System.Drawing.Point(242, 77)
		Me.txtFTPServerPasvPortEnd.Name = "txtFTPServerPasvPortEnd"
		Me.txtFTPServerPasvPortEnd.Size = New System.Drawing.Size(72, 20)
		Me.txtFTPServerPasvPortEnd.TabIndex = 4
		Me.txtFTPServerPasvPortEnd.Text = ""
		'
		'txtFTPServerPasvPortStart
		'
		Me.txtFTPServerPasvPortStart.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFTPServerPasvPortStart.Location = New System.Drawing.Point(242, 53)
		Me.txtFTPServerPasvPortStart.Name = "txtFTPServerPasvPortStart"
		Me.txtFTPServerPasvPortStart.Size = New System.Drawing.Size(72, 20)
		Me.txtFTPServerPasvPortStart.TabIndex = 3
		Me.txtFTPServerPasvPortStart.Text = ""
		'
		'txtFTPServerPort
		'
		Me.txtFTPServerPort.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFTPServerPort.Location = New System.Drawing.Point(96, 56)
		Me.txtFTPServerPort.Name = "txtFTPServerPort"
		Me.txtFTPServerPort.Size = New System.Drawing.Size(64, 20)
		Me.txtFTPServerPort.TabIndex = 1
		Me.txtFTPServerPort.Text = ""
		'
		'Label18
		'
		Me.Label18.Location = New System.Drawing.Point(186, 77)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(48, 16)
		Me.Label18.TabIndex = 4
		Me.Label18.Text = "End"
		'
		'Label19
		'
		Me.Label19.Location = New System.Drawing.Point(186, 53)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(48, 16)
		Me.Label19.TabIndex = 3
		Me.Label19.Text = "Start"
		'
		'Label20
		'
		Me.Label20.Location = New System.Drawing.Point(16, 56)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(67, 16)
		Me.Label20.TabIndex = 2
		Me.Label20.Text = "Port"
		'
		'chkFTPServerEnabled
		'
		Me.chkFTPServerEnabled.Location = New System.Drawing.Point(19, 24)
		Me.chkFTPServerEnabled.Name = "chkFTPServerEnabled"
		Me.chkFTPServerEnabled.Size = New System.Drawing.Size(142, 24)
		Me.chkFTPServerEnabled.TabIndex = 0
		Me.chkFTPServerEnabled.Text = "Enabled"
		'
		'pgNetworkPreferences
		'
		Me.pgNetworkPreferences.Controls.Add(Me.GroupBox19)
		Me.pgNetworkPreferences.Controls.Add(Me.GroupBox16)
		Me.pgNetworkPreferences.Controls.Add(Me.GroupBox15)
		Me.pgNetworkPreferences.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pgNetworkPreferences.Location = New System.Drawing.Point(4, 28)
		Me.pgNetworkPreferences.Name = "pgNetworkPreferences"
		Me.pgNetworkPreferences.Size = New System.Drawing.Size(455, 424)
		Me.pgNetworkPreferences.TabIndex = 7
		Me.pgNetworkPreferences.Text = "Network App Pref"
		'
		'GroupBox19
		'
		Me.GroupBox19.Controls.Add(Me.Label29)
		Me.GroupBox19.Controls.Add(Me.txtTelnetServer)
		Me.GroupBox19.Location = New System.Drawing.Point(15, 320)
		Me.GroupBox19.Name = "GroupBox19"
		Me.GroupBox19.Size = New System.Drawing.Size(425, 67)
		Me.GroupBox19.TabIndex = 2
		Me.GroupBox19.TabStop = False
		Me.GroupBox19.Text = "Telnet"
		'
		'Label29
		'
		Me.Label29.Location = New System.Drawing.Point(33, 28)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(80, 16)
		Me.Label29.TabIndex = 5
		Me.Label29.Text = "Telnet Server"
		'
		'txtTelnetServer
		'
		Me.txtTelnetServer.Font = New System.Drawing.Font("Courier New", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTelnetServer.Location = New System.Drawing.Point(113, 24)
		Me.txtTelnetServer.Name = "txtTelnetServer"
		Me.txtTelnetServer.Size = New System.Drawing.Size(160, 20)
		Me.txtTelnetServer.TabIndex = 0
		Me.txtTelnetServer.Text = ""
		'
		'GroupBox16
		'
		Me.GroupBox16.Controls.Add(Me.Label28)
		Me.GroupBox16.Controls.Add(Me.Label27)
		Me.GroupBox16.Controls.Add(Me.Label24)
		Me.GroupBox16.Controls.Add(Me.txtIRCAlternateNick)
		Me.GroupBox16.Controls.Add(Me.txtIRCNick)
		Me.GroupBox16.Controls.Add(Me.txtIRCServer)
		Me.GroupBox16.Location = New System.Drawing.Point(16, 200)
		Me.GroupBox16.Name = "GroupBox16"
		Me.GroupBox16.Size = New System.Drawing.Size(425, 118)
		Me.GroupBox16.TabIndex = 1
		Me.GroupBox16.TabStop = False
		Me.GroupBox16.Text = "IRC"
		'
		'Label28
		'
		Me.Label28.Location = New System.Drawing.Point(32, 88)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(80, 16)
		Me.Label28.TabIndex = 5
		Me.Label28.Text = "Alternate Nick"
		'
		'Label27
		'
		Me.Label27.Location = New System.Drawing.Point(32, 58)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(80, 16)
		Me.Label27.TabIndex = 4
		Me.Label27.Text = "Nickname"
		'
		'Label24
		'
		Me.Label24.Location = New System.Drawing.Point(32, 28)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(80, 16)
		Me.Label24.TabIndex = 3
		Me.Label24.Text = "IRC Server"
		'
		'txtIRCAlternateNick
		'
		Me.txtIRCAlternateNick.Location = New System.Drawing.Point(112, 88)
		Me.txtIRCAlternateNick.Name = "txtIRCAlternateNick"
		Me.txtIRCAlternateNick.TabIndex = 2
		Me.txtIRCAlternateNick.Text = ""
		'
		'txtIRCNick
		'
		Me.txtIRCNick.Location = New System.Drawing.Point(112, 56)
		Me.txtIRCNick.Name = "txtIRCNick"
		Me.txtIRCNick.TabIndex = 1
		Me.txtIRCNick.Text = ""
		'
		'txtIRCServer
		'
		Me.txtIRCServer.Font = New System.Drawing.Font("Courier New", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIRCServer.Location = New System.Drawing.Point(112, 24)
		Me.txtIRCServer.Name = "txtIRCServer"
		Me.txtIRCServer.Size = New System.Drawing.Size(160, 20)
		Me.txtIRCServer.TabIndex = 0
		Me.txtIRCServer.Text = ""
		'
		'GroupBox15
		'
		Me.GroupBox15.Controls.Add(Me.chkNewsfeedEnabled)
		Me.GroupBox15.Controls.Add(Me.Label34)
		Me.GroupBox15.Controls.Add(Me.Label33)
		Me.GroupBox15.Controls.Add(Me.Label32)
		Me.GroupBox15.Controls.Add(Me.txtNewsFeedSource3)
		Me.GroupBox15.Controls.Add(Me.txtNewsFeedSource2)
		Me.GroupBox15.Controls.Add(Me.txtNewsfeedSource1)
		Me.GroupBox15.Location = New System.Drawing.Point(16, 64)
		Me.GroupBox15.Name = "GroupBox15"
		Me.GroupBox15.Size = New System.Drawing.Size(425, 136)
		Me.GroupBox15.TabIndex = 0
		Me.GroupBox15.TabStop = False
		Me.GroupBox15.Text = "News Feeds"
		'
		'chkNewsfeedEnabled
		'
		Me.chkNewsfeedEnabled.Location = New System.Drawing.Point(16, 16)
		Me.chkNewsfeedEnabled.Name = "chkNewsfeedEnabled"
		Me.chkNewsfeedEnabled.TabIndex = 0
		Me.chkNewsfeedEnabled.Text = "Enabled"
		'
		'Label34
		'
		Me.Label34.Location = New System.Drawing.Point(16, 103)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(64, 16)
		Me.Label34.TabIndex = 5
		Me.Label34.Text = "Source 3"
		'
		'Label33
		'
		Me.Label33.Location = New System.Drawing.Point(16, 75)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(64, 16)
		Me.Label33.TabIndex = 4
		Me.Label33.Text = "Source 2"
		'
		'Label32
		'
		Me.Label32.Location = New System.Drawing.Point(16, 47)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(64, 16)
		Me.Label32.TabIndex = 3
		Me.Label32.Text = "Source 1"
		'
		'txtNewsFeedSource3
		'
		Me.txtNewsFeedSource3.Font = New System.Drawing.Font("Courier New", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewsFeedSource3.Location = New System.Drawing.Point(88, 103)
		Me.txtNewsFeedSource3.Name = "txtNewsFeedSource3"
		Me.txtNewsFeedSource3.Size = New System.Drawing.Size(304, 20)
		Me.txtNewsFeedSource3.TabIndex = 3
		Me.txtNewsFeedSource3.Text = ""
		'
		'txtNewsFeedSource2
		'
		Me.txtNewsFeedSource2.Font = New System.Drawing.Font("Courier New", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewsFeedSource2.Location = New System.Drawing.Point(88, 75)
		Me.txtNewsFeedSource2.Name = "txtNewsFeedSource2"
		Me.txtNewsFeedSource2.Size = New System.Drawing.Size(304, 20)
		Me.txtNewsFeedSource2.TabIndex = 2
		Me.txtNewsFeedSource2.Text = ""
		'
		'txtNewsfeedSource1
		'
		Me.txtNewsfeedSource1.Font = New System.Drawing.Font("Courier New", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewsfeedSource1.Location = New System.Drawing.Point(88, 47)
		Me.txtNewsfeedSource1.Name = "txtNewsfeedSource1"
		Me.txtNewsfeedSource1.Size = New System.Drawing.Size(304, 20)
		Me.txtNewsfeedSource1.TabIndex = 1
		Me.txtNewsfeedSource1.Text = ""
		'
		'pgBlank
		'
		Me.pgBlank.Location = New System.Drawing.Point(4, 28)
		Me.pgBlank.Name = "pgBlank"
		Me.pgBlank.Size = New System.Drawing.Size(455, 424)
		Me.pgBlank.TabIndex = 6
		Me.pgBlank.Text = "Blank Page"
		'
		'MainMenu
		'
		Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem12, Me.MenuItem6})
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 0
		Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mniOpen, Me.mniLoadSettingsFromXBOX, Me.mniSave, Me.mniSaveAs, Me.mniSaveSettingsToXBOX, Me.MenuItem4, Me.MenuItem8, Me.MenuItem11, Me.mniExit})
		Me.MenuItem1.Text = "&File"
		'
		'mniOpen
		'
		Me.mniOpen.Index = 0
		Me.mniOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
		Me.mniOpen.Text = "&Open XML File..."
		'
		'mniLoadSettingsFromXBOX
		'
		Me.mniLoadSettingsFromXBOX.Index = 1
		Me.mniLoadSettingsFromXBOX.Shortcut = System.Windows.Forms.Shortcut.CtrlL
		Me.mniLoadSettingsFromXBOX.Text = "Load Settings From XBOX"
		'
		'mniSave
		'
		Me.mniSave.Index = 2
		Me.mniSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
		Me.mniSave.Text = "&Save"
		'
		'mniSaveAs
		'
		Me.mniSaveAs.Index = 3
		Me.mniSaveAs.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
		Me.mniSaveAs.Text = "Save &As..."
		'
		'mniSaveSettingsToXBOX
		'
		Me.mniSaveSettingsToXBOX.Index = 4
		Me.mniSaveSettingsToXBOX.Text = "Save Settings To XBOX"
		'
		'MenuItem4
		'
		Me.MenuItem4.Index = 5
		Me.MenuItem4.Text = "-"
		Me.MenuItem4.Visible = False
		'
		'MenuItem8
		'
		Me.MenuItem8.Enabled = False
		Me.MenuItem8.Index = 6
		Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10})
		Me.MenuItem8.Text = "&Recent"
		Me.MenuItem8.Visible = False
		'
		'MenuItem9
		'
		Me.MenuItem9.Index = 0
		Me.MenuItem9.Text = "Last xml file here"
		'
		'MenuItem10
		'
		Me.MenuItem10.Index = 1
		Me.MenuItem10.Text = "second last xml file here"
		'
		'MenuItem11
		'
		Me.MenuItem11.Index = 7
		Me.MenuItem11.Text = "-"
		'
		'mniExit
		'
		Me.mniExit.Index = 8
		Me.mniExit.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
		Me.mniExit.Text = "E&xit"
		'
		'MenuItem2
		'
		Me.MenuItem2.Index = 1
		Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mniFetchEEPROM})
		Me.MenuItem2.Text = "&Backup"
		'
		'mniFetchEEPROM
		'
		Me.mniFetchEEPROM.Index = 0
		Me.mniFetchEEPROM.Text = "&Fetch EEPROM Backup"
		'
		'MenuItem12
		'
		Me.MenuItem12.Index = 2
		Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem13})
		Me.MenuItem12.Text = "&Options"
		'
		'MenuItem5
		'
		Me.MenuItem5.Index = 0
		Me.MenuItem5.Text = "&Connections"
		'
		'MenuItem13
		'
		Me.MenuItem13.Index = 1
		Me.MenuItem13.Shortcut = System.Windows.Forms.Shortcut.CtrlP
		Me.MenuItem13.Text = "&Preferences"
		Me.MenuItem13.Visible = False
		'
		'MenuItem6
		'
		Me.MenuItem6.Index = 3
		Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem3})
		Me.MenuItem6.Text = "&Help"
		'
		'MenuItem7
		'
		Me.MenuItem7.Index = 0
		Me.MenuItem7.Text = "&About"
		'
		'MenuItem3
		'
		Me.MenuItem3.Index = 1
		Me.MenuItem3.Text = "Test Bed"
		Me.MenuItem3.Visible = False
		'
		'cmdSendToXbox
		'
		Me.cmdSendToXbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSendToXbox.Location = New System.Drawing.Point(367, 14)
		Me.cmdSendToXbox.Name = "cmdSendToXbox"
		Me.cmdSendToXbox.Size = New System.Drawing.Size(50, 21)
		Me.cmdSendToXbox.TabIndex = 2
		Me.cmdSendToXbox.Text = "Save"
		'
		'StatusBar
		'
		Me.StatusBar.Location = New System.Drawing.Point(0, 495)
		Me.StatusBar.Name = "StatusBar"
		Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
		Me.StatusBar.ShowPanels = True
		Me.StatusBar.Size = New System.Drawing.Size(640, 22)
		Me.StatusBar.SizingGrip = False
		Me.StatusBar.TabIndex = 8
		Me.StatusBar.Text = "StatusBar1"
		'
		'StatusBarPanel1
		'
		Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
		Me.StatusBarPanel1.Width = 10
		'
		'StatusBarPanel2
		'
		Me.StatusBarPanel2.Width = 700
		'
		'cboActiveConnection
		'
		Me.cboActiveConnection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboActiveConnection.Location = New System.Drawing.Point(111, 14)
		Me.cboActiveConnection.Name = "cboActiveConnection"
		Me.cboActiveConnection.Size = New System.Drawing.Size(141, 21)
		Me.cboActiveConnection.TabIndex = 9
		'
		'Button2
		'
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button2.Location = New System.Drawing.Point(257, 14)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(50, 21)
		Me.Button2.TabIndex = 10
		Me.Button2.Text = "Edit"
		'
		'lblCurrentConnection
		'
		Me.lblCurrentConnection.Location = New System.Drawing.Point(6, 17)
		Me.lblCurrentConnection.Name = "lblCurrentConnection"
		Me.lblCurrentConnection.Size = New System.Drawing.Size(112, 16)
		Me.lblCurrentConnection.TabIndex = 11
		Me.lblCurrentConnection.Text = "Current Connection:"
		Me.lblCurrentConnection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'GroupBox22
		'
		Me.GroupBox22.Controls.Add(Me.cboActiveConnection)
		Me.GroupBox22.Controls.Add(Me.cmdLoadXMLFromCurrentConnection)
		Me.GroupBox22.Controls.Add(Me.Button2)
		Me.GroupBox22.Controls.Add(Me.lblCurrentConnection)
		Me.GroupBox22.Controls.Add(Me.cmdSendToXbox)
		Me.GroupBox22.Location = New System.Drawing.Point(197, 0)
		Me.GroupBox22.Name = "GroupBox22"
		Me.GroupBox22.Size = New System.Drawing.Size(425, 43)
		Me.GroupBox22.TabIndex = 12
		Me.GroupBox22.TabStop = False
		'
		'cmdLoadXMLFromCurrentConnection
		'
		Me.cmdLoadXMLFromCurrentConnection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdLoadXMLFromCurrentConnection.Location = New System.Drawing.Point(312, 14)
		Me.cmdLoadXMLFromCurrentConnection.Name = "cmdLoadXMLFromCurrentConnection"
		Me.cmdLoadXMLFromCurrentConnection.Size = New System.Drawing.Size(50, 21)
		Me.cmdLoadXMLFromCurrentConnection.TabIndex = 12
		Me.cmdLoadXMLFromCurrentConnection.Text = "Load"
		'
		'frmMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(640, 517)
		Me.Controls.Add(Me.GroupBox22)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.tvOptionIndex)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdOpen)
		Me.Controls.Add(Me.TabControl)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(648, 544)
		Me.Menu = Me.MainMenu
		Me.MinimumSize = New System.Drawing.Size(648, 544)
		Me.Name = "frmMain"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "AvaConfig"
		Me.TabControl.ResumeLayout(False)
		Me.pgSystemSettings.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox10.ResumeLayout(False)
		Me.GroupBox9.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox8.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.pgShoutcast.ResumeLayout(False)
		Me.GroupBox20.ResumeLayout(False)
		Me.GroupBox21.ResumeLayout(False)
		Me.pgQuickStart.ResumeLayout(False)
		Me.pgNetworkSettings.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.pgPreferences.ResumeLayout(False)
		Me.GroupBox18.ResumeLayout(False)
		Me.GroupBox17.ResumeLayout(False)
		Me.GroupBox13.ResumeLayout(False)
		Me.GroupBox12.ResumeLayout(False)
		Me.GroupBox11.ResumeLayout(False)
		Me.pgLauncher.ResumeLayout(False)
		Me.GroupBox14.ResumeLayout(False)
		Me.panelLauncherItemProperties.ResumeLayout(False)
		Me.grpLauncherItemProperties.ResumeLayout(False)
		Me.panelItemProperties.ResumeLayout(False)
		Me.panelPathProperties.ResumeLayout(False)
		Me.grpLauncherItemType.ResumeLayout(False)
		Me.pgFTPServer.ResumeLayout(False)
		Me.GroupBox6.ResumeLayout(False)
		Me.pgNetworkPreferences.ResumeLayout(False)
		Me.GroupBox19.ResumeLayout(False)
		Me.GroupBox16.ResumeLayout(False)
		Me.GroupBox15.ResumeLayout(False)
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox22.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region
	
End Class
