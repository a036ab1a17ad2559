Imports System.IO
Imports BitMiracle.LibTiff.Classic
Imports Microsoft.Win32
Imports PdfGuiDT
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Xunit

' PdfGuiDT's quick run from just behind the licence gate: StartMainWindow, Quick Run on the startup
' chooser, the four steps and the progress window.
<Collection("PdfGuiDT")>
Public Class QuickRunTests
    Inherits TestFolder

    ' Starts the main window, presses Quick Run on the chooser, then runs body.
    Private Sub InQuickRun(ByVal body As Action)
        ' Every Quick Run test starts this way, with the key and the operation type set before the
        ' chooser button is pressed.
        InMainWindow(
            Sub()
                ' The program is pointed at this test's own key, so registry values written by a
                ' run can be read back and checked.
                MainModule.szMainRegKey = regKey
                ' The operation type is fixed before the chooser is used, so each test starts from
                ' compression whatever an earlier test in the shared collection left behind.
                UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
                frmStartup.btnQuickRun.PerformClick()
                ' The body runs only once the Quick Run panel is confirmed as the main window's
                ' child.
                Assert.Same(frmQuickRun, fMainForm.childForm)
                body()
            End Sub)
    End Sub


    ' Step 1 (compress or decompress), then step 2 with the source file.
    Private Sub ChooseFile(ByVal decompress As Boolean, ByVal source As String)
        If decompress Then frmQuickRun.optDecompress.Checked = True Else frmQuickRun.optCompress.Checked = True
        ' Next moves from step 1 to step 2, where setting the source path also fills in the
        ' destination, as the tests assert.
        frmQuickRun.btnNext.PerformClick()
        frmExplorer.txtSrcPath.Text = source
    End Sub

    ' Steps 3 and 4, Run, and the progress window until its OK button is enabled.
    Private Function RunJob() As CompressionProgressForm
        ' From step 2, two presses of Next reach step 4; the step check stops the run if a press
        ' was refused.
        frmQuickRun.btnNext.PerformClick()
        frmQuickRun.btnNext.PerformClick()
        Assert.Equal(4, frmQuickRun.currentStep)
        frmQuickRun.btnRun.PerformClick()
        Return WaitForJob()
    End Function

    ''' <summary>
    ''' A three-page TIFF should give a three-page PDF, and the progress bar should both end at and
    ''' be filled to 3, one step per page.
    ''' </summary>
    <Fact>
    Public Sub QuickRun_CompressesTiffToPdfAndStoresItsOptions()
        InQuickRun(
            Sub()
                ChooseFile(False, MakeTiff(dir, "scan.tif", 3))
                ' The destination comes from the source by swapping the extension in the same
                ' folder: scan.tif gives scan.pdf.
                Assert.Equal(Path.Combine(dir, "scan.pdf"), frmExplorer.txtDestPath.Text)
                Dim prog As CompressionProgressForm = RunJob()
                Assert.Equal("Completed", prog.lblStatus.Text)
                Assert.Equal(3, prog.ProgressBar1.Maximum)
                Assert.Equal(3, prog.ProgressBar1.Value)
                Using doc As PdfDocument = PdfReader.Open(Path.Combine(dir, "scan.pdf"), PdfDocumentOpenMode.Import)
                    Assert.Equal(3, doc.PageCount)
                End Using
                Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(regKey)
                    ' A default quick compression is expected to store an option string that
                    ' begins with these options.
                    Assert.StartsWith("-c ON -acroversion 5", CStr(k.GetValue("LastCompOptions")))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub QuickRun_DecompressesPdfToTiffAndToSplitJpegs()
        InQuickRun(
            Sub()
                ChooseFile(True, MakePdf(dir, "doc.pdf", 3))
                ' doc.pdf gives doc.tif by the same extension swap.
                Assert.Equal(Path.Combine(dir, "doc.tif"), frmExplorer.txtDestPath.Text)
                Assert.Equal("Completed", RunJob().lblStatus.Text)
                Using img As Drawing.Image = Drawing.Image.FromFile(Path.Combine(dir, "doc.tif"))
                    ' All three PDF pages must land as frames of one multi-page TIFF.
                    Assert.Equal(3, img.GetFrameCount(Drawing.Imaging.FrameDimension.Page))
                End Using
                ' The progress window is closed before going back through the steps.
                frmProgress.btnOK.PerformClick()

                ' JPEG holds one page, so choosing it forces split: one file a page.
                frmQuickRun.btnBack.PerformClick()
                ' Two presses of Back return from step 4 to step 2, where the output format is
                ' chosen.
                frmQuickRun.btnBack.PerformClick()
                frmExplorer.cbOutputFormat.SelectedIndex = 2
                Assert.True(frmExplorer.chkSplit.Checked)
                Assert.Equal("Completed", RunJob().lblStatus.Text)
                For p As Integer = 1 To 3
                    ' Split output names each file after the source with its page number:
                    ' doc_1.jpg, doc_2.jpg and doc_3.jpg.
                    Assert.True(File.Exists(Path.Combine(dir, "doc_" & p & ".jpg")), "page " & p)
                Next
                Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(regKey)
                    ' The chosen format is stored by its extension.
                    Assert.Equal("jpg", k.GetValue("LastDecompFormat"))
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' The format is picked before any source is set; the destination must still follow it, and the
    ''' output must still split per page.
    ''' </summary>
    <Fact>
    Public Sub QuickRun_FormatChosenBeforeTheFileStillSplits()
        InQuickRun(
            Sub()
                frmQuickRun.optDecompress.Checked = True
                frmQuickRun.btnNext.PerformClick()
                frmExplorer.cbOutputFormat.SelectedIndex = 7
                frmExplorer.txtSrcPath.Text = MakePdf(dir, "two.pdf", 2)
                Assert.Equal(Path.Combine(dir, "two.png"), frmExplorer.txtDestPath.Text)
                Assert.Equal("Completed", RunJob().lblStatus.Text)
                ' The second page's file proves that a split took place.
                Assert.True(File.Exists(Path.Combine(dir, "two_2.png")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Preview_PagesThroughMultiPageFile()
        InQuickRun(
            Sub()
                ChooseFile(False, MakeTiff(dir, "pages.tif", 3))
                ' The page box reads "current of total".
                Assert.Equal("1 of 3", frmExplorer.txtCurrentPage.Text)
                frmExplorer.btnNextPage.PerformClick()
                Assert.Equal(2, frmExplorer.GetCurrentPage())
                Assert.Equal("2 of 3", frmExplorer.txtCurrentPage.Text)
                ' The shown image is kept so the check below can tell whether it was released when
                ' the page changed.
                Dim shown As Drawing.Image = frmExplorer.pbPageImage.BackgroundImage
                Assert.NotNull(shown)
                frmExplorer.btnLastPage.PerformClick()
                Assert.Equal(3, frmExplorer.GetCurrentPage())
                ' the page image replaced is released
                Assert.Throws(Of ArgumentException)(Function() shown.Width)
                ' On the last page, Next is disabled.
                Assert.False(frmExplorer.btnNextPage.Enabled)
                frmExplorer.btnPreviousPage.PerformClick()
                frmExplorer.btnFirstPage.PerformClick()
                Assert.Equal(1, frmExplorer.GetCurrentPage())
            End Sub)
    End Sub

    <Fact>
    Public Sub QuickRun_MissingSourceGivesItsError()
        InQuickRun(
            Sub()
                ChooseFile(False, Path.Combine(dir, "gone.tif"))
                ' The destination is set explicitly, so the check at the end looks for a known
                ' path.
                frmExplorer.txtDestPath.Text = Path.Combine(dir, "gone.pdf")
                Dim prog As CompressionProgressForm = RunJob()
                ' A missing input still ends the job with a status: red error text, an enabled OK
                ' button, and no output file.
                Assert.Equal("ERROR: Specified input file does not exist.", prog.lblStatus.Text)
                Assert.Equal(Drawing.Color.Red, prog.lblStatus.ForeColor)
                Assert.True(prog.btnOK.Enabled)
                Assert.False(File.Exists(Path.Combine(dir, "gone.pdf")))
            End Sub)
    End Sub

End Class
