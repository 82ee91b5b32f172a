Imports System.Xml
Imports Xunit

Public Class LauncherTests

    <Fact>
    Public Sub TreeBuiltFromTheMenuGivesBackTheSameMenu()
        Dim doc As New clsConfigDoc
        Dim launcher As clsLauncher = LoadDefaultMenu(doc)

        ' Building the tree and writing it back must give the same menu as the one that was
        ' loaded, once whitespace is ignored.
        Assert.Equal(Compact(doc.MenuXMLRootNode.OuterXml), Compact(launcher.RootNode.GetNodeAsXML))
    End Sub

    <Fact>
    Public Sub MovesAndDeletesChangeTheMenu()
        Dim launcher As clsLauncher = LoadDefaultMenu(New clsConfigDoc)
        Dim root As clsLauncherNode = launcher.RootNode
        Dim dashboard As clsLauncherNode = Child(root, 1)
        Dim games As clsLauncherNode = Child(root, 3)
        Dim apps As clsLauncherNode = Child(root, 4)
        ' Child indexes start at 1, so racer is the first entry in the Games list.
        Dim racer As clsLauncherNode = Child(games, 1)

        ' Starting from Dashboard, File Manager, Games, Apps, the moves give File Manager,
        ' Dashboard, Games, Apps and then File Manager, Dashboard, Apps, Games. Moving racer to
        ' the root adds it at the end, and the delete removes Dashboard, which leaves the order in
        ' the expected XML.
        root.MoveChildDown(dashboard.ID)
        root.MoveChildUp(apps.ID)
        Assert.True(launcher.MoveNode(racer.ID, root.ID))
        Assert.Same(root, racer.ParentNode)
        Assert.True(root.DeleteNode(dashboard.ID))

        ' GetNodeAsXML writes the font element itself, and that element is not counted among the
        ' root's four children.
        Assert.Equal(Compact("<menu><font name=""menu"" size=""20"" />" &
            "<item name=""File Manager"" function=""FileManager"" />" &
            "<path>F:\Apps</path>" &
            "<list name=""Games""><path scanlevel=""2"">E:\Games</path></list>" &
            "<item name=""Racer"" path=""E:\Games\Racer\default.xbe"" /></menu>"), Compact(root.GetNodeAsXML))
    End Sub

    <Fact>
    Public Sub DeleteNodeReachesIntoLists()
        Dim launcher As clsLauncher = LoadDefaultMenu(New clsConfigDoc)
        Dim games As clsLauncherNode = Child(launcher.RootNode, 3)

        ' DeleteNode called on the root finds a node inside the Games list and returns True.
        Assert.True(launcher.RootNode.DeleteNode(Child(games, 1).ID))
        Assert.Equal(1, games.ChildNodes.Count)
        ' An unknown ID returns False and removes nothing, so the root still holds four entries.
        Assert.False(launcher.RootNode.DeleteNode("no such node"))
        Assert.Equal(4, launcher.RootNode.ChildNodes.Count)
    End Sub

    <Fact>
    Public Sub ItemsArePresetsOnlyWithAFunctionAndOnlyScanLevelTwoIsWritten()
        Dim menu As New XmlDocument
        menu.LoadXml("<menu><item name=""Dash"" path=""C:\dash.xbe"" />" &
                     "<item name=""x"" presetname=""Chat"" function=""IRC"" />" &
                     "<path scanlevel=""1"">F:\A</path><path scanlevel=""2"">F:\B</path></menu>")
        Dim launcher As New clsLauncher

        launcher.LoadNodeTree(menu.DocumentElement)

        Dim root As clsLauncherNode = launcher.RootNode
        ' An item with a path is an XBE item, and one with a function is a preset.
        Assert.Equal(clsLauncherNode.sLauncherNodeType.sltItemXBE, Child(root, 1).Type)
        Assert.Equal(clsLauncherNode.sLauncherNodeType.sltItemPreset, Child(root, 2).Type)
        ' For the preset, presetname becomes the written name and the presetname attribute is not
        ' written. A scan level of 1 is left out, and only level 2 is kept.
        Assert.Equal(Compact("<menu><font name=""menu"" size=""20"" />" &
            "<item name=""Dash"" path=""C:\dash.xbe"" /><item name=""Chat"" function=""IRC"" />" &
            "<path>F:\A</path><path scanlevel=""2"">F:\B</path></menu>"), Compact(root.GetNodeAsXML))
    End Sub

    <Fact>
    Public Sub NamesAndPathsWithMarkupCharactersKeepTheMenuWellFormed()
        Dim launcher As clsLauncher = LoadDefaultMenu(New clsConfigDoc)
        Dim games As clsLauncherNode = Child(launcher.RootNode, 3)
        games.Name = "Games & ""Demos"""
        Child(games, 1).Path.Location = "E:\<Racer>\default.xbe"
        Child(launcher.RootNode, 4).Path.Location = "F:\Apps & Tools"

        Dim menu As New XmlDocument
        ' LoadXml throws on malformed markup, so this parse fails unless &, quotes and angle
        ' brackets in names and paths are escaped when written.
        menu.LoadXml(launcher.RootNode.GetNodeAsXML)

        Assert.Equal("Games & ""Demos""", menu.SelectSingleNode("/menu/list/@name").Value)
        Assert.Equal("E:\<Racer>\default.xbe", menu.SelectSingleNode("/menu/list/item/@path").Value)
        Assert.Equal("F:\Apps & Tools", menu.SelectSingleNode("/menu/path").InnerText)
    End Sub

    <Fact>
    Public Sub NewItemUnderAListCanBeDraggedToTheRoot()
        Dim form As New frmMain
        Dim launcher As clsLauncher = CType(FieldOf(form, "mobjLauncher"), clsLauncher)
        Dim doc As New clsConfigDoc
        Assert.True(doc.LoadXML("default.xml"))
        launcher.LoadNodeTree(doc.MenuXMLRootNode)
        launcher.RefreshTreeView(form.tvLauncherItems)
        ' TreeNode collections are indexed from 0, so Nodes(2) is the Games list, the same node as
        ' Child(root, 3).
        Dim games As TreeNode = form.tvLauncherItems.Nodes(0).Nodes(2)
        form.tvLauncherItems.SelectedNode = games
        ' Each tree node's Tag holds the launcher node ID, and selecting the node sets the form's
        ' current launcher node.
        Assert.Same(launcher.GetNodeByID(CStr(games.Tag)), FieldOf(form, "mobjCurrentLauncherNode"))

        ' The new item is added under the selected list, named "New Item", and selected in the
        ' tree.
        Click(form, "cmdLauncherNew_Click")

        Dim item As clsLauncherNode = launcher.GetNodeByID(CStr(form.tvLauncherItems.SelectedNode.Tag))
        Assert.Equal("New Item", item.Name)
        Assert.Same(launcher.GetNodeByID(CStr(games.Tag)), item.ParentNode)
        Assert.True(launcher.MoveNode(item.ID, launcher.RootNode.ID))
        ' Games grows from 2 to 3 children with the new item and drops back to 2 when the item
        ' moves to the root, which grows from 4 to 5.
        Assert.Equal(2, launcher.GetNodeByID(CStr(games.Tag)).ChildNodes.Count)
        Assert.Equal(5, launcher.RootNode.ChildNodes.Count)
        form.Dispose()
    End Sub
End Class
