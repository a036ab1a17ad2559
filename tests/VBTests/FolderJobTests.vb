Imports System.IO
Imports PdfGuiDT
Imports PdfGuiDT.PdfGUIConstants
Imports Xunit

' PdfGuiDT's folder jobs from just behind the licence gate: a folder as the source of Quick Run
' and of Run > Start, the input file types, the log files and the watched folder.
<Collection("PdfGuiDT")>
Public Class FolderJobTests
    Inherits TestFolder

    ''' <summary>
    ''' Both folders lie under the test folder's dir and are created by the constructor, which xUnit
    ''' runs for each test.
    ''' </summary>
    Private ReadOnly src As String = Path.Combine(dir, "in")
    Private ReadOnly dest As String = Path.Combine(dir, "out")

    Public Sub New()
        Directory.CreateDirectory(src)
        Directory.CreateDirectory(dest)
    End Sub

    ''' <summary>
    ''' Unlike Walkthrough.InCompressionWalkthrough, this does not press Full Options; StartJob does
    ''' that, so each test picks the job type itself. The registry key is pointed at the test's
    ''' regKey before the body runs.
    ''' </summary>
    Private Sub InMainWindow(ByVal body As Action)
        GuiThread.InMainWindow(
            Sub()
                MainModule.szMainRegKey = regKey
                UISettings.operationType = OperationTypeSpecifier.ACTION_COMPRESS
                UISettings.jobType = JobTypeSpecifier.JT_BATCH_RUN
                body()
            End Sub)
    End Sub

    ' Run > Start on the walkthrough of the job type, from src into dest unless told
    Private Function StartJob(ByVal jobType As Integer, Optional ByVal from As String = Nothing, Optional ByVal into As String = Nothing) As CompressionProgressForm
        ' Job type indices as these tests use them: 1 batch compression, 2 decompression, 3
        ' watched compression, 4 watched decompression. If falls back to src or dest only when the
        ' argument is Nothing, so into:="" really sets a blank destination.
        frmStartup.btnFullOptions.PerformClick()
        fMainForm.cbJobType.SelectedIndex = jobType
        frmExplorer.txtSrcPath.Text = If(from, src)
        frmExplorer.txtDestPath.Text = If(into, dest)
        fMainForm.mnuRunStart.PerformClick()
        Return WaitForJob()
    End Function

    Private Function MakeImage(ByVal name As String, ByVal format As Drawing.Imaging.ImageFormat) As String
        ' A blank 16x16 bitmap saved in the given format; the full path in src is returned.
        Using bmp As New Bitmap(16, 16)
            bmp.Save(Path.Combine(src, name), format)
        End Using
        Return Path.Combine(src, name)
    End Function

    <Fact>
    Public Sub QuickRun_FolderSource_DecompressesEachPdfIntoTheDestination_EmptyFolderSaysSo()
        ' a.pdf has 2 pages and b.pdf has 1. notes.txt is not a PDF and must yield nothing. The
        ' stale b.tif in dest must be replaced, which the frame count below proves by opening it
        ' as a real one-page image.
        MakePdf(src, "a.pdf", 2)
        MakePdf(src, "b.pdf", 1)
        File.WriteAllText(Path.Combine(src, "notes.txt"), "")
        File.WriteAllText(Path.Combine(dest, "b.tif"), "old")
        InMainWindow(
            Sub()
                ' Quick Run steps: choose decompression, Next to the folder panel, set the paths,
                ' press Next twice more, then Run.
                frmStartup.btnQuickRun.PerformClick()
                frmQuickRun.optDecompress.Checked = True
                frmQuickRun.btnNext.PerformClick()
                frmExplorer.txtSrcPath.Text = src
                frmExplorer.txtDestPath.Text = dest
                frmQuickRun.btnNext.PerformClick()
                frmQuickRun.btnNext.PerformClick()
                frmQuickRun.btnRun.PerformClick()
                Assert.Equal("Completed", WaitForJob().lblStatus.Text)
                ' Each PDF becomes a TIFF named after it, with one frame per page.
                Assert.Equal(New String() {"a.tif", "b.tif"}, Directory.GetFiles(dest).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n).ToArray())
                For Each n As String In {"a", "b"}
                    Using img As Image = Image.FromFile(Path.Combine(dest, n & ".tif"))
                        Assert.Equal(If(n = "a", 2, 1), img.GetFrameCount(Drawing.Imaging.FrameDimension.Page))
                    End Using
                Next

                ' The same Quick Run, run again from dest, finds only TIFFs there and reports
                ' nothing to process.
                frmExplorer.txtSrcPath.Text = dest
                frmQuickRun.btnRun.PerformClick()
                Assert.Equal(PdfGuiDT.My.Resources.Resources.S_NOTHING_TO_PROCESS, WaitForJob().lblStatus.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RunStart_FolderJobs_TakeOnlyTheChosenInputFileTypes_DecompressionOnlyPdfs()
        MakeTiff(src, "scan.tif", 2)
        MakeImage("photo.jpeg", Drawing.Imaging.ImageFormat.Jpeg)
        MakeImage("logo.png", Drawing.Imaging.ImageFormat.Png)
        InMainWindow(
            Sub()
                ' no input type ticked: a watched compression ends without watching
                Dim watched As CompressionProgressForm = StartJob(3)
                Assert.Equal(PdfGuiDT.My.Resources.Resources.S_NO_FORMATS_SELECTED, watched.lblStatus.Text)
                Assert.Null(watched.Watcher)
                ' Decompression takes only PDFs, and there are none among the TIFF, JPEG and PNG
                ' here.
                Assert.Equal(PdfGuiDT.My.Resources.Resources.S_NOTHING_TO_PROCESS, StartJob(2).lblStatus.Text)
                ChooseTiffAndJpeg()
                ' unticking every type is refused, and Cancel then keeps the types chosen
                WithDialog(Of CompFileFormatsForm)(AddressOf fMainForm.mnuOptionsFileTypes.PerformClick,
                    Sub(types)
                        ' OK with nothing ticked raises a message box, answered OK. Cancel then
                        ' closes the dialog, and the job below still takes TIFF and JPEG.
                        For i As Integer = 0 To types.FileTypeCheckBox.Count - 1
                            types.FileTypeCheckBox(i).Checked = False
                        Next
                        AnswerPrompt(types.btnOK, DialogResult.OK)
                        types.btnCancel.PerformClick()
                    End Sub)
                ' Only TIFF and JPEG are ticked, so logo.png is skipped and each chosen file
                ' becomes a PDF with the same base name.
                Assert.Equal("Completed", StartJob(1).lblStatus.Text)
                Assert.Equal(New String() {"photo.pdf", "scan.pdf"}, Directory.GetFiles(dest).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub FolderJob_BlankOrMissingDestination_EndsWithOneError()
        MakeTiff(src, "multi.tif", 2)
        InMainWindow(
            Sub()
                ChooseTiffAndJpeg()
                ' Each failure ends the job with its message after the ERROR: prefix. A blank
                ' destination gets a different message from one that does not exist.
                Assert.Equal("ERROR: " & PdfGuiDT.My.Resources.Resources.S_DESTINATION_PATH_CANNOT_BE_BLANK, StartJob(1, into:="").lblStatus.Text)
                Assert.Equal("ERROR: " & PdfGuiDT.My.Resources.Resources.S_FOLDER_NONEXISTENT, StartJob(1, into:=Path.Combine(dir, "none")).lblStatus.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LogFiles_BatchErrorsAndAuditedFiles_StartAnewWithoutAppend_EveryErrorShown()
        Dim errLog As String = Path.Combine(dir, "err.log")
        Dim auditLog As String = Path.Combine(dir, "audit.log")
        ' Both logs already hold a line. With Append off the job starts them anew, so afterwards
        ' the error log holds exactly the two bad files and the audit log a single line.
        File.WriteAllText(errLog, "older job" & vbNewLine)
        File.WriteAllText(auditLog, "older job" & vbNewLine)
        MakeTiff(src, "good.tif", 1)
        ' These are text files with image extensions, so reading them as TIFF and JPEG fails while
        ' good.tif is converted.
        File.WriteAllText(Path.Combine(src, "bad.tif"), "not an image")
        File.WriteAllText(Path.Combine(src, "bad.jpg"), "not an image")
        InMainWindow(
            Sub()
                ChooseTiffAndJpeg()
                WithDialog(Of LogfileSettingsForm)(AddressOf fMainForm.mnuOptionsLogFiles.PerformClick,
                    Sub(logs)
                        logs.chkBatchErrorLog.Checked = True
                        logs.txtBatchErrorFile.Text = errLog
                        logs.chkAuditLog.Checked = True
                        logs.txtAuditLogFile.Text = auditLog
                        logs.txtAuditClientCode.Text = "ACME"
                        logs.chkAppend.Checked = False
                        logs.btnOK.PerformClick()
                    End Sub)
                Dim prog As CompressionProgressForm = StartJob(1)
                ' Every failed file is named in the status, which turns red.
                Assert.StartsWith("ERROR: ", prog.lblStatus.Text)
                Assert.Contains("bad.tif: ", prog.lblStatus.Text)
                Assert.Contains("bad.jpg: ", prog.lblStatus.Text)
                Assert.Equal(Color.Red, prog.lblStatus.ForeColor)
            End Sub)
        ' The logs are read after the window has closed. Lines are tab-separated: the error log's
        ' second field is the failed source path, and the audit line's fields after the first are
        ' source, output and client code.
        Assert.Equal(New String() {Path.Combine(src, "bad.jpg"), Path.Combine(src, "bad.tif")},
                     File.ReadAllLines(errLog).Select(Function(l) l.Split(vbTab)(1)).OrderBy(Function(n) n).ToArray())
        Assert.Equal(New String() {Path.Combine(src, "good.tif"), Path.Combine(dest, "good.pdf"), "ACME"},
                     File.ReadAllLines(auditLog).Single().Split(vbTab).Skip(1).ToArray())
    End Sub

    <Fact>
    Public Sub WatchedFolder_CompressesEachFileCopiedIn_AgainUnderTheSameName_IntoItsOwnDestination_UntilItsWindowIsClosed()
        Dim wfLog As String = Path.Combine(dir, "wf.log")
        ' The second watched job gets its own in2 and out2 folders, so the test can show it takes
        ' nothing from the first job.
        Dim src2 As String = Directory.CreateDirectory(Path.Combine(dir, "in2")).FullName
        Dim dest2 As String = Directory.CreateDirectory(Path.Combine(dir, "out2")).FullName
        MakeTiff(src, "first.tif", 1)
        ' later.tif is made outside src, to be copied in while the job watches.
        Dim later As String = MakeTiff(dir, "later.tif", 1)
        InMainWindow(
            Sub()
                ChooseTiffAndJpeg()
                ' The watched-folder log is set on the settings directly rather than through the
                ' dialog.
                LogFiles.WatchedFolder.useLog = True
                LogFiles.WatchedFolder.filename = wfLog
                LogFiles.WatchedFolder.append = True
                Dim prog As CompressionProgressForm = StartJob(3)
                ' A watched job first converts what is already in src, then shows Watching and the
                ' folder path as its status.
                Assert.Equal("Watching " & src, prog.lblStatus.Text)
                Assert.True(File.Exists(Path.Combine(dest, "first.pdf")))

                ' a later watched job, a decompression, takes nothing of this one
                Dim prog2 As CompressionProgressForm = StartJob(4, src2, dest2)
                PutIn(later)
                Assert.Equal("Watching " & src, prog.lblStatus.Text)
                Assert.Equal("Watching " & src2, prog2.lblStatus.Text)
                Assert.Empty(Directory.GetFiles(dest2))
                Assert.Equal(2, File.ReadAllLines(wfLog).Length)

                ' the same name put in again is handled again
                File.Delete(Path.Combine(src, "later.tif"))
                File.Delete(Path.Combine(dest, "later.pdf"))
                PutIn(later)

                ' closing asks whether to stop the job, and stops that one only
                AnswerPrompt(prog.btnOK, DialogResult.Yes)
                Assert.Null(prog.Watcher)
                Assert.False(prog.Visible)
                Assert.NotNull(prog2.Watcher)
                AnswerPrompt(prog2.btnOK, DialogResult.Yes)
            End Sub)
    End Sub

    ' Copies the file into src and waits for the watched job to make its PDF in dest.
    Private Sub PutIn(ByVal file As String)
        ' The output is named after the input's base name: later.tif gives later.pdf in dest.
        Dim pdf As String = Path.Combine(dest, Path.GetFileNameWithoutExtension(file) & ".pdf")
        IO.File.Copy(file, Path.Combine(src, Path.GetFileName(file)))
        ' Polls for up to 30 seconds. DoEvents keeps messages pumping, since this runs on the one
        ' GUI thread all the forms share. The assert then names the PDF that did not appear.
        Dim until As Date = Now.AddSeconds(30)
        While Not IO.File.Exists(pdf) And Now < until
            Application.DoEvents()
        End While
        Assert.True(IO.File.Exists(pdf), pdf)
    End Sub

End Class
