Imports Xunit

Public Class SettingsTests

    <Fact>
    Public Sub ConnectionsSavedAndLoadedKeepTheirRows()
        Dim settings As New clsGlobalSettings
        settings.RemoteIP = "127.0.0.1"
        settings.RemotePort = "2121"
        settings.RemotePath = "C:"
        settings.RemoteUsername = "xbox"
        settings.RemotePassword = "xbox"

        ' As at start with no connections.xml: the registry settings seed a default row.
        Assert.True(settings.CreateNewConnections())
        Dim table As DataTable = CType(settings.ConnectionDataSet, DataSet).Tables(0)
        Dim row As DataRow = table.NewRow
        row.Item("Description") = "Lab box"
        row.Item("XBoxIP") = "127.0.0.2"
        ' The new row sets only Description and XBoxIP. On reload its port reads "21", its path
        ' "C:" and its user "xbox".
        table.Rows.Add(row)
        Assert.True(settings.SaveConnections())

        Dim loaded As New clsGlobalSettings
        ' A fresh instance that loads the connections proves the rows came from the saved file and
        ' not from memory.
        Assert.True(loaded.LoadConnections())
        Assert.Equal(2, loaded.ConnectionCount)
        loaded.RowIndex = 0
        Assert.Equal("Default Connection", loaded.RemoteDescription)
        Assert.Equal("2121", loaded.RemotePort)
        loaded.RowIndex = 1
        Assert.Equal("Lab box", loaded.RemoteDescription)
        Assert.Equal("127.0.0.2", loaded.RemoteIP)
        Assert.Equal("21", loaded.RemotePort)
        Assert.Equal("C:", loaded.RemotePath)
        Assert.Equal("xbox", loaded.RemoteUsername)
        ' After a row index of -1, the description still reads the previously selected row.
        loaded.RowIndex = -1
        Assert.Equal("Lab box", loaded.RemoteDescription)
    End Sub

    <Fact>
    Public Sub PreferencesShowAndSaveTheRegistrySettings()
        ' g_AppSettings is shared through frmMain, so these values carry over between tests.
        ' TestSupport turns off parallel test runs for this reason.
        frmMain.g_AppSettings.RemoteIP = "127.0.0.1"
        frmMain.g_AppSettings.RemotePort = "21"
        frmMain.g_AppSettings.RemoteUsername = "xbox"
        frmMain.g_AppSettings.RemotePassword = "xbox"
        frmMain.g_AppSettings.RemotePath = "C:"
        Dim prefs As New frmPreferences

        ' The load handler is called directly with the form as sender, which fills the boxes from
        ' g_AppSettings.
        Click(prefs, "frmPreferences_Load")
        Assert.Equal("127.0.0.1", prefs.txtRemoteIP.Text)
        prefs.txtRemotePort.Text = "2121"
        prefs.txtRemotePath.Text = "E:"
        prefs.chkAutoLoadXML.Checked = True
        Click(prefs, "cmdSave_Click")

        Dim loaded As New clsGlobalSettings
        ' A new settings object reads back what cmdSave_Click stored, including the edited port,
        ' path and auto-load flag.
        Assert.True(loaded.LoadSettings())
        Assert.Equal("127.0.0.1", loaded.RemoteIP)
        Assert.Equal("2121", loaded.RemotePort)
        Assert.Equal("E:", loaded.RemotePath)
        Assert.True(loaded.AutoLoadXMLFromXBOX)
    End Sub
End Class
