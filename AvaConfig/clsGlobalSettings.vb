' Keeps the program's connection settings in two stores. The first is one set of FTP fields in a
' registry key under HKEY_LOCAL_MACHINE, read and written by LoadSettings and SaveSettings. The
' second is a table of saved connections held in a DataSet and persisted as an XML file beside the
' executable. The public Remote fields are the state the two share: LoadSettings fills them,
' CreateNewConnections seeds its first row from them, and setting RowIndex copies a chosen row
' into them. LoadConnections or CreateNewConnections must run before ConnectionCount, RowIndex or
' ConnectionDataSet is used, since each of them reads the DataSet's first table.
Option Explicit On 

Imports Microsoft.Win32
Public Class clsGlobalSettings

    Public Const VERSION_INFO As String = "1.1"
    Public Const AVA_VERSION_INFO As String = "0.48.64"
    Public Const APP_NAME As String = "AvaConfig"
    Public Const PROPS As String = "Coded by Eldaren and Jalrolix"

    ''' <summary>
    ''' Subkey of HKEY_LOCAL_MACHINE that holds one value per name below; every value is written as
    ''' a string.
    ''' </summary>
    Private Const STR_DEFAULT_REGISTRY_KEY As String = "Software\AvaConfig\Settings"
    Private Const STR_REG_KEY_IP As String = "FTPIP"
    Private Const STR_REG_KEY_PORT As String = "FTPPort"
    Private Const STR_REG_KEY_USERNAME As String = "FTPUsername"
    Private Const STR_REG_KEY_PASSWORD As String = "FTPPassword"
    Private Const STR_REG_KEY_PATH As String = "RemotePath"
    Private Const STR_REG_KEY_INCLUDESHOUTCAST As String = "EnableShoutcast"
    Private Const STR_REG_KEY_AUTOLOADXML As String = "AutoLoadXMLFromXBOX"

    'private datasets
    Private mConnectionDataSet As DataSet
    ''' <summary>
    ''' The file name is appended to GetEXEPath, so the connections XML always sits in the
    ''' executable's folder.
    ''' </summary>
    Private Const STR_CONNECTION_FILENAME As String = "connections.xml"
    ''' <summary>
    ''' Last value given to RowIndex; it is kept even when it is out of range.
    ''' </summary>
    Private mCurrentConnectionIndex As Integer

    ''' <summary>
    ''' Current connection fields, filled by LoadSettings, by the RowIndex setter or by callers, and
    ''' read by SaveSettings and CreateNewConnections.
    ''' </summary>
    Public RemoteIP As String
    Public RemotePort As String
    Public RemoteUsername As String
    Public RemotePassword As String
    Public RemotePath As String
    Public RemoteDescription As String
    Public IncludeShoutcast As Boolean
    Public AutoLoadXMLFromXBOX As Boolean

    ReadOnly Property ConnectionCount() As Integer
        Get
            Return mConnectionDataSet.Tables(0).Rows.Count
        End Get
    End Property
    Public Property RowIndex() As Integer
        Get
            Return mCurrentConnectionIndex

        End Get
        Set(ByVal Value As Integer)
            mCurrentConnectionIndex = Value
            ' Out-of-range indices, such as 5 on a three-row table or -1, are stored but leave the
            ' Remote fields unchanged. IncludeShoutcast and AutoLoadXMLFromXBOX are never taken
            ' from a row.
            If Value >= 0 And Value < mConnectionDataSet.Tables(0).Rows.Count Then
                Me.RemoteDescription = mConnectionDataSet.Tables(0).Rows(Value)("description")
                Me.RemoteIP = mConnectionDataSet.Tables(0).Rows(Value)("xboxip")
                Me.RemotePort = mConnectionDataSet.Tables(0).Rows(Value)("port")
                Me.RemotePath = mConnectionDataSet.Tables(0).Rows(Value)("path")
                Me.RemoteUsername = mConnectionDataSet.Tables(0).Rows(Value)("username")
                Me.RemotePassword = mConnectionDataSet.Tables(0).Rows(Value)("password")
            End If
        End Set
    End Property

    Function SaveSettings() As Boolean
        Try
            Dim key As RegistryKey
            ' CreateSubKey opens the key and creates it on first save. Writing under
            ' HKEY_LOCAL_MACHINE may need administrator rights; if it fails, the catch below
            ' reports it.
            key = Registry.LocalMachine.CreateSubKey(STR_DEFAULT_REGISTRY_KEY)

            key.SetValue(STR_REG_KEY_IP, Me.RemoteIP)
            key.SetValue(STR_REG_KEY_PORT, Me.RemotePort)
            key.SetValue(STR_REG_KEY_USERNAME, Me.RemoteUsername)
            key.SetValue(STR_REG_KEY_PASSWORD, Me.RemotePassword)
            key.SetValue(STR_REG_KEY_PATH, Me.RemotePath)

            ' Booleans are stored as the strings "1" and "0", matching the comparison LoadSettings
            ' makes.
            If Me.IncludeShoutcast = True Then
                key.SetValue(STR_REG_KEY_INCLUDESHOUTCAST, "1")
            Else
                key.SetValue(STR_REG_KEY_INCLUDESHOUTCAST, "0")
            End If

            If Me.AutoLoadXMLFromXBOX = True Then
                key.SetValue(STR_REG_KEY_AUTOLOADXML, "1")
            Else
                key.SetValue(STR_REG_KEY_AUTOLOADXML, "0")
            End If

            key.Close()
            SaveSettings = True
        Catch ex As Exception
            ' Unlike LoadSettings, a failed save is shown to the user before False is returned.
            MsgBox("Unable to save settings." & vbNewLine & vbNewLine & ex.Message(), MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
            SaveSettings = False
        End Try
    End Function

    Function LoadSettings() As Boolean
        Try
            Dim key As RegistryKey
            ' CreateSubKey is used instead of OpenSubKey, so a missing key is created empty and
            ' every value below falls back to its default instead of failing.
            key = Registry.LocalMachine.CreateSubKey(STR_DEFAULT_REGISTRY_KEY)

            ' These defaults match the column defaults set in CreateNewConnections.
            Me.RemoteIP = key.GetValue(STR_REG_KEY_IP, "192.168.0.101")
            Me.RemotePort = key.GetValue(STR_REG_KEY_PORT, "21")
            Me.RemoteUsername = key.GetValue(STR_REG_KEY_USERNAME, "xbox")
            Me.RemotePassword = key.GetValue(STR_REG_KEY_PASSWORD, "xbox")
            Me.RemotePath = key.GetValue(STR_REG_KEY_PATH, "C:")
            ' Any stored value other than "1", for example "0" or "true", reads as False.
            Me.IncludeShoutcast = (key.GetValue(STR_REG_KEY_INCLUDESHOUTCAST, "0") = "1")
            Me.AutoLoadXMLFromXBOX = (key.GetValue(STR_REG_KEY_AUTOLOADXML, "0") = "1")
            key.Close()
            LoadSettings = True
        Catch ex As Exception
            ' Failure is silent. Fields assigned before the exception keep their new values and
            ' the rest keep their old ones.
            LoadSettings = False
        End Try
    End Function

    Public Function GetEXEPath() As String
        ' Keeps everything up to and including the last backslash. For C:\Apps\AvaConfig.exe,
        ' LastIndexOf gives 7 and Substring(0, 8) gives C:\Apps\, so callers can append a file
        ' name directly.
        GetEXEPath = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
    End Function

    Public Function LoadConnections() As Boolean
        'this function reads the connection(ftp login) data from file
        Try
            ' The DataSet is replaced before reading. If the file is missing or unreadable, the
            ' field holds a DataSet with no tables, and Tables(0) is unavailable until
            ' CreateNewConnections runs.
            mConnectionDataSet = New DataSet
            ' ReadXml infers the schema from the file, so Tables(0) is the first table the file
            ' contains, normally the Connection rows written by SaveConnections.
            mConnectionDataSet.ReadXml(GetEXEPath() & STR_CONNECTION_FILENAME)
            AddHandler mConnectionDataSet.Tables(0).RowChanging, AddressOf Connection_RowChanging
            LoadConnections = True
        Catch ex As Exception
            LoadConnections = False
        End Try
    End Function

    Public Function SaveConnections() As Boolean
        'this function writes the connection(ftp login) data to XML file
        Try
            ' The output root is the DataSetName Connections, with one Connection element per row,
            ' which is the shape LoadConnections reads back.
            mConnectionDataSet.WriteXml(GetEXEPath() & STR_CONNECTION_FILENAME)
            SaveConnections = True
        Catch ex As Exception
            SaveConnections = False
        End Try
    End Function

    ''' <summary>
    ''' Builds the connection table in memory only; nothing is written to disk until SaveConnections
    ''' is called.
    ''' </summary>
    Public Function CreateNewConnections() As Boolean
        Try
            mConnectionDataSet = New DataSet
            mConnectionDataSet.DataSetName = "Connections"
            mConnectionDataSet.Tables.Add("Connection")
            mConnectionDataSet.Tables(0).Columns.Add("description")
            mConnectionDataSet.Tables(0).Columns.Add("xboxip")
            mConnectionDataSet.Tables(0).Columns.Add("port")
            mConnectionDataSet.Tables(0).Columns.Add("path")
            mConnectionDataSet.Tables(0).Columns.Add("username")
            mConnectionDataSet.Tables(0).Columns.Add("password")
            ' Defaults fill any column left unset when a row comes from NewRow, so such a row gets
            ' description New Connection and port 21.
            mConnectionDataSet.Tables(0).Columns("description").DefaultValue = "New Connection"
            mConnectionDataSet.Tables(0).Columns("xboxip").DefaultValue = "192.168.0.101"
            mConnectionDataSet.Tables(0).Columns("port").DefaultValue = "21"
            mConnectionDataSet.Tables(0).Columns("path").DefaultValue = "C:"
            mConnectionDataSet.Tables(0).Columns("username").DefaultValue = "xbox"
            mConnectionDataSet.Tables(0).Columns("password").DefaultValue = "xbox"
            'link to a previous install settings...
            'settings to be used as defaults...
            If Len(RemoteIP) > 0 Then
                Dim dr As DataRow
                dr = mConnectionDataSet.Tables(0).NewRow
                dr("description") = "Default Connection"
                dr("xboxip") = Me.RemoteIP
                dr("port") = Me.RemotePort
                dr("path") = Me.RemotePath
                dr("username") = Me.RemoteUsername
                dr("password") = Me.RemotePassword
                mConnectionDataSet.Tables(0).Rows.Add(dr)
                ' AcceptChanges marks the seeded row Unchanged, so it does not appear as a pending
                ' edit.
                dr.AcceptChanges()
            End If
            'addhandler
            AddHandler mConnectionDataSet.Tables(0).RowChanging, AddressOf Connection_RowChanging
            CreateNewConnections = True
        Catch ex As Exception
            CreateNewConnections = False
        End Try
    End Function

    ''' <summary>
    ''' Returned as Object, so callers must cast it to DataSet or use late binding.
    ''' </summary>
    Public ReadOnly Property ConnectionDataSet() As Object
        Get
            Return mConnectionDataSet
        End Get
    End Property

    Private Sub Connection_RowChanging(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)

    End Sub
End Class
