Option Strict On
Option Explicit On
Public Class frmAbout

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

  Public Sub SetAppName(ByVal astrValue As String)
    Me.lblAppName.Text = astrValue
  End Sub
  ''' <summary>
  ''' This reads lblAppName, so call SetAppName first or the version line shows the designer default
  ''' text.
  ''' </summary>
  Public Sub SetVersionInfo(ByVal astrValue As String, ByVal astrAvaVersionInfo As String)
    Me.lblVersionInfo.Text = Me.lblAppName.Text & " Version: " & astrValue
    Me.lblAvaVersionInfo.Text = "Weltera Version: " & astrAvaVersionInfo
  End Sub
  Public Sub SetPropsInfo(ByVal astrValue As String)
    Me.lblProps.Text = astrValue
  End Sub
  Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
    Me.Close()
  End Sub
End Class
