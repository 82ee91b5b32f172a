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
        target.GetType().GetMethod(handlerName, ANY_INSTANCE).Invoke(target, New Object() {target, EventArgs.Empty})
    End Sub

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
