' Saves and loads the program's settings file through a TreeNode tree in
' fMainForm.tvConfigSettings that has the shape of the XML file. SaveGUIOptions builds the tree as
' config, then program with its startup, watchedfolders, notices and stickyoptions groups, then
' one group for each ticked sticky option, and writes it. LoadGUIOptions reads the file into the
' same tree and walks that path back with ChooseTreeChild and GetTreeValue. The option groups go
' through GetXMLTreeGroup and GetXMLTreeObject, which rebuild values by reflection using the
' current settings as templates. The tree is shared state: Load leaves the file's tree in it, and
' Save, with Save settings on exit cleared, copies the old groups from there, so Load must run
' first.
Option Strict Off
Option Explicit On

Imports PdfGuiDT.PdfGUIConstants

Partial Module SettingsParserModule

    ''' <summary>
    ''' Returns the first child of parnt whose Text equals label, or parnt's first child when label
    ''' is empty. It returns Nothing when parnt is Nothing, has no children, or has no match. The
    ''' loop runs once per child and stops stepping at the last node, so a miss is only turned into
    ''' Nothing after every child was compared.
    ''' </summary>
    Private Function ChooseTreeChild(ByRef label As String, ByRef tree As TreeNodeCollection, ByRef parnt As TreeNode) As TreeNode

        Dim fFound As Boolean
        Dim i As Short

        If parnt Is Nothing Then
            ChooseTreeChild = Nothing
            Exit Function
        End If

        fFound = False
        With parnt
            ChooseTreeChild = .FirstNode

            For i = 1 To parnt.GetNodeCount(False)

                ' if label is an empty string (""), choose the first available child label
                If label = "" Then
                    fFound = True
                    Exit For
                End If

                If ChooseTreeChild.Text = label Then
                    fFound = True
                    Exit For
                End If

                If ChooseTreeChild Is ChooseTreeChild.Parent.LastNode Then
                    'don't try to increment past the last node
                Else
                    ChooseTreeChild = ChooseTreeChild.NextNode
                End If
            Next i

        End With

        If fFound Then
            Exit Function
        Else
            ChooseTreeChild = Nothing
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Walks forward from curnod over its later siblings and returns the first whose Text equals
    ''' label, or simply the next sibling when label is empty. It returns Nothing when curnod is
    ''' Nothing, is already its parent's last node, or no later sibling matches; curnod itself is
    ''' never returned.
    ''' </summary>
    Private Function ChooseNextSibling(ByRef label As String, ByRef tree As TreeNodeCollection, ByRef curnod As TreeNode) As TreeNode

        Dim fFound As Boolean
        Dim nodTmp As TreeNode

        If curnod Is Nothing Then
            ChooseNextSibling = Nothing
            Exit Function
        End If

        fFound = False
        nodTmp = curnod
        With curnod
            ' The test comes before the step, so the loop ends once the last sibling has been
            ' examined.
            Do While Not (nodTmp Is .Parent.LastNode)
                nodTmp = nodTmp.NextNode

                If label = "" Then
                    fFound = True
                    Exit Do
                End If

                If nodTmp.Text = label Then
                    fFound = True
                    Exit Do
                End If
            Loop

        End With

        If fFound Then
            ChooseNextSibling = nodTmp
            Exit Function
        Else
            ChooseNextSibling = Nothing
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Finds the child of curnod whose Text is tagname and returns the Text of that child's first
    ''' child, the value node under the tag. It returns "" when curnod is Nothing, the tag is
    ''' missing, or the tag has no child. The text comes back as stored, without the HTML decoding
    ''' GetXMLTreeObject applies.
    ''' </summary>
    Private Function GetTreeValue(ByRef tagname As String, ByRef tree As TreeNodeCollection, ByRef curnod As TreeNode) As String

        Dim fFound As Boolean
        Dim tmpnod As TreeNode
        Dim i As Short

        If curnod Is Nothing Then
            GetTreeValue = ""
            Exit Function
        End If

        fFound = False

        With curnod
            tmpnod = .FirstNode

            For i = 1 To curnod.GetNodeCount(False)
                If tmpnod.Text = tagname Then
                    fFound = True
                    Exit For
                End If

                If tmpnod Is curnod.LastNode Then
                    'don't try to increment past the last node
                Else
                    tmpnod = tmpnod.NextNode
                End If
            Next i

            If Not fFound Then
                GetTreeValue = ""
                Exit Function
            End If

            If tmpnod.FirstNode Is Nothing Then
                GetTreeValue = ""
                Exit Function
            Else
                GetTreeValue = tmpnod.FirstNode.Text
                Exit Function
            End If

        End With

    End Function

    ''' <summary>
    ''' Reads the group tagname under parnt as AddXMLTreeGroup wrote it, the child under the i-th
    ''' of the space-separated names into values(i), and returns True. False when the group is
    ''' absent or a value in it cannot be read; values then holds copies only, so the caller
    ''' keeps its settings.
    ''' </summary>
    Private Function GetXMLTreeGroup(ByVal tagname As String, ByVal names As String, ByRef tree As TreeNodeCollection, ByVal parnt As TreeNode, ByVal values() As Object) As Boolean
        ' The group node is looked up once, and each value is then found by name beneath it.
        Dim grpnod As TreeNode = ChooseTreeChild(tagname, tree, parnt)
        Dim i As Short
        If grpnod Is Nothing Then Return False
        Try
            ' values is passed ByVal, but an array is a reference, so writing values(i) fills the
            ' caller's array. Each current value is both the type template and the default: with
            ' names "source destination", values(1) is read from the child "destination". A
            ' Nothing value fails at GetType, and a missing primitive value fails at
            ' curnod.FirstNode; both land in the Catch.
            For i = 0 To UBound(values)
                values(i) = GetXMLTreeObject(values(i).GetType(), values(i), tree, ChooseTreeChild(Split(names)(i), tree, grpnod))
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reads curnod, as AddXMLTreeObject wrote it, into obj of type t and returns the result: a
    ''' value converted, a new list or table, a structure as a filled copy. Members absent from
    ''' the file keep obj's values; a value that cannot be read throws.
    ''' </summary>
    Private Function GetXMLTreeObject(ByVal t As Type, ByVal obj As Object, ByRef tree As TreeNodeCollection, ByVal curnod As TreeNode) As Object
        Dim tmpnod As TreeNode
        ' Types whose type code is not Object (strings, numbers, Booleans, and enums through their
        ' underlying type) come from the value node. The text is HTML-decoded first, so "a &amp;
        ' b" becomes "a & b", and is then converted to t.
        If Type.GetTypeCode(t) <> TypeCode.Object Then
            Return CTypeDynamic(Net.WebUtility.HtmlDecode(curnod.FirstNode.Text), t)
        ElseIf t Is GetType(clsCVOcrLanguageList) Then
            ' A language list starts fresh with nothing selected, then selects each code in the
            ' comma-separated "selected" value. Empty entries are skipped, so "a,,b" selects two
            ' codes and "" selects none.
            obj = New clsCVOcrLanguageList
            obj.DeselectAll()
            For Each code As String In Split(GetTreeValue("selected", tree, curnod), ",")
                If code <> "" Then obj.SelectLanguage(code)
            Next
        ElseIf t Is GetType(Collection) Then
            ' Each child node of a Collection names its element's type in its Text. Type.GetType
            ' resolves that name and Activator makes a default instance as the element's template,
            ' so element types must resolve by that name and be constructible without arguments.
            obj = New Collection
            For Each tmpnod In curnod.Nodes
                obj.Add(GetXMLTreeObject(Type.GetType(tmpnod.Text), Activator.CreateInstance(Type.GetType(tmpnod.Text)), tree, tmpnod))
            Next
        ElseIf t Is GetType(Hashtable) Then
            ' In a Hashtable each child's Text is the key, and its value is always read back as a
            ' String.
            obj = New Hashtable
            For Each tmpnod In curnod.Nodes
                obj(tmpnod.Text) = GetXMLTreeObject(GetType(String), Nothing, tree, tmpnod)
            Next
        Else
            ' Any other type is filled member by member from XMLTreeMembers, and a member with no
            ' child node of its name keeps obj's value. For a structure, obj is a boxed copy, so
            ' SetValue changes that copy.
            For Each member As Object In XMLTreeMembers(t)
                tmpnod = ChooseTreeChild(member.Name, tree, curnod)
                ' Each member is read with its declared field or property type and its current
                ' value as template, so nested structures and lists recurse.
                If Not tmpnod Is Nothing Then member.SetValue(obj, GetXMLTreeObject(If(TypeOf member Is Reflection.FieldInfo, member.FieldType, member.PropertyType), member.GetValue(obj), tree, tmpnod))
            Next
        End If
        Return obj
    End Function

    ''' <summary>
    ''' Rebuilds the settings tree in fMainForm.tvConfigSettings from the current settings and
    ''' writes it to fname. Any raised error or failed write ends in one message box; the in-memory
    ''' settings are not touched.
    ''' </summary>
    Public Sub SaveGUIOptions(ByRef fname As String)
        On Error GoTo Err_SaveGUIOptions
        Dim fout As System.IO.StreamWriter
        Dim cur_node As TreeNode
        Dim tvTemp As TreeNodeCollection
        Dim blnWriteSuccess As Boolean
        Dim tmpStr As String
        Dim tmpVal As String
        ' Holds the config node of the previously loaded tree when its groups are to be carried
        ' over, and stays Nothing otherwise.
        Dim kept As TreeNode = Nothing


        ' with Save settings on exit cleared, the kept groups stay as config.xml holds them (read at
        ' the start; a file that could not be read was deleted then)
        If Not StickyOptions.autoSave And FileIO.FileSystem.FileExists(fname) And fMainForm.tvConfigSettings.Nodes.Count > 0 Then kept = fMainForm.tvConfigSettings.Nodes(0).FirstNode
        ' This must follow the kept test, because creating the writer creates or truncates fname
        ' and FileExists would then always be True.
        fout = New System.IO.StreamWriter(fname)


        tvTemp = fMainForm.tvConfigSettings.Nodes
        ' kept was captured before this Clear; the removed node still holds its children, so they
        ' can be cloned below.
        tvTemp.Clear()
        ' Begin and End calls pair by name and must nest the way LoadGUIOptions walks them: config
        ' holds program, which holds startup, watchedfolders, notices and stickyoptions.
        cur_node = tvTemp.Add("root")

        ' ----------------- Program Config Settings ------------------- '

        tmpStr = "config" : BeginXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' program settings
        tmpStr = "program" : BeginXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' startup options
        tmpStr = "startup" : BeginXMLTreeGroup(tmpStr, tvTemp, cur_node)
        ' Any mode other than quick run or full GUI is saved as "choose", which Load also uses for
        ' any unknown text.
        If UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_QUICKRUN Then
            tmpVal = "quickrun"
        ElseIf UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_FULL_GUI Then
            tmpVal = "fullgui"
        Else
            tmpVal = "choose"
        End If
        tmpStr = "guimode" : AddXMLTreeValue(tmpStr, tmpVal, tvTemp, cur_node)
        tmpStr = "startup" : EndXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' show existing watched folders on startup?
        tmpStr = "watchedfolders" : BeginXMLTreeGroup(tmpStr, tvTemp, cur_node)
        ' LCase of a Boolean gives "true" or "false", which CBool reads back in LoadGUIOptions.
        tmpStr = "showexisting" : AddXMLTreeValue(tmpStr, LCase(UISettings.showExistingWatchedFolders), tvTemp, cur_node)
        tmpStr = "watchedfolders" : EndXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' notices
        tmpStr = "notices" : BeginXMLTreeGroup(tmpStr, tvTemp, cur_node)
        tmpStr = "streammerge" : AddXMLTreeValue(tmpStr, LCase(UISettings.warnOnStreamMerge), tvTemp, cur_node)
        tmpStr = "notices" : EndXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' options which will be saved from job to job
        tmpStr = "stickyoptions" : BeginXMLTreeGroup(tmpStr, tvTemp, cur_node)
        ' These flags, read back by Load, decide on each save which option groups are written
        ' below.
        tmpStr = "autosave" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.autoSave), tvTemp, cur_node)
        tmpStr = "compression" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveCompressionOptions), tvTemp, cur_node)
        tmpStr = "docfeatures" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveDocFeatures), tvTemp, cur_node)
        tmpStr = "annotations" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveAnnotations), tvTemp, cur_node)
        tmpStr = "security" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveSecuritySettings), tvTemp, cur_node)
        tmpStr = "doclist" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveDocList), tvTemp, cur_node)
        tmpStr = "logging" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveLoggingOptions), tvTemp, cur_node)
        tmpStr = "uisettings" : AddXMLTreeValue(tmpStr, LCase(StickyOptions.saveUIOptions), tvTemp, cur_node)
        tmpStr = "stickyoptions" : EndXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' end program node
        tmpStr = "program" : EndXMLTreeGroup(tmpStr, tvTemp, cur_node)

        ' settings kept from job to job, with Save settings on exit: one group for each ticked box
        If StickyOptions.autoSave Then
            ' Each group's tag and space-separated name list must match those in LoadGUIOptions
            ' word for word. GetXMLTreeGroup pairs the i-th name with the i-th value by position,
            ' so reordering one side swaps values.
            If StickyOptions.saveCompressionOptions Then AddXMLTreeGroup("compression", "options imageprocessing output ocr formats", tvTemp, cur_node, CompressionOptions, CImageProcessingOptions, OutputSettings, OCROptions, CompressionFormats)
            If StickyOptions.saveDocFeatures Then AddXMLTreeGroup("docfeatures", "features", tvTemp, cur_node, DocumentFeatures)
            If StickyOptions.saveAnnotations Then AddXMLTreeGroup("annotations", "headers footers stamps watermark", tvTemp, cur_node, HeaderAnnotations, FooterAnnotations, StampItems, Watermark)
            If StickyOptions.saveSecuritySettings Then AddXMLTreeGroup("security", "options", tvTemp, cur_node, SecurityOptions)
            ' The document list is kept as the texts of the source and destination path boxes.
            If StickyOptions.saveDocList Then AddXMLTreeGroup("doclist", "source destination", tvTemp, cur_node, frmExplorer.txtSrcPath.Text, frmExplorer.txtDestPath.Text)
            If StickyOptions.saveLoggingOptions Then AddXMLTreeGroup("logging", "logfiles", tvTemp, cur_node, LogFiles)
            If StickyOptions.saveUIOptions Then AddXMLTreeGroup("uisettings", "mrcautothreshold units", tvTemp, cur_node, UISettings.warnOnMRCAutoThreshold, DefaultUnitSystem)
        ElseIf Not kept Is Nothing Then
            ' Each old group except program is cloned into the new config node. For example, old
            ' compression and logging groups are written back unchanged, while program holds the
            ' values just set. Clone copies the subtree, so kept's own nodes stay out of the new
            ' tree.
            For Each group As TreeNode In kept.Nodes
                If group.Text <> "program" Then cur_node.Nodes.Add(group.Clone())
            Next
        End If

        ' end config node
        tmpStr = "config" : EndXMLTreeGroup(tmpStr, tvTemp, cur_node)


        ' A False result goes to the same message as a raised error.
        blnWriteSuccess = WriteChildrenToXMLFile(0, cur_node, fout)

        ' Closed before the result is checked, so a False result still releases the file; any
        ' error or failed write is reported below.
        fout.Close()

        If Not blnWriteSuccess Then
            GoTo Err_SaveGUIOptions
        End If

        Exit Sub

