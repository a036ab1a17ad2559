Imports System.IO
Imports System.Text.RegularExpressions
Imports PdfGuiDT
Imports Xunit

' PdfGuiDT's settings kept between runs: at exit config.xml gets a group for each box ticked in
' Options > Program Options, and the next start (just behind the licence gate) reads them back.
<Collection("PdfGuiDT")>
Public Class SavedSettingsTests
    Inherits TestFolder

    ' One run of the program: the main window with the compression walkthrough, body, then exit.
    Private Shared Sub RunProgram(ByVal body As Action)
        InMainWindow(
            Sub()
                UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
                frmStartup.btnFullOptions.PerformClick()
                body()
            End Sub)
    End Sub

    <Fact>
    Public Sub TickedGroups_ComeBackAtTheNextStart_TextAsTyped()
        Dim source As String = MakeTiff(dir, "scan.tif", 1)
        ' markup and a line break in a typed text do not end the groups after it
        Dim title As String = "Q1 <draft> & </Title>" & vbCrLf & "notes"
        Dim units As PdfGUIConstants.UnitsSystemTypes
        RunProgram(
            Sub()
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        f.cbDefaultUnits.SelectedIndex = 1 - f.cbDefaultUnits.SelectedIndex
                        f.btnOK.PerformClick()
                    End Sub)
                units = DefaultUnitSystem
                ChooseTiffAndJpeg()
                WithDialog(Of LogfileSettingsForm)(AddressOf fMainForm.mnuOptionsLogFiles.PerformClick,
                    Sub(f)
                        f.chkBatchErrorLog.Checked = True
                        f.txtBatchErrorFile.Text = Path.Combine(dir, "err.log")
                        f.btnOK.PerformClick()
                    End Sub)
                frmExplorer.txtSrcPath.Text = source
                EnterPanel(frmOutputOptions).udMargin.Value = 1
                EnterPanel(frmImageProc).DespeckleCheckBox.Checked = True
                EnterPanel(frmCompression)
                frmCompression.udColorQuality.Value = 42
                MainModule.FeaturePermissions.OCR_Enabled = True
                Click(EnterPanel(frmOCR).chkIncludeOCR)
                EnterPanel(frmDocFeatures)
                frmDocFeatures.txtTitle.Text = title
                frmDocFeatures.TabStrip1.SelectedIndex = 2
                frmDocFeatures.txtKey.Text = "Dept"
                frmDocFeatures.txtValue.Text = "Sales"
                frmDocFeatures.btnAddKey.PerformClick()
                With EnterPanel(frmAnnotations)
                    .FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM
                    .CustomTextBox.Text = "Draft"
                    .AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.CENTER_JUSTIFIED
                    .btnAddHeaderFooter.PerformClick()
                    .TabControl1.SelectedIndex = 1
                    .btnAddHeaderFooter.PerformClick()
                    .TabControl1.SelectedIndex = 2
                    .txtStampFilename.Text = "a.jpg"
                    .btnAddStamp.PerformClick()
                    .TabControl1.SelectedIndex = 3
                    .chkUseWatermark.CheckState = CheckState.Checked
                    .txtWMFilename.Text = "wm.jpg"
                End With
                EnterPanel(frmSecurity)
                frmSecurity.chkEncrypt.CheckState = CheckState.Checked
                frmSecurity.txtOwnerPasswd.Text = "a<b"
                EnterPanel(frmJobChecklist)
            End Sub)
        RunProgram(
            Sub()
                Assert.Equal(units, DefaultUnitSystem)
                Assert.Equal(Path.Combine(dir, "err.log"), LogFiles.BatchErrors.filename)
                Assert.Equal(source, frmExplorer.txtSrcPath.Text)
                Assert.True(OCROptions.includeOCR)
                Assert.Equal(1D, EnterPanel(frmOutputOptions).udMargin.Value)
                Assert.True(EnterPanel(frmImageProc).DespeckleCheckBox.Checked)
                Assert.Equal("tif jpg", frmExplorer.GetExtensionList(False))
                EnterPanel(frmCompression)
                Assert.Equal(42D, frmCompression.udColorQuality.Value)
                EnterPanel(frmDocFeatures)
                Assert.Equal(title, frmDocFeatures.txtTitle.Text)
                Assert.Equal("Sales", frmDocFeatures.lvMetadata.Items(0).SubItems(1).Text)
                EnterPanel(frmAnnotations)
                Assert.Equal("a.jpg", frmAnnotations.StampListView.Items(0).Text)
                Assert.Equal("wm.jpg", frmAnnotations.txtWMFilename.Text)
                Assert.Equal(1, HeaderAnnotations.CenterItems.Count)
                Assert.Equal(1, FooterAnnotations.CenterItems.Count)
                EnterPanel(frmSecurity)
                Assert.Equal("a<b", frmSecurity.txtOwnerPasswd.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearedBoxOrUnreadableGroup_KeepsDefaults_TheRestLoads_NoSaveWithoutAutoSave()
        Dim quality As Decimal
        RunProgram(
            Sub()
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        f.chkCompression.Checked = False
                        f.chkUISettings.Checked = False
                        f.btnOK.PerformClick()
                    End Sub)
                EnterPanel(frmCompression)
                quality = frmCompression.udColorQuality.Value
                frmCompression.udColorQuality.Value = 42
                EnterPanel(frmDocFeatures)
                frmDocFeatures.txtTitle.Text = "Report"
                EnterPanel(frmSecurity)
                frmSecurity.chkEncrypt.CheckState = CheckState.Checked
                frmSecurity.txtOwnerPasswd.Text = "owner"
                EnterPanel(frmAnnotations).TabControl1.SelectedIndex = 2
                frmAnnotations.txtStampFilename.Text = "a.jpg"
                frmAnnotations.btnAddStamp.PerformClick()
                EnterPanel(frmJobChecklist)
            End Sub)
        ' a number in the security group and one after the stamps in the annotations group that cannot be read
        File.WriteAllText(GUIOptionsFile(), Regex.Replace(File.ReadAllText(GUIOptionsFile()), "<(revision|opacity)>[\d.]+<", "<$1>x<"))
        RunProgram(
            Sub()
                Assert.True(UISettings.warnOnMRCAutoThreshold)
                EnterPanel(frmCompression)
                Assert.Equal(quality, frmCompression.udColorQuality.Value)
                EnterPanel(frmSecurity)
                Assert.Equal("", frmSecurity.txtOwnerPasswd.Text)
                Assert.Equal(0, StampItems.Count)
                EnterPanel(frmDocFeatures)
                Assert.Equal("Report", frmDocFeatures.txtTitle.Text)
                frmDocFeatures.txtTitle.Text = "Other"
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        f.chkAutoSave.Checked = False
                        f.btnOK.PerformClick()
                    End Sub)
                EnterPanel(frmJobChecklist)
            End Sub)
        Assert.DoesNotContain("Other", File.ReadAllText(GUIOptionsFile()))
    End Sub

    <Fact>
    Public Sub KeptDestinationAndClearedSaveOnExit_SurviveARestart()
        Dim source As String = MakeTiff(dir, "photo.tif", 1)
        Dim dest As String = Path.Combine(dir, "photo_kept.pdf")
        RunProgram(
            Sub()
                frmExplorer.txtSrcPath.Text = source
                frmExplorer.txtDestPath.Text = dest
            End Sub)
        RunProgram(
            Sub()
                Assert.Equal(dest, frmExplorer.txtDestPath.Text)
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        f.chkAutoSave.Checked = False
                        f.btnOK.PerformClick()
                    End Sub)
            End Sub)
        RunProgram(
            Sub()
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f) Assert.False(f.chkAutoSave.Checked))
            End Sub)
    End Sub
End Class
