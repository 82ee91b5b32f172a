Imports Xunit

Public Class ShoutcastTests

    <Fact>
    Public Sub StationIsFoundByItsNodeIDAfterAReload()
        Dim tree As New TreeView
        Dim shoutcast As New clsShoutcastTree

        ' Start, Open and Save each load the presets into the same tree.
        shoutcast.LoadTree(tree, "scpresets.xml")
        ' Loading the same presets twice must leave one root node, so a reload replaces the tree's
        ' contents instead of adding to them.
        shoutcast.LoadTree(tree, "scpresets.xml")

        Assert.Equal(1, tree.Nodes.Count)
        Dim jazz As TreeNode = tree.Nodes(0).Nodes(1)
        ' The station's Tag ID still resolves after the reload.
        Dim station As clsSCNode = shoutcast.GetNodeByID(CStr(jazz.Nodes(0).Tag))
        Assert.Equal("Smooth Jazz Lounge", station.Name)
        Assert.Equal("http://jazz.example.com:8000/", station.URL)
        Assert.Equal("128", station.Bitrate)
    End Sub
End Class
