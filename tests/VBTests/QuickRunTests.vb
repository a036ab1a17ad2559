Imports System.IO
Imports System.Windows.Forms
Imports BitMiracle.LibTiff.Classic
Imports Microsoft.Win32
Imports PdfGuiDT
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Xunit

' PdfGuiDT's quick run from just behind the licence gate: the main window as StartMainWindow sets it
' up, then Quick Run on the startup chooser, the four steps and the progress window.
<Collection("PdfGuiDT")>
Public Class QuickRunTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "quickrun-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly regKey As String = "Software\SolneLin Technologies\PdfCompressor DeskTop\test-" & Guid.NewGuid().ToString("N")

    Public Sub New()
        If Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") Is Nothing Then
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "pdfgui-registry"))
        End If
        Directory.CreateDirectory(dir)
        Registry.LocalMachine.CreateSubKey(regKey).Close()
        MainModule.szMainRegKey = regKey
        MainModule.fMainForm = New MDIMainForm
        MainModule.CompressionFormats = New clsCVFileFormatList
        MainModule.CompressionFormats.SetListType(PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS)
        MainModule.DecompressionFormats = New clsCVFileFormatList
        MainModule.DecompressionFormats.SetListType(PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS)
        MainModule.DecompressionOptions.JPEGQuality = 80
        MainModule.UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
        MainModule.frmStartup = New StartupForm
        MainModule.frmQuickRun1 = New QuickRunForm
        MainModule.frmExplorer = New ExplorerFormDT
        MainModule.fMainForm.childForm = MainModule.frmStartup
        MainModule.fMainForm.Show()
        Application.DoEvents()
        MainModule.frmStartup.btnQuickRun.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If MainModule.frmProgress IsNot Nothing Then MainModule.frmProgress.Dispose()
        MainModule.fMainForm.Dispose()
        Registry.LocalMachine.DeleteSubKeyTree(regKey, False)
        Directory.Delete(dir, True)
    End Sub

    Private Function MakeTiff(ByVal name As String, ByVal pages As Integer) As String
        Dim file As String = Path.Combine(dir, name)
        Using t As Tiff = Tiff.Open(file, "w")
            For p As Integer = 0 To pages - 1
                t.SetField(TiffTag.IMAGEWIDTH, 16)
                t.SetField(TiffTag.IMAGELENGTH, 16)
                t.SetField(TiffTag.SAMPLESPERPIXEL, 1)
                t.SetField(TiffTag.BITSPERSAMPLE, 8)
                t.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK)
                t.SetField(TiffTag.ROWSPERSTRIP, 16)
                For y As Integer = 0 To 15
                    t.WriteScanline(New Byte(15) {}, y)
                Next
                t.WriteDirectory()
            Next
        End Using
        Return file
    End Function

    Private Function MakePdf(ByVal name As String, ByVal pages As Integer) As String
        Dim file As String = Path.Combine(dir, name)
        Using doc As New PdfDocument()
            For p As Integer = 1 To pages
                doc.AddPage()
            Next
            doc.Save(file)
        End Using
        Return file
    End Function

    ' Step 1 (compress or decompress), then step 2 with the source file.
    Private Sub ChooseFile(ByVal decompress As Boolean, ByVal source As String)
        Dim qr As QuickRunForm = MainModule.frmQuickRun1
        If decompress Then qr.optDecompress.Checked = True Else qr.optCompress.Checked = True
        qr.btnNext.PerformClick()
        MainModule.frmExplorer.txtSrcPath.Text = source
    End Sub

    ' Steps 3 and 4, Run, and the progress window until its OK button is enabled.
    Private Function RunJob() As CompressionProgressForm
        Dim qr As QuickRunForm = MainModule.frmQuickRun1
        qr.btnNext.PerformClick()
        qr.btnNext.PerformClick()
        Assert.Equal(4, qr.currentStep)
        qr.btnRun.PerformClick()
        Dim until As Date = Now.AddSeconds(60)
        While Not MainModule.frmProgress.btnOK.Enabled And Now < until
            Application.DoEvents()
        End While
        MainModule.OperationThread.Join()
        Return MainModule.frmProgress
    End Function

    <Fact>
    Public Sub QuickRun_CompressesTiffToPdfAndStoresItsOptions()
        ChooseFile(False, MakeTiff("scan.tif", 3))
        Assert.Equal(Path.Combine(dir, "scan.pdf"), MainModule.frmExplorer.txtDestPath.Text)
        Dim prog As CompressionProgressForm = RunJob()
        Assert.Equal("Completed", prog.lblStatus.Text)
        Assert.Equal(3, prog.ProgressBar1.Maximum)
        Assert.Equal(3, prog.ProgressBar1.Value)
        Using doc As PdfDocument = PdfReader.Open(Path.Combine(dir, "scan.pdf"), PdfDocumentOpenMode.Import)
            Assert.Equal(3, doc.PageCount)
        End Using
        Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(regKey)
            Assert.StartsWith("-c ON -acroversion 5", CStr(k.GetValue("LastCompOptions")))
        End Using
    End Sub

    <Fact>
    Public Sub QuickRun_DecompressesPdfToTiffAndToSplitJpegs()
        Dim pdf As String = MakePdf("doc.pdf", 3)
        ChooseFile(True, pdf)
        Assert.Equal(Path.Combine(dir, "doc.tif"), MainModule.frmExplorer.txtDestPath.Text)
        Assert.Equal("Completed", RunJob().lblStatus.Text)
        Using img As Drawing.Image = Drawing.Image.FromFile(Path.Combine(dir, "doc.tif"))
            Assert.Equal(3, img.GetFrameCount(Drawing.Imaging.FrameDimension.Page))
        End Using
        MainModule.frmProgress.btnOK.PerformClick()

        ' JPEG holds one page, so choosing it forces split: one file a page.
        MainModule.frmQuickRun1.btnBack.PerformClick()
        MainModule.frmQuickRun1.btnBack.PerformClick()
        MainModule.frmExplorer.cbOutputFormat.SelectedIndex = 2
        Assert.True(MainModule.frmExplorer.chkSplit.Checked)
        Assert.Equal("Completed", RunJob().lblStatus.Text)
        For p As Integer = 1 To 3
            Assert.True(File.Exists(Path.Combine(dir, "doc_" & p & ".jpg")), "page " & p)
        Next
        Using k As RegistryKey = Registry.LocalMachine.OpenSubKey(regKey)
            Assert.Equal("jpg", k.GetValue("LastDecompFormat"))
        End Using
    End Sub

    <Fact>
    Public Sub QuickRun_FormatChosenBeforeTheFileStillSplits()
        MainModule.frmQuickRun1.optDecompress.Checked = True
        MainModule.frmQuickRun1.btnNext.PerformClick()
        MainModule.frmExplorer.cbOutputFormat.SelectedIndex = 7
        MainModule.frmExplorer.txtSrcPath.Text = MakePdf("two.pdf", 2)
        Assert.Equal(Path.Combine(dir, "two.png"), MainModule.frmExplorer.txtDestPath.Text)
        Assert.Equal("Completed", RunJob().lblStatus.Text)
        Assert.True(File.Exists(Path.Combine(dir, "two_2.png")))
    End Sub

    <Fact>
    Public Sub Preview_PagesThroughMultiPageFile()
        ChooseFile(False, MakeTiff("pages.tif", 3))
        Dim ex As ExplorerFormDT = MainModule.frmExplorer
        Assert.Equal(1, ex.GetCurrentPage())
        Assert.Equal(3, ex.GetNPages())
        ex.btnNextPage.PerformClick()
        Assert.Equal(2, ex.GetCurrentPage())
        Assert.NotNull(ex.pbPageImage.BackgroundImage)
        ex.btnLastPage.PerformClick()
        Assert.Equal(3, ex.GetCurrentPage())
        Assert.False(ex.btnNextPage.Enabled)
        ex.btnPreviousPage.PerformClick()
        ex.btnFirstPage.PerformClick()
        Assert.Equal(1, ex.GetCurrentPage())
    End Sub

    <Fact>
    Public Sub QuickRun_MissingSourceGivesItsError()
        ChooseFile(False, Path.Combine(dir, "gone.tif"))
        MainModule.frmExplorer.txtDestPath.Text = Path.Combine(dir, "gone.pdf")
        Dim prog As CompressionProgressForm = RunJob()
        Assert.Equal("ERROR: Specified input file does not exist.", prog.lblStatus.Text)
        Assert.Equal(Drawing.Color.Red, prog.lblStatus.ForeColor)
        Assert.False(File.Exists(Path.Combine(dir, "gone.pdf")))
    End Sub

End Class
