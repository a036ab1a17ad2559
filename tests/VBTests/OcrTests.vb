Imports System.IO
Imports System.Reflection
Imports PdfGuiDT
Imports Xunit

' PdfGuiDT's OCR panel and its zones and languages dialogs from just behind the licence gate: the
' main window and settings as StartMainWindow sets them up, the panel entered through the compression
' walkthrough and the dialogs opened from its buttons.
<Collection("PdfGuiDT")>
Public Class OcrTests
    Inherits TestFolder

    ''' <summary>
    ''' bEvalCopy is shared state that the permission test sets to True; it is reset here before the
    ''' base cleanup so later tests in the collection do not start as an evaluation copy.
    ''' </summary>
    Public Overrides Sub Dispose()
        MainModule.bEvalCopy = False
        MyBase.Dispose()
    End Sub

    ' Runs check in the compression walkthrough; the licence would grant the permissions given.
    Private Sub InMainWindow(ByVal ocrAllowed As Boolean, ByVal check As Action)
        ' The three permissions are set in prepare, before the panel is entered, and all follow
        ' the single ocrAllowed flag.
        InCompressionWalkthrough(dir,
            Sub()
                MainModule.FeaturePermissions.OCR_Enabled = ocrAllowed
                MainModule.FeaturePermissions.ICR_Enabled = ocrAllowed
                MainModule.FeaturePermissions.Barcode_Enabled = ocrAllowed
            End Sub,
            check)
    End Sub

    ' The program's own OCR panel with OCR ticked, as the zones and languages buttons need it.
    Private Shared Function EnterWithOcr() As OCRForm
        ' The zones and languages buttons need OCR ticked. A fresh panel starts with it unticked,
        ' so one Click ticks it.
        Dim ocr As OCRForm = EnterPanel(frmOCR)
        Click(ocr.chkIncludeOCR)
        Return ocr
    End Function

    <Fact>
    Public Sub OcrSettings_AppliedOnLeaving_ShowOnTheNextStartsPanel()
        ' A real file is written for the custom dictionary, since CheckForm is expected to accept
        ' the settings with this path, and the path must come back unchanged.
        Dim dict As String = Path.Combine(dir, "words.dic")
        File.WriteAllText(dict, "recognition")
        Dim kept As cvOCRInfo = Nothing
        InMainWindow(True,
            Sub()
                Dim ocr As OCRForm = EnterPanel(frmOCR)
                ' These are the values before any change: line length 25, timeout 120 and all five
                ' languages.
                Assert.Equal(25D, ocr.udLineLength.Value)
                Assert.Equal(120D, ocr.udTimeoutValue.Value)
                Assert.Equal("English,French,German,Italian,Spanish", ocr.txtOCRLanguages.Text)
                Click(ocr.chkIncludeOCR)
                ' With OCR ticked but text output still off, the output format combo stays
                ' disabled; clicking chkOutputText enables it.
                Assert.False(ocr.cbOutputFormat.Enabled)

                Click(ocr.chkIncludeICR)
                ocr.udConfidence.Value = 75
                ocr.optPageRange_1.Checked = True
                ocr.txtFirstPage.Text = "2"
                ocr.txtLastPage.Text = "5"
                ocr.cbAlternation.SelectedIndex = 1
                ocr.cbOCRMode.SelectedIndex = 2
                Click(ocr.chkUseOCRZones)
                Assert.True(ocr.btnDefineZones.Enabled)
                ' Turning zones on must not reset the chosen mode. Mode index 2 is later stored as
                ' OCRMODE_BALANCED with turboOCR False.
                Assert.Equal(2, ocr.cbOCRMode.SelectedIndex)
                Click(ocr.chkOutputText)
                Assert.True(ocr.cbOutputFormat.Enabled)
                ocr.cbOutputFormat.SelectedIndex = 3
                Click(ocr.chkCheckOrientations)
                ocr.cbTextFormat.SelectedIndex = 1
                ocr.udLineLength.Value = 40
                ocr.udTimeoutValue.Value = 300
                Click(ocr.chkUseCustomDict)
                ocr.txtLangDictFile.Text = dict
                ' CheckForm must accept the settings before LeavePanel writes them to OCROptions.
                Assert.True(ocr.CheckForm())
                LeavePanel(ocr)

                Assert.Equal(PdfGUIConstants.OcrModeSpecifier.OCRMODE_BALANCED, OCROptions.OCRType)
                Assert.False(OCROptions.turboOCR)
                Assert.Equal(75, OCROptions.confidence)
                Assert.Equal(2S, OCROptions.firstPage)
                Assert.Equal(5S, OCROptions.lastPage)
                ' And (not AndAlso) evaluates all four flags, and the assertion fails if any one
                ' of them is False.
                Assert.True(OCROptions.includeICR And OCROptions.zones.useZones And OCROptions.exportTextFile And OCROptions.checkSkew)
                Assert.Equal(dict, OCROptions.userDictionaryPath)
                ' The options object is kept so the second session can reinstall it.
                kept = OCROptions
            End Sub)

        ' the program's new panel, entered for the first time, shows the stored options
        InMainWindow(True,
            Sub()
                ' The options are reinstalled inside check, before EnterPanel, so the new panel
                ' loads them on entry.
                OCROptions = kept
                Dim again As OCRForm = EnterPanel(frmOCR)
                Assert.True(again.chkIncludeOCR.Checked And again.chkIncludeICR.Checked)
                ' Barcode and two-dimensional OCR were never clicked and must still come back
                ' unticked.
                Assert.False(again.chkBarcodeRecognition.Checked)
                Assert.Equal(2, again.cbOCRMode.SelectedIndex)
                Assert.Equal(75D, again.udConfidence.Value)
                Assert.True(again.optPageRange_1.Checked)
                Assert.Equal("2", again.txtFirstPage.Text)
                Assert.Equal("5", again.txtLastPage.Text)
                Assert.Equal(1, again.cbAlternation.SelectedIndex)
                Assert.True(again.chkUseOCRZones.Checked)
                Assert.True(again.chkOutputText.Checked And again.cbOutputFormat.Enabled)
                Assert.Equal(3, again.cbOutputFormat.SelectedIndex)
                Assert.True(again.chkCheckOrientations.Checked)
                Assert.False(again.chkTwoDimensionalOCR.Checked)
                Assert.Equal(1, again.cbTextFormat.SelectedIndex)
                Assert.Equal(40D, again.udLineLength.Value)
                Assert.Equal(300D, again.udTimeoutValue.Value)
                Assert.True(again.chkUseCustomDict.Checked)
                Assert.Equal(dict, again.txtLangDictFile.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Zones_InsertScrollAndRemove_KeepEachZonesBoundsAndType()
        InMainWindow(True,
            Sub()
                Dim ocr As OCRForm = EnterWithOcr()
                Click(ocr.chkUseOCRZones)
                ocr.btnDefineZones.PerformClick()
                Dim zf As OCRZonesForm = frmOCRZones
                Assert.True(zf.Visible)
                ' Before any zone exists, the bound boxes are disabled.
                Assert.False(zf.txtLeft.Enabled)
                ' The first insert creates zone 1 and enables the fields for its bounds.
                zf.btnInsertZone.PerformClick()
                zf.txtLeft.Text = "10" : zf.txtTop.Text = "20" : zf.txtRight.Text = "200" : zf.txtBottom.Text = "90"
                ' Zone type values are used directly as combo indexes, so the enum order matches
                ' the combo's item order.
                zf.cbZoneType.SelectedIndex = PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_BARCODE
                ' A second insert moves the display to zone 2 with its bounds starting at 0.
                zf.btnInsertZone.PerformClick()
                Assert.Equal("2", zf.txtIndex.Text)
                Assert.Equal("0", zf.txtLeft.Text)
                zf.txtLeft.Text = "5" : zf.txtRight.Text = "50"
                zf.cbZoneType.SelectedIndex = PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_ICR

                ' Scrolling back shows zone 1 with its own type; OK then keeps both types.
                GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
                    zf.IndexScrollBar, New Object() {New ScrollEventArgs(ScrollEventType.SmallDecrement, 1)})
                ' OnScroll is protected, so reflection raises a one-step decrement to value 1.
                ' Zone 1 then shows its own left bound and barcode type, which proves zone 2's
                ' edits were kept apart.
                Assert.Equal("1", zf.txtIndex.Text)
                Assert.Equal("10", zf.txtLeft.Text)
                Assert.Equal(CInt(PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_BARCODE), zf.cbZoneType.SelectedIndex)
                ' OK writes both zones into OCROptions.zones.zoneList, which is indexed from 1.
                zf.btnOK.PerformClick()

                Dim z1 As clsCVOcrZone = OCROptions.zones.zoneList(1)
                Dim z2 As clsCVOcrZone = OCROptions.zones.zoneList(2)
                Assert.Equal(New Short() {10, 20, 200, 90}, New Short() {z1.leftBound, z1.topBound, z1.rightBound, z1.bottomBound})
                Assert.Equal(PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_BARCODE, z1.zoneType)
                ' Zone 2's top and bottom stay 0 because only left and right were typed.
                Assert.Equal(New Short() {5, 0, 50, 0}, New Short() {z2.leftBound, z2.topBound, z2.rightBound, z2.bottomBound})
                Assert.Equal(PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_ICR, z2.zoneType)

                ' Reopening the dialog gives a new zones form instance, so zf is replaced before
                ' it is used.
                ocr.btnDefineZones.PerformClick()
                Assert.NotSame(zf, frmOCRZones)
                zf = frmOCRZones
                ' Removing the shown zone 1 moves the same zone 2 object to index 1, and the
                ' display switches to it (left "5").
                zf.btnRemoveZone.PerformClick()
                Assert.Equal(1, OCROptions.zones.zoneList.Count)
                Assert.Same(z2, OCROptions.zones.zoneList(1))
                Assert.Equal("5", zf.txtLeft.Text)
                ' Removing the last zone empties the list and disables both the fields and the
                ' remove button.
                zf.btnRemoveZone.PerformClick()
                Assert.Equal(0, OCROptions.zones.zoneList.Count)
                Assert.False(zf.txtLeft.Enabled Or zf.btnRemoveZone.Enabled)
                ' The dialog is still open at the end of the test, so it is closed explicitly.
                zf.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Languages_ChosenInTheDialog_ShowOnThePanel_AutoModeKeepsOne()
        InMainWindow(True,
            Sub()
                Dim ocr As OCRForm = EnterWithOcr()
                Dim notice As Boolean = False
                Dim names As New List(Of String)
                ' PerformClick on the panel's button is the action that opens the languages
                ' dialog.
                WithDialog(Of OCRLanguagesForm)(AddressOf ocr.btnAddLanguages.PerformClick,
                    Sub(lf)
                        notice = lf.lblLanguagePackNotice.Visible
                        For Each lvi As ListViewItem In lf.lstLanguages.Items
                            names.Add(lvi.Text)
                            ' Here = is a comparison, so only German and Italian end up checked
                            ' and every other item is unchecked.
                            lvi.Checked = lvi.Text = "German" Or lvi.Text = "Italian"
                        Next
                        lf.btnOK.PerformClick()
                    End Sub)
                ' The language pack notice shows before ocrlang.dat has been copied into dir.
                Assert.True(notice)
                Assert.Equal(New String() {"English", "French", "German", "Italian", "Spanish"}, names.ToArray())
                ' Selected languages come back as comma-joined acronyms in list order.
                Assert.Equal("GERM,ITAL", OCROptions.languages.GetSelectedAcronyms())
                Assert.Equal("German,Italian", ocr.txtOCRLanguages.Text)

                ' Mode index 3 cuts the languages down to one, English.
                ocr.cbOCRMode.SelectedIndex = 3
                Assert.Equal("English", ocr.txtOCRLanguages.Text)
            End Sub)

        ' With the language pack, the list is the shipped ocrlang.dat, none chosen yet.
        File.Copy(Path.Combine(Path.GetDirectoryName(New Uri(GetType(OCRForm).Assembly.CodeBase).LocalPath), "ocrlang.dat"), Path.Combine(dir, "ocrlang.dat"))
        ' An empty languages.inf sits beside the copied ocrlang.dat, so the list built next has
        ' five languages and none of them selected.
        File.WriteAllText(Path.Combine(dir, "languages.inf"), "")
        Dim list As New clsCVOcrLanguageList
        Assert.Equal(5, list.GetLanguageList().Count)
        Assert.Equal("SPAN", list.LookupAcronymByName("Spanish"))
        Assert.Equal(0, list.NumSelectedLanguages())
    End Sub

    <Fact>
    Public Sub OcrNotPermitted_GreysTheChoices_EvalCopyWithoutOcrShowsNotice()
        InMainWindow(False,
            Sub()
                ' includeOCR is stored as True but not permitted. The panel unticks and greys the
                ' choices, and leaving writes False back.
                OCROptions.includeOCR = True
                Dim ocr As OCRForm = EnterPanel(frmOCR)
                Assert.False(ocr.chkIncludeOCR.Enabled Or ocr.chkIncludeICR.Enabled Or ocr.chkBarcodeRecognition.Enabled)
                Assert.False(ocr.chkIncludeOCR.Checked)
                ' The options picture shows when OCR is only not permitted and the copy is not an
                ' evaluation copy.
                Assert.True(ocr.picOptions.Visible)
                LeavePanel(ocr)
                Assert.False(OCROptions.includeOCR)

                ' Re-entering the same form after setting the evaluation flag swaps the picture
                ' for the not-supported label with the not-installed notice.
                MainModule.bEvalCopy = True
                EnterPanel(ocr)
                Assert.False(ocr.picOptions.Visible)
                Assert.True(ocr.lblNotSupported.Visible)
                Assert.Equal(PdfGuiDT.My.Resources.S_OCR_NOT_INSTALLED_NOTICE, ocr.lblNotSupported.Text)
            End Sub)
    End Sub
End Class
