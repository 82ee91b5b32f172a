Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment; the open and save file dialogs use COM and
    ''' can fail on a multithreaded one.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Blocks until this form closes, then Main returns and the process ends.
        Application.Run(New frmMain())
    End Sub

    ''' <summary>
    ''' Shared, so every form in the process reads and changes this one settings instance.
    ''' </summary>
    Public Shared g_AppSettings As New clsGlobalSettings

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        ' These are created before InitializeComponent so they are not Nothing if a handler fires
        ' while the designer code sets control properties.
        mobjConfigClass = New clsConfigDoc()
        mobjLauncher = New clsLauncher()
        mobjSC = New clsShoutcastTree()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Other managed objects are released only on an explicit Dispose; on the finalizer path
        ' they may already be finalized.
        If disposing Then
            ' components stays Nothing when the designer added no non-visual components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Must run whether or not disposing is true, so the base form always releases its window
        ' handle.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
