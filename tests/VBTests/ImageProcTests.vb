Imports System.ComponentModel
Imports PdfGuiDT
Imports Xunit

' PdfGuiDT's image processing panel from just behind the licence gate, hosted in the main window and
' entered through the compression walkthrough: settings made on each tab are applied on leaving and
' shown by the next start's panel, the auto-threshold rule, crop box checks.
<Collection("PdfGuiDT")>
Public Class ImageProcTests
    Inherits TestFolder

    ' Runs check on the program's own panel, entered after prepare has set the program's options.
    Private Sub InPanel(ByVal prepare As Action, ByVal check As Action(Of ImageProcForm))
        ' InPanel passes the fixture's dir and prepare straight through and hands check the form
        ' that EnterPanel returns, so every test in this class sees the panel after it has loaded
        ' whatever options prepare installed.
        InCompressionWalkthrough(dir, prepare, Sub() check(EnterPanel(frmImageProc)))
    End Sub

    <Fact>
    Public Sub SettingsOnEachTab_AppliedOnLeaving_ShowOnTheNextStartsPanel()
        ' kept starts as a fresh options object and is reassigned after the first session; prepare
        ' captures the variable rather than its value, so the same lambda installs defaults the
        ' first time and the edited options the second time.
        Dim kept As New cvImageProcessingInfo
        Dim prepare As Action = Sub()
                                    ' With the notice turned off, a change to either remap combo
                                    ' cannot open the notice dialog, which only the suppression
                                    ' test handles.
                                    UISettings.warnOnMRCAutoThreshold = False
                                    CImageProcessingOptions = kept
                                    OCROptions.rasterize = False
                                End Sub
        InPanel(prepare,
            Sub(f)
                ' preprocessing
                f.DespeckleCheckBox.Checked = True
                ' Going by the assertions below, smoothing index 3 both turns useBitonalSmoothing
                ' on and selects SMOOTHING_HIGH.
                f.cbBitonalSmoothing.SelectedIndex = 3
                ' The resample box is toggled with Click, and the assertion expects resample True
                ' afterwards, so it must start unchecked in a fresh options object.
                Click(f.GreyResampCheckBox)
                f.GreyResampCombo.SelectedIndex = 0
                ' Cutoff index 1 comes back as CUTOFF_UP. The typed "150" is stored as the Short
                ' 150 and later shown again as the same text.
                f.GreyCutoffCombo.SelectedIndex = 1
                f.GreyResamplingBox.Text = "150"
                f.cbGreyResampMethod.SelectedIndex = 2
                ' Grey remap index 2 is REMAP_BITONAL_MANUAL_THRESHOLD. That choice is why the
                ' greyscale threshold up-down is expected to be enabled on the next start's panel.
                f.cbGreyRemapType.SelectedIndex = 2
                ' The threshold is stored as a Byte, so 100 is compared with CByte(100).
                f.udGreyscaleThreshold.Value = 100
                ' Colour remap index 4 comes back as REMAP_GREYSCALE.
                f.cbColorRemapType.SelectedIndex = 4
                ' PDF to PDF
                f.optRasterizeAll.Checked = True
                ' The second resolution option together with "600" gives a pdfRasterization.dpi of
                ' 600. The second colour toggle gives PDF_COLORSPACE_BITONAL.
                f.ResolutionOption_1.Checked = True
                f.DpiCombo.Text = "600"
                f.PDFColorToggle_1.Checked = True
                f.cbColorspace.SelectedIndex = 0
                f.chkKeepBackground.Checked = True
                ' cropping
                f.cbBitonalCrop.SelectedIndex = 2
                ' Crop mode index 2 is CROPPING_CONSTRAINED. The third outer box field lands in
                ' outerbox.leftBound and the fourth pad field lands in padbox.rightBound as
                ' Singles.
                f._txtBitonalOuter_2.Text = "1.5"
                f._txtBitonalPad_3.Text = "0.25"
                ' Fill colour index 1 comes back as CROPCOLOR_BLACK.
                f.cbBitonalCropFillColor.SelectedIndex = 1
                ' deskew / rotation
                f.cbRotateOption.SelectedIndex = 4
                ' Rotate option 4 is ROTATE_OPTION_MANUAL and angle index 2 is ROTATION_ANGLE_180.
                ' The deskew page range 2 to 5 is stored as rotationOptions.firstPage and
                ' lastPage.
                f.cbRotationAngle.SelectedIndex = 2
                f.optDeskewPageRange_1.Checked = True
                f.txtDeskewStartPage.Text = "2"
                f.txtDeskewEndPage.Text = "5"
                f.cbDeskewAlternation.SelectedIndex = 1
                f.cbColorDeskewInterpMode.SelectedIndex = 2
                ' inversion
                f.cbInvertOption.SelectedIndex = 2
                ' Inversion option 2 is INVERT_OPTION_MANUAL and alternation index 2 is
                ' ALTERNATE_EVEN.
                f.cbInversionAlternation.SelectedIndex = 2
                ' The global options are only asserted after LeavePanel, because the panel writes
                ' its controls back on leaving and not while they change.
                LeavePanel(f)

                With CImageProcessingOptions
                    Assert.True(.useBitonalDespeckling)
                    Assert.True(.useBitonalSmoothing)
                    Assert.Equal(PdfGUIConstants.SmoothingType.SMOOTHING_HIGH, .bitonalSmoothingLevel)
                    Assert.True(.greyResampling.resample)
                    Assert.Equal(CShort(150), .greyResampling.value)
                    Assert.Equal(PdfGUIConstants.ResamplingCutoffType.CUTOFF_UP, .greyResampling.cutoffType)
                    Assert.Equal(PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_MANUAL_THRESHOLD, .greyRemapping)
                    Assert.Equal(CByte(100), .greyThreshold)
                    Assert.Equal(PdfGUIConstants.ColorspaceRemappingType.REMAP_GREYSCALE, .colorRemapping)
                    Assert.True(.pdfRasterization.rasterize)
                    Assert.Equal(CShort(600), .pdfRasterization.dpi)
                    Assert.Equal(PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_BITONAL, .pdfRasterization.colorTreatment)
                    Assert.True(.pdfRasterization.keepBackground)
                    Assert.Equal(PdfGUIConstants.CroppingType.CROPPING_CONSTRAINED, .bitonalCropping.cropmode)
                    Assert.Equal(1.5!, .bitonalCropping.outerbox.leftBound)
                    Assert.Equal(0.25!, .bitonalCropping.padbox.rightBound)
                    Assert.Equal(PdfGUIConstants.CroppingFillColor.CROPCOLOR_BLACK, .bitonalCropping.padFillColor)
                    Assert.True(.deskewImages)
                    Assert.Equal(PdfGUIConstants.RotationTypeSpecifier.ROTATE_OPTION_MANUAL, .rotationOptions.rotationType)
                    Assert.Equal(PdfGUIConstants.RotationAngleSpecifier.ROTATION_ANGLE_180, .rotationOptions.rotationAngle)
                    Assert.Equal(CShort(2), .rotationOptions.firstPage)
                    Assert.Equal(CShort(5), .rotationOptions.lastPage)
                    Assert.Equal(PdfGUIConstants.InversionTypeSpecifier.INVERT_OPTION_MANUAL, .inversionOptions.inversionType)
                    Assert.Equal(PdfGUIConstants.AlternationTypes.ALTERNATE_EVEN, .inversionOptions.alternation)
                End With
                ' The edited options are kept for the second session's prepare to reinstall.
                kept = CImageProcessingOptions
            End Sub)

        ' the program's new panel, entered for the first time, shows the stored options
        InPanel(prepare,
            Sub(f)
                ' The second panel is a new form, so each value here must come from loading the
                ' stored options rather than from leftover control state.
                Assert.True(f.DespeckleCheckBox.Checked)
                Assert.Equal(3, f.cbBitonalSmoothing.SelectedIndex)
                Assert.Equal("150", f.GreyResamplingBox.Text)
                Assert.Equal(1, f.GreyCutoffCombo.SelectedIndex)
                Assert.Equal(2, f.cbGreyResampMethod.SelectedIndex)
                Assert.Equal(2, f.cbGreyRemapType.SelectedIndex)
                ' The threshold up-down is enabled only because the stored grey remap is the
                ' manual threshold.
                Assert.True(f.udGreyscaleThreshold.Enabled)
                Assert.Equal(4, f.cbColorRemapType.SelectedIndex)
                Assert.True(f.optRasterizeAll.Checked)
                Assert.Equal("600", f.DpiCombo.Text)
                ' The recompression frame follows from rasterize-all being stored.
                Assert.True(f.frRecompression.Enabled)
                Assert.Equal("1.5", f._txtBitonalOuter_2.Text)
                Assert.Equal("0.25", f._txtBitonalPad_3.Text)
                Assert.Equal(1, f.cbBitonalCropFillColor.SelectedIndex)
                Assert.Equal(4, f.cbRotateOption.SelectedIndex)
                ' The angle combo is enabled because the stored rotation type is manual.
                Assert.True(f.cbRotationAngle.Enabled)
                Assert.Equal("5", f.txtDeskewEndPage.Text)
                Assert.Equal(2, f.cbColorDeskewInterpMode.SelectedIndex)
                Assert.Equal(2, f.cbInvertOption.SelectedIndex)
                ' No inversion page range was chosen, so the first range option is the one
                ' selected.
                Assert.True(f.optInversionPageRange_0.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoThresholdSyncsGreyAndColourAndTurnsOnMrc()
        ' The stored colour remap is auto threshold while MRC and the notice are both off, so the
        ' test can tell loading apart from a user's change.
        InPanel(
            Sub()
                UISettings.warnOnMRCAutoThreshold = False
                CompressionOptions.useMRC = False
                CImageProcessingOptions = New cvImageProcessingInfo
                CImageProcessingOptions.colorRemapping = PdfGUIConstants.ColorspaceRemappingType.REMAP_BITONAL_AUTO_THRESHOLD
            End Sub,
            Sub(f)
                ' loading a stored auto threshold stays quiet
                Assert.Equal(1, f.cbColorRemapType.SelectedIndex)
                ' Loading the stored auto threshold sets only the colour combo: grey stays at 0
                ' and MRC stays off.
                Assert.Equal(0, f.cbGreyRemapType.SelectedIndex)
                Assert.False(CompressionOptions.useMRC)

                ' Picking auto threshold (index 1) on the grey side mirrors it onto colour, turns
                ' on useMRC, ticks the compression form's auto segmentation box and disables the
                ' colour threshold.
                f.cbGreyRemapType.SelectedIndex = 1
                Assert.Equal(1, f.cbColorRemapType.SelectedIndex)
                Assert.True(CompressionOptions.useMRC)
                Assert.True(frmCompression.chkAutoSegmentation.Checked)
                Assert.False(f.udColorThreshold.Enabled)

                ' leaving auto threshold on one side leaves it on both
                f.cbColorRemapType.SelectedIndex = 2
                ' Choosing manual (index 2) on the colour side mirrors it onto grey, and the grey
                ' threshold becomes enabled again.
                Assert.Equal(2, f.cbGreyRemapType.SelectedIndex)
                Assert.True(f.udGreyscaleThreshold.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoThresholdNoticeCanBeSuppressed()
        InPanel(
            Sub()
                ' MRC is already on, yet the notice is still expected when auto threshold is
                ' chosen while the warning flag is set.
                UISettings.warnOnMRCAutoThreshold = True
                CompressionOptions.useMRC = True
                CImageProcessingOptions = New cvImageProcessingInfo
            End Sub,
            Sub(f)
                Dim shown As String = Nothing
                ' The first action opens the notice by choosing colour auto threshold. The handler
                ' records the label, ticks the suppress box and confirms.
                WithDialog(Of SuppressableNoticeForm)(Sub() f.cbColorRemapType.SelectedIndex = 1,
                    Sub(n)
                        shown = n.lblNotice.Text
                        n.chkSuppressNotice.Checked = True
                        n.btnOK.PerformClick()
                    End Sub)
                Assert.Equal(PdfGuiDT.My.Resources.S_AUTO_THRESHOLD_SHORT_NOTICE, shown)
                ' Ticking suppress before OK writes False into the stored warning flag.
                Assert.False(UISettings.warnOnMRCAutoThreshold)
            End Sub)
    End Sub

    <Fact>
    Public Sub CropBoxRefusesNonNumberAndFormatsNumber()
        InPanel(
            Sub()
            End Sub,
            Sub(f)
                ' OnValidating is protected on Control, so reflection calls it to raise the box's
                ' Validating handling without moving focus.
                Dim validate = GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                f._txtGreyOuter_1.Text = "abc"
                validate.Invoke(f._txtGreyOuter_1, New Object() {New CancelEventArgs})
                ' Text that is not a number is replaced by "0.0".
                Assert.Equal("0.0", f._txtGreyOuter_1.Text)
                f._txtColorInner_3.Text = "1.256"
                validate.Invoke(f._txtColorInner_3, New Object() {New CancelEventArgs})
                ' A number is rounded to two decimals, so 1.256 becomes "1.26".
                Assert.Equal("1.26", f._txtColorInner_3.Text)
            End Sub)
    End Sub

End Class
