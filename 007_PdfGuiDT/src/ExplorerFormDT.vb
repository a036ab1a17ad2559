' Lets the user choose one source file and one destination path for a compress or decompress job,
' previews the source page by page, and copies the choices into the shared batch settings. A new
' source path, whether typed, browsed or dropped, raises txtSrcPath_TextChanged, which calls
' SetViewerToPage. That method opens the source with a writer object, reads the page count,
' renders the requested page and sizes the viewer through ResizeViewerArea; SetDestFilename then
' derives the destination from the source and the selected output format. The current page and the
' page count are read and written through accessor methods that wrap every access in one
' process-named mutex. ApplyOptions copies the form's state into the compression or decompression
' settings for whichever mode UISettings holds.
Imports System.IO

Friend Class ExplorerFormDT
    Inherits PdfCGuiPanel.PdfCGuiPanel

#Region "Member Variables"
    Private SavedCurrentFolder As String

    'Viewer-related variables
    Private iCurrentPage As Integer
    ''' <summary>
    ''' Page count of the source as reported by NumInputPages. SetNPages accepts any value of 0 or
    ''' more, and 0 means nothing is loaded.
    ''' </summary>
    Private nPages As Integer
    Private bDocumentLoaded As Boolean
    ''' <summary>
    ''' Writer object recreated by CreateAPIWriterObject on each SetViewerToPage call. It is opened
    ''' for a single render and closed before that method returns, on success and on every failure
    ''' after the open.
    ''' </summary>
    Private oWriter As SolneLin.APICVistaPDFWriterNET
    ''' <summary>
    ''' Thickness of one side of the viewer border, taken as half the difference between the outer
    ''' and client sizes. ResizeViewerArea doubles it to add both sides back.
    ''' </summary>
    Private iViewerBorderWidth As Integer
    Private iViewerBorderHeight As Integer
    ''' <summary>
    ''' Toolstrip width captured in Initialize. ResizeViewerArea never makes the bottom strip
    ''' narrower than this, so the navigation buttons always fit.
    ''' </summary>
    Private minBottomStripWidth As Integer

    'Total width of left margin of the viewer image area
    Private Const ImageAreaMarginWidth As Integer = 5

    ''' <summary>Left out when centring picInner, as the viewer leaves out the main window's sidebar.</summary>
    Private ReadOnly Property xOffset() As Integer
        Get
            Return fMainForm.picLeftMain.Width
        End Get
    End Property

#End Region


