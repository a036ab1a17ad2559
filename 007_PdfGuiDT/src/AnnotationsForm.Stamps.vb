' Manages the stamp list of an annotations form: the user picks an image file, image type, page
' range, offset, scale and optional colour mask ranges, and btnAddStamp_Click checks the file type
' against the image type before it appends a clsCVStampItem to StampItems and a matching row to
' StampListView. StampItems is read with 1-based positions (list row i is StampItems position i +
' 1), and the move, remove and properties routines rely on both lists staying in the same order.
' Mask value boxes are clamped to 0–255 when focus leaves them, and ValidateColorRange then keeps
' each lower bound at or below its upper bound. Mouse clicks on the list turn the remove and move
' buttons on or off, and a right click opens a read-only properties dialog for the selected stamp.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class AnnotationsForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
    
	''' <summary>
	''' Turns the mask range controls on or off to match the masking check box and the image type;
	''' it does nothing until IsInitialized is set, so setting up the controls does not run it
	''' early.
	''' </summary>
	Private Sub chkMasking_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMasking.CheckStateChanged
		If Not IsInitialized Then Exit Sub
		
		' Mask ranges apply only when masking is checked and the image type is not at index 0; VB
		' And evaluates both sides here.
		If chkMasking.CheckState = System.Windows.Forms.CheckState.Checked And cbImageType.SelectedIndex <> 0 Then
			frMaskRange.Enabled = True
			lblMinMaskval.Enabled = True
			lblMaxMaskval.Enabled = True
			' Image type index 1 uses a single gray range, so only the gray boxes and choosers are
			' enabled and the red, green and blue ones are disabled.
			If cbImageType.SelectedIndex = 1 Then
				lblRedMaskRange.Enabled = False
				lblGreenMaskRange.Enabled = False
				lblBlueMaskRange.Enabled = False
				RedValBox_0.Enabled = False
				GreenValBox_0.Enabled = False
				BlueValBox_0.Enabled = False
				RedValBox_1.Enabled = False
				GreenValBox_1.Enabled = False
				BlueValBox_1.Enabled = False
				btnRedChooser_0.Enabled = False
				btnGreenChooser_0.Enabled = False
				btnBlueChooser_0.Enabled = False
				btnRedChooser_1.Enabled = False
				btnGreenChooser_1.Enabled = False
				btnBlueChooser_1.Enabled = False
				lblGrayMaskRange.Enabled = True
				GrayValBox_0.Enabled = True
				GrayValBox_1.Enabled = True
				btnGrayChooser_0.Enabled = True
				btnGrayChooser_1.Enabled = True
			Else
				' Any other nonzero image type index uses separate red, green and blue ranges, and
				' the gray controls are disabled.
				lblRedMaskRange.Enabled = True
				lblGreenMaskRange.Enabled = True
				lblBlueMaskRange.Enabled = True
				RedValBox_0.Enabled = True
				GreenValBox_0.Enabled = True
				BlueValBox_0.Enabled = True
				RedValBox_1.Enabled = True
				GreenValBox_1.Enabled = True
				BlueValBox_1.Enabled = True
				btnRedChooser_0.Enabled = True
				btnGreenChooser_0.Enabled = True
				btnBlueChooser_0.Enabled = True
				btnRedChooser_1.Enabled = True
				btnGreenChooser_1.Enabled = True
				btnBlueChooser_1.Enabled = True
				lblGrayMaskRange.Enabled = False
				GrayValBox_0.Enabled = False
				GrayValBox_1.Enabled = False
				btnGrayChooser_0.Enabled = False
				btnGrayChooser_1.Enabled = False
			End If
		Else
			' Masking off, or image type index 0: every mask control is disabled, including the
			' frame and the min/max labels.
			frMaskRange.Enabled = False
			lblMinMaskval.Enabled = False
			lblMaxMaskval.Enabled = False
			lblRedMaskRange.Enabled = False
			lblGreenMaskRange.Enabled = False
			lblBlueMaskRange.Enabled = False
			RedValBox_0.Enabled = False
			GreenValBox_0.Enabled = False
			BlueValBox_0.Enabled = False
			RedValBox_1.Enabled = False
			GreenValBox_1.Enabled = False
			BlueValBox_1.Enabled = False
			btnRedChooser_0.Enabled = False
			btnGreenChooser_0.Enabled = False
			btnBlueChooser_0.Enabled = False
			btnRedChooser_1.Enabled = False
			btnGreenChooser_1.Enabled = False
			btnBlueChooser_1.Enabled = False
			lblGrayMaskRange.Enabled = False
			GrayValBox_0.Enabled = False
			GrayValBox_1.Enabled = False
			btnGrayChooser_0.Enabled = False
			btnGrayChooser_1.Enabled = False
		End If
		
	End Sub
	
	''' <summary>
	''' Keeps one channel's range ordered after one of its bounds changes; rangeBnd 0 means the
	''' lower box changed, and the upper box is raised to match, while any other value means the
	''' upper box changed, and the lower box is lowered to match. For example, red min set to 200
	''' while max is 100 makes max 200. Both boxes must hold integer text for CShort to parse, and a
	''' colorRange value outside the four cases changes nothing.
	''' </summary>
	Private Sub ValidateColorRange(ByRef colorRange As Short, ByRef rangeBnd As Short)
		Select Case colorRange
			Case PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_RED 'RED
				If rangeBnd = 0 Then
					If CShort(RedValBox_0.Text) > CShort(RedValBox_1.Text) Then RedValBox_1.Text = RedValBox_0.Text
				Else
					If CShort(RedValBox_1.Text) < CShort(RedValBox_0.Text) Then RedValBox_0.Text = RedValBox_1.Text
				End If
			Case PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GREEN 'GREEN
				If rangeBnd = 0 Then
					If CShort(GreenValBox_0.Text) > CShort(GreenValBox_1.Text) Then GreenValBox_1.Text = GreenValBox_0.Text
				Else
					If CShort(GreenValBox_1.Text) < CShort(GreenValBox_0.Text) Then GreenValBox_0.Text = GreenValBox_1.Text
				End If
			Case PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_BLUE 'BLUE
				If rangeBnd = 0 Then
					If CShort(BlueValBox_0.Text) > CShort(BlueValBox_1.Text) Then BlueValBox_1.Text = BlueValBox_0.Text
				Else
					If CShort(BlueValBox_1.Text) < CShort(BlueValBox_0.Text) Then BlueValBox_0.Text = BlueValBox_1.Text
				End If
			Case PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GRAY 'GRAY
				If rangeBnd = 0 Then
					If CShort(GrayValBox_0.Text) > CShort(GrayValBox_1.Text) Then GrayValBox_1.Text = GrayValBox_0.Text
				Else
					If CShort(GrayValBox_1.Text) < CShort(GrayValBox_0.Text) Then GrayValBox_0.Text = GrayValBox_1.Text
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Checks the chosen file against the image type, then records every current setting in a new
	''' clsCVStampItem, appends it to StampItems and adds a list row showing the file name and the
	''' image type text.
	''' </summary>
	Private Sub btnAddStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddStamp.Click
		Dim ext As String
		Dim Item As System.Windows.Forms.ListViewItem
		Dim stampInfo As clsCVStampItem = New clsCVStampItem
		
		' Mid from 2 drops the leading dot that GetExtension returns (a name without one gives ""),
		' and LCase makes the comparison case-insensitive.
		ext = LCase(Mid(System.IO.Path.GetExtension(txtStampFilename.Text), 2))
		' TIFF and BMP files are accepted only when the image type text is the bitonal item; JPEG
		' files are accepted for every type; any other extension, or none, is rejected with a
		' message and focus goes back to the file name box.
		If  ext = "tif" Or ext = "tiff" Or ext = "bmp" Then
			If cbImageType.Text <> My.Resources.S_CBITEM_BITONAL Then
				MsgBox(My.Resources.S_STAMP_REQUIREMENTS_2, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_OPTIONS)
				txtStampFilename.Focus()
				Exit Sub
			End If
		ElseIf ext <> "jpg" And ext <> "jpeg" Then
			MsgBox(My.Resources.S_STAMP_REQUIREMENTS_1, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_FILE)
			txtStampFilename.Focus()
			Exit Sub
		End If
		
		With stampInfo
			.filename = txtStampFilename.Text
			.alternation = cbStampAlternation.SelectedIndex
			' The first page option stores firstPage = lastPage = 0, which ShowStampProperties
			' displays as all pages.
			If optStampPageRange_0.Checked = True Then
				.firstPage = 0
				.lastPage = 0
			Else
				.firstPage = CShort(txtFirstStampPage.Text)
				.lastPage = CShort(txtLastStampPage.Text)
				' A typed first page of 0 becomes 1, and a last page below the first is raised to
				' it; for example, first 7 and last 3 are stored as 7 to 7.
				If .firstPage = 0 Then .firstPage = 1
				If .firstPage > .lastPage Then .lastPage = .firstPage
			End If
			' CByte accepts only 0–255, and the Leave handlers of the value boxes clamp them to
			' that range; all four ranges are stored even when masking is off.
			.redRange.min = CByte(CShort(RedValBox(0).Text))
			.redRange.max = CByte(CShort(RedValBox(1).Text))
			.greenRange.min = CByte(CShort(GreenValBox(0).Text))
			.greenRange.max = CByte(CShort(GreenValBox(1).Text))
			.blueRange.min = CByte(CShort(BlueValBox(0).Text))
			.blueRange.max = CByte(CShort(BlueValBox(1).Text))
			.grayRange.min = CByte(CShort(GrayValBox(0).Text))
			.grayRange.max = CByte(CShort(GrayValBox(1).Text))
			' Unit and image type settings are stored as combo box indices, and
			' ShowStampProperties and RefreshStampItems turn them back into text with
			' VB6.GetItemString.
			.colorLevel = cbImageType.SelectedIndex
			.offsetX = udXOffset.Value
			.offsetY = udYOffset.Value
			.XUnits = cbXUnits.SelectedIndex
			.YUnits = cbYUnits.SelectedIndex
			.scaleX = udXScale.Value
			.scaleY = udYScale.Value
			.widthUnits = cbWidthUnits.SelectedIndex
			.heightUnits = cbHeightUnits.SelectedIndex
			.useMask = (chkMasking.CheckState = System.Windows.Forms.CheckState.Checked)
		End With
		' Appending to StampItems and to the list view in the same step keeps list row i matched
		' with StampItems position i + 1.
		StampItems.Add(stampInfo)
		
		Item = StampListView.Items.Add(txtStampFilename.Text)
		Item.SubItems.Add(cbImageType.Text)
		
		' Clearing the name raises TextChanged, which disables the Add button until another file
		' is named.
		txtStampFilename.Text = ""
		
	End Sub
	
    
    ''' <summary>
    ''' Each value box filters keystrokes through IsValidIntegerInput; a rejected key beeps, and
    ''' e.Handled = True keeps the character out of the box.
    ''' </summary>
    Private Sub BlueValBox_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BlueValBox_0.KeyPress
        If IsValidIntegerInput(e.KeyChar, BlueValBox_0.Text, BlueValBox_0.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    ''' <summary>
    ''' On leaving a value box, text that is not numeric becomes 0, and values outside 0–255 are
    ''' clamped to the nearer end, so "300" becomes "255" and "-4" becomes "0".
    ''' </summary>
    Private Sub BlueValBox_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueValBox_0.Leave
        If IsNumeric(BlueValBox_0.Text) = False Then
            BlueValBox_0.Text = "0"
        ElseIf CDbl(BlueValBox_0.Text) < 0 Then 
            BlueValBox_0.Text = "0"
        ElseIf CDbl(BlueValBox_0.Text) > 255 Then 
            BlueValBox_0.Text = "255"
        End If
        ' The clamped value is then checked against the other box of the same channel; bound 0
        ' here pushes the upper box up if needed.
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_BLUE, 0)
    End Sub
    
    Private Sub BlueValBox_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BlueValBox_1.KeyPress
        If IsValidIntegerInput(e.KeyChar, BlueValBox_1.Text, BlueValBox_1.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub BlueValBox_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueValBox_1.Leave
        If IsNumeric(BlueValBox_1.Text) = False Then
            BlueValBox_1.Text = "0"
        ElseIf CDbl(BlueValBox_1.Text) < 0 Then 
            BlueValBox_1.Text = "0"
        ElseIf CDbl(BlueValBox_1.Text) > 255 Then 
            BlueValBox_1.Text = "255"
        End If
        ' Bound 1 marks this as the upper box, so ValidateColorRange pulls the lower box down if
        ' needed.
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_BLUE, 1)
    End Sub
    
    Private Sub GreenValBox_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GreenValBox_0.KeyPress
        If IsValidIntegerInput(e.KeyChar, GreenValBox_0.Text, GreenValBox_0.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub GreenValBox_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenValBox_0.Leave
        If IsNumeric(GreenValBox_0.Text) = False Then
            GreenValBox_0.Text = "0"
        ElseIf CDbl(GreenValBox_0.Text) < 0 Then 
            GreenValBox_0.Text = "0"
        ElseIf CDbl(GreenValBox_0.Text) > 255 Then 
            GreenValBox_0.Text = "255"
        End If
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GREEN, 0)
    End Sub
    
    Private Sub GreenValBox_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GreenValBox_1.KeyPress
        If IsValidIntegerInput(e.KeyChar, GreenValBox_1.Text, GreenValBox_1.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub GreenValBox_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenValBox_1.Leave
        If IsNumeric(GreenValBox_1.Text) = False Then
            GreenValBox_1.Text = "0"
        ElseIf CDbl(GreenValBox_1.Text) < 0 Then 
            GreenValBox_1.Text = "0"
        ElseIf CDbl(GreenValBox_1.Text) > 255 Then 
            GreenValBox_1.Text = "255"
        End If
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GREEN, 1)
    End Sub
    
    Private Sub RedValBox_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RedValBox_0.KeyPress
        If IsValidIntegerInput(e.KeyChar, RedValBox_0.Text, RedValBox_0.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub RedValBox_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedValBox_0.Leave
        If IsNumeric(RedValBox_0.Text) = False Then
            RedValBox_0.Text = "0"
        ElseIf CDbl(RedValBox_0.Text) < 0 Then 
            RedValBox_0.Text = "0"
        ElseIf CDbl(RedValBox_0.Text) > 255 Then 
            RedValBox_0.Text = "255"
        End If
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_RED, 0)
    End Sub
    
    Private Sub RedValBox_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RedValBox_1.KeyPress
        If IsValidIntegerInput(e.KeyChar, RedValBox_1.Text, RedValBox_1.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub RedValBox_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedValBox_1.Leave
        If IsNumeric(RedValBox_1.Text) = False Then
            RedValBox_1.Text = "0"
        ElseIf CDbl(RedValBox_1.Text) < 0 Then 
            RedValBox_1.Text = "0"
        ElseIf CDbl(RedValBox_1.Text) > 255 Then 
            RedValBox_1.Text = "255"
        End If
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_RED, 1)
    End Sub
    
    Private Sub GrayValBox_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrayValBox_0.KeyPress
        If IsValidIntegerInput(e.KeyChar, GrayValBox_0.Text, GrayValBox_0.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub GrayValBox_0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrayValBox_0.Leave
        If IsNumeric(GrayValBox_0.Text) = False Then
            GrayValBox_0.Text = "0"
        ElseIf CDbl(GrayValBox_0.Text) < 0 Then 
            GrayValBox_0.Text = "0"
        ElseIf CDbl(GrayValBox_0.Text) > 255 Then 
            GrayValBox_0.Text = "255"
        End If
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GRAY, 0)
    End Sub
    
    Private Sub GrayValBox_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrayValBox_1.KeyPress
        If IsValidIntegerInput(e.KeyChar, GrayValBox_1.Text, GrayValBox_1.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub GrayValBox_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrayValBox_1.Leave
        If IsNumeric(GrayValBox_1.Text) = False Then
            GrayValBox_1.Text = "0"
        ElseIf CDbl(GrayValBox_1.Text) < 0 Then 
            GrayValBox_1.Text = "0"
        ElseIf CDbl(GrayValBox_1.Text) > 255 Then 
            GrayValBox_1.Text = "255"
        End If
        ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GRAY, 1)
    End Sub
    
	Private Sub cbImageType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbImageType.SelectedIndexChanged
		
		If Not IsInitialized Then Exit Sub
		If cbImageType.Text = My.Resources.S_CBITEM_BITONAL Then
			' Re-runs the masking handler so that the enabled mask controls follow the new image
			' type.
			chkMasking_CheckStateChanged(chkMasking, New System.EventArgs())
		Else
			chkMasking_CheckStateChanged(chkMasking, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Moves the selected stamp one place down: with A, B, C and B selected (row 1), it takes
	''' StampItems item 2 (B), removes it to leave A, C, and adds it after position 2 (C) to give A,
	''' C, B. The button is enabled only when the selected row is not the last one.
	''' </summary>
	Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
		
		Dim sourceIndex As Short
		Dim stampCopy As clsCVStampItem
		
		sourceIndex = StampListView.SelectedItems(0).Index
		' Row sourceIndex is StampItems position sourceIndex + 1, so this is the selected stamp
		' itself.
		stampCopy = CType(StampItems.Item(sourceIndex + 1), clsCVStampItem)
		RemoveCurrentStamp()
		StampItems.Add(stampCopy, After:=sourceIndex + 1)
		RefreshStampItems()
		StampListView_ItemActivate(StampListView, New System.EventArgs())
		' RefreshStampItems cleared the list and its selection, so the move and remove buttons
		' stay off until the user clicks a row again.
		btnMoveUp.Enabled = False
		btnMoveDown.Enabled = False
		btnRemoveStamp.Enabled = False
		
	End Sub
	
	''' <summary>
	''' Moves the selected stamp one place up: with A, B, C and B selected (row 1), it removes B to
	''' leave A, C, then adds it before position 1 to give B, A, C. MouseUp enables this button only
	''' when the selected row index is above 0, so Before is at least 1.
	''' </summary>
	Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
		
		Dim sourceIndex As Short
		Dim stampCopy As clsCVStampItem
		
		sourceIndex = StampListView.SelectedItems(0).Index
		stampCopy = CType(StampItems.Item(sourceIndex + 1), clsCVStampItem)
		RemoveCurrentStamp()
		StampItems.Add(stampCopy, Before:=sourceIndex)
		RefreshStampItems()
		StampListView_ItemActivate(StampListView, New System.EventArgs())
		btnMoveUp.Enabled = False
		btnMoveDown.Enabled = False
		btnRemoveStamp.Enabled = False
		
	End Sub
	
	''' <summary>
	''' Removes the selected stamp from StampItems and the list, then rebuilds the list; the buttons
	''' are disabled because no row is selected afterwards.
	''' </summary>
	Private Sub btnRemoveStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveStamp.Click
		
		RemoveCurrentStamp()
		RefreshStampItems()
		btnRemoveStamp.Enabled = False
		btnMoveUp.Enabled = False
		btnMoveDown.Enabled = False
		
	End Sub
    
    ''' <summary>
    ''' Page boxes use the same keystroke filter as the mask value boxes.
    ''' </summary>
    Private Sub txtFirstStampPage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstStampPage.KeyPress
        If IsValidIntegerInput(e.KeyChar, txtFirstStampPage.Text, txtFirstStampPage.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
    Private Sub txtLastStampPage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastStampPage.KeyPress
        If IsValidIntegerInput(e.KeyChar, txtLastStampPage.Text, txtLastStampPage.SelectionStart, False) = False Then
            Beep()
            e.Handled = True
        End If
    End Sub
    
	''' <summary>
	''' Text that is not numeric, or longer than five characters, becomes 1, and with Option Strict
	''' Off the number 1 is converted to text here.
	''' </summary>
	Private Sub txtFirstStampPage_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstStampPage.Leave
        If IsNumeric(txtFirstStampPage.Text) = False Or Len(txtFirstStampPage.Text) > 5 Then
            Beep()
            txtFirstStampPage.Text = 1
        End If
        Dim temp As Integer = CInt(txtFirstStampPage.Text)
        ' Keeps the first page within 1–32767 so that CShort in btnAddStamp_Click cannot overflow;
        ' for example, "40000" passes the length test but is reset to 1.
        If temp < 1 Or temp > 32767 Then
            Beep()
            temp = 1
        End If
        txtFirstStampPage.Text = CStr(temp)
    End Sub
    
    ''' <summary>
    ''' Invalid or out-of-range text in the last page box is replaced with the first page value, so
    ''' with first page "5", a last page of "0" becomes "5".
    ''' </summary>
    Private Sub txtLastStampPage_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastStampPage.Leave
        If IsNumeric(txtLastStampPage.Text) = False Or Len(txtLastStampPage.Text) > 5 Then
            Beep()
            txtLastStampPage.Text = txtFirstStampPage.Text
        End If
        Dim temp As Integer = CInt(txtLastStampPage.Text)
        If temp < 1 Or temp > 32767 Then
            Beep()
            txtLastStampPage.Text = txtFirstStampPage.Text
            ' Val reads the leading number of the first page text, which its own Leave handler has
            ' already normalised.
            temp = CInt(Val(txtFirstStampPage.Text))
        End If
        ' temp is now within 1–32767 or equal to the first page value, so the CShort conversion
        ' fits.
        txtLastStampPage.Text = CStr(CShort(temp))
    End Sub
    
	''' <summary>
	''' Removes the selected row from both lists and needs a selected row; StampItems uses position
	''' index + 1 to match list row index.
	''' </summary>
	Sub RemoveCurrentStamp()
		
		Dim index As Short
		
		index = StampListView.SelectedItems(0).Index
		StampItems.Remove(index + 1)
		StampListView.Items(index).Remove()
		
	End Sub
	
	''' <summary>
	''' Fills a new StampPropertiesForm with the selected stamp's settings, turning the stored combo
	''' indices back into their current combo texts, and shows it as a modal dialog.
	''' </summary>
	Sub ShowStampProperties()
		
		Dim index As Short
		Dim stampItem As clsCVStampItem
		Dim yUnitsText As String
		Dim widthUnitsText As String
		Dim heightUnitsText As String
		Dim xUnitsText As String
		
		' The + 1 turns the 0-based list row into the StampItems position.
		index = StampListView.SelectedItems(0).Index + 1
		stampItem = CType(StampItems.Item(index), clsCVStampItem)
		
		'CURRENT STAMP ITEM
		xUnitsText = VB6.GetItemString(cbXUnits, stampItem.XUnits)
		yUnitsText = VB6.GetItemString(cbYUnits, stampItem.YUnits)
		widthUnitsText = VB6.GetItemString(cbWidthUnits, stampItem.widthUnits)
		heightUnitsText = VB6.GetItemString(cbHeightUnits, stampItem.heightUnits)
		
		' A new dialog is created on each call, so no values are carried over from an earlier
		' stamp.
		frmStampProperties = New StampPropertiesForm()
		frmStampProperties.txtFilename.Text = stampItem.filename
		frmStampProperties.lblImageType.Text = VB6.GetItemString(cbImageType, stampItem.colorLevel)
		' The "0.0 " format gives one decimal and a trailing space before the unit text; an offset
		' of 2.04 shows as "X = 2.0 " followed by the X unit text.
		frmStampProperties.lblOffsetX.Text = "X = " & VB6.Format(stampItem.offsetX, "0.0 ") & xUnitsText
		frmStampProperties.lblOffsetY.Text = "Y = " & VB6.Format(stampItem.offsetY, "0.0 ") & yUnitsText
		frmStampProperties.lblWidth.Text = My.Resources.S_WIDTH & " = " & VB6.Format(stampItem.scaleX, "0.0 ") & widthUnitsText
		frmStampProperties.lblHeight.Text = My.Resources.S_HEIGHT & " = " & VB6.Format(stampItem.scaleY, "0.0 ") & heightUnitsText
		' A firstPage of 0 is the all-pages case stored by btnAddStamp_Click; otherwise both page
		' bounds are filled into S_RANGE.
		If stampItem.firstPage = 0 Then
			frmStampProperties.lblPageRange.Text = My.Resources.S_ALL_PAGES
		Else
			frmStampProperties.lblPageRange.Text = String.Format(My.Resources.S_RANGE, stampItem.firstPage, stampItem.lastPage)
		End If
		' Any alternation value other than none or odd is shown as even pages.
		If stampItem.alternation = PdfGUIConstants.AlternationTypes.ALTERNATE_NONE Then
			frmStampProperties.lblAlternation.Text = My.Resources.S_NONE
		ElseIf stampItem.alternation = PdfGUIConstants.AlternationTypes.ALTERNATE_ODD Then 
			frmStampProperties.lblAlternation.Text = My.Resources.S_ODD_PAGES
		Else
			frmStampProperties.lblAlternation.Text = My.Resources.S_EVEN_PAGES
		End If
		If stampItem.useMask Then
			frmStampProperties.lblImageMasking.Text = My.Resources.S_YES
		Else
			frmStampProperties.lblImageMasking.Text = My.Resources.S_NO
		End If
		' Ranges are shown only for masked stamps whose type text is not bitonal: the colour type
		' shows red, green and blue ranges, any other type shows the gray range, and every label
		' not used shows not applicable.
		If stampItem.useMask And VB6.GetItemString(cbImageType, stampItem.colorLevel) <> My.Resources.S_CBITEM_BITONAL Then
			If VB6.GetItemString(cbImageType, stampItem.colorLevel) = My.Resources.S_CBITEM_COLOR Then
				frmStampProperties.lblRedRange.Text = String.Format(My.Resources.S_RANGE, stampItem.redRange.min, stampItem.redRange.max)
				frmStampProperties.lblGreenRange.Text = String.Format(My.Resources.S_RANGE, stampItem.greenRange.min, stampItem.greenRange.max)
				frmStampProperties.lblBlueRange.Text = String.Format(My.Resources.S_RANGE, stampItem.blueRange.min, stampItem.blueRange.max)
				frmStampProperties.lblGrayRange.Text = My.Resources.S_NOT_APPLICABLE
			Else
				frmStampProperties.lblRedRange.Text = My.Resources.S_NOT_APPLICABLE
				frmStampProperties.lblGreenRange.Text = My.Resources.S_NOT_APPLICABLE
				frmStampProperties.lblBlueRange.Text = My.Resources.S_NOT_APPLICABLE
				frmStampProperties.lblGrayRange.Text = String.Format(My.Resources.S_RANGE, stampItem.grayRange.min, stampItem.grayRange.max)
			End If
		Else
			frmStampProperties.lblRedRange.Text = My.Resources.S_NOT_APPLICABLE
			frmStampProperties.lblGreenRange.Text = My.Resources.S_NOT_APPLICABLE
			frmStampProperties.lblBlueRange.Text = My.Resources.S_NOT_APPLICABLE
			frmStampProperties.lblGrayRange.Text = My.Resources.S_NOT_APPLICABLE
		End If
		' ShowDialog blocks until the user closes the dialog.
		frmStampProperties.ShowDialog()
		
	End Sub
	
	''' <summary>
	''' Gives the list focus and enables the remove button; the move handlers also call it directly
	''' after rebuilding the list.
	''' </summary>
	Private Sub StampListView_ItemActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampListView.ItemActivate
		
		StampListView.Focus()
		btnRemoveStamp.Enabled = True
		
	End Sub
	
	''' <summary>
	''' Sets the remove and move buttons from the current selection after any mouse click, and a
	''' right click also opens the properties dialog.
	''' </summary>
	Private Sub StampListView_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StampListView.MouseUp
		
		' With no rows or no selection, all three buttons are turned off and nothing else runs, so
		' the code below can read SelectedItems(0).
		If StampListView.Items.Count = 0 Or StampListView.SelectedItems.Count = 0 Then
			btnRemoveStamp.Enabled = False
			btnMoveDown.Enabled = False
			btnMoveUp.Enabled = False
			Exit Sub
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Left And StampListView.Items.Count > 0 Then
			If StampListView.SelectedItems(0).Index < 0 Then StampListView.Items(0).Selected = True
			btnRemoveStamp.Enabled = True
			' Up is allowed except on the first row and down except on the last; for three rows
			' with row 2 selected, up is on and down is off.
			If StampListView.SelectedItems(0).Index > 0 Then
				btnMoveUp.Enabled = True
			Else
				btnMoveUp.Enabled = False
			End If
			If StampListView.SelectedItems(0).Index < StampListView.Items.Count - 1 Then
				btnMoveDown.Enabled = True
			Else
				btnMoveDown.Enabled = False
			End If
		End If
		' The properties dialog opens for whichever row is selected when the right button is
		' released.
		If e.Button = Windows.Forms.MouseButtons.Right Then
			ShowStampProperties()
		End If
		
	End Sub
	
	''' <summary>
	''' Rebuilds the list view from StampItems, so list index i shows StampItems position i + 1.
	''' </summary>
	Sub RefreshStampItems()
		Dim stampItem As clsCVStampItem
		Dim Item As System.Windows.Forms.ListViewItem

		' Clearing the list also drops its selection, which is why callers turn the move and
		' remove buttons off afterwards.
		StampListView.Items.Clear()
		For Each stampItem In StampItems
			Item = StampListView.Items.Add(stampItem.filename)
			Item.SubItems.Add(VB6.GetItemString(cbImageType, stampItem.colorLevel))
		Next stampItem
	End Sub

	' A stamp can be added once a file is named.
	Private Sub txtStampFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStampFilename.TextChanged
		' Text that is only spaces still counts as empty and keeps the button disabled.
		btnAddStamp.Enabled = (Trim(txtStampFilename.Text) <> "")
	End Sub

	' Bitonal stamps may be TIFF or BMP files, other stamps JPEG files (see btnAddStamp_Click).
	Private Sub btnBrowseStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseStamp.Click
		If cbImageType.Text = My.Resources.S_CBITEM_BITONAL Then
			BrowseDialog.Filter = My.Resources.S_FTYPE_BITONAL & "|*.tif;*.tiff;*.bmp;*.jpg;*.jpeg"
		Else
			BrowseDialog.Filter = My.Resources.S_FTYPE_JPEG_FILES & "|*.jpg;*.jpeg"
		End If
		BrowseDialog.Title = ""
		BrowseDialog.FileName = txtStampFilename.Text
		' Only an OK result replaces the file name, and the new text raises TextChanged, which
		' enables the Add button.
		If BrowseDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtStampFilename.Text = BrowseDialog.FileName
	End Sub

	''' <summary>
	''' Each chooser picks a colour and puts its red, green or blue part (or its gray level) in the
	''' mask box beside it: btnRedChooser_1 fills RedValBox_1.
	''' </summary>
	Private Sub btnChooser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedChooser_0.Click, btnRedChooser_1.Click, btnGreenChooser_0.Click, btnGreenChooser_1.Click, btnBlueChooser_0.Click, btnBlueChooser_1.Click, btnGrayChooser_0.Click, btnGrayChooser_1.Click
		Dim name As String = CType(sender, System.Windows.Forms.Button).Name
		' The box name comes from the button name: "btnGrayChooser_0" loses "btn" and has
		' "Chooser" replaced, giving "GrayValBox_0", which is looked up among the direct child
		' controls of frMaskRange.
		Dim valBox As System.Windows.Forms.Control = frMaskRange.Controls(Replace(Replace(name, "btn", ""), "Chooser", "ValBox"))
		' The last character of the button name is the bound, 0 for the lower box and 1 for the
		' upper box.
		Dim rangeBnd As Short = CShort(Microsoft.VisualBasic.Right(name, 1))
		Dim c As System.Drawing.Color

		' Cancelling the colour dialog leaves the value box unchanged.
		If ColorDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
		c = ColorDialog1.Color
		If name.StartsWith("btnRed") Then
			valBox.Text = CStr(c.R)
			' Setting Text in code does not raise the box's Leave handler, so the range order is
			' checked here instead.
			ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_RED, rangeBnd)
		ElseIf name.StartsWith("btnGreen") Then
			valBox.Text = CStr(c.G)
			ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GREEN, rangeBnd)
		ElseIf name.StartsWith("btnBlue") Then
			valBox.Text = CStr(c.B)
			ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_BLUE, rangeBnd)
		Else
			' Gray uses the weighted sum 0.299 R + 0.587 G + 0.114 B, rounded by CInt; pure red
			' (255, 0, 0) gives 76.245, shown as 76, and the result always stays within 0–255.
			valBox.Text = CStr(CInt(0.299 * c.R + 0.587 * c.G + 0.114 * c.B))
			ValidateColorRange(PdfGUIConstants.ColorscaleSpecifier.COLORSCALE_GRAY, rangeBnd)
		End If
	End Sub

End Class
