Public Class frmStatus

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Reads and writes the label text. The form has no control box, so callers must close it.
    ''' </summary>
    Public Property StatusText() As String
        Get
            Return Me.lblStatus.Text
        End Get
        Set(ByVal Value As String)
            Me.lblStatus.Text = Value
        End Set
    End Property
End Class
