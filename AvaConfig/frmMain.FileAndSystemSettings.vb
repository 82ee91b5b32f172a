Imports System.Xml
Imports System.IO
Imports System.Drawing.Drawing2D
Imports avaxferman

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        'open a file - if it's xml, check if it includes all the necessary option tags
        'if it's current (i.e all the options are in the file), then load it into the array and parse it
        Dim intReturn As Integer

        ' The open dialog starts in the application folder on every use, not in the last folder
        ' used.
        dlgOpenFile.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory

        intReturn = dlgOpenFile.ShowDialog(Me)

        If intReturn = System.Windows.Forms.DialogResult.OK Then
            'set the global filename variable to the opened file - parse XML
            mstrCurrentFileName = dlgOpenFile.FileName

            ' The filename is stored before LoadXML reports success, so it remains set when
            ' loading fails. A later Save will then write to that path without showing the dialog.
            If mobjConfigClass.LoadXML(dlgOpenFile.FileName) = False Then
                MsgBox("failed to open xml", MsgBoxStyle.Critical)
            Else

                'read items from class and populate items on form
                RefreshForm()

                'clear the launcher nodetree and re-parse the xml for it
                mobjLauncher.ClearNodes()
                mobjLauncher.LoadNodeTree(mobjConfigClass.MenuXMLRootNode)
                mobjLauncher.RefreshTreeView(tvLauncherItems)

                'load the shoutcast.xml config file
                mobjSC.LoadTree(tvShoutcast, g_AppSettings.GetEXEPath() + STR_SHOUTCAST_FILENAME)

            End If
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        'exit
        'we need to check if the current config has been modified
        'and if so create a confirmation dialog to ask the user if they still want to exit
        Dim intReturn As MsgBoxResult

        ' While there are changes, this button reads "Cancel" (see RefreshForm). Answering Yes
        ' reverts the changes and refreshes but keeps the form open, and only a click with no
        ' changes closes it.
        If mobjConfigClass.IsModified = True Then
            intReturn = MsgBox("Are you sure you wish to cancel all your changes?", MsgBoxStyle.YesNo)
            If intReturn = MsgBoxResult.Yes Then
                mobjConfigClass.CancelChanges()
                RefreshForm()
            End If
        Else
            Me.Close()
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intReturn As DialogResult

        Try

            'the only starting directory for the "Save As" dialog should be the application folder
            dlgSaveFile.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory

            'if we already have a filename, then don't display the save as dialog
            If mstrCurrentFileName <> "" Then
                ' A known filename is treated like an OK from the dialog, so Save overwrites the
                ' current file without prompting.
                intReturn = System.Windows.Forms.DialogResult.OK
            Else
                'show the save dialog
                intReturn = dlgSaveFile.ShowDialog(Me)

                'set the global filename variable to the opened file name
                If intReturn = System.Windows.Forms.DialogResult.OK Then
                    mstrCurrentFileName = dlgSaveFile.FileName
                End If

            End If

            'if the user clicks ok, then save the config file via the config class
            If intReturn = System.Windows.Forms.DialogResult.OK Then

                ' The launcher tree is passed in so SaveXML can write its nodes. Afterwards the
                ' tree is rebuilt from MenuXMLRootNode, so the view shows what was saved rather
                ' than the old in-memory nodes.
                If mobjConfigClass.SaveXML(mstrCurrentFileName, mobjLauncher.RootNode) = True Then

                    'clear the launcher nodetree and re-parse the xml for it
                    mobjLauncher.ClearNodes()
                    mobjLauncher.LoadNodeTree(mobjConfigClass.MenuXMLRootNode)
                    mobjLauncher.RefreshTreeView(tvLauncherItems)

                    'load the shoutcast.xml config file
                    mobjSC.LoadTree(tvShoutcast, g_AppSettings.GetEXEPath() + STR_SHOUTCAST_FILENAME)


                    'clear all changed flags and update ui
                    RefreshForm()

                Else
                    MsgBox("Save failed.", MsgBoxStyle.Critical)

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        'Tidy
        RefreshForm()

    End Sub

    Private Sub RefreshForm()

        Try

            ' While this flag is set, the change handlers below skip writing to the config class.
            ' Setting control values here raises their TextChanged and CheckedChanged events, and
            ' without the flag each one would write the value back and call RefreshForm again.
            mblnIsRefreshing = True

            'modified - save and exit buttons
            cmdSave.Enabled = mobjConfigClass.IsModified
            mniSave.Enabled = mobjConfigClass.IsModified
            If mobjConfigClass.IsModified = True Then
                cmdExit.Text = "Cancel"
                mniExit.Text = "Cancel"
            Else
                cmdExit.Text = "Exit"
                mniExit.Text = "Exit"
            End If

            'statusbar text - set to the filename
            If mstrCurrentFileName <> STR_TMP_FILENAME Then StatusBar.Panels(0).Text = mstrCurrentFileName

            If mobjConfigClass.IsDocLoaded = True Then

                'if there is no doc loaded then we can't populate the form...
                cboLanguage.SelectedItem = mobjConfigClass.GetElementValue("language")
                txtSkinName.Text = mobjConfigClass.GetAttributeValue("skin", "name")
                txtSNTPIPAddress.Text = mobjConfigClass.GetChildElementValue("sntp", "server")
                txtSNTPPort.Text = mobjConfigClass.GetChildElementValue("sntp", "port")
                ' An empty or non-numeric attribute reads as 0, so the box is unchecked.
                chkSNTPEnabled.Checked = Val(mobjConfigClass.GetAttributeValue("sntp", "enabled")) = 1
                txtSNTPIPAddress.Enabled = chkSNTPEnabled.Checked
                txtSNTPPort.Enabled = chkSNTPEnabled.Checked
                txtFanSpeed.Text = mobjConfigClass.GetElementValue("fanspeed").Trim
                chkDriveMountFDrive.Checked = mobjConfigClass.GetAttributeValue("F", "enabled") = "1"
                chkDriveMountGDrive.Checked = mobjConfigClass.GetAttributeValue("G", "enabled") = "1"
                ' Keyboard type "1" and "2" each select one option. Any other value leaves both
                ' unchecked.
                optKeyboardxbftp.Checked = mobjConfigClass.GetAttributeValue("keyboard", "type") = "1"
                optKeyboardXBTOOLBOX.Checked = mobjConfigClass.GetAttributeValue("keyboard", "type") = "2"
                txtIRRemoteSensitivity.Text = mobjConfigClass.GetAttributeValue("ir-remote", "sensitivity")
                txtWindowTransparency.Text = mobjConfigClass.GetAttributeValue("window", "transparency")
                optIdleOff.Checked = mobjConfigClass.GetAttributeValue("led", "idle") = "off"
                optIdleGreen.Checked = mobjConfigClass.GetAttributeValue("led", "idle") = "green"
                optIdleRed.Checked = mobjConfigClass.GetAttributeValue("led", "idle") = "red"
                optIdleOrange.Checked = mobjConfigClass.GetAttributeValue("led", "idle") = "orange"
                optBusyOff.Checked = mobjConfigClass.GetAttributeValue("led", "busy") = "off"
                optBusyGreen.Checked = mobjConfigClass.GetAttributeValue("led", "busy") = "green"
                optBusyRed.Checked = mobjConfigClass.GetAttributeValue("led", "busy") = "red"
                optBusyOrange.Checked = mobjConfigClass.GetAttributeValue("led", "busy") = "orange"
                ' This checkbox is disabled on every refresh whatever the file holds.
                chkAllowVideoSwitching.Enabled = False  'disabled

                txtNetworkIPAddress.Text = mobjConfigClass.GetChildElementValue("network", "ip")
                txtNetworkSubnet.Text = mobjConfigClass.GetChildElementValue("network", "subnet")
                txtNetworkGateway.Text = mobjConfigClass.GetChildElementValue("network", "gateway")
                txtNetworkDns1.Text = mobjConfigClass.GetChildElementValue("network", "dns1")
                txtNetworkDns2.Text = mobjConfigClass.GetChildElementValue("network", "dns2")

                txtProxyIPAddress.Text = mobjConfigClass.GetChildElementValue("proxy", "server")
                txtProxyPort.Text = mobjConfigClass.GetChildElementValue("proxy", "port")

                optNetworkTypeDHCP.Checked = (mobjConfigClass.GetAttributeValue("network", "type") = "dhcp")
                optNetworkTypeStatic.Checked = (mobjConfigClass.GetAttributeValue("network", "type") = "static")

                chkNetworkEnabled.Checked = (mobjConfigClass.GetAttributeValue("network", "setup") = "1")
                chkProxyEnabled.Checked = (mobjConfigClass.GetAttributeValue("proxy", "enabled") = "1")

                ' Static address fields are editable only when network setup is on and the type is
                ' static. DHCP or setup off greys them out.
                txtNetworkIPAddress.Enabled = chkNetworkEnabled.Checked And optNetworkTypeStatic.Checked
                txtNetworkGateway.Enabled = chkNetworkEnabled.Checked And optNetworkTypeStatic.Checked
                txtNetworkSubnet.Enabled = chkNetworkEnabled.Checked And optNetworkTypeStatic.Checked
                txtNetworkDns1.Enabled = chkNetworkEnabled.Checked And optNetworkTypeStatic.Checked
                txtNetworkDns2.Enabled = chkNetworkEnabled.Checked And optNetworkTypeStatic.Checked

                optNetworkTypeDHCP.Enabled = chkNetworkEnabled.Checked
                optNetworkTypeStatic.Enabled = chkNetworkEnabled.Checked

                ' Proxy text boxes follow only the proxy checkbox. Turning network setup off greys
                ' out that checkbox but not these two boxes.
                chkProxyEnabled.Enabled = chkNetworkEnabled.Checked
                txtProxyIPAddress.Enabled = chkProxyEnabled.Checked
                txtProxyPort.Enabled = chkProxyEnabled.Checked

                txtVoiceServerIPAddress.Text = mobjConfigClass.GetChildElementValue("voiceserver", "ip")
                chkVoiceServerEnabled.Checked = (mobjConfigClass.GetAttributeValue("voiceserver", "enabled") = "1")
                txtVoiceServerIPAddress.Enabled = chkVoiceServerEnabled.Checked

                chkFTPServerEnabled.Checked = (mobjConfigClass.GetAttributeValue("ftpserver", "enabled") = "1")
                chkFTPServerAllowBoost.Checked = (mobjConfigClass.GetAttributeValue("ftpserver", "allowboostmode") = "1")
                chkFTPServerShowRootSpace.Checked = (mobjConfigClass.GetAttributeValue("ftpserver", "showrootfreespace") = "1")

                txtFTPServerPort.Text = mobjConfigClass.GetChildElementValue("ftpserver", "port")
                txtFTPServerMaxUsers.Text = mobjConfigClass.GetChildElementValue("ftpserver", "maxusers")
                txtFTPServerPasvPortStart.Text = mobjConfigClass.GetChildElementValue("ftpserver", "pasvportstart")
                txtFTPServerPasvPortEnd.Text = mobjConfigClass.GetChildElementValue("ftpserver", "pasvportend")

                txtFTPServerPort.Enabled = chkFTPServerEnabled.Checked
                txtFTPServerMaxUsers.Enabled = chkFTPServerEnabled.Checked
                txtFTPServerPasvPortStart.Enabled = chkFTPServerEnabled.Checked
                txtFTPServerPasvPortEnd.Enabled = chkFTPServerEnabled.Checked
                chkFTPServerAllowBoost.Enabled = chkFTPServerEnabled.Checked
                chkFTPServerShowRootSpace.Enabled = chkFTPServerEnabled.Checked

                txtFTPUserName.Text = mobjConfigClass.GetAttributeValue("user", "name")
                txtFTPPassword.Text = mobjConfigClass.GetAttributeValue("user", "password")

                chkLeftTrigger.Checked = (mobjConfigClass.GetElementValue("enablelastrun") = "1")

                chkRightTrigger.Checked = (mobjConfigClass.GetAttributeValue("righttrigger", "enabled") = "1")
                ' Path and filename are joined with no separator, so a path of "E:\Apps\" and a
                ' filename of "run.xbe" shows as "E:\Apps\run.xbe". A path without a trailing
                ' backslash runs straight into the name.
                txtRightTrigger.Text = mobjConfigClass.GetChildElementValue("righttrigger", "path") + mobjConfigClass.GetChildElementValue("righttrigger", "filename")
                txtRightTrigger.Enabled = chkRightTrigger.Checked

                chkAbutton.Checked = (mobjConfigClass.GetAttributeValue("abutton", "enabled") = "1")
                txtAButton.Text = mobjConfigClass.GetChildElementValue("abutton", "path") + mobjConfigClass.GetChildElementValue("abutton", "filename")
                txtAButton.Enabled = chkAbutton.Checked

                chkBButton.Checked = (mobjConfigClass.GetAttributeValue("bbutton", "enabled") = "1")
                txtBButton.Text = mobjConfigClass.GetChildElementValue("bbutton", "path") + mobjConfigClass.GetChildElementValue("bbutton", "filename")
                txtBButton.Enabled = chkBButton.Checked

                chkXButton.Checked = (mobjConfigClass.GetAttributeValue("xbutton", "enabled") = "1")
                txtXButton.Text = mobjConfigClass.GetChildElementValue("xbutton", "path") + mobjConfigClass.GetChildElementValue("xbutton", "filename")
                txtXButton.Enabled = chkXButton.Checked

                chkYButton.Checked = (mobjConfigClass.GetAttributeValue("ybutton", "enabled") = "1")
                txtYButton.Text = mobjConfigClass.GetChildElementValue("ybutton", "path") + mobjConfigClass.GetChildElementValue("ybutton", "filename")
                txtYButton.Enabled = chkYButton.Checked

                chkDisplayIcons.Checked = (mobjConfigClass.GetAttributeValue("icons", "display") = "1")
                chkRotateIcons.Checked = (mobjConfigClass.GetAttributeValue("icons", "rotate") = "1")
                chkOverrideIcons.Checked = (mobjConfigClass.GetAttributeValue("icons", "override") = "1")

                chkRotateIcons.Enabled = chkDisplayIcons.Checked
                chkOverrideIcons.Enabled = chkDisplayIcons.Checked

                chkScreenSaverEnabled.Checked = (mobjConfigClass.GetAttributeValue("screensaver", "enabled") = "1")
                txtScreensaverDelay.Text = mobjConfigClass.GetAttributeValue("screensaver", "delay")

                chkAPODEnable.Checked = (mobjConfigClass.GetAttributeValue("apod", "enabled") = "1")
                chkAPODExplaination.Checked = (mobjConfigClass.GetAttributeValue("apod", "explanation") = "1")
                optAPODRandom.Checked = (mobjConfigClass.GetAttributeValue("apod", "random") = "1")
                ' Random "1" selects random and "0" selects static. Any other value leaves neither
                ' option checked.
                optAPODStatic.Checked = (mobjConfigClass.GetAttributeValue("apod", "random") = "0")

                chkAPODExplaination.Enabled = chkAPODEnable.Checked
                optAPODRandom.Enabled = chkAPODEnable.Checked
                optAPODStatic.Enabled = chkAPODEnable.Checked

                ' The enabled values "0" to "3" map to the four options in order. A value outside
                ' that range leaves all four unchecked.
                optBGMusicDisabled.Checked = (mobjConfigClass.GetAttributeValue("backgroundmusic", "enabled") = "0")
                optBGMusic2.Checked = (mobjConfigClass.GetAttributeValue("backgroundmusic", "enabled") = "1")
                optBGMusic3.Checked = (mobjConfigClass.GetAttributeValue("backgroundmusic", "enabled") = "2")
                optBGMusic4.Checked = (mobjConfigClass.GetAttributeValue("backgroundmusic", "enabled") = "3")

                chkBackgroundMusicCDDA.Checked = (mobjConfigClass.GetAttributeValue("backgroundmusic", "cdda") = "1")
                chkBackgroundMusicCDMP3.Checked = (mobjConfigClass.GetAttributeValue("backgroundmusic", "cdmp3") = "1")
                txtBackgroundMusicPath.Text = mobjConfigClass.GetChildElementValue("backgroundmusic", "path")

                ' The music path is editable only for enabled values "1" and "2".
                txtBackgroundMusicPath.Enabled = optBGMusic2.Checked Or optBGMusic3.Checked

                chkEnableAudioPlayer.Checked = (mobjConfigClass.GetAttributeValue("audioplayer", "enabled") = "1")
                txtAudioPlayerPath.Text = mobjConfigClass.GetAttributeValue("audioplayer", "path")

                chkEnableMoviePlayer.Checked = (mobjConfigClass.GetAttributeValue("movieplayer", "enabled") = "1")
                txtMoviePlayerPath.Text = mobjConfigClass.GetAttributeValue("movieplayer", "path")

                txtIRCServer.Text = mobjConfigClass.GetChildElementValue("irc", "server")
                txtIRCNick.Text = mobjConfigClass.GetChildElementValue("irc", "nick")
                txtIRCAlternateNick.Text = mobjConfigClass.GetChildElementValue("irc", "altnick")

                txtTelnetServer.Text = mobjConfigClass.GetChildElementValue("telnet", "server")

                ' Only the first three newsfeed children (indexes 0 to 2) are shown. Further
                ' entries in the file are not displayed here.
                txtNewsfeedSource1.Text = mobjConfigClass.GetIndexedChildAttributeValue("newsfeed", "url", 0)
                txtNewsFeedSource2.Text = mobjConfigClass.GetIndexedChildAttributeValue("newsfeed", "url", 1)
                txtNewsFeedSource3.Text = mobjConfigClass.GetIndexedChildAttributeValue("newsfeed", "url", 2)

                chkNewsfeedEnabled.Checked = (mobjConfigClass.GetAttributeValue("newsfeed", "enabled") = "1")
                txtNewsfeedSource1.Enabled = chkNewsfeedEnabled.Checked
                txtNewsFeedSource2.Enabled = chkNewsfeedEnabled.Checked
                txtNewsFeedSource3.Enabled = chkNewsfeedEnabled.Checked

            End If

        Catch ex As Exception
            MsgBox("Error Refreshing Form: " & ex.Message, MsgBoxStyle.Critical)
        End Try

        ' This is reset outside the Try so that it is cleared even when populating throws. If it
        ' stayed True, every change handler would stop writing user edits to the config class.
        mblnIsRefreshing = False

    End Sub

    Private Sub tvOptionIndex_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOptionIndex.AfterSelect
        'a quick and easy way to change between the various config pages

        Try
            ' Pages are chosen by the node's display text, so renaming a node in the designer must
            ' be matched here. Text that matches no Case leaves the current tab in place.
            Dim strNode As String = tvOptionIndex.SelectedNode.Text

            Select Case strNode
                Case "System Settings"
                    TabControl.SelectedTab = pgSystemSettings
                Case "Network Settings"
                    TabControl.SelectedTab = pgNetworkSettings
                Case "FTP Server"
                    TabControl.SelectedTab = pgFTPServer
                Case "Quick Start"
                    TabControl.SelectedTab = pgQuickStart
                Case "Preferences"
                    TabControl.SelectedTab = pgPreferences
                Case "Launcher"
                    TabControl.SelectedTab = pgLauncher
                    If tvLauncherItems.SelectedNode Is Nothing Then
                        'select the first item in the root (startup) node
                        tvLauncherItems.SelectedNode = tvLauncherItems.Nodes.Item(0)
                    End If
                Case "AvaConfig"
                    'show the blank tab...
                    TabControl.SelectedTab = pgBlank
                Case "IRC, Telnet, News"
                    TabControl.SelectedTab = pgNetworkPreferences
                Case "Shoutcast"
                    TabControl.SelectedTab = pgShoutcast
            End Select

            ' Every page switch repopulates all controls from the config class, not only the
            ' controls on the selected page.
            RefreshForm()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strDefaultPath As String
        Dim blnOK As Boolean
        Dim frmC As frmConnectionManager

        'expand all the nodes in the treeview
        tvOptionIndex.ExpandAll()

        Try

            'attempt to load the settings xml from the binary path
            g_AppSettings.LoadSettings()
            'load the connections settings too
            blnOK = g_AppSettings.LoadConnections()

            'set the title text
            Me.Text = "AvaConfig v1.1"

            'move the tab control up to facilatate a menu on the launcher pange
            TabControl.Top = -35

            ' CreateNewConnections runs before the DataSource binding below, which reads Tables(0)
            ' and so needs at least one table.
            If blnOK = False Then
                'the connections xml must not exist, prompt user to create some new connections
                g_AppSettings.CreateNewConnections()
                If MsgBox("You do not have any xbox connections configured. Would you like to configure them now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Configure Connections?") = MsgBoxResult.Yes Then
                    'they want to configure
                    frmC = New frmConnectionManager
                    frmC.EditConnections(Me, g_AppSettings)
                End If
            End If

            'populate the combobox with connections
            cboActiveConnection.DataSource = g_AppSettings.ConnectionDataSet.Tables(0)
            cboActiveConnection.DisplayMember = "description"

            If g_AppSettings.AutoLoadXMLFromXBOX = True Then
                'perform a click - actually run the sub, don't raise the event
                mniLoadSettingsFromXBOX_Click(sender, e)
            Else
                'load up the default xml and parse it
                'but only if it exists...
                strDefaultPath = g_AppSettings.GetEXEPath + STR_DEFAULT_FILENAME
                If File.Exists(strDefaultPath) = True Then
                    'load the xml - ignore any output...
                    mobjConfigClass.LoadXML(strDefaultPath)
                End If
            End If

            'read items from class and populate items on form
            RefreshForm()

            'clear the launcher nodetree and re-parse the xml for it
            mobjLauncher.ClearNodes()
            mobjLauncher.LoadNodeTree(mobjConfigClass.MenuXMLRootNode)
            mobjLauncher.RefreshTreeView(tvLauncherItems)

            'load up the shoutcast stations
            mobjSC.LoadTree(tvShoutcast, STR_SHOUTCAST_FILENAME)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub

    Private Sub chkSNTPEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSNTPEnabled.CheckedChanged
        'enable or disable an input box where the value is a choice (bit)

        'if we're not refreshing the form, then set cls value
        If False = mblnIsRefreshing Then

            If chkSNTPEnabled.Checked = True Then
                mobjConfigClass.SetAttributeValue("sntp", "enabled", "1")
            Else
                mobjConfigClass.SetAttributeValue("sntp", "enabled", "0")
            End If

            RefreshForm()

        End If

        'this is done every time
        txtSNTPIPAddress.Enabled = chkSNTPEnabled.Checked
        txtSNTPPort.Enabled = chkSNTPEnabled.Checked
    End Sub

    Private Sub cboLanguage_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedValueChanged
        'set element val in class when a combobox value changes
        If False = mblnIsRefreshing Then
            ' The selected item is trimmed before storing, so surrounding spaces in the list
            ' entries never reach the file.
            mobjConfigClass.SetElementValue("language", cboLanguage.SelectedItem.Trim)

            RefreshForm()
        End If
    End Sub

    Private Sub txtSNTPIPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSNTPIPAddress.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            ' Each keystroke writes the value and calls RefreshForm, which sets this box's text
            ' again from the class while the flag stops the event from recursing.
            mobjConfigClass.SetChildElementValue("sntp", "server", txtSNTPIPAddress.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtSNTPPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSNTPPort.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("sntp", "port", txtSNTPPort.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtFanSpeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFanSpeed.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetElementValue("fanspeed", txtFanSpeed.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub chkNetworkEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNetworkEnabled.CheckedChanged
        'toggle based on bit

        'if we're not refreshing the form, then set cls value
        If False = mblnIsRefreshing Then

            If chkNetworkEnabled.Checked = True Then
                ' Network setup is stored as "1" or "0", the same values RefreshForm compares
                ' against.
                mobjConfigClass.SetAttributeValue("network", "setup", "1")
            Else
                mobjConfigClass.SetAttributeValue("network", "setup", "0")
            End If

            RefreshForm()
        End If

    End Sub

    Private Sub txtNetworkIPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkIPAddress.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("network", "ip", txtNetworkIPAddress.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtNetworkGateway_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkGateway.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("network", "gateway", txtNetworkGateway.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtNetworkSubnet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkSubnet.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("network", "subnet", txtNetworkSubnet.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtNetworkDns1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkDns1.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("network", "dns1", txtNetworkDns1.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtNetworkDns2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkDns2.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("network", "dns2", txtNetworkDns2.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtProxyIPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProxyIPAddress.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("proxy", "server", txtProxyIPAddress.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub txtProxyPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProxyPort.TextChanged
        'set the value in the cls when a textbox value changes
        If False = mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("proxy", "port", txtProxyPort.Text)
            RefreshForm()
        End If
    End Sub

    Private Sub chkProxyEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProxyEnabled.CheckedChanged
        'toggle based on bit

        'if we're not refreshing the form, then set cls value
        If False = mblnIsRefreshing Then

            If chkProxyEnabled.Checked = True Then
                mobjConfigClass.SetAttributeValue("proxy", "enabled", "1")
            Else
                mobjConfigClass.SetAttributeValue("proxy", "enabled", "0")
            End If

            RefreshForm()
        End If
    End Sub
End Class
