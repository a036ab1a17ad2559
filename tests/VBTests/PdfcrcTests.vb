Imports System.IO
Imports BitMiracle.LibTiff.Classic
Imports Microsoft.Win32
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports RightClickCompress
Imports Xunit

' pdfcrc's jobs from just behind StatusForm_Load's licence gate: the globals are set as Load sets
' them and the job runs on its own thread with a StatusForm as its status display.
Public Class PdfcrcTests
    Inherits TestFolder

    ''' <summary>
    ''' RunJob sets the globals the job reads, runs CompressFile or DecompressFile on a new thread,
    ''' and returns the form for assertions. The caller disposes it.
    ''' </summary>
    Private Function RunJob(ByVal input As String, ByVal op As OperationTypeSpecifier) As StatusForm
        ' Showing the form would run StatusForm_Load and its gate; a handle is enough for Invoke.
        Dim form As New StatusForm()
        ' Reading Handle creates the window handle without showing the form, so Invoke calls from
        ' the job thread have a target.
        Dim handle As IntPtr = form.Handle
        HelperFunctions.strInputFilename = input
        HelperFunctions.operationType = op
        HelperFunctions.strMainRegKey = regKey
        ' iCurrentPage is a shared global, so it is reset to 1 before each job.
        HelperFunctions.iCurrentPage = 1
        HelperFunctions.objMainForm = form
        Dim job As Threading.Thread
        If op = OperationTypeSpecifier.ACTION_COMPRESS Then
            job = New Threading.Thread(AddressOf HelperFunctions.CompressFile)
        Else
            job = New Threading.Thread(AddressOf HelperFunctions.DecompressFile)
        End If
        job.Start()
        ' The loop keeps pumping messages with DoEvents instead of blocking on Join, so the job's
        ' calls marshalled to the form can run while it waits.
        While job.IsAlive
            Windows.Forms.Application.DoEvents()
        End While
        Return form
    End Function


    ''' <summary>
    ''' SetLast writes a string value under HKLM at regKey, creating the key if needed, for the job
    ''' to read as its last-used setting.
    ''' </summary>
    Private Sub SetLast(ByVal name As String, ByVal value As String)
        Using k As RegistryKey = Registry.LocalMachine.CreateSubKey(regKey)
            k.SetValue(name, value)
        End Using
    End Sub

    <Fact>
    Public Sub Compress_TiffGoesToFreePdfNameWithItsPages()
        Dim input As String = MakeTiff(dir, "scan.tif", 3)
        ' A file already named scan.pdf forces the output to scan_CV1.pdf and must itself stay
        ' untouched.
        File.WriteAllText(Path.Combine(dir, "scan.pdf"), "taken")
        Using form As StatusForm = RunJob(input, OperationTypeSpecifier.ACTION_COMPRESS)
            Assert.Equal("Completed", form.lblStatus.Text)
            Assert.True(form.btnOK.Enabled)
            ' The progress bar's maximum equals the three pages of the TIFF.
            Assert.Equal(3, form.ProgressBar1.Maximum)
        End Using
        Using doc As PdfDocument = PdfReader.Open(Path.Combine(dir, "scan_CV1.pdf"), PdfDocumentOpenMode.Import)
            Assert.Equal(3, doc.PageCount)
            ' PdfSharp reports the version times ten, so 14 means PDF 1.4 with the default
            ' options.
            Assert.Equal(14, doc.Version)
        End Using
        Assert.Equal("taken", File.ReadAllText(Path.Combine(dir, "scan.pdf")))
    End Sub

    <Fact>
    Public Sub Compress_LastCompOptionsOverrideTheDefaults()
        ' The stored options replace the defaults; with them the output is version 16.
        SetLast("LastCompOptions", "-m -acroversion 7")
        Dim input As String = MakeTiff(dir, "scan.tif", 1)
        Using form As StatusForm = RunJob(input, OperationTypeSpecifier.ACTION_COMPRESS)
            Assert.Equal("Completed", form.lblStatus.Text)
        End Using
        ' No scan.pdf exists in this test, so the output takes the plain name.
        Using doc As PdfDocument = PdfReader.Open(Path.Combine(dir, "scan.pdf"), PdfDocumentOpenMode.Import)
            Assert.Equal(16, doc.Version)
        End Using
    End Sub

    <Fact>
    Public Sub Decompress_PdfGoesToTifByDefault()
        Dim input As String = MakePdf(dir, "doc.pdf", 2)
        Using form As StatusForm = RunJob(input, OperationTypeSpecifier.ACTION_DECOMPRESS)
            Assert.Equal("Completed", form.lblStatus.Text)
            ' The bar ends full when the job completes.
            Assert.Equal(form.ProgressBar1.Maximum, form.ProgressBar1.Value)
        End Using
        ' Image.FromFile holds the file open until disposal, hence the Using. Two frames match the
        ' two PDF pages.
        Using img As Drawing.Image = Drawing.Image.FromFile(Path.Combine(dir, "doc.tif"))
            Assert.Equal(2, img.GetFrameCount(Drawing.Imaging.FrameDimension.Page))
        End Using
    End Sub

    <Fact>
    Public Sub Decompress_LastDecompFormatOverridesTif()
        ' A one-page format takes the first page of a longer PDF; the engine's warning counts as done.
        SetLast("LastDecompFormat", "png")
        Dim input As String = MakePdf(dir, "doc.pdf", 2)
        Using form As StatusForm = RunJob(input, OperationTypeSpecifier.ACTION_DECOMPRESS)
            Assert.Equal("Completed", form.lblStatus.Text)
        End Using
        ' The png setting replaces the tif output entirely.
        Assert.True(File.Exists(Path.Combine(dir, "doc.png")))
        Assert.False(File.Exists(Path.Combine(dir, "doc.tif")))
    End Sub

    <Fact>
    Public Sub BadInput_ShowsEngineErrorInRed()
        Dim badPdf As String = Path.Combine(dir, "bad.pdf")
        ' The file starts with a PDF header but has no valid body, so the job reports it as
        ' corrupted.
        File.WriteAllText(badPdf, "%PDF-1.4 not really")
        Using form As StatusForm = RunJob(badPdf, OperationTypeSpecifier.ACTION_DECOMPRESS)
            Assert.Equal("ERROR: Input file is corrupted", form.lblStatus.Text)
            Assert.Equal(Drawing.Color.Red, form.lblStatus.ForeColor)
            Assert.True(form.btnOK.Enabled)
        End Using
        Dim badTif As String = Path.Combine(dir, "bad.tif")
        File.WriteAllText(badTif, "not an image")
        Using form As StatusForm = RunJob(badTif, OperationTypeSpecifier.ACTION_COMPRESS)
            Assert.Equal("ERROR: Input file has an unknown format", form.lblStatus.Text)
            Assert.Equal(Drawing.Color.Red, form.lblStatus.ForeColor)
        End Using
        ' A failed compress leaves no output file behind.
        Assert.False(File.Exists(Path.Combine(dir, "bad_CV1.pdf")))
        ' An output that cannot be opened ends the job with its own error
        Directory.CreateDirectory(Path.Combine(dir, "scan.pdf"))
        ' A directory named scan.pdf stands where the output would go, and the job ends with the
        ' open error.
        Using form As StatusForm = RunJob(MakeTiff(dir, "scan.tif", 1), OperationTypeSpecifier.ACTION_COMPRESS)
            Assert.Equal("ERROR: Could not open output file", form.lblStatus.Text)
        End Using
        ' A name too long for the output leaves the input as it was
        Dim longName As String = Path.Combine(dir, New String("a"c, 258 - dir.Length))
        ' The path length is dir, plus a separator, plus 258 minus dir's length, which is 259
        ' characters with no extension.
        File.Copy(Path.Combine(dir, "scan.tif"), longName)
        Using form As StatusForm = RunJob(longName, OperationTypeSpecifier.ACTION_COMPRESS)
            Assert.Equal(Drawing.Color.Red, form.lblStatus.ForeColor)
        End Using
        ' The failed job must leave the input's bytes unchanged.
        Assert.Equal(File.ReadAllBytes(Path.Combine(dir, "scan.tif")), File.ReadAllBytes(longName))
    End Sub

    <Fact>
    Public Sub ChangeFileExtension_ReplacesLastExtensionAndFindsFreeName()
        Dim name As String = Path.Combine(dir, "report.v2.docx")
        ' Only the last extension is replaced, so report.v2.docx becomes report.v2.pdf. The
        ' leading dot is optional.
        Assert.True(HelperFunctions.ChangeFileExtension(name, ".pdf", False))
        Assert.Equal(Path.Combine(dir, "report.v2.pdf"), name)
        File.WriteAllText(name, "")
        File.WriteAllText(Path.Combine(dir, "report.v2_CV1.pdf"), "")
        ' With the True flag, report.v2.pdf and report.v2_CV1.pdf are taken, so the first free
        ' name is report.v2_CV2.pdf.
        Assert.True(HelperFunctions.ChangeFileExtension(name, "pdf", True))
        Assert.Equal(Path.Combine(dir, "report.v2_CV2.pdf"), name)
        Dim blank As String = " "
        ' A blank name returns False and is left unchanged.
        Assert.False(HelperFunctions.ChangeFileExtension(blank, "pdf", True))
        Assert.Equal(" ", blank)
        Dim tooLong As String = Path.Combine(dir, New String("a"c, 300) & ".tif")
        ' A 300-character name also returns False.
        Assert.False(HelperFunctions.ChangeFileExtension(tooLong, "pdf", False))
    End Sub
End Class
