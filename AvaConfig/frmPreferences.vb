' Edits the remote connection settings kept on frmMain.g_AppSettings, which this dialog shares
' with the main form. Load copies them into the controls, Save writes them back and persists them,
' and Cancel closes without touching them. Auto-detect only fills the controls, so nothing it
' finds is kept unless Save is pressed afterwards.
Imports avaxferman

Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Controls are copied into the shared settings only on Save, so closing here leaves
    ''' g_AppSettings unchanged.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' The fields are assigned one by one, so if a later assignment throws, the ones before
            ' it have already changed the shared object even though the dialog stays open.
            frmMain.g_AppSettings.RemoteIP = Me.txtRemoteIP.Text
            frmMain.g_AppSettings.RemotePort = Me.txtRemotePort.Text
            frmMain.g_AppSettings.RemoteUsername = Me.txtUsername.Text
            frmMain.g_AppSettings.RemotePassword = Me.txtPassword.Text
            frmMain.g_AppSettings.RemotePath = Me.txtRemotePath.Text
            frmMain.g_AppSettings.AutoLoadXMLFromXBOX = Me.chkAutoLoadXML.Checked
            ' Runs only if every assignment above succeeded. When saving fails, the dialog stays
            ' open after the error box, so the edits can be saved again.
            If frmMain.g_AppSettings.SaveSettings() = False Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' If any read throws, the remaining controls keep their designer values.
    ''' </summary>
    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.txtRemoteIP.Text = frmMain.g_AppSettings.RemoteIP
            Me.txtRemotePort.Text = frmMain.g_AppSettings.RemotePort
            Me.txtUsername.Text = frmMain.g_AppSettings.RemoteUsername
            Me.txtPassword.Text = frmMain.g_AppSettings.RemotePassword
            Me.txtRemotePath.Text = frmMain.g_AppSettings.RemotePath
            Me.chkAutoLoadXML.Checked = frmMain.g_AppSettings.AutoLoadXMLFromXBOX
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub cmdAutoDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAutoDetect.Click
        ' Nothing means no box was chosen; otherwise only the connection fields are replaced,
        ' while RemotePath and the auto-load checkbox stay as they were.
        Dim AutoDetectSettings As Weltera.AvaBoxSettings = Weltera.AvaCommonFunctions.AutoDetectAvaBoxes(Me)
        If Not AutoDetectSettings Is Nothing Then
            Me.txtRemoteIP.Text = AutoDetectSettings.IP
            Me.txtPassword.Text = AutoDetectSettings.Password
            Me.txtUsername.Text = AutoDetectSettings.Username
            Me.txtRemotePort.Text = AutoDetectSettings.Port.ToString
            Me.lblXBoxNick.Text = AutoDetectSettings.XboxNickname
            Me.lblXBoxNick.Visible = True
            Me.lblXboxNickCaption.Visible = True
        Else
            ' Hides the nickname labels so a nickname from an earlier detection isn't left
            ' showing.
            Me.lblXBoxNick.Visible = False
            Me.lblXboxNickCaption.Visible = False
            MsgBox("No XBOX running Weltera selected.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        End If
        AutoDetectSettings = Nothing
    End Sub

End Class
