Imports System.IO
Imports PdfGuiDT
Imports Xunit

' PdfGuiDT's program dialogs, opened from the main window's menus once StartMainWindow (just behind
' the licence gate) runs.
<Collection("PdfGuiDT")>
Public Class ProgramDialogsTests
    Inherits TestFolder

    <Fact>
    Public Sub ProgramOptions_SurviveARestart_CancelKeepsThem()
        ' The options file is deleted first, so this start reads no saved settings; the check
        ' below expects the document list box to be ticked by default.
        GuiThread.Run(Sub() File.Delete(GUIOptionsFile()))
        InMainWindow(
            Sub()
                ' OK applies three changes: it clears the document list and logging boxes and
                ' picks entry 1 of the units list.
                WithDialog(Of ProgramOptionsForm)(Sub() fMainForm.mnuOptionsProgram.PerformClick(),
                    Sub(f)
                        Assert.Equal(CheckState.Checked, f.chkDocList.CheckState)
                        f.chkDocList.Checked = False
                        f.chkRuntimeSettings.Checked = False
                        f.cbDefaultUnits.SelectedIndex = 1
                        f.btnOK.PerformClick()
                    End Sub)
                ' The compression box is cleared and then cancelled, so the compression group must
                ' still be marked for saving when the next start is checked.
                WithDialog(Of ProgramOptionsForm)(Sub() fMainForm.mnuOptionsProgram.PerformClick(),
                    Sub(f)
                        f.chkCompression.Checked = False
                        f.btnCancel.PerformClick()
                    End Sub)
                ' The units change accepted with OK shows at once, before any restart, and
                ' confirms that entry 1 of the list is the metric system.
                Assert.Equal(PdfGUIConstants.UnitsSystemTypes.UNITSYSTEM_METRIC, DefaultUnitSystem)
            End Sub)
        ' With a fresh sticky options object in place, the checks in the second session can only
        ' pass if the restart reads back what the first session kept.
        StickyOptions = New cvStickyOptions
        InMainWindow(
            Sub()
                ' The two boxes cleared with OK come back false, while compression (whose change
                ' was cancelled) and annotations (never touched) stay true.
                Assert.False(StickyOptions.saveDocList)
                Assert.False(StickyOptions.saveLoggingOptions)
                Assert.True(StickyOptions.saveCompressionOptions)
                Assert.True(StickyOptions.saveAnnotations)
                WithDialog(Of ProgramOptionsForm)(Sub() fMainForm.mnuOptionsProgram.PerformClick(),
                    Sub(f)
                        ' The reopened dialog shows the restored state, with the document list box
                        ' cleared and the untouched security box still ticked.
                        Assert.Equal(CheckState.Unchecked, f.chkDocList.CheckState)
                        Assert.Equal(CheckState.Checked, f.chkSecurity.CheckState)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandLineFlags_ReachTheOptionStringsOfARun()
        ' The setup action points the program at this test's own registry key, so the option
        ' strings the two runs write below can be read back from it.
        InCompressionWalkthrough(dir, Sub() MainModule.szMainRegKey = regKey,
            Sub()
                WithDialog(Of CommandLineFlagsForm)(Sub() fMainForm.mnuOptionsFlags.PerformClick(),
                    Sub(f)
                        f.txtCompressionFlags.Text = "-xyz 3"
                        f.txtDecompressionFlags.Text = "-dpi 150"
                        f.btnOK.PerformClick()
                    End Sub)
                ' A one-page TIFF is compressed first, with the compression flags entered above.
                frmExplorer.txtSrcPath.Text = MakeTiff(dir, "scan.tif", 1)
                fMainForm.mnuRunStart.PerformClick()
                Assert.Equal("Completed", WaitForJob().lblStatus.Text)
                ' Job type entry 2 switches to decompression, and the PDF made by the first run
                ' becomes the source.
                fMainForm.cbJobType.SelectedIndex = 2
                frmExplorer.txtSrcPath.Text = Path.Combine(dir, "scan.pdf")
                fMainForm.mnuRunStart.PerformClick()
                Assert.Equal("Completed", WaitForJob().lblStatus.Text)
                Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(regKey)
                    ' Only the end of the compression string is checked, because the typed flags
                    ' follow the program's own options; the decompression string is expected to
                    ' equal the typed flags exactly.
                    Assert.EndsWith(" -xyz 3", CStr(k.GetValue("LastCompOptions")))
                    Assert.Equal("-dpi 150", k.GetValue("LastDecompOptions"))
                End Using
                ' Clearing the text and pressing Cancel must leave the stored custom flags as they
                ' were.
                WithDialog(Of CommandLineFlagsForm)(Sub() fMainForm.mnuOptionsFlags.PerformClick(),
                    Sub(f)
                        Assert.Equal("-xyz 3", f.txtCompressionFlags.Text)
                        f.txtCompressionFlags.Text = ""
                        f.btnCancel.PerformClick()
                    End Sub)
                Assert.Equal("-xyz 3", BatchCompressionSettings.customFlags)
            End Sub)
    End Sub

    <Fact>
    Public Sub FolderProperties_CreateAMissingDestinationFolder_OnlyWhenAsked()
        ' The destination is two levels deep ("out" and "sub"), and neither level exists before
        ' the dialog runs.
        Dim src As String = Path.Combine(dir, "in")
        Dim dest As String = Path.Combine(dir, "out", "sub")
        Directory.CreateDirectory(src)
        Dim srcFile As String = Path.Combine(src, "a.tif")
        ' An empty file is enough, because no job runs on it in this test.
        File.WriteAllText(srcFile, "")
        InMainWindow(
            Sub()
                UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
                frmExplorer.txtSrcPath.Text = srcFile
                WithDialog(Of FolderPropertiesForm)(Sub() fMainForm.mnuFileProperties.PerformClick(),
                    Sub(f)
                        ' The title shows which case the dialog took: file properties for a file
                        ' source, folder properties for a folder source.
                        Assert.Equal(PdfGuiDT.My.Resources.Resources.S_FILE_PROPERTIES, f.Text)
                        f.txtDestPath.Text = Path.Combine(dest, "a.pdf")
                        ' With the prompt after OK answered Cancel, the test expects the dialog to
                        ' stay open and no folder to be made.
                        AnswerPrompt(f.btnOK, DialogResult.Cancel)
                        Assert.True(f.Visible)
                    End Sub)
                Assert.False(Directory.Exists(dest))

                frmExplorer.txtSrcPath.Text = src
                WithDialog(Of FolderPropertiesForm)(Sub() fMainForm.mnuFileProperties.PerformClick(),
                    Sub(f)
                        Assert.Equal(PdfGuiDT.My.Resources.Resources.S_FOLDER_PROPERTIES, f.Text)
                        f.txtDestPath.Text = dest
                        AnswerPrompt(f.btnOK, DialogResult.OK)
                        ' Either outcome counts as closed, since the dialog may be disposed or
                        ' only hidden.
                        Assert.True(f.IsDisposed OrElse Not f.Visible)
                    End Sub)
                ' Accepting the prompt creates the whole missing path, including the "out" parent.
                Assert.True(Directory.Exists(dest))
                ' The accepted source and destination are copied back to the explorer panel's path
                ' boxes.
                Assert.Equal(src, frmExplorer.txtSrcPath.Text)
                Assert.Equal(dest, frmExplorer.txtDestPath.Text)
            End Sub)
    End Sub
End Class
