Imports Weltera
Public Class frmTestBed

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set by Login. Until then it is Nothing, and it is Nothing again after Close.
    ''' </summary>
    Private mFTP As Weltera.FTPTest

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' A session already open is closed before the new login replaces it.
            If Not mFTP Is Nothing Then
                mFTP.FTP.Close()
            End If
            ' CInt throws if the port box does not hold a whole number; that and a refused
            ' login are shown in a message box.
            mFTP = New FTPTest(Me.ipText.Text, Me.txtUsername.Text, Me.txtPass.Text, _
             CInt(Me.txtPort.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only a session opened by Login has a connection to close.
        If Not mFTP Is Nothing Then
            mFTP.FTP.Close()
        End If
        mFTP = Nothing
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Before a login there is no session, and the error is shown like the other commands'.
            Me.TextBox2.Text = mFTP.FTP.GetDirList()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Server errors are shown in a message box, and the form stays open.
            mFTP.FTP.ChangeDir(Me.TextBox1.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' Each returned entry fills one line of the output box.
            Me.TextBox2.Lines = mFTP.FTP.GetFileList("*.*")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
