Imports System.IO
Imports BitMiracle.LibTiff.Classic
Imports Microsoft.Win32
Imports PdfGuiDT
Imports PdfGuiDT.PdfGUIConstants
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Xunit

' PdfGuiDT's full-options walkthrough from just behind the licence gate: StartMainWindow, Full
' Options on the startup chooser, the job's panels by next/back and by their buttons, Run > Start.
<Collection("PdfGuiDT")>
Public Class WalkthroughTests
    Inherits TestFolder

    ''' <summary>
    ''' Checks that panel i is the current button and the child form, and that it is the only
    ''' visible panel.
    ''' </summary>
    Private Sub AssertShows(ByVal i As Integer)
        Assert.Equal(i, fMainForm.currentButton)
        Assert.Same(childForms(i), fMainForm.childForm)
        For j As Integer = 0 To childForms.Length - 1
            ' i = j is a Boolean comparison, so each other panel must be hidden.
            Assert.Equal(i = j, childForms(j).Visible)
        Next
    End Sub

    ''' <summary>Next to the last panel and Back to the first, then each panel by its button.</summary>
    Private Sub WalkAllPanels()
        Dim main As MDIMainForm = fMainForm
        ' The walk begins on the first panel, where Back is disabled.
        AssertShows(0)
        Assert.False(main.btnBack.Enabled)
        For i As Integer = 1 To main.maxButtonIndex
            main.btnNext.PerformClick()
            AssertShows(i)
        Next
        ' On the last panel, Next is disabled.
        Assert.False(main.btnNext.Enabled)
        For i As Integer = main.maxButtonIndex - 1 To 0 Step -1
            main.btnBack.PerformClick()
            AssertShows(i)
        Next
        ' Then each panel is opened by its own button, from last to first, to check that jumps
        ' work and not only single steps.
        For i As Integer = main.maxButtonIndex To 0 Step -1
            main.WalkthroughButton(i).PerformClick()
            AssertShows(i)
        Next
    End Sub

    Private Function RunJob() As CompressionProgressForm
        fMainForm.mnuRunStart.PerformClick()
        Return WaitForJob()
    End Function

    <Fact>
    Public Sub Compression_PanelsInOrder_SettingsKeptOnReentry_RunStartMakesThePdf()
        Dim source As String = MakeTiff(dir, "scan.tif", 2)
        InCompressionWalkthrough(dir, Sub() MainModule.szMainRegKey = regKey,
            Sub()
                Dim main As MDIMainForm = fMainForm
                ' The compression job's panels must appear in this order; the names are compared
                ' as plain strings.
                Assert.Equal(New String() {"ExplorerFormDT", "OutputOptionsForm", "ImageProcForm", "CompressionForm", "OCRForm", _
                    "DocFeaturesForm", "AnnotationsForm", "SecurityOptionsForm", "JobChecklistForm"}, _
                    childForms.Select(Function(p) p.Name).ToArray())
                WalkAllPanels()
                frmExplorer.txtSrcPath.Text = source

                ' PDF/A keeps the colour profile chosen; then Acrobat 6 with JPEG 2000 on the compression panel
                EnterPanel(frmOutputOptions)
                ' Version entry 6 limits the compression panel's colour filter list to one entry,
                ' as checked just below.
                frmOutputOptions.cbAcrobatVersion.SelectedIndex = 6
                frmOutputOptions.cbRGBProfile.SelectedIndex = 2
                EnterPanel(frmCompression)
                Assert.Equal(1, frmCompression.cbColorFilter.Items.Count)
                EnterPanel(frmOutputOptions)
                ' The colour profile chosen with version entry 6 is still selected after leaving
                ' and coming back.
                Assert.Equal(2, frmOutputOptions.cbRGBProfile.SelectedIndex)
                ' Version entry 3 is expected to appear as "-acroversion 6" in the stored option
                ' string.
                frmOutputOptions.cbAcrobatVersion.SelectedIndex = 3
                frmOutputOptions.udMargin.Value = 0.5D
                EnterPanel(frmCompression)
                ' After the version change, filter entry 1 can be chosen.
                frmCompression.cbColorFilter.SelectedIndex = 1
                frmCompression.udColorQuality.Value = 42
                frmCompression.chkAutoSegmentation.Checked = True

                EnterPanel(frmDocFeatures)
                frmDocFeatures.chkCustomInfo.Checked = True
                frmDocFeatures.txtTitle.Text = "Report"

                ' 40-bit encryption, and 128-bit with forms fill-in and document assembly
                EnterPanel(frmSecurity)
                Dim sec As SecurityOptionsForm = frmSecurity
                sec.chkEncrypt.CheckState = CheckState.Checked
                sec.txtOwnerPasswd.Text = "owner"
                sec.cbCompatibility.SelectedIndex = 0
                sec.cbPrinting.SelectedIndex = 0
                ' Leaving and re-entering the security panel must keep both entry-0 choices and
                ' the password, and printing must stay enabled.
                EnterPanel(frmExplorer)
                EnterPanel(frmSecurity)
                Assert.Equal(0, sec.cbCompatibility.SelectedIndex)
                Assert.Equal(0, sec.cbPrinting.SelectedIndex)
                Assert.True(sec.cbPrinting.Enabled)
                Assert.Equal("owner", sec.txtOwnerPasswd.Text)
                ' The second security setup changes four controls, and all of them are checked
                ' again after a later re-entry.
                sec.cbCompatibility.SelectedIndex = 1
                sec.cbModification.SelectedIndex = 1
                sec.optFormsEtc_1.Checked = True
                sec.chkDocAssembly.CheckState = CheckState.Checked
                EnterPanel(frmExplorer)

                EnterPanel(frmOutputOptions)
                Assert.Equal(3, frmOutputOptions.cbAcrobatVersion.SelectedIndex)
                Assert.Equal(0.5D, frmOutputOptions.udMargin.Value)
                EnterPanel(frmCompression)
                Assert.Equal(1, frmCompression.cbColorFilter.SelectedIndex)
                Assert.Equal(42D, frmCompression.udColorQuality.Value)
                Assert.True(frmCompression.chkAutoSegmentation.Checked)
                EnterPanel(frmDocFeatures)
                Assert.True(frmDocFeatures.chkCustomInfo.Checked)
                Assert.Equal("Report", frmDocFeatures.txtTitle.Text)
                EnterPanel(frmSecurity)
                Assert.Equal(1, sec.cbCompatibility.SelectedIndex)
                Assert.Equal(1, sec.cbModification.SelectedIndex)
                Assert.True(sec.optFormsEtc_1.Checked)
                Assert.True(sec.chkDocAssembly.Checked)
                ' Output format entry 0 is expected to be unchanged by any of the panel changes
                ' above.
                Assert.Equal(0, frmExplorer.cbOutputFormat.SelectedIndex)
                Assert.Equal(source, frmExplorer.txtSrcPath.Text)

                EnterPanel(frmJobChecklist)
                Assert.Equal("Completed", RunJob().lblStatus.Text)
                Using doc As PdfDocument = PdfReader.Open(Path.Combine(dir, "scan.pdf"), PdfDocumentOpenMode.Import)
                    Assert.Equal(2, doc.PageCount)
                End Using
                Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(regKey)
                    Dim opts As String = CStr(k.GetValue("LastCompOptions"))
                    ' The stored options must include the version picked and the quality of 42.
                    Assert.Contains("-m -c ON -acroversion 6", opts)
                    Assert.Contains("-qualityc 42", opts)
                End Using
                ' a PDF source, its extension in capitals, is compressed as a PDF
                frmExplorer.txtSrcPath.Text = MakePdf(dir, "doc.PDF", 1)
                ' ApplyOptions is called directly, so no run is needed to see how the explorer
                ' treats the new source.
                frmExplorer.ApplyOptions()
                ' The capitalised ".PDF" extension is still recognised as a PDF source.
                Assert.True(CompressionOptions.CompressPDF)
            End Sub)
    End Sub

    <Fact>
    Public Sub Decompression_JobTypeSwitchesPanels_SettingsKeptOnReentry_RunStartMakesTheTiff()
        Dim source As String = Path.Combine(dir, "doc.pdf")
        Using doc As New PdfDocument()
            doc.AddPage()
            doc.AddPage()
            doc.Save(source)
        End Using
        InCompressionWalkthrough(dir, Sub() MainModule.szMainRegKey = regKey,
            Sub()
                Dim main As MDIMainForm = fMainForm
                ' Job type entry 2 selects decompression, which replaces the panel list with four
                ' panels.
                main.cbJobType.SelectedIndex = 2
                Assert.Equal(OperationTypeSpecifier.ACTION_DECOMPRESS, UISettings.operationType)
                Assert.Equal(New String() {"ExplorerFormDT", "DecompImageProcForm", "DecompSecurityForm", "JobChecklistForm"}, _
                    childForms.Select(Function(p) p.Name).ToArray())
                ' The left pane holds exactly one button per panel, four in all.
                Assert.Equal(4, main.picLeftMain.Controls.OfType(Of Button)().Count())
                WalkAllPanels()
                frmExplorer.txtSrcPath.Text = source
                ' The destination extension follows the job type: entry 1 gives ".pdf", and going
                ' back to entry 2 restores doc.tif.
                Assert.Equal(Path.Combine(dir, "doc.tif"), frmExplorer.txtDestPath.Text)
                main.cbJobType.SelectedIndex = 1
                Assert.Equal(".pdf", Path.GetExtension(frmExplorer.txtDestPath.Text))
                main.cbJobType.SelectedIndex = 2
                Assert.Equal(Path.Combine(dir, "doc.tif"), frmExplorer.txtDestPath.Text)

                main.btnNext.PerformClick()
                frmDecompImageProc.ResolutionOption_1.Checked = True
                ' With resolution option 1 and an empty DPI box, Next is refused and the image
                ' panel stays current.
                frmDecompImageProc.DpiCombo.Text = ""
                main.btnNext.PerformClick()
                Assert.Same(frmDecompImageProc, main.childForm)
                ' With "150" entered, Next moves on to the security panel.
                frmDecompImageProc.DpiCombo.Text = "150"
                main.btnNext.PerformClick()
                frmDecompSecurity.chkOwnerPwd.CheckState = CheckState.Checked
                frmDecompSecurity.txtOwnerPwd.Text = "pw"
                ' The panel buttons jump to the explorer and back; the DPI choices and password
                ' must still be there.
                main.WalkthroughButton(0).PerformClick()
                main.WalkthroughButton(1).PerformClick()
                Assert.True(frmDecompImageProc.ResolutionOption_1.Checked)
                Assert.Equal("150", frmDecompImageProc.DpiCombo.Text)
                main.WalkthroughButton(2).PerformClick()
                Assert.Equal("pw", frmDecompSecurity.txtOwnerPwd.Text)

                Assert.Equal("Completed", RunJob().lblStatus.Text)
                Using img As Drawing.Image = Drawing.Image.FromFile(Path.Combine(dir, "doc.tif"))
                    ' The two-page PDF should become a two-frame TIFF.
                    Assert.Equal(2, img.GetFrameCount(Drawing.Imaging.FrameDimension.Page))
                End Using

                ' PostScript's options keep the fonts when the box is cleared
                main.WalkthroughButton(0).PerformClick()
                ' Format entry 11 is PostScript, whose options dialog is opened from the explorer.
                frmExplorer.cbOutputFormat.SelectedIndex = 11
                Dim kept As Boolean = BatchDecompressionSettings.psOptions.removeFonts
                ' The values alternate True, False, True, so each reopened dialog must show the
                ' previous choice in both directions.
                For Each removeFonts As Boolean In {True, False, True}
                    WithDialog(Of PSOptionsForm)(AddressOf frmExplorer.btnDecompFmtOptions.PerformClick,
                        Sub(ps)
                            Assert.Equal(kept, ps.chkRemoveFonts.Checked)
                            ps.chkRemoveFonts.Checked = removeFonts
                            ps.btnOK.PerformClick()
                        End Sub)
                    kept = removeFonts
                Next

                ' Quick Run in the job type list leaves the walkthrough
                main.cbJobType.SelectedIndex = 0
                Assert.Same(frmQuickRun, main.childForm)
                Assert.False(main.picLeftMain.Visible)
                Assert.False(main.btnNext.Visible)
                Assert.False(main.mnuRunStart.Enabled)
            End Sub)
    End Sub

End Class
