Public Class frmXMLDebug

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Replaces any earlier contents with the given text.
    ''' </summary>
    Public Sub DisplayText(ByVal astrText As String)
        Me.TextBox1.Clear()
        Me.TextBox1.Text = astrText
    End Sub

    ''' <summary>
    ''' Closes without keeping any edits.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
