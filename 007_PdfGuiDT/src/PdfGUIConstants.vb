' Holds the program-wide constants and enumerations for the GUI: option codes for compression,
' decompression, image processing, OCR, PDF output and scheduling, plus license error codes,
' capability bit flags and API return codes. The module has no access modifier, so it is Friend,
' and its members can be used unqualified anywhere in the assembly. Most enumerations take
' implicit values counting up from 0. Several add values outside that run, such as 98, 99 or -1,
' and the flag sets use single bits so they can be combined with Or and tested with And.
Option Explicit On 

Module PdfGUIConstants
   
   Public Const DEFAULT_VERSION As String = "4.0"
   Public Const COMPANY_NAME As String = "SolneLin Technologies"
   Public Const PRODUCT_NAME As String = "PdfCompressor Desktop"

   Public Const RATIOSELECT_AUTOMATIC As Short = 0
   Public Const RATIOSELECT_BYVALUE As Short = 1

   Public Const LANDSCAPE_MIN_TIMEOUT As Integer = 120


#Region " Keyword constants "

   ''' <summary>
   ''' A negative value can never be a real resolution, so -1 stays distinct from every positive DPI
   ''' setting.
   ''' </summary>
   Public Const PDF_AUTO_DPI As Short = -1

   Public Enum FolderModeSpecifier
      ENTIRE_FOLDER
      INDIVIDUAL_FILE
      OTHER_FOLDER_MODE
   End Enum


   Public Enum JobTypeSpecifier
      JT_BATCH_RUN
      JT_WATCHED_FOLDER
      JT_SCRIPT_RUN
   End Enum

   Public Enum StartupModeSpecifier
      STARTMODE_QUICKRUN
      STARTMODE_FULL_GUI
      STARTMODE_CHOOSE
   End Enum

   Public Enum WFTimeframeSpecifier
      WFTF_USE_DEFAULT_SCHEDULE
      WFTF_USE_LOCAL_SCHEDULE
   End Enum

   ''' <summary>
   ''' The non-zero members are single bits and can be combined with Or. WFCONFIG_ALL_ITEMS is 0, so
   ''' testing it with And always yields 0 and it can only be recognised by equality.
   ''' </summary>
   Public Enum WFConfigFileOption
      WFCONFIG_ALL_ITEMS = 0
      WFCONFIG_EXISTING_ONLY = 1
      WFCONFIG_NEW_ONLY = 2
      WFCONFIG_ACTIVE_ONLY = 4
      WFCONFIG_INACTIVE_ONLY = 8
   End Enum

   ''' <summary>
   ''' Implicit numbering runs from C_TIFF_FORMAT = 0 to C_PNM_FORMAT = 13. For example,
   ''' C_JP2_FORMAT is 5, C_J2K_FORMAT is 6 and C_PNG_FORMAT is 8.
   ''' </summary>
   Public Enum CompressionInputTypeCode
      C_TIFF_FORMAT
      C_PDF_FORMAT

      C_JPEG_FORMAT
      C_BMP_FORMAT
      C_GIF_FORMAT
      C_JP2_FORMAT
      C_J2K_FORMAT
      C_JPC_FORMAT
      C_PNG_FORMAT
      C_TGA_FORMAT
      C_WMF_FORMAT
      C_PCX_FORMAT
      C_ICO_FORMAT
      C_PNM_FORMAT

      ''' <summary>
      ''' The explicit 98 and 99 sit above the implicit run, so adding a format before them does not
      ''' change their values.
      ''' </summary>
      C_MISC_IMAGE_FORMAT = 98

      C_ANY_FORMAT = 99
   End Enum

   ''' <summary>
   ''' This numbering matches the compression codes only up to JP2 = 5. After that, U_JPC_FORMAT is
   ''' 6 against C_JPC_FORMAT 7, and U_PNG_FORMAT is 7 against C_PNG_FORMAT 8, so the integer of one
   ''' enumeration cannot be cast to the other.
   ''' </summary>
   Public Enum DecompressionOutputTypeCode
      U_TIFF_FORMAT
      U_PDF_FORMAT
      U_JPEG_FORMAT
      U_BMP_FORMAT
      U_GIF_FORMAT
      U_JP2_FORMAT
      U_JPC_FORMAT
      U_PNG_FORMAT
      U_TGA_FORMAT
      U_PCX_FORMAT
      U_ICO_FORMAT
      U_PS_FORMAT

      U_MISC_IMAGE_FORMAT = 98

      U_ANY_FORMAT = 99
   End Enum

   Public Enum OperationTypeSpecifier
      ACTION_COMPRESS
      ACTION_DECOMPRESS
      ACTION_OTHER
   End Enum

   ''' <summary>
   ''' Setting RESAMP_NONE to -1 makes the next two members 0 and 1. As a result, the default value
   ''' 0 of an unassigned variable of this type is RESAMP_USE_DPI.
   ''' </summary>
   Public Enum ResamplingModifier
      RESAMP_NONE = -1
      RESAMP_USE_DPI
      RESAMP_USE_PCT
   End Enum

   Public Enum ResamplingCutoffType
      CUTOFF_EXACT
      CUTOFF_UP
      CUTOFF_DOWN
   End Enum

   Public Enum CroppingType
      CROPPING_NONE
      CROPPING_FIXED
      CROPPING_CONSTRAINED
      CROPPING_AUTO
   End Enum

   Public Enum ThumbnailSpecifier
      THUMB_ON
      THUMB_OFF
      THUMB_AUTO
   End Enum

   Public Enum RotationTypeSpecifier
      ROTATE_OPTION_NONE
      ROTATE_OPTION_DESKEW
      ROTATE_OPTION_FLIP
      ROTATE_OPTION_DELANDSCAPE
      ROTATE_OPTION_MANUAL
   End Enum

   Public Enum AlternationTypes
      ALTERNATE_NONE
      ALTERNATE_ODD
      ALTERNATE_EVEN
   End Enum

   Public Enum InversionTypeSpecifier
      INVERT_OPTION_NONE
      INVERT_OPTION_AUTO
      INVERT_OPTION_MANUAL
   End Enum

   ''' <summary>
   ''' The values are not in angle order: 90 is 0, 270 is 1 and 180 is 2. An angle therefore cannot
   ''' be computed from the value by arithmetic.
   ''' </summary>
   Public Enum RotationAngleSpecifier
      ROTATION_ANGLE_90
      ROTATION_ANGLE_270
      ROTATION_ANGLE_180
   End Enum

   Public Enum LossTypeSpecifier
      LOSSLESS_COMPACT            ' Best (Decompression-optimized)
      LOSSLESS_STANDARD          ' Normal
      LOSSLESS_FAST                ' Acceptable (Compression-optimized)
   End Enum

   Public Enum BitonalAlgorithmSpecifier
      COMPRESSION_ALG_COMPACT
      COMPRESSION_ALG_FAST
   End Enum

   Public Enum BitonalFilterSpecifier
      BFILTER_CCITT4
      BFILTER_JBIG2
   End Enum

   Public Enum ColorGreyFilterSpecifier
      CGFILTER_JPEG
      CGFILTER_JPX
   End Enum

   Public Enum ColorDecodingAlgorithmType
      COLORALG_JPEG
      COLORALG_RGBPB   ' Deprecated in V2.0 GUI
   End Enum

   Public Enum ColorTypes
      CTYPE_BITONAL
      CTYPE_GREYSCALE
      CTYPE_COLOR
   End Enum

   ''' <summary>
   ''' DEFAULT_COLOR_RATIO has the same value, 25, as COLORRATIO_LOW. The two are indistinguishable
   ''' at run time, and converting 25 back to a name can give either one.
   ''' </summary>
   Public Enum ColorRatioLevels
      COLORRATIO_VERYLOW = 10
      COLORRATIO_LOW = 25
      COLORRATIO_MEDIUM = 50
      COLORRATIO_HIGH = 100
      COLORRATIO_VERYHIGH = 200

      DEFAULT_COLOR_RATIO = 25
   End Enum

   ''' <summary>
   ''' The values run opposite to the ratio levels: VERYLOW is 200 and VERYHIGH is 10.
   ''' DEFAULT_COLOR_QUALITY is again 25, equal to COLORQUALITY_HIGH.
   ''' </summary>
   Public Enum ColorQualityLevels
      COLORQUALITY_VERYLOW = 200
      COLORQUALITY_LOW = 100
      COLORQUALITY_MEDIUM = 50
      COLORQUALITY_HIGH = 25
      COLORQUALITY_VERYHIGH = 10

      DEFAULT_COLOR_QUALITY = 25
   End Enum

   ''' <summary>
   ''' The explicit values are not in member order: MMR_FULL is 1 and MMR_AUTO is 2.
   ''' </summary>
   Public Enum MMRLevelSpecifier
      MMR_NONE = 0
      MMR_AUTO = 2
      MMR_FULL = 1
   End Enum

   Public Enum ColorscaleSpecifier
      COLORSCALE_RED
      COLORSCALE_GREEN
      COLORSCALE_BLUE
      COLORSCALE_GRAY
   End Enum

   Public Enum CroppingFillColor
      CROPCOLOR_WHITE
      CROPCOLOR_BLACK
      CROPCOLOR_TRANSPARENT
   End Enum

   Public Enum SmoothingType
      SMOOTHING_NONE
      SMOOTHING_AUTO
      SMOOTHING_LOW
      SMOOTHING_HIGH
   End Enum

   Public Enum AlignmentType
      LEFT_JUSTIFIED
      CENTER_JUSTIFIED
      RIGHT_JUSTIFIED
   End Enum

   Public Enum UnitsSystemTypes
      UNITSYSTEM_ENGLISH
      UNITSYSTEM_METRIC
   End Enum

   Public Enum UnitsScaleID
      UNITS_INCHES
      UNITS_CENTIMETERS
      UNITS_POINTS
   End Enum

   Public Enum TrappingModeSpecifier
      TRAPMODE_UNKNOWN
      TRAPMODE_FALSE
      TRAPMODE_TRUE
   End Enum

   Public Enum PageModeSpecifier
      PM_USE_NONE
      PM_USE_OUTLINES
      PM_USE_THUMBS
      PM_USE_OC
   End Enum

   Public Enum PageLayoutSpecifier
      PL_SINGLE_PAGE
      PL_ONE_COLUMN
      PL_TWO_COLUMN_LEFT
      PL_TWO_COLUMN_RIGHT
   End Enum

   ''' <summary>
   ''' The presets run from 0 to 4, and JPXFACTOR_UNSPECIFIED is set apart at 99.
   ''' </summary>
   Public Enum JPXCompressionFactorPreset
      JPXFACTOR_MINIMUM
      JPXFACTOR_LOW
      JPXFACTOR_MEDIUM
      JPXFACTOR_HIGH
      JPXFACTOR_MAXIMUM
      JPXFACTOR_UNSPECIFIED = 99
   End Enum

   Public Enum ColorspaceRemappingType
      REMAP_NONE
      REMAP_BITONAL_AUTO_THRESHOLD
      REMAP_BITONAL_MANUAL_THRESHOLD
      REMAP_BITONAL_DITHER
      REMAP_GREYSCALE
   End Enum

   Public Enum TiffColorGreyAlgorithmSpecifier
      TIFF_COLORGREY_ALGORITHM_RAW
      TIFF_COLORGREY_ALGORITHM_LZW
      TIFF_COLORGREY_ALGORITHM_JPEG_RGB
      TIFF_COLORGREY_ALGORITHM_JPEG_YCBCR
      TIFF_COLORGREY_ALGORITHM_PACKBITS
   End Enum

   Public Enum TiffBitonalAlgorithmSpecifier
      TIFF_BITONAL_ALGORITHM_RAW
      TIFF_BITONAL_ALGORITHM_LZW
      TIFF_BITONAL_ALGORITHM_CCITT3
      TIFF_BITONAL_ALGORITHM_CCITT4
      TIFF_BITONAL_ALGORITHM_CCITT_RLE
   End Enum

   Public Enum AnnotationTypeSpecifier
      ANNOT_DATE
      ANNOT_PAGENUM
      ANNOT_BATES
      ANNOT_CUSTOM

      ANNOT_UNDEFINED = 99
   End Enum

   Public Enum PdfInputSpecifier
      PDF_COLORSPACE_AUTO
      PDF_COLORSPACE_BITONAL
      PDF_COLORSPACE_GREYSCALE
      PDF_COLORSPACE_COLOR
   End Enum

   ''' <summary>
   ''' MIN_INVALID is 0 and MAX_INVALID is 7, which brackets the six methods at 1 through 6. A check
   ''' of greater than MIN_INVALID and less than MAX_INVALID admits exactly those six.
   ''' </summary>
   Public Enum InterpolationParamSpecifier
      MIN_INVALID
      FASTEST_NN
      NEAREST_NEIGHBOR
      SMOOTH_BRESENHAM
      SMART_BICUBIC
      SMART_BICUBIC_DILATE
      BICUBIC
      MAX_INVALID
   End Enum

   Public Enum OcrFormatSpecifier
      OCR_FORMAT_WORDS
      OCR_FORMAT_LINES
   End Enum

   Public Enum OcrModeSpecifier
      OCRMODE_ACCURATE
      OCRMODE_BALANCED
      OCRMODE_FAST
   End Enum

   Public Enum OCRZoneTypeSpecifier
      ZONETYPE_OCR
      ZONETYPE_ICR
      ZONETYPE_BARCODE
   End Enum

   Public Enum OcrDictionaryType
      OCRDICT_STD_LANG
      OCRDICT_USER
   End Enum

   ' Availability of these options depend on CVWin version & license.dat
   Public Enum PdfSecurityFeature
      ''' <summary>
      ''' Each permission is a separate bit, so a permission set is their Or. For example,
      ''' ALLOW_PRINT Or COPY_EXTRACT is 5, and (5 And MODIFY_CONTENTS) is 0.
      ''' </summary>
      ALLOW_PRINT = 1
      MODIFY_CONTENTS = 2
      COPY_EXTRACT = 4
      ADD_MODIFY = 8
      FILL_FORMS = 16
      EXTRACT = 32
      ASSEMBLE = 64
      PRINT_GOOD = 128
   End Enum

   Public Enum ServicePostAction
      SVC_DELETE ' Delete compressed files
      SVC_MOVE   ' Move compressed files to a predefined folder
   End Enum

   Public Enum MRCDocTypeSpecifier
      MRCDOC_GENERAL
      MRCDOC_FAX
      MRCDOC_LEGAL
      MRCDOC_MAGAZINE
      MRCDOC_MEMO
      MRCDOC_NEWSPAPER
      MRCDOC_MANUAL
      MRCDOC_SPREADSHEET
      MRCDOC_CHECK
      MRCDOC_INVOICE
      MRCDOC_LOAN
   End Enum

   ''' <summary>
   ''' This equals the eleven members of MRCDocTypeSpecifier, 0 through 10. It does not update
   ''' itself when a member is added.
   ''' </summary>
   Public Const nMRCDocTypes As Short = 11

   Public Enum MRCAppSpecifier
      MRCAPP_GENERAL
      MRCAPP_SCREEN
      MRCAPP_PREPRESS
      MRCAPP_PRESS
      MRCAPP_ARCHIVE ' Available only in PDF Compressor Desktop
   End Enum

   ''' <summary>
   ''' This equals the five members of MRCAppSpecifier. As with the document-type count, it must
   ''' change by hand when that enumeration does.
   ''' </summary>
   Public Const nMRCAppTypes As Short = 5

   Public Enum PdfATypeSpecifier
      PDFA_NONE
      PDFA_1B
      PDFA_1A ' Available only in PDF Compressor Desktop
   End Enum

   Public Enum PdfA_CMYKColorProfileSpecifier
      ''' <summary>
      ''' The only member is -1, so any profile value of 0 or above has no name in this enumeration.
      ''' </summary>
      PDFA_CMYKCOLORPROFILE_UNKNOWN = -1
   End Enum

   Public Enum PdfA_RGBColorProfileSpecifier
      PDFA_RGBCOLORPROFILE_SRGB
      PDFA_RGBCOLORPROFILE_ADOBE
      PDFA_RGBCOLORPROFILE_APPLE
      PDFA_RGBCOLORPROFILE_COLORMATCH
   End Enum

   Public Const TIMEFORMAT_AMPM As String = "hh:Nn AMPM"
   Public Const TIMEFORMAT_24HR As String = "Hh:Nn"

   Public Enum CompressionValueSliders
      CSLD_GREYSCALE
      CSLD_COLOR
      CSLD_MRC_QUALITY
      CSLD_MRC_CONTRAST
   End Enum

   Public Enum DTLicenseErrorCodes
      DT_LICERR_OK = 0
      DT_LICENSE_VIOLATION = 1
      DT_REGISTRY_ERROR = 2
      DT_FILE_ERROR = 3

      ''' <summary>
      ''' The license codes run without gaps from 0 to 24, and every value is written out
      ''' explicitly.
      ''' </summary>
      DT_LICERR_LICENSE_EXPIRED = 4
      DT_LICERR_NO_MORE_UNITS_TO_CONSUME = 5
      DT_LICERR_NOT_ENOUGH_UNITS_TO_CONSUME = 6
      DT_LICERR_FILE_TOO_BIG = 7
      DT_LICERR_DATA_LOAD_FAILED = 8
      DT_LICERR_DATA_WRITE_FAILED = 9
      DT_LICERR_LICENSE_NOT_FOUND = 10
      DT_LICERR_LICENSE_INVALID = 11
      DT_LICERR_INSTALL_FILE_NOT_FOUND = 12
      DT_LICERR_INSTALL_FILE_CANNOT_OPEN = 13
      DT_LICERR_INSTALL_FILE_CORRUPT = 14
      DT_LICERR_CLOCK_TAMPERING_DETECTED = 15
      DT_LICERR_NONSEQUENTIAL_UPGRADE = 16
      DT_LICERR_LICENSE_ALREADY_INSTALLED = 17
      DT_LICERR_MGR_CTRUPDATE = 18
      DT_LICERR_LIC_CTRUPDATE = 19
      DT_LICERR_LIC_NOTOK = 20
      DT_LICERR_MGR_NOTOK = 21
      DT_LICERR_OTHER_ERROR = 22
      DT_LICERR_INCORRECT_HOSTID = 23
      DT_LICERR_USAGE_LOG = 24
   End Enum

   Public Enum SecurityModelSpecifier
      CV_NO_SECURITY = 0
      CV_PRIVILEGE_SECURITY
      CV_NEWLOCK_SECURITY
      CV_DATELOCK_SECURITY
      CV_NODELOCK_UNDATED_SECURITY
      CV_NODELOCK_DATED_SECURITY
      ''' <summary>
      ''' The explicit 6 is the same value the implicit numbering would assign after
      ''' CV_NODELOCK_DATED_SECURITY = 5.
      ''' </summary>
      CV_HASP_SECURITY = 6
   End Enum

   ' Availability of the following depends on CVWin license
   Public Const DT_USE_NODELOCK As Integer = &H1   ' 0001
   ''' <summary>
   ''' Each DT_ flag, from the nodelock bit above through DT_ENABLE_BARCODE, is a distinct single
   ''' bit. A capability mask combines them with Or and tests one with (mask And flag) &lt;&gt; 0.
   ''' For example, DT_ENABLE_OCR Or DT_ENABLE_JBIG2 is &amp;H4400, or 17408.
   ''' </summary>
   Public Const DT_USE_MAXDOCSIZE As Integer = &H2   ' 0002
   Public Const DT_USE_DAILYMAX As Integer = &H4   ' 0004
   Public Const DT_USE_MONTHLYMAX As Integer = &H8   ' 0008
   Public Const DT_USE_YEARLYMAX As Integer = &H10  ' 0016
   Public Const DT_USE_AUXILIARY As Integer = &H20  ' 0032
   Public Const DT_USE_PAGELIMIT As Integer = &H40  ' 0064
   Public Const DT_USE_TIMELIMIT As Integer = &H80  ' 0128   ' Not supported
   Public Const DT_EVAL_LICENSE As Integer = &H100 ' 0256
   Public Const DT_BATCH_LICENSE As Integer = &H200 ' 0512
   Public Const DT_ENABLE_OCR As Integer = &H400 ' 1024
   Public Const DT_ENABLE_NETWORK As Integer = &H800 ' 2048
   Public Const DT_USE_VALIDITY_PERIOD As Integer = &H1000 ' 4096
   Public Const DT_USE_WATERMARK As Integer = &H2000 ' 8192
   Public Const DT_ENABLE_JBIG2 As Integer = &H4000 ' 16384
   ''' <summary>
   ''' A hex literal without a type suffix is a 32-bit Integer in Visual Basic, so &amp;H8000 is the
   ''' positive value 32768 here and not a negative Short.
   ''' </summary>
   Public Const DT_USE_SEMAPHORE As Integer = &H8000 ' 32768

   ''' <summary>
   ''' These and the following bits are above the Short range, so any mask holding them must be an
   ''' Integer.
   ''' </summary>
   Public Const DT_DISABLE_JPX As Integer = &H10000 ' 0x00010000
   Public Const DT_DISABLE_MRC As Integer = &H20000 ' 0x00020000

   Public Const DT_ENABLE_ICR As Integer = &H40000
   Public Const DT_ENABLE_BARCODE As Integer = &H80000

   ' License Capability related constants
   Public Const CVPROD_XLVIEWER As Integer = 1
   ''' <summary>
   ''' The product constants are also single bits. The values 64 and 512 are not used among them, so
   ''' each constant still tests as its own bit within a combined value.
   ''' </summary>
   Public Const CVPROD_LITEVIEWER As Integer = 2
   Public Const CVPROD_FREEVIEWER As Integer = 4
   Public Const CVPROD_PDFCOMPRESSOR As Integer = 8
   Public Const CVPROD_PDFMAESTRO As Integer = 16
   Public Const CVPROD_PDFCOMPRESSOR_DESKTOP As Integer = 32
   Public Const CVPROD_COMPRESSION_API As Integer = 128
   Public Const TRAPEZE As Integer = 256
   Public Const CVPROD_DOCARCHIVER As Integer = 1024

   ''' <summary>
   ''' The license modes are sequential values rather than bits, so they are compared by equality
   ''' and not combined.
   ''' </summary>
   Public Const DT_LICMODE_ORIGINAL As Integer = 0
   Public Const DT_LICMODE_UPGRADE As Integer = 1
   Public Const DT_LICMODE_REPLACE As Integer = 2

   Public Const IDGRABBERFORM_EMAILLABEL_TOP_DEFAULT As Short = 2040

#End Region

#Region " API constants " 
   ' Constants related to return codes from higher-level GUI DLL (PdfGuiDT)

   Public Enum APIErr
      ''' <summary>
      ''' The return codes run without gaps from 0 to 36, so a code can index a table of 37 entries.
      ''' </summary>
      NO_ERROR = 0
      UNKNOWN_ERROR = 1

      UNINITIALIZED_WRITER = 2
      COULD_NOT_OPEN_OUTPUT = 3
      COULD_NOT_OPEN_INPUT = 4
      INPUT_NOT_BILEVEL = 5
      INPUT_CORRUPTED = 6
      INPUT_UNKNOWN_FORMAT = 7
      COULD_NOT_CLOSE_OUTPUT = 8
      INVALID_OPTIONS = 9
      EMPTY_FILE = 10
      NO_MEM = 11

      LICENSE_NOT_FOUND = 12
      LICENSE_EXPIRED = 13
      LICENSE_INSUFFICIENT = 14
      LICENSE_WRONG_HOSTID = 15
      LICENSE_VIOLATION = 16
      LICENSE_GENERAL_ERROR = 17
      LICENSE_AMBIGUOUS_MODEL = 18
      DONGLE_MAXED_OUT = 19
      DONGLE_BATTERY_DEAD = 20
      REGISTRY_ERROR = 21

      BAD_MAGIC_NUMBER = 22
      NON_STREAM_INPUT = 23
      O_ERROR = 24
      DOC_TOO_LONG = 25
      BAD_PARAM = 26
      EVAL_DOESNT_SUPPORT = 27
      OUT_OF_DISK_SPACE = 28
      CV_GENERATED_PDF = 29
      INVALID_CONFIG_FILE = 30
      OUTPUT_NAME_TOO_LONG = 31
      DAMAGED_INSTALLATION = 32
      LICENSE_USAGE_LOG_ERROR = 33
      OUTPUT_SIZE_TOO_LARGE = 34

      STOP_BY_CVWIN = 35

      PREPROCESS_DIB_ERROR = 36

      ''' <summary>
      ''' With no explicit value, TOTAL_ERRORS becomes 37, one more than PREPROCESS_DIB_ERROR. It
      ''' therefore equals the number of codes above it, as long as they stay consecutive from 0.
      ''' </summary>
      TOTAL_ERRORS
   End Enum

#End Region

#Region " General constants"

   ''' <summary>
   ''' This is the Windows API MAX_PATH limit of 260 characters, which includes the terminating
   ''' null.
   ''' </summary>
   Public Const MAX_PATH As Short = 260

#End Region

End Module