#Region "Overridden Subs"

    ''' <summary>
    ''' Called from the Load handler. Clearing the list sets SelectedIndex to -1, and selecting
    ''' index 0 afterwards raises SelectedIndexChanged. In decompress mode that handler marks the
    ''' first format as selected and can override the chkSplit values set here.
    ''' </summary>
    Public Overrides Sub Initialize()
        chkSplit.Checked = False
        chkSplit.Enabled = True

        ' Populate format list
        cbOutputFormat.Items.Clear()
        Dim i As Integer
        ' DecompressionFormats.Formats is indexed from 1, so combo index i-1 always maps to
        ' Formats(i). Every later lookup relies on this, written as SelectedIndex + 1.
        For i = 1 To DecompressionFormats.Formats.Count
            cbOutputFormat.Items.Add(DecompressionFormats.Formats(i).displayName)
        Next
        cbOutputFormat.SelectedIndex = 0

        ' SetCurrentPageTo(0) is rejected by its 1..nPages range check and leaves the current page
        ' unchanged. SetNPages(0) then marks the viewer as holding no document.
        SetCurrentPageTo(0)
        SetNPages(0)
        bDocumentLoaded = False
        ' Centres the toolstrip in the strip. For example, a 300 px strip holding a 200 px
        ' toolstrip gives Left = 50.
        ToolStrip1.Left = (pnlBottomStrip.ClientRectangle.Width - ToolStrip1.Width) / 2

        'Size and locate the loading label
        Dim ok As Boolean
        Dim loadingLabelLeft As Integer
        Dim loadingLabelTop As Integer

        ok = CreateAPIWriterObject(oWriter)

        ' Centres the label horizontally in picOuter and vertically in the space below picInner.
        ' For example, a client height of 600, picInner.Bottom of 200 and a label height of 20
        ' give top = 200 + (600 - 200 - 20) / 2 = 390. Unlike picOuter_Resize, this calculation
        ' does not subtract the sidebar width.
        loadingLabelLeft = CInt((picOuter.ClientRectangle.Width - lblLoadingImage.Width) / 2)
        loadingLabelTop = CInt(picInner.Bottom + (picOuter.ClientRectangle.Height - picInner.Bottom - lblLoadingImage.Height) / 2)

        ' BoundsSpecified.Location moves the label only, so the zero width and height passed here
        ' are ignored.
        lblLoadingImage.SetBounds(loadingLabelLeft, loadingLabelTop, 0, 0, Windows.Forms.BoundsSpecified.Location)

        'Get the border width and height
        iViewerBorderWidth = 0.5 * (pnlViewerArea.Width - pnlViewerArea.ClientRectangle.Width)
        ' For example, a panel 104 px high with a client area 100 px high gives 2 px per side.
        iViewerBorderHeight = 0.5 * (pnlViewerArea.Height - pnlViewerArea.ClientRectangle.Height)

        'Get the minimum width of the bottom strip
        minBottomStripWidth = ToolStrip1.Width

    End Sub


    ''' <summary>
    ''' Copies the form into the settings for the mode held in UISettings.operationType. Both modes
    ''' run non-recursively with clobber set, and both take their file types from
    ''' GetExtensionList(True).
    ''' </summary>
    Public Overrides Sub ApplyOptions()

        ' If trimming changes the text, txtSrcPath_TextChanged fires and the preview reloads.
        txtSrcPath.Text = Trim(txtSrcPath.Text)
        txtDestPath.Text = Trim(txtDestPath.Text)

        If (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS) Then

            'Set the decompress-related options here
            BatchDecompressionSettings.action = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS
            BatchDecompressionSettings.runmode = PdfGUIConstants.JobTypeSpecifier.JT_BATCH_RUN
            BatchDecompressionSettings.recursive = False
            BatchDecompressionSettings.replicate = False
            BatchDecompressionSettings.mergedir = False
            BatchDecompressionSettings.clobber = True

            ' Split output is set only from the checkbox, which
            ' cbOutputFormat_SelectedIndexChanged forces on and locks for formats other than tif
            ' and pdf.
            BatchDecompressionSettings.splitOutput = chkSplit.Checked

            ' In decompress mode this is the single extension left selected by
            ' cbOutputFormat_SelectedIndexChanged.
            BatchDecompressionSettings.filetypes = GetExtensionList(True)
            DecompressionOptions.logfilePath = ""
            DecompressionOptions.useLogfile = False
            DecompressionOptions.quietMode = False
            DecompressionOptions.useColorMode = True

        Else
            'Set the compress-related options here
            BatchCompressionSettings.action = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
            BatchCompressionSettings.recursive = False
            BatchCompressionSettings.replicate = False
            BatchCompressionSettings.mergedir = False
            BatchCompressionSettings.clobber = True
            BatchCompressionSettings.splitOutput = False

            ' In compress mode the list holds every selected compression extension, with pdf
            ' included because the flag is True.
            BatchCompressionSettings.filetypes = GetExtensionList(True)

            ' The extension is compared with its dot, in any case, as returned by
            ' Path.GetExtension.
            If (LCase(System.IO.Path.GetExtension(txtSrcPath.Text)) = ".pdf") Then

                CompressionOptions.CompressPDF = True
            Else
                CompressionOptions.CompressPDF = False
            End If

        End If


    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Builds a save-style dialog for the destination. The file does not have to exist, but its
    ''' folder does. The dialog is pre-filled only when the suggested name already exists on disk.
    ''' </summary>
    Private Sub btnDestBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDestBrowse.Click

        Dim res As Windows.Forms.DialogResult
        Dim objFileFormat As clsCVFileFormat
        Dim i As Integer
        Dim suggestedFilename As String

        suggestedFilename = TrimWhitespace(txtDestPath.Text)

        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then

            'Set the filter of the Dialog according to the type of
            'compression
            FileDialog.Filter = "TIFF files|*.tif;*.tiff"

            ' The loop starts at 2 because the first filter entry is already written out above as
            ' TIFF in place of Formats(1). For example, the result looks like "TIFF
            ' files|*.tif;*.tiff|X files|*.x" for each further format.
            For i = 2 To DecompressionFormats.Formats.Count

                objFileFormat = DecompressionFormats.Formats(i)
                FileDialog.Filter = FileDialog.Filter & "|" & objFileFormat.displayName & " files|*." & objFileFormat.extension
            Next

            ' ChangeFileExtension rewrites suggestedFilename in place, as SetDestFilename also
            ' relies on. In decompress mode the suggestion is always .tif, whatever format is
            ' selected.
            ChangeFileExtension(suggestedFilename, "tif", True)

            FileDialog.DefaultExt = ".tif"


        ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then

            'Set the filter of the Dialog according to the type of
            'compression
            FileDialog.Filter = "PDF files|*.pdf"

            ChangeFileExtension(suggestedFilename, "pdf", True)

            FileDialog.DefaultExt = ".pdf"

        End If 'If (Me.UISettings.operationType = OperationTypeSpecifier.ACTION_DECOMPRESS) Then

        FileDialog.CheckFileExists = False
        FileDialog.CheckPathExists = True

        ' The rewritten name is used only when that file already exists. Otherwise the dialog
        ' opens with an empty name.
        If System.IO.File.Exists(suggestedFilename) Then
            FileDialog.FileName = suggestedFilename
        Else
            FileDialog.FileName = ""
        End If

        ' Any error raised while showing the dialog or copying its result jumps to L0, so the
        ' handler ends quietly and leaves txtDestPath unchanged.
        On Error GoTo L0

        res = FileDialog.ShowDialog(Me)

        If res = Windows.Forms.DialogResult.OK Then

            txtDestPath.Text = FileDialog.FileName

        End If

