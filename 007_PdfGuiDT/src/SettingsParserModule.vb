' Parses a simple line-based XML subset into a TreeView node collection under a synthetic "root"
' node, returning True only when the file exists and every tag closes in order. curNode tracks the
' open element: opening tags descend into a new child and closing tags climb back to its parent.
' Any malformed line jumps to Close_Err, which closes the reader and returns False.
Option Strict Off
Option Explicit On

Partial Module SettingsParserModule

    Public Function ReadXMLFile(ByRef fname As String, ByRef tree As TreeNodeCollection) As Boolean
        ' Reads tag values into a treeview
        If FileIO.FileSystem.FileExists(fname) = False Then
            ReadXMLFile = False
            Exit Function
        End If
        Dim reader As New IO.StreamReader(fname)
        ' A read that throws ends as a failed read too, so the file is closed.
        On Error GoTo Close_Err

        ' Clearing happens only after the file is found, so a missing file leaves the tree
        ' untouched, while a failed parse keeps the nodes added so far.
        tree.Clear()

        Dim tagName As String
        Dim line As String
        Dim more As String
        Dim curNode As TreeNode
        Dim iClose As Short
        Dim iOpen As Short
        Dim valueText As String
        curNode = tree.Add("root")
        While reader.EndOfStream = False

            line = reader.ReadLine
            line = TrimWhitespace(line)
            If line = "" Then Continue While
            ' Each nonblank line must start with a tag; leading text fails the read.
            If Left(line, 1) <> "<" Then GoTo Close_Err
            iClose = InStr(2, line, ">", CompareMethod.Text)
            If iClose = 0 Then GoTo Close_Err
            tagName = Mid(line, 2, iClose - 2)
            If tagName = "" Then GoTo Close_Err
            If Left(tagName, 1) = "/" Then
                If curNode Is Nothing Then GoTo Close_Err
                tagName = Mid(tagName, 2)
                ' The closing name must equal the open node's text exactly, so crossed nesting
                ' fails.
                If tagName = curNode.Text Then
                    curNode = curNode.Parent
                Else
                    GoTo Close_Err
                End If
            Else
                curNode = curNode.Nodes.Add(tagName)
                ' Text after the opening tag makes this a value element; for "<Name>abc</Name>",
                ' iClose=6, iOpen=10, and the value is Mid(line,7,3)="abc".
                If iClose < Len(line) Then
                    While True
                        ' A value may span lines, joined with vbCrLf and skipping blank ones;
                        ' reaching end of file before a "<" fails.
                        iOpen = InStr(iClose + 1, line, "<", CompareMethod.Text)
                        If iOpen = 0 Then
                            If reader.EndOfStream Then GoTo Close_Err
                            more = reader.ReadLine
                            more = TrimWhitespace(more)
                            If more <> "" Then
                                line = line & vbCrLf & more
                            End If
                        Else
                            Exit While
                        End If
                    End While
                    valueText = Trim(Mid(line, iClose + 1, iOpen - 1 - iClose))    'get tag data 
                    curNode.Nodes.Add(valueText)
                    curNode.Tag = "VALUE" ' as AddXMLTreeValue marks it, so the tree can be written again
                    iClose = InStr(iOpen + 1, line, ">", CompareMethod.Text)
                    ' The closing tag must end the line; trailing text fails.
                    If iClose = 0 Or iClose <> Len(line) Then GoTo Close_Err
                    tagName = Mid(line, iOpen + 1, iClose - 1 - iOpen) ' get item name
                    If Left(tagName, 1) <> "/" Then GoTo Close_Err
                    tagName = Mid(tagName, 2)
                    If tagName = curNode.Text Then
                        curNode = curNode.Parent
                    Else
                        GoTo Close_Err
                    End If
                End If
            End If
        End While
        ' Unclosed tags leave curNode below root, so the read falls through to failure.
        If curNode.FullPath = "root" Then
            reader.Close()
            Return True
        End If
Close_Err:

        reader.Close()
        Return False
    End Function


End Module
