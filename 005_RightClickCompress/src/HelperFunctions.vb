' Runs one compress or decompress job with the PDF engine classes, using the input path, registry
' key and status form held in module-level fields that callers must set first. CompressFile and
' DecompressFile each check that the input exists and build an output name with
' ChangeFileExtension and MakeFilenameUnique. They then read last-used options from the registry
' through QueryValue, create the engine with time-derived keys and run it. Progress and results go
' to the status form through the private UI helpers, which marshal onto the form's thread. Each
' return after the input-exists check, and the normal end, enables the OK button.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.FileIO
Imports CVFileNaming
Imports SolneLin

Module HelperFunctions

    ''' <summary>
    ''' Upper bound on output names; ChangeFileExtension rejects any longer result.
    ''' </summary>
    Public Const MAX_PATH As Integer = 260

    ' operation info
    Public strInputFilename As String
    Public operationType As OperationTypeSpecifier
    ''' <summary>
    ''' Output extension for decompression, set by DecompressFile from the registry with tif as the
    ''' fallback. It also decides whether engine error 4 counts only as a warning.
    ''' </summary>
    Public strExtension As String
    Public strProgramName As String
    ''' <summary>
    ''' Subkey under HKEY_LOCAL_MACHINE from which the last-used options and format are read.
    ''' </summary>
    Public strMainRegKey As String

    ' other info
    Public objMainForm As StatusForm
    Public strPdfCompressorPath As String

    'the path of the HostidDisplayer
    Public strHostidDisplayer As String

    Public iCurrentPage As Integer ' current page main thread is working on
    ''' <summary>
    ''' Page count of the current job, set once the engine has the input and used as the progress
    ''' bar maximum.
    ''' </summary>
    Public iNumPages As Integer

    ''' <summary>
    ''' Win32 Sleep, which blocks the calling thread for the given number of milliseconds.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' Asks FileNamer.MakeCVFilename for a new name, passing the current name and the original
    ''' extension, until no file of that name exists. The result replaces fname. A name that matches
    ''' no existing file comes back unchanged. Returns False only when the final name is Nothing.
    ''' </summary>
    Function MakeFilenameUnique(ByRef fname As String) As Boolean
        Dim ext As String = IO.Path.GetExtension(fname)
        Dim filename As String = fname

        While FileIO.FileSystem.FileExists(filename)
            filename = FileNamer.MakeCVFilename(filename, ext)
        End While

        fname = filename

        Return (Not fname Is Nothing)

    End Function

    ''' <summary>
    ''' Swaps the extension of fname for newExt, keeping the directory and base name, then
    ''' optionally makes the name unique. Example: "C:\in\scan.tif" with "pdf" gives
    ''' "C:\in\scan.pdf". With ".pdf" the result is the same, because a leading period (code 46) is
    ''' not doubled. Returns False on a blank name, a result over MAX_PATH or a failed uniqueness
    ''' step. fname is overwritten only on success.
    ''' </summary>
    Function ChangeFileExtension(ByRef fname As String, ByRef newExt As String, ByRef bUnique As Boolean) As Boolean

        Dim outputName As String

        If fname.Trim.Length = 0 Then
            ChangeFileExtension = False
            Exit Function
        End If

        'NOTE: this does NOT use SolneLin 'path combining'
        outputName = Path.Combine(Path.GetDirectoryName(fname), Path.GetFileNameWithoutExtension(fname))
        ' the part that checks periods is for people with periods in their file names
        If Asc(newExt) = 46 Then
            outputName = outputName & newExt
        Else
            outputName = outputName & "." & newExt
        End If

        If Len(outputName) > MAX_PATH Then
            ChangeFileExtension = False
            Exit Function
        End If


        If bUnique Then
            ChangeFileExtension = MakeFilenameUnique(outputName)
        Else
            ChangeFileExtension = True
        End If

        If ChangeFileExtension Then
            fname = outputName
        End If

    End Function

    ''' <summary>
    ''' Builds a PDF next to strInputFilename, with options from the registry or built-in defaults,
    ''' and shows each failure as a red status line. The output name is fixed before the engine is
    ''' created. Open must succeed before NumInputPages and AddFile. Close runs last, so its own
    ''' error can still replace the Completed message. For a .pdf input the output name starts equal
    ''' to the existing input, so the uniqueness loop always moves it to another name.
    ''' </summary>
    Sub CompressFile()
        Dim iBitKey1 As Integer
        Dim iBitKey2 As Integer
        ' Used here only as the counter for engine creation attempts; this local hides the module
        ' field of the same name.
        Dim iCurrentPage As Integer
        Dim tmpTimeSeed As Integer

        Dim strTmp As String
        Dim tCompOptions As String

        If Not File.Exists(strInputFilename) Then
            Call MsgBox("Specified input file does not exist.", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If

        'get the output filename based on the input filename 
        'and the new extension
        Dim outputName As String = strInputFilename
        ' A name that cannot be made would leave the input as the output, so nothing is written.
        If Not ChangeFileExtension(outputName, "pdf", True) Then
            Call SetStatusText("Could not make the output file name", True)
            EnableOKButton()
            Exit Sub
        End If

        ' default compress options
        If Path.GetExtension(strInputFilename) = ".pdf" Then
            ' PDF inputs get the same switches as other inputs, with -stream added in front.
            tCompOptions = "-stream -m -c ON -acroversion 5 " _
                         & "-colorcomptype 2 -mrcquality 5 " _
                         & "-mrcColorCompType 0 " _
                         & "-mrcresample 1 " _
                         & "-linearize " _
                         & "-qualityc 75 -qualityg 75 -rscdwndpi 300 " _
                         & "-rscinterp smartbicubic " _
                         & "-rsgdwndpi 300 -rsginterp smartbicubic " _
                         & "-rsbdwndpi 300 -rsbinterp nearestneighbor " _
                         & "-cconc -ccong"

        Else
            tCompOptions = "-m -c ON -acroversion 5 " _
                         & "-colorcomptype 2 -mrcquality 5 " _
                         & "-mrcColorCompType 0 " _
                         & "-mrcresample 1 " _
                         & "-linearize " _
                         & "-qualityc 75 -qualityg 75 -rscdwndpi 300 " _
                         & "-rscinterp smartbicubic " _
                         & "-rsgdwndpi 300 -rsginterp smartbicubic " _
                         & "-rsbdwndpi 300 -rsbinterp nearestneighbor " _
                         & "-cconc -ccong"

        End If

        'query registry for last used options
        'if they exist, override the defaults
        If Path.GetExtension(strInputFilename) = ".pdf" Then
            ' A stored string replaces the whole default option string, not single switches. PDF
            ' and non-PDF inputs keep separate saved values.
            strTmp = QueryValue(HKEY_LOCAL_MACHINE, strMainRegKey, "LastPdfCompOptions")
        Else
            strTmp = QueryValue(HKEY_LOCAL_MACHINE, strMainRegKey, "LastCompOptions")
        End If
        ' QueryValue returns an empty string when the key or value is missing, which keeps the
        ' defaults.
        If strTmp <> "" Then
            tCompOptions = strTmp
        End If

        'initialize compressor
        'using bit keys and seed value

        Dim compressor As APICVistaPDFWriterNET = Nothing

        ' try to initialize 
        For iCurrentPage = 1 To 3
            ' Up to three engines are created, each with keys recomputed from the clock. Example:
            ' at 10:30:45 the formats give 3010 and 45, CInt(4.5) rounds to 4, and the seed is
            ' 65535 - 3010 * 4 = 53495. A retry within the same second gets the same seed.
            tmpTimeSeed = 65535 - CInt(Format(TimeOfDay, "mmhh")) * CInt(CDbl(Format(TimeOfDay, "ss")) / 10)
            iBitKey1 = &H980FD233 Xor tmpTimeSeed
            iBitKey2 = &HA9632379 Xor (Not (tmpTimeSeed))

            compressor = New APICVistaPDFWriterNET(iBitKey1, iBitKey2)

            ' if no busy error, stop trying
            If compressor.GetLastError <> 22 Then
                Exit For
            End If
        Next iCurrentPage

        ' After the loop, compressor is the last engine created. If the third attempt is still
        ' busy, its error falls through to the check below and is reported.
        If compressor Is Nothing Then
            Call SetStatusText("Could not initialize compression engine", True)
            EnableOKButton()
            Exit Sub
        Else
            If compressor.GetLastError() <> ERROR_NONE Then
                Call SetStatusText(compressor.GetErrorString(compressor.GetLastError()), True)
                EnableOKButton()
                Exit Sub
            End If
        End If


        'we always assume the compressor has a valid webs license
        If Not compressor.HasValidLicense(0) Then
            Call SetStatusText("No valid license found", True)
            EnableOKButton()
        End If

        ' Open takes the output path. The input is supplied afterwards through NumInputPages and
        ' AddFile, and AddFile gets the same option string.
        compressor.Open(outputName, tCompOptions)
        If compressor.GetLastError() <> ERROR_NONE Then
            Call SetStatusText(compressor.GetErrorString(compressor.GetLastError()), True)
            EnableOKButton()
            Exit Sub
        End If

        iNumPages = compressor.NumInputPages(strInputFilename)

        ' The status names page 1 only; the single AddFile call processes the whole input.
        SetStatusText(String.Format("Page {0} of {1}", 1, iNumPages), False)
        ResetProgressBar()
        SetProgressBarMax(CUInt(iNumPages))

        compressor.AddFile(strInputFilename, tCompOptions)

        If compressor.GetLastError() <> ERROR_NONE Then

            SetStatusText(compressor.GetErrorString(compressor.GetLastError()), True)
            EnableOKButton()
            ' the error stays shown; Close only releases the output
            compressor.Close()
            Exit Sub
        End If

        ' On success Close runs before the final check, so an error raised while finishing the
        ' output is still reported.
        compressor.Close()

        ' "Completed" is shown only when adding the input and Close both report no error.
        If compressor.GetLastError() <> ERROR_NONE Then
            Call SetStatusText(compressor.GetErrorString(compressor.GetLastError()), True)
        Else
            Call SetStatusText("Completed", False)
        End If

        compressor = Nothing
        Call EnableOKButton()

    End Sub

    ''' <summary>
    ''' Converts the PDF in strInputFilename to the format named by the LastDecompFormat registry
    ''' value and writes the result next to the input. The engine is used the other way round from
    ''' CompressFile: Open takes the input and SaveToFile takes the output path. It uses the same
    ''' option lookup and the same retry and key scheme for creating the engine.
    ''' </summary>
    Sub DecompressFile()
        ' all the unnecessary strings are required to obey
        ' the Good Clean Programming principle: Never declare a 
        ' variable until it needs to be initialized
        Dim iBitKey1 As Integer
        Dim iBitKey2 As Integer
        Dim iCurrentPage As Integer
        Dim strTmp As String
        Dim tmpTimeSeed As Integer
        Dim decompOptions As String = ""
        Dim decompressor As APICVistaPDFReaderNET = Nothing

        If Not File.Exists(strInputFilename) Then
            Call MsgBox("Specified input file does not exist.", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If

        'set default format from the registry
        strTmp = QueryValue(HKEY_LOCAL_MACHINE, strMainRegKey, "LastDecompFormat")
        ' The chosen format sets both the output extension and the shared strExtension used in the
        ' warning test after SaveToFile.
        If strTmp <> "" Then
            strExtension = strTmp
        Else
            strExtension = "tif"
        End If

        Dim outputName As String = strInputFilename
        If Not ChangeFileExtension(outputName, strExtension, True) Then
            Call SetStatusText("Could not make the output file name", True)
            EnableOKButton()
            Exit Sub
        End If

        decompOptions = "" 'for now all decompression options are default values

        strTmp = QueryValue(HKEY_LOCAL_MACHINE, strMainRegKey, "LastDecompOptions")
        ' Saved decompression options, if any, replace the empty default.
        If strTmp <> "" Then
            decompOptions = strTmp
        End If

        'initialize decompressor

        For iCurrentPage = 1 To 3
            tmpTimeSeed = 65535 - CInt(Format(TimeOfDay, "mmhh")) * CInt(CDbl(Format(TimeOfDay, "ss")) / 10)
            iBitKey1 = &H980FD233 Xor tmpTimeSeed
            iBitKey2 = &HA9632379 Xor (Not (tmpTimeSeed))

            decompressor = New APICVistaPDFReaderNET(iBitKey1, iBitKey2)

            ' if no busy error, stop trying
            If decompressor.GetLastError <> 22 Then
                Exit For
            End If
        Next

        If decompressor Is Nothing Then
            Call SetStatusText("Could not initialize compression engine", True)
            EnableOKButton()
            Exit Sub
        Else
            If decompressor.GetLastError() <> ERROR_NONE Then
                Call SetStatusText(decompressor.GetErrorString(decompressor.GetLastError()), True)
                EnableOKButton()
                Exit Sub
            End If
        End If

        ' A failed Open ends the job too. The engine is dropped and OK enabled before
        ' returning.
        decompressor.Open(strInputFilename, decompOptions)

        If decompressor.GetLastError() <> ERROR_NONE Then
            Call SetStatusText(decompressor.GetErrorString(decompressor.GetLastError()), True)
            decompressor = Nothing
            EnableOKButton()
            Exit Sub
        End If


        ' NumPages is read from the input opened above.
        iNumPages = decompressor.NumPages()

        SetStatusText(String.Format("Page {0} of {1}", 1, iNumPages), False)
        ResetProgressBar()
        SetProgressBarMax(CUInt(iNumPages))

        decompressor.SaveToFile(outputName, decompOptions)

        ' Example of the warning rule below: a 3-page input saved as jpg that reports error 4 ends
        ' as Completed with a full bar. The same error when saving to tif, or for a 1-page input,
        ' is shown as an error.
        If decompressor.GetLastError() <> ERROR_NONE Then
            'If the PDF file cannot be converted to more than one output file, then
            'we consider the error only a warning unless the output file is PDF or TIFF
            If decompressor.GetLastError() = 4 And decompressor.NumPages() > 1 And Not _
             (strExtension = "pdf" Or strExtension = "tif") Then
                SetStatusText("Completed", False)
                FillProgressBar()
            Else
                SetStatusText(decompressor.GetErrorString(decompressor.GetLastError()), True)
            End If
        Else
            SetStatusText("Completed", False)
            FillProgressBar()
        End If

        ' Close runs on every path that reaches SaveToFile, including the error and warning
        ' outcomes.
        decompressor.Close()
        decompressor = Nothing

        EnableOKButton()

    End Sub

    ''' <summary>
    ''' Off the UI thread it calls itself again through the form's Invoke, which waits until the
    ''' label is updated. Errors get an "ERROR:" prefix in red. Other text is set black, so a later
    ''' success message resets the colour.
    ''' </summary>
    Private Sub SetStatusText(ByVal text As String, ByVal bError As Boolean)

        If objMainForm.lblStatus.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetStatusText)
            objMainForm.Invoke(d, New Object() {text, bError})
        Else
            If bError Then
                objMainForm.lblStatus.Text = String.Format("ERROR: {0}", text)
                objMainForm.lblStatus.ForeColor = System.Drawing.Color.Red
            Else
                objMainForm.lblStatus.Text = text
                objMainForm.lblStatus.ForeColor = System.Drawing.Color.Black
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same self-invoking marshalling as SetStatusText and converts the unsigned count
    ''' back to Integer for Maximum.
    ''' </summary>
    Private Sub SetProgressBarMax(ByVal val As UInt32)
        'set the maximum on the progress bar
        If objMainForm.ProgressBar1.InvokeRequired Then
            Dim d As New SetProgressBarMaxCallback(AddressOf SetProgressBarMax)
            objMainForm.Invoke(d, New Object() {val})
        Else
            objMainForm.ProgressBar1.Maximum = CInt(val)
        End If

    End Sub

    ''' <summary>
    ''' Adds val through ProgressBar.Increment, which keeps the value within the bar's range.
    ''' </summary>
    Private Sub IncrementProgressBar(ByVal val As UInt32)
        If objMainForm.ProgressBar1.InvokeRequired Then
            Dim d As New IncrementProgressBarCallback(AddressOf IncrementProgressBar)
            objMainForm.Invoke(d, New Object() {val})
        Else
            objMainForm.ProgressBar1.Increment(CInt(val))
        End If

    End Sub

    ''' <summary>
    ''' Invoke gets no argument array because this delegate takes no parameters.
    ''' </summary>
    Private Sub ResetProgressBar()
        If objMainForm.ProgressBar1.InvokeRequired Then
            Dim d As New ResetProgressBarCallback(AddressOf ResetProgressBar)
            objMainForm.Invoke(d)
        Else
            objMainForm.ProgressBar1.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' Setting Value to Maximum shows a full bar whatever the maximum was.
    ''' </summary>
    Private Sub FillProgressBar()
        If objMainForm.ProgressBar1.InvokeRequired Then
            Dim d As New FillProgressBarCallback(AddressOf FillProgressBar)
            objMainForm.Invoke(d)
        Else
            objMainForm.ProgressBar1.Value = objMainForm.ProgressBar1.Maximum
        End If

    End Sub

    Private Sub EnableOKButton()

        ' The progress bar's InvokeRequired stands in for the button's because both controls
        ' belong to the same form. The button is then enabled and given focus.
        If objMainForm.ProgressBar1.InvokeRequired Then
            Dim d As New EnableOKButtonCallback(AddressOf EnableOKButton)
            objMainForm.Invoke(d)
        Else
            objMainForm.btnOK.Enabled = True
            objMainForm.btnOK.Focus()
        End If

    End Sub


End Module
