' Edits the header and footer text-annotation groups and the watermark settings kept in
' MainModule's shared HeaderAnnotations, FooterAnnotations and Watermark objects. Tabs 0 and 1
' share one set of controls, which are moved into whichever of the two is selected; leaving a tab
' writes its values back through ApplyOptions before the other group is loaded. Adding builds a
' clsCVTextAnnotation and appends it to the group's 1-based Left, Center or Right collection. The
' three list boxes mirror those collections and are rebuilt by RefreshItems after every change.
' The "ACTIVE" Tag set by each list's MouseUp handler tells the remove and properties actions
' which collection to act on.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class AnnotationsForm
	Inherits PdfCGuiPanel.PdfCGuiPanel

	Public WithEvents txtFirstHeaderPage As System.Windows.Forms.TextBox
	Public WithEvents cbHeaderAlternation As System.Windows.Forms.ComboBox
	Public WithEvents txtLastHeaderPage As System.Windows.Forms.TextBox
	Public WithEvents optHeaderPageRange_0 As System.Windows.Forms.RadioButton
	Public WithEvents txtBatesStart As System.Windows.Forms.TextBox
	Public WithEvents btnAddHeaderFooter As System.Windows.Forms.Button
	Public WithEvents StyleCombo As System.Windows.Forms.ComboBox
	Public WithEvents FieldTypeCombo As System.Windows.Forms.ComboBox
	Public WithEvents FontCombo As System.Windows.Forms.ComboBox
	Public WithEvents FontColorBox As System.Windows.Forms.PictureBox
	Public WithEvents FontSizeCombo As System.Windows.Forms.ComboBox
	Public WithEvents CustomTextBox As System.Windows.Forms.TextBox
	Public WithEvents AlignmentCombo As System.Windows.Forms.ComboBox
	Public WithEvents lblBatesStart As System.Windows.Forms.Label
	Public WithEvents lblFieldFormat As System.Windows.Forms.Label
	Public WithEvents btnRemoveHeader As System.Windows.Forms.Button
	Public WithEvents LeftItems As System.Windows.Forms.ListBox
	Public WithEvents CenterItems As System.Windows.Forms.ListBox
	Public WithEvents RightItems As System.Windows.Forms.ListBox
	Public WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents udTop As System.Windows.Forms.NumericUpDown
	Friend WithEvents udBottom As System.Windows.Forms.NumericUpDown
	Friend WithEvents udLeft As System.Windows.Forms.NumericUpDown
	Friend WithEvents udRight As System.Windows.Forms.NumericUpDown
	Friend WithEvents mnuAnnotation As System.Windows.Forms.ContextMenu
	Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

	Public Overrides Sub Initialize()
		' An evaluation copy hides and disables the whole tab control and shows only the notice
		' label.
		If bEvalCopy Then
			TabControl1.Enabled = False
			TabControl1.Visible = False
			lblExplanation.Visible = False
			lblNotSupported.Text = My.Resources.S_ANNOTATIONS_NOTICE_EVAL
			lblNotSupported.Visible = True
		Else
			TabControl1.Enabled = True
			TabControl1.Visible = True
			lblExplanation.Visible = True
			lblNotSupported.Text = ""
			lblNotSupported.Visible = False
		End If

		' Watermark page range settings
		If Watermark.watermarked Then
			chkUseWatermark.CheckState = System.Windows.Forms.CheckState.Checked
			txtWMFilename.Text = Watermark.filename
			cbWMAlternation.SelectedIndex = Watermark.alternation
			' A zero in either bound selects the first range option, and the page boxes are left
			' as they were; the stored numbers are shown only for an explicit range.
			If Watermark.firstPage = 0 Or Watermark.lastPage = 0 Then
				optWMPageRange_0.Checked = True
			Else
				optWMPageRange_1.Checked = True
				txtFirstWMPage.Text = CStr(Watermark.firstPage)
				txtLastWMPage.Text = CStr(Watermark.lastPage)
			End If
			' Opacity is stored as a fraction and shown as a percent, so 0.25 becomes 25.
			udOpacity.Value = CDec(Math.Round(Watermark.opacity * 100))
		Else
			chkUseWatermark.CheckState = System.Windows.Forms.CheckState.Unchecked
			txtWMFilename.Text = ""
			cbWMAlternation.SelectedIndex = 0
			optWMPageRange_0.Checked = True
			txtFirstWMPage.Text = "0"
			txtLastWMPage.Text = "0"
			' 10 here becomes an opacity of 0.1 when ApplyOptions runs.
			udOpacity.Value = 10
		End If

		LoadTextAnnotationGroup()
		RefreshItems()
		RefreshStampItems()
		' Setting the index raises FieldTypeCombo_SelectedIndexChanged, which does nothing until
		' IsInitialized is true.
		If FieldTypeCombo.SelectedIndex < 0 Then FieldTypeCombo.SelectedIndex = 0
	End Sub

	''' <summary>
	''' Header and footer share one set of controls: this loads the group of the tab showing.
	''' </summary>
	Private Sub LoadTextAnnotationGroup()
		Dim group As cvTextAnnotationGroup
		' Only tab 1 means footer, so tab 0 and the tabs past 1 all load the header group.
		Dim isHeader As Boolean = (TabControl1.SelectedIndex <> 1)

		If isHeader Then group = MainModule.HeaderAnnotations Else group = MainModule.FooterAnnotations
		AddModFrameLabel.Text = IIf(isHeader, My.Resources.S_ADD_HEADER, My.Resources.S_ADD_FOOTER)
		OverallSettingsFrame.Text = IIf(isHeader, My.Resources.S_OVERALL_HEADER_SETTINGS, My.Resources.S_OVERALL_FOOTER_SETTINGS)
		HeaderFrame.Text = IIf(isHeader, My.Resources.S_HEADER_LIST, My.Resources.S_FOOTER_LIST)
		lblTopBottom.Text = IIf(isHeader, My.Resources.S_ANNOTATION_DIMENSION_TOP, My.Resources.S_ANNOTATION_DIMENSION_BOTTOM)
		udTop.Visible = isHeader
		udBottom.Visible = Not isHeader
		' NumericUpDown.Value throws ArgumentOutOfRangeException when a stored margin lies outside
		' the control's Minimum and Maximum. Both the top and bottom boxes are loaded even though
		' only one is visible, so ApplyOptions writes both back unchanged.
		udTop.Value = group.tMargin
		udLeft.Value = group.lMargin
		udRight.Value = group.rMargin
		udBottom.Value = group.bMargin
		If group.firstPage = 0 Or group.lastPage = 0 Then
			optHeaderPageRange_0.Checked = True
		Else
			optHeaderPageRange_1.Checked = True
			txtFirstHeaderPage.Text = CStr(group.firstPage)
			txtLastHeaderPage.Text = CStr(group.lastPage)
		End If
		' Alternation is stored as the combo's item index, so the combo's item order must match
		' the stored values.
		cbHeaderAlternation.SelectedIndex = group.alternation
	End Sub

	' The tab being left is written back before the shared controls show the other group.
	Private Sub TabControl1_Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Deselecting
		' Deselecting fires while SelectedIndex still names the tab being left, so ApplyOptions
		' saves into that tab's group. Without this, edits on the header tab would be lost when
		' the footer values are loaded into the same controls.
		If IsInitialized And TabControl1.SelectedIndex < 2 Then ApplyOptions()
	End Sub

	Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
		If Not IsInitialized Or TabControl1.SelectedIndex > 1 Then Exit Sub
		' A control has only one parent, so adding the shared frames to the new tab page takes
		' them off the previous one. They must be moved before loading, or the values would sit on
		' a hidden page.
		TabControl1.SelectedTab.Controls.AddRange(New System.Windows.Forms.Control() {AddModFrameLabel, OverallSettingsFrame, btnPreview, HeaderFrame})
		LoadTextAnnotationGroup()
		RefreshItems()
	End Sub

	Public Overrides Function CheckForm() As Boolean
		' Only the watermark needs validating here: a checked watermark whose file name is blank
		' or only spaces is rejected.
		If chkUseWatermark.CheckState = System.Windows.Forms.CheckState.Checked And Trim(txtWMFilename.Text) = "" Then
			MsgBox(My.Resources.S_WATERMARK_MUST_SPECIFY, MsgBoxStyle.Exclamation, My.Resources.S_INPUT_ERROR)
			' Switches to the fourth tab so the filename box is visible before it takes focus.
			TabControl1.SelectedIndex = 3
			txtWMFilename.Focus()
			Return False
		End If
		Return True
	End Function

	Public Overrides Sub ApplyOptions()
		' Only the group of the selected tab is written. On tabs past 1 neither group changes, and
		' only the watermark below is saved.
		If TabControl1.SelectedIndex = 0 Then
			HeaderAnnotations.tMargin = udTop.Value
			HeaderAnnotations.lMargin = udLeft.Value
			HeaderAnnotations.rMargin = udRight.Value
			HeaderAnnotations.bMargin = udBottom.Value
			If optHeaderPageRange_0.Checked Then
				HeaderAnnotations.firstPage = 0
				HeaderAnnotations.lastPage = 0
			Else
				' CShort throws on empty or non-numeric text and on numbers beyond the Short
				' range. A 0 typed in either box is later read by LoadTextAnnotationGroup as the
				' first range option.
				HeaderAnnotations.firstPage = CShort(txtFirstHeaderPage.Text)
				HeaderAnnotations.lastPage = CShort(txtLastHeaderPage.Text)
			End If
			HeaderAnnotations.alternation = cbHeaderAlternation.SelectedIndex
		ElseIf TabControl1.SelectedIndex = 1 Then
			FooterAnnotations.tMargin = udTop.Value
			FooterAnnotations.lMargin = udLeft.Value
			FooterAnnotations.rMargin = udRight.Value
			FooterAnnotations.bMargin = udBottom.Value
			If optHeaderPageRange_0.Checked Then
				FooterAnnotations.firstPage = 0
				FooterAnnotations.lastPage = 0
			Else
				FooterAnnotations.firstPage = CShort(txtFirstHeaderPage.Text)
				FooterAnnotations.lastPage = CShort(txtLastHeaderPage.Text)
			End If
			FooterAnnotations.alternation = cbHeaderAlternation.SelectedIndex
		End If

		' Unchecking clears only the flag; file name, range and opacity keep their last values.
		If chkUseWatermark.CheckState = System.Windows.Forms.CheckState.Checked Then
			Watermark.watermarked = True
			Watermark.filename = txtWMFilename.Text
			Watermark.alternation = cbWMAlternation.SelectedIndex
			If optWMPageRange_0.Checked Then
				Watermark.firstPage = 0
				Watermark.lastPage = 0
			Else
				Watermark.firstPage = CShort(txtFirstWMPage.Text)
				Watermark.lastPage = CShort(txtLastWMPage.Text)
			End If
			' Percent back to a fraction: 25 in the box gives 0.25.
			Watermark.opacity = 0.01 * CDbl(udOpacity.Value)
		Else
			Watermark.watermarked = False
		End If
	End Sub

	''' <summary>
	''' Wraps the format string in a per-type resource pattern for the list boxes; an unrecognised
	''' type shows as an empty line.
	''' </summary>
	Private Function GetAnnotationDisplayString(ByVal annotType As PdfGUIConstants.AnnotationTypeSpecifier, ByVal annotFormat As String) As String
		Select Case annotType
			Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM
				GetAnnotationDisplayString = String.Format(My.Resources.S_PAGE_STAMP_LIST_FORMAT, annotFormat)
			Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE
				GetAnnotationDisplayString = String.Format(My.Resources.S_DATE_STAMP_LIST_FORMAT, annotFormat)
			Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES
				GetAnnotationDisplayString = String.Format(My.Resources.S_BATES_STAMP_LIST_FORMAT, annotFormat)
			Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM
				GetAnnotationDisplayString = String.Format(My.Resources.S_CUSTOM_STAMP_LIST_FORMAT, annotFormat)
			Case Else
				GetAnnotationDisplayString = ""
		End Select
	End Function

	''' <summary>
	''' Rebuilds the three list boxes from the selected tab's group, so list row n-1 matches
	''' collection item n. Existing selections vanish, which is why the remove button is disabled
	''' first. On tabs past 1 the lists end up empty.
	''' </summary>
	Public Sub RefreshItems()
		Dim curAnnot As clsCVTextAnnotation
		Dim i As Short

		btnRemoveHeader.Enabled = False

		LeftItems.Items.Clear()
		CenterItems.Items.Clear()
		RightItems.Items.Clear()

		If TabControl1.SelectedIndex = 0 Then
			' VB Collections are 1-based, hence 1 To Count.
			For i = 1 To MainModule.HeaderAnnotations.LeftItems.Count
				curAnnot = MainModule.HeaderAnnotations.LeftItems.Item(i)
				LeftItems.Items.Add(GetAnnotationDisplayString(curAnnot.annotType, curAnnot.annotFormat))
			Next i
			For i = 1 To MainModule.HeaderAnnotations.CenterItems.Count
				curAnnot = MainModule.HeaderAnnotations.CenterItems.Item(i)
				CenterItems.Items.Add(GetAnnotationDisplayString(curAnnot.annotType, curAnnot.annotFormat))
			Next i
			For i = 1 To MainModule.HeaderAnnotations.RightItems.Count
				curAnnot = MainModule.HeaderAnnotations.RightItems.Item(i)
				RightItems.Items.Add(GetAnnotationDisplayString(curAnnot.annotType, curAnnot.annotFormat))
			Next i
		ElseIf TabControl1.SelectedIndex = 1 Then
			For i = 1 To MainModule.FooterAnnotations.LeftItems.Count
				curAnnot = MainModule.FooterAnnotations.LeftItems.Item(i)
				LeftItems.Items.Add(GetAnnotationDisplayString(curAnnot.annotType, curAnnot.annotFormat))
			Next i
			For i = 1 To MainModule.FooterAnnotations.CenterItems.Count
				curAnnot = MainModule.FooterAnnotations.CenterItems.Item(i)
				CenterItems.Items.Add(GetAnnotationDisplayString(curAnnot.annotType, curAnnot.annotFormat))
			Next i
			For i = 1 To MainModule.FooterAnnotations.RightItems.Count
				curAnnot = MainModule.FooterAnnotations.RightItems.Item(i)
				RightItems.Items.Add(GetAnnotationDisplayString(curAnnot.annotType, curAnnot.annotFormat))
			Next i
		End If
	End Sub

	Private Sub btnAddHeaderFooter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAddHeaderFooter.Click
		Dim curAnnot As clsCVTextAnnotation
		Dim i As Short
		Dim response As Short
		Dim hasBatesStamp As Boolean

		' The field-type combo's index is compared with and stored as an AnnotationTypeSpecifier,
		' so its item order must follow that enum. Trim means text of spaces alone also counts as
		' blank.
		If Me.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM AndAlso Trim(Me.CustomTextBox.Text).Length = 0 Then
			MsgBox(My.Resources.S_SPECIFY_TEXT_STRING, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
			Me.CustomTextBox.Focus()
			Exit Sub
		End If

		' Every list of both groups is scanned, because one Bates start number is shared by header
		' and footer. Each Exit For leaves only its own loop, and the flag stays True.
		If Me.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
			hasBatesStamp = False

			For i = 1 To MainModule.HeaderAnnotations.LeftItems.Count
				curAnnot = MainModule.HeaderAnnotations.LeftItems.Item(i)
				If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
					hasBatesStamp = True
					Exit For
				End If
			Next
			For i = 1 To MainModule.HeaderAnnotations.CenterItems.Count
				curAnnot = MainModule.HeaderAnnotations.CenterItems.Item(i)
				If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
					hasBatesStamp = True
					Exit For
				End If
			Next i
			For i = 1 To MainModule.HeaderAnnotations.RightItems.Count
				curAnnot = MainModule.HeaderAnnotations.RightItems.Item(i)
				If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
					hasBatesStamp = True
					Exit For
				End If
			Next i
			For i = 1 To MainModule.FooterAnnotations.LeftItems.Count
				curAnnot = MainModule.FooterAnnotations.LeftItems.Item(i)
				If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
					hasBatesStamp = True
					Exit For
				End If
			Next i
			For i = 1 To MainModule.FooterAnnotations.CenterItems.Count
				curAnnot = MainModule.FooterAnnotations.CenterItems.Item(i)
				If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
					hasBatesStamp = True
					Exit For
				End If
			Next i
			For i = 1 To MainModule.FooterAnnotations.RightItems.Count
				curAnnot = MainModule.FooterAnnotations.RightItems.Item(i)
				If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
					hasBatesStamp = True
					Exit For
				End If
			Next i
			' And evaluates both sides, so CInt runs on the start box even when no Bates stamp
			' exists yet. Non-numeric text throws here. Example: an existing stamp with start 1000
			' and 1 typed in the box raises the prompt, and No leaves without adding anything.
			If (hasBatesStamp And MainModule.HeaderAnnotations.batesStartNumber <> CInt(txtBatesStart.Text)) Then
				response = MsgBox(My.Resources.S_BATES_STAMP_BASE_CHANGE_PROMPT & vbCrLf & _
								My.Resources.S_ARE_YOU_SURE, MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Resources.S_CHANGE_STARTING_NUMBER)
				If response = MsgBoxResult.No Then
					Exit Sub
				End If
			End If

			' Both groups always get the same start number, which keeps the comparison above
			' meaningful for either tab.
			MainModule.HeaderAnnotations.batesStartNumber = CInt(txtBatesStart.Text)
			MainModule.FooterAnnotations.batesStartNumber = CInt(txtBatesStart.Text)
		End If

		curAnnot = New clsCVTextAnnotation
		curAnnot.annotType = Me.FieldTypeCombo.SelectedIndex
		' Date and page-number fields take their format from the style list. Bates takes its
		' prefix from the text box, and custom fields take their text from it.
		If (curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM) Or (curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE) Then
			curAnnot.annotFormat = Me.StyleCombo.Text
		Else
			curAnnot.annotFormat = Me.CustomTextBox.Text
			If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM And curAnnot.annotFormat = "" Then
				response = MsgBox(My.Resources.S_INSERT_BLANK_ANNOTATION, MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Resources.S_EMPTY_STRING)
				If response = MsgBoxResult.No Then Exit Sub
			End If
		End If
		' The colour is kept as an OLE colour integer; the properties form turns it back with
		' FromOle.
		curAnnot.color = System.Drawing.ColorTranslator.ToOle(Me.FontColorBox.BackColor)
		curAnnot.fontName = Me.FontCombo.Text
		' CSng throws if the size box holds non-numeric text.
		curAnnot.fontSize = CSng(Me.FontSizeCombo.Text)
		curAnnot.alignment = Me.AlignmentCombo.SelectedIndex

		' Any alignment other than left or center, including -1 when nothing is selected, goes to
		' the right list. On tabs past 1 the annotation is built but not stored.
		If TabControl1.SelectedIndex = 0 Then
			If Me.AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.LEFT_JUSTIFIED Then
				MainModule.HeaderAnnotations.LeftItems.Add(curAnnot)
			ElseIf Me.AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.CENTER_JUSTIFIED Then
				MainModule.HeaderAnnotations.CenterItems.Add(curAnnot)
			Else
				MainModule.HeaderAnnotations.RightItems.Add(curAnnot)
			End If
		ElseIf TabControl1.SelectedIndex = 1 Then
			If Me.AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.LEFT_JUSTIFIED Then
				MainModule.FooterAnnotations.LeftItems.Add(curAnnot)
			ElseIf Me.AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.CENTER_JUSTIFIED Then
				MainModule.FooterAnnotations.CenterItems.Add(curAnnot)
			Else
				MainModule.FooterAnnotations.RightItems.Add(curAnnot)
			End If
		End If

		RefreshItems()
	End Sub

	Public Sub btnRemoveHeader_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRemoveHeader.Click
		RemoveCurrentItem()
		RefreshItems()
	End Sub

	''' <summary>
	''' The alignment of the list marked ACTIVE by its MouseUp handler, or -1 when that list has no
	''' selected item.
	''' </summary>
	Private Function ActiveAlignment() As Short
		' The returned position is passed straight to AlignedItems as an alignment, so the order
		' left, center, right must follow the AlignmentType values. When several lists carry the
		' tag, the first with a selection wins.
		Dim lists() As System.Windows.Forms.ListBox = {LeftItems, CenterItems, RightItems}
		Dim i As Short
		For i = 0 To 2
			If lists(i).Tag = "ACTIVE" And lists(i).SelectedIndex >= 0 Then Return i
		Next i
		Return -1
	End Function

	''' <summary>
	''' Returns the live collection from the shared group, not a copy, so Remove and Add on the
	''' result change the stored annotations.
	''' </summary>
	Private Function AlignedItems(ByVal alignment As PdfGUIConstants.AlignmentType) As Collection
		Dim group As cvTextAnnotationGroup
		If TabControl1.SelectedIndex = 0 Then group = MainModule.HeaderAnnotations Else group = MainModule.FooterAnnotations
		If alignment = PdfGUIConstants.AlignmentType.LEFT_JUSTIFIED Then Return group.LeftItems
		If alignment = PdfGUIConstants.AlignmentType.CENTER_JUSTIFIED Then Return group.CenterItems
		Return group.RightItems
	End Function

	Private Function ActiveIndex(ByVal alignment As Short) As Short
		' Turns the 0-based list row into the 1-based Collection position: the third row,
		' SelectedIndex 2, is item 3. With no selection this yields 0.
		Return New System.Windows.Forms.ListBox() {LeftItems, CenterItems, RightItems}(alignment).SelectedIndex + 1
	End Function

	''' <summary>
	''' Removes from the model only; each caller refreshes the lists afterwards. Nothing happens
	''' when no active list has a selection.
	''' </summary>
	Sub RemoveCurrentItem()
		Dim alignment As Short = ActiveAlignment()
		If alignment >= 0 Then AlignedItems(alignment).Remove(ActiveIndex(alignment))
	End Sub

	Private Sub mnuAnnotationRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAnnotationRemove.Click
		RemoveCurrentItem()
		RefreshItems()
	End Sub

	Private Sub mnuAnnotationProperties_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAnnotationProperties.Click
		Dim alignment As Short = ActiveAlignment()
		Dim index As Short
		Dim curAnnot As clsCVTextAnnotation
		Dim frm As AnnotationPropertiesForm

		If alignment < 0 Then Exit Sub
		index = ActiveIndex(alignment)
		' The annotation object is handed to the properties form, and its state is read again
		' after the dialog closes.
		curAnnot = AlignedItems(alignment).Item(index)
		frm = New AnnotationPropertiesForm
		frm.m_annot = curAnnot
		frm.FillFields()
		frm.Text = IIf(TabControl1.SelectedIndex = 0, My.Resources.S_HEADER_ITEM_PROPERTIES, My.Resources.S_FOOTER_ITEM_PROPERTIES)
		' The annotation type is used as an index into the field-type combo, relying on the same
		' enum-to-item order as the add button.
		frm.lblFieldTypeValue.Text = FieldTypeCombo.Items(curAnnot.annotType)
		If curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE Or curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM Then
			frm.lblStyleLabel.Text = My.Resources.S_ANNOTATION_FORMAT_STYLE
			' IndexOf returns -1 for a format not in the list, which leaves the combo with no
			' selection.
			frm.StyleCombo.SelectedIndex = frm.StyleCombo.Items.IndexOf(curAnnot.annotFormat)
			frm.CustomTextBox.Visible = False
		Else
			frm.lblStyleLabel.Text = IIf(curAnnot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES, My.Resources.S_ANNOTATION_FORMAT_PREFIX, My.Resources.S_ANNOTATION_FORMAT_TEXT)
			frm.CustomTextBox.Text = curAnnot.annotFormat
			frm.StyleCombo.Visible = False
		End If
		frm.FontCombo.SelectedIndex = frm.FontCombo.Items.IndexOf(curAnnot.fontName)
		frm.FontSizeCombo.Text = CStr(curAnnot.fontSize)
		frm.picColor.BackColor = System.Drawing.ColorTranslator.FromOle(curAnnot.color)
		frm.AlignmentCombo.SelectedIndex = curAnnot.alignment
		' The index was captured before the modal dialog; RefreshItems has not run in between, so
		' it still points at the same item.
		frm.ShowDialog()
		' A new alignment moves the item to the list of that alignment.
		If curAnnot.alignment <> alignment And curAnnot.alignment >= 0 Then
			AlignedItems(alignment).Remove(index)
			AlignedItems(curAnnot.alignment).Add(curAnnot)
			RefreshItems()
		End If
	End Sub

	''' <summary>
	''' Runs the same removal and refresh as the context menu's Remove item.
	''' </summary>
	Private Sub btnRemoveHeader_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
		mnuAnnotationRemove_Click(eventSender, eventArgs)
	End Sub

	Private Sub CenterItems_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CenterItems.Leave
		' The button stays enabled when it is what took focus, so a click on it can still act on
		' the list's selection.
		If Not btnRemoveHeader.Focused Then btnRemoveHeader.Enabled = False
	End Sub

	Private Sub CenterItems_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CenterItems.MouseUp
		' MouseButtons values are bit flags: Left is &H100000, Right &H200000 and Middle &H400000.
		' Integer division maps them to 1, 2 and 4, the VB6 button constants. For example, a right
		' click gives &H200000 \ &H100000 = 2.
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)

		' Only one list is marked active, and the other two lose their selection. This keeps
		' ActiveAlignment unambiguous.
		LeftItems.Tag = ""
		CenterItems.Tag = "ACTIVE"
		RightItems.Tag = ""
		LeftItems.SelectedIndex = -1
		RightItems.SelectedIndex = -1
		If CenterItems.Items.Count > 0 Then
			' An empty selection on a non-empty list becomes the first row, so remove and
			' properties always have a target.
			If CenterItems.SelectedIndex = -1 Then CenterItems.SelectedIndex = 0
			btnRemoveHeader.Enabled = True
		End If
		' Clicking a list also sets the alignment for the next added item, so new items land in
		' the list last clicked.
		AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.CENTER_JUSTIFIED
		If Button = VB6.MouseButtonConstants.RightButton And CenterItems.SelectedIndex >= 0 Then
			' Cursor.Position is in screen coordinates; PointToClient converts it so the menu
			' opens under the pointer.
			mnuAnnotation.Show(CenterItems, CenterItems.PointToClient(System.Windows.Forms.Cursor.Position))
		End If
	End Sub

	Private Sub ColorButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorButton.Click
		ColorDialog1.ShowDialog()
		FontColorBox.BackColor = ColorDialog1.Color
		' Focus moves to the add button after the colour is chosen.
		btnAddHeaderFooter.Focus()
	End Sub

	Private Sub FieldTypeCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FieldTypeCombo.SelectedIndexChanged
		Dim i As Short
		If Not IsInitialized Then Exit Sub
		If Me.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE Then
			Me.StyleCombo.Visible = True
			Me.CustomTextBox.Visible = False
			Me.lblBatesStart.Visible = False
			Me.txtBatesStart.Visible = False
			Me.StyleCombo.Items.Clear()
			' UBound is inclusive, so every entry of the style array is added. The first is then
			' preselected so that StyleCombo.Text is never blank when added.
			For i = 0 To UBound(dateStyleList)
				Me.StyleCombo.Items.Add(dateStyleList(i))
			Next i
			StyleCombo.SelectedIndex = 0
			Me.lblFieldFormat.Text = My.Resources.S_ANNOTATION_FORMAT_STYLE
		ElseIf Me.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM Then
			Me.StyleCombo.Visible = True
			Me.CustomTextBox.Visible = False
			Me.lblBatesStart.Visible = False
			Me.txtBatesStart.Visible = False
			Me.StyleCombo.Items.Clear()
			For i = 0 To UBound(pageStyleList)
				Me.StyleCombo.Items.Add(pageStyleList(i))
			Next i
			StyleCombo.SelectedIndex = 0
			Me.lblFieldFormat.Text = My.Resources.S_ANNOTATION_FORMAT_STYLE
		ElseIf Me.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
			Me.StyleCombo.Visible = False
			Me.CustomTextBox.Visible = True
			' Twips convert with the screen DPI: at 96 DPI, 975 twips is 65 pixels, leaving room
			' beside the box for the Bates start field. At the same DPI, 1900 twips gives 126.67,
			' which rounds to 127 pixels.
			Me.CustomTextBox.Width = VB6.TwipsToPixelsX(975)
			Me.CustomTextBox.Text = ""
			Me.lblBatesStart.Visible = True
			Me.txtBatesStart.Visible = True
			Me.lblFieldFormat.Text = My.Resources.S_ANNOTATION_FORMAT_PREFIX
		ElseIf Me.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM Then
			Me.StyleCombo.Visible = False
			Me.CustomTextBox.Visible = True
			Me.CustomTextBox.Width = VB6.TwipsToPixelsX(1900)
			' Each type change clears the text, so a Bates prefix is not carried over as custom
			' text.
			Me.CustomTextBox.Text = ""
			Me.lblBatesStart.Visible = False
			Me.txtBatesStart.Visible = False
			Me.lblFieldFormat.Text = My.Resources.S_ANNOTATION_FORMAT_TEXT
		Else
			Me.StyleCombo.Visible = False
			Me.CustomTextBox.Visible = True
			Me.CustomTextBox.Width = VB6.TwipsToPixelsX(1900)
			Me.CustomTextBox.Text = ""
			Me.lblBatesStart.Visible = False
			Me.txtBatesStart.Visible = False
			Me.lblFieldFormat.Text = My.Resources.S_ANNOTATION_FORMAT_TEXT
		End If
	End Sub

	Private Sub LeftItems_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LeftItems.Leave
		If Not btnRemoveHeader.Focused Then btnRemoveHeader.Enabled = False
	End Sub

	Private Sub LeftItems_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles LeftItems.MouseUp
		' Uses the same flag-to-VB6-button mapping as the center list.
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)

		' Marks the left list active and clears the other two lists' selections, as for the center
		' list.
		LeftItems.Tag = "ACTIVE"
		CenterItems.Tag = ""
		RightItems.Tag = ""
		CenterItems.SelectedIndex = -1
		RightItems.SelectedIndex = -1
		If LeftItems.Items.Count > 0 Then
			If LeftItems.SelectedIndex = -1 Then LeftItems.SelectedIndex = 0
			btnRemoveHeader.Enabled = True
		End If
		' Sets the left alignment, so the next added item joins this list.
		AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.LEFT_JUSTIFIED
		If Button = VB6.MouseButtonConstants.RightButton And LeftItems.SelectedIndex >= 0 Then
			mnuAnnotation.Show(LeftItems, LeftItems.PointToClient(System.Windows.Forms.Cursor.Position))
		End If
	End Sub

	Private Sub RightItems_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RightItems.Leave
		If Not btnRemoveHeader.Focused Then btnRemoveHeader.Enabled = False
	End Sub

	Private Sub RightItems_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles RightItems.MouseUp
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)

		' Marks the right list active and clears the other two lists' selections.
		LeftItems.Tag = ""
		CenterItems.Tag = ""
		RightItems.Tag = "ACTIVE"
		LeftItems.SelectedIndex = -1
		CenterItems.SelectedIndex = -1
		If RightItems.Items.Count > 0 Then
			If RightItems.SelectedIndex = -1 Then RightItems.SelectedIndex = 0
			btnRemoveHeader.Enabled = True
		End If
		' Sets the right alignment, so the next added item joins this list.
		AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.RIGHT_JUSTIFIED
		If Button = VB6.MouseButtonConstants.RightButton And RightItems.SelectedIndex >= 0 Then
			mnuAnnotation.Show(RightItems, RightItems.PointToClient(System.Windows.Forms.Cursor.Position))
		End If
	End Sub
End Class
