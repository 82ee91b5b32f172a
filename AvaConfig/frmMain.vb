' Declares the working state, designer controls and fixed file names of a Windows Forms main
' window that derives from Form. The private fields hold references for a config document, a
' launcher, a Shoutcast tree and the launcher node currently in focus, plus the current file name.
' None of these fields has an initializer, so each one is Nothing until it is assigned. Two
' Boolean flags, mblnIsRefreshing and mblnIsRefreshingNode, start False and are independent of
' each other. The controls are exposed as Friend WithEvents fields, so handlers with Handles
' clauses can bind to them. Option Explicit On forces every variable in this file to be declared
' before use.
Option Explicit On 

Imports System.XML
Imports Avalon.XboxFTP
Imports Avalon.XboxManagement


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Private Members "
    ''' <summary>
    ''' Reference of type clsConfigDoc with no initializer, so it holds Nothing until assigned, and
    ''' any member access before then raises a NullReferenceException.
    ''' </summary>
    Private mobjConfigClass As clsConfigDoc
    ''' <summary>
    ''' Holds a clsLauncher reference and starts as Nothing, like the other object fields here.
    ''' </summary>
    Private mobjLauncher As clsLauncher
    ''' <summary>
    ''' A separate object from the tvShoutcast TreeView control, so assigning this field changes no
    ''' control on the form by itself.
    ''' </summary>
    Private mobjSC As clsShoutcastTree      'shoutcast tree
    ''' <summary>
    ''' As a String with no initializer, it starts as Nothing rather than a real name, so checks on
    ''' it need to handle Nothing.
    ''' </summary>
    Private mstrCurrentFileName As String     'this is the current filename being used
    ''' <summary>
    ''' Starts False, which means change events propagate until code sets the flag, and the flag has
    ''' to be cleared again afterwards or propagation stays off.
    ''' </summary>
    Private mblnIsRefreshing As Boolean       '-- when this flag is set, don't propagate CHANGE Events to the launcher
    ''' <summary>
    ''' Starts as Nothing, which is also the value that means no launcher node is held.
    ''' </summary>
    Private mobjCurrentLauncherNode As clsLauncherNode
    ''' <summary>
    ''' A flag of its own, distinct from mblnIsRefreshing, so setting or clearing one leaves the
    ''' other unchanged.
    ''' </summary>
    Private mblnIsRefreshingNode As Boolean
