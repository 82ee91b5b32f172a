Imports System.IO
Imports Xunit

''' <summary>
''' Each test builds its own clsConfigDoc from default.xml or a temp copy, so the tests share no
''' config state.
''' </summary>
Public Class ConfigDocTests

    <Fact>
    Public Sub DefaultSettingsFillEveryPage()
        Dim doc As New clsConfigDoc

        Assert.True(doc.LoadXML("default.xml"))

        ' System Settings
        Assert.Equal("english", doc.GetElementValue("language"))
        Assert.Equal("pool.ntp.org", doc.GetChildElementValue("sntp", "server"))
        Assert.Equal("123", doc.GetChildElementValue("sntp", "port"))
        ' The enabled attribute is checked as a number, not as text, in the same way that
        ' RefreshForm uses Val(...) = 1 to tick the time server box.
        Assert.Equal(1.0, CDbl(doc.GetAttributeValue("sntp", "enabled")))
        ' Network Settings, FTP Server, IRC/Telnet/News, Quick Start, Preferences
        Assert.Equal("dhcp", doc.GetAttributeValue("network", "type"))
        Assert.Equal("4", doc.GetChildElementValue("ftpserver", "maxusers"))
        ' Newsfeed children are indexed from 0, so index 2 is the third feed, the last one
        ' RefreshForm shows.
        Assert.Equal("http://tech.example.com/rss", doc.GetIndexedChildAttributeValue("newsfeed", "url", 2))
        ' Path and filename are joined with no separator, as in RefreshForm, so the stored path
        ' must keep its trailing backslash for this to read as one file name.
        Assert.Equal("E:\Apps\Player\default.xbe", doc.GetChildElementValue("righttrigger", "path") + doc.GetChildElementValue("righttrigger", "filename"))
        Assert.Equal("10", doc.GetAttributeValue("screensaver", "delay"))
        ' Loading alone leaves the document unmodified, which keeps Save disabled and the exit
        ' button reading "Exit".
        Assert.False(doc.IsModified)
    End Sub

    <Fact>
    Public Sub EditsSavedAsComeBackWhenLoaded()
        Dim doc As New clsConfigDoc
        Dim launcher As clsLauncher = LoadDefaultMenu(doc)
        Dim file As String = Path.GetTempFileName()

        doc.SetElementValue("fanspeed", "35")
        doc.SetChildElementValue("irc", "nick", "player2")
        doc.SetAttributeValue("led", "idle", "red")
        doc.SetIndexedChildAttributeValue("newsfeed", "url", 1, "http://feeds.example.org/new")
        Assert.True(doc.IsModified)
        launcher.RootNode.DeleteNode(Child(launcher.RootNode, 1).ID)

        ' The launcher tree is passed in, so the menu that is written comes from the tree, with
        ' the deletion above, and not from the XML that was loaded.
        Assert.True(doc.SaveXML(file, launcher.RootNode))

        ' A successful save clears the modified flag, as loading does.
        Assert.False(doc.IsModified)
        Dim reloaded As New clsConfigDoc
        Assert.True(reloaded.LoadXML(file))
        Assert.Equal("35", reloaded.GetElementValue("fanspeed"))
        Assert.Equal("player2", reloaded.GetChildElementValue("irc", "nick"))
        Assert.Equal("red", reloaded.GetAttributeValue("led", "idle"))
        Assert.Equal("http://feeds.example.org/new", reloaded.GetIndexedChildAttributeValue("newsfeed", "url", 1))
        ' Compact drops whitespace between elements, so only content and order are compared.
        Assert.Equal(Compact(launcher.RootNode.GetNodeAsXML), Compact(reloaded.MenuXMLRootNode.OuterXml))
        Assert.DoesNotContain("Dashboard", reloaded.MenuXMLRootNode.OuterXml)
    End Sub

    <Fact>
    Public Sub CancelChangesGoesBackToTheLastLoadOrSave()
        Dim doc As New clsConfigDoc
        Dim launcher As clsLauncher = LoadDefaultMenu(doc)

        doc.SetElementValue("fanspeed", "99")
        doc.CancelChanges()

        ' "20" is the fan speed in default.xml, the state of the last load.
        Assert.Equal("20", doc.GetElementValue("fanspeed"))
        Assert.False(doc.IsModified)

        doc.SetElementValue("fanspeed", "35")
        ' Saving moves the point that CancelChanges returns to, so the later cancel keeps "35"
        ' rather than going back to the loaded "20".
        doc.SaveXML(Path.GetTempFileName(), launcher.RootNode)
        doc.SetElementValue("fanspeed", "99")
        doc.CancelChanges()

        Assert.Equal("35", doc.GetElementValue("fanspeed"))
    End Sub

    <Fact>
    Public Sub QuickStartPathsSplitAtTheLastBackslash()
        Dim doc As New clsConfigDoc

        Assert.Equal("E:\Apps\Player\", doc.GetFilePath("E:\Apps\Player\default.xbe").Trim)
        Assert.Equal("default.xbe", doc.GetFileName("E:\Apps\Player\default.xbe").Trim)
        ' A name with no backslash gives an empty string for both the path and the file name, not
        ' the whole string as the name.
        Assert.Equal("", doc.GetFilePath("default.xbe"))
        Assert.Equal("", doc.GetFileName("default.xbe"))
    End Sub
End Class
