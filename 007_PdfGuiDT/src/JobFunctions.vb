Option Strict Off
Option Explicit On

Imports System.IO
Imports SolneLin

''' <summary>
''' The job the progress window starts on OperationThread: frmExplorer's source (a file or a
''' folder) into its destination, reported through the helpers of ProgressFormDelegates.
''' </summary>
Module JobFunctions

    ''' <summary>
    ''' pdfcrc's default compression flags, each from its setting (a setting still zero keeps pdfcrc's
    ''' value), then the custom flags.
    ''' </summary>
    Public Function GetCompressionOptionString() As String
        Dim opts As String = ""

        With CompressionOptions
            If .CompressPDF Then opts = "-stream "
            If .useMRC Then opts &= "-m "
            opts &= "-c ON"
            If OutputSettings.acrobatVersion > 0 And OutputSettings.acrobatVersion < 128 Then
                opts &= " -acroversion " & OutputSettings.acrobatVersion
            Else
                opts &= " -acroversion 5"
            End If
            opts &= " -colorcomptype 2 -mrcquality " & IIf(.MRCQuality > 0, .MRCQuality, 5)
            opts &= " -mrcColorCompType 0 -mrcresample " & IIf(.MRCAutoResample, 1, 0)
            opts &= " -linearize"
            opts &= " -qualityc " & IIf(.colorStreams.JPEGQuality > 0, .colorStreams.JPEGQuality, 75)
            opts &= " -qualityg " & IIf(.greyStreams.JPEGQuality > 0, .greyStreams.JPEGQuality, 75)
        End With
        opts &= ResamplingFlags("c", CImageProcessingOptions.colorResampling)
        opts &= ResamplingFlags("g", CImageProcessingOptions.greyResampling)
        opts &= ResamplingFlags("b", CImageProcessingOptions.bitonalResampling)
        opts &= " -cconc -ccong"

        If Trim(BatchCompressionSettings.customFlags) <> "" Then opts &= " " & Trim(BatchCompressionSettings.customFlags)
        Return opts
    End Function

    ''' <summary>"-rs?dwndpi 300 -rs?interp smartbicubic" when the item resamples.</summary>
    Private Function ResamplingFlags(ByVal kind As String, ByVal item As cvResamplingItem) As String
        If Not item.resample Then Return ""
        Dim interp As String = "smartbicubic"
        If item.interpolation > PdfGUIConstants.InterpolationParamSpecifier.MIN_INVALID And _
           item.interpolation < PdfGUIConstants.InterpolationParamSpecifier.MAX_INVALID Then
            interp = LCase(Replace(item.interpolation.ToString(), "_", ""))
        End If
        Return " -rs" & kind & "dwndpi " & IIf(item.value > 0, item.value, 300) & " -rs" & kind & "interp " & interp
    End Function

    ''' <summary>pdfcrc decompresses with default options, so only the custom flags are passed.</summary>
    Public Function GetDecompressionOptionString() As String
        Return Trim(BatchDecompressionSettings.customFlags)
    End Function

    ''' <summary>The engine reader with the start keys, retrying while the engine reports busy (22).</summary>
    Private Function CreateAPIReaderObject() As APICVistaPDFReaderNET
        Dim iBitKey1 As Integer
        Dim iBitKey2 As Integer
        Dim tmpTimeSeed As Integer
        Dim oReader As APICVistaPDFReaderNET = Nothing

        For iTry As Integer = 1 To 3
            tmpTimeSeed = 65535 - CInt(Format(TimeOfDay, "mmhh")) * CInt(CDbl(Format(TimeOfDay, "ss")) / 10)
            iBitKey1 = &H980FD233 Xor tmpTimeSeed
            iBitKey2 = &HA9632379 Xor (Not (tmpTimeSeed))

            oReader = New APICVistaPDFReaderNET(iBitKey1, iBitKey2)
            If oReader.GetLastError <> 22 Then Exit For
        Next
        Return oReader
    End Function

    ''' <summary>Shows the error in red and lets the progress window close.</summary>
    Private Sub EndWithError(ByVal text As String)
        SetStatusText(text, True)
        EnableProgressFormClose()
    End Sub

    ''' <summary>sEnd ("Completed"), or the error in red; either way the progress window may close.</summary>
    Private Sub EndJob(ByVal sError As String, Optional ByVal sEnd As String = "Completed")
        If sError <> "" Then
            EndWithError(sError)
        Else
            SetStatusText(sEnd, False)
            EnableProgressFormClose()
        End If
    End Sub

    ''' <summary>Compresses frmExplorer's source into its destination PDF.</summary>
    Sub CompressFile()
        Dim strInputFilename As String = Trim(frmExplorer.txtSrcPath.Text)

        If Not File.Exists(strInputFilename) Then
            EndWithError("Specified input file does not exist.")
            Exit Sub
        End If

        EndJob(CompressOne(strInputFilename, Trim(frmExplorer.txtDestPath.Text)))
    End Sub

    ''' <summary>Compresses one file into a PDF, showing its pages; the engine's error, or "".</summary>
    Private Function CompressOne(ByVal strInputFilename As String, ByVal outputName As String) As String
        Dim iNumPages As Integer
        Dim sError As String
        Dim tCompOptions As String = GetCompressionOptionString()

        Dim compressor As APICVistaPDFWriterNET = Nothing
        If Not CreateAPIWriterObject(compressor) Then
            If compressor Is Nothing Then Return "Could not initialize compression engine"
            Return compressor.GetErrorString(compressor.GetLastError())
        End If

        compressor.Open(outputName, tCompOptions)
        If compressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR Then Return compressor.GetErrorString(compressor.GetLastError())

        iNumPages = compressor.NumInputPages(strInputFilename)

        SetStatusText(String.Format("Page {0} of {1}", 1, iNumPages), False)
        ResetProgressBar()
        SetProgressBarMax(CUInt(Math.Max(iNumPages, 1)))

        compressor.AddFile(strInputFilename, tCompOptions)
        If compressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR Then
            sError = compressor.GetErrorString(compressor.GetLastError())
            compressor.Close()
            Return sError
        End If

        compressor.Close()
        If compressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR Then Return compressor.GetErrorString(compressor.GetLastError())

        ' pdfcrc compresses with the options last used here
        If LCase(Path.GetExtension(strInputFilename)) = ".pdf" Then
            SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastPdfCompOptions", tCompOptions, REG_SZ)
        Else
            SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastCompOptions", tCompOptions, REG_SZ)
        End If

        FillProgressBar()
        Return ""
    End Function

    ''' <summary>Decompresses frmExplorer's source PDF into the chosen format.</summary>
    Sub DecompressFile()
        Dim strInputFilename As String = Trim(frmExplorer.txtSrcPath.Text)
        Dim outputName As String = Trim(frmExplorer.txtDestPath.Text)
        Dim strExtension As String = BatchDecompressionSettings.filetypes

        If Not File.Exists(strInputFilename) Then
            EndWithError("Specified input file does not exist.")
            Exit Sub
        End If
        If strExtension = "" Then strExtension = LCase(Path.GetExtension(outputName).TrimStart("."c))

        EndJob(DecompressOne(strInputFilename, outputName, strExtension))
    End Sub

    ''' <summary>
    ''' Decompresses one PDF into one file of the format, or with split one file a page named after
    ''' the destination ("doc_1.jpg", "doc_2.jpg", ...); the engine's error, or "".
    ''' </summary>
    Private Function DecompressOne(ByVal strInputFilename As String, ByVal outputName As String, ByVal strExtension As String) As String
        Dim iNumPages As Integer
        Dim sError As String
        Dim decompOptions As String = GetDecompressionOptionString()

        Dim decompressor As APICVistaPDFReaderNET = CreateAPIReaderObject()
        If decompressor Is Nothing Then
            Return "Could not initialize compression engine"
        ElseIf decompressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR Then
            Return decompressor.GetErrorString(decompressor.GetLastError())
        End If

        decompressor.Open(strInputFilename, decompOptions)
        If decompressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR Then Return decompressor.GetErrorString(decompressor.GetLastError())

        iNumPages = decompressor.NumPages()

        SetStatusText(String.Format("Page {0} of {1}", 1, iNumPages), False)
        ResetProgressBar()
        SetProgressBarMax(CUInt(Math.Max(iNumPages, 1)))

        If BatchDecompressionSettings.splitOutput Then
            Dim pageBase As String = Path.Combine(Path.GetDirectoryName(outputName), Path.GetFileNameWithoutExtension(outputName))
            For i As Integer = 1 To iNumPages
                SetStatusText(String.Format("Page {0} of {1}", i, iNumPages), False)
                decompressor.GoToPage(i)
                decompressor.SavePageToFile(pageBase & "_" & i & "." & strExtension, decompOptions)
                If decompressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR Then
                    sError = decompressor.GetErrorString(decompressor.GetLastError())
                    decompressor.Close()
                    Return sError
                End If
                IncrementProgressBar(1)
            Next
        Else
            decompressor.SaveToFile(outputName, decompOptions)
            ' A one-page format gets only the first page of a longer PDF: a warning, not an error.
            If decompressor.GetLastError() <> PdfGUIConstants.APIErr.NO_ERROR And Not _
               (decompressor.GetLastError() = 4 And iNumPages > 1 And Not (strExtension = "pdf" Or strExtension = "tif")) Then
                sError = decompressor.GetErrorString(decompressor.GetLastError())
                decompressor.Close()
                Return sError
            End If
        End If

        decompressor.Close()

        ' pdfcrc decompresses to the format and with the options last used here
        SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastDecompFormat", strExtension, REG_SZ)
        SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastDecompOptions", decompOptions, REG_SZ)

        FillProgressBar()
        Return ""
    End Function

    ' ----- folder jobs -----

    ''' <summary>
    ''' A folder source: each file of the job's types directly in the folder goes to the destination
    ''' folder under its own name with the output extension (a free name unless clobber is set). A
    ''' watched-folder job goes on with each file put in while it runs until its progress window is
    ''' closed, keeping the folders, output type and operation it started with.
    ''' </summary>
    Sub RunFolderJob()
        Dim srcDir As String = Trim(frmExplorer.txtSrcPath.Text)
        Dim folderDest As String = Trim(frmExplorer.txtDestPath.Text)
        Dim folderExt As String = "pdf"
        Dim op As PdfGUIConstants.OperationTypeSpecifier = UISettings.operationType
        Dim bWatched As Boolean = (UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_WATCHED_FOLDER)
        Dim sEnd As String = IIf(bWatched, "Watching " & srcDir, "Completed")
        Dim settings As cvBatchRunSettings = JobSettings(op)
        Dim prog As CompressionProgressForm = frmProgress
        Dim files As New List(Of String)
        Dim bPassing As Boolean = True
        Dim sError As String = ""
        Dim nFiles As Integer = 0

        If Not Directory.Exists(folderDest) Then
            EndWithError(IIf(folderDest = "", My.Resources.S_DESTINATION_PATH_CANNOT_BE_BLANK, My.Resources.S_FOLDER_NONEXISTENT))
            Exit Sub
        End If
        If op = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            folderExt = settings.filetypes
            If folderExt = "" Then folderExt = DecompressionFormats.Formats(frmExplorer.cbOutputFormat.SelectedIndex + 1).extension
        ElseIf settings.filetypes = "" Then
            EndJob("", My.Resources.S_NO_FORMATS_SELECTED)
            Exit Sub
        End If

        ' a log with append off starts anew with the job
        If bWatched Then
            If LogFiles.WatchedFolder.useLog And Not LogFiles.WatchedFolder.append Then File.WriteAllText(LogFiles.WatchedFolder.filename, "")
            ' watching starts before the files there are handled: a file put in meanwhile joins that
            ' pass (once, though the pass sees it too); a later one, each time it is put in, is
            ' handled on its window's thread, one at a time, once its copy has ended (its size stays)
            prog.Watcher = New FileSystemWatcher(srcDir)
            prog.Watcher.SynchronizingObject = prog
            AddHandler prog.Watcher.Created,
                Sub(sender As Object, e As FileSystemEventArgs)
                    Dim size As Long = -1
                    Dim bDuringPass As Boolean = bPassing
                    If Not IsJobFile(e.FullPath, op) Then Exit Sub
                    Do While size <> New FileInfo(e.FullPath).Length
                        size = New FileInfo(e.FullPath).Length
                        Threading.Thread.Sleep(500)
                    Loop
                    SyncLock files
                        If bDuringPass And files.Contains(e.FullPath) Then Exit Sub
                        If bPassing Then files.Add(e.FullPath) : Exit Sub
                    End SyncLock
                    ' shown in its own window, not in a later job's
                    Dim current As CompressionProgressForm = frmProgress
                    frmProgress = prog
                    EndJob(RunFolderFile(e.FullPath, folderDest, folderExt, op, True), sEnd)
                    frmProgress = current
                End Sub
            prog.Watcher.EnableRaisingEvents = True
        Else
            If LogFiles.BatchErrors.useLog And Not LogFiles.BatchErrors.append Then File.WriteAllText(LogFiles.BatchErrors.filename, "")
            If LogFiles.BatchAuditing.useLog And Not LogFiles.BatchAuditing.append Then File.WriteAllText(LogFiles.BatchAuditing.filename, "")
        End If

        SyncLock files
            For Each sFile As String In Directory.GetFiles(srcDir)
                If IsJobFile(sFile, op) And Not files.Contains(sFile) Then files.Add(sFile)
            Next
        End SyncLock
        Do
            Dim sFile As String
            SyncLock files
                bPassing = (nFiles < files.Count)
                If Not bPassing Then Exit Do
                sFile = files(nFiles)
            End SyncLock
            nFiles += 1
            Dim sFileError As String = RunFolderFile(sFile, folderDest, folderExt, op, bWatched)
            If sFileError <> "" Then sError &= IIf(sError = "", "", vbNewLine) & sFileError
        Loop

        If Not bWatched And nFiles = 0 Then sEnd = My.Resources.S_NOTHING_TO_PROCESS
        EndJob(sError, sEnd)
    End Sub

    ''' <summary>The batch settings of the operation.</summary>
    Private Function JobSettings(ByVal op As PdfGUIConstants.OperationTypeSpecifier) As cvBatchRunSettings
        If op = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then Return BatchDecompressionSettings
        Return BatchCompressionSettings
    End Function

    ''' <summary>
    ''' A compression takes the job's file types, each with its other spellings (".tiff"); a
    ''' decompression takes each PDF.
    ''' </summary>
    Private Function IsJobFile(ByVal sFile As String, ByVal op As PdfGUIConstants.OperationTypeSpecifier) As Boolean
        Dim ext As String = LCase(Path.GetExtension(sFile).TrimStart("."c))
        If op = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then Return ext = "pdf"
        For Each fmt As clsCVFileFormat In CompressionFormats.Formats
            If Array.IndexOf(Split(JobSettings(op).filetypes), fmt.extension) >= 0 And _
               (fmt.extension = ext Or Array.IndexOf(Split(fmt.altExtensions), ext) >= 0) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' One file of a folder job into the destination folder, shown and logged: a watched folder's
    ''' log takes every file, else the batch error log each error and the audit log each result.
    ''' Returns the error ("name: text"), or "".
    ''' </summary>
    Private Function RunFolderFile(ByVal sFile As String, ByVal folderDest As String, ByVal folderExt As String, ByVal op As PdfGUIConstants.OperationTypeSpecifier, ByVal bWatched As Boolean) As String
        Dim outputName As String = Path.Combine(folderDest, Path.GetFileName(sFile))
        Dim sError As String

        ChangeFileExtension(outputName, folderExt, Not JobSettings(op).clobber)
        SetProgressFileName(sFile)
        If op = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            sError = DecompressOne(sFile, outputName, folderExt)
        Else
            sError = CompressOne(sFile, outputName)
        End If

        If bWatched Then
            WriteLog(LogFiles.WatchedFolder.useLog, LogFiles.WatchedFolder.filename, sFile, IIf(sError = "", outputName, "ERROR: " & sError))
        ElseIf sError <> "" Then
            WriteLog(LogFiles.BatchErrors.useLog, LogFiles.BatchErrors.filename, sFile, sError)
        Else
            WriteLog(LogFiles.BatchAuditing.useLog, LogFiles.BatchAuditing.filename, sFile, outputName, LogFiles.BatchAuditing.clientCode)
        End If
        If sError <> "" Then Return Path.GetFileName(sFile) & ": " & sError
        Return ""
    End Function

    ''' <summary>Adds a line to a log in use: date and time, then the fields, tab-separated.</summary>
    Private Sub WriteLog(ByVal bUse As Boolean, ByVal filename As String, ByVal ParamArray fields() As String)
        If Not bUse Then Exit Sub
        File.AppendAllText(filename, Format(Now, "yyyy-MM-dd HH:mm:ss") & vbTab & Join(fields, vbTab) & vbNewLine)
    End Sub

End Module
