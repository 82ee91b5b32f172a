''' <summary>
''' Turns an XML menu description into a tree of clsLauncherNode objects, shows that tree in a
''' Windows Forms TreeView, and finds and moves nodes by ID. LoadNodeTree replaces the root and
''' calls CreateNodeFromXML recursively on each child of the given XML node. RefreshTreeView then
''' walks the same tree through the two AddNodeToTree overloads, storing each node's ID in its
''' TreeNode's Tag. GetNodeByID maps such an ID back to its node, and MoveNode uses it to relink a
''' node under a new parent. The root is Nothing until LoadNodeTree runs, and again after
''' ClearNodes.
''' </summary>
Public Class clsLauncher

	''' <summary>
	''' Single entry point into the tree; every lookup and refresh starts from here.
	''' </summary>
	Private mclsRootNode As clsLauncherNode
	''' <summary>
	''' Caption of the root node, which has no XML element of its own.
	''' </summary>
	Private Const strRootNodeName As String = "Weltera Menu"

	Public ReadOnly Property RootNode() As clsLauncherNode
		Get
			Return mclsRootNode
		End Get
	End Property

	Public Sub ClearNodes()
		' After this, GetNodeByID and RefreshTreeView hit a null root and show the exception
		' instead of working on a tree.
		mclsRootNode = Nothing
	End Sub

	Public Enum sLauncherNodeType
		sltItemXBE = 0
		sltItemPreset = 1
		sltList = 2
		sltPath = 3
		sltROOT = 4
	End Enum

	''' <summary>
	''' Pairs a location string with an integer scan level; ScanLevel is 0 unless assigned.
	''' </summary>
	Public Structure NodePath
		Dim Location As String
		Dim ScanLevel As Integer
	End Structure

#Region "NODE LOADING"


	Public Sub LoadNodeTree(ByVal aRootLauncherNode As Xml.XmlNode)
		Try
			'Clear out old data from root node
			mclsRootNode = New clsLauncherNode
			mclsRootNode.Name = strRootNodeName
			mclsRootNode.Type = clsLauncherNode.sLauncherNodeType.sltROOT

			Dim NewNode As clsLauncherNode
			' Children that CreateNodeFromXML rejects, such as comments or whitespace text, come
			' back as Nothing and are skipped.
			For Each OldNode As Xml.XmlNode In aRootLauncherNode.ChildNodes
				NewNode = CreateNodeFromXML(OldNode)
				If Not NewNode Is Nothing Then
					' ChildNodes is keyed by ID, and MoveNode later uses that key to remove the
					' node from its old parent.
					mclsRootNode.ChildNodes.Add(NewNode, NewNode.ID)
					NewNode.ParentNode = mclsRootNode
				End If
			Next
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Sub

	Private Function CreateNodeFromXML(ByVal aXMLNode As Xml.XmlNode) As clsLauncherNode
		Try
			Dim NewNode As New clsLauncherNode

			'New node to be filled out depending on what element is being processed now
			Select Case aXMLNode.Name
				' A path element's text becomes Location. The text node inside it is visited below
				' but yields Nothing, because its Name is #text.
				Case "path"
					NewNode.Name = "path"
					NewNode.Type = clsLauncherNode.sLauncherNodeType.sltPath

					NewNode.Path.Location = aXMLNode.InnerText
					If Not aXMLNode.Attributes.GetNamedItem("scanlevel") Is Nothing Then
						' CInt throws on a non-numeric scanlevel, and through the catch this drops
						' the node and its subtree.
						NewNode.Path.ScanLevel = CInt(aXMLNode.Attributes.ItemOf("scanlevel").Value)
					End If
				Case "item"
					' An item with a function attribute becomes a preset node. Without one it
					' becomes an XBE item, and its path attribute is required.
					If aXMLNode.Attributes.GetNamedItem("function") Is Nothing Then
						NewNode.Type = clsLauncherNode.sLauncherNodeType.sltItemXBE
						NewNode.Path.Location = aXMLNode.Attributes.ItemOf("path").Value

						' presetname wins over name when both exist. If neither exists, ItemOf
						' returns Nothing and .Value throws, so the item is dropped.
						If aXMLNode.Attributes.GetNamedItem("presetname") Is Nothing Then
							NewNode.Name = aXMLNode.Attributes.ItemOf("name").Value
						Else
							NewNode.Name = aXMLNode.Attributes.ItemOf("presetname").Value
						End If
					Else
						NewNode.Type = clsLauncherNode.sLauncherNodeType.sltItemPreset
						NewNode.FunctionName = aXMLNode.Attributes.ItemOf("function").Value

						If aXMLNode.Attributes.GetNamedItem("presetname") Is Nothing Then
							NewNode.Name = aXMLNode.Attributes.ItemOf("name").Value
						Else
							NewNode.Name = aXMLNode.Attributes.ItemOf("presetname").Value
						End If
					End If
				Case "list"
					'Set Name
					If aXMLNode.Attributes.GetNamedItem("presetname") Is Nothing Then
						NewNode.Name = aXMLNode.Attributes.ItemOf("name").Value
					Else
						NewNode.Name = aXMLNode.Attributes.ItemOf("presetname").Value
					End If
					NewNode.Type = clsLauncherNode.sLauncherNodeType.sltList
				' Unknown elements, comments and text nodes are dropped together with everything
				' inside them.
				Case Else
					Return Nothing
			End Select

			'Include the node's children
			If aXMLNode.HasChildNodes Then
				Dim NewChildNode As clsLauncherNode
				' Recursion applies the same rules at every depth, so nested lists keep their
				' structure.
				For Each OldNode As Xml.XmlNode In aXMLNode.ChildNodes
					NewChildNode = CreateNodeFromXML(OldNode)
					If Not NewChildNode Is Nothing Then
						NewNode.ChildNodes.Add(NewChildNode, NewChildNode.ID)
						NewChildNode.ParentNode = NewNode
					End If
				Next
			End If

			Return NewNode
		Catch ex As Exception
			' After the message the function ends without a Return, so the caller receives Nothing
			' and leaves this node out of the tree.
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Function

	Private Function GetNodeTreeAsXML() As Xml.XmlNode
	End Function

