' Lets the user edit a list of saved connections held in the first table of a DataSet that comes
' from clsGlobalSettings. EditConnections must run first: it stores the settings, binds the list
' box and text boxes to that table, restores the last selected row and shows the form modally. Add
' and auto-detect append rows, delete removes the selected row, and save records the selection
' before writing the table out through SaveConnections.
Option Explicit On
Imports Weltera

Public Class frmConnectionManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mIPSuffix As Object = 1

    Private mDataSet As DataSet
    Private mGlobalSettings As clsGlobalSettings

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Dim lDT As DataTable
        Dim lDR As DataRow
        lDT = mDataSet.Tables(0)
        lDR = lDT.NewRow
        lDR.Item("Description") = "New Connection"
        lDR.Item("XBoxIP") = "192.168.0." & mIPSuffix
        lDR.Item("Port") = "21"
        lDR.Item("Path") = "C:"
        lDR.Item("Username") = "xbox"
        lDR.Item("Password") = "xbox"
        lDT.Rows.Add(lDR)
        mIPSuffix += 1

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        If lstConnList.SelectedIndex > -1 Then
            If MsgBox("Are you sure you wish to delete this connection?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Connection?") = MsgBoxResult.Yes Then
                Try
                    ' The list index is used directly as the row index, which holds because the
                    ' list box is bound to this same table.
                    mDataSet.Tables(0).Rows.Remove(mDataSet.Tables(0).Rows.Item(lstConnList.SelectedIndex))
                Catch err As Exception
                    MsgBox(err.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Stored so the next EditConnections call reselects this row; with nothing selected this
        ' is -1.
        mGlobalSettings.RowIndex = lstConnList.SelectedIndex
        ' Marks all row edits as accepted before the settings object writes the data out.
        mDataSet.AcceptChanges()
        If mGlobalSettings.SaveConnections = True Then
            Me.Close()
        Else
            MsgBox("Failed to save connections.xml file.", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub txtDescription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.LostFocus

        ' Commits the edited description, the column the list box displays.
        mDataSet.AcceptChanges()

    End Sub

    Public Sub EditConnections(ByVal owner As Form, ByVal g_Settings As clsGlobalSettings)

        mDataSet = CType(g_Settings.ConnectionDataSet, DataSet)
        mGlobalSettings = g_Settings
        lstConnList.DataSource = mDataSet.Tables(0)
        lstConnList.DisplayMember = "description"
        txtDescription.DataBindings.Add("Text", mDataSet.Tables(0), "description")
        txtIP.DataBindings.Add("Text", mDataSet.Tables(0), "xboxip")
        txtPort.DataBindings.Add("Text", mDataSet.Tables(0), "port")
        txtPath.DataBindings.Add("Text", mDataSet.Tables(0), "path")
        txtUserName.DataBindings.Add("Text", mDataSet.Tables(0), "username")
        txtPassword.DataBindings.Add("Text", mDataSet.Tables(0), "password")
        ' Restores the row saved by cmdSave_Click.
        lstConnList.SelectedIndex = g_Settings.RowIndex
        Me.ShowDialog(owner)

    End Sub

    Public Sub RefreshButtons()

        ' Delete is enabled only while the table has at least one row.
        cmdDelete.Enabled = mDataSet.Tables(0).Rows.Count > 0

    End Sub

    Private Sub cmdAutoDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAutoDetect.Click

        Dim lSettings As AvaBoxSettings = AvaCommonFunctions.AutoDetectAvaBoxes(Me)
        ' Nothing means no box was chosen, so no row is added.
        If Not lSettings Is Nothing Then
            Dim lDT As DataTable = mDataSet.Tables(0)
            Dim lDR As DataRow
            lDR = lDT.NewRow
            lDR.Item("description") = lSettings.XboxNickname & "-" & lSettings.IP
            lDR.Item("xboxip") = lSettings.IP
            lDR.Item("port") = lSettings.Port.ToString
            lDR.Item("path") = "C:"
            lDR.Item("username") = lSettings.Username
            lDR.Item("password") = lSettings.Password
            lDT.Rows.Add(lDR)
        Else
            MsgBox("No XBOX running Weltera selected.", MsgBoxStyle.Information)
        End If
        lSettings = Nothing

    End Sub
End Class
