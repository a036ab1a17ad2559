Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Threading
Imports SolneLin
Imports CVFileNaming

''' <summary>
''' The program's start (Sub Main), its global settings and forms, and the helpers the forms share.
''' </summary>
Friend Module MainModule

    ' ----- settings structures -----
    Public UISettings As cvUISettings
    Public StickyOptions As cvStickyOptions
    Public BatchCompressionSettings As cvBatchRunSettings
    Public BatchDecompressionSettings As cvBatchRunSettings
    Public CompressionOptions As cvCompressionInfo
    Public DecompressionOptions As cvDecompressionInfo
    Public CImageProcessingOptions As cvImageProcessingInfo
    Public OCROptions As cvOCRInfo
    Public SecurityOptions As cvSecurityInfo
    Public OutputSettings As cvOutputOptions
    Public LogFiles As cvLogFileSettings
    Public FeaturePermissions As cvFeaturePermissions
    Public Watermark As cvWatermarkInfo
    Public HeaderAnnotations As cvTextAnnotationGroup
    Public FooterAnnotations As cvTextAnnotationGroup
    Public StampItems As Collection
    Public DocumentFeatures As cvDocumentFeatures
    Public CompressionFormats As clsCVFileFormatList
    Public DecompressionFormats As clsCVFileFormatList
    Public DefaultUnitSystem As PdfGUIConstants.UnitsSystemTypes
    Public pageStyleList() As String
    Public dateStyleList() As String

    ' ----- program state -----
    Public bEvalCopy As Boolean
    Public SecurityModel As PdfGUIConstants.SecurityModelSpecifier
    Public bSettingsLoaded As Boolean
    Public currver As String = ""
    Public szMainRegKey As String = ""
    Public ProgramDir As String = ""
    Public SystemDrive As String = ""
    Public WebBrowser As String = ""
    Public bWebSiteVisited As Boolean
    Public OperationThread As Thread

    ' ----- forms -----
    Public fMainForm As MDIMainForm
    Public frmSplash As SplashForm
    Public frmStartup As StartupForm
    Public frmQuickRun As QuickRunForm
    Public frmExplorer As ExplorerFormDT
    Public frmProgress As CompressionProgressForm
    ''' <summary>The walkthrough panels of the current job, in order, from 0.</summary>
    Public childForms() As PdfCGuiPanel.PdfCGuiPanel = New PdfCGuiPanel.PdfCGuiPanel() {}
    ' forms of the other panels and dialogs
    Public frmSecurity As SecurityOptionsForm
    Public frmOCRZones As OCRZonesForm
    Public frmTiffOptions As TiffOptionsForm
    Public frmPSOptions As PSOptionsForm
    Public frmJpegOptions As JpegOptionsForm
    Public frmAnnotations As AnnotationsForm
    Public frmStampProperties As StampPropertiesForm
    Public frmOutputOptions As OutputOptionsForm
    Public frmImageProc As ImageProcForm
    Public frmCompression As CompressionForm
    Public frmOCR As OCRForm
    Public frmDocFeatures As DocFeaturesForm
    Public frmDecompImageProc As DecompImageProcForm
    Public frmDecompSecurity As DecompSecurityForm
    Public frmJobChecklist As JobChecklistForm

    Private Const PRODUCT_KEY As String = "Software\SolneLin Technologies\PdfCompressor DeskTop"

    ''' <summary>
    ''' Splash, installation (registry), licence check through the engine; only a passing check
    ''' goes on to StartMainWindow.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()

        frmSplash = New SplashForm
        frmSplash.Show()
        Application.DoEvents()

        SystemDrive = Environment.GetEnvironmentVariable("SystemDrive")

        currver = QueryValue(HKEY_LOCAL_MACHINE, PRODUCT_KEY, "CurrentVersion")
        If currver <> "" Then
            szMainRegKey = PRODUCT_KEY & "\" & currver
            ProgramDir = QueryValue(HKEY_LOCAL_MACHINE, szMainRegKey, "ProgramDir")
        End If
        If currver = "" Or ProgramDir = "" Then
            frmSplash.Close()
            MsgBox(My.Resources.S_REGISTRY_CORRUPT, MsgBoxStyle.Critical, My.Resources.S_PRODUCT_NAME)
            End
        End If

        If Not LicenseIsValid() Then End

        StartMainWindow()
    End Sub

    ''' <summary>
    ''' Licence check through the engine. When it fails, shows the licence screen with the host ID
    ''' and the engine's error (or, for an expired evaluation, the expiry notice) and returns False.
    ''' </summary>
    Public Function LicenseIsValid() As Boolean
        Dim oWriter As APICVistaPDFWriterNET = Nothing
        Dim licError As Integer

        If CreateAPIWriterObject(oWriter) AndAlso oWriter.HasValidLicense(0) Then Return True

        licError = oWriter.GetLastError()
        If licError = PdfGUIConstants.APIErr.LICENSE_EXPIRED Then
            Application.Run(New EvalExpirationForm)
        Else
            Dim frmIDGrabber As New IDGrabberForm
            frmIDGrabber.SetError(licError, oWriter.GetErrorString(licError))
            Application.Run(frmIDGrabber)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Everything after the licence check: main window, settings structures, format lists, GUI
    ''' options, the startup chooser as the first panel, and the message loop.
    ''' </summary>
    Public Sub StartMainWindow()
        fMainForm = New MDIMainForm

        OCROptions.Initialize()
        OCROptions.zones.zoneList = New Collection
        OCROptions.wordsPerLine = 25
        OCROptions.timeoutSec = 120
        HeaderAnnotations.LeftItems = New Collection
        HeaderAnnotations.CenterItems = New Collection
        HeaderAnnotations.RightItems = New Collection
        FooterAnnotations.LeftItems = New Collection
        FooterAnnotations.CenterItems = New Collection
        FooterAnnotations.RightItems = New Collection
        StampItems = New Collection
        DocumentFeatures.Metadata = New Hashtable
        OutputSettings.outputSize = My.Resources.S_AUTOMATIC
        BatchCompressionSettings.folders = New Collection
        BatchDecompressionSettings.folders = New Collection

        CompressionFormats = New clsCVFileFormatList
        CompressionFormats.SetListType(PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS)
        DecompressionFormats = New clsCVFileFormatList
        DecompressionFormats.SetListType(PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS)

        pageStyleList = New String() {My.Resources.S_PAGESTYLE_PAGE_NUMBER, My.Resources.S_PAGESTYLE_PAGE_M, _
            My.Resources.S_PAGESTYLE_M_OF_N, My.Resources.S_PAGESTYLE_PAGE_M_OF_N}
        dateStyleList = New String() {My.Resources.S_DATESTYLE_M_D_YY, My.Resources.S_DATESTYLE_M_D_YYYY, _
            My.Resources.S_DATESTYLE_MM_DD_YY, My.Resources.S_DATESTYLE_MM_DD_YYYY, My.Resources.S_DATESTYLE_M_D, _
            My.Resources.S_DATESTYLE_MM_YY, My.Resources.S_DATESTYLE_MM_YYYY, My.Resources.S_DATESTYLE_D_M_YY, _
            My.Resources.S_DATESTYLE_D_M_YYYY, My.Resources.S_DATESTYLE_DD_MM_YY, My.Resources.S_DATESTYLE_DD_MM_YYYY, _
            My.Resources.S_DATESTYLE_YY_MM_DD, My.Resources.S_DATESTYLE_YYYY_MM_DD}

        If System.Globalization.RegionInfo.CurrentRegion.IsMetric Then
            DefaultUnitSystem = PdfGUIConstants.UnitsSystemTypes.UNITSYSTEM_METRIC
        Else
            DefaultUnitSystem = PdfGUIConstants.UnitsSystemTypes.UNITSYSTEM_ENGLISH
        End If

        ' a value config.xml does not hold keeps its default; the file chooser takes the document list
        frmExplorer = New ExplorerFormDT
        SetGuiOptionDefaults()
        LoadGUIOptions(GUIOptionsFile())
        bSettingsLoaded = True

        ' the format options dialogs' quality box takes 1 to 99
        DecompressionOptions.JPEGQuality = 80
        ' the decompression image panel reads -1 as "keep original resolution"
        DecompressionOptions.rasterization.dpi = -1

        frmStartup = New StartupForm
        frmQuickRun = New QuickRunForm
        ' the walkthrough panels; MDIMainForm.BuildWalkthrough puts a job's panels in order
        frmOutputOptions = New OutputOptionsForm
        frmImageProc = New ImageProcForm
        frmCompression = New CompressionForm
        frmOCR = New OCRForm
        frmDocFeatures = New DocFeaturesForm
        frmAnnotations = New AnnotationsForm
        frmSecurity = New SecurityOptionsForm
        frmDecompImageProc = New DecompImageProcForm
        frmDecompSecurity = New DecompSecurityForm
        frmJobChecklist = New JobChecklistForm
        fMainForm.childForm = frmStartup

        Application.Run(fMainForm)
    End Sub

    ''' <summary>The GUI options file in the user settings folder.</summary>
    Public Function GUIOptionsFile() As String
        Return Path.Combine(CommonCode.ProgramSettings.GetUserSettingsFolder(), "config.xml")
    End Function

    Public Sub SetGuiOptionDefaults()
        With UISettings
            .startupGUIMode = PdfGUIConstants.StartupModeSpecifier.STARTMODE_CHOOSE
            .useQuickRun = False
            .warnOnStreamMerge = True
            .warnOnMRCAutoThreshold = True
            .displaySidebar = True
            .showExistingWatchedFolders = True
        End With
        With StickyOptions
            .autoSave = True
            .saveCompressionOptions = True
            .saveDocFeatures = True
            .saveAnnotations = True
            .saveSecuritySettings = True
            .saveDocList = True
            .saveLoggingOptions = True
            .saveUIOptions = True
        End With
    End Sub

    ''' <summary>
    ''' Makes the engine writer object with the start keys, retrying while the engine reports
    ''' busy (error 22). True when the writer is made without error.
    ''' </summary>
    Public Function CreateAPIWriterObject(ByRef oWriter As APICVistaPDFWriterNET) As Boolean
        Dim iBitKey1 As Integer
        Dim iBitKey2 As Integer
        Dim tmpTimeSeed As Integer
        Dim iTry As Integer

        oWriter = Nothing
        For iTry = 1 To 3
            tmpTimeSeed = 65535 - CInt(Format(TimeOfDay, "mmhh")) * CInt(CDbl(Format(TimeOfDay, "ss")) / 10)
            iBitKey1 = &H980FD233 Xor tmpTimeSeed
            iBitKey2 = &HA9632379 Xor (Not (tmpTimeSeed))

            oWriter = New APICVistaPDFWriterNET(iBitKey1, iBitKey2)

            ' if no busy error, stop trying
            If oWriter.GetLastError <> 22 Then
                Exit For
            End If
        Next iTry

        Return oWriter IsNot Nothing AndAlso oWriter.GetLastError = 0
    End Function

    ''' <summary>
    ''' Keeps replacing the name through FileNamer.MakeCVFilename until the result does not exist.
    ''' </summary>
    Function MakeFilenameUnique(ByRef fname As String) As Boolean
        Dim ext As String = Path.GetExtension(fname)
        Dim filename As String = fname

        While FileIO.FileSystem.FileExists(filename)
            filename = FileNamer.MakeCVFilename(filename, ext)
        End While

        fname = filename

        Return (Not fname Is Nothing)
    End Function

    ''' <summary>
    ''' Replaces only the last extension ("pdf" or ".pdf"); with bUnique the name is made free.
    ''' For a blank name or a result over MAX_PATH characters it returns False and leaves fname.
    ''' </summary>
    Function ChangeFileExtension(ByRef fname As String, ByRef newExt As String, ByRef bUnique As Boolean) As Boolean
        Dim outputName As String

        If fname.Trim.Length = 0 Then
            ChangeFileExtension = False
            Exit Function
        End If

        outputName = Path.Combine(Path.GetDirectoryName(fname), Path.GetFileNameWithoutExtension(fname))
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

    ''' <summary>Removes spaces, tabs and line breaks from both ends.</summary>
    Public Function TrimWhitespace(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Trim(" "c, vbTab, vbCr, vbLf)
    End Function

    Public Function Bool2Check(ByVal b As Boolean) As CheckState
        If b Then Return CheckState.Checked
        Return CheckState.Unchecked
    End Function

    ''' <summary>True when the key typed at selStart keeps text a whole number (editing keys pass).</summary>
    Public Function IsValidIntegerInput(ByVal KeyChar As Char, ByVal text As String, ByVal selStart As Integer, ByVal bAllowNegative As Boolean) As Boolean
        If Char.IsControl(KeyChar) Or Char.IsDigit(KeyChar) Then Return True
        If KeyChar = "-"c And bAllowNegative And selStart = 0 And InStr(text, "-") = 0 Then Return True
        Return False
    End Function

    ''' <summary>As IsValidIntegerInput, and one decimal point is allowed.</summary>
    Public Function IsValidFloatInput(ByVal KeyChar As Char, ByVal text As String, ByVal selStart As Integer, ByVal bAllowNegative As Boolean) As Boolean
        If IsValidIntegerInput(KeyChar, text, selStart, bAllowNegative) Then Return True
        If KeyChar = "."c And InStr(text, ".") = 0 Then Return True
        Return False
    End Function

    ''' <summary>The path as the other machines see it; local paths come back as they are.</summary>
    Public Function GetUNCPath(ByVal sPath As String) As String
        Return sPath
    End Function

    ''' <summary>Creates the folder and any missing parents; 0 on failure.</summary>
    Public Function CreateNestedFolder(ByVal sPath As String) As Integer
        Try
            Directory.CreateDirectory(sPath)
        Catch
            Return 0
        End Try
        If Directory.Exists(sPath) Then Return 1
        Return 0
    End Function

    ''' <summary>Makes the button its form's default (Enter) button, or clears that.</summary>
    Public Sub SetDefault(ByVal btn As Button, ByVal bDefault As Boolean)
        Dim frm As Form = btn.FindForm()
        If frm Is Nothing Then Exit Sub
        If bDefault Then
            frm.AcceptButton = btn
        ElseIf frm.AcceptButton Is btn Then
            frm.AcceptButton = Nothing
        End If
    End Sub

    ''' <summary>This machine's host ID: the hardware address of its first network adapter.</summary>
    Public Function GetHostIDStr() As String
        For Each nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            If nic.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.Loopback Then Continue For
            Dim addr As String = nic.GetPhysicalAddress().ToString()
            If addr.Length > 0 And addr.Trim("0"c).Length > 0 Then Return addr.ToUpper()
        Next
        Return Hex(Environment.MachineName.GetHashCode())
    End Function

    ''' <summary>True on Windows Vista and later, where per-user settings replace registry writes.</summary>
    Public Function IsUACBasedOS() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6
    End Function

End Module
