' Builds the launcher menu as a tree of nodes and turns it into XML markup. Each node gets a GUID
' string ID when it is created. Its children sit in a Collection keyed by that ID, which lets
' DeleteNode and the move methods find a child by key. GetNodeAsXML walks down from the root
' through the lists in collection order, so the order left by MoveChildUp and MoveChildDown is the
' order written out. DeleteNode searches the whole subtree, while the move methods act only on
' direct children.
Option Explicit On

Public Class clsLauncherXMLNode

End Class

Public Class clsLauncherNode
  Private mID As String
  Public Name As String

  Enum sLauncherNodeType
    sltItemXBE
    sltItemPreset
    sltList
    sltPath
    sltROOT
  End Enum
  Public Type As sLauncherNodeType
  Structure NodePath
    Dim Location As String
    Dim ScanLevel As Integer
  End Structure
  Public Path As NodePath
  Public FunctionName As String
  Public ChildNodes As New Collection
  Public ParentNode As clsLauncherNode
  Public ReadOnly Property ID()
    Get
      Return mID
    End Get
  End Property

  Public Sub New()
    ' Empty strings rather than Nothing let GetNodeAsXML call Trim on Name, FunctionName and
    ' Path.Location without failing; Path.ScanLevel starts at 0.
    Me.mID = System.Guid.NewGuid.ToString
    Me.FunctionName = ""
    Me.Path.Location = ""
    Me.Name = ""
  End Sub
  Public Sub Dispose()
    ' Only this node's reference to its children is dropped; the child nodes themselves are not
    ' touched.
    Me.ChildNodes = Nothing
  End Sub
  Public Function GetNodeAsXML() As String
    Try
      Dim strXML As String
      Select Case Me.Type
        Case sLauncherNodeType.sltItemPreset
          ' Values are trimmed and escaped, so characters such as & or a double quote become
          ' entities and cannot break the attribute.
          strXML = "<item name=""" & System.Security.SecurityElement.Escape(Me.Name.Trim) & """ function=""" & System.Security.SecurityElement.Escape(Me.FunctionName.Trim) & """ />" & vbNewLine
        Case sLauncherNodeType.sltItemXBE
          strXML = "<item name=""" & System.Security.SecurityElement.Escape(Me.Name.Trim) & """ path=""" & System.Security.SecurityElement.Escape(Me.Path.Location.Trim) & """ />" & vbNewLine
        Case sLauncherNodeType.sltPath
          strXML = "<path"
            ' Only scan level 2 is written. For example, Location " E:\Apps " with ScanLevel 2
            ' gives <path scanlevel="2">E:\Apps</path>, and any other level gives the element
            ' without the attribute.
            If Path.ScanLevel = 2 Then
              strXML &= " scanlevel=""2"""
            End If
          strXML  &=  ">" & System.Security.SecurityElement.Escape(Me.Path.Location.Trim) & "</path>" & vbNewLine
        Case sLauncherNodeType.sltList
          ' The list name is escaped but, unlike the item names, not trimmed.
          strXML = "<list name=""" & System.Security.SecurityElement.Escape(Me.Name) & """>" & vbNewLine
          If Me.ChildNodes.Count > 0 Then
            ' Children are written depth first in collection order, so nested lists appear inside
            ' this list element.
            For Each node As clsLauncherNode In Me.ChildNodes
              strXML &= node.GetNodeAsXML()
            Next

          End If
          strXML &= "</list>" & vbNewLine

        Case sLauncherNodeType.sltROOT
          strXML = "<menu><font name=""menu"" size=""20"" />" & vbNewLine
          If Me.ChildNodes.Count > 0 Then
            For Each node As clsLauncherNode In Me.ChildNodes
              strXML &= node.GetNodeAsXML()
            Next

          End If
          strXML &= "</menu>" & vbNewLine

      End Select

      Return strXML
    Catch ex As Exception
      ' On any error the message is shown and the function ends without a Return, so the caller
      ' gets Nothing.
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Function
  Public Function DeleteNode(ByVal strID As String) As Boolean
    Try


    ' Delete child node from collection
      Dim blnResult As Boolean
      blnResult = False
      Try
        ' Removal by key succeeds only for a direct child; a missing key throws, and the search
        ' then goes into every child's subtree instead.
        ChildNodes.Remove(strID)
        blnResult = True
      Catch ex As Exception
        For i = 1 To Me.ChildNodes.Count
          Dim lChildNode As clsLauncherNode = CType(ChildNodes.Item(i), clsLauncherNode)
          ' The loop goes on after a hit, so the result is True if any subtree removed the ID.
          If lChildNode.DeleteNode(strID) Then
            blnResult = True
          End If
        Next
      End Try
      Return blnResult
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try


  End Function
  Public Function MoveChildUp(ByVal strID As String) As Boolean
    Try
    For i = 1 To Me.ChildNodes.Count
      Dim lChildNode As clsLauncherNode = CType(ChildNodes.Item(i), clsLauncherNode)
      If lChildNode.ID = strID Then
        ' reinsert the node before the preceding one (shift it up)
        ' Delete child node from collection
        If i > 1 Then
          ChildNodes.Remove(strID)

          ' The third argument is Before, so after the removal the node goes in front of the one
          ' that preceded it. Children A, B, C with C at i = 3 become A, B, and C is then inserted
          ' before position 2, giving A, C, B. The first child (i = 1) stays where it is.
          ChildNodes.Add(lChildNode, lChildNode.ID, i - 1)
        End If
        Exit For
      End If
    Next

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Function
  Public Function MoveChildDown(ByVal strID As String) As Boolean
    Try
      For i = 1 To Me.ChildNodes.Count
        Dim lChildNode As clsLauncherNode = CType(ChildNodes.Item(i), clsLauncherNode)
        If lChildNode.ID = strID Then
          ' reinsert the node after the following one (shift it down)
          ' Delete child node from collection
          ChildNodes.Remove(strID)
          ' The count here is already one less because of the removal. With children A, B, C,
          ' moving A (i = 1) leaves B, C and inserts A before position 2, giving B, A, C. Moving
          ' the last child appends it again, so it stays last.
          If i + 1 > ChildNodes.Count Then
            ChildNodes.Add(lChildNode, lChildNode.ID)
          Else
            ChildNodes.Add(lChildNode, lChildNode.ID, i + 1)
          End If
          Exit For
        End If

      Next
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Function
End Class
