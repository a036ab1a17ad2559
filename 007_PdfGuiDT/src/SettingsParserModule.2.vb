Imports System.Windows.Forms
Imports System.IO
Partial Module SettingsParserModule

    Private Sub BeginXMLTreeGroup(ByRef tagname As String, ByRef NodeList As TreeNodeCollection, ByRef curnod As TreeNode)
        ' ByRef moves the caller's cursor into the new group, so later values nest under it.
        curnod = curnod.Nodes.Add(tagname)
    End Sub

    Private Sub AddXMLTreeValue(ByRef tagname As String, ByRef valtext As String, ByRef NodeList As TreeNodeCollection, ByRef curnod As TreeNode)
        Dim tagnod As TreeNode
        tagnod = curnod.Nodes.Add(tagname)
        ' The writer checks this tag to print the node as one inline element, reading its single
        ' child node as the value text.
        tagnod.Tag = "VALUE" ' save a couple of bytes with a string
        tagnod = tagnod.Nodes.Add(valtext)
    End Sub

    Private Function EndXMLTreeGroup(ByRef tagname As String, ByRef NodeList As TreeNodeCollection, ByRef curnod As TreeNode) As Boolean
        ' A group closes only when its name matches the current node; otherwise the cursor stays
        ' put and False is returned.
        If curnod.Text <> tagname Then
            Return False
        Else
            curnod = curnod.Parent
            Return True
        End If
    End Function

    Private Function WriteChildrenToXMLFile(ByVal level As Short, ByRef parnt As TreeNode, ByRef writerStream As StreamWriter) As Boolean
        Dim i As Short
        Dim xnod As TreeNode
        xnod = parnt.FirstNode
        Dim retvalue As Boolean
        Dim tagname As String
        Dim curval As Boolean

        For i = 1 To parnt.GetNodeCount(False)
            tagname = xnod.Text
            If xnod.Tag = "VALUE" Then
                ' Indent is one space per level, so level 2 gives two spaces.
                writerStream.WriteLine("{0}<{1}>{2}</{3}>", Space(level), tagname, xnod.FirstNode.Text, tagname)
            Else
                writerStream.WriteLine("{0}<{1}>", Space(level), tagname)
                curval = WriteChildrenToXMLFile(level + 1, xnod, writerStream)
                If Not curval Then GoTo bailout
                writerStream.WriteLine("{0}</{1}>", Space(level), tagname)
            End If
            If i < parnt.GetNodeCount(False) Then xnod = xnod.NextNode
        Next i
        retvalue = True
        GoTo done

bailout:
        retvalue = False

done:
        Return retvalue
    End Function

End Module
