Option Strict Off
Option Explicit On

Imports System.IO
Imports SolneLin

''' <summary>
''' The job the progress window starts on OperationThread: frmExplorer's source into its
''' destination, reported through the helpers of ProgressFormDelegates.
''' </summary>
Module JobFunctions

    ''' <summary>
    ''' 005's default compression flags, each from its setting (a setting still zero keeps 005's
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

    ''' <summary>005 decompresses with default options, so only the custom flags are passed.</summary>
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

    ''' <summary>Compresses frmExplorer's source into its destination PDF.</summary>
    Sub CompressFile()
        Dim strInputFilename As String = Trim(frmExplorer.txtSrcPath.Text)
        Dim outputName As String = Trim(frmExplorer.txtDestPath.Text)
        Dim iNumPages As Integer

        If Not File.Exists(strInputFilename) Then
            EndWithError("Specified input file does not exist.")
            Exit Sub
        End If

        Dim tCompOptions As String = GetCompressionOptionString()

        Dim compressor As APICVistaPDFWriterNET = Nothing
        If Not CreateAPIWriterObject(compressor) Then
            If compressor Is Nothing Then
                EndWithError("Could not initialize compression engine")
            Else
                EndWithError(compressor.GetErrorString(compressor.GetLastError()))
            End If
            Exit Sub
        End If

        compressor.Open(outputName, tCompOptions)
        If compressor.GetLastError() <> 0 Then
            EndWithError(compressor.GetErrorString(compressor.GetLastError()))
            Exit Sub
        End If

        iNumPages = compressor.NumInputPages(strInputFilename)

        SetStatusText(String.Format("Page {0} of {1}", 1, iNumPages), False)
        ResetProgressBar()
        SetProgressBarMax(CUInt(Math.Max(iNumPages, 1)))

        compressor.AddFile(strInputFilename, tCompOptions)
        If compressor.GetLastError() <> 0 Then
            EndWithError(compressor.GetErrorString(compressor.GetLastError()))
            compressor.Close()
            Exit Sub
        End If

        compressor.Close()
        If compressor.GetLastError() <> ERROR_NONE Then
            EndWithError(compressor.GetErrorString(compressor.GetLastError()))
            Exit Sub
        End If

        ' pdfcrc compresses with the options last used here
        If LCase(Path.GetExtension(strInputFilename)) = ".pdf" Then
            SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastPdfCompOptions", tCompOptions, REG_SZ)
        Else
            SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastCompOptions", tCompOptions, REG_SZ)
        End If

        FillProgressBar()
        SetStatusText("Completed", False)
        EnableProgressFormClose()
    End Sub

    ''' <summary>
    ''' Decompresses frmExplorer's source PDF into the chosen format: one destination file, or
    ''' with split one file a page named after the destination ("doc_1.jpg", "doc_2.jpg", ...).
    ''' </summary>
    Sub DecompressFile()
        Dim strInputFilename As String = Trim(frmExplorer.txtSrcPath.Text)
        Dim outputName As String = Trim(frmExplorer.txtDestPath.Text)
        Dim strExtension As String = BatchDecompressionSettings.filetypes
        Dim iNumPages As Integer

        If Not File.Exists(strInputFilename) Then
            EndWithError("Specified input file does not exist.")
            Exit Sub
        End If
        If strExtension = "" Then strExtension = LCase(Path.GetExtension(outputName).TrimStart("."c))

        Dim tCompOptions As String = GetDecompressionOptionString()

        Dim decompressor As APICVistaPDFReaderNET = CreateAPIReaderObject()
        If decompressor Is Nothing Then
            EndWithError("Could not initialize compression engine")
            Exit Sub
        ElseIf decompressor.GetLastError() <> ERROR_NONE Then
            EndWithError(decompressor.GetErrorString(decompressor.GetLastError()))
            Exit Sub
        End If

        decompressor.Open(strInputFilename, tCompOptions)
        If decompressor.GetLastError() <> ERROR_NONE Then
            EndWithError(decompressor.GetErrorString(decompressor.GetLastError()))
            Exit Sub
        End If

        iNumPages = decompressor.NumPages()

        SetStatusText(String.Format("Page {0} of {1}", 1, iNumPages), False)
        ResetProgressBar()
        SetProgressBarMax(CUInt(Math.Max(iNumPages, 1)))

        If BatchDecompressionSettings.splitOutput Then
            Dim pageBase As String = Path.Combine(Path.GetDirectoryName(outputName), Path.GetFileNameWithoutExtension(outputName))
            For i As Integer = 1 To iNumPages
                SetStatusText(String.Format("Page {0} of {1}", i, iNumPages), False)
                decompressor.GoToPage(i)
                decompressor.SavePageToFile(pageBase & "_" & i & "." & strExtension, tCompOptions)
                If decompressor.GetLastError() <> ERROR_NONE Then
                    EndWithError(decompressor.GetErrorString(decompressor.GetLastError()))
                    decompressor.Close()
                    Exit Sub
                End If
                IncrementProgressBar(1)
            Next
        Else
            decompressor.SaveToFile(outputName, tCompOptions)
            ' A one-page format gets only the first page of a longer PDF: a warning, not an error.
            If decompressor.GetLastError() <> ERROR_NONE And Not _
               (decompressor.GetLastError() = 4 And iNumPages > 1 And Not (strExtension = "pdf" Or strExtension = "tif")) Then
                EndWithError(decompressor.GetErrorString(decompressor.GetLastError()))
                decompressor.Close()
                Exit Sub
            End If
        End If

        decompressor.Close()

        ' pdfcrc decompresses to the format and with the options last used here
        SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastDecompFormat", strExtension, REG_SZ)
        SetKeyValue(HKEY_LOCAL_MACHINE, szMainRegKey, "LastDecompOptions", tCompOptions, REG_SZ)

        FillProgressBar()
        SetStatusText("Completed", False)
        EnableProgressFormClose()
    End Sub

End Module
