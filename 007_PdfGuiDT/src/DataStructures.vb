''' <summary>
''' Declares the value types that carry this program's settings between its code: batch and
''' watched-folder runs, compression and decompression, image processing, document features,
''' security, logging, OCR, UI choices, and a record made of product, limit, date and counter
''' fields. Most are built by nesting, so a top-level setting such as cvImageProcessingInfo or
''' cvCompressionInfo is assembled from smaller per-colorspace structures. Number and Boolean fields
''' start at zero or False. Fields typed as String, Collection, Hashtable or a class start as
''' Nothing, and copying a structure copies only the reference, so both copies share the same
''' object. The three Initialize methods must run before the byte arrays or the OCR language list
''' are used.
''' </summary>
Module DataStructures

    ''' <summary>
    ''' Holds an Integer plus a byte array. VBFixedArray only tells VB file I/O such as FileGet and
    ''' FilePut how long the array is; it does not allocate it, so highbyte stays Nothing until
    ''' Initialize runs.
    ''' </summary>
    Structure big_counter
        Dim base As Integer
        ''' <summary>
        ''' A bound of 4 means indices 0 to 4, which is five bytes. It must stay in step with the
        ''' ReDim in Initialize so the allocated array matches the declared record size.
        ''' </summary>
        <VBFixedArray(4)> Dim highbyte As Byte()
        Public Sub Initialize()
            ' Without this call highbyte is Nothing, because array fields of a structure are not
            ' allocated by default.
            ReDim highbyte(4)
        End Sub
    End Structure

    ''' <summary>
    ''' Its numeric fields default to zero and its two arrays to Nothing, so Initialize must run
    ''' before the record is filled or written with VB file I/O.
    ''' </summary>
    Structure dt_report_file_info
        Public ProductID As Integer
        Public productVersionMajor As Byte
        Public productVersionMinor As Byte
        Public productVersionBuild As Byte
        Public productVersionRevision As Byte
        Public licenseID As Integer
        Public origLicenseID As Integer
        Public maxDocSize As Integer
        Public maxDailyPages As Integer
        Public maxMonthlyPages As Integer
        Public maxYearlyPages As Integer
        Public maxAuxiliaryPages As Integer
        ''' <summary>
        ''' Both dates are kept as the Integer inside dt_vb_date, not as .NET Date values.
        ''' </summary>
        Public expiryDate As dt_vb_date
        Public creationDate As dt_vb_date
        Public flags1 As Integer
        Public flags2 As Integer
        Public pad As Integer
        Public dayCounter As Integer
        Public monthCounter As Integer
        Public yearCounter As Integer
        Public auxCounter As Integer
        Public lifetimeCounter As big_counter
        ''' <summary>
        ''' A bound of 24 gives 25 bytes (indices 0 to 24), the same size that Initialize allocates.
        ''' </summary>
        <VBFixedArray(24)> Public hostid() As Byte
        Public Sub Initialize()
            ' lifetimeCounter is a field, not a property, so Initialize runs on the copy stored in
            ' this record and its array stays allocated here.
            Call lifetimeCounter.Initialize()
            ReDim hostid(24)
        End Sub
    End Structure

    ''' <summary>
    ''' Both bounds are Bytes, so each lies in 0 to 255. Nothing here checks that min is not above
    ''' max.
    ''' </summary>
    Structure clsCVColorMaskRange
        Dim min As Byte
        Dim max As Byte
    End Structure

    Structure version_data
        Dim major As Integer
        Dim minor As Integer
        Dim build As Integer
        Dim revision As Integer
    End Structure

    ''' <summary>
    ''' Wraps a single Integer that callers read and write directly through dateval.
    ''' </summary>
    Structure dt_vb_date
        Dim dateval As Integer
    End Structure

#Region "SOLNELIN MODULES CONFIG-RELATED DEFINITIONS"

#Region "Watcher "

    ''' <summary>
    ''' The folders field is Nothing until a Collection is assigned. Copies of this structure share
    ''' that one Collection, so adding a folder through one copy shows in the other.
    ''' </summary>
    Structure cvBatchRunSettings
        Dim action As PdfGUIConstants.OperationTypeSpecifier
        Dim runmode As PdfGUIConstants.JobTypeSpecifier
        Dim filetypes As String
        Dim tiffOptions As cvTiffOutputOptionSet
        Dim psOptions As cvPSOutputOptionSet
        Dim multithreaded As Boolean
        Dim recursive As Boolean
        Dim mergedir As Boolean
        Dim splitOutput As Boolean
        Dim replicate As Boolean
        Dim clobber As Boolean
        Dim quality As Short
        Dim folders As Collection   'List of cvOrderedDirectory structs
        Dim skipCompressed As Boolean
        Dim errorLogfile As String
        Dim settingsCommitted As Boolean
        Dim customFlags As String
    End Structure

#End Region

#Region "GUI-Specific"

    Structure cvCroppingInfo
        Dim cropmode As PdfGUIConstants.CroppingType
        Dim outerbox As cvfpBoundaryDimensions
        Dim innerbox As cvfpBoundaryDimensions
        Dim padbox As cvfpBoundaryDimensions
        Dim padFillColor As PdfGUIConstants.CroppingFillColor
    End Structure

    Structure cvSimpleLogfileSettings
        Dim useLog As Boolean
        Dim filename As String
        Dim append As Boolean
    End Structure
    ''' <summary>
    ''' Batch auditing uses cvAuditLogSettings, which carries clientCode and insertBates on top of
    ''' the useLog, filename and append fields of the simple form used for the other two logs.
    ''' </summary>
    Structure cvLogFileSettings
        Dim BatchErrors As cvSimpleLogfileSettings
        Dim BatchAuditing As cvAuditLogSettings
        Dim WatchedFolder As cvSimpleLogfileSettings
    End Structure

    Structure cvAuditLogSettings
        Dim useLog As Boolean
        Dim filename As String
        Dim clientCode As String
        Dim insertBates As Boolean
        Dim append As Boolean
    End Structure

    Structure cvBitonalCompressionOptions
        Dim CompressionFilter As PdfGUIConstants.BitonalFilterSpecifier 'PDF-normalized filter to use for bitonal images
        Dim useLossless As Boolean          'Lossy or lossless compression?
        Dim losslessType As PdfGUIConstants.LossTypeSpecifier 'JBIG2-style (generic or symbol) or JB-style (huff or criteria)
        Dim UseHalftone As Boolean          'Perform halftone detection only prior to downsampling
        Dim algorithm As PdfGUIConstants.BitonalAlgorithmSpecifier    'Use ht or ccitt g3 or g4
        Dim MMRLevel As PdfGUIConstants.MMRLevelSpecifier    'Check for mmr extension - END-TO-END SUPPORT
    End Structure

    Structure cvColorGreyCompressionOptions
        Dim CompressionFilter As PdfGUIConstants.ColorGreyFilterSpecifier   'PDF-normalized filter to use for RGB images
        Dim compressIccImages As Boolean
        Dim JPEGQuality As Short
        Dim JPEGSmoothingLevel As Short
        Dim JPXNamedCompressionLevel As PdfGUIConstants.JPXCompressionFactorPreset
        Dim JPXCompressionRatio As Short
        Dim resampleJPX As Boolean

    End Structure

    ''' <summary>
    ''' colorStreams and greyStreams share one option type, so a change to
    ''' cvColorGreyCompressionOptions affects both kinds of stream.
    ''' </summary>
    Structure cvCompressionInfo
        Dim bitonalStreams As cvBitonalCompressionOptions   'Compression settings for bitonal streams
        Dim colorStreams As cvColorGreyCompressionOptions   'Compression settings for color streams
        Dim greyStreams As cvColorGreyCompressionOptions    'Compression settings for grayscale streams
        Dim useMRC As Boolean                       'Use MRC Compression
        Dim MRCDocType As PdfGUIConstants.MRCDocTypeSpecifier
        Dim MRCAppType As PdfGUIConstants.MRCAppSpecifier
        Dim MRCQuality As Short
        Dim MRCContrast As Short
        Dim MRCUseMasking As Boolean
        Dim CompressAllInline As Boolean
        Dim CompressPDF As Boolean
        Dim MRCAutoResample As Boolean
        Dim useMinCompRatio As Boolean
        ''' <summary>
        ''' Held as a Decimal, unlike the Short and Integer settings around it, so a fractional
        ''' ratio can be stored. It defaults to 0 like the other numbers.
        ''' </summary>
        Dim minCompressionRatio As Decimal
        Dim useMinRatioForPdfOnly As Boolean
        Dim MRCUseBackgroundElimination As Boolean
        Dim MRCReductionFactor As Integer
        Dim MRCEliminationQuality As Integer
    End Structure

    ''' <summary>
    ''' rasterization uses the same cvRasterizationOptions type as pdfRasterization in
    ''' cvImageProcessingInfo, so both are described by one set of fields.
    ''' </summary>
    Structure cvDecompressionInfo
        Dim useColorMode As Boolean
        Dim rasterization As cvRasterizationOptions
        Dim JPEGQuality As Short
        Dim quietMode As Boolean
        Dim useLogfile As Boolean
        Dim logfilePath As String
        Dim colorAlgorithm As PdfGUIConstants.ColorDecodingAlgorithmType
    End Structure

    Structure cvDocumentFeatures
        Dim linearize As Boolean                'Save PDF as linearized (optimized)
        Dim thumbnailMode As PdfGUIConstants.ThumbnailSpecifier               'Add thumbnails to each page: exp = exports thumb files to /_thumbnails/*.jpg
        Dim DocInfo As cvDocumentInfo
        Dim ViewerPrefs As cvViewerPrefInfo
        ''' <summary>
        ''' This Hashtable is Nothing by default and must be created before entries are added.
        ''' Copies of the structure refer to the same table.
        ''' </summary>
        Dim Metadata As Hashtable
    End Structure

    Structure cvDocumentInfo
        Dim UseCustom As Boolean
        Dim Author As String
        Dim Title As String
        Dim Subject As String
        Dim Keywords As String
        Dim trapped As PdfGUIConstants.TrappingModeSpecifier
    End Structure

    Structure cvFeaturePermissions
        Dim OCR_Enabled As Boolean
        Dim MRC_Enabled As Boolean
        Dim JPX_Enabled As Boolean
        Dim JBIG2_Enabled As Boolean
        Dim ICR_Enabled As Boolean
        Dim Barcode_Enabled As Boolean
    End Structure

    ''' <summary>
    ''' Resampling, smoothing and cropping each come as a bitonal, grey and color triple. Remapping
    ''' and thresholds exist only for the color-to-grey and grey-to-bitonal steps.
    ''' </summary>
    Structure cvImageProcessingInfo
        Dim colorRemapping As PdfGUIConstants.ColorspaceRemappingType     'Use method to convert color images to grayscale
        Dim colorThreshold As Byte          'If method = threshold, use this greyscale threshold value for RGB-to-L conversion
        Dim colorResampling As cvResamplingItem
        Dim greyRemapping As PdfGUIConstants.ColorspaceRemappingType     'Use method to convert grayscale to bitonal (only relevant major param for Group 3)
        ''' <summary>
        ''' Both thresholds are Bytes, so they are limited to 0 to 255.
        ''' </summary>
        Dim greyThreshold As Byte           'If method = threshold, use this greyscale threshold value for L-to-bi conversion
        Dim greyResampling As cvResamplingItem
        Dim useBitonalCleaning As Boolean
        Dim useBitonalDespeckling As Boolean
        Dim useBitonalSmoothing As Boolean
        Dim bitonalSmoothingLevel As PdfGUIConstants.SmoothingType
        Dim greySmoothingLevel As PdfGUIConstants.SmoothingType
        Dim colorSmoothingLevel As PdfGUIConstants.SmoothingType
        Dim bitonalResampling As cvResamplingItem
        Dim pdfRasterization As cvRasterizationOptions
        Dim bitonalCropping As cvCroppingInfo
        Dim greyCropping As cvCroppingInfo
        Dim colorCropping As cvCroppingInfo
        Dim deskewImages As Boolean
        Dim rotationOptions As cvRotationOptions
        Dim inversionOptions As cvColorInversionOptions
    End Structure

    Structure cvInterpolationColorspaceSet
        'Toggles is optional - if it doesn't exist, the interpolation is valid for both toggles.
        Dim bitonal As PdfGUIConstants.InterpolationParamSpecifier
        Dim greyscale As PdfGUIConstants.InterpolationParamSpecifier
        Dim color As PdfGUIConstants.InterpolationParamSpecifier
    End Structure

    Structure cvRasterizationOptions
        Dim rasterize As Boolean
        Dim dpi As Short
        Dim colorTreatment As PdfGUIConstants.PdfInputSpecifier
        Dim keepBackground As Boolean
    End Structure

    ''' <summary>
    ''' Like cvColorInversionOptions, cvWatermarkInfo and cvOCRInfo, this pairs an alternation value
    ''' with a firstPage and lastPage range held as Short. Page numbers above 32767 therefore cannot
    ''' be expressed.
    ''' </summary>
    Structure cvRotationOptions
        Dim rotationType As PdfGUIConstants.RotationTypeSpecifier
        Dim rotationAngle As PdfGUIConstants.RotationAngleSpecifier
        Dim interpolation As cvInterpolationColorspaceSet
        Dim alternation As PdfGUIConstants.AlternationTypes
        Dim firstPage As Short
        Dim lastPage As Short
    End Structure

    Structure cvColorInversionOptions
        Dim inversionType As PdfGUIConstants.InversionTypeSpecifier
        Dim alternation As PdfGUIConstants.AlternationTypes
        Dim firstPage As Short
        Dim lastPage As Short
    End Structure

    Structure cvInputSecurityInfo
        Dim decrypt As Boolean
        Dim numPasswords As Short
        Dim ownerPassword As String
        Dim userPassword As String
    End Structure

    ''' <summary>
    ''' outputDimensions is a System.Drawing.SizeF, so its width and height are Single values, while
    ''' outputMargin is a Decimal.
    ''' </summary>
    Structure cvOutputOptions   'added  fixing output
        Dim acrobatVersion As Int32
        Dim outputSize As String
        Dim outputDimensions As SizeF
        Dim outputMargin As Decimal
        Dim PdfAType As PdfGUIConstants.PdfATypeSpecifier
        Dim PdfAColorProfiles As cvPdfAColorProfileSettings
    End Structure

    Structure cvPdfAColorProfileSettings
        Dim RGB As PdfGUIConstants.PdfA_RGBColorProfileSpecifier
        Dim CMYK As PdfGUIConstants.PdfA_CMYKColorProfileSpecifier
    End Structure

    Structure cvOutputSecurityInfo
        Dim encrypt As Boolean
        Dim revision As Short
        Dim numPasswords As Short
        Dim useInputPasswords As Boolean
        Dim ownerPassword As String
        Dim userPassword As String
        Dim flags As Integer
    End Structure

    ''' <summary>
    ''' Splits security into an input side, with a decrypt flag, and an output side, with an encrypt
    ''' flag, a revision and flags. Each side has its own owner and user password strings, which
    ''' start as Nothing.
    ''' </summary>
    Structure cvSecurityInfo
        Dim inputFiles As cvInputSecurityInfo
        Dim outputFiles As cvOutputSecurityInfo
    End Structure

    ''' <summary>
    ''' Every option here is a Boolean, so a new instance has all of them False.
    ''' </summary>
    Structure cvStickyOptions
        Dim autoSave As Boolean
        Dim saveCompressionOptions As Boolean
        Dim saveDocFeatures As Boolean
        Dim saveAnnotations As Boolean
        Dim saveSecuritySettings As Boolean
        Dim saveDocList As Boolean
        Dim saveLoggingOptions As Boolean
        Dim saveUIOptions As Boolean
    End Structure

    ''' <summary>
    ''' LeftItems, CenterItems and RightItems are separate Collections that start as Nothing.
    ''' batesStartNumber is an Integer, so it can exceed the Short range used for the pages.
    ''' </summary>
    Structure cvTextAnnotationGroup
        'Alternation is flag - may be all (0), odd (1), or even (2)
        Dim lMargin As Single
        Dim rMargin As Single
        Dim tMargin As Single
        Dim bMargin As Single
        Dim alternation As Short
        Dim firstPage As Short
        Dim lastPage As Short
        Dim LeftItems As Collection
        Dim CenterItems As Collection
        Dim RightItems As Collection
        Dim batesStartNumber As Integer
    End Structure

    Structure cvViewerPrefInfo
        Dim UseCustom As Boolean

        Dim FullScreenMode As Boolean       'Open doc in FullScreen mode
        Dim FitToWindow As Boolean          'Open doc in FitToWindow mode
        Dim CenterImage As Boolean          'Center image (overrides Scaled in Acrobat)

        Dim DisplayDocTitle As Boolean      'Display Doc Title on title bar instead of filename
        Dim ShowToolbar As Boolean          'Show Menu Toolbar
        Dim ShowMenubar As Boolean          'Show Menu Bar
        Dim PageLayout As PdfGUIConstants.PageLayoutSpecifier           'Layout of the document
        Dim PageMode As PdfGUIConstants.PageModeSpecifier               'What to display when open
        Dim ShowWindowUI As Boolean         'Acrobat 6.0: Show PDF Window-specific UI
        Dim UseRTLOrder As Boolean          'Acrobat 6.0: Use CJK Right-to-Left layout

    End Structure

    Structure cvWatermarkInfo
        Dim watermarked As Boolean
        Dim opacity As Single
        Dim filename As String
        Dim alternation As PdfGUIConstants.AlternationTypes
        Dim firstPage As Short
        Dim lastPage As Short
    End Structure

#End Region

#Region "PDF Splitting"

    ''' <summary>
    ''' zoneList is Nothing until a Collection is assigned, and it is shared when cvOCRInfo copies
    ''' this structure through its zones field.
    ''' </summary>
    Structure cvZoneInfo
        Dim useZones As Boolean
        Dim zoneList As Collection
        Dim filename As String
    End Structure

#End Region

#Region "OCR"

    ''' <summary>
    ''' Unlike most structures here, this one holds a class instance, languages, which only
    ''' Initialize creates. A copy of the structure shares that same list object.
    ''' </summary>
    Structure cvOCRInfo
        Dim includeOCR As Boolean
        Dim includeICR As Boolean
        Dim includeBarcoding As Boolean
        Dim OCRType As PdfGUIConstants.OcrModeSpecifier 'Accurate, Balanced or Fast
        Dim turboOCR As Boolean 'Turbo OCR
        Dim rasterize As Boolean
        Dim confidence As Int32
        Dim fastOCR As Boolean
        Dim selectivity As Short
        Dim checkSkew As Boolean
        Dim check2D As Boolean
        Dim languages As clsCVOcrLanguageList
        Dim userDictionaryEnabled As Boolean
        Dim userDictionaryPath As String
        Dim textGrouping As PdfGUIConstants.OcrFormatSpecifier
        Dim wordsPerLine As Short
        Dim timeoutSec As Int32
        Dim exportTextFile As Boolean
        Dim exportFormat As Short
        Dim exportVerificationFile As Boolean
        Dim zones As cvZoneInfo
        Dim alternation As PdfGUIConstants.AlternationTypes
        Dim firstPage As Short
        Dim lastPage As Short

        Public Sub Initialize()
            ' A fresh list replaces any earlier one, so calling Initialize a second time drops the
            ' languages previously held in this structure.
            languages = New clsCVOcrLanguageList
            languages.Initialize()
        End Sub
    End Structure

#End Region

    Structure cvOCRLanguage 'added
        Dim naturalName As String
        Dim acronym As String
        Dim selected As Boolean
    End Structure

    Structure cvConfigFilenamePair


        Dim compression As String 'added
        Dim decompression As String 'added
    End Structure

    Structure cvfpBoundaryDimensions

        Dim leftBound As Single 'added
        Dim rightBound As Single 'added
        Dim topBound As Single 'added
        Dim bottomBound As Single 'added
    End Structure

    Structure cvUISettings
        Dim warnOnStreamMerge As Boolean 'added
        Dim warnOnMRCAutoThreshold As Boolean 'added
        Dim startupGUIMode As PdfGUIConstants.StartupModeSpecifier
        Dim useQuickRun As Boolean 'added
        Dim jobType As PdfGUIConstants.JobTypeSpecifier  'added
        Dim operationType As PdfGUIConstants.OperationTypeSpecifier  'added
        Dim displaySidebar As Boolean 'added
        Dim showExistingWatchedFolders As Boolean

    End Structure

    ''' <summary>
    ''' One item is used for each of the color, grey and bitonal resampling settings in
    ''' cvImageProcessingInfo.
    ''' </summary>
    Structure cvResamplingItem
        Dim resample As Boolean
        Dim cutoffType As PdfGUIConstants.ResamplingCutoffType
        Dim value As Short
        Dim valueType As PdfGUIConstants.ResamplingModifier 'added
        Dim interpolation As PdfGUIConstants.InterpolationParamSpecifier  'added
    End Structure


    ''' <summary>
    ''' PSLevel is a Short, with no range enforced here.
    ''' </summary>
    Structure cvPSOutputOptionSet
        Dim removeFonts As Boolean
        Dim PSLevel As Short
    End Structure

    Structure cvTiffOutputOptionSet
        Dim bitonalAlgorithm As PdfGUIConstants.TiffBitonalAlgorithmSpecifier
        Dim colorGreyAlgorithm As PdfGUIConstants.TiffColorGreyAlgorithmSpecifier
    End Structure

#End Region
End Module