' fout is still Nothing when the error came before the writer was made; closing a writer that was
' already closed above does not raise.
Err_SaveGUIOptions:
        ' the file is released and the user told that the settings were not saved
        If Not fout Is Nothing Then fout.Close()
        MsgBox(My.Resources.S_ERROR_WRITING_CONFIG_FILE, MsgBoxStyle.Exclamation, My.Resources.S_ERROR)

    End Sub

    ''' <summary>
    ''' Fills the settings from fname through fMainForm.tvConfigSettings, which keeps the file's
    ''' tree afterwards for SaveGUIOptions to take its kept groups from. Any error in the fixed
    ''' program part deletes the file and restores defaults. An option group that cannot be read is
    ''' skipped, and its settings keep their values.
    ''' </summary>
    Public Sub LoadGUIOptions(ByRef fname As String)

        On Error GoTo Err_LoadGUIOptions

        Dim tmpNod As TreeNode
        Dim node_program As TreeNode
        Dim cur_node As TreeNode
        Dim tmpStr As String
        Dim values() As Object

        If Not FileIO.FileSystem.FileExists(fname) Then
            SetGuiOptionDefaults()
            Exit Sub
        End If

        With fMainForm.tvConfigSettings.Nodes
            .Clear()
            ' The file is read into the shared tree, whose root is Item(0) with the config node as
            ' its first child.
            ReadXMLFile(fname, fMainForm.tvConfigSettings.Nodes)
            ' When nothing was read, FirstNode is Nothing and the .Text test below raises, sending control to the handler.
            tmpNod = .Item(0).FirstNode

            ' node should be a config node
            If tmpNod.Text <> "config" Then
                GoTo Err_LoadGUIOptions
            End If

            ' get default startup mode
            tmpStr = "program" : node_program = ChooseTreeChild(tmpStr, fMainForm.tvConfigSettings.Nodes, tmpNod)
            ' If program is missing, node_program is Nothing, cur_node becomes Nothing too, and
            ' the .Parent step below raises.
            tmpStr = "startup" : cur_node = ChooseTreeChild(tmpStr, fMainForm.tvConfigSettings.Nodes, node_program)
            ' LCase makes the match case-insensitive, and an empty or unknown guimode falls to
            ' choose.
            tmpStr = "guimode" : tmpStr = LCase(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
            If tmpStr = "quickrun" Then
                UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_QUICKRUN
                UISettings.useQuickRun = True
            ElseIf tmpStr = "fullgui" Then
                UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_FULL_GUI
                UISettings.useQuickRun = False
            Else
                UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_CHOOSE
                UISettings.useQuickRun = False
            End If
            ' The startup group must exist, since a Nothing cur_node raises here and sends control
            ' to the handler. Otherwise this steps back up to program for the next lookup.
            cur_node = cur_node.Parent

            ' get whether we should show existing watched folders or not
            tmpStr = "watchedfolders"
            ' watchedfolders is optional, and without it showExistingWatchedFolders keeps its
            ' current value; notices below has no such test.
            If Not ChooseTreeChild(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node) Is Nothing Then
                tmpStr = "watchedfolders" : cur_node = ChooseTreeChild(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node)
                With UISettings
                    ' CBool reads "true" or "false" in any case, but the "" GetTreeValue returns
                    ' for a missing tag raises and sends control to the handler.
                    tmpStr = "showexisting" : .showExistingWatchedFolders = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                End With
                cur_node = cur_node.Parent
            End If

            ' get notice options
            tmpStr = "notices" : cur_node = ChooseTreeChild(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node)
            ' notices is required: if it is missing, cur_node is Nothing, GetTreeValue returns ""
            ' and CBool("") raises.
            With UISettings
                tmpStr = "streammerge" : .warnOnStreamMerge = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
            End With
            cur_node = cur_node.Parent

            ' get sticky value options
            tmpStr = "stickyoptions" : cur_node = ChooseTreeChild(tmpStr, fMainForm.tvConfigSettings.Nodes, node_program)
            ' stickyoptions was looked up from node_program directly, so it does not depend on
            ' where the walk above ended.
            With StickyOptions
                tmpStr = "autosave" : .autoSave = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "compression" : .saveCompressionOptions = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "docfeatures" : .saveDocFeatures = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "annotations" : .saveAnnotations = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "security" : .saveSecuritySettings = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "doclist" : .saveDocList = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "logging" : .saveLoggingOptions = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
                tmpStr = "uisettings" : .saveUIOptions = CBool(GetTreeValue(tmpStr, fMainForm.tvConfigSettings.Nodes, cur_node))
            End With
            ' Two steps up lead from stickyoptions through program to config, and the text test
            ' below confirms the walk reached config.
            cur_node = cur_node.Parent

            cur_node = cur_node.Parent

            If cur_node.Text <> "config" Then
                GoTo Err_LoadGUIOptions
            End If

            ' settings kept from job to job, the groups SaveGUIOptions wrote for the ticked boxes
            values = {CompressionOptions, CImageProcessingOptions, OutputSettings, OCROptions, CompressionFormats}
            ' The current settings went in as templates and defaults. In a single-line If, every
            ' statement after Then, across the colons, runs only when the group was read, so a
            ' False result changes nothing.
            If GetXMLTreeGroup("compression", "options imageprocessing output ocr formats", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then CompressionOptions = values(0) : CImageProcessingOptions = values(1) : OutputSettings = values(2) : OCROptions = values(3) : CompressionFormats = values(4)
            values = {DocumentFeatures}
            If GetXMLTreeGroup("docfeatures", "features", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then DocumentFeatures = values(0)
            values = {HeaderAnnotations, FooterAnnotations, StampItems, Watermark}
            If GetXMLTreeGroup("annotations", "headers footers stamps watermark", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then HeaderAnnotations = values(0) : FooterAnnotations = values(1) : StampItems = values(2) : Watermark = values(3)
            values = {SecurityOptions}
            If GetXMLTreeGroup("security", "options", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then SecurityOptions = values(0)
            ' Both path boxes are written back only when both texts were read.
            values = {frmExplorer.txtSrcPath.Text, frmExplorer.txtDestPath.Text}
            If GetXMLTreeGroup("doclist", "source destination", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then frmExplorer.txtSrcPath.Text = values(0) : frmExplorer.txtDestPath.Text = values(1)
            values = {LogFiles}
            If GetXMLTreeGroup("logging", "logfiles", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then LogFiles = values(0)
            values = {UISettings.warnOnMRCAutoThreshold, DefaultUnitSystem}
            If GetXMLTreeGroup("uisettings", "mrcautothreshold units", fMainForm.tvConfigSettings.Nodes, cur_node, values) Then UISettings.warnOnMRCAutoThreshold = values(0) : DefaultUnitSystem = values(1)

        End With

        Exit Sub

Err_LoadGUIOptions:
        ' ------------------------------------------------------------------- '
        ' ------------------- Error parsing config.xml -------------------- '
        ' ------------------------------------------------------------------- '
        ' do the best we can to restore the settings to defaults
        If FileIO.FileSystem.FileExists(fname) Then Kill(fname)
        ' With the file deleted just before, the next SaveGUIOptions finds no file and keeps no
        ' old groups.
        SetGuiOptionDefaults()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Removes the first delimiter-separated token from s and returns it, leaving the rest in s. If
    ''' s has no delimiter, all of s is returned and s becomes "". With the default space, s is
    ''' trimmed first and the rest left-trimmed, so runs of spaces count as one: "  ab  cd " returns
    ''' "ab" and leaves "cd".
    ''' </summary>
    Public Function PopStringParameter(ByRef s As String, Optional ByRef delimiter As String = " ") As String
        'parses off a space delimited string from the string argument
        Dim l As Short

        If delimiter = " " Then s = Trim(s)
        l = InStr(1, s, delimiter)
        If l = 0 Then
            PopStringParameter = s
            s = ""
            Exit Function
        End If
        ' A delimiter at the start yields an empty token: with delimiter ",", ",x" returns "" and
        ' leaves "x".
        If l = 1 Then
            PopStringParameter = ""
            s = Mid(s, l + 1)
            If delimiter = " " Then s = LTrim(s)
            Exit Function
        End If

        PopStringParameter = Mid(s, 1, l - 1)
        s = Mid(s, l + 1)
        If delimiter = " " Then s = LTrim(s)

    End Function

End Module