#End Region

#Region "NODE MANIPULATION"
	''' <summary>
	''' Rebuilds the view from scratch each time, so TreeNodes from an earlier refresh are no longer
	''' attached to it.
	''' </summary>
	Public Sub RefreshTreeView(ByVal aTreeList As TreeView)
		'For all the child nodes update the tree view!
		Try
			aTreeList.Nodes.Clear()
			AddNodeToTree(aTreeList, Me.RootNode)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Sub

	Private Sub AddNodeToTree(ByVal aTreeView As Windows.Forms.TreeView, ByVal aNodeToAdd As clsLauncherNode)
		Try
			' This overload handles only the root; every deeper level goes through the TreeNode
			' overload.
			If aNodeToAdd.Type = clsLauncherNode.sLauncherNodeType.sltROOT Then

				Dim objTNode As Windows.Forms.TreeNode = aTreeView.Nodes.Add(aNodeToAdd.Name)
				' Tag carries the ID, so a selected TreeNode can be resolved back to its node with
				' GetNodeByID.
				objTNode.Tag = aNodeToAdd.ID

				If aNodeToAdd.ChildNodes.Count > 0 Then
					For Each mnuNode As clsLauncherNode In aNodeToAdd.ChildNodes
						' objTNode is a TreeNode, so overload resolution picks the TreeNode
						' version for the children.
						AddNodeToTree(objTNode, mnuNode)
					Next
				End If
				objTNode.Expand()
			Else
				MsgBox("you are calling the wrong function, you can only call this with the root node.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Sub


	Private Sub AddNodeToTree(ByVal aParentNode As TreeNode, ByVal aNodeToAdd As clsLauncherNode)
		Try
			Dim objTNode As Windows.Forms.TreeNode

			' Every path node is named path, so its Location is shown instead; both kinds of text
			' are trimmed for display.
			If aNodeToAdd.Type = clsLauncherNode.sLauncherNodeType.sltPath Then
				objTNode = aParentNode.Nodes.Add(aNodeToAdd.Path.Location.Trim)
			Else
				objTNode = aParentNode.Nodes.Add(aNodeToAdd.Name.Trim)
			End If
			objTNode.Tag = aNodeToAdd.ID

			' Each index selects an image from the TreeView's ImageList by node type; any type
			' value not listed gets 8.
			Select Case aNodeToAdd.Type
				Case clsLauncherNode.sLauncherNodeType.sltItemPreset
					objTNode.SelectedImageIndex = 7
					objTNode.ImageIndex = 7
				Case clsLauncherNode.sLauncherNodeType.sltItemXBE
					objTNode.SelectedImageIndex = 6
					objTNode.ImageIndex = 6
				Case clsLauncherNode.sLauncherNodeType.sltList
					objTNode.SelectedImageIndex = 4
					objTNode.ImageIndex = 4
				Case clsLauncherNode.sLauncherNodeType.sltPath
					objTNode.SelectedImageIndex = 5
					objTNode.ImageIndex = 5
				Case clsLauncherNode.sLauncherNodeType.sltROOT
					objTNode.SelectedImageIndex = 0
					objTNode.ImageIndex = 0
				Case Else
					objTNode.SelectedImageIndex = 8
					objTNode.ImageIndex = 8
			End Select

			If aNodeToAdd.ChildNodes.Count > 0 Then
				For Each mnuNode As clsLauncherNode In aNodeToAdd.ChildNodes
					AddNodeToTree(objTNode, mnuNode)
				Next
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Sub


	''' <summary>
	''' On success the node is added to the new parent, its ParentNode is updated, and only then is
	''' it removed from the old parent's keyed collection.
	''' </summary>
	Public Function MoveNode(ByVal strNodetoMoveID As String, ByVal strNewParentNodeID As String) As Boolean

		Try
			Dim DestinParent As clsLauncherNode = GetNodeByID(strNewParentNodeID)
			Dim NodeToMove As clsLauncherNode = GetNodeByID(strNodetoMoveID)
			' If the ID to move is unknown, NodeToMove is Nothing and this line throws; the catch
			' shows the message and False is returned.
			Dim OldParent As clsLauncherNode = NodeToMove.ParentNode

			If Not DestinParent Is Nothing And Not NodeToMove Is Nothing Then
				DestinParent.ChildNodes.Add(NodeToMove, NodeToMove.ID)
				NodeToMove.ParentNode = DestinParent
				OldParent.ChildNodes.Remove(NodeToMove.ID)
				Return True
			Else
				' Thrown so that the catch below handles it, which gives every failure the same
				' path: one message, then False.
				Throw New Exception("Unable to locate parent node.")
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try

		Return False
	End Function

#End Region

#Region "NODE RETRIEVAL"

	Public Function GetNodeByID(ByVal strID As String) As clsLauncherNode
		Try
			' A null root, before LoadNodeTree or after ClearNodes, throws here, and the caught
			' exception leaves the result as Nothing.
			If mclsRootNode.ID = strID Then
				Return mclsRootNode
			End If
			Return FindNodeInSubtree(strID, mclsRootNode)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Function

	''' <summary>
	''' Depth-first pre-order search: each node is checked before its children, children are visited
	''' in collection order, and the first match is returned.
	''' </summary>
	Private Function FindNodeInSubtree(ByVal strID As String, ByVal aNode As clsLauncherNode) As clsLauncherNode
		Try
			If aNode.ID = strID Then
				Return aNode
			Else
				If aNode.ChildNodes.Count > 0 Then
					Dim CheckingNode As clsLauncherNode
					For Each Node As clsLauncherNode In aNode.ChildNodes
						CheckingNode = FindNodeInSubtree(strID, Node)
						If Not CheckingNode Is Nothing Then
							Return CheckingNode
						End If
					Next
				End If
			End If

		Catch ex As Exception
			' Leaving the Try without a Return yields Nothing, which is how a miss reaches
			' GetNodeByID and MoveNode.
			MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		End Try
	End Function

#End Region

End Class
