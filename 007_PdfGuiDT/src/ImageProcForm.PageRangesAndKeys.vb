' Keeps the image-processing panel's controls consistent with one another as the user edits them.
' Choosing an inversion, rotation or remap option in a combo box enables or disables the labels,
' page fields and threshold spinners that depend on it. Picking a page-range radio button seeds
' its start and end fields, and KeyPress filters on the numeric text boxes discard keystrokes that
' the integer or float validator refuses. The grey and colour remap combos are coupled: each
' handler can change the other combo's selection, and a "Nocallback" Tag on the target combo stops
' the second handler from reacting in turn. Option Strict Off is what allows the late-bound
' sender.Checked call and the comparisons of the Object-typed Tag with a String.
Option Strict Off
Option Explicit On

Imports PdfCGuiPanel.PdfCGuiPanel
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports Microsoft.Win32

Partial Friend Class ImageProcForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses below can attach to them. The
    ''' three resampling boxes and DpiCombo accept only keystrokes that pass the integer check.
    ''' </summary>
    Public WithEvents BitonalResamplingBox As System.Windows.Forms.TextBox
    Public WithEvents GreyResamplingBox As System.Windows.Forms.TextBox
    Public WithEvents GreyscaleThresholdLabel As System.Windows.Forms.Label
    Public WithEvents ColorResamplingBox As System.Windows.Forms.TextBox
    Public WithEvents ColorThresholdLabel As System.Windows.Forms.Label
    Public WithEvents DpiCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each threshold spinner is enabled only while its remap combo is on manual threshold, and is
    ''' disabled whenever either combo switches to auto threshold.
    ''' </summary>
    Friend WithEvents udGreyscaleThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents udColorThreshold As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' These colour margin boxes are filtered through IsValidFloatInput in their KeyPress handlers
    ''' below, like the other bitonal, grey and colour inner and outer boxes.
    ''' </summary>
    Public WithEvents _txtColorInner_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtColorOuter_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtColorInner_2 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, and only the checked case acts. Selecting
    ''' the custom range enables it and resets both ends to page 1, so a range typed before the user
    ''' switched away is replaced.
    ''' </summary>
    Private Sub optInversionPageRange_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInversionPageRange_1.CheckedChanged

        ' sender is typed Object, so Checked is resolved at run time through late binding, which
        ' Option Strict Off permits.
        If (sender.Checked) Then
            txtInversionStartPage.Enabled = True
            lblInversionRange.Enabled = True
            txtInversionEndPage.Enabled = True
            txtInversionStartPage.Text = "1"
            txtInversionEndPage.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Enables the inversion page-range group only when a mode other than none is selected.
    ''' Comparing SelectedIndex with InversionTypeSpecifier values requires the combo's items to be
    ''' listed in the same order as that enum.
    ''' </summary>
    Private Sub cbInvertOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbInvertOption.SelectedIndexChanged

        If (cbInvertOption.SelectedIndex = PdfGUIConstants.InversionTypeSpecifier.INVERT_OPTION_NONE) Then
            frInversionPageRange.Enabled = False
            optInversionPageRange_0.Enabled = False
            optInversionPageRange_1.Enabled = False
            txtInversionStartPage.Enabled = False
            txtInversionEndPage.Enabled = False
            lblInversionRange.Enabled = False
            lblInversionAlternation.Enabled = False
            cbInversionAlternation.Enabled = False
        Else
            frInversionPageRange.Enabled = True
            optInversionPageRange_0.Enabled = True
            optInversionPageRange_1.Enabled = True
            ' The start and end fields are re-enabled only if the custom-range option is the
            ' checked one; otherwise their enabled state is left as it was.
            If (optInversionPageRange_1.Checked) Then
                txtInversionStartPage.Enabled = True
                txtInversionEndPage.Enabled = True
                lblInversionRange.Enabled = True
            End If
            ' The alternation controls follow the inversion mode alone, not the range choice.
            lblInversionAlternation.Enabled = True
            cbInversionAlternation.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for rotation: none disables the interpolation and deskew groups
    ''' together with every deskew page control. cbRotateOption's item order must match
    ''' RotationTypeSpecifier.
    ''' </summary>
    Private Sub cbRotateOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbRotateOption.SelectedIndexChanged

        If (cbRotateOption.SelectedIndex = PdfGUIConstants.RotationTypeSpecifier.ROTATE_OPTION_NONE) Then
            frInterpolationMethods.Enabled = False
            frDeskewProperties.Enabled = False
            lblRotationAngle.Enabled = False
            cbRotationAngle.Enabled = False
            optDeskewPageRange_0.Enabled = False
            optDeskewPageRange_1.Enabled = False
            txtDeskewStartPage.Enabled = False
            txtDeskewEndPage.Enabled = False
            lblDeskewRange.Enabled = False
            lblDeskewAlternation.Enabled = False
            cbDeskewAlternation.Enabled = False
        Else
            ' Only the manual mode lets the user pick an angle. For example, moving from manual to
            ' any other mode that is not none leaves the interpolation and deskew groups enabled
            ' but greys out the angle combo again.
            If (cbRotateOption.SelectedIndex = PdfGUIConstants.RotationTypeSpecifier.ROTATE_OPTION_MANUAL) Then
                lblRotationAngle.Enabled = True
                cbRotationAngle.Enabled = True
            Else
                lblRotationAngle.Enabled = False
                cbRotationAngle.Enabled = False
            End If
            frInterpolationMethods.Enabled = True
            frDeskewProperties.Enabled = True
            optDeskewPageRange_0.Enabled = True
            optDeskewPageRange_1.Enabled = True
            ' As with inversion, the deskew page fields come back only when the custom-range
            ' option is checked.
            If (optDeskewPageRange_1.Checked) Then
                txtDeskewStartPage.Enabled = True
                txtDeskewEndPage.Enabled = True
                lblDeskewRange.Enabled = True
            End If
            lblDeskewAlternation.Enabled = True
            cbDeskewAlternation.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing the other range option disables the deskew page fields and writes 0 into both.
    ''' Selecting the range option later replaces them with 1.
    ''' </summary>
    Private Sub optDeskewPageRange_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDeskewPageRange_0.CheckedChanged

        If (optDeskewPageRange_0.Checked) Then
            txtDeskewStartPage.Enabled = False
            lblDeskewRange.Enabled = False
            txtDeskewEndPage.Enabled = False
            txtDeskewStartPage.Text = "0"
            txtDeskewEndPage.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the handler above: it enables the fields and seeds both with 1, so the range starts
    ''' as 1 to 1 for the user to widen.
    ''' </summary>
    Private Sub optDeskewPageRange_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDeskewPageRange_1.CheckedChanged
        If (optDeskewPageRange_1.Checked) Then
            txtDeskewStartPage.Enabled = True
            lblDeskewRange.Enabled = True
            txtDeskewEndPage.Enabled = True
            txtDeskewStartPage.Text = "1"
            txtDeskewEndPage.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Each KeyPress filter passes the typed character, the current text and the caret position to
    ''' the validator, so the character can be judged where it would be inserted. When the validator
    ''' returns False, Beep signals the rejection and setting Handled keeps the character out of the
    ''' box.
    ''' </summary>
    Private Sub BitonalResamplingBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BitonalResamplingBox.KeyPress
        If Not IsValidIntegerInput(e.KeyChar, BitonalResamplingBox.Text, BitonalResamplingBox.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same integer filter and rejection handling to the grey resampling value.
    ''' </summary>
    Private Sub GreyResamplingBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GreyResamplingBox.KeyPress
        If Not IsValidIntegerInput(e.KeyChar, GreyResamplingBox.Text, GreyResamplingBox.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same integer filter to the colour resampling value.
    ''' </summary>
    Private Sub ColorResamplingBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ColorResamplingBox.KeyPress
        If Not IsValidIntegerInput(e.KeyChar, ColorResamplingBox.Text, ColorResamplingBox.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' For the combo the filter governs only typed text, because picking an item from the drop-down
    ''' list does not raise KeyPress.
    ''' </summary>
    Private Sub DpiCombo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DpiCombo.KeyPress
        If Not IsValidIntegerInput(e.KeyChar, DpiCombo.Text, DpiCombo.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' The margin boxes call IsValidFloatInput instead of IsValidIntegerInput, with the same
    ''' arguments and the same beep-and-discard handling.
    ''' </summary>
    Private Sub _txtBitonalOuter_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalOuter_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalOuter_0.Text, _txtBitonalOuter_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalOuter_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalOuter_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalOuter_1.Text, _txtBitonalOuter_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If

    End Sub

    Private Sub _txtBitonalOuter_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalOuter_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalOuter_2.Text, _txtBitonalOuter_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalOuter_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalOuter_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalOuter_3.Text, _txtBitonalOuter_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The bitonal inner boxes use the identical float filter; each handler reads only its own
    ''' box's text and caret.
    ''' </summary>
    Private Sub _txtBitonalInner_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalInner_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalInner_0.Text, _txtBitonalInner_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalInner_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalInner_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalInner_1.Text, _txtBitonalInner_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalInner_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalInner_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalInner_2.Text, _txtBitonalInner_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalInner_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalInner_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalInner_3.Text, _txtBitonalInner_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The bitonal pad boxes share the float filter.
    ''' </summary>
    Private Sub _txtBitonalPad_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalPad_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalPad_0.Text, _txtBitonalPad_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalPad_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalPad_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalPad_1.Text, _txtBitonalPad_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalPad_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalPad_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalPad_2.Text, _txtBitonalPad_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtBitonalPad_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtBitonalPad_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtBitonalPad_3.Text, _txtBitonalPad_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The grey outer and inner boxes repeat the float filter; a change to the rule must be
    ''' repeated in each handler.
    ''' </summary>
    Private Sub _txtGreyOuter_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyOuter_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyOuter_0.Text, _txtGreyOuter_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyOuter_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyOuter_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyOuter_1.Text, _txtGreyOuter_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyOuter_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyOuter_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyOuter_2.Text, _txtGreyOuter_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyOuter_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyOuter_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyOuter_3.Text, _txtGreyOuter_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyInner_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyInner_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyInner_0.Text, _txtGreyInner_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyInner_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyInner_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyInner_1.Text, _txtGreyInner_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyInner_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyInner_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyInner_2.Text, _txtGreyInner_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtGreyInner_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtGreyInner_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtGreyInner_3.Text, _txtGreyInner_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The colour outer boxes use the same float filter.
    ''' </summary>
    Private Sub _txtColorOuter_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorOuter_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorOuter_0.Text, _txtColorOuter_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtColorOuter_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorOuter_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorOuter_1.Text, _txtColorOuter_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtColorOuter_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorOuter_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorOuter_2.Text, _txtColorOuter_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtColorOuter_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorOuter_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorOuter_3.Text, _txtColorOuter_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The colour inner boxes finish the float-filtered set.
    ''' </summary>
    Private Sub _txtColorInner_0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorInner_0.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorInner_0.Text, _txtColorInner_0.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtColorInner_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorInner_1.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorInner_1.Text, _txtColorInner_1.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtColorInner_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorInner_2.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorInner_2.Text, _txtColorInner_2.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub _txtColorInner_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtColorInner_3.KeyPress
        If Not IsValidFloatInput(e.KeyChar, _txtColorInner_3.Text, _txtColorInner_3.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Page fields use the integer filter. Each field is checked on its own, and nothing here
    ''' relates the start page to the end page.
    ''' </summary>
    Private Sub txtDeskewStartPage_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDeskewStartPage.KeyPress

        If Not IsValidIntegerInput(eventArgs.KeyChar, txtDeskewStartPage.Text, txtDeskewStartPage.SelectionStart, False) Then
            Beep()
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDeskewEndPage_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDeskewEndPage.KeyPress

        If Not IsValidIntegerInput(eventArgs.KeyChar, txtDeskewEndPage.Text, txtDeskewEndPage.SelectionStart, False) Then
            Beep()
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The inversion page fields get the same integer filter. Their text is also overwritten with 1
    ''' whenever the custom-range option is selected.
    ''' </summary>
    Private Sub txtInversionStartPage_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInversionStartPage.KeyPress

        If Not IsValidIntegerInput(eventArgs.KeyChar, txtInversionStartPage.Text, txtInversionStartPage.SelectionStart, False) Then
            Beep()
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtInversionEndPage_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInversionEndPage.KeyPress

        If Not IsValidIntegerInput(eventArgs.KeyChar, txtInversionEndPage.Text, txtInversionEndPage.SelectionStart, False) Then
            Beep()
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the grey remap choice and keeps cbColorRemapType in step with it. The early exit on
    ''' the "Nocallback" Tag is how the colour handler marks a selection it is setting itself;
    ''' without it, this handler would repeat its auto-threshold checks and could show a second
    ''' notice.
    ''' </summary>
    Private Sub cbGreyRemapType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbGreyRemapType.SelectedIndexChanged

        If (cbGreyRemapType.Tag = "Nocallback") Then Exit Sub
        ' Comparing SelectedIndex with ColorspaceRemappingType values requires both remap combos
        ' to list their items in that enum's order.
        If (cbGreyRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD) Then
            GreyscaleThresholdLabel.Enabled = True
            udGreyscaleThreshold.Enabled = True
        Else
            GreyscaleThresholdLabel.Enabled = False
            udGreyscaleThreshold.Enabled = False
        End If
        'when user selects 'Auto Threshold (MRC)' we have to check and possibly change a lot of things:
        If (cbGreyRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_AUTO_THRESHOLD) Then
            ' Setting SelectedIndex raises cbColorRemapType's SelectedIndexChanged at once (only
            ' if the index actually changes), so the Tag must be set before the assignment and
            ' cleared after it.
            cbColorRemapType.Tag = "Nocallback"
            cbColorRemapType.SelectedIndex = cbGreyRemapType.SelectedIndex
            cbColorRemapType.Tag = ""
            ' The colour threshold controls are disabled here because the guarded colour handler
            ' returns before it would do so.
            ColorThresholdLabel.Enabled = False
            udColorThreshold.Enabled = False
            ' Auto threshold needs MRC. If useMRC was off, it is switched on, frmCompression's
            ' auto-segmentation box is ticked, and the long notice is shown; if it was already on,
            ' only the short notice appears.
            If (Not CompressionOptions.useMRC) Then
                CompressionOptions.useMRC = True
                frmCompression.chkAutoSegmentation.Checked = True

                ' Both notices appear only while UISettings.warnOnMRCAutoThreshold is set, and
                ' ShowDialog blocks until the notice is closed.
                If UISettings.warnOnMRCAutoThreshold Then
                    Dim f As New SuppressableNoticeForm
                    f.SetNotice(My.Resources.S_AUTO_THRESHOLD_LONG_NOTICE)
                    f.ShowDialog()
                End If
            Else
                If UISettings.warnOnMRCAutoThreshold Then
                    Dim f As New SuppressableNoticeForm
                    f.SetNotice(My.Resources.S_AUTO_THRESHOLD_SHORT_NOTICE)
                    f.ShowDialog()
                End If
            End If
        ElseIf (cbColorRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_AUTO_THRESHOLD) Then
            cbColorRemapType.Tag = "Nocallback"
            cbColorRemapType.SelectedIndex = cbGreyRemapType.SelectedIndex
            ' The colour handler is guarded and won't toggle its threshold controls, so this
            ' branch sets them from the index just copied.
            If (cbColorRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD) Then
                ColorThresholdLabel.Enabled = True
                udColorThreshold.Enabled = True
            Else
                ColorThresholdLabel.Enabled = False
                udColorThreshold.Enabled = False
            End If
            cbColorRemapType.Tag = ""
            ' The message only reports the change; useMRC and the auto-segmentation box are not
            ' switched back here.
            If UISettings.warnOnMRCAutoThreshold Then
                MsgBox(My.Resources.S_AUTO_THRESHOLD_OFF_FOR_ALL, MsgBoxStyle.Information, My.Resources.S_WARNING)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors cbGreyRemapType_SelectedIndexChanged with the two combos swapped, so any change to
    ''' the coupling rules must be made in both handlers to keep them symmetric.
    ''' </summary>
    Private Sub cbColorRemapType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbColorRemapType.SelectedIndexChanged

        If (cbColorRemapType.Tag = "Nocallback") Then Exit Sub
        If (cbColorRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD) Then
            ColorThresholdLabel.Enabled = True
            udColorThreshold.Enabled = True
        Else
            ColorThresholdLabel.Enabled = False
            udColorThreshold.Enabled = False
        End If

        'when user selects 'Auto Threshold (MRC)' we have to check and possibly change a lot of things:
        If (cbColorRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_AUTO_THRESHOLD) Then
            ' The Tag stops cbGreyRemapType_SelectedIndexChanged from reacting to this
            ' programmatic change, so it neither re-syncs colour nor shows a second notice.
            cbGreyRemapType.Tag = "Nocallback"
            cbGreyRemapType.SelectedIndex = cbColorRemapType.SelectedIndex
            cbGreyRemapType.Tag = ""
            GreyscaleThresholdLabel.Enabled = False
            udGreyscaleThreshold.Enabled = False
            ' Applies the same MRC rule as the grey handler: if MRC is off, MRC and auto
            ' segmentation are turned on with the long notice; otherwise only the short notice is
            ' shown.
            If (Not CompressionOptions.useMRC) Then
                CompressionOptions.useMRC = True
                frmCompression.chkAutoSegmentation.Checked = True

                If UISettings.warnOnMRCAutoThreshold Then
                    Dim f As New SuppressableNoticeForm
                    f.SetNotice(My.Resources.S_AUTO_THRESHOLD_LONG_NOTICE)
                    f.ShowDialog()
                End If
            Else
                If UISettings.warnOnMRCAutoThreshold Then
                    Dim f As New SuppressableNoticeForm
                    f.SetNotice(My.Resources.S_AUTO_THRESHOLD_SHORT_NOTICE)
                    f.ShowDialog()
                End If
            End If
        ElseIf (cbGreyRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_AUTO_THRESHOLD) Then
            cbGreyRemapType.Tag = "Nocallback"
            cbGreyRemapType.SelectedIndex = cbColorRemapType.SelectedIndex
            If (cbGreyRemapType.SelectedIndex = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD) Then
                GreyscaleThresholdLabel.Enabled = True
                udGreyscaleThreshold.Enabled = True
            Else
                GreyscaleThresholdLabel.Enabled = False
                udGreyscaleThreshold.Enabled = False
            End If
            ' The grey Tag is cleared only after grey's threshold controls have been set from the
            ' copied index.
            cbGreyRemapType.Tag = ""
            If UISettings.warnOnMRCAutoThreshold Then
                MsgBox(My.Resources.S_AUTO_THRESHOLD_OFF_FOR_ALL, MsgBoxStyle.Information, My.Resources.S_WARNING)
            End If
        End If
    End Sub
End Class
