''' <summary>
''' Loads a Shoutcast XML file into a TreeView and keeps a matching clsSCNode for every tree node.
''' LoadTree resets the lookup collection and the tree, adds a root node, and then hands each child
''' element of the first shoutcast element to AddNodeToTree. AddNodeToTree calls itself for nested
''' elements. Each clsSCNode is stored in mNodeCollection under its GUID ID, and the same ID goes
''' into the tree node's Tag, so GetNodeByID can map a selected tree node back to its data. LoadTree
''' must run first, because it is what creates the collection.
''' </summary>
Public Class clsSCNode

  Private mID As String

  Public ChildNodes As New Collection
  Public Name As String
  Public URL As String
  Public Bitrate As String
  Public Type As SCNodeType

  Public ReadOnly Property ID() As String
    Get
      Return mID
    End Get
  End Property

  Sub New()
    Me.mID = System.Guid.NewGuid.ToString
    Me.Name = ""
    Me.URL = ""
    Me.Bitrate = ""
  End Sub
End Class
Public Class clsShoutcastTree

  Private mNodeCollection As Collection

  ''' <summary>
  ''' The tree and the lookup collection are both replaced, so every node shown resolves by its
  ''' ID.
  ''' </summary>
  Public Sub LoadTree(ByVal tvTree As Windows.Forms.TreeView, ByVal strXMLFilePath As String)
    Try
      mNodeCollection = New Collection
      tvTree.Nodes.Clear()

      Dim oXML As System.Xml.XmlDataDocument = New System.Xml.XmlDataDocument
      Dim oXMLShoutcast As System.Xml.XmlNode
      Dim oNode As clsSCNode
      Dim oParentTreeNode As Windows.Forms.TreeNode
      oNode = New clsSCNode
      ' Setting the resolver to Nothing stops the load from fetching external DTDs or entities.
      oXML.XmlResolver = Nothing
      oXML.Load(strXMLFilePath)

      ' Getting nodes
      oXMLShoutcast = oXML.GetElementsByTagName("shoutcast").Item(0)

      ' Root node assignement
      oNode.Name = "Shoutcast"
      oNode.Type = SCNodeType.sntRoot
      oParentTreeNode = tvTree.Nodes.Add(oNode.Name)
      oParentTreeNode.SelectedImageIndex = 0
      oParentTreeNode.ImageIndex = 0
      ' The Tag holds the ID, which GetNodeByID turns back into the clsSCNode.
      oParentTreeNode.Tag = oNode.ID
      mNodeCollection.Add(oNode, oNode.ID)

      If oXMLShoutcast.HasChildNodes Then
        For Each oXMLNode As System.Xml.XmlNode In oXMLShoutcast.ChildNodes
          Me.AddNodeToTree(oParentTreeNode, oXMLNode)
        Next
      End If
      oParentTreeNode.Expand()

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Sub
  Private Function AddNodeToTree(ByVal aParentTreeNode As Windows.Forms.TreeNode, ByVal aXMLNode As System.Xml.XmlNode) As Windows.Forms.TreeNode
    Try
      Dim oNodeD As clsSCNode = New clsSCNode
      Dim oTNode As Windows.Forms.TreeNode

      ' Check if Stream or Category
      If aXMLNode.Name = "stream" Then
        ' A stream without a name, url or bitrate attribute throws here. The catch below shows the
        ' message and leaves out this element and its children, while the caller's loop still adds
        ' its siblings.
        oNodeD.Name = aXMLNode.Attributes.GetNamedItem("name").Value.Trim
        oNodeD.URL = aXMLNode.Attributes.GetNamedItem("url").Value.Trim
        oNodeD.Bitrate = aXMLNode.Attributes.GetNamedItem("bitrate").Value.Trim
        oNodeD.Type = SCNodeType.sntStream
      Else
        ' Any element other than stream becomes a folder labelled with its element name, including
        ' one nested inside a stream.
        oNodeD.Name = aXMLNode.Name
        oNodeD.Type = SCNodeType.sntGenereFolder
      End If

      ' Add Tree node to collection
      oTNode = aParentTreeNode.Nodes.Add(oNodeD.Name)
      Select Case oNodeD.Type
        Case SCNodeType.sntGenereFolder
          oTNode.SelectedImageIndex = 10
          oTNode.ImageIndex = 10
        Case SCNodeType.sntStream
          oTNode.SelectedImageIndex = 9
          oTNode.ImageIndex = 9
        Case Else
          oTNode.SelectedImageIndex = 0
          oTNode.ImageIndex = 0
      End Select
      oTNode.Tag = oNodeD.ID
      mNodeCollection.Add(oNodeD, oNodeD.ID)

      ' Handle child nodes
      If aXMLNode.HasChildNodes Then
        For Each oXMLNode As System.Xml.XmlNode In aXMLNode.ChildNodes
          Me.AddNodeToTree(oTNode, oXMLNode)
        Next
      End If

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Function

  Public Function GetNodeByID(ByVal strID As String) As clsSCNode
    Try

      ' An unknown ID, or a call made before LoadTree has created the collection, throws; the
      ' error is shown in a message box and Nothing is returned.
      Return mNodeCollection.Item(strID)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Function
End Class
