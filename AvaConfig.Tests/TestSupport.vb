Imports System.Reflection
Imports System.Xml
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the private handlers and fields of the program's forms, and reads menus as XML.
''' </summary>
Module TestSupport
    Private Const ANY_INSTANCE As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub Click(ByVal target As Object, ByVal handlerName As String)
        CallMethod(target, handlerName, target, EventArgs.Empty)
    End Sub

    Public Function CallMethod(ByVal target As Object, ByVal methodName As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(methodName, ANY_INSTANCE).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Runs the action, answering each message box it shows with OK; returns how many it showed.
    ''' </summary>
    Public Function MessageBoxesDuring(ByVal action As Action) As Integer
        Dim answered As New List(Of Form)
        Dim watcher As New Timer
        watcher.Interval = 100
        AddHandler watcher.Tick, Sub()
                                     For Each box As Form In Application.OpenForms
                                         If box.Modal AndAlso Not answered.Contains(box) Then
                                             answered.Add(box)
                                             box.DialogResult = DialogResult.OK
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Dispose()
        End Try
        Return answered.Count
    End Function

    Public Function FieldOf(ByVal target As Object, ByVal fieldName As String) As Object
        Return target.GetType().GetField(fieldName, ANY_INSTANCE).GetValue(target)
    End Function

    ''' <summary>
    ''' The menu as compact XML, whitespace between elements dropped.
    ''' </summary>
    Public Function Compact(ByVal xml As String) As String
        Dim doc As New XmlDocument
        doc.LoadXml(xml)
        Return doc.DocumentElement.OuterXml
    End Function

    ''' <summary>
    ''' default.xml as the program loads it at start, with its launcher tree built from the menu.
    ''' </summary>
    Public Function LoadDefaultMenu(ByVal doc As clsConfigDoc) As clsLauncher
        Assert.True(doc.LoadXML("default.xml"))
        Dim launcher As New clsLauncher
        launcher.LoadNodeTree(doc.MenuXMLRootNode)
        Return launcher
    End Function

    Public Function Child(ByVal parent As clsLauncherNode, ByVal index As Integer) As clsLauncherNode
        Return CType(parent.ChildNodes.Item(index), clsLauncherNode)
    End Function
End Module
