' Keeps the image-processing options panel's controls consistent with the user's choices. Each
' change handler enables, disables, recolours or resets the controls that depend on a combo, check
' box or option button, and the Validating handlers turn the crop bound text boxes back into
' numbers. Load fills the DPI list and sets default selections, then calls Initialize. Every
' change handler except the inversion page-range one returns at once while IsInitialized is False.
' Text and combo boxes are greyed by pairing Enabled = False with the Control background, and
' shown as editable with the Window background, so the two are changed together. The three
' rasterize options share SetRasterState, and the two PDF colour toggles change cbColorspace's
' selection, whose own handler then sets the recompression frame.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class ImageProcForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
	
	
	'UPGRADE_WARNING: Event BitonalResampCombo.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub BitonalResampCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BitonalResampCombo.SelectedIndexChanged
		' Returning while IsInitialized is False keeps the default selections made in Load from
		' running this logic; the same guard opens the other change handlers below.
		If Not IsInitialized Then Exit Sub
		
		' While resampling is off, changing the method leaves the cutoff combo as it is.
		If BitonalResampCheckBox.CheckState = CheckState.Checked Then
			' Only resampling method index 0 uses the cutoff. Any other method resets the cutoff
			' to index 0 and greys it. For example, method 0 with cutoff 2, then method 1, leaves
			' the cutoff at 0 and disabled; going back to method 0 enables it again, still at 0
			' rather than 2.
			If BitonalResampCombo.SelectedIndex = 0 Then
				BitonalCutoffCombo.Enabled = True
			Else
				BitonalCutoffCombo.SelectedIndex = 0
				BitonalCutoffCombo.Enabled = False
			End If
		End If
	End Sub
	
	
	'UPGRADE_WARNING: Event cbBitonalCrop.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbBitonalCrop_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbBitonalCrop.SelectedIndexChanged
		If Not IsInitialized Then Exit Sub
		
		Dim boundIndex As Short
		
		' SelectedIndex is compared directly with CroppingType values, so the combo's item order
		' must follow that enumeration; each loop walks all four entries of the bound control
		' arrays.
		Select Case cbBitonalCrop.SelectedIndex
			' With no cropping every bitonal bound, pad and fill colour control is greyed, and
			' SelectedIndex = -1 leaves the fill colour combo showing nothing.
			Case PdfGUIConstants.CroppingType.CROPPING_NONE
				lblBitonalDimensions.Enabled = False
				lblBitonalOuter.Enabled = False
				lblBitonalInner.Enabled = False
				lblBitonalPad.Enabled = False
				For boundIndex = 0 To 3
					lblBitonalBound(boundIndex).Enabled = False
					txtBitonalOuter(boundIndex).Enabled = False
					txtBitonalOuter(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtBitonalInner(boundIndex).Enabled = False
					txtBitonalInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtBitonalPad(boundIndex).Enabled = False
					txtBitonalPad(boundIndex).BackColor = System.Drawing.SystemColors.Control
				Next 
				lblBitonalCropFillColor.Enabled = False
				cbBitonalCropFillColor.Enabled = False
				cbBitonalCropFillColor.SelectedIndex = -1
			' Fixed cropping makes only the outer bounds editable; an outer box holding
			' non-numeric text is set to "0.0" so every enabled box starts with a number. The fill
			' colour is cleared as in the no-cropping case.
			Case PdfGUIConstants.CroppingType.CROPPING_FIXED
				lblBitonalDimensions.Enabled = True
				lblBitonalOuter.Enabled = True
				lblBitonalInner.Enabled = False
				lblBitonalPad.Enabled = False
				For boundIndex = 0 To 3
					lblBitonalBound(boundIndex).Enabled = True
					txtBitonalOuter(boundIndex).Enabled = True
					txtBitonalOuter(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtBitonalInner(boundIndex).Enabled = False
					txtBitonalInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtBitonalPad(boundIndex).Enabled = False
					txtBitonalPad(boundIndex).BackColor = System.Drawing.SystemColors.Control
					If Not IsNumeric(txtBitonalOuter(boundIndex).Text) Then txtBitonalOuter(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 

				lblBitonalCropFillColor.Enabled = False
				cbBitonalCropFillColor.Enabled = False
				cbBitonalCropFillColor.SelectedIndex = -1
			' Constrained cropping opens outer, inner and pad boxes, each defaulting to "0.0" if
			' not numeric. The fill colour combo is set from the stored
			' bitonalCropping.padFillColor, so it shows the saved colour and not the one last
			' shown on screen.
			Case PdfGUIConstants.CroppingType.CROPPING_CONSTRAINED
				lblBitonalDimensions.Enabled = True
				lblBitonalOuter.Enabled = True
				lblBitonalInner.Enabled = True
				lblBitonalPad.Enabled = True
				For boundIndex = 0 To 3
					lblBitonalBound(boundIndex).Enabled = True
					txtBitonalOuter(boundIndex).Enabled = True
					txtBitonalOuter(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtBitonalInner(boundIndex).Enabled = True
					txtBitonalInner(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtBitonalPad(boundIndex).Enabled = True
					txtBitonalPad(boundIndex).BackColor = System.Drawing.SystemColors.Window
					If Not IsNumeric(txtBitonalOuter(boundIndex).Text) Then txtBitonalOuter(boundIndex).Text = VB6.Format(0.0, "0.0")
					If Not IsNumeric(txtBitonalInner(boundIndex).Text) Then txtBitonalInner(boundIndex).Text = VB6.Format(0.0, "0.0")
					If Not IsNumeric(txtBitonalPad(boundIndex).Text) Then txtBitonalPad(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 
				lblBitonalCropFillColor.Enabled = True
				cbBitonalCropFillColor.Enabled = True
				cbBitonalCropFillColor.SelectedIndex = CImageProcessingOptions.bitonalCropping.padFillColor
			' Auto cropping leaves only the pad boxes and fill colour editable. Unlike colour and
			' greyscale auto cropping, which grey every bound control, bitonal auto keeps pad
			' available.
			Case PdfGUIConstants.CroppingType.CROPPING_AUTO
				lblBitonalDimensions.Enabled = True
				lblBitonalOuter.Enabled = False
				lblBitonalInner.Enabled = False
				lblBitonalPad.Enabled = True
				For boundIndex = 0 To 3
					lblBitonalBound(boundIndex).Enabled = True
					txtBitonalOuter(boundIndex).Enabled = False
					txtBitonalOuter(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtBitonalInner(boundIndex).Enabled = False
					txtBitonalInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtBitonalPad(boundIndex).Enabled = True
					txtBitonalPad(boundIndex).BackColor = System.Drawing.SystemColors.Window
					If Not IsNumeric(txtBitonalPad(boundIndex).Text) Then txtBitonalPad(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 
				lblBitonalCropFillColor.Enabled = True
				cbBitonalCropFillColor.Enabled = True
				cbBitonalCropFillColor.SelectedIndex = CImageProcessingOptions.bitonalCropping.padFillColor
		End Select
	End Sub
	
	
	'UPGRADE_WARNING: Event cbColorCrop.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbColorCrop_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbColorCrop.SelectedIndexChanged
		If Not IsInitialized Then Exit Sub
		
		Dim boundIndex As Short
		
		' Colour cropping has no pad or fill colour controls; otherwise it maps each cropping type
		' to the same outer and inner states as the bitonal handler.
		Select Case cbColorCrop.SelectedIndex
			Case PdfGUIConstants.CroppingType.CROPPING_NONE
				lblColorDimensions.Enabled = False
				lblColorOuter.Enabled = False
				lblColorInner.Enabled = False
				For boundIndex = 0 To 3
					lblColorBound(boundIndex).Enabled = False
					txtColorOuter(boundIndex).Enabled = False
					txtColorOuter(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtColorInner(boundIndex).Enabled = False
					txtColorInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
				Next 
			Case PdfGUIConstants.CroppingType.CROPPING_FIXED
				lblColorDimensions.Enabled = True
				lblColorOuter.Enabled = True
				lblColorInner.Enabled = False
				For boundIndex = 0 To 3
					lblColorBound(boundIndex).Enabled = True
					txtColorOuter(boundIndex).Enabled = True
					txtColorOuter(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtColorInner(boundIndex).Enabled = False
					txtColorInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
					If Not IsNumeric(txtColorOuter(boundIndex).Text) Then txtColorOuter(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 
			Case PdfGUIConstants.CroppingType.CROPPING_CONSTRAINED
				lblColorDimensions.Enabled = True
				lblColorOuter.Enabled = True
				lblColorInner.Enabled = True
				For boundIndex = 0 To 3
					lblColorBound(boundIndex).Enabled = True
					txtColorOuter(boundIndex).Enabled = True
					txtColorOuter(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtColorInner(boundIndex).Enabled = True
					txtColorInner(boundIndex).BackColor = System.Drawing.SystemColors.Window
					If Not IsNumeric(txtColorOuter(boundIndex).Text) Then txtColorOuter(boundIndex).Text = VB6.Format(0.0, "0.0")
					If Not IsNumeric(txtColorInner(boundIndex).Text) Then txtColorInner(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 
			' Auto cropping greys the colour bounds just as no cropping does, and it leaves their
			' text as it is.
			Case PdfGUIConstants.CroppingType.CROPPING_AUTO
				lblColorDimensions.Enabled = False
				lblColorOuter.Enabled = False
				lblColorInner.Enabled = False
				For boundIndex = 0 To 3
					lblColorBound(boundIndex).Enabled = False
					txtColorOuter(boundIndex).Enabled = False
					txtColorOuter(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtColorInner(boundIndex).Enabled = False
					txtColorInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
				Next 
		End Select
	End Sub
	
	
	'UPGRADE_WARNING: Event cbColorspace.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbColorspace_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbColorspace.SelectedIndexChanged
		If Not IsInitialized Then Exit Sub
		
		' Only colourspace index 0 enables the recompression frame; any other index, including -1
		' after PDFColorToggle_0 clears the selection, disables it.
		If cbColorspace.SelectedIndex = 0 Then
			frRecompression.Enabled = True
		Else
			frRecompression.Enabled = False
		End If
		
	End Sub
	
	
	'UPGRADE_WARNING: Event cbGreyCrop.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cbGreyCrop_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbGreyCrop.SelectedIndexChanged
		If Not IsInitialized Then Exit Sub
		
		Dim boundIndex As Short
		
		' Greyscale cropping follows the same mapping as colour cropping, with outer and inner
		' boxes only.
		Select Case cbGreyCrop.SelectedIndex
			Case PdfGUIConstants.CroppingType.CROPPING_NONE
				lblGreyDimensions.Enabled = False
				lblGreyOuter.Enabled = False
				lblGreyInner.Enabled = False
				For boundIndex = 0 To 3
					lblGreyBound(boundIndex).Enabled = False
					txtGreyOuter(boundIndex).Enabled = False
					txtGreyOuter(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtGreyInner(boundIndex).Enabled = False
					txtGreyInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
				Next 
			Case PdfGUIConstants.CroppingType.CROPPING_FIXED
				lblGreyDimensions.Enabled = True
				lblGreyOuter.Enabled = True
				lblGreyInner.Enabled = False
				For boundIndex = 0 To 3
					lblGreyBound(boundIndex).Enabled = True
					txtGreyOuter(boundIndex).Enabled = True
					txtGreyOuter(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtGreyInner(boundIndex).Enabled = False
					txtGreyInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
					If Not IsNumeric(txtGreyOuter(boundIndex).Text) Then txtGreyOuter(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 
			Case PdfGUIConstants.CroppingType.CROPPING_CONSTRAINED
				lblGreyDimensions.Enabled = True
				lblGreyOuter.Enabled = True
				lblGreyInner.Enabled = True
				For boundIndex = 0 To 3
					lblGreyBound(boundIndex).Enabled = True
					txtGreyOuter(boundIndex).Enabled = True
					txtGreyOuter(boundIndex).BackColor = System.Drawing.SystemColors.Window
					txtGreyInner(boundIndex).Enabled = True
					txtGreyInner(boundIndex).BackColor = System.Drawing.SystemColors.Window
					If Not IsNumeric(txtGreyOuter(boundIndex).Text) Then txtGreyOuter(boundIndex).Text = VB6.Format(0.0, "0.0")
					If Not IsNumeric(txtGreyInner(boundIndex).Text) Then txtGreyInner(boundIndex).Text = VB6.Format(0.0, "0.0")
				Next 
			Case PdfGUIConstants.CroppingType.CROPPING_AUTO
				lblGreyDimensions.Enabled = False
				lblGreyOuter.Enabled = False
				lblGreyInner.Enabled = False
				For boundIndex = 0 To 3
					lblGreyBound(boundIndex).Enabled = False
					txtGreyOuter(boundIndex).Enabled = False
					txtGreyOuter(boundIndex).BackColor = System.Drawing.SystemColors.Control
					txtGreyInner(boundIndex).Enabled = False
					txtGreyInner(boundIndex).BackColor = System.Drawing.SystemColors.Control
				Next 
		End Select
	End Sub
	
	'UPGRADE_WARNING: Event ColorResampCheckBox.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub ColorResampCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorResampCheckBox.CheckStateChanged
		If Not IsInitialized Then Exit Sub
		
		'called when checkbox is checked or unchecked
		If ColorResampCheckBox.CheckState = CheckState.Checked Then
			' Checking the box re-enables the cutoff only under method index 0; otherwise the
			' cutoff stays disabled as the method handler left it. Unchecking greys every
			' resampling control but keeps their selections, so checking again brings back the
			' same choices.
			If ColorResampCombo.SelectedIndex = 0 Then
				ColorCutoffCombo.Enabled = True
			End If
			ColorResamplingBox.Enabled = True
			ColorResampCombo.Enabled = True
			lblColorResampMethod.Enabled = True
			cbColorResampMethod.Enabled = True
		Else
			ColorCutoffCombo.Enabled = False
			ColorResamplingBox.Enabled = False
			ColorResampCombo.Enabled = False
			lblColorResampMethod.Enabled = False
			cbColorResampMethod.Enabled = False
		End If
	End Sub
	
	'UPGRADE_WARNING: Event ColorResampCombo.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub ColorResampCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorResampCombo.SelectedIndexChanged
		If Not IsInitialized Then Exit Sub
		
		'called when combobox selection changes
		If ColorResampCheckBox.CheckState = CheckState.Checked Then
			' Same rule as the bitonal method handler: index 0 enables the cutoff, and any other
			' index resets it to 0 and greys it. Nothing changes while resampling is unchecked.
			If ColorResampCombo.SelectedIndex = 0 Then
				ColorCutoffCombo.Enabled = True
			Else
				ColorCutoffCombo.SelectedIndex = 0
				ColorCutoffCombo.Enabled = False
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event frmImageProc.Load may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub frmImageProc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
           picPreprocessing.BringToFront() 'get around designer issue here ...
		
		Dim i As Short
		' Adds 24 entries, "50", "100" and so on up to "1200".
		For i = 50 To 1200 Step 50
			DpiCombo.Items.Add(CStr(i))
		Next 
		
		'Set the remap defaults without running their handlers.
		cbGreyRemapType.Tag = "Nocallback"
		cbGreyRemapType.SelectedIndex = 0
		' The Tag is emptied straight after the assignment, so only this default selection carries
		' the marker.
		cbGreyRemapType.Tag = ""
		
		cbColorRemapType.Tag = "Nocallback"
		cbColorRemapType.SelectedIndex = 0
		cbColorRemapType.Tag = ""
		
		' All three cutoffs default to index 2, and all three methods default to index 0, the one
		' method under which the cutoff stays usable.
		ColorCutoffCombo.SelectedIndex = 2
		GreyCutoffCombo.SelectedIndex = 2
		BitonalCutoffCombo.SelectedIndex = 2
		
		ColorResampCombo.SelectedIndex = 0
		GreyResampCombo.SelectedIndex = 0
		BitonalResampCombo.SelectedIndex = 0

           ' Initialize runs last, after the DPI items and default selections are in place.
           Initialize()
		
	End Sub
	
	'UPGRADE_WARNING: Event GreyResampCheckBox.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub GreyResampCheckBox_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GreyResampCheckBox.CheckStateChanged
		If Not IsInitialized Then Exit Sub
		
		'called when checkbox is checked or unchecked
		If GreyResampCheckBox.CheckState = CheckState.Checked Then
			' Mirrors the colour check box: the cutoff comes back only under method index 0, and
			' unchecking greys everything without clearing selections.
			If GreyResampCombo.SelectedIndex = 0 Then
				GreyCutoffCombo.Enabled = True
			End If
			GreyResamplingBox.Enabled = True
			GreyResampCombo.Enabled = True
			lblGreyResampMethod.Enabled = True
			cbGreyResampMethod.Enabled = True
		Else
			GreyCutoffCombo.Enabled = False
			GreyResamplingBox.Enabled = False
			GreyResampCombo.Enabled = False
			lblGreyResampMethod.Enabled = False
			cbGreyResampMethod.Enabled = False
		End If
	End Sub
	
	'UPGRADE_WARNING: Event GreyResampCombo.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub GreyResampCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GreyResampCombo.SelectedIndexChanged
		If Not IsInitialized Then Exit Sub
		
		If GreyResampCheckBox.CheckState = CheckState.Checked Then
			' Mirrors the colour and bitonal method handlers for greyscale.
			If GreyResampCombo.SelectedIndex = 0 Then
				GreyCutoffCombo.Enabled = True
			Else
				GreyCutoffCombo.SelectedIndex = 0
				GreyCutoffCombo.Enabled = False
			End If
		End If
	End Sub
	
	''' <summary>
	''' Reports the form as valid in every state; the crop bound boxes are kept numeric by their
	''' Validating handlers instead.
	''' </summary>
	Public Overrides Function CheckForm() As Boolean
           Return True

       End Function
	
	
	'UPGRADE_WARNING: Event txtBitonalInner.Validating may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtBitonalInner_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtBitonalInner.Validating
		' Cancel is read and written back unchanged, so validation never holds focus in the box; a
		' bad entry is corrected instead of rejected.
		Dim Cancel As Boolean = eventArgs.Cancel
		' GetIndex turns the sender into its position in the control array, so one handler serves
		' all four boxes.
		Dim Index As Short = txtBitonalInner.GetIndex(eventSender)
		' Non-numeric text, including an empty box, beeps and becomes "0.0". Numeric text is
		' reformatted with "#0.0#", which keeps one to two decimals: "3" becomes "3.0" and "2.456"
		' becomes "2.46".
		If Not IsNumeric(txtBitonalInner(Index).Text) Then
			Beep()
			txtBitonalInner(Index).Text = "0.0"
		Else
			txtBitonalInner(Index).Text = VB6.Format(txtBitonalInner(Index).Text, "#0.0#")
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	
	'UPGRADE_WARNING: Event txtBitonalOuter.Validating may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtBitonalOuter_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtBitonalOuter.Validating
		' Same correction as the bitonal inner boxes, applied to the bitonal outer boxes.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim Index As Short = txtBitonalOuter.GetIndex(eventSender)
		If Not IsNumeric(txtBitonalOuter(Index).Text) Then
			Beep()
			txtBitonalOuter(Index).Text = "0.0"
		Else
			txtBitonalOuter(Index).Text = VB6.Format(txtBitonalOuter(Index).Text, "#0.0#")
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	'UPGRADE_WARNING: Event txtColorInner.Validating may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtColorInner_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtColorInner.Validating
		' Same correction, applied to the colour inner boxes.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim Index As Short = txtColorInner.GetIndex(eventSender)
		If Not IsNumeric(txtColorInner(Index).Text) Then
			Beep()
			txtColorInner(Index).Text = "0.0"
		Else
			txtColorInner(Index).Text = VB6.Format(txtColorInner(Index).Text, "#0.0#")
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	'UPGRADE_WARNING: Event txtColorOuter.Validating may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtColorOuter_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtColorOuter.Validating
		' Same correction, applied to the colour outer boxes.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim Index As Short = txtColorOuter.GetIndex(eventSender)
		If Not IsNumeric(txtColorOuter(Index).Text) Then
			Beep()
			txtColorOuter(Index).Text = "0.0"
		Else
			txtColorOuter(Index).Text = VB6.Format(txtColorOuter(Index).Text, "#0.0#")
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	'UPGRADE_WARNING: Event txtGreyInner.Validating may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtGreyInner_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGreyInner.Validating
		' Same correction, applied to the greyscale inner boxes.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim Index As Short = txtGreyInner.GetIndex(eventSender)
		If Not IsNumeric(txtGreyInner(Index).Text) Then
			Beep()
			txtGreyInner(Index).Text = "0.0"
		Else
			txtGreyInner(Index).Text = VB6.Format(txtGreyInner(Index).Text, "#0.0#")
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	'UPGRADE_WARNING: Event txtGreyOuter.Validating may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtGreyOuter_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGreyOuter.Validating
		' Same correction, applied to the greyscale outer boxes.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim Index As Short = txtGreyOuter.GetIndex(eventSender)
		If Not IsNumeric(txtGreyOuter(Index).Text) Then
			Beep()
			txtGreyOuter(Index).Text = "0.0"
		Else
			txtGreyOuter(Index).Text = VB6.Format(txtGreyOuter(Index).Text, "#0.0#")
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
       ''' <summary>
       ''' Greyscale remap option 0 greys the threshold label and up-down control, and option 1
       ''' enables them. Checked is read late-bound under Option Strict Off. The Checked test
       ''' matters because the option being cleared also raises CheckedChanged, and only the newly
       ''' chosen one should act.
       ''' </summary>
       Private Sub GreyRemapToggle_0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               GreyscaleThresholdLabel.Enabled = False
               udGreyscaleThreshold.Enabled = False
           End If

       End Sub

       Private Sub GreyRemapToggle_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               GreyscaleThresholdLabel.Enabled = True
               udGreyscaleThreshold.Enabled = True
           End If

       End Sub

       ''' <summary>
       ''' Colour remap options 0 and 1 both grey the threshold controls; only option 2 enables
       ''' them.
       ''' </summary>
       Private Sub ColorRemapToggle_0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               ColorThresholdLabel.Enabled = False
               udColorThreshold.Enabled = False
           End If

       End Sub

       Private Sub ColorRemapToggle_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               ColorThresholdLabel.Enabled = False
               udColorThreshold.Enabled = False
           End If

       End Sub

       Private Sub ColorRemapToggle_2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               ColorThresholdLabel.Enabled = True
               udColorThreshold.Enabled = True
           End If

       End Sub

       Private Sub ResolutionOption_0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ResolutionOption_0.CheckedChanged

           If Not IsInitialized Then Exit Sub

           ' Clearing the text drops any DPI the user typed. Choosing ResolutionOption_1 again
           ' refills it from the stored options, not from the earlier entry.
           If sender.Checked Then
               DpiCombo.Enabled = False
               DpiCombo.Text = ""
               DpiCombo.BackColor = System.Drawing.SystemColors.Control
           End If

       End Sub

       Private Sub ResolutionOption_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ResolutionOption_1.CheckedChanged

           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               DpiCombo.Enabled = True

               ' The stored dpi chooses the text shown. PDF_AUTO_DPI or 0 shows 300, and any other
               ' value is shown as it is, so a stored 600 shows "600". Numbers assigned to Text
               ' are converted implicitly under Option Strict Off.
               If CImageProcessingOptions.pdfRasterization.dpi = PdfGUIConstants.PDF_AUTO_DPI Then
                   DpiCombo.Text = 300
               ElseIf CImageProcessingOptions.pdfRasterization.dpi = 0 Then
                   DpiCombo.Text = "300"
               Else
                   DpiCombo.Text = CImageProcessingOptions.pdfRasterization.dpi
               End If
               DpiCombo.BackColor = System.Drawing.SystemColors.Window
           End If

       End Sub

       Private Sub PDFColorToggle_0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PDFColorToggle_0.CheckedChanged

           If Not IsInitialized Then Exit Sub

           ' Setting SelectedIndex to -1 raises cbColorspace_SelectedIndexChanged, which sees an
           ' index other than 0 and disables frRecompression.
           If sender.Checked Then
               cbColorspace.Enabled = False
               cbColorspace.SelectedIndex = -1
               cbColorspace.BackColor = System.Drawing.SystemColors.Control
           End If

       End Sub

       Private Sub PDFColorToggle_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PDFColorToggle_1.CheckedChanged

           'make sure nothing happens during program initialization
           If Not IsInitialized Then Exit Sub

           If sender.Checked Then
               'make it so the user can choose which colorspace to use.
               cbColorspace.Enabled = True
               ' Selecting index 0 raises the colourspace handler, which enables frRecompression.
               ' If the index was already 0 no event fires, and the frame keeps whatever state it
               ' had.
               cbColorspace.SelectedIndex = 0
               cbColorspace.BackColor = System.Drawing.SystemColors.Window

           End If
       End Sub

       ''' <summary>
       ''' Switches the resolution and colour frames together. DpiCombo and cbColorspace become
       ''' editable only when rasterState is True and their explicit option is checked, so
       ''' ResolutionOption_0 with rasterState True still leaves DpiCombo greyed. This method never
       ''' touches DpiCombo's text or cbColorspace's selection, so both survive being disabled and
       ''' enabled again.
       ''' </summary>
       Private Sub SetRasterState(ByVal rasterState As Boolean)

           PdfResFrame.Enabled = rasterState
           ResolutionOption_0.Enabled = rasterState
           ResolutionOption_1.Enabled = rasterState

           If ResolutionOption_1.Checked And rasterState Then
               DpiCombo.Enabled = True
               DpiCombo.BackColor = System.Drawing.SystemColors.Window
           Else
               DpiCombo.Enabled = False
               DpiCombo.BackColor = System.Drawing.SystemColors.Control
           End If

           DpiLabel.Enabled = rasterState
           PdfColorFrame.Enabled = rasterState
           PDFColorToggle_0.Enabled = rasterState
           PDFColorToggle_1.Enabled = rasterState

           If PDFColorToggle_1.Checked And rasterState Then
               cbColorspace.Enabled = True
               cbColorspace.BackColor = System.Drawing.SystemColors.Window
           Else
               cbColorspace.Enabled = False
               cbColorspace.BackColor = System.Drawing.SystemColors.Control
           End If

           ' Recompression needs both rasterizing and colourspace index 0; with index -1 or
           ' rasterState False the frame stays off.
           If cbColorspace.SelectedIndex = 0 Then
               frRecompression.Enabled = rasterState
           Else
               frRecompression.Enabled = False
           End If

       End Sub

       'UPGRADE_WARNING: Event optDontRasterize.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
       Private Sub optDontRasterize_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDontRasterize.CheckedChanged

           If Not IsInitialized Then Exit Sub

           ' Don't-rasterize and OCR-only both call SetRasterState(False); only rasterize-all
           ' passes True. Each checks its own Checked because the option being cleared raises
           ' CheckedChanged too.
           If optDontRasterize.Checked Then
               SetRasterState(False)
           End If

       End Sub

       'UPGRADE_WARNING: Event optRasterizeOCROnly.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
       Private Sub optRasterizeOCROnly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optRasterizeOCROnly.CheckedChanged

           If Not IsInitialized Then Exit Sub

           If optRasterizeOCROnly.Checked Then
               SetRasterState(False)
           End If

       End Sub

       'UPGRADE_WARNING: Event optRasterizeAll.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
       Private Sub optRasterizeAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optRasterizeAll.CheckedChanged
           'Any color choice is acceptable when we are performing the rasterization.  No configuration necessary

           If Not IsInitialized Then Exit Sub

           If optRasterizeAll.Checked Then
               SetRasterState(True)
           End If

       End Sub

       'UPGRADE_WARNING: Event optInversionPageRange.CheckedChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
       Private Sub optInversionPageRange_0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optInversionPageRange_0.CheckedChanged

           ' Like the page-range and option handlers in ImageProcForm.PageRangesAndKeys.vb, this
           ' has no IsInitialized guard, so it also runs while the form is being set up.
           If sender.Checked Then

               ' Both page boxes are reset to "0" when the range is disabled, so any pages typed
               ' earlier are lost.
               txtInversionStartPage.Enabled = False
               lblInversionRange.Enabled = False
               txtInversionEndPage.Enabled = False

               txtInversionStartPage.Text = "0"
               txtInversionEndPage.Text = "0"
           End If

       End Sub

   End Class
