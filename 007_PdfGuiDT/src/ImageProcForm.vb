Imports System.Drawing.Imaging

Partial Friend Class ImageProcForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
	
	''' <summary>
	''' WithEvents lets Handles clauses on these fields follow whichever control is assigned.
	''' Reassigning a field moves those handlers from the old control to the new one.
	''' </summary>
	Public WithEvents _txtColorOuter_2 As TextBox
	Public WithEvents _txtColorInner_1 As TextBox
	Public WithEvents _txtColorOuter_1 As TextBox
	Public WithEvents _txtColorInner_0 As TextBox
	Public WithEvents _txtColorOuter_0 As TextBox
	Public WithEvents cbColorCrop As ComboBox
	Public WithEvents lblColorDimensions As Label
	Public WithEvents lblColorInner As Label
	Public WithEvents lblColorOuter As Label
	Public WithEvents _lblColorBound_3 As Label
	Public WithEvents _lblColorBound_2 As Label
	Public WithEvents _lblColorBound_1 As Label
	Public WithEvents _lblColorBound_0 As Label
	Public WithEvents lblColorCrop As Label
	Public WithEvents picGreyCropping As Panel
	''' <summary>
	''' Each suffix _0 to _3 pairs an Inner/Outer box with the bound label of the same index. Keep
	''' these indices matched when adding or reordering controls.
	''' </summary>
	Public WithEvents _txtGreyInner_3 As TextBox
	Public WithEvents _txtGreyOuter_3 As TextBox
	Public WithEvents _txtGreyInner_2 As TextBox
	Public WithEvents _txtGreyOuter_2 As TextBox
	Public WithEvents _txtGreyInner_1 As TextBox
	Public WithEvents _txtGreyOuter_1 As TextBox
	Public WithEvents _txtGreyInner_0 As TextBox
	Public WithEvents _txtGreyOuter_0 As TextBox
	Public WithEvents cbGreyCrop As ComboBox
	Public WithEvents lblGreyDimensions As Label
	Public WithEvents lblGreyInner As Label
	Public WithEvents lblGreyOuter As Label
	Public WithEvents _lblGreyBound_3 As Label
	Public WithEvents _lblGreyBound_2 As Label
	Public WithEvents _lblGreyBound_1 As Label
	Public WithEvents _lblGreyBound_0 As Label
	Public WithEvents lblGreyCrop As Label
	Public WithEvents picBitonalCropping As Panel
	Public WithEvents cbBitonalCropFillColor As ComboBox
	''' <summary>
	''' The pad boxes use the same _0 to _3 indices as the bitonal bound labels.
	''' </summary>
	Public WithEvents _txtBitonalPad_3 As TextBox
	Public WithEvents _txtBitonalPad_2 As TextBox
	Public WithEvents _txtBitonalPad_1 As TextBox
	Public WithEvents _txtBitonalPad_0 As TextBox
	Public WithEvents cbBitonalCrop As ComboBox
	Public WithEvents _txtBitonalOuter_0 As TextBox
	Public WithEvents _txtBitonalInner_0 As TextBox
	Public WithEvents _txtBitonalOuter_1 As TextBox
	Public WithEvents _txtBitonalInner_1 As TextBox
	Public WithEvents _txtBitonalOuter_2 As TextBox
	Public WithEvents _txtBitonalInner_2 As TextBox
	Public WithEvents _txtBitonalOuter_3 As TextBox
	Public WithEvents _txtBitonalInner_3 As TextBox
	Public WithEvents lblBitonalCropFillColor As Label
	Public WithEvents lblBitonalPad As Label
	Public WithEvents lblBitonalCrop As Label
	Public WithEvents _lblBitonalBound_0 As Label
	Public WithEvents _lblBitonalBound_1 As Label
	Public WithEvents _lblBitonalBound_2 As Label
	Public WithEvents _lblBitonalBound_3 As Label
	Public WithEvents lblBitonalOuter As Label
	Public WithEvents lblBitonalInner As Label
	Public WithEvents lblBitonalDimensions As Label

	''' <summary>
	''' Loads CImageProcessingOptions into the five tabs. The remap combos are set with their
	''' handlers quiet, so loading neither turns on MRC nor shows the auto-threshold notice.
	''' </summary>
	Public Overrides Sub Initialize()
		With CImageProcessingOptions
			CleaningCheckBox.CheckState = Bool2Check(.useBitonalCleaning)
			DespeckleCheckBox.CheckState = Bool2Check(.useBitonalDespeckling)
			If .useBitonalSmoothing Then
				cbBitonalSmoothing.SelectedIndex = .bitonalSmoothingLevel
			Else
				cbBitonalSmoothing.SelectedIndex = PdfGUIConstants.SmoothingType.SMOOTHING_NONE
			End If
			cbGreySmoothing.SelectedIndex = .greySmoothingLevel
			cbColorSmoothing.SelectedIndex = .colorSmoothingLevel

			LoadResampling(.bitonalResampling, BitonalResampCheckBox, BitonalResampCombo, BitonalResamplingBox, BitonalCutoffCombo, cbBitonalResampMethod)
			LoadResampling(.greyResampling, GreyResampCheckBox, GreyResampCombo, GreyResamplingBox, GreyCutoffCombo, cbGreyResampMethod)
			LoadResampling(.colorResampling, ColorResampCheckBox, ColorResampCombo, ColorResamplingBox, ColorCutoffCombo, cbColorResampMethod)
			' These handlers are called directly because setting CheckState raises
			' CheckStateChanged only when the state actually changes, so a loaded value equal to
			' the current one would otherwise leave the dependent controls' enabled state stale.
			BitonalResampCheckBox_CheckStateChanged(BitonalResampCheckBox, EventArgs.Empty)
			GreyResampCheckBox_CheckStateChanged(GreyResampCheckBox, EventArgs.Empty)
			ColorResampCheckBox_CheckStateChanged(ColorResampCheckBox, EventArgs.Empty)

			' Clearing Tag straight after the assignment means later changes made by the user do
			' run the handler again.
			cbGreyRemapType.Tag = "Nocallback"
			cbGreyRemapType.SelectedIndex = .greyRemapping
			cbGreyRemapType.Tag = ""
			cbColorRemapType.Tag = "Nocallback"
			cbColorRemapType.SelectedIndex = .colorRemapping
			cbColorRemapType.Tag = ""
			' The threshold controls are enabled here by hand because the silenced handler did not
			' run; only the manual-threshold remap type uses the numeric threshold.
			GreyscaleThresholdLabel.Enabled = (cbGreyRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD)
			udGreyscaleThreshold.Enabled = GreyscaleThresholdLabel.Enabled
			ColorThresholdLabel.Enabled = (cbColorRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD)
			udColorThreshold.Enabled = ColorThresholdLabel.Enabled
			' Assigning a value outside the up-down control's Minimum to Maximum range throws, so
			' the stored thresholds must already fit that range.
			udGreyscaleThreshold.Value = .greyThreshold
			udColorThreshold.Value = .colorThreshold

			' PDF-to-PDF: full rasterization, rasterization for OCR only, or none.
			If .pdfRasterization.rasterize Then
				optRasterizeAll.Checked = True
			ElseIf OCROptions.rasterize Then
				optRasterizeOCROnly.Checked = True
			Else
				optDontRasterize.Checked = True
			End If
			If .pdfRasterization.dpi = PdfGUIConstants.PDF_AUTO_DPI Then
				ResolutionOption_0.Checked = True
			Else
				ResolutionOption_1.Checked = True
				' Called directly so its work runs even when option 1 was already checked and no
				' CheckedChanged event fires.
				ResolutionOption_1_CheckedChanged(ResolutionOption_1, EventArgs.Empty)
			End If
			If .pdfRasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_AUTO Then
				PDFColorToggle_0.Checked = True
				' With automatic colour the list selection is cleared; ApplyOptions then reads the
				' toggle, not this list.
				cbColorspace.SelectedIndex = -1
			Else
				PDFColorToggle_1.Checked = True
				' List index is one below the stored treatment: a colorTreatment of 3 selects item
				' 2, and ApplyOptions adds the one back.
				cbColorspace.SelectedIndex = .pdfRasterization.colorTreatment - 1
			End If
			chkKeepBackground.CheckState = Bool2Check(.pdfRasterization.keepBackground)
			SetRasterState(optRasterizeAll.Checked)

			' Each crop tab loads its mode first, then its bound boxes, then runs its change
			' handler so the handler sees the final values.
			cbBitonalCrop.SelectedIndex = .bitonalCropping.cropmode
			LoadBounds(txtBitonalOuter, .bitonalCropping.outerbox)
			LoadBounds(txtBitonalInner, .bitonalCropping.innerbox)
			LoadBounds(txtBitonalPad, .bitonalCropping.padbox)
			' Called directly because assigning SelectedIndex raises no event when the index is
			' unchanged.
			cbBitonalCrop_SelectedIndexChanged(cbBitonalCrop, EventArgs.Empty)
			cbGreyCrop.SelectedIndex = .greyCropping.cropmode
			LoadBounds(txtGreyOuter, .greyCropping.outerbox)
			LoadBounds(txtGreyInner, .greyCropping.innerbox)
			cbGreyCrop_SelectedIndexChanged(cbGreyCrop, EventArgs.Empty)
			cbColorCrop.SelectedIndex = .colorCropping.cropmode
			LoadBounds(txtColorOuter, .colorCropping.outerbox)
			LoadBounds(txtColorInner, .colorCropping.innerbox)
			cbColorCrop_SelectedIndexChanged(cbColorCrop, EventArgs.Empty)

			With .rotationOptions
				' Checking the range option writes "1" into both boxes, so the pages follow it.
				If .firstPage = 0 Or .lastPage = 0 Then
					optDeskewPageRange_0.Checked = True
				Else
					' Either page being 0 means all pages, since Or tests both sides: firstPage 3
					' with lastPage 0 loads as all pages.
					optDeskewPageRange_1.Checked = True
					txtDeskewStartPage.Text = CStr(.firstPage)
					txtDeskewEndPage.Text = CStr(.lastPage)
				End If
				cbDeskewAlternation.SelectedIndex = .alternation
				cbRotationAngle.SelectedIndex = .rotationAngle
				' Interpolation lists start at method 1, so a stored interpolation of 2 selects
				' item 1.
				cbBitonalDeskewInterpMode.SelectedIndex = .interpolation.bitonal - 1
				cbGreyDeskewInterpMode.SelectedIndex = .interpolation.greyscale - 1
				cbColorDeskewInterpMode.SelectedIndex = .interpolation.color - 1
			End With
			' With deskewing off, the stored rotation type is ignored and the list shows the none
			' option; ApplyOptions rebuilds deskewImages from this index.
			If .deskewImages Then
				cbRotateOption.SelectedIndex = .rotationOptions.rotationType
			Else
				cbRotateOption.SelectedIndex = PdfGUIConstants.RotationTypeSpecifier.ROTATE_OPTION_NONE
			End If
			cbRotateOption_SelectedIndexChanged(cbRotateOption, EventArgs.Empty)

			With .inversionOptions
				' Same all-pages rule as the rotation range: a zero at either end selects the
				' whole document.
				If .firstPage = 0 Or .lastPage = 0 Then
					optInversionPageRange_0.Checked = True
				Else
					optInversionPageRange_1.Checked = True
					txtInversionStartPage.Text = CStr(.firstPage)
					txtInversionEndPage.Text = CStr(.lastPage)
				End If
				cbInversionAlternation.SelectedIndex = .alternation
				cbInvertOption.SelectedIndex = .inversionType
			End With
			' Run directly for the same reason as the rotate handler, after the alternation and
			' type lists are loaded.
			cbInvertOption_SelectedIndexChanged(cbInvertOption, EventArgs.Empty)
		End With
	End Sub

	''' <summary>
	''' Writes the five tabs back into CImageProcessingOptions.
	''' </summary>
	Public Overrides Sub ApplyOptions()
		With CImageProcessingOptions
			.useBitonalCleaning = (CleaningCheckBox.CheckState = CheckState.Checked)
			.useBitonalDespeckling = (DespeckleCheckBox.CheckState = CheckState.Checked)
			' Index 0 is read as smoothing off. The level is still stored, so a level of 0 is
			' saved alongside the off flag.
			.useBitonalSmoothing = (cbBitonalSmoothing.SelectedIndex > 0)
			.bitonalSmoothingLevel = cbBitonalSmoothing.SelectedIndex
			.greySmoothingLevel = cbGreySmoothing.SelectedIndex
			.colorSmoothingLevel = cbColorSmoothing.SelectedIndex

			.bitonalResampling = ReadResampling(BitonalResampCheckBox, BitonalResampCombo, BitonalResamplingBox, BitonalCutoffCombo, cbBitonalResampMethod)
			.greyResampling = ReadResampling(GreyResampCheckBox, GreyResampCombo, GreyResamplingBox, GreyCutoffCombo, cbGreyResampMethod)
			.colorResampling = ReadResampling(ColorResampCheckBox, ColorResampCombo, ColorResamplingBox, ColorCutoffCombo, cbColorResampMethod)

			.greyRemapping = cbGreyRemapType.SelectedIndex
			.colorRemapping = cbColorRemapType.SelectedIndex
			' CByte rounds the up-down Decimal to the nearest whole number, with halves going to
			' the even one, and throws OverflowException outside 0 to 255.
			.greyThreshold = CByte(udGreyscaleThreshold.Value)
			.colorThreshold = CByte(udColorThreshold.Value)

			.pdfRasterization.rasterize = optRasterizeAll.Checked
			' The three raster options are radio buttons, so after a save at most one of these two
			' flags is true.
			OCROptions.rasterize = optRasterizeOCROnly.Checked
			If ResolutionOption_0.Checked Then
				.pdfRasterization.dpi = PdfGUIConstants.PDF_AUTO_DPI
			Else
				' Val reads only the leading number, so "300 dpi" gives 300 and text that is not
				' numeric gives 0. CShort throws above 32767.
				.pdfRasterization.dpi = CShort(Val(DpiCombo.Text))
			End If
			If PDFColorToggle_0.Checked Then
				.pdfRasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_AUTO
			ElseIf cbColorspace.SelectedIndex >= 0 Then
				.pdfRasterization.colorTreatment = cbColorspace.SelectedIndex + 1
			End If
			.pdfRasterization.keepBackground = (chkKeepBackground.CheckState = CheckState.Checked)

			.bitonalCropping.cropmode = cbBitonalCrop.SelectedIndex
			.bitonalCropping.outerbox = ReadBounds(txtBitonalOuter)
			.bitonalCropping.innerbox = ReadBounds(txtBitonalInner)
			.bitonalCropping.padbox = ReadBounds(txtBitonalPad)
			' The fill colour list is cleared while padding is off; the stored colour is kept then.
			If cbBitonalCropFillColor.SelectedIndex >= 0 Then .bitonalCropping.padFillColor = cbBitonalCropFillColor.SelectedIndex
			.greyCropping.cropmode = cbGreyCrop.SelectedIndex
			.greyCropping.outerbox = ReadBounds(txtGreyOuter)
			.greyCropping.innerbox = ReadBounds(txtGreyInner)
			.colorCropping.cropmode = cbColorCrop.SelectedIndex
			.colorCropping.outerbox = ReadBounds(txtColorOuter)
			.colorCropping.innerbox = ReadBounds(txtColorInner)

			' Any rotate option other than index 0 turns deskewing on; the type itself is stored
			' even when it is 0.
			.deskewImages = (cbRotateOption.SelectedIndex > 0)
			With .rotationOptions
				.rotationType = cbRotateOption.SelectedIndex
				.rotationAngle = cbRotationAngle.SelectedIndex
				.interpolation.bitonal = cbBitonalDeskewInterpMode.SelectedIndex + 1
				.interpolation.greyscale = cbGreyDeskewInterpMode.SelectedIndex + 1
				.interpolation.color = cbColorDeskewInterpMode.SelectedIndex + 1
				.alternation = cbDeskewAlternation.SelectedIndex
				If optDeskewPageRange_0.Checked Then
					' Zero for both ends is the all-pages marker that Initialize recognises.
					.firstPage = 0
					.lastPage = 0
				Else
					' Val yields 12 for "12abc" and 0 for an empty box, so a blank box saves page
					' 0, which Initialize later reads as all pages.
					.firstPage = CShort(Val(txtDeskewStartPage.Text))
					.lastPage = CShort(Val(txtDeskewEndPage.Text))
				End If
			End With

			With .inversionOptions
				.inversionType = cbInvertOption.SelectedIndex
				.alternation = cbInversionAlternation.SelectedIndex
				If optInversionPageRange_0.Checked Then
					.firstPage = 0
					.lastPage = 0
				Else
					.firstPage = CShort(Val(txtInversionStartPage.Text))
					.lastPage = CShort(Val(txtInversionEndPage.Text))
				End If
			End With
		End With
	End Sub

	' The interpolation lists start at the first valid method, one above MIN_INVALID.
	Private Sub LoadResampling(ByVal item As cvResamplingItem, ByVal chk As CheckBox, ByVal combo As ComboBox, ByVal box As TextBox, ByVal cutoff As ComboBox, ByVal method As ComboBox)
		' The order of these steps doesn't matter here: no handler checks the other fields when
		' the selection changes.
		chk.CheckState = Bool2Check(item.resample)
		cutoff.SelectedIndex = item.cutoffType
		' The percentage value type maps to list item 1 and every other type to item 0.
		' ReadResampling stores the item index straight back as valueType.
		If item.valueType = PdfGUIConstants.ResamplingModifier.RESAMP_USE_PCT Then
			combo.SelectedIndex = 1
		Else
			combo.SelectedIndex = 0
		End If
		' Only the number is shown. The unit comes from the value-type combo.
		box.Text = CStr(item.value)
		method.SelectedIndex = item.interpolation - 1
	End Sub

	Private Function ReadResampling(ByVal chk As CheckBox, ByVal combo As ComboBox, ByVal box As TextBox, ByVal cutoff As ComboBox, ByVal method As ComboBox) As cvResamplingItem
		' Fields are not set from existing options: every member of the returned item is rebuilt
		' from the controls.
		Dim item As cvResamplingItem
		item.resample = (chk.CheckState = CheckState.Checked)
		item.valueType = combo.SelectedIndex
		' Val parses the leading digits, so "50%" stores 50 and an empty box stores 0.
		item.value = CShort(Val(box.Text))
		item.cutoffType = cutoff.SelectedIndex
		' Undoes the minus one used in LoadResampling: list item 0 becomes interpolation 1.
		item.interpolation = method.SelectedIndex + 1
		Return item
	End Function

	' Box index 0 to 3 holds the top, bottom, left and right bound.
	Private Sub LoadBounds(ByVal boxes As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray, ByVal bounds As cvfpBoundaryDimensions)
		' "#0.0#" gives at least one whole digit and one or two decimals: 3 shows as "3.0", 2.5 as
		' "2.5", 1.234 as "1.23".
		boxes(0).Text = Format(bounds.topBound, "#0.0#")
		boxes(1).Text = Format(bounds.bottomBound, "#0.0#")
		boxes(2).Text = Format(bounds.leftBound, "#0.0#")
		boxes(3).Text = Format(bounds.rightBound, "#0.0#")
	End Sub

	Private Function ReadBounds(ByVal boxes As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray) As cvfpBoundaryDimensions
		' A new structure starts with every bound at 0, which is what a non-numeric box leaves in
		' place.
		Dim bounds As cvfpBoundaryDimensions
		' Each box is checked on its own, so "abc" in the top box saves a top bound of 0 while the
		' other bounds keep their typed values.
		If IsNumeric(boxes(0).Text) Then bounds.topBound = CSng(boxes(0).Text)
		If IsNumeric(boxes(1).Text) Then bounds.bottomBound = CSng(boxes(1).Text)
		If IsNumeric(boxes(2).Text) Then bounds.leftBound = CSng(boxes(2).Text)
		If IsNumeric(boxes(3).Text) Then bounds.rightBound = CSng(boxes(3).Text)
		Return bounds
	End Function

	Private Sub BitonalResampCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BitonalResampCheckBox.CheckStateChanged
		' While IsInitialized is false the handler does nothing, so events raised during setup
		' change nothing; Initialize calls it directly afterwards.
		If Not IsInitialized Then Exit Sub

		If BitonalResampCheckBox.CheckState = CheckState.Checked Then
			' The cutoff list is enabled only for value-type item 0, which LoadResampling uses for
			' every type except percentage. With item 1 its enabled state is left as it was.
			If BitonalResampCombo.SelectedIndex = 0 Then
				BitonalCutoffCombo.Enabled = True
			End If
			BitonalResamplingBox.Enabled = True
			BitonalResampCombo.Enabled = True
			lblBitonalResampMethod.Enabled = True
			cbBitonalResampMethod.Enabled = True
		Else
			' When unchecked, every resampling control on the tab is disabled, including the
			' cutoff list.
			BitonalCutoffCombo.Enabled = False
			BitonalResamplingBox.Enabled = False
			BitonalResampCombo.Enabled = False
			lblBitonalResampMethod.Enabled = False
			cbBitonalResampMethod.Enabled = False
		End If
	End Sub
End Class
