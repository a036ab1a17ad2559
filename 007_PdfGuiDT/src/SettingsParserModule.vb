Option Strict Off
Option Explicit On

Partial Module SettingsParserModule

    Public Function ReadXMLFile(ByRef fname As String, ByRef tree As TreeNodeCollection) As Boolean
        ' Reads tag values into a treeview
        If FileIO.FileSystem.FileExists(fname) = False Then
            ReadXMLFile = False
            Exit Function
        End If
        Dim fnum As New IO.StreamReader(fname)
        ' A read that throws ends as a failed read too, so the file is closed.
        On Error GoTo Close_Err

        ' The tree is cleared before parsing, so a failed read leaves the nodes built so far.
        tree.Clear()

        Dim b As String = ""
        Dim t As String
        Dim s As String
        Dim more As String
        Dim n As TreeNode
        Dim iClose As Short
        Dim iOpen As Short
        Dim r As String
        n = tree.Add("root")
        While fnum.EndOfStream = False

            s = fnum.ReadLine
            s = TrimWhitespace(s)
            If s = "" Then Continue While
            ' Every non-blank line must start with a tag.
            If Left(s, 1) <> "<" Then GoTo Close_Err
            iClose = InStr(2, s, ">", CompareMethod.Text)
            If iClose = 0 Then GoTo Close_Err
            t = Mid(s, 2, iClose - 2)
            If t = "" Then GoTo Close_Err
            If Left(t, 1) = "/" Then
                If n Is Nothing Then GoTo Close_Err
                t = Mid(t, 2)
                If t = n.Text Then
                    n = n.Parent
                Else
                    GoTo Close_Err
                End If
            Else
                n = n.Nodes.Add(t)
                If iClose < Len(s) Then
                    While True
                        ' A value may span several lines. Non-empty continuation lines are joined
                        ' with CrLf until a "<" appears, and reaching end of file first fails.
                        iOpen = InStr(iClose + 1, s, "<", CompareMethod.Text)
                        If iOpen = 0 Then
                            If fnum.EndOfStream Then GoTo Close_Err
                            more = fnum.ReadLine
                            more = TrimWhitespace(more)
                            If more <> "" Then
                                s = s & vbCrLf & more
                            End If
                        Else
                            Exit While
                        End If
                    End While
                    ' The trimmed value becomes a child of its tag node.
                    r = Trim(Mid(s, iClose + 1, iOpen - 1 - iClose))    'get tag data 
                    n.Nodes.Add(r)
                    n.Tag = "VALUE" ' as AddXMLTreeValue marks it, so the tree can be written again
                    iClose = InStr(iOpen + 1, s, ">", CompareMethod.Text)
                    ' The closing tag must end the line, so any text after it fails.
                    If iClose = 0 Or iClose <> Len(s) Then GoTo Close_Err
                    t = Mid(s, iOpen + 1, iClose - 1 - iOpen) ' get item name
                    If Left(t, 1) <> "/" Then GoTo Close_Err
                    t = Mid(t, 2)
                    If t = n.Text Then
                        n = n.Parent
                        b = n.FullPath
                    Else
                        GoTo Close_Err
                    End If
                End If
            End If
        End While
        ' Tags are balanced only when the walk has returned to the synthetic root node.
        If n.FullPath = "root" Then
            fnum.Close()
            Return True
        End If
Close_Err:

        fnum.Close()
        Return False
    End Function


End Module