L0:


    End Sub


    ''' <summary>
    ''' Builds an open-style dialog for the source. CheckFileExists is True because the preview and
    ''' the job both need an existing file.
    ''' </summary>
    Private Sub btnSrcBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSrcBrowse.Click

        Dim res As Windows.Forms.DialogResult
        Dim objFileFormat As clsCVFileFormat
        Dim i As Integer


        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then

            'Set the filter of the Dialog according to the type of
            'compression
            FileDialog.Filter = "Image files|*.tif;*.tiff;*.pdf;*.jpg;*.bmp"

            ' Entries follow the combined image filter in collection order, and All Files is
            ' appended last.
            For i = 1 To CompressionFormats.Formats.Count


                objFileFormat = CType(CompressionFormats.Formats(i), clsCVFileFormat)

                FileDialog.Filter = FileDialog.Filter & "|" & objFileFormat.displayName & " files|*." & objFileFormat.extension

            Next

            FileDialog.Filter = FileDialog.Filter & "|" & "All Files|*.*"


        ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then

            FileDialog.Filter = "PDF files|*.pdf"
            FileDialog.DefaultExt = ".pdf"

        End If 'If (Me.UISettings.operationType = OperationTypeSpecifier.ACTION_COMPRESS) Then

        FileDialog.CheckFileExists = True


        'If the current path in the txtSrcPath is a legitimate filename
        'change the FileDialog's FileName to this path

        If (System.IO.File.Exists(txtSrcPath.Text)) Then

            ' The existence check above uses the untrimmed text, while the dialog receives the
            ' trimmed text.
            FileDialog.FileName = TrimWhitespace(txtSrcPath.Text)

        Else
            FileDialog.FileName = ""
        End If

        On Error GoTo L0

        res = FileDialog.ShowDialog(Me)
        If res = Windows.Forms.DialogResult.OK Then

            ' Assigning the path raises TextChanged, which loads the preview. SetDestFilename then
            ' runs whether or not the preview loaded.
            txtSrcPath.Text = FileDialog.FileName
            SetDestFilename()
        End If

