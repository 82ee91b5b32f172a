' Holds an XML configuration file in memory so callers can read and edit element text and
' attributes by tag name, then save or discard their edits. LoadXML must run first: it fills the
' working document and takes a cloned snapshot, which CancelChanges copies back and SaveXML
' refreshes after writing. Every getter and setter works on the working document through
' GetElementsByTagName, and each successful setter raises the modified flag, which load, save and
' cancel clear again. SaveXML splices the XML produced by a clsLauncherNode tree over the menu
' section of the working document before writing it out. Failures show a message box and come back
' as False, an empty string or the text "False" instead of as exceptions.
Option Strict On
Imports System.Xml
Public Enum SCNodeType
    sntGenereFolder
    sntStream
    sntRoot
End Enum

    Public Class clsConfigDoc
        ''' <summary>
        ''' Working document that all getters and setters read and change; load, save and cancel
        ''' replace it with a new instance.
        ''' </summary>
        Private mobjXMLConfigDoc As XmlDataDocument
        ''' <summary>
        ''' Snapshot of the document as last loaded or saved, kept so CancelChanges can restore it.
        ''' </summary>
        Private mobjXMLOriginalDoc As XmlDataDocument
        Private mblnIsDocLoaded As Boolean = False 'flag tracking when associated xml file is loaded
        Private mblnIsModified As Boolean 'flag tracking when xml doc is modified in memory

        ''' <summary>
        ''' Only drops the working document; the snapshot and both flags keep their values, so
        ''' IsDocLoaded still reports True afterward.
        ''' </summary>
        Public Sub Dispose()
            mobjXMLConfigDoc = Nothing
        End Sub

        Public ReadOnly Property IsModified() As Boolean
            Get
                Return mblnIsModified
            End Get
        End Property

        Public ReadOnly Property IsDocLoaded() As Boolean
            Get
                Return mblnIsDocLoaded
            End Get
        End Property

        Public ReadOnly Property MenuXMLRootNode() As XmlNode
            Get
                Try
                    ' Takes the first element named menu anywhere in the document, or Nothing if
                    ' there is none; when no document is loaded the call throws, a message box
                    ' shows, and the property falls through to return Nothing.
                    Return mobjXMLConfigDoc.GetElementsByTagName("menu").Item(0)
                Catch excp As Exception
                    MsgBox(excp.Message, MsgBoxStyle.Critical)
                End Try
            End Get
        End Property


        Public Function LoadXML(ByVal strFileName As String) As Boolean
            Try
                mobjXMLConfigDoc = New XmlDataDocument
                ' With no resolver, external DTDs or entities referenced by the file are not
                ' fetched during Load.
                mobjXMLConfigDoc.XmlResolver = Nothing
                mobjXMLConfigDoc.Load(strFileName)
                ' Clone copies the whole tree, so later edits to the working document leave this
                ' snapshot untouched.
                mobjXMLOriginalDoc = CType(mobjXMLConfigDoc.Clone, XmlDataDocument)
                mblnIsDocLoaded = True
                mblnIsModified = False
                Return True
            Catch excp As Exception
                ' The working document is already the new empty one created above, while the
                ' snapshot and modified flag keep their earlier values.
                mblnIsDocLoaded = False
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        Public Function SaveXML(ByVal strFileName As String, ByVal aRootLauncherNode As clsLauncherNode) As Boolean
            Dim objNewXMLDoc As XmlDataDocument
            Dim objCleanXMLDoc As XmlDataDocument
            Dim strConfigFile As String
            Dim intStartLoc As Integer
            Dim intEndLoc As Integer
            Try
                'Get XML doc for new menu tree
                objNewXMLDoc = New XmlDataDocument
                ' GetNodeAsXML must give well-formed XML with a single root; otherwise LoadXml
                ' throws and the method returns False before anything is written.
                objNewXMLDoc.LoadXml(aRootLauncherNode.GetNodeAsXML)

                strConfigFile = mobjXMLConfigDoc.InnerXml

                'Setup pointers for replacement

                intStartLoc = strConfigFile.IndexOf("<menu>")
                ' The span runs from the first literal "<menu>" to the end of the last "</menu>";
                ' for "<cfg><menu>ab</menu></cfg>", start is 5, the last "</menu>" sits at 13, so
                ' end is 20 and the span is the 15 characters "<menu>ab</menu>". A menu tag
                ' carrying attributes is not matched, IndexOf gives -1, Substring throws and
                ' nothing is saved.
                intEndLoc = strConfigFile.LastIndexOf("</menu>") + "</menu>".Length

                'Replace old menu with new menu
                strConfigFile = strConfigFile.Replace(strConfigFile.Substring(intStartLoc, intEndLoc - intStartLoc), objNewXMLDoc.OuterXml)

                'Clean up XML doc
                objCleanXMLDoc = New XmlDataDocument
                objCleanXMLDoc.XmlResolver = Nothing
                ' Reparsing the spliced text checks it is still well-formed; Trim removes
                ' surrounding whitespace so nothing comes before the XML declaration.
                objCleanXMLDoc.LoadXml(strConfigFile.Trim)


                'Set newly edited doc as the config doc

                mobjXMLConfigDoc = CType(objCleanXMLDoc.Clone, XmlDataDocument)

                'Save configdoc to file
                mobjXMLConfigDoc.Save(strFileName)

                ' The snapshot is refreshed only after Save succeeds; if Save throws, the working
                ' document already holds the new menu but the snapshot and modified flag are left
                ' as they were.
                mobjXMLOriginalDoc = CType(mobjXMLConfigDoc.Clone, XmlDataDocument)

                mblnIsModified = False
                Return True
            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        Public Function CancelChanges() As Boolean
            Try
                ' If no document was ever loaded the snapshot is Nothing, Clone throws, and the
                ' method returns False.
                mobjXMLConfigDoc = CType(mobjXMLOriginalDoc.Clone, XmlDataDocument)
                mblnIsModified = False
                Return True
            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        Public Function SetElementValue(ByVal strElementName As String, _
                            ByVal strElementValue As String) As Boolean
            Try
                Dim objNodeList As XmlNodeList
                objNodeList = mobjXMLConfigDoc.GetElementsByTagName(strElementName)
                ' Only the first matching element in document order changes, and setting InnerText
                ' replaces all of its child content; with no match Item(0) is Nothing, the
                ' assignment throws, and False is returned.
                objNodeList.Item(0).InnerText = strElementValue
                mblnIsModified = True
                Return True
            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        'Sets value of child node by name for all instances found where given parent node name is found
        Public Function SetChildElementValue(ByVal strParentElementName As String, _
                                                   ByVal strChildElementName As String, _
                                                   ByVal strElementValue As String) As Boolean

            Dim objParentNodeList As XmlNodeList
            Dim objParentNode, objChildNode As XmlNode


            Try

                ' Stops at the first direct child with a matching name under the first parent that
                ' has one, so at most one value changes per call; the new value is trimmed, and
                ' False means no parent had such a child.
                objParentNodeList = mobjXMLConfigDoc.GetElementsByTagName(strParentElementName)

                For Each objParentNode In objParentNodeList 'Iterate thru each parent node occurance
                    If objParentNode.HasChildNodes Then
                        For Each objChildNode In objParentNode.ChildNodes
                            If objChildNode.Name = strChildElementName Then
                                objChildNode.InnerText = strElementValue.Trim
                                mblnIsModified = True
                                Return True
                            End If
                        Next
                    End If
                Next

                Return False

            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        Public Function GetElementValue(ByVal strElementName As String) As String
            Try
                Dim objNodeList As XmlNodeList
                objNodeList = mobjXMLConfigDoc.GetElementsByTagName(strElementName)
                ' Assigning to the function name sets the trimmed result; a missing element
                ' raises, shows a fixed message, and yields an empty string.
                GetElementValue = objNodeList.Item(0).InnerText.Trim
            Catch excp As Exception
                MsgBox("Unable to find element.", MsgBoxStyle.Critical)
                Return ""
            End Try
        End Function

        'Retrieves specified child value from parent. Searchs thru child element contents until first element found
        Public Function GetChildElementValue(ByVal strParentElementName As String, _
                                                   ByVal strChildElementName As String) As String

            Dim objParentNodeList As XmlNodeList
            Dim objParentNode, objChildNode As XmlNode

            Try
                ' Only direct children are compared, by their full Name including any prefix; no
                ' match gives "", an exception gives the text "False".
                objParentNodeList = mobjXMLConfigDoc.GetElementsByTagName(strParentElementName)

                For Each objParentNode In objParentNodeList 'Iterate thru each parent node occurance
                    If objParentNode.HasChildNodes Then
                        For Each objChildNode In objParentNode.ChildNodes
                            If objChildNode.Name = strChildElementName Then
                                Return objChildNode.InnerText.Trim
                            End If
                        Next
                    End If
                Next

                Return ""

            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return CStr(False)
            End Try
        End Function

        'Retrieves specified child attribute value from the specified index number
        Public Function GetIndexedChildAttributeValue(ByVal strParentElementName As String, _
                                                   ByVal strAttributeName As String, _
                                                   ByVal intIndex As Integer) As String

            Dim objParentNodeList As XmlNodeList
            Dim objParentNode As XmlNode

            Try
                objParentNodeList = mobjXMLConfigDoc.GetElementsByTagName(strParentElementName)

                ' The index counts every child node, text and comment nodes included, not only
                ' elements; for children a, a comment and b, index 2 picks b. The first parent
                ' with enough children decides the result, and a missing attribute makes Value
                ' throw, so "False" comes back.
                For Each objParentNode In objParentNodeList 'Iterate thru each parent node occurance
                    If objParentNode.HasChildNodes Then
                        If intIndex < objParentNode.ChildNodes.Count Then 'Make sure child index exists
                            Return objParentNode.ChildNodes.Item(intIndex).Attributes.GetNamedItem(strAttributeName).Value.Trim
                        End If
                    End If
                Next

                Return ""

            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return CStr(False)
            End Try
        End Function

        'Sets specified child attribute value from the specified index number
        Public Function SetIndexedChildAttributeValue(ByVal strParentElementName As String, _
                                                   ByVal strAttributeName As String, _
                                                   ByVal intIndex As Integer, _
                                                   ByVal strNewValue As String) As String

            Dim objParentNodeList As XmlNodeList
            Dim objParentNode As XmlNode

            Try
                objParentNodeList = mobjXMLConfigDoc.GetElementsByTagName(strParentElementName)

                ' Unlike the getter, every parent with enough children is updated; if one of them
                ' throws, parents already handled stay changed and "False" is returned, while
                ' success returns "".
                For Each objParentNode In objParentNodeList 'Iterate thru each parent node occurance
                    If objParentNode.HasChildNodes Then
                        If intIndex < objParentNode.ChildNodes.Count Then 'Make sure child index exists
                            objParentNode.ChildNodes.Item(intIndex).Attributes.GetNamedItem(strAttributeName).Value = strNewValue.Trim
                            mblnIsModified = True
                        End If
                    End If
                Next

                Return ""

            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return CStr(False)
            End Try
        End Function

        Public Function SetAttributeValue(ByVal strElementName As String, _
                            ByVal strAttributeName As String, _
                            ByVal strNewAttributeValue As String) As Boolean
            Try
                Dim objNodeList As XmlNodeList
                objNodeList = mobjXMLConfigDoc.GetElementsByTagName(strElementName)
                ' ItemOf gives Nothing for an absent attribute, so the call throws and returns
                ' False; no new attribute is created.
                objNodeList.Item(0).Attributes.ItemOf(strAttributeName).InnerText = strNewAttributeValue
                mblnIsModified = True
                Return True
            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        Public Function GetAttributeValue(ByVal strElementName As String, ByVal strAttributeName As String) As String
            Try
                Dim objNodeList As XmlNodeList
                objNodeList = mobjXMLConfigDoc.GetElementsByTagName(strElementName)
                ' Same first-element lookup as the setter, with the value trimmed; any failure
                ' returns the text "False".
                GetAttributeValue = objNodeList.Item(0).Attributes.ItemOf(strAttributeName).InnerText.Trim
            Catch excp As Exception
                MsgBox(excp.Message, MsgBoxStyle.Critical)
                Return CStr(False)
            End Try
        End Function

        Public Function GetFilePath(ByVal strFullFileName As String) As String
            Try
                Dim intLoc As Integer
                ' Splits only at the last backslash; for "C:\cfg\menu.xml" the index is 6, so the
                ' result is " C:\cfg\" with a leading space and the trailing backslash kept.
                intLoc = strFullFileName.LastIndexOf("\")
                If intLoc = -1 Then
                    Return ""
                Else
                    Return " " & strFullFileName.Substring(0, intLoc + 1)
                End If
            Catch excp As Exception
                Return ""
            End Try
        End Function

        Public Function GetFileName(ByVal strFullFileName As String) As String
            Try
                Dim intLoc As Integer
                ' For "C:\cfg\menu.xml" this returns " menu.xml" with a leading space; a name
                ' containing no backslash returns "" rather than the name itself.
                intLoc = strFullFileName.LastIndexOf("\")
                If intLoc = -1 Then
                    Return ""
                Else
                    Return " " & strFullFileName.Substring(intLoc + 1, strFullFileName.Length - (intLoc + 1))
                End If
            Catch excp As Exception
                Return ""
            End Try
        End Function
    End Class
