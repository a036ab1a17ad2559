Imports System.IO
Imports System.Text.RegularExpressions
Imports PdfGuiDT
Imports Xunit

' PdfGuiDT's settings kept between runs: at exit config.xml gets a group for each box ticked in
' Options > Program Options, and the next start (just behind the licence gate) reads them back.
<Collection("PdfGuiDT")>
Public Class SavedSettingsTests
    Inherits TestFolder

    <Fact>
    Public Sub TickedGroups_ComeBackAtTheNextStart_TextAsTyped()
        ' The source must exist, because its path is expected to come back in the explorer at the
        ' next start.
        Dim source As String = MakeTiff(dir, "scan.tif", 1)
        ' markup, an entity and blank lines in a typed text do not end or change the groups after it
        Dim title As String = "Q1 &lt; <draft> </Title>" & vbCrLf & vbCrLf & "notes"
        ' Units are read after the toggle, because the starting value depends on what the default
        ' options give.
        Dim units As PdfGUIConstants.UnitsSystemTypes
        ' The setup action does nothing here, so unlike the walkthrough tests the program keeps
        ' its own main key.
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        ' Subtracting from 1 swaps index 0 and index 1, so the units always change
                        ' whichever is current.
                        f.cbDefaultUnits.SelectedIndex = 1 - f.cbDefaultUnits.SelectedIndex
                        f.btnOK.PerformClick()
                    End Sub)
                units = DefaultUnitSystem
                ' The extension list this leaves is expected back as "tif jpg" after the restart.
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
                ' The OCR permission is switched on before the OCR panel is entered; the second
                ' session expects includeOCR to be true.
                MainModule.FeaturePermissions.OCR_Enabled = True
                Click(EnterPanel(frmOCR).chkIncludeOCR)
                EnterPanel(frmDocFeatures)
                frmDocFeatures.txtTitle.Text = title
                ' On tab 2, a key and value pair is added, and it is expected back as the first
                ' metadata row with "Sales" in its second column.
                frmDocFeatures.TabStrip1.SelectedIndex = 2
                frmDocFeatures.txtKey.Text = "Dept"
                frmDocFeatures.txtValue.Text = "Sales"
                frmDocFeatures.btnAddKey.PerformClick()
                With EnterPanel(frmAnnotations)
                    ' One custom centred text is added on the first tab and again on tab 1, and
                    ' the restart expects exactly one centre item each in the header and footer
                    ' lists.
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
                ' A "<" in the password checks that a markup character survives being saved.
                frmSecurity.txtOwnerPasswd.Text = "a<b"
                ' The session ends on the checklist panel, after the security panel has been left
                ' like every other panel changed here.
                EnterPanel(frmJobChecklist)
            End Sub)
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                Assert.Equal(units, DefaultUnitSystem)
                Assert.Equal(Path.Combine(dir, "err.log"), LogFiles.BatchErrors.filename)
                Assert.Equal(source, frmExplorer.txtSrcPath.Text)
                Assert.True(OCROptions.includeOCR)
                ' The value is compared as a Decimal because NumericUpDown.Value is Decimal.
                Assert.Equal(1D, EnterPanel(frmOutputOptions).udMargin.Value)
                Assert.True(EnterPanel(frmImageProc).DespeckleCheckBox.Checked)
                Assert.Equal("tif jpg", frmExplorer.GetExtensionList(False))
                EnterPanel(frmCompression)
                Assert.Equal(42D, frmCompression.udColorQuality.Value)
                EnterPanel(frmDocFeatures)
                ' The title must come back exactly as typed, with its entity text, tags and blank
                ' lines, and the groups after it must load too.
                Assert.Equal(title, frmDocFeatures.txtTitle.Text)
                Assert.Equal("Sales", frmDocFeatures.lvMetadata.Items(0).SubItems(1).Text)
                EnterPanel(frmAnnotations)
                Assert.Equal("a.jpg", frmAnnotations.StampListView.Items(0).Text)
                Assert.Equal("wm.jpg", frmAnnotations.txtWMFilename.Text)
                ' One added item per side shows the header and footer lists were rebuilt rather
                ' than appended to on load.
                Assert.Equal(1, HeaderAnnotations.CenterItems.Count)
                Assert.Equal(1, FooterAnnotations.CenterItems.Count)
                EnterPanel(frmSecurity)
                Assert.Equal("a<b", frmSecurity.txtOwnerPasswd.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearedBoxOrUnreadableGroup_KeepsDefaults_TheRestLoads_NoSaveWithoutAutoSave()
        Dim quality As Decimal
        Dim units As PdfGUIConstants.UnitsSystemTypes
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                ' Units are read before the toggle, because the UI settings group is unticked and
                ' should come back unchanged.
                units = DefaultUnitSystem
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        ' Clearing these two boxes means the compression and UI groups are not
                        ' written, so their changes below must not return.
                        f.chkCompression.Checked = False
                        f.chkUISettings.Checked = False
                        f.cbDefaultUnits.SelectedIndex = 1 - f.cbDefaultUnits.SelectedIndex
                        f.btnOK.PerformClick()
                    End Sub)
                EnterPanel(frmCompression)
                ' The starting quality is kept to compare with, after the restart, the one that
                ' was changed but not saved.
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
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                Assert.Equal(units, DefaultUnitSystem)
                EnterPanel(frmCompression)
                ' Both the compression quality and the units are back at their values from before
                ' the first session.
                Assert.Equal(quality, frmCompression.udColorQuality.Value)
                EnterPanel(frmSecurity)
                ' The unreadable number drops the whole security group and the stamps read before
                ' it, so the password is empty and no stamps remain.
                Assert.Equal("", frmSecurity.txtOwnerPasswd.Text)
                Assert.Equal(0, StampItems.Count)
                EnterPanel(frmDocFeatures)
                ' The document features group has no broken value, so it still loads.
                Assert.Equal("Report", frmDocFeatures.txtTitle.Text)
                frmDocFeatures.txtTitle.Text = "Other"
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        ' With auto save cleared, the title changed just above must not be written
                        ' at exit.
                        f.chkAutoSave.Checked = False
                        f.btnOK.PerformClick()
                    End Sub)
                EnterPanel(frmJobChecklist)
            End Sub)
        Assert.DoesNotContain("Other", File.ReadAllText(GUIOptionsFile()))
        ' a tag not closed on its line is a failed read
        File.WriteAllText(GUIOptionsFile(), "<config" & vbCrLf)
        ' Reading it into a throwaway tree's node collection is expected to report failure.
        Assert.False(ReadXMLFile(GUIOptionsFile(), New TreeView().Nodes))
    End Sub

    <Fact>
    Public Sub KeptDestinationAndTitleTypedAtExit_SurviveARestart_ClearedSaveOnExitKeepsWhatWasSaved()
        ' The destination name differs from the derived one, so seeing it back shows it was saved
        ' as typed.
        Dim source As String = MakeTiff(dir, "photo.tif", 1)
        Dim dest As String = Path.Combine(dir, "photo_kept.pdf")
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                frmExplorer.txtSrcPath.Text = source
                frmExplorer.txtDestPath.Text = dest
                ' typed on the panel shown at exit
                EnterPanel(frmDocFeatures).txtTitle.Text = "Typed"
            End Sub)
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                Assert.Equal(dest, frmExplorer.txtDestPath.Text)
                Assert.Equal("Typed", EnterPanel(frmDocFeatures).txtTitle.Text)
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f)
                        f.chkAutoSave.Checked = False
                        f.btnOK.PerformClick()
                    End Sub)
                ' This change is made with auto save off and must not survive.
                frmDocFeatures.txtTitle.Text = "Not kept"
            End Sub)
        InCompressionWalkthrough(dir, Sub() Exit Sub,
            Sub()
                WithDialog(Of ProgramOptionsForm)(AddressOf fMainForm.mnuOptionsProgram.PerformClick,
                    Sub(f) Assert.False(f.chkAutoSave.Checked))
                Assert.Equal(dest, frmExplorer.txtDestPath.Text)
                ' The destination and title from the first session are still there, so the file
                ' was not overwritten at the second exit.
                Assert.Equal("Typed", EnterPanel(frmDocFeatures).txtTitle.Text)
            End Sub)
    End Sub
End Class
