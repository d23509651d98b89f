Imports System.Xml

''' <summary>
''' Extends XmlDocument with a remembered file path: LoadXMLFile loads a file and records its path,
''' and SaveXMLFile writes back to it and can then reindent it with StandardizeFile. GetNodeValue
''' and SetNodeValue read or replace the text inside a named child element of a node picked by
''' XPath.
''' </summary>
Public Class XMLDocClass
    Inherits XmlDocument
    Public XMLFile As String = ""

    Public Sub StandardizeFile(ByVal TempFile As String)
        Dim FileLines As New List(Of String)
        General.LoadListFromFile(TempFile, FileLines, "")
        Dim i, idx As Integer
        Dim left, right As String

        For i = 0 To FileLines.Count - 1
            idx = FileLines(i).IndexOf("<")
            ' Only lines whose text before the first "<" is all whitespace are reindented; a line
            ' starting at column 0 is left alone.
            If idx > 0 AndAlso FileLines(i).Substring(0, idx).Trim() = "" Then
                right = "" : left = ""
                ' Keeps one character less than the indentation, then turns about every two spaces
                ' into one tab. Four spaces leave a length of 3, giving Space(2) and so two tabs.
                ' Eight spaces give four tabs, and a single space becomes nothing.
                left = FileLines(i).Substring(0, idx - 1)
                right = FileLines(i).Substring(idx)
                If left.Length > 1 Then left = Space((left.Length - 1) / 2 + 1)
                left = Replace(left, " ", vbTab)
                FileLines(i) = left & right
            End If

        Next
        General.SaveListToFile(TempFile, FileLines, "")
    End Sub

    Public Function GetNodeValue(ByVal TempNode As String, ByVal TempKey As String) As Object
        Dim ReturnValue As Object = Nothing
        Dim TempNodes As XmlNodeList = Nothing
        Dim TempNode1 As XmlNode = Nothing
        Dim tempstring As String = ""
        TempNodes = SelectNodes(TempNode)

        ' A value is returned only when the XPath matches exactly one node. Zero or several
        ' matches, a missing child element, or an empty element all give Nothing.
        If TempNodes.Count = 1 Then
            If IsNothing(TempNodes(0)(TempKey)) = False Then
                If TempNodes(0)(TempKey).ChildNodes.Count > 0 Then
                    tempstring = TempNodes(0)(TempKey).ChildNodes(0).Value
                    ReturnValue = tempstring
                End If
            End If
        End If

        Return ReturnValue
    End Function

    Public Function SetNodeValue(ByVal TempNode As String, ByVal TempKey As String, ByVal TempValue As Object) As Boolean
        Dim ReturnValue As Boolean = False
        Dim TempNodes As XmlNodeList = Nothing
        Dim TempNode1 As XmlNode = Nothing
        ' Unlike GetNodeValue, uses the first match even when several nodes match.
        TempNode1 = SelectSingleNode(TempNode)
        If IsNothing(TempNode1) = False AndAlso IsNothing(TempNode1(TempKey)) = False Then
            ' An empty element gets a text node first, so there is a child to receive the value. A
            ' missing child element is never created; the method returns False instead.
            If TempNode1(TempKey).ChildNodes.Count = 0 Then TempNode1(TempKey).AppendChild(CreateTextNode(""))
            TempNode1(TempKey).ChildNodes(0).Value = TempValue
            ReturnValue = True
        End If

        Return ReturnValue
    End Function


    Public Sub LoadXMLFile(ByVal TempFile As String)
        Me.Load(TempFile)
        XMLFile = TempFile
    End Sub

    Public Sub SaveXMLFile(Optional ByVal TempStandardize As Boolean = False)
        ' StandardizeFile must run after Save because it reads the file back from disk at the path
        ' in XMLFile.
        Me.Save(XMLFile)
        If TempStandardize Then StandardizeFile(XMLFile)
    End Sub
End Class