#End Region

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field lets methods with a Handles clause naming it receive that
    ''' control's events, and assigning a different control to the field moves those handlers to the
    ''' new instance, while Friend makes the fields reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents mniSaveSettingsToXBOX As System.Windows.Forms.MenuItem
    Friend WithEvents mniLoadSettingsFromXBOX As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSendToXbox As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewStream As System.Windows.Forms.Button
    Friend WithEvents lblShoutcastLinkBitrate As System.Windows.Forms.Label
    Friend WithEvents lblShoutcastLinkURL As System.Windows.Forms.Label
    Friend WithEvents lblShoutcastLinkName As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mniFetchEEPROM As System.Windows.Forms.MenuItem
    Friend WithEvents cmdFetchEEPROM As System.Windows.Forms.Button
    ''' <summary>
    ''' RadioButtons with AutoCheck on uncheck their siblings in the same container, so these four
    ''' options act as one choice only if they share a parent.
    ''' </summary>
    Friend WithEvents optBGMusicDisabled As System.Windows.Forms.RadioButton
    Friend WithEvents optBGMusic4 As System.Windows.Forms.RadioButton
    Friend WithEvents optBGMusic3 As System.Windows.Forms.RadioButton
    Friend WithEvents optBGMusic2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtSkinName As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tvShoutcast As System.Windows.Forms.TreeView
    ''' <summary>
    ''' The field shares its name with its type, so inside this class the bare name StatusBar refers
    ''' to the field, and the type has to be written fully qualified, as it is here.
    ''' </summary>
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' A StatusBar draws its panels only when its ShowPanels property is True, and otherwise it
    ''' shows its single Text value.
    ''' </summary>
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents cboActiveConnection As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblCurrentConnection As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdLoadXMLFromCurrentConnection As System.Windows.Forms.Button
    ''' <summary>
    ''' OpenFileDialog and SaveFileDialog are components rather than visible controls, and each one
    ''' returns the chosen path through its FileName property after ShowDialog returns OK.
    ''' </summary>
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tvOptionIndex As System.Windows.Forms.TreeView
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents pgShoutcast As System.Windows.Forms.TabPage
    Friend WithEvents chkNewsfeedEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtNewsFeedSource3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the other controls, the type TabControlEx is written without a System.Windows.Forms
    ''' prefix, so it is resolved from the project or its imports, and the field name TabControl
    ''' hides the Windows Forms type of that name inside this class.
    ''' </summary>
    Friend WithEvents TabControl As TabControlEx
    Friend WithEvents pgSystemSettings As System.Windows.Forms.TabPage
    Friend WithEvents pgNetworkSettings As System.Windows.Forms.TabPage
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents txtNewsFeedSource2 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtNewsfeedSource1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtFTPUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtTelnetServer As System.Windows.Forms.TextBox
    Friend WithEvents txtIRCAlternateNick As System.Windows.Forms.TextBox
    Friend WithEvents txtIRCNick As System.Windows.Forms.TextBox
    Friend WithEvents txtIRCServer As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents pgNetworkPreferences As System.Windows.Forms.TabPage
    Friend WithEvents cmdLaunchItemMoveUp As System.Windows.Forms.Button
    Friend WithEvents cmdLaunchItemMoveDown As System.Windows.Forms.Button
    Friend WithEvents cmdEditXML As System.Windows.Forms.Button
    Friend WithEvents pgBlank As System.Windows.Forms.TabPage
    ''' <summary>
    ''' An ImageList hands out images by index or key to any control whose ImageList property points
    ''' at it, so reordering its images changes what indexed references display.
    ''' </summary>
    Friend WithEvents MainTreeImageList As System.Windows.Forms.ImageList
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents panelLauncherItemProperties As System.Windows.Forms.Panel
    Friend WithEvents lblLauncherItemTypeCaption As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLauncherItemName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other option groups, these launcher item type buttons exclude one another only
    ''' while they share a parent container.
    ''' </summary>
    Friend WithEvents optLauncherItemTypeItem As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optLauncherItemScanFolder As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optLauncherItemPath As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpLauncherItemType As System.Windows.Forms.GroupBox
    Friend WithEvents txtSNTPIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents optLauncherItemsScanLevel1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtSNTPPort As System.Windows.Forms.TextBox
    ''' <summary>
    ''' MainMenu and MenuItem are the older Windows Forms menu classes, and a MenuItem raises Click,
    ''' which a handler can bind to through the WithEvents fields above.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents optLauncherItemsScanLevel2 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents panelPathProperties As System.Windows.Forms.Panel
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents lblLauncherItemPreset As System.Windows.Forms.Label
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents cboLauncherPresetItems As System.Windows.Forms.ComboBox
    Friend WithEvents chkSNTPEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFanSpeed As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNetworkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optLauncherItemXBE As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The DHCP and Static buttons form an either/or pair only when they sit in the same container
    ''' with AutoCheck on.
    ''' </summary>
    Friend WithEvents optNetworkTypeDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents optNetworkTypeStatic As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNetworkIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtNetworkSubnet As System.Windows.Forms.TextBox
    Friend WithEvents txtNetworkDns1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNetworkDns2 As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents txtProxyIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents optLauncherItemPreset As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkProxyEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtNetworkGateway As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVoiceServerEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents lblLauncherItemXBE As System.Windows.Forms.Label
    Friend WithEvents txtVoiceServerIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pgFTPServer As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLauncherItemXBEPath As System.Windows.Forms.TextBox
    Friend WithEvents panelItemProperties As System.Windows.Forms.Panel
    Friend WithEvents grpLauncherItemProperties As System.Windows.Forms.GroupBox
    Friend WithEvents lblSelectedTreeNode As System.Windows.Forms.Label
    Friend WithEvents cmdSetShoutcastStream As System.Windows.Forms.Button
    Friend WithEvents chkOverrideIcons As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowVideoSwitching As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtBackgroundMusicPath As System.Windows.Forms.TextBox
    Friend WithEvents chkBackgroundMusicCDDA As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackgroundMusicCDMP3 As System.Windows.Forms.CheckBox
    Friend WithEvents mniOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mniSave As System.Windows.Forms.MenuItem
    Friend WithEvents mniExit As System.Windows.Forms.MenuItem
    Friend WithEvents mniSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents pgLauncher As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRotateIcons As System.Windows.Forms.CheckBox
    Friend WithEvents tvLauncherItems As System.Windows.Forms.TreeView
    Friend WithEvents cmdLauncherNew As System.Windows.Forms.Button
    Friend WithEvents cmdLauncherDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtAudioPlayerPath As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableAudioPlayer As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtMoviePlayerPath As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableMoviePlayer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisplayIcons As System.Windows.Forms.CheckBox

#End Region

#Region " Constants "
    ''' <summary>
    ''' Private Const values are fixed at compile time and can't be changed while the program runs,
    ''' and each of these names is a bare file name with no folder part.
    ''' </summary>
    Private Const STR_DEFAULT_FILENAME As String = "default.xml"        'this is the filename to use when we write to the XBOX
    Private Const STR_SHOUTCAST_FILENAME As String = "scpresets.xml"    'this is the disk generation that goes on the shoutcast disk. useful for shoutcast editing only
    ''' <summary>
    ''' Holds only a file name with an .xml extension, with no directory, so the folder it resolves
    ''' against depends on how a caller combines it with a path.
    ''' </summary>
    Private Const STR_AVACONFIGXML_FILENAME As String = "weltera.xml"
    ''' <summary>
    ''' Differs from STR_DEFAULT_FILENAME, so files written under the two names can't overwrite each
    ''' other in the same folder.
    ''' </summary>
    Private Const STR_TMP_FILENAME As String = "~tmpconfig.xml"         'this is the filename to use when we write to the XBOX
    ''' <summary>
    ''' Uses an .sc extension instead of the .xml used by the other file name constants here.
    ''' </summary>
    Private Const STR_TMP_SC_FILENAME As String = "AvaConfig.sc"
    ''' <summary>
    ''' A fixed caption that is the same on every call, so several items created from it share one
    ''' name unless something renames them.
    ''' </summary>
    Private Const DEFAULT_ITEM_NAME As String = "New Item"

#End Region

End Class
