' Event handlers for the main configuration form. They copy each settings control into the
' configuration object held in mobjConfigClass, and they edit the launcher menu tree. The settings
' handlers return at once while mblnIsRefreshing is True, so values RefreshForm loads into the
' controls are not written back. Most of them call RefreshForm after writing. The launcher
' handlers work the same way with mblnIsRefreshingNode, which RefreshSelectedNode sets. They edit
' mobjCurrentLauncherNode, which tvLauncherItems_AfterSelect assigns, so a tree node must be
' selected before they change anything. Save As writes the configuration together with the
' launcher root node and then rebuilds the tree.
Imports System.Environment
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the network type attribute to "dhcp". It does not test Checked, so it writes on every
    ''' CheckedChanged this option raises.
    ''' </summary>
    Private Sub optNetworkTypeDHCP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNetworkTypeDHCP.CheckedChanged
        ' CheckedChanged also fires when RefreshForm loads the stored value into this control.
        ' Without this guard, loading a file would write its values straight back and start
        ' another RefreshForm from inside the current one.
        If mblnIsRefreshing = True Then Exit Sub
        ' SetAttributeValue takes the element name, the attribute name and the new value as a
        ' string.
        mobjConfigClass.SetAttributeValue("network", "type", "dhcp")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Counterpart of the DHCP option: it writes "static" to the same network type attribute, again
    ''' without testing Checked.
    ''' </summary>
    Private Sub optNetworkTypeStatic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNetworkTypeStatic.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("network", "type", "static")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Check boxes are stored as the strings "1" and "0" on an "enabled" style attribute. The
    ''' handlers below use the same encoding.
    ''' </summary>
    Private Sub chkVoiceServerEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVoiceServerEnabled.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkVoiceServerEnabled.Checked = True Then
            mobjConfigClass.SetAttributeValue("voiceserver", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("voiceserver", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    Private Sub txtVoiceServerIPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoiceServerIPAddress.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        ' The address text is stored exactly as typed, in a child element rather than an
        ' attribute. This handler does no parsing, and RefreshForm runs after every keystroke.
        mobjConfigClass.SetChildElementValue("voiceserver", "ip", txtVoiceServerIPAddress.Text)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Toggles the "enabled" attribute of the FTP server element as "1" or "0".
    ''' </summary>
    Private Sub chkFTPServerEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFTPServerEnabled.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkFTPServerEnabled.Checked = True Then
            mobjConfigClass.SetAttributeValue("ftpserver", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("ftpserver", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Writes the boost mode flag as a separate attribute on the same FTP server element.
    ''' </summary>
    Private Sub chkFTPServerAllowBoost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFTPServerAllowBoost.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkFTPServerAllowBoost.Checked = True Then
            mobjConfigClass.SetAttributeValue("ftpserver", "allowboostmode", "1")
        Else
            mobjConfigClass.SetAttributeValue("ftpserver", "allowboostmode", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Writes the root free space flag as a third attribute of the FTP server element.
    ''' </summary>
    Private Sub chkFTPServerShowRootSpace_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFTPServerShowRootSpace.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkFTPServerShowRootSpace.Checked = True Then
            mobjConfigClass.SetAttributeValue("ftpserver", "showrootfreespace", "1")
        Else
            mobjConfigClass.SetAttributeValue("ftpserver", "showrootfreespace", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The port is stored as raw text in a child element. Empty or non-numeric text is written as
    ''' it stands.
    ''' </summary>
    Private Sub txtFTPServerPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPServerPort.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetChildElementValue("ftpserver", "port", txtFTPServerPort.Text)
        RefreshForm()
    End Sub

    Private Sub txtFTPServerMaxUsers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPServerMaxUsers.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        ' Maximum users, stored as raw text in a child element like the port.
        mobjConfigClass.SetChildElementValue("ftpserver", "maxusers", txtFTPServerMaxUsers.Text)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The passive port start and end are written by separate handlers. Nothing here compares them,
    ''' so a start above the end is stored as entered.
    ''' </summary>
    Private Sub txtFTPServerPasvPortStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPServerPasvPortStart.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetChildElementValue("ftpserver", "pasvportstart", txtFTPServerPasvPortStart.Text)
        RefreshForm()
    End Sub

    Private Sub txtFTPServerPasvPortEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFTPServerPasvPortEnd.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        ' End of the passive port range. It is stored independently of the start value.
        mobjConfigClass.SetChildElementValue("ftpserver", "pasvportend", txtFTPServerPasvPortEnd.Text)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Unlike the other buttons, the left trigger is kept as the value of the "enablelastrun"
    ''' element, not as an attribute on a trigger element.
    ''' </summary>
    Private Sub chkLeftTrigger_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLeftTrigger.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkLeftTrigger.Checked = True Then
            ' SetElementValue writes the element's own value, which here is "1" or "0".
            mobjConfigClass.SetElementValue("enablelastrun", "1")
        Else
            mobjConfigClass.SetElementValue("enablelastrun", "0")
        End If
        RefreshForm()
    End Sub

    Private Sub chkRightTrigger_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRightTrigger.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkRightTrigger.Checked = True Then
            ' Enabling only sets the flag. The target file comes from txtRightTrigger_TextChanged.
            mobjConfigClass.SetAttributeValue("righttrigger", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("righttrigger", "enabled", "0")
            ' Disabling also blanks the stored path and filename, so enabling the trigger again
            ' starts without a target.
            mobjConfigClass.SetChildElementValue("righttrigger", "path", "")
            mobjConfigClass.SetChildElementValue("righttrigger", "filename", "")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Splits the typed location into a directory part and a file part with GetFilePath and
    ''' GetFileName, and trims both. The pair is stored only when both parts are non-empty.
    ''' </summary>
    Private Sub txtRightTrigger_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRightTrigger.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        Dim strFilename As String = mobjConfigClass.GetFileName(txtRightTrigger.Text).Trim
        Dim strPath As String = mobjConfigClass.GetFilePath(txtRightTrigger.Text).Trim
        ' While the user types, intermediate text that yields an empty part is ignored and the
        ' last complete pair stays stored. The next text that yields both parts overwrites the
        ' pair.
        If strFilename.Length <= 0 Or strPath.Length <= 0 Then
            Exit Sub
        End If
        ' This handler does not call RefreshForm, so other controls are not re-synced by this
        ' edit.
        mobjConfigClass.SetChildElementValue("righttrigger", "path", strPath)
        mobjConfigClass.SetChildElementValue("righttrigger", "filename", strFilename)
    End Sub

    ''' <summary>
    ''' Same pattern as the right trigger: "1" or "0" on the A button element. Unchecking also
    ''' clears its path and filename children.
    ''' </summary>
    Private Sub chkAbutton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbutton.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkAbutton.Checked = True Then
            mobjConfigClass.SetAttributeValue("abutton", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("abutton", "enabled", "0")
            mobjConfigClass.SetChildElementValue("abutton", "path", "")
            mobjConfigClass.SetChildElementValue("abutton", "filename", "")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Same split and validation as txtRightTrigger_TextChanged, stored under the A button element.
    ''' </summary>
    Private Sub txtAButton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAButton.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        Dim strFilename As String = mobjConfigClass.GetFileName(txtAButton.Text).Trim
        Dim strPath As String = mobjConfigClass.GetFilePath(txtAButton.Text).Trim
        If strFilename.Length <= 0 Or strPath.Length <= 0 Then
            Exit Sub
        End If
        mobjConfigClass.SetChildElementValue("abutton", "path", strPath)
        mobjConfigClass.SetChildElementValue("abutton", "filename", strFilename)
    End Sub

    ''' <summary>
    ''' B button enable flag. Disabling clears the stored path and filename.
    ''' </summary>
    Private Sub chkBbutton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBButton.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkBButton.Checked = True Then
            mobjConfigClass.SetAttributeValue("bbutton", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("bbutton", "enabled", "0")
            mobjConfigClass.SetChildElementValue("bbutton", "path", "")
            mobjConfigClass.SetChildElementValue("bbutton", "filename", "")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Stores the B button target as path plus filename, only when both parts are non-empty.
    ''' </summary>
    Private Sub txtBButton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBButton.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        Dim strFilename As String = mobjConfigClass.GetFileName(txtBButton.Text).Trim
        Dim strPath As String = mobjConfigClass.GetFilePath(txtBButton.Text).Trim
        If strFilename.Length <= 0 Or strPath.Length <= 0 Then
            Exit Sub
        End If
        mobjConfigClass.SetChildElementValue("bbutton", "path", strPath)
        mobjConfigClass.SetChildElementValue("bbutton", "filename", strFilename)
    End Sub

    ''' <summary>
    ''' X button enable flag. Disabling clears the stored path and filename.
    ''' </summary>
    Private Sub chkXbutton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkXButton.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkXButton.Checked = True Then
            mobjConfigClass.SetAttributeValue("xbutton", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("xbutton", "enabled", "0")
            mobjConfigClass.SetChildElementValue("xbutton", "path", "")
            mobjConfigClass.SetChildElementValue("xbutton", "filename", "")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Stores the X button target as path plus filename, only when both parts are non-empty.
    ''' </summary>
    Private Sub txtXButton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtXButton.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        Dim strFilename As String = mobjConfigClass.GetFileName(txtXButton.Text).Trim
        Dim strPath As String = mobjConfigClass.GetFilePath(txtXButton.Text).Trim
        If strFilename.Length <= 0 Or strPath.Length <= 0 Then
            Exit Sub
        End If
        mobjConfigClass.SetChildElementValue("xbutton", "path", strPath)
        mobjConfigClass.SetChildElementValue("xbutton", "filename", strFilename)
    End Sub

    ''' <summary>
    ''' Y button enable flag. Disabling clears the stored path and filename.
    ''' </summary>
    Private Sub chkYbutton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkYButton.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkYButton.Checked = True Then
            mobjConfigClass.SetAttributeValue("ybutton", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("ybutton", "enabled", "0")
            mobjConfigClass.SetChildElementValue("ybutton", "path", "")
            mobjConfigClass.SetChildElementValue("ybutton", "filename", "")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Stores the Y button target as path plus filename, only when both parts are non-empty.
    ''' </summary>
    Private Sub txtYButton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYButton.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        Dim strFilename As String = mobjConfigClass.GetFileName(txtYButton.Text).Trim
        Dim strPath As String = mobjConfigClass.GetFilePath(txtYButton.Text).Trim
        If strFilename.Length <= 0 Or strPath.Length <= 0 Then
            Exit Sub
        End If
        mobjConfigClass.SetChildElementValue("ybutton", "path", strPath)
        mobjConfigClass.SetChildElementValue("ybutton", "filename", strFilename)
    End Sub

    ''' <summary>
    ''' Drive mounts use an element named after the drive letter, here "F", with the usual "1"/"0"
    ''' enabled attribute.
    ''' </summary>
    Private Sub chkDriveMountFDrive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDriveMountFDrive.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkDriveMountFDrive.Checked = True Then
            mobjConfigClass.SetAttributeValue("F", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("F", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Same as the F drive, on the element named "G".
    ''' </summary>
    Private Sub chkDriveMountGDrive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDriveMountGDrive.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkDriveMountGDrive.Checked = True Then
            mobjConfigClass.SetAttributeValue("G", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("G", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The keyboard type is stored as a code: this option writes "1". It does not test Checked.
    ''' </summary>
    Private Sub optKeyboardxbftp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optKeyboardxbftp.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("keyboard", "type", "1")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Writes code "2" to the same keyboard type attribute.
    ''' </summary>
    Private Sub optKeyboardXBTOOLBOX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optKeyboardXBTOOLBOX.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("keyboard", "type", "2")
        RefreshForm()
    End Sub

    Private Sub txtIRRemoteSensitivity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIRRemoteSensitivity.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        ' Sensitivity is stored as raw text. No range or number check is made here.
        mobjConfigClass.SetAttributeValue("ir-remote", "sensitivity", txtIRRemoteSensitivity.Text)
        RefreshForm()
    End Sub

    Private Sub txtWindowTransparency_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWindowTransparency.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        ' Transparency is stored as raw text in an attribute of the window element.
        mobjConfigClass.SetAttributeValue("window", "transparency", txtWindowTransparency.Text)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Idle and busy are two attributes of the same LED element, and each option group writes only
    ''' its own attribute. This group sets "idle" to a color word, here "off".
    ''' </summary>
    Private Sub optIdleOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIdleOff.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "idle", "off")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Sets the idle LED attribute to "green".
    ''' </summary>
    Private Sub optIdleGreen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIdleGreen.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "idle", "green")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Sets the idle LED attribute to "red".
    ''' </summary>
    Private Sub optIdleRed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIdleRed.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "idle", "red")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Sets the idle LED attribute to "orange".
    ''' </summary>
    Private Sub optIdleOrange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIdleOrange.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "idle", "orange")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The busy group mirrors the idle group on the "busy" attribute. This option writes "off".
    ''' </summary>
    Private Sub optBusyOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBusyOff.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "busy", "off")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Sets the busy LED attribute to "green".
    ''' </summary>
    Private Sub optBusyGreen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBusyGreen.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "busy", "green")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Sets the busy LED attribute to "red".
    ''' </summary>
    Private Sub optBusyRed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBusyRed.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "busy", "red")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Sets the busy LED attribute to "orange".
    ''' </summary>
    Private Sub optBusyOrange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBusyOrange.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("led", "busy", "orange")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Screen saver enable flag as "1" or "0".
    ''' </summary>
    Private Sub chkScreenSaverEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScreenSaverEnabled.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkScreenSaverEnabled.Checked = True Then
            mobjConfigClass.SetAttributeValue("screensaver", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("screensaver", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The delay is stored as raw text. Any unit or number check is left to whatever reads the
    ''' configuration.
    ''' </summary>
    Private Sub txtScreensaverDelay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtScreensaverDelay.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("screensaver", "delay", txtScreensaverDelay.Text)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Enables or disables the APOD element with "1" or "0".
    ''' </summary>
    Private Sub chkAPODEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAPODEnable.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkAPODEnable.Checked = True Then
            mobjConfigClass.SetAttributeValue("apod", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("apod", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The attribute written is spelled "explanation", unlike the control name. Search by the
    ''' attribute string when tracing where it is read.
    ''' </summary>
    Private Sub chkAPODExplaination_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAPODExplaination.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkAPODExplaination.Checked = True Then
            mobjConfigClass.SetAttributeValue("apod", "explanation", "1")
        Else
            mobjConfigClass.SetAttributeValue("apod", "explanation", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The two APOD options share the "random" attribute: this one writes "1" and optAPODStatic
    ''' writes "0".
    ''' </summary>
    Private Sub optAPODRandom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAPODRandom.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("apod", "random", "1")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Writes "0" to the "random" attribute.
    ''' </summary>
    Private Sub optAPODStatic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAPODStatic.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("apod", "random", "0")
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Video mode switching flag, stored on the videomode element.
    ''' </summary>
    Private Sub chkAllowVideoSwitching_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowVideoSwitching.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkAllowVideoSwitching.Checked = True Then
            mobjConfigClass.SetAttributeValue("videomode", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("videomode", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The CD audio and CD MP3 sources are separate attributes of the background music element, so
    ''' both can be on at once.
    ''' </summary>
    Private Sub chkBackgroundMusicCDDA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBackgroundMusicCDDA.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkBackgroundMusicCDDA.Checked = True Then
            mobjConfigClass.SetAttributeValue("backgroundmusic", "cdda", "1")
        Else
            mobjConfigClass.SetAttributeValue("backgroundmusic", "cdda", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Writes the CD MP3 flag to the background music element.
    ''' </summary>
    Private Sub chkBackgroundMusicCDMP3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBackgroundMusicCDMP3.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub

        If chkBackgroundMusicCDMP3.Checked = True Then
            mobjConfigClass.SetAttributeValue("backgroundmusic", "cdmp3", "1")
        Else
            mobjConfigClass.SetAttributeValue("backgroundmusic", "cdmp3", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The music path goes into a child element, not an attribute. No RefreshForm runs after it.
    ''' </summary>
    Private Sub txtBackgroundMusicPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBackgroundMusicPath.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetChildElementValue("backgroundmusic", "path", txtBackgroundMusicPath.Text)
    End Sub

    ''' <summary>
    ''' Opens the About dialog modally, owned by this form. It fills in the application name and
    ''' both version strings from clsGlobalSettings, plus a fixed credits line.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim objAbout As New frmAbout
        objAbout.SetAppName(clsGlobalSettings.APP_NAME)
        objAbout.SetVersionInfo(clsGlobalSettings.VERSION_INFO, clsGlobalSettings.AVA_VERSION_INFO)
        objAbout.SetPropsInfo("Coded by John Doe and Jane Roe")
        objAbout.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Runs the same code as the Open button, so the menu item and the button behave the same.
    ''' </summary>
    Private Sub mniOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniOpen.Click
        cmdOpen_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Delegates to cmdSave_Click so the menu and the button share one save path.
    ''' </summary>
    Private Sub mniSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniSave.Click
        cmdSave_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Save As writes the configuration and the launcher tree to a new file, and makes it the
    ''' current file only if the save succeeds.
    ''' </summary>
    Private Sub mniSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniSaveAs.Click
        Dim dlgResult As System.Windows.Forms.DialogResult
        Try
            ' The dialog starts in the application's base directory every time, not in the folder
            ' of the current file.
            dlgSaveFile.InitialDirectory = _
                AppDomain.CurrentDomain.BaseDirectory
            dlgResult = dlgSaveFile.ShowDialog(Me)
            If dlgResult = System.Windows.Forms.DialogResult.OK Then
                ' SaveXML returns False when the save fails. On a False return,
                ' mstrCurrentFileName and the tree are left unchanged.
                If mobjConfigClass.SaveXML(dlgSaveFile.FileName, mobjLauncher.RootNode) = False Then
                    MsgBox("Save failed.", MsgBoxStyle.Critical)
                Else
                    ' Later plain saves now go to the new file name.
                    mstrCurrentFileName = dlgSaveFile.FileName
                    ' Empties the in-memory launcher nodes before LoadNodeTree rebuilds them from
                    ' the configuration object's menu root. The tree view is then redrawn from
                    ' that rebuilt state.
                    mobjLauncher.ClearNodes()
                    mobjLauncher.LoadNodeTree(mobjConfigClass.MenuXMLRootNode)
                    mobjLauncher.RefreshTreeView(tvLauncherItems)
                    RefreshForm()
                End If
            End If
        Catch ex As Exception
            ' Any exception, from the dialog or the save, is shown to the user and not raised
            ' further.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Runs after success, failure or cancel. On success RefreshForm therefore runs twice.
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Audio player enable flag as "1" or "0".
    ''' </summary>
    Private Sub chkEnableAudioPlayer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableAudioPlayer.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkEnableAudioPlayer.Checked = True Then
            mobjConfigClass.SetAttributeValue("audioplayer", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("audioplayer", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' The audio player path is an attribute of its element, unlike the background music path. No
    ''' RefreshForm runs after it.
    ''' </summary>
    Private Sub txtAudioPlayerPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAudioPlayerPath.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("audioplayer", "path", txtAudioPlayerPath.Text)
    End Sub

    Private Sub chkEnableMoviePlayer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableMoviePlayer.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkEnableMoviePlayer.Checked = True Then
            mobjConfigClass.SetAttributeValue("movieplayer", "enabled", "1")
        Else
            mobjConfigClass.SetAttributeValue("movieplayer", "enabled", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Writes each keystroke into the movie player path attribute without refreshing the form. The
    ''' refresh waits until the box loses focus.
    ''' </summary>
    Private Sub txtMoviePlayerPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoviePlayerPath.TextChanged
        If mblnIsRefreshing = True Then Exit Sub
        mobjConfigClass.SetAttributeValue("movieplayer", "path", txtMoviePlayerPath.Text)
    End Sub

    ''' <summary>
    ''' Re-syncs the form once editing of the movie path ends. It has no mblnIsRefreshing guard, so
    ''' it runs even during a refresh.
    ''' </summary>
    Private Sub txtMoviePlayerPath_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMoviePlayerPath.LostFocus
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Icon display flag, one of three attributes on the icons element.
    ''' </summary>
    Private Sub chkDisplayIcons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisplayIcons.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkDisplayIcons.Checked = True Then
            mobjConfigClass.SetAttributeValue("icons", "display", "1")
        Else
            mobjConfigClass.SetAttributeValue("icons", "display", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Icon rotation flag on the same icons element.
    ''' </summary>
    Private Sub chkRotateIcons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRotateIcons.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkRotateIcons.Checked = True Then
            mobjConfigClass.SetAttributeValue("icons", "rotate", "1")
        Else
            mobjConfigClass.SetAttributeValue("icons", "rotate", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Icon override flag on the same icons element.
    ''' </summary>
    Private Sub chkOverrideIcons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverrideIcons.CheckedChanged
        If mblnIsRefreshing = True Then Exit Sub
        If chkOverrideIcons.Checked = True Then
            mobjConfigClass.SetAttributeValue("icons", "override", "1")
        Else
            mobjConfigClass.SetAttributeValue("icons", "override", "0")
        End If
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Finds the launcher node that matches the selected tree node and makes it the target of all
    ''' launcher edit handlers.
    ''' </summary>
    Private Sub tvLauncherItems_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvLauncherItems.AfterSelect
        If tvLauncherItems.SelectedNode Is Nothing Then Exit Sub
        Dim objLauncherNode As clsLauncherNode
        ' The tree node's Tag carries the launcher node ID as text, so the lookup is by ID, not by
        ' position or caption.
        objLauncherNode = mobjLauncher.GetNodeByID(CStr(tvLauncherItems.SelectedNode.Tag))
        ' If no node has that ID, mobjCurrentLauncherNode keeps its earlier value and the
        ' properties panel is not redrawn.
        If Not objLauncherNode Is Nothing Then
            mobjCurrentLauncherNode = objLauncherNode
            RefreshSelectedNode(objLauncherNode)
            lblSelectedTreeNode.Text = ("Selected Node ID: " & tvLauncherItems.SelectedNode.Tag) & " Name:" & objLauncherNode.Name
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the property panels and enables the controls that fit the node's type. It
    ''' also sets the tree icon, the New and Delete buttons and the move buttons.
    ''' mblnIsRefreshingNode is raised meanwhile so the control handlers below do not write these
    ''' values back.
    ''' </summary>
    Private Sub RefreshSelectedNode(ByVal aNode As clsLauncherNode)
        Try
            mblnIsRefreshingNode = True
            ' For path nodes this is overwritten below with the path location, because the name
            ' box doubles as the path box.
            txtLauncherItemName.Text = aNode.Name.Trim

            panelLauncherItemProperties.Visible = True
            Select Case aNode.Type
                Case clsLauncherNode.sLauncherNodeType.sltItemPreset
                    optLauncherItemTypeItem.Checked = True
                    lblLauncherItemTypeCaption.Text = "Name"
                    ' Preset items are identified by their function name, selected from the combo
                    ' box.
                    cboLauncherPresetItems.SelectedItem = aNode.FunctionName.Trim
                    txtLauncherItemXBEPath.Text = ""
                    panelItemProperties.Visible = True
                    panelPathProperties.Visible = False
                    optLauncherItemPreset.Checked = True
                    lblLauncherItemXBE.Enabled = False
                    txtLauncherItemXBEPath.Enabled = False
                    lblLauncherItemPreset.Enabled = True
                    cboLauncherPresetItems.Enabled = True
                    cmdLauncherNew.Enabled = False
                    cmdLauncherDelete.Enabled = True
                    tvLauncherItems.SelectedNode.ImageIndex = 7
                    tvLauncherItems.SelectedNode.SelectedImageIndex = 7
                Case clsLauncherNode.sLauncherNodeType.sltItemXBE
                    optLauncherItemTypeItem.Checked = True
                    lblLauncherItemTypeCaption.Text = "Name"
                    txtLauncherItemXBEPath.Text = aNode.Path.Location.Trim
                    ' Clears any preset choice so an XBE item shows no function name.
                    cboLauncherPresetItems.SelectedItem = ""
                    panelItemProperties.Visible = True
                    panelPathProperties.Visible = False
                    optLauncherItemXBE.Checked = True
                    lblLauncherItemXBE.Enabled = True
                    txtLauncherItemXBEPath.Enabled = True
                    lblLauncherItemPreset.Enabled = False
                    cboLauncherPresetItems.Enabled = False
                    cmdLauncherNew.Enabled = False
                    cmdLauncherDelete.Enabled = True
                    tvLauncherItems.SelectedNode.ImageIndex = 6
                    tvLauncherItems.SelectedNode.SelectedImageIndex = 6
                Case clsLauncherNode.sLauncherNodeType.sltPath
                    optLauncherItemPath.Checked = True
                    lblLauncherItemTypeCaption.Text = "Path"
                    panelItemProperties.Visible = False
                    ' The name box shows the path, which matches txtLauncherItemName_TextChanged
                    ' writing to Path.Location for path nodes.
                    txtLauncherItemName.Text = aNode.Path.Location.Trim
                    ' Only a scan level of exactly 2 selects the level 2 option. Any other stored
                    ' value, such as 0 or 1, shows level 1.
                    optLauncherItemsScanLevel2.Checked = (aNode.Path.ScanLevel = 2)
                    optLauncherItemsScanLevel1.Checked = (optLauncherItemsScanLevel2.Checked = False)
                    panelPathProperties.Visible = True
                    cmdLauncherNew.Enabled = False
                    cmdLauncherDelete.Enabled = True
                    tvLauncherItems.SelectedNode.ImageIndex = 5
                    tvLauncherItems.SelectedNode.SelectedImageIndex = 5
                ' List nodes are containers: they show neither item nor path properties and are
                ' the only non-root type that enables New.
                Case clsLauncherNode.sLauncherNodeType.sltList
                    optLauncherItemScanFolder.Checked = True
                    lblLauncherItemTypeCaption.Text = "Name"
                    panelItemProperties.Visible = False
                    panelPathProperties.Visible = False
                    cmdLauncherNew.Enabled = True
                    cmdLauncherDelete.Enabled = True
                    tvLauncherItems.SelectedNode.ImageIndex = 4
                    tvLauncherItems.SelectedNode.SelectedImageIndex = 4
                ' The root can take new children but cannot be deleted. Its tree icon is left
                ' unchanged.
                Case clsLauncherNode.sLauncherNodeType.sltROOT
                    panelLauncherItemProperties.Visible = False
                    cmdLauncherNew.Enabled = True
                    cmdLauncherDelete.Enabled = False
            End Select
            ' Move Up is disabled for the first sibling and Move Down for the last. For example, a
            ' node with no previous sibling at its level gets Move Up disabled.
            Dim blnAtFirstNode As Boolean, blnAtEndNode As Boolean
            blnAtFirstNode = (tvLauncherItems.SelectedNode.PrevNode Is Nothing)
            blnAtEndNode = (tvLauncherItems.SelectedNode.NextNode Is Nothing)
            cmdLaunchItemMoveUp.Enabled = Not blnAtFirstNode
            cmdLaunchItemMoveDown.Enabled = Not blnAtEndNode
            ' The flag is cleared on both the normal and the exception path. If it stayed True,
            ' every later edit of a launcher node would be ignored.
            mblnIsRefreshingNode = False
        Catch ex As Exception
            mblnIsRefreshingNode = False
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Only XBE items take their path from this box. For other types the typed text is not stored.
    ''' </summary>
    Private Sub txtLauncherItemXBEPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLauncherItemXBEPath.TextChanged
        If mobjCurrentLauncherNode Is Nothing Then Exit Sub
        If mblnIsRefreshingNode = True Then Exit Sub
        With mobjCurrentLauncherNode
            If .Type = clsLauncherNode.sLauncherNodeType.sltItemXBE Then
                .Path.Location = txtLauncherItemXBEPath.Text
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the name box to the selected node. For path nodes the text becomes the path location,
    ''' otherwise the display name.
    ''' </summary>
    Private Sub txtLauncherItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLauncherItemName.TextChanged
        If mobjCurrentLauncherNode Is Nothing Then Exit Sub
        If mblnIsRefreshingNode = True Then Exit Sub
        With mobjCurrentLauncherNode
            If .Type = clsLauncherNode.sLauncherNodeType.sltPath Then
                .Path.Location = txtLauncherItemName.Text
            Else
                .Name = txtLauncherItemName.Text
            End If
            ' Renames the tree node at once so the tree matches the edit without a full redraw.
            tvLauncherItems.SelectedNode.Text = txtLauncherItemName.Text
        End With
    End Sub

    ''' <summary>
    ''' Both scan level options fire CheckedChanged when one is picked, so each handler writes only
    ''' when its own option becomes checked.
    ''' </summary>
    Private Sub optLauncherItemsScanLevel2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLauncherItemsScanLevel2.CheckedChanged
        If mobjCurrentLauncherNode Is Nothing Then Exit Sub
        If mblnIsRefreshingNode = True Then Exit Sub
        With mobjCurrentLauncherNode
            If .Type = clsLauncherNode.sLauncherNodeType.sltPath Then
                If optLauncherItemsScanLevel2.Checked = True Then
                    ' Level 2 is stored as 2.
                    .Path.ScanLevel = 2
                End If
            End If
        End With
    End Sub

    Private Sub optLauncherItemsScanLevel1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLauncherItemsScanLevel1.CheckedChanged
        If mobjCurrentLauncherNode Is Nothing Then Exit Sub
        If mblnIsRefreshingNode = True Then Exit Sub
        With mobjCurrentLauncherNode
            If .Type = clsLauncherNode.sLauncherNodeType.sltPath Then
                If optLauncherItemsScanLevel1.Checked = True Then
                    ' The level 1 option stores 0, not 1. A stored 1 therefore becomes 0 once the
                    ' user picks this option.
                    .Path.ScanLevel = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The chosen combo box entry becomes the function name, and only preset items are changed.
    ''' </summary>
    Private Sub cboLauncherPresetItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLauncherPresetItems.SelectedIndexChanged
        If mobjCurrentLauncherNode Is Nothing Then Exit Sub
        If mblnIsRefreshingNode = True Then Exit Sub
        With mobjCurrentLauncherNode
            If .Type = clsLauncherNode.sLauncherNodeType.sltItemPreset Then
                .FunctionName = CStr(cboLauncherPresetItems.SelectedItem)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the Item type option is wired here. It fires when Item is checked and when it is
    ''' unchecked by picking another type, and in that case the ElseIf branches read the option that
    ''' is now checked. Checking Item always gives an XBE item, never a preset.
    ''' </summary>
    Private Sub optLauncherItemTypeItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLauncherItemTypeItem.CheckedChanged
        If mobjCurrentLauncherNode Is Nothing Then Exit Sub
        If mblnIsRefreshingNode = True Then Exit Sub
        With mobjCurrentLauncherNode
            If optLauncherItemTypeItem.Checked = True Then
                .Type = clsLauncherNode.sLauncherNodeType.sltItemXBE
            ElseIf optLauncherItemPath.Checked = True Then
                .Type = clsLauncherNode.sLauncherNodeType.sltPath
            ElseIf optLauncherItemScanFolder.Checked = True Then
                .Type = clsLauncherNode.sLauncherNodeType.sltList
            End If
            ' Redraws the panels for the new type. mblnIsRefreshingNode, set inside
            ' RefreshSelectedNode, keeps the control changes it makes from reaching this handler
            ' again.
            RefreshSelectedNode(mobjCurrentLauncherNode)
        End With
    End Sub

    ''' <summary>
    ''' Shows the launcher tree, serialized by GetNodeAsXML from the root node, as text in a
    ''' separate window that does not block this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmDebugXML As New frmXMLDebug
        With mobjLauncher.RootNode
            frmDebugXML.DisplayText(.GetNodeAsXML)
        End With
        frmDebugXML.Show()
    End Sub

    ''' <summary>
    ''' Delegates to cmdExit_Click so the menu and the button share one exit path.
    ''' </summary>
    Private Sub mniExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniExit.Click
        cmdExit_Click(sender, e)
    End Sub

End Class