L0:


    End Sub

    ''' <summary>
    ''' Joins the extensions of the selected formats with spaces. For example, if tif and jpg are
    ''' selected, " tif jpg" is trimmed to "tif jpg". The result is an empty string when nothing is
    ''' selected. includePDF is checked only in compress mode, and there it skips an entry whose
    ''' extension is exactly "pdf".
    ''' </summary>
    Public Function GetExtensionList(ByVal includePDF As Boolean) As String

        Dim extList As String = ""
        Dim i As Integer

        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then

            For i = 1 To DecompressionFormats.Formats.Count
                If DecompressionFormats.Formats(i).selected Then
                    extList = extList & " " & DecompressionFormats.Formats(i).extension
                End If
            Next

        Else

            For i = 1 To CompressionFormats.Formats.Count
                If CompressionFormats.Formats(i).extension = "pdf" And Not includePDF Then
                    Continue For
                End If
                If CompressionFormats.Formats(i).selected Then
                    extList = extList & " " & CompressionFormats.Formats(i).extension
                End If
            Next

        End If

        extList = Trim(extList)
        Return extList

    End Function

    ''' <summary>
    ''' Switches the headings and shows the decompression-only controls for the given mode. motif is
    ''' only read. Any value other than the two modes leaves the labels and visibility unchanged.
    ''' </summary>
    Public Sub SetMotif(ByRef motif As PdfGUIConstants.OperationTypeSpecifier)

        If motif = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then

            lblHeading.Text = "Select File for Compression"
            lblExplanation.Text = "Enter the full path of the file you would like to compress, or select it by pressing the Browse button. Also select the path of the destination file."
            lblOutputType.Visible = False
            cbOutputFormat.Visible = False
            btnDecompFmtOptions.Visible = False
            chkSplit.Visible = False

        ElseIf motif = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then

            lblHeading.Text = "Select File for Decompression"
            lblExplanation.Text = "Enter the full path of the file you would like to decompress, or select it by pressing the Browse button. Also select the path of the destination file."
            lblOutputType.Visible = True
            cbOutputFormat.Visible = True
            btnDecompFmtOptions.Visible = True
            chkSplit.Visible = True

        End If

        ' picInner's height follows the mode, so lay the panel out again.
        picOuter_Resize(picOuter, EventArgs.Empty)
        ' A destination without the extension this job type produces (decompression: the format
        ' shown in the output box) is proposed again; one that has it, as kept in config.xml, stays.
        Dim ext As String = "pdf"
        ' The extension comes from Formats(SelectedIndex + 1). Because picOuter_Resize reads
        ' UISettings.operationType rather than motif, the layout matches motif only when
        ' UISettings already holds it.
        If motif = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS And cbOutputFormat.SelectedIndex >= 0 Then ext = DecompressionFormats.Formats(cbOutputFormat.SelectedIndex + 1).extension
        ' For example, when ext is tif, a destination of "out.TIF" lower-cases to "out.tif" and is
        ' kept, while "out.pdf" is replaced by SetDestFilename.
        If File.Exists(txtSrcPath.Text) And Not LCase(txtDestPath.Text).EndsWith("." & ext) Then SetDestFilename()

    End Sub

    ''' <summary>
    ''' Accepts the form in every state. The source and destination paths are not checked here.
    ''' </summary>
    Public Overrides Function CheckForm() As Boolean
        Return True
    End Function

    Private Sub ExplorerFormDT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialize()
    End Sub

    Private Sub txtSrcPath_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSrcPath.DragDrop
        ' If the data is of type FileDrop...
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub

        ' Reads the dropped paths as a string array, allowing conversion from the stored format.
        Dim sFilePaths() As String = CType(e.Data.GetData("FileDrop", True), String())
        ' Only a drop of exactly one existing file is taken. DragOver may still show the accept
        ' cursor for a multi-file drag, because it checks only the first path.
        If sFilePaths.Length = 1 Then

            ' If the path dropped is not a file, ignore it.
            If Not (System.IO.File.Exists(sFilePaths(0))) Then Exit Sub

            ' Setting the text triggers the preview through TextChanged before the destination is
            ' set.
            txtSrcPath.Text = sFilePaths(0)
            SetDestFilename()
        End If

    End Sub

    Private Sub txtSrcPath_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSrcPath.DragOver
        ' If the data is of type FileDrop...
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' Treat only the first file, if more than one is dropped.
            Dim sFilePaths() As String = CType(e.Data.GetData("FileDrop", True), String())

            Dim extension As String
            ' Lower-cases the extension and removes its dot. For example, "Scan.TIF" becomes "tif"
            ' and a name without an extension becomes "".
            extension = LCase(Path.GetExtension(sFilePaths(0)).TrimStart("."c))

            ' Compress mode accepts any extension CompressionFormats supports. Decompress mode
            ' accepts only pdf. Any other mode leaves Effect as it was.
            If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then

                If CompressionFormats.SupportsFormat(extension) Then

                    e.Effect = DragDropEffects.All

                Else

                    e.Effect = DragDropEffects.None

                End If

            ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then

                If (extension = "pdf") Then

                    e.Effect = DragDropEffects.All

                Else

                    e.Effect = DragDropEffects.None

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs only while the destination is empty, so a destination the user typed is never
    ''' overwritten here. Trimming the source may raise TextChanged first.
    ''' </summary>
    Private Sub txtSrcPath_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrcPath.LostFocus

        If Len(Trim(txtDestPath.Text)) = 0 Then


            txtSrcPath.Text = Trim(txtSrcPath.Text)

            If (File.Exists(txtSrcPath.Text)) Then

                SetDestFilename()
            End If

        End If

    End Sub

    Private Sub cbOutputFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOutputFormat.SelectedIndexChanged

        Dim output_ext As String
        Dim i As Integer
        Dim filename As String

        filename = Trim(txtSrcPath.Text)
        ' The format, its options button and split follow the list before a file is chosen too;
        ' clearing the list (index -1) selects nothing.
        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS And cbOutputFormat.SelectedIndex >= 0 Then

            ' Clears every flag so that exactly one decompression format is selected.
            ' GetExtensionList then returns just that format's extension.
            For i = 1 To DecompressionFormats.Formats.Count
                DecompressionFormats.Formats(i).selected = False
            Next 'i
            DecompressionFormats.Formats(cbOutputFormat.SelectedIndex + 1).selected = True 'cbOutputFormat.SelectedIndex starts from 0

            'Enable the format options for the TIFF, JPEG and PostScript formats
            'and disable otherwise
            Select Case cbOutputFormat.SelectedIndex

                'Output is TIFF
                Case PdfGUIConstants.DecompressionOutputTypeCode.U_TIFF_FORMAT
                    btnDecompFmtOptions.Enabled = True
                Case PdfGUIConstants.DecompressionOutputTypeCode.U_JPEG_FORMAT
                    btnDecompFmtOptions.Enabled = True
                Case PdfGUIConstants.DecompressionOutputTypeCode.U_PS_FORMAT
                    btnDecompFmtOptions.Enabled = True
                Case Else
                    btnDecompFmtOptions.Enabled = False
            End Select

            output_ext = DecompressionFormats.Formats(cbOutputFormat.SelectedIndex + 1).extension

            ' Only tif and pdf leave splitting to the user, reset to unchecked. Every other
            ' extension forces split on and disables the checkbox.
            If output_ext = "tif" Or output_ext = "pdf" Then
                chkSplit.Enabled = True
                chkSplit.Checked = False
            Else
                chkSplit.Enabled = False
                chkSplit.Checked = True
            End If


            If System.IO.File.Exists(txtSrcPath.Text) Then

                SetDestFilename()

            End If 'If System.IO.File.Exists(txtSrcPath.Text) Then

        End If 'If UISettings.operationType = ACTION_DECOMPRESS Then

    End Sub

    ''' <summary>
    ''' Display the first page of the image in pbPageImage
    ''' </summary>
    Private Sub btnFirstPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstPage.Click

        ' Each navigation button re-checks the page count, its own boundary and that the source
        ' still exists before rendering in high resolution.
        If GetNPages() < 1 Then
            Return
        End If

        If Not System.IO.File.Exists(txtSrcPath.Text) Then Return

        SetViewerToPage(1, True)

    End Sub

    ''' <summary>
    ''' Display the previous page of the image in pbPageImage
    ''' </summary>
    Private Sub btnPreviousPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousPage.Click

        If GetNPages() < 1 Then
            Return
        End If

        ' A current page below 2 means page 1 or no page, so there is nothing before it.
        If GetCurrentPage() < 2 Then
            Return
        End If

        If Not System.IO.File.Exists(txtSrcPath.Text) Then Return

        SetViewerToPage(GetCurrentPage() - 1, True)

    End Sub

    ''' <summary>
    ''' Display the last page of the image in pbPageImage
    ''' </summary>
    Private Sub btnLastPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLastPage.Click
        Dim npages As Integer

        npages = GetNPages()
        If npages < 1 Then
            Return
        End If

        If GetCurrentPage() = npages Then Return

        If Not System.IO.File.Exists(txtSrcPath.Text) Then Return

        SetViewerToPage(GetNPages(), True)

    End Sub

    ''' <summary>
    ''' Display the next page of the image in pbPageImage
    ''' </summary>
    Private Sub btnNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPage.Click

        Dim npages As Integer

        npages = GetNPages()

        If npages < 1 Then
            Return
        End If

        ' Already on the last page. This check also stops Next once nPages is reached.
        If GetCurrentPage = npages Then
            Return
        End If

        If Not System.IO.File.Exists(txtSrcPath.Text) Then Return

        SetViewerToPage(GetCurrentPage() + 1, True)

    End Sub

    Private Sub txtSrcPath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrcPath.TextChanged

        'Reset the viewer
        pbPageImage.Visible = False
        ' The old page image is disposed before being cleared, so its bitmap memory is released
        ' right away.
        If pbPageImage.BackgroundImage IsNot Nothing Then pbPageImage.BackgroundImage.Dispose()
        pbPageImage.BackgroundImage = Nothing
        pnlViewerArea.Visible = False
        pnlBottomStrip.Visible = False
        pbPageImage.BorderStyle = BorderStyle.None
        txtCurrentPage.Clear()


        ' Compress mode previews any existing file. Decompress mode previews only files whose
        ' extension is .pdf, in any case.
        If System.IO.File.Exists(txtSrcPath.Text) AndAlso _
            (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS _
            Or (LCase(Path.GetExtension(txtSrcPath.Text)) = ".pdf")) Then

            lblLoadingImage.Visible = True
            lblLoadingImage.BringToFront()
            ' Refresh paints the loading label now, because SetViewerToPage runs on the UI thread
            ' and blocks painting until it returns.
            lblLoadingImage.Refresh()

            ' The return value is not checked. The panels below are made visible even if loading
            ' failed, and in that case pbPageImage has no image.
            Me.SetViewerToPage(1, True)

            lblLoadingImage.Visible = False

            pnlViewerArea.Visible = True
            pnlBottomStrip.Visible = True
            pbPageImage.Visible = True

            lblLoadingImage.Refresh()

            'Set the output directory to the source directory
            SetDestFilename()
        Else

            ' Without a previewable source every navigation button is disabled.
            btnFirstPage.Enabled = False
            btnPreviousPage.Enabled = False
            btnNextPage.Enabled = False
            btnLastPage.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Renders 1-based page pageNumber of the source into pbPageImage and returns True on success.
    ''' Every failure path closes the writer if it was opened and returns False. The steps run in
    ''' order: check the range, close any open writer, check the file exists, recreate and open the
    ''' writer, read the page count, render the page, size the viewer, and set the navigation
    ''' buttons.
    ''' </summary>
    Public Function SetViewerToPage(ByVal pageNumber As Integer, ByVal bHiRes As Boolean) As Boolean

        'pageNumber is the number of the page to be displayed.

        'Bounds check on pageNumber
        If pageNumber < 1 Then
            Return False
        End If

        'Check whether there is an oWriter object or not
        If Not oWriter Is Nothing AndAlso oWriter.IsOpen Then oWriter.Close()

        'Check whether the source file exists
        If Not System.IO.File.Exists(txtSrcPath.Text) Then

            If pbPageImage.BackgroundImage IsNot Nothing Then
                pbPageImage.BackgroundImage.Dispose()
            End If
            pbPageImage.BackgroundImage = Nothing
            pbPageImage.BorderStyle = BorderStyle.None
            pbPageImage.Refresh()

            ToolStrip1.Enabled = False
            txtCurrentPage.Clear()

            Return False
        End If

        If Not CreateAPIWriterObject(oWriter) Then
            MsgBox("Error creating object!", MsgBoxStyle.Exclamation, "Error")
            Return False
        End If

        ' The path opened is the source path with ".pdf" appended. For example, "a.tif" is opened
        ' as "a.tif.pdf".
        oWriter.Open(txtSrcPath.Text + ".pdf", "")
        ' Any last-error value other than 0 or 10 counts as a failure. The same test follows each
        ' writer call below.
        If Not oWriter.GetLastError = 0 And Not oWriter.GetLastError = 10 Then

            If oWriter.IsOpen Then oWriter.Close()

            Return False
        End If

        'Set the number of pages in the file
        SetNPages(oWriter.NumInputPages(txtSrcPath.Text))

        If Not oWriter.GetLastError = 0 And Not oWriter.GetLastError = 10 Then

            oWriter.Close()
            Return False

        End If

        ' If there are no pages in the file, then just leave. 
        If GetNPages() < 1 Then
            oWriter.Close()

            Return False
        End If

        ' If pageNumber > the number of pages in the file, just leave. 
        If pageNumber > GetNPages() Then
            oWriter.Close()
            Return False
        End If

        ' Update the current page displayed in the viewer
        SetCurrentPageTo(pageNumber)

        Dim pageDib As Image
        pageDib = oWriter.GetPageDib(Me.txtSrcPath.Text, pageNumber)

        If pageDib Is Nothing Or _
        ((Not oWriter.GetLastError = 0) And Not oWriter.GetLastError = 10) Then

            If pbPageImage.BackgroundImage IsNot Nothing Then pbPageImage.BackgroundImage.Dispose()
            pbPageImage.BackgroundImage = Nothing
            pbPageImage.BorderStyle = BorderStyle.None
            pbPageImage.Refresh()
            pageDib = Nothing
            ToolStrip1.Enabled = False
            oWriter.Close()
            txtCurrentPage.Clear()

            Return False

        End If

        ' Sizing the viewer first is required, because the high-resolution bitmap below takes
        ' pbPageImage's new width and height.
        Me.ResizeViewerArea(pageDib)

        ' The hi-res path draws into a new bitmap exactly the size of pbPageImage with bicubic
        ' filtering; otherwise the page image is shown as returned and stretched by
        ' BackgroundImageLayout.Stretch. The image replaced, and a page image drawn into a copy,
        ' are released.
        Dim oldDib As Image = pbPageImage.BackgroundImage
        If bHiRes Then
            Dim newDib As Bitmap
            newDib = New Bitmap(pbPageImage.Width, pbPageImage.Height)
            Dim newGraphics As Graphics = Graphics.FromImage(newDib)
            newGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            newGraphics.DrawImage(pageDib, 0, 0, newDib.Width + 1, newDib.Height + 1) 'NOTE: the +1 here is a workaround to badly rounded Doubles
            newGraphics.Dispose()
            pageDib.Dispose()
            pbPageImage.BackgroundImage = newDib
        Else
            pbPageImage.BackgroundImage = pageDib
        End If
        ' The previous image is disposed only after pbPageImage holds the new one, so the control
        ' never shows a disposed image.
        If oldDib IsNot Nothing Then oldDib.Dispose()
        pageDib = Nothing
        pbPageImage.BorderStyle = BorderStyle.FixedSingle
        pbPageImage.Refresh()

        ToolStrip1.Enabled = True

        oWriter.Close()

        ' txtCurrentPage_KeyPress later reads back the part of this text before the first space.
        txtCurrentPage.Text = String.Format(My.Resources.S_CURRENT_PAGE_OF_N, GetCurrentPage(), GetNPages())

        ' Enable/disable the page navigation buttons as necessary
        If GetCurrentPage() = 1 Then
            btnFirstPage.Enabled = False
            btnPreviousPage.Enabled = False
        Else
            btnFirstPage.Enabled = True
            btnPreviousPage.Enabled = True
        End If

        If GetNPages() > 1 Then
            If GetCurrentPage() < GetNPages() Then
                btnNextPage.Enabled = True
                btnLastPage.Enabled = True
            Else
                btnNextPage.Enabled = False
                btnLastPage.Enabled = False
            End If
        Else
            btnNextPage.Enabled = False
            btnLastPage.Enabled = False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Lays out the panel. The heading spans the client width, picInner is centred without the
    ''' sidebar and sized to the current mode, the viewer is resized for the image shown, and the
    ''' loading label is recentred. Nothing happens until the panel has a parent.
    ''' </summary>
    Protected Overrides Sub picOuter_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOuter.Resize

        If Me.Parent Is Nothing Then Return

        picHeading.Left = 1
        picHeading.Width = picOuter.ClientRectangle.Width
        picHeading.Top = 1

        ' Both rule lines are stretched to leave an 8 px right margin measured from lnDark's X.
        ' For example, a heading 500 px wide with lnDark at X = 20 gives each line a width of 472.
        If picHeading.ClientRectangle.Width > lnDark.Location.X + 8 Then

            lnDark.Width = picHeading.ClientRectangle.Width - 8 - lnDark.Location.X

            lnLight.Width = picHeading.ClientRectangle.Width - 8 - lnDark.Location.X
        End If

        Dim picInnerLeft As Integer
        Dim picInnerTop As Integer
        Dim picInnerHeight As Integer

        picInnerLeft = picInner.Left
        If picOuter.Width > picInner.Width Then
            ' For example, a client width of 800, picInner width of 400 and sidebar width of 150
            ' give Left = (800 - 400 - 150) / 2 = 125.
            picInnerLeft = (picOuter.ClientRectangle.Width - picInner.Width - xOffset) / 2
        End If

        picInnerTop = picHeading.Height
        ' In decompress mode picInner ends 5 px below chkSplit. In compress mode it ends 10 px
        ' below txtDestPath, because the decompression controls are hidden.
        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            picInnerHeight = chkSplit.Top + chkSplit.Height + 5
        Else
            picInnerHeight = txtDestPath.Top + txtDestPath.Height + 10
        End If
        ' The width is not in the BoundsSpecified flags, so picInner keeps its designed width.
        picInner.SetBounds(picInnerLeft, picInnerTop, 0, picInnerHeight, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y Or Windows.Forms.BoundsSpecified.Height)

        ' With no image loaded, ResizeViewerArea hides the viewer and the strip instead of sizing
        ' them.
        ResizeViewerArea(pbPageImage.BackgroundImage)

        'Set the location of the loading label
        Dim loadingLabelLeft As Integer
        Dim loadingLabelTop As Integer

        ' The label is centred the same way as picInner, with the sidebar width subtracted.
        loadingLabelLeft = (picOuter.ClientRectangle.Width - lblLoadingImage.Width - fMainForm.picLeftMain.Width) / 2

        loadingLabelTop = picInner.Bottom + (picOuter.ClientRectangle.Height - picInner.Bottom - lblLoadingImage.Height) / 2

        lblLoadingImage.SetBounds(loadingLabelLeft, loadingLabelTop, 0, 0, Windows.Forms.BoundsSpecified.Location)

        Refresh()

    End Sub

    Private Sub txtCurrentPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurrentPage.Click
        ' Clears the box on click so a page number can be typed straight in.
        txtCurrentPage.Clear()
    End Sub

    Private Sub txtCurrentPage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurrentPage.KeyPress

        ' Escape restores the "current of total" text without navigating.
        If e.KeyChar.Equals(Chr(System.Windows.Forms.Keys.Escape)) Then

            txtCurrentPage.Text = String.Format(My.Resources.S_CURRENT_PAGE_OF_N, GetCurrentPage(), GetNPages())
        ElseIf e.KeyChar.Equals(Chr(System.Windows.Forms.Keys.Enter)) Then
            Dim Page As Integer
            ' Only the text before the first space is parsed as the page number.
            Dim pageTextParts() As String = txtCurrentPage.Text.Split(" "c)

            Try

                Page = Integer.Parse(pageTextParts(0))

            Catch ex As Exception
                Beep()
                SetViewerToPage(GetCurrentPage(), True)
            End Try


            ' A number above the page count beeps and restores the text. A number of 0 or less
            ' reaches SetViewerToPage, which rejects it and leaves the typed text as it is.
            If Page > GetNPages() Then
                Beep()
                txtCurrentPage.Text = String.Format(My.Resources.S_CURRENT_PAGE_OF_N, GetCurrentPage(), GetNPages())
            Else

                SetViewerToPage(Page, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sizes the viewer so the image fills the height left below picInner, keeping its aspect
    ''' ratio. Only landscape images that would overflow the width are shrunk to fit it. A Nothing
    ''' image hides the viewer, the toolstrip and the strip instead.
    ''' </summary>
    Private Sub ResizeViewerArea(ByRef img As Image)

        If img Is Nothing Then
            pnlViewerArea.Visible = False
            ToolStrip1.Visible = False
            pnlBottomStrip.Visible = False
            Return
        End If
        'Locate and size the viewer area

        Dim imageRatio As Single
        Dim maximageHeight As Integer
        Dim maximageWidth As Integer

        imageRatio = img.Width / img.Height

        ' The available height is at least 100 px. For example, a 2000x1000 image (ratio 2) in an
        ' 800x700 client with picInner.Bottom 200, strip height 30 and a 2 px border gives 700 -
        ' 200 - 30 - 4 - 20 = 446, and a width of 892.
        maximageHeight = Math.Max(100, picOuter.ClientRectangle.Height - picInner.Bottom - pnlBottomStrip.Height - (2 * iViewerBorderHeight) - 20)
        maximageWidth = imageRatio * maximageHeight

        ' Continuing the example, 892 is greater than both 800 and 446, so the width becomes 800 -
        ' 4 - 40 = 756 and the height becomes 378. A portrait image wider than the client is not
        ' shrunk.
        If maximageWidth > picOuter.ClientRectangle.Width And maximageWidth > maximageHeight Then
            maximageWidth = picOuter.ClientRectangle.Width - (2 * iViewerBorderWidth) - 40
            maximageHeight = maximageWidth / imageRatio
        End If

        Dim leftPnlViewer As Integer

        ' Centres the panel, including its borders, in the client area minus the sidebar width,
        ' matching picInner's centring.
        leftPnlViewer = (picOuter.ClientRectangle.Width - ((maximageWidth) + (2 * iViewerBorderWidth)) - fMainForm.picLeftMain.Width) / 2

        pnlViewerArea.SetBounds(leftPnlViewer, picInner.Bottom + 20, _
            maximageWidth + (2 * iViewerBorderWidth), maximageHeight + (2 * iViewerBorderHeight), _
            Windows.Forms.BoundsSpecified.All)

        ' The picture box fills the panel's client area exactly, so its size is the image size
        ' computed above.
        pbPageImage.SetBounds(0, 0, maximageWidth, maximageHeight, Windows.Forms.BoundsSpecified.All)

        'Size and locate the bottom strip
        Dim bsWidth As Integer
        Dim bsLeft As Integer
        Dim bsTop As Integer

        ' The strip is as wide as the viewer panel but never narrower than the toolstrip. When it
        ' is wider than the viewer, it is centred on its own rather than aligned to the viewer's
        ' left edge.
        bsWidth = Math.Max(pnlViewerArea.Width, minBottomStripWidth)

        If bsWidth > pnlViewerArea.Width Then

            bsLeft = (picOuter.ClientRectangle.Width - minBottomStripWidth - fMainForm.picLeftMain.Width) / 2

        Else

            bsLeft = pnlViewerArea.Left
        End If
        bsTop = pnlViewerArea.Bottom

        ' The strip sits directly under the viewer panel and keeps its designed height.
        pnlBottomStrip.SetBounds(bsLeft, bsTop, bsWidth, 0, Windows.Forms.BoundsSpecified.X Or _
        Windows.Forms.BoundsSpecified.Y Or Windows.Forms.BoundsSpecified.Width)

        ToolStrip1.Left = (pnlBottomStrip.ClientRectangle.Width - ToolStrip1.Width) / 2

        pnlViewerArea.Visible = True
        ToolStrip1.Visible = True
        pnlBottomStrip.Visible = True


    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' The page box keeps its designed width where the toolstrip sizes it by its text (Mono).
        txtCurrentPage.TextBox.MinimumSize = New Size(100, 0)
    End Sub

    ''' <summary>
    ''' Returns False in every case.
    ''' </summary>
    Private Function GetThumbnailAbortHandler() As Boolean

        Return False
    End Function
    ''' <summary>
    ''' Accepts only values in 1..nPages. For example, with 10 pages both 0 and 11 return False and
    ''' leave the page unchanged. WaitOne's result is ignored, so after a 5 s timeout the value is
    ''' still set. ReleaseMutex is wrapped in Try because it throws when the mutex is not owned.
    ''' </summary>
    Public Function SetCurrentPageTo(ByVal val As Integer) As Boolean

        ' Every page accessor opens the same name from GetPageMutexName, so all reads and writes
        ' of iCurrentPage and nPages are serialised. The handle is closed on each path before
        ' returning.
        Dim mutx As Threading.Mutex = New Threading.Mutex(False, GetPageMutexName)
        mutx.WaitOne(5 * 1000, False)
        If ((val > 0) And (val <= nPages)) Then
            iCurrentPage = val
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return True
        Else
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Copies the value while the mutex is held, then releases it and returns the copy.
    ''' </summary>
    Public Function GetCurrentPage() As Integer
        Dim mutx As Threading.Mutex = New Threading.Mutex(False, GetPageMutexName)
        mutx.WaitOne(5 * 1000, False)
        Dim retVal As Integer = iCurrentPage

        Try
            mutx.ReleaseMutex()
        Catch
        End Try
        mutx.Close()
        Return retVal
    End Function

    ''' <summary>
    ''' Steps back only from pages above 1, so the page never drops below 1 this way.
    ''' </summary>
    Public Function DecrementCurrentPage() As Boolean

        Dim mutx As Threading.Mutex = New Threading.Mutex(False, GetPageMutexName)
        mutx.WaitOne(5 * 1000, False)
        If (iCurrentPage > 1) Then
            iCurrentPage -= 1
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return True
        Else
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Steps forward only from a page in 1..nPages-1. Nothing happens while no page is shown (0) or
    ''' when already on the last page.
    ''' </summary>
    Public Function IncrementCurrentPage() As Boolean

        Dim mutx As Threading.Mutex = New Threading.Mutex(False, GetPageMutexName)
        mutx.WaitOne(5 * 1000, False)
        If (iCurrentPage < nPages) And (iCurrentPage > 0) Then
            iCurrentPage += 1
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return True
        Else
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Rejects negative counts and keeps the previous value. Zero is allowed and marks the viewer
    ''' as holding no document.
    ''' </summary>
    Public Function SetNPages(ByVal val As Integer) As Boolean

        Dim mutx As Threading.Mutex = New Threading.Mutex(False, GetPageMutexName)
        mutx.WaitOne(5 * 1000, False)
        If (val >= 0) Then
            nPages = val
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return True
        Else
            Try
                mutx.ReleaseMutex()
            Catch
            End Try
            mutx.Close()
            Return False

        End If

    End Function


    Public Function GetNPages() As Integer

        Dim mutx As Threading.Mutex = New Threading.Mutex(False, GetPageMutexName)
        mutx.WaitOne(5 * 1000, False)
        Dim retval As Integer = nPages

        Try
            mutx.ReleaseMutex()
        Catch
        End Try
        mutx.Close()
        Return retval
    End Function

    ''' <summary>
    ''' Builds a per-process name from the process name and id. For example, process "app" with id
    ''' 1234 gives "app_viewer_1234".
    ''' </summary>
    Public Function GetViewerMutexName() As String
        Dim currProc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
        Return currProc.ProcessName + "_viewer_" + currProc.Id.ToString()
    End Function

    ''' <summary>
    ''' Uses the same scheme with "_page_", so two running instances never share the page mutex.
    ''' </summary>
    Public Function GetPageMutexName() As String
        Dim currProc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
        Return currProc.ProcessName + "_page_" + currProc.Id.ToString()
    End Function


    Private Sub ExplorerFormDT_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Changing picOuter's height raises picOuter.Resize, which lays the whole panel out again.
        picOuter.Height = Me.ClientRectangle.Height
    End Sub

    ''' <summary>
    ''' Shows the option dialog that matches the selected output code. Each dialog is created once,
    ''' stored in MainModule and reused, so its settings persist between openings. Other formats do
    ''' nothing.
    ''' </summary>
    Private Sub btnDecompFmtOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecompFmtOptions.Click
        'Show the option form 

        If cbOutputFormat.SelectedIndex() = PdfGUIConstants.DecompressionOutputTypeCode.U_TIFF_FORMAT Then
            If MainModule.frmTiffOptions Is Nothing Then
                MainModule.frmTiffOptions = New TiffOptionsForm()
            End If
            MainModule.frmTiffOptions.ShowDialog()
        ElseIf cbOutputFormat.SelectedIndex() = PdfGUIConstants.DecompressionOutputTypeCode.U_JPEG_FORMAT Then
            If MainModule.frmJpegOptions Is Nothing Then
                MainModule.frmJpegOptions = New JpegOptionsForm()
            End If
            MainModule.frmJpegOptions.ShowDialog()

        ElseIf cbOutputFormat.SelectedIndex() = PdfGUIConstants.DecompressionOutputTypeCode.U_PS_FORMAT Then
            If MainModule.frmPSOptions Is Nothing Then
                MainModule.frmPSOptions = New PSOptionsForm()
            End If
            MainModule.frmPSOptions.ShowDialog()

        End If
    End Sub


    ''' <summary>
    ''' Derives the destination from the source path by replacing its extension in place through
    ''' ChangeFileExtension. For example, compressing "C:\in\scan.tif" gives "C:\in\scan.pdf".
    ''' Decompression uses the extension of Formats(SelectedIndex + 1).
    ''' </summary>
    Private Sub SetDestFilename()
        'The destination of the conversion is automatically set to the
        'current directory. The file extension is replaced by the proper
        'value. For batch compression, the extension is always 'pdf' 
        'Otherwise, the extension depends on the selection of output
        'file format.

        On Error GoTo L0

        Dim success As Boolean
        Dim destFilename As String = txtSrcPath.Text

        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then

            success = ChangeFileExtension(destFilename, "pdf", True)

        Else

            success = ChangeFileExtension(destFilename, DecompressionFormats.Formats(cbOutputFormat.SelectedIndex() + 1).extension, True)

        End If

        ' txtDestPath is changed only when the extension change succeeds. Any runtime error jumps
        ' to L0 and leaves it as it was.
        If success Then
            txtDestPath.Text = destFilename
        End If
L0:


    End Sub

#End Region

End Class
