' Event handlers for the main configuration form keep three things in step: the launcher tree
' view, the in-memory launcher node model (mobjLauncher) and the XML configuration held by
' mobjConfigClass. Each tree view node stores its model node's ID in Tag. Every add, delete,
' reorder or drag looks up the model node by that ID and changes the model and the view together.
' Settings boxes and option buttons write straight into the configuration and then call
' RefreshForm, and the mblnIsRefreshing and mblnIsRefreshingNode flags stop those writes while
' controls are being filled. Remote commands move the config file through a temporary file in the
' program folder over FTP, rebuild the launcher tree from the loaded menu XML, fetch a backup
' file, or set the current stream URL on the remote box.
Imports AvaXFerman.IPC_Ava
Imports avaxferman
Imports System.Xml

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a child under the selected tree node and a matching model node under
    ''' mobjCurrentLauncherNode, so that field must describe the selected tree node. The new item
    ''' starts as sltItemXBE with an empty location, and its ID goes into the tree node's Tag to
    ''' link the two. The name box is focused with its text selected so the default name can be
    ''' typed over at once. With no node selected, the Nodes access throws and the catch shows the
    ''' message.
    ''' </summary>
    Private Sub cmdLauncherNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLauncherNew.Click
        Try
            Dim objCurrentNode As TreeNode 'new node
            Dim objCurrentLauncherNode As clsLauncherNode
            Dim objNewLauncherNode As clsLauncherNode

            objCurrentNode = Me.tvLauncherItems.SelectedNode

            objCurrentLauncherNode = Me.mobjCurrentLauncherNode

            objCurrentNode = objCurrentNode.Nodes.Add(DEFAULT_ITEM_NAME)
            objNewLauncherNode = New clsLauncherNode
            objNewLauncherNode.Name = DEFAULT_ITEM_NAME
            objNewLauncherNode.Path.Location = ""
            objNewLauncherNode.Type = clsLauncherNode.sLauncherNodeType.sltItemXBE 'default onto dashboard
            ' The child is keyed by the new node's ID, which is the same value written to the tree
            ' node's Tag two lines below.
            objCurrentLauncherNode.ChildNodes.Add(objNewLauncherNode, objNewLauncherNode.ID)
            objNewLauncherNode.ParentNode = objCurrentLauncherNode
            objCurrentNode.Tag = objNewLauncherNode.ID

            ' The new tree node is selected before RefreshSelectedNode runs, so the view's
            ' selection and the refreshed model node are the same item.
            Me.tvLauncherItems.SelectedNode = objCurrentNode
            objCurrentNode.Expand()
            Me.RefreshSelectedNode(objNewLauncherNode)
            Me.txtLauncherItemName.Focus()
            Me.txtLauncherItemName.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    'Called by option buttons allowing you to specify this is an weltera link or a preset link
    Private Sub optLauncherItemXBE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optLauncherItemXBE.CheckedChanged
        ' Nothing is written while mblnIsRefreshingNode is set, so option buttons changed during a
        ' node refresh do not write a type back into the node.
        If Not mobjCurrentLauncherNode Is Nothing AndAlso Not mblnIsRefreshingNode Then
            With mobjCurrentLauncherNode
                ' If neither button is checked, the type is left as it was, but the node is still
                ' refreshed.
                If Me.optLauncherItemXBE.Checked Then
                    .Type = clsLauncherNode.sLauncherNodeType.sltItemXBE
                ElseIf Me.optLauncherItemPreset.Checked Then
                    .Type = clsLauncherNode.sLauncherNodeType.sltItemPreset
                End If
                Me.RefreshSelectedNode(Me.mobjCurrentLauncherNode)
            End With
        End If
    End Sub

    Private Sub cmdLauncherDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLauncherDelete.Click
        Try
            ' The root node cannot be deleted; for it the handler does nothing and shows no
            ' prompt.
            If Not Me.mobjCurrentLauncherNode.Type = clsLauncherNode.sLauncherNodeType.sltROOT Then
                If MsgBox("Are you sure you want to delete the item """ & Me.mobjCurrentLauncherNode.Name & """ and all it's children?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' The model is changed first, and the tree node is removed only when
                    ' DeleteNode reports that it found the ID, so a failed lookup leaves the view
                    ' unchanged.
                    If mobjLauncher.RootNode.DeleteNode(Me.mobjCurrentLauncherNode.ID) = True Then
                        Me.tvLauncherItems.SelectedNode.Remove()
                    Else
                        'failed to find selected node . 
                        MsgBox("Unable to locate selected item.", MsgBoxStyle.Critical)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub optLauncherItemScanFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optLauncherItemScanFolder.CheckedChanged
        If Not Me.mobjCurrentLauncherNode Is Nothing AndAlso Not Me.mblnIsRefreshingNode Then
            ' This handler is wired only to the scan-folder button but reads all three type
            ' buttons, so the type follows whichever one is checked when the event fires. A radio
            ' button raises CheckedChanged both when it becomes checked and when it is cleared.
            With Me.mobjCurrentLauncherNode
                If Me.optLauncherItemTypeItem.Checked Then
                    .Type = clsLauncherNode.sLauncherNodeType.sltItemXBE
                ElseIf Me.optLauncherItemPath.Checked Then
                    .Type = clsLauncherNode.sLauncherNodeType.sltPath
                ElseIf Me.optLauncherItemScanFolder.Checked Then
                    .Type = clsLauncherNode.sLauncherNodeType.sltList
                End If
                Me.RefreshSelectedNode(Me.mobjCurrentLauncherNode)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the preferences dialog modally, owned by this form; the handler waits until the dialog
    ''' closes.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Dim objPref As frmPreferences
        objPref = New frmPreferences
        objPref.ShowDialog(Me)
        objPref = Nothing
    End Sub

    Private Sub cmdEditXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditXML.Click
        Dim objXMLDebug As frmXMLDebug
        objXMLDebug = New frmXMLDebug
        ' The root node serialises the whole launcher tree to XML, so the dialog shows the current
        ' in-memory tree, including unsaved edits.
        objXMLDebug.DisplayText(mobjLauncher.RootNode.GetNodeAsXML)
        objXMLDebug.ShowDialog(Me)
    End Sub


    ''' <summary>
    ''' Moves the selected item one place up among its siblings. The tree node is taken out and
    ''' reinserted at its old index minus one, so a node at index 2 goes to index 1. The same move
    ''' is then made in the model by finding the parent through its Tag and calling MoveChildUp with
    ''' the item's ID.
    ''' </summary>
    Private Sub cmdLaunchItemMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLaunchItemMoveUp.Click
        Dim lngOldPos As Integer
        Dim objSelectedNode As TreeNode
        Dim objParentNode As TreeNode

        Try
            lngOldPos = Me.tvLauncherItems.SelectedNode.Index
            objSelectedNode = Me.tvLauncherItems.SelectedNode
            objParentNode = Me.tvLauncherItems.SelectedNode.Parent

            objParentNode.Nodes.RemoveAt(lngOldPos)
            objParentNode.Nodes.Insert(lngOldPos - 1, objSelectedNode)
            ' The moved node is selected again so that further clicks keep acting on it.
            Me.tvLauncherItems.SelectedNode = objSelectedNode

            mobjLauncher.GetNodeByID(CStr(objParentNode.Tag)).MoveChildUp(CStr(objSelectedNode.Tag))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the move-up handler: a node at index 1 is reinserted at index 2, then
    ''' MoveChildDown applies the same change to the model.
    ''' </summary>
    Private Sub cmdLaunchItemMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLaunchItemMoveDown.Click
        Dim lngOldPos As Integer
        Dim objSelectedNode As TreeNode
        Dim objParentNode As TreeNode

        Try
            lngOldPos = Me.tvLauncherItems.SelectedNode.Index
            objSelectedNode = Me.tvLauncherItems.SelectedNode
            objParentNode = Me.tvLauncherItems.SelectedNode.Parent

            objParentNode.Nodes.RemoveAt(lngOldPos)
            objParentNode.Nodes.Insert(lngOldPos + 1, objSelectedNode)
            Me.tvLauncherItems.SelectedNode = objSelectedNode

            mobjLauncher.GetNodeByID(CStr(objParentNode.Tag)).MoveChildDown(CStr(objSelectedNode.Tag))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    'IRC Config page

    Private Sub txtIRCServer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIRCServer.TextChanged
        ' While mblnIsRefreshing is set, the form is filling controls from the config and the
        ' write is skipped. Otherwise each keystroke stores the text under the server child of the
        ' irc element and refreshes the form.
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("irc", "server", Me.txtIRCServer.Text)
            Me.RefreshForm()
        End If
    End Sub

    Private Sub txtIRCNick_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIRCNick.TextChanged
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("irc", "nick", Me.txtIRCNick.Text)
            Me.RefreshForm()
        End If
    End Sub

    Private Sub txtIRCAlternateNick_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIRCAlternateNick.TextChanged
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("irc", "altnick", Me.txtIRCAlternateNick.Text)
            Me.RefreshForm()
        End If
    End Sub


    'Telnet Config page

    Private Sub txtTelnetServer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelnetServer.TextChanged
        ' Follows the same guarded write-then-refresh pattern as the IRC boxes, writing into the
        ' telnet element's server child.
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetChildElementValue("telnet", "server", Me.txtTelnetServer.Text)
            Me.RefreshForm()
        End If
    End Sub

    'FTP Config page



    Private Sub txtFTPUserName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFTPUserName.TextChanged
        If Not mblnIsRefreshing Then
            ' Unlike the IRC and telnet boxes, the FTP credentials are stored as attributes (name
            ' and password) on the user element rather than as child elements.
            mobjConfigClass.SetAttributeValue("user", "name", Me.txtFTPUserName.Text)
            Me.RefreshForm()
        End If
    End Sub

    Private Sub txtFTPPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFTPPassword.TextChanged
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetAttributeValue("user", "password", Me.txtFTPPassword.Text)
            Me.RefreshForm()
        End If
    End Sub


    ''' <summary>
    ''' Uses Click rather than CheckedChanged and sets Checked from the answer alone: Yes leaves the
    ''' box checked and No leaves it clear, whatever state the click produced. Nothing in this
    ''' handler writes to the configuration.
    ''' </summary>
    Private Sub chkAllowVideoSwitching_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowVideoSwitching.Click
        If MsgBox("WARNING!!! WE DO NOT RECOMMEND THIS. PROCEED AT YOUR OWN RISK! Do you still wish to allow video switching?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
            Me.chkAllowVideoSwitching.Checked = True
        Else
            Me.chkAllowVideoSwitching.Checked = False
        End If
    End Sub


    Private Sub chkNewsfeedEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewsfeedEnabled.CheckedChanged
        If Not mblnIsRefreshing Then
            ' The enabled attribute is stored as the string 1 or 0.
            If Me.chkNewsfeedEnabled.Checked Then
                Me.mobjConfigClass.SetAttributeValue("newsfeed", "enabled", "1")
            Else
                Me.mobjConfigClass.SetAttributeValue("newsfeed", "enabled", "0")
            End If
            Me.RefreshForm()
        End If

        ' This runs outside the refresh guard, so the three source boxes follow the check box both
        ' on user clicks and while the form is being refreshed from the config.
        Me.txtNewsfeedSource1.Enabled = Me.chkNewsfeedEnabled.Checked
        Me.txtNewsFeedSource2.Enabled = Me.chkNewsfeedEnabled.Checked
        Me.txtNewsFeedSource3.Enabled = Me.chkNewsfeedEnabled.Checked
    End Sub

    Private Sub txtNewsfeedSource1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewsfeedSource1.TextChanged
        If Not mblnIsRefreshing Then
            ' Each source box maps to a fixed position among the url children of the newsfeed
            ' element: this box is index 0, and the next two are 1 and 2.
            mobjConfigClass.SetIndexedChildAttributeValue("newsfeed", "url", 0, Me.txtNewsfeedSource1.Text)
            Me.RefreshForm()
        End If
    End Sub

    Private Sub txtNewsFeedSource2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewsFeedSource2.TextChanged
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetIndexedChildAttributeValue("newsfeed", "url", 1, Me.txtNewsFeedSource2.Text)
            Me.RefreshForm()
        End If
    End Sub

    Private Sub txtNewsFeedSource3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewsFeedSource3.TextChanged
        If Not mblnIsRefreshing Then
            mobjConfigClass.SetIndexedChildAttributeValue("newsfeed", "url", 2, Me.txtNewsFeedSource3.Text)
            Me.RefreshForm()
        End If
    End Sub

#Region " Shoutcast tab"

    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' The selected tree node's Tag holds the stream entry's ID, which mobjSC.GetNodeByID resolves
    ''' for the three labels. A missing selection or a failed lookup is reported in a message box.
    ''' </summary>
    Private Sub tvShoutcast_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvShoutcast.AfterSelect
        Dim objSelectedNode As clsSCNode
        Try

            objSelectedNode = mobjSC.GetNodeByID(Me.tvShoutcast.SelectedNode.Tag)
            Me.lblShoutcastLinkName.Text = "Name: " & objSelectedNode.Name
            Me.lblShoutcastLinkBitrate.Text = "Bitrate: " & objSelectedNode.Bitrate
            Me.lblShoutcastLinkURL.Text = "URL: " & objSelectedNode.URL
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub

    ''' <summary>
    ''' Downloads the remote config to a temporary file beside the program, loads it into
    ''' mobjConfigClass and rebuilds the launcher tree from its menu root. The status window and
    ''' wait cursor are shown first, and Application.DoEvents lets them paint before the blocking
    ''' transfer starts. The Finally block closes the status window and restores the cursor whatever
    ''' the outcome.
    ''' </summary>
    Private Sub mniLoadSettingsFromXBOX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniLoadSettingsFromXBOX.Click
        Dim objFrmStatus As frmStatus
        Dim lngResult As Integer
        objFrmStatus = New frmStatus
        Try
            ' Making it an owned form keeps the status window above this form while the transfer
            ' runs.
            Me.AddOwnedForm(objFrmStatus)

            objFrmStatus.StatusText = "Loading Settings from " & g_AppSettings.RemoteDescription & " at " & g_AppSettings.RemoteIP
            objFrmStatus.StartPosition = FormStartPosition.CenterScreen
            objFrmStatus.Show()
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            'copy current weltera.xml from the xbox
            'lngResult will = 0 if succesfull. If it is an error code it will be the Weltera.FTPExceptionConstants value
            lngResult = Weltera.AvaCommonFunctions.GetXMLSettingsFromXBox(g_AppSettings.GetEXEPath & STR_TMP_FILENAME, g_AppSettings.RemotePath & "/" & STR_AVACONFIGXML_FILENAME, g_AppSettings.RemoteUsername, g_AppSettings.RemotePassword, g_AppSettings.RemoteIP, CInt(g_AppSettings.RemotePort))
            ' A result of 0 means success, and the two error codes checked below each get their
            ' own message. Any other nonzero code falls through with no message.
            If lngResult = 0 Then
                'success 
                If mobjConfigClass.LoadXML(g_AppSettings.GetEXEPath & STR_TMP_FILENAME) = False Then
                    MsgBox("Failed to load xml", MsgBoxStyle.Critical)
                Else
                    'success
                    'update form caption
                    mstrCurrentFileName = g_AppSettings.GetEXEPath & STR_TMP_FILENAME
                    ' mstrCurrentFileName now points at the temporary file that was just loaded.
                    Me.RefreshForm()

                    'update launcher item nodes
                    mobjLauncher.ClearNodes()
                    ' The launcher tree is rebuilt after the config load because its nodes come
                    ' from mobjConfigClass.MenuXMLRootNode. ClearNodes runs first so the old items
                    ' are not kept alongside the loaded ones.
                    mobjLauncher.LoadNodeTree(mobjConfigClass.MenuXMLRootNode)
                    mobjLauncher.RefreshTreeView(Me.tvLauncherItems)
                    Me.StatusBar.Panels.Item(0).Text = "Retrieved weltera.xml from " & g_AppSettings.RemoteIP

                    Me.Cursor = Cursors.Default
                    ' The status window is hidden here so it does not cover the success message;
                    ' Finally still closes it.
                    objFrmStatus.Hide()

                    MsgBox("Loaded settings on " & g_AppSettings.RemoteIP, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                End If
            ElseIf lngResult = Weltera.FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT Then
                Me.Cursor = Cursors.Default
                MsgBox("Unable to connect to ftp server.", MsgBoxStyle.Critical)
            ElseIf lngResult = Weltera.FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_LOCATE_CONFIG Then
                Me.Cursor = Cursors.Default
                MsgBox("Unable to locate remote config file.", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' Any exception, including a failed parse or tree rebuild, is reported with this fixed
            ' text instead of the exception's own message.
            MsgBox("Unable to load settings from xbox.", MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            objFrmStatus.Close()
            objFrmStatus = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current settings into the temporary file, uploads it to the remote path, reloads
    ''' the launcher tree from the config's menu root and reports the result in the status bar. Only
    ''' a result of 0 offers a reboot, and unrecognised nonzero codes leave the status bar
    ''' unchanged.
    ''' </summary>
    Private Sub cmdSendToXbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendToXbox.Click
        Dim lngResult As Integer
        Try
            'writes settings to weltera.xml on xbox
            If MsgBox("Are you sure you wish to overwrite your current settings on your xbox with these ones?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                ' The save handler runs with the current file name set to the temporary file name,
                ' so the settings are written out before the upload.
                mstrCurrentFileName = STR_TMP_FILENAME
                Me.cmdSave_Click(sender, e)

                lngResult = Weltera.AvaCommonFunctions.SetXMLSettingsOnXBox(g_AppSettings.GetEXEPath & STR_TMP_FILENAME, g_AppSettings.RemotePath, g_AppSettings.RemoteUsername, g_AppSettings.RemotePassword, g_AppSettings.RemoteIP, CInt(g_AppSettings.RemotePort))

                ' The form and the launcher tree are refreshed whether or not the upload
                ' succeeded.
                Me.RefreshForm()

                'update launcher item nodes
                mobjLauncher.ClearNodes()
                mobjLauncher.LoadNodeTree(mobjConfigClass.MenuXMLRootNode)
                mobjLauncher.RefreshTreeView(Me.tvLauncherItems)
                Me.Cursor = Cursors.Default

                If lngResult = Weltera.FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT Then
                    Me.StatusBar.Panels.Item(0).Text = "Unable to connect to box at " & g_AppSettings.RemoteIP
                ElseIf lngResult = Weltera.FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CHANGE_DIRS Then
                    Me.StatusBar.Panels.Item(0).Text = "Unable to change remote dir to " & g_AppSettings.RemotePath
                ElseIf lngResult = Weltera.FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_UPLOAD_FILE Then
                    Me.StatusBar.Panels.Item(0).Text = "Unable to upload new config file."
                ElseIf lngResult = 0 Then
                    Me.StatusBar.Panels.Item(0).Text = "Save Settings in weltera.xml on " & g_AppSettings.RemoteIP
                    'reboot xbox?
                    If MsgBox("Saved settings on " & g_AppSettings.RemoteIP & ". Would you like to reboot your XBOX now?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                        ' The reboot is offered only after a successful upload, and it uses the
                        ' same credentials, address and port.
                        Weltera.AvaCommonFunctions.RebootXBOX(g_AppSettings.RemoteUsername, g_AppSettings.RemotePassword, g_AppSettings.RemoteIP, CInt(g_AppSettings.RemotePort))
                    End If
                End If

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    'Sets the url in the shoutcast xbox options file
    Private Sub cmdSetShoutcastStream_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetShoutcastStream.Click
        Dim objSelectedNode As clsSCNode
        Dim strarrURLs() As String
        Try
            ' After confirmation, the entry behind the selected stream node is looked up by its
            ' Tag ID, and its URL is sent to the remote path.
            If MsgBox("Are you sure you wish to set the current selection as your shoutcast stream?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()
                Me.StatusBar.Panels.Item(0).Text = "Logging into XBOX..."
                objSelectedNode = mobjSC.GetNodeByID(Me.tvShoutcast.SelectedNode.Tag)

                ' ReDim with an upper bound of 1 makes a two-element array; only element 0 is
                ' filled, so element 1 is still Nothing when the array is passed on.
                ReDim strarrURLs(1)
                strarrURLs(0) = objSelectedNode.URL
                ' The argument order differs from the config transfer calls: the IP comes before
                ' the user name and password.
                Weltera.AvaCommonFunctions.SetCurrentShoutcastURL(strarrURLs, g_AppSettings.RemotePath, g_AppSettings.RemoteIP, g_AppSettings.RemoteUsername, g_AppSettings.RemotePassword, CInt(g_AppSettings.RemotePort))
                Me.Cursor = Cursors.Default
                Me.StatusBar.Panels.Item(0).Text = "Upload Complete."

                MsgBox("Shoutcast set to " & objSelectedNode.Name & " (" & objSelectedNode.URL & ")", MsgBoxStyle.Information)

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

    Private Sub mniSaveSettingsToXBOX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniSaveSettingsToXBOX.Click
        ' Forwards to the send handler, so the menu item shows the same overwrite prompt.
        Me.cmdSendToXbox_Click(sender, e)
    End Sub

    Private Sub mniFetchEEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniFetchEEPROM.Click
        Dim strEEPROMPath As String
        Dim lngResult As Integer
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The backup folder is named after today's short date with each slash replaced by a
            ' dash, because a slash cannot appear in a folder name. CreateDirectory does nothing
            ' when the folder already exists, so repeat fetches on the same day reuse it.
            strEEPROMPath = g_AppSettings.GetEXEPath & "EEPROM Backup " & Date.Today.ToShortDateString.Replace("/", "-")
            System.IO.Directory.CreateDirectory(strEEPROMPath)

            'retrieves an EEPROM Backup file. 
            lngResult = Weltera.AvaCommonFunctions.GetEEPROMBackup(strEEPROMPath & "\EEPROM_BACKUP.BIN", g_AppSettings.RemoteIP, g_AppSettings.RemoteUsername, g_AppSettings.RemotePassword, CInt(g_AppSettings.RemotePort))

            ' Only 0 is success; every other result, like an exception, gets the same failure
            ' message.
            If lngResult = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("Successfully retreived EEPROM Backup.", MsgBoxStyle.Information)
            Else
                Me.Cursor = Cursors.Default
                MsgBox("Failed to retreive EEPROM Backup.", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Failed to retreive EEPROM Backup.", MsgBoxStyle.Critical)
        End Try


    End Sub

    Private Sub cmdFetchEEPROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFetchEEPROM.Click
        Me.mniFetchEEPROM_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared by all four background music option buttons, this stores the checked one as the
    ''' enabled attribute: disabled as 0 and the next three as 1, 2 and 3. Because a radio button
    ''' raises CheckedChanged both when checked and when cleared, one user change can call this
    ''' twice. Each call writes whichever button is checked at that moment.
    ''' </summary>
    Private Sub UpdateBGMusicOptions()
        If Not mblnIsRefreshing Then
            If Me.optBGMusicDisabled.Checked Then
                mobjConfigClass.SetAttributeValue("backgroundmusic", "enabled", "0")
            ElseIf Me.optBGMusic2.Checked Then
                mobjConfigClass.SetAttributeValue("backgroundmusic", "enabled", "1")
            ElseIf Me.optBGMusic3.Checked Then
                mobjConfigClass.SetAttributeValue("backgroundmusic", "enabled", "2")
            ElseIf Me.optBGMusic4.Checked Then
                mobjConfigClass.SetAttributeValue("backgroundmusic", "enabled", "3")
            End If
            RefreshForm()
        End If
    End Sub

    Private Sub optBGMusicDisabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBGMusicDisabled.CheckedChanged
        UpdateBGMusicOptions()
    End Sub

    Private Sub optBGMusic2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBGMusic2.CheckedChanged
        UpdateBGMusicOptions()
    End Sub

    Private Sub optBGMusic3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBGMusic3.CheckedChanged
        UpdateBGMusicOptions()
    End Sub

    Private Sub optBGMusic4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBGMusic4.CheckedChanged
        UpdateBGMusicOptions()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim objTestBed As frmTestBed
        ' Opens a test form modally, owned by this form.
        objTestBed = New frmTestBed
        objTestBed.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Completes a drag inside the launcher tree. e.X and e.Y are screen coordinates, so they are
    ''' converted to client coordinates before finding the node under the cursor. The drop is
    ''' ignored when the target is the dragged node itself or lies beneath it, since a node cannot
    ''' become its own descendant.
    ''' </summary>
    Private Sub tvLauncherItems_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvLauncherItems.DragDrop
        Dim objTreeView As TreeView = Me.tvLauncherItems
        Dim objMousePosition As Point = New Point(e.X, e.Y)        'the point where the mouse cursor is 

        Dim objDestinationPosition As Point = objTreeView.PointToClient(objMousePosition) 'the TreeView will convert the point from an absolute point to a client point
        Dim objDestinationNode As TreeNode = Me.tvLauncherItems.GetNodeAt(objDestinationPosition) 'get the node where the mouse is 

        Dim objDragNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)


        If Not objDragNode.Equals(objDestinationNode) Then
            If Not ContainsNode(objDragNode, objDestinationNode) Then
                ' The model is moved first using the node IDs from each Tag. The tree node is
                ' moved only when MoveNode returns True, so a refused move leaves the view and the
                ' model in step.
                If e.Effect = DragDropEffects.Move Then
                    'remove node from current position and insert at new position
                    If mobjLauncher.MoveNode(CStr(objDragNode.Tag), CStr(objDestinationNode.Tag)) = True Then
                        'only move if we are successful
                        objDragNode.Remove()
                        objDestinationNode.Nodes.Add(objDragNode)
                    End If
                End If
                ' The target is expanded even when the move was refused, as long as it is a
                ' different node and not a descendant of the dragged one.
                objDestinationNode.Expand()
            End If
        End If
    End Sub

    Private Sub tvLauncherItems_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvLauncherItems.ItemDrag
        ' Only a left-button drag starts a move. The TreeNode itself is the drag data, which
        ' DragOver and DragDrop read back with GetData(GetType(TreeNode)).
        If e.Button = MouseButtons.Left Then
            Me.DoDragDrop(e.Item, DragDropEffects.Move)
        End If

    End Sub

    Private Sub tvLauncherItems_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvLauncherItems.DragEnter
        ' Accepting the allowed effect here is only provisional; DragOver recomputes it on every
        ' mouse move.
        e.Effect = e.AllowedEffect
    End Sub

    Private Sub tvLauncherItems_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvLauncherItems.DragOver
        ' The effect starts as None, so any case not accepted below refuses the drop.
        e.Effect = DragDropEffects.None

        Dim objTreeView As TreeView = Me.tvLauncherItems
        Dim objMousePosition As Point = New Point(e.X, e.Y)        'the point where the mouse cursor is 

        Dim objDestinationPosition As Point = objTreeView.PointToClient(objMousePosition) 'the TreeView will convert the point from an absolute point to a client point
        Dim objDestinationNode As TreeNode = Me.tvLauncherItems.GetNodeAt(objDestinationPosition) 'get the node where the mouse is 
        Dim objDragNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        Dim objLauncherNode As clsLauncherNode

        ' Selecting the hovered node highlights the current drop target while dragging.
        Me.tvLauncherItems.SelectedNode = objDestinationNode

        'for some reason when dragging down a list it does not highlite the node.
        'get node again
        objDestinationNode = Me.tvLauncherItems.GetNodeAt(objDestinationPosition)

        'only allow drop if the destinaton is a folder or root node. it also must not be the item
        'trying to be moved or already contain the moved item.after a successful move it will be 
        'added as a child.
        If Not objDestinationNode Is Nothing Then
            objLauncherNode = mobjLauncher.GetNodeByID(CStr(objDestinationNode.Tag))
            If Not objLauncherNode Is Nothing Then
                ' Only list and root nodes may receive children. The dragged node itself is not
                ' excluded here, because ContainsNode(objDragNode, objDragNode) is False, so a
                ' list can show as a target over itself. The Equals check in DragDrop turns that
                ' drop into a no-op.
                If objLauncherNode.Type = clsLauncherNode.sLauncherNodeType.sltList Or _
                   objLauncherNode.Type = clsLauncherNode.sLauncherNodeType.sltROOT Then
                    If Not ContainsNode(objDragNode, objDestinationNode) Then
                        e.Effect = e.AllowedEffect
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when node1 is an ancestor of node2, found by walking node2's parent chain up to
    ''' the root. For a chain A &gt; B &gt; C, ContainsNode(A, C) checks C's parent B, then B's
    ''' parent A, and returns True. ContainsNode(C, A) stops at A's missing parent and returns
    ''' False. A node does not count as its own ancestor.
    ''' </summary>
    Private Function ContainsNode(ByVal node1 As TreeNode, ByVal node2 As TreeNode) As Boolean
        ' Check the parent node of the second node.
        If node2.Parent Is Nothing Then Return False
        If node2.Parent.Equals(node1) Then Return True

        'if not found then recurse down the line until no more parents are found
        Return ContainsNode(node1, node2.Parent)
    End Function


    ''' <summary>
    ''' Lets the user edit the connection list in g_AppSettings, then reselects the combo row from
    ''' RowIndex. The load and send buttons are enabled only when at least one connection exists.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim objConnectionManager As frmConnectionManager
        objConnectionManager = New frmConnectionManager
        objConnectionManager.EditConnections(Me, g_AppSettings)
        Me.cboActiveConnection.SelectedIndex = g_AppSettings.RowIndex 'select first row
        Me.cmdLoadXMLFromCurrentConnection.Enabled = (g_AppSettings.ConnectionCount > 0) 'disable buttons that operate on connection if no connections.
        Me.cmdSendToXbox.Enabled = (g_AppSettings.ConnectionCount > 0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Forwards to the connection manager handler, so both controls run the same code.
        Me.MenuItem5_Click(sender, e)
    End Sub

    Private Sub cmdLoadXMLFromCurrentConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadXMLFromCurrentConnection.Click
        ' Forwards to the load handler, with its status window and the same error handling.
        Me.mniLoadSettingsFromXBOX_Click(sender, e)
    End Sub

    Private Sub cboActiveConnection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboActiveConnection.SelectedIndexChanged
        ' Keeps the chosen row in the shared g_AppSettings.RowIndex, which the connection manager
        ' handler reads back to reselect the combo.
        g_AppSettings.RowIndex = Me.cboActiveConnection.SelectedIndex
    End Sub


End Class
