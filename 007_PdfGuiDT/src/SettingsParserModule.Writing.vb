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

    ''' <summary>
    ''' Adds a group holding each value as AddXMLTreeObject writes it, under the space-separated
    ''' names in turn; GetXMLTreeGroup reads them back by the same names.
    ''' </summary>
    Private Sub AddXMLTreeGroup(ByVal tagname As String, ByVal names As String, ByRef NodeList As TreeNodeCollection, ByRef curnod As TreeNode, ByVal ParamArray values() As Object)
        Dim i As Short
        BeginXMLTreeGroup(tagname, NodeList, curnod)
        For i = 0 To UBound(values)
            AddXMLTreeObject(Split(names)(i), values(i), NodeList, curnod)
        Next
        EndXMLTreeGroup(tagname, NodeList, curnod)
    End Sub

    ''' <summary>
    ''' Adds obj under tagname: a number, enum, Boolean or string as one value; the OCR language
    ''' list as its selected codes; a Collection as one group per item, named after the item's
    ''' class; a Hashtable as one value per key; any other structure or class as a group of its
    ''' public fields or properties, leaving out those that are Nothing.
    ''' </summary>
    Private Sub AddXMLTreeObject(ByVal tagname As String, ByVal obj As Object, ByRef NodeList As TreeNodeCollection, ByRef curnod As TreeNode)
        If Type.GetTypeCode(obj.GetType()) <> TypeCode.Object Then
            ' what ReadXMLFile would end or trim a value at (&, <, >, line breaks, end spaces) as &#n;
            AddXMLTreeValue(tagname, Text.RegularExpressions.Regex.Replace(CStr(obj), "[&<>\r\n]|^\s|\s$", Function(m) "&#" & AscW(m.Value) & ";"), NodeList, curnod)
            Exit Sub
        End If
        BeginXMLTreeGroup(tagname, NodeList, curnod)
        If TypeOf obj Is clsCVOcrLanguageList Then
            AddXMLTreeValue("selected", obj.GetSelectedAcronyms(), NodeList, curnod)
        ElseIf TypeOf obj Is Collection Then
            For Each item As Object In obj
                AddXMLTreeObject(item.GetType().FullName, item, NodeList, curnod)
            Next
        ElseIf TypeOf obj Is Hashtable Then
            For Each entry As DictionaryEntry In obj
                AddXMLTreeObject(entry.Key, entry.Value, NodeList, curnod)
            Next
        Else
            For Each member As Object In XMLTreeMembers(obj.GetType())
                If Not member.GetValue(obj) Is Nothing Then AddXMLTreeObject(member.Name, member.GetValue(obj), NodeList, curnod)
            Next
        End If
        EndXMLTreeGroup(tagname, NodeList, curnod)
    End Sub

    ''' <summary>The members AddXMLTreeObject writes: a structure's public fields, a class's public properties.</summary>
    Private Function XMLTreeMembers(ByVal t As Type) As Reflection.MemberInfo()
        If t.IsValueType Then Return t.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Return t.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
    End Function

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
