Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PdfGuiDT.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property btn_back_f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_back_f1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_back_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_back_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_begin_f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_begin_f1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_begin_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_begin_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_next_f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_next_f1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_next_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_next_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CompressionBatteryLevel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CompressionBatteryLevel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property entryscreen_bkgd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("entryscreen_bkgd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_bkgd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("footer_bkgd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_bkgd1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("footer_bkgd1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FullOptionsPanel_f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FullOptionsPanel_f1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FullOptionsPanel_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FullOptionsPanel_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mainpanel_bkgd_tall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mainpanel_bkgd_tall", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property meter_bkgd_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("meter_bkgd_green", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property meter_bkgd_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("meter_bkgd_red", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property meter_outline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("meter_outline", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pdfgui_splash_2008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pdfgui_splash_2008", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property QuickRunWizard_f1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QuickRunWizard_f1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property QuickRunWizard_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QuickRunWizard_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RunJob() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RunJob", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RunJob_f2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RunJob_f2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RunJob_f3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RunJob_f3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S_ACROBAT_VERSION() As String
            Get
                Return ResourceManager.GetString("S_ACROBAT_VERSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ACROBAT_VERSION_BASELINE() As String
            Get
                Return ResourceManager.GetString("S_ACROBAT_VERSION_BASELINE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ADD_FOOTER() As String
            Get
                Return ResourceManager.GetString("S_ADD_FOOTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ADD_HEADER() As String
            Get
                Return ResourceManager.GetString("S_ADD_HEADER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ALL_PAGES() As String
            Get
                Return ResourceManager.GetString("S_ALL_PAGES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ANNOTATION_DIMENSION_BOTTOM() As String
            Get
                Return ResourceManager.GetString("S_ANNOTATION_DIMENSION_BOTTOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ANNOTATION_DIMENSION_TOP() As String
            Get
                Return ResourceManager.GetString("S_ANNOTATION_DIMENSION_TOP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ANNOTATION_FORMAT_PREFIX() As String
            Get
                Return ResourceManager.GetString("S_ANNOTATION_FORMAT_PREFIX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ANNOTATION_FORMAT_STYLE() As String
            Get
                Return ResourceManager.GetString("S_ANNOTATION_FORMAT_STYLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ANNOTATION_FORMAT_TEXT() As String
            Get
                Return ResourceManager.GetString("S_ANNOTATION_FORMAT_TEXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ANNOTATIONS_NOTICE_EVAL() As String
            Get
                Return ResourceManager.GetString("S_ANNOTATIONS_NOTICE_EVAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_APPLY_SETTINGS_UNIVERSALLY_Q() As String
            Get
                Return ResourceManager.GetString("S_APPLY_SETTINGS_UNIVERSALLY_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_APPLY_TO_EXISTING_COMP_WFOLDERS() As String
            Get
                Return ResourceManager.GetString("S_APPLY_TO_EXISTING_COMP_WFOLDERS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_APPLY_TO_EXISTING_DECOMP_WFOLDERS() As String
            Get
                Return ResourceManager.GetString("S_APPLY_TO_EXISTING_DECOMP_WFOLDERS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ARE_YOU_SURE() As String
            Get
                Return ResourceManager.GetString("S_ARE_YOU_SURE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUDIT_LOG_PATH_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_AUDIT_LOG_PATH_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUTO_THRESHOLD_DEACTIVATED() As String
            Get
                Return ResourceManager.GetString("S_AUTO_THRESHOLD_DEACTIVATED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUTO_THRESHOLD_LONG_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_AUTO_THRESHOLD_LONG_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUTO_THRESHOLD_OFF_FOR_ALL() As String
            Get
                Return ResourceManager.GetString("S_AUTO_THRESHOLD_OFF_FOR_ALL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUTO_THRESHOLD_SHORT_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_AUTO_THRESHOLD_SHORT_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUTOMATIC() As String
            Get
                Return ResourceManager.GetString("S_AUTOMATIC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_AUXILIARY_LICENSE_COUNTER_CORRUPT() As String
            Get
                Return ResourceManager.GetString("S_AUXILIARY_LICENSE_COUNTER_CORRUPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BATCH_ERROR_LOG_PATH_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_BATCH_ERROR_LOG_PATH_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BATES_STAMP() As String
            Get
                Return ResourceManager.GetString("S_BATES_STAMP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BATES_STAMP_BASE_CHANGE_PROMPT() As String
            Get
                Return ResourceManager.GetString("S_BATES_STAMP_BASE_CHANGE_PROMPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BATES_STAMP_LIST_FORMAT() As String
            Get
                Return ResourceManager.GetString("S_BATES_STAMP_LIST_FORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BEGIN_NEW_JOB_Q() As String
            Get
                Return ResourceManager.GetString("S_BEGIN_NEW_JOB_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BICUBIC() As String
            Get
                Return ResourceManager.GetString("S_BICUBIC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BILINEAR() As String
            Get
                Return ResourceManager.GetString("S_BILINEAR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_BROWSER_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("S_BROWSER_NOT_FOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CANNOT_FIND() As String
            Get
                Return ResourceManager.GetString("S_CANNOT_FIND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CBITEM_BITONAL() As String
            Get
                Return ResourceManager.GetString("S_CBITEM_BITONAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CBITEM_BLACK() As String
            Get
                Return ResourceManager.GetString("S_CBITEM_BLACK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CBITEM_BLACK_AND_WHITE() As String
            Get
                Return ResourceManager.GetString("S_CBITEM_BLACK_AND_WHITE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CBITEM_COLOR() As String
            Get
                Return ResourceManager.GetString("S_CBITEM_COLOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CBITEM_GREYSCALE() As String
            Get
                Return ResourceManager.GetString("S_CBITEM_GREYSCALE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CHANGE_STARTING_NUMBER() As String
            Get
                Return ResourceManager.GetString("S_CHANGE_STARTING_NUMBER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CHOOSE_WHAT_TO_COMPRESS() As String
            Get
                Return ResourceManager.GetString("S_CHOOSE_WHAT_TO_COMPRESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CHOOSE_WHAT_TO_DECOMPRESS() As String
            Get
                Return ResourceManager.GetString("S_CHOOSE_WHAT_TO_DECOMPRESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CLEAR_CONFIGURATION_Q() As String
            Get
                Return ResourceManager.GetString("S_CLEAR_CONFIGURATION_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CLOSING_TAG_DID_NOT_MATCH() As String
            Get
                Return ResourceManager.GetString("S_CLOSING_TAG_DID_NOT_MATCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CM() As String
            Get
                Return ResourceManager.GetString("S_CM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COMPRESS() As String
            Get
                Return ResourceManager.GetString("S_COMPRESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COMPRESSION() As String
            Get
                Return ResourceManager.GetString("S_COMPRESSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COMPRESSOR_BATTERY() As String
            Get
                Return ResourceManager.GetString("S_COMPRESSOR_BATTERY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIGURATION_DATA_FILES() As String
            Get
                Return ResourceManager.GetString("S_CONFIGURATION_DATA_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_BEGIN_NEW_JOB() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_BEGIN_NEW_JOB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_CLEAR_DOCLIST() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_CLEAR_DOCLIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_LOAD_CONFIGURATION() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_LOAD_CONFIGURATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_REMOVE_FOLDERS() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_REMOVE_FOLDERS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_REVERT_TO_FACTORY() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_REVERT_TO_FACTORY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_REVERT_TO_SAVED() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_REVERT_TO_SAVED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_SAVE_SETTINGS() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_SAVE_SETTINGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_TURNOFF_2D_OCR() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_TURNOFF_2D_OCR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_TURNOFF_OCRZONES() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_TURNOFF_OCRZONES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_TURNOFF_SUPERACCURATE_2D_OCR() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_TURNOFF_SUPERACCURATE_2D_OCR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONFIRM_TURNOFF_SUPERACCURATE_OCR() As String
            Get
                Return ResourceManager.GetString("S_CONFIRM_TURNOFF_SUPERACCURATE_OCR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CONTACT_SOLNELIN() As String
            Get
                Return ResourceManager.GetString("S_CONTACT_SOLNELIN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COPYRIGHT() As String
            Get
                Return ResourceManager.GetString("S_COPYRIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COULD_NOT_ADD_ITEM() As String
            Get
                Return ResourceManager.GetString("S_COULD_NOT_ADD_ITEM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COULD_NOT_CREATE_BATCH() As String
            Get
                Return ResourceManager.GetString("S_COULD_NOT_CREATE_BATCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COULD_NOT_CREATE_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_COULD_NOT_CREATE_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_COULD_NOT_RUN_JOB() As String
            Get
                Return ResourceManager.GetString("S_COULD_NOT_RUN_JOB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CREATE_NEW_FOLDER_Q() As String
            Get
                Return ResourceManager.GetString("S_CREATE_NEW_FOLDER_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CURRENT_PAGE_OF_N() As String
            Get
                Return ResourceManager.GetString("S_CURRENT_PAGE_OF_N", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CUSTOM() As String
            Get
                Return ResourceManager.GetString("S_CUSTOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CUSTOM_STAMP_LIST_FORMAT() As String
            Get
                Return ResourceManager.GetString("S_CUSTOM_STAMP_LIST_FORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CUSTOM_TEXT() As String
            Get
                Return ResourceManager.GetString("S_CUSTOM_TEXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ELBEVAN_LICENSE_ERROR() As String
            Get
                Return ResourceManager.GetString("S_ELBEVAN_LICENSE_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_CVWIN_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("S_CVWIN_NOT_FOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DAILY_LICENSE_COUNTER_CORRUPT() As String
            Get
                Return ResourceManager.GetString("S_DAILY_LICENSE_COUNTER_CORRUPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATE_STAMP() As String
            Get
                Return ResourceManager.GetString("S_DATE_STAMP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATE_STAMP_LIST_FORMAT() As String
            Get
                Return ResourceManager.GetString("S_DATE_STAMP_LIST_FORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_D_M_YY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_D_M_YY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_D_M_YYYY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_D_M_YYYY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_DD_MM_YY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_DD_MM_YY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_DD_MM_YYYY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_DD_MM_YYYY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_M_D() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_M_D", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_M_D_YY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_M_D_YY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_M_D_YYYY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_M_D_YYYY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_MM_DD_YY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_MM_DD_YY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_MM_DD_YYYY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_MM_DD_YYYY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_MM_YY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_MM_YY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_MM_YYYY() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_MM_YYYY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_YY_MM_DD() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_YY_MM_DD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DATESTYLE_YYYY_MM_DD() As String
            Get
                Return ResourceManager.GetString("S_DATESTYLE_YYYY_MM_DD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DECOMPRESS() As String
            Get
                Return ResourceManager.GetString("S_DECOMPRESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DECOMPRESSION() As String
            Get
                Return ResourceManager.GetString("S_DECOMPRESSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DEFAULT() As String
            Get
                Return ResourceManager.GetString("S_DEFAULT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DESTINATION_CANNOT_BE_CHILD() As String
            Get
                Return ResourceManager.GetString("S_DESTINATION_CANNOT_BE_CHILD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DESTINATION_FILE() As String
            Get
                Return ResourceManager.GetString("S_DESTINATION_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DESTINATION_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_DESTINATION_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DESTINATION_FOLDER_MUST_BE_DIFFERENT() As String
            Get
                Return ResourceManager.GetString("S_DESTINATION_FOLDER_MUST_BE_DIFFERENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DESTINATION_PATH_CANNOT_BE_BLANK() As String
            Get
                Return ResourceManager.GetString("S_DESTINATION_PATH_CANNOT_BE_BLANK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_DRAG_DROP_ERROR() As String
            Get
                Return ResourceManager.GetString("S_DRAG_DROP_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EDITION() As String
            Get
                Return ResourceManager.GetString("S_EDITION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EMPTY_STRING() As String
            Get
                Return ResourceManager.GetString("S_EMPTY_STRING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ERROR() As String
            Get
                Return ResourceManager.GetString("S_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ERROR_CODE() As String
            Get
                Return ResourceManager.GetString("S_ERROR_CODE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ERROR_READING_CONFIG_FILE() As String
            Get
                Return ResourceManager.GetString("S_ERROR_READING_CONFIG_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ERROR_WRITING_ANNOTATION_FILE() As String
            Get
                Return ResourceManager.GetString("S_ERROR_WRITING_ANNOTATION_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ERROR_WRITING_CONFIG_FILE() As String
            Get
                Return ResourceManager.GetString("S_ERROR_WRITING_CONFIG_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ERROR_WRITING_WF_CONFIG_FILE() As String
            Get
                Return ResourceManager.GetString("S_ERROR_WRITING_WF_CONFIG_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVAL_EXPIRATION_LABEL1() As String
            Get
                Return ResourceManager.GetString("S_EVAL_EXPIRATION_LABEL1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVAL_EXPIRATION_LABEL2() As String
            Get
                Return ResourceManager.GetString("S_EVAL_EXPIRATION_LABEL2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVAL_EXPIRATION_LABEL3() As String
            Get
                Return ResourceManager.GetString("S_EVAL_EXPIRATION_LABEL3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVAL_EXPIRATION_LABEL4() As String
            Get
                Return ResourceManager.GetString("S_EVAL_EXPIRATION_LABEL4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVALCOPY_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_EVALCOPY_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVALMODE_PAGE_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_EVALMODE_PAGE_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVALMODE_SIMPLE_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_EVALMODE_SIMPLE_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVALMODE_STANDARD_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_EVALMODE_STANDARD_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EVEN_PAGES() As String
            Get
                Return ResourceManager.GetString("S_EVEN_PAGES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EXISTING() As String
            Get
                Return ResourceManager.GetString("S_EXISTING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_EXPIRES() As String
            Get
                Return ResourceManager.GetString("S_EXPIRES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FATAL_ERROR() As String
            Get
                Return ResourceManager.GetString("S_FATAL_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FILE() As String
            Get
                Return ResourceManager.GetString("S_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FILE_ERROR() As String
            Get
                Return ResourceManager.GetString("S_FILE_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FILE_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_FILE_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FILE_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_FILE_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FILE_PROPERTIES() As String
            Get
                Return ResourceManager.GetString("S_FILE_PROPERTIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FILES() As String
            Get
                Return ResourceManager.GetString("S_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOLDER_COMPRESSION_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_FOLDER_COMPRESSION_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOLDER_DECOMPRESSION_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_FOLDER_DECOMPRESSION_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOLDER_LISTITEM() As String
            Get
                Return ResourceManager.GetString("S_FOLDER_LISTITEM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOLDER_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_FOLDER_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOLDER_PROPERTIES() As String
            Get
                Return ResourceManager.GetString("S_FOLDER_PROPERTIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOLDERS() As String
            Get
                Return ResourceManager.GetString("S_FOLDERS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOOTER_ITEM_PROPERTIES() As String
            Get
                Return ResourceManager.GetString("S_FOOTER_ITEM_PROPERTIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FOOTER_LIST() As String
            Get
                Return ResourceManager.GetString("S_FOOTER_LIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_COMP_DOCLIST_TITLE() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_COMP_DOCLIST_TITLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_COMP_EXPLANATION() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_COMP_EXPLANATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_COMP_FOLDER_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_COMP_FOLDER_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_COMP_HEADING() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_COMP_HEADING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_DECOMP_DOCLIST_TITLE() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_DECOMP_DOCLIST_TITLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_DECOMP_EXPLANATION() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_DECOMP_EXPLANATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_DECOMP_FOLDER_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_DECOMP_FOLDER_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FRMEXPLORER_DECOMP_HEADING() As String
            Get
                Return ResourceManager.GetString("S_FRMEXPLORER_DECOMP_HEADING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_ALL_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_ALL_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_BITONAL() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_BITONAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_BMP_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_BMP_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_COLOR_GREYSCALE() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_COLOR_GREYSCALE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_CONFIGURATION_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_CONFIGURATION_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_GIF_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_GIF_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_IMAGE_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_IMAGE_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_JPEG_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_JPEG_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_LOG_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_LOG_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_PDF_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_PDF_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_FTYPE_TIFF_FILES() As String
            Get
                Return ResourceManager.GetString("S_FTYPE_TIFF_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_GENERIC_FORMAT_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("S_GENERIC_FORMAT_DESCRIPTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_HEADER_ITEM_PROPERTIES() As String
            Get
                Return ResourceManager.GetString("S_HEADER_ITEM_PROPERTIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_HEADER_LIST() As String
            Get
                Return ResourceManager.GetString("S_HEADER_LIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_HEIGHT() As String
            Get
                Return ResourceManager.GetString("S_HEIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_HELP_FILE_PATH() As String
            Get
                Return ResourceManager.GetString("S_HELP_FILE_PATH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_HIGH_ENCRYPTION_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("S_HIGH_ENCRYPTION_DESCRIPTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_EMAIL() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_EMAIL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_NOTICE1() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_NOTICE1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_NOTICE2() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_NOTICE2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_STR1() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_STR1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_STR2() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_STR2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_STR3() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_STR3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_IDGRABBER_TITLE() As String
            Get
                Return ResourceManager.GetString("S_IDGRABBER_TITLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INCHES() As String
            Get
                Return ResourceManager.GetString("S_INCHES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INCOMPATIBLE_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_INCOMPATIBLE_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INPUT_ERROR() As String
            Get
                Return ResourceManager.GetString("S_INPUT_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INSERT_BLANK_ANNOTATION() As String
            Get
                Return ResourceManager.GetString("S_INSERT_BLANK_ANNOTATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_COLORSPACE_TREATMENT() As String
            Get
                Return ResourceManager.GetString("S_INVALID_COLORSPACE_TREATMENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_DESTINATION_FILE_TYPE() As String
            Get
                Return ResourceManager.GetString("S_INVALID_DESTINATION_FILE_TYPE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_DESTINATION_PATH() As String
            Get
                Return ResourceManager.GetString("S_INVALID_DESTINATION_PATH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_FILE() As String
            Get
                Return ResourceManager.GetString("S_INVALID_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_FILENAME() As String
            Get
                Return ResourceManager.GetString("S_INVALID_FILENAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_FILENAME_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_INVALID_FILENAME_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_INPUT_FILE() As String
            Get
                Return ResourceManager.GetString("S_INVALID_INPUT_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_INPUT_TYPES() As String
            Get
                Return ResourceManager.GetString("S_INVALID_INPUT_TYPES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_INVALID_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_SELECTION() As String
            Get
                Return ResourceManager.GetString("S_INVALID_SELECTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_INVALID_SOURCE_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_INVALID_SOURCE_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_JOB_STARTED() As String
            Get
                Return ResourceManager.GetString("S_JOB_STARTED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_KEYNAME_CANNOT_BE_BLANK() As String
            Get
                Return ResourceManager.GetString("S_KEYNAME_CANNOT_BE_BLANK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_KEYNAME_CANNOT_CONTAIN_PUNCTUATION() As String
            Get
                Return ResourceManager.GetString("S_KEYNAME_CANNOT_CONTAIN_PUNCTUATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_KILL_PROCESS_Q() As String
            Get
                Return ResourceManager.GetString("S_KILL_PROCESS_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_DEFAULT_CODE() As String
            Get
                Return ResourceManager.GetString("S_LANG_DEFAULT_CODE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_DEFAULT_NAME() As String
            Get
                Return ResourceManager.GetString("S_LANG_DEFAULT_NAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_ENGLISH() As String
            Get
                Return ResourceManager.GetString("S_LANG_ENGLISH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_FRENCH() As String
            Get
                Return ResourceManager.GetString("S_LANG_FRENCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_GERMAN() As String
            Get
                Return ResourceManager.GetString("S_LANG_GERMAN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_ITALIAN() As String
            Get
                Return ResourceManager.GetString("S_LANG_ITALIAN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANG_SPANISH() As String
            Get
                Return ResourceManager.GetString("S_LANG_SPANISH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LANGUAGE_DICTIONARY_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_LANGUAGE_DICTIONARY_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LICENSE_INFO_INACCESSIBLE() As String
            Get
                Return ResourceManager.GetString("S_LICENSE_INFO_INACCESSIBLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LICENSE_INFO_UNAVAILABLE() As String
            Get
                Return ResourceManager.GetString("S_LICENSE_INFO_UNAVAILABLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LICENSE_INFORMATION() As String
            Get
                Return ResourceManager.GetString("S_LICENSE_INFORMATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LICENSE_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("S_LICENSE_NOT_FOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LICENSE_READ_ERROR() As String
            Get
                Return ResourceManager.GetString("S_LICENSE_READ_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LOAD_CONFIGURATION_FILE() As String
            Get
                Return ResourceManager.GetString("S_LOAD_CONFIGURATION_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LOCALIZED_SCHEDULE() As String
            Get
                Return ResourceManager.GetString("S_LOCALIZED_SCHEDULE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LOGFILE_PATH_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_LOGFILE_PATH_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_LOW_ENCRYPTION_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("S_LOW_ENCRYPTION_DESCRIPTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MISSING_FOLDERS() As String
            Get
                Return ResourceManager.GetString("S_MISSING_FOLDERS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MODIFY_DESTINATION_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_MODIFY_DESTINATION_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MODIFY_EXISTING_WF_Q() As String
            Get
                Return ResourceManager.GetString("S_MODIFY_EXISTING_WF_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MODIFY_ITEM_Q() As String
            Get
                Return ResourceManager.GetString("S_MODIFY_ITEM_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MODIFY_WF_SETTINGS() As String
            Get
                Return ResourceManager.GetString("S_MODIFY_WF_SETTINGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MONITOR_PROGRAM() As String
            Get
                Return ResourceManager.GetString("S_MONITOR_PROGRAM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MONTHLY_LICENSE_COUNTER_CORRUPT() As String
            Get
                Return ResourceManager.GetString("S_MONTHLY_LICENSE_COUNTER_CORRUPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MULTITHREADING_DISABLED() As String
            Get
                Return ResourceManager.GetString("S_MULTITHREADING_DISABLED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SELECT_A_LANGUAGE() As String
            Get
                Return ResourceManager.GetString("S_MUST_SELECT_A_LANGUAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SELECT_FILE_FORMAT() As String
            Get
                Return ResourceManager.GetString("S_MUST_SELECT_FILE_FORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_DESTINATION_FILE() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_DESTINATION_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_DESTINATION_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_DESTINATION_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_ERROR_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_ERROR_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_FULL_PATH() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_FULL_PATH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_LOGFILE_PATH() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_LOGFILE_PATH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_MOVE_TO_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_MOVE_TO_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_PATH() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_PATH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_SOURCE_FILE() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_SOURCE_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_MUST_SPECIFY_SOURCE_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_MUST_SPECIFY_SOURCE_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NEAREST_NEIGHBOR() As String
            Get
                Return ResourceManager.GetString("S_NEAREST_NEIGHBOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NEW() As String
            Get
                Return ResourceManager.GetString("S_NEW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO() As String
            Get
                Return ResourceManager.GetString("S_NO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_DECOMPRESSION_ITEMS_SELECTED() As String
            Get
                Return ResourceManager.GetString("S_NO_DECOMPRESSION_ITEMS_SELECTED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_DESTINATION_FILE_SPECIFIED() As String
            Get
                Return ResourceManager.GetString("S_NO_DESTINATION_FILE_SPECIFIED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_FORMATS_SELECTED() As String
            Get
                Return ResourceManager.GetString("S_NO_FORMATS_SELECTED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_ITEMS_SELECTED() As String
            Get
                Return ResourceManager.GetString("S_NO_ITEMS_SELECTED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_SOURCE_FILE_SPECIFIED() As String
            Get
                Return ResourceManager.GetString("S_NO_SOURCE_FILE_SPECIFIED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_WF_SELECTED() As String
            Get
                Return ResourceManager.GetString("S_NO_WF_SELECTED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NO_WF_SELECTED_CLEARED() As String
            Get
                Return ResourceManager.GetString("S_NO_WF_SELECTED_CLEARED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NONE() As String
            Get
                Return ResourceManager.GetString("S_NONE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NOT_APPLICABLE() As String
            Get
                Return ResourceManager.GetString("S_NOT_APPLICABLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NOTHING_TO_COMPRESS() As String
            Get
                Return ResourceManager.GetString("S_NOTHING_TO_COMPRESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NOTHING_TO_DECOMPRESS() As String
            Get
                Return ResourceManager.GetString("S_NOTHING_TO_DECOMPRESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NOTHING_TO_PROCESS() As String
            Get
                Return ResourceManager.GetString("S_NOTHING_TO_PROCESS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_NUM_FOLDERS() As String
            Get
                Return ResourceManager.GetString("S_NUM_FOLDERS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_OCR_NOT_INSTALLED_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_OCR_NOT_INSTALLED_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_OCR_OPTION_CONFLICT() As String
            Get
                Return ResourceManager.GetString("S_OCR_OPTION_CONFLICT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_ODD_PAGES() As String
            Get
                Return ResourceManager.GetString("S_ODD_PAGES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_OVERALL_FOOTER_SETTINGS() As String
            Get
                Return ResourceManager.GetString("S_OVERALL_FOOTER_SETTINGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_OVERALL_HEADER_SETTINGS() As String
            Get
                Return ResourceManager.GetString("S_OVERALL_HEADER_SETTINGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_OVERWRITE_UNCHECK_WARNING() As String
            Get
                Return ResourceManager.GetString("S_OVERWRITE_UNCHECK_WARNING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGE_COUNTER_NOTICE_STR1() As String
            Get
                Return ResourceManager.GetString("S_PAGE_COUNTER_NOTICE_STR1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGE_COUNTER_NOTICE_STR2() As String
            Get
                Return ResourceManager.GetString("S_PAGE_COUNTER_NOTICE_STR2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGE_STAMP_LIST_FORMAT() As String
            Get
                Return ResourceManager.GetString("S_PAGE_STAMP_LIST_FORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGECOUNTER_CAPTION() As String
            Get
                Return ResourceManager.GetString("S_PAGECOUNTER_CAPTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGESTYLE_M_OF_N() As String
            Get
                Return ResourceManager.GetString("S_PAGESTYLE_M_OF_N", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGESTYLE_PAGE_M() As String
            Get
                Return ResourceManager.GetString("S_PAGESTYLE_PAGE_M", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGESTYLE_PAGE_M_OF_N() As String
            Get
                Return ResourceManager.GetString("S_PAGESTYLE_PAGE_M_OF_N", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PAGESTYLE_PAGE_NUMBER() As String
            Get
                Return ResourceManager.GetString("S_PAGESTYLE_PAGE_NUMBER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_ALL_COPY_EXTRACTION() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_ALL_COPY_EXTRACTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_ALLOW_HIRES_PRINTING() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_ALLOW_HIRES_PRINTING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_ALLOW_LOWRES_PRINTING() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_ALLOW_LOWRES_PRINTING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_ALLOW_PRINTING() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_ALLOW_PRINTING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_DISALLOW_PRINTING() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_DISALLOW_PRINTING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_LIMITED_EXTRACTION() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_LIMITED_EXTRACTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PERMISSIONS_NO_COPY_EXTRACTION() As String
            Get
                Return ResourceManager.GetString("S_PERMISSIONS_NO_COPY_EXTRACTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PORTIONS_COPYRIGHT() As String
            Get
                Return ResourceManager.GetString("S_PORTIONS_COPYRIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PRODUCT_NAME() As String
            Get
                Return ResourceManager.GetString("S_PRODUCT_NAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROGRAM_ERROR() As String
            Get
                Return ResourceManager.GetString("S_PROGRAM_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROMPT_CREATE_DESTINATION_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_PROMPT_CREATE_DESTINATION_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROMPT_CREATE_ERROR_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_PROMPT_CREATE_ERROR_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROMPT_CREATE_MOVE_TO_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_PROMPT_CREATE_MOVE_TO_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROMPT_OVERRIDE_WF_SCHEDULE() As String
            Get
                Return ResourceManager.GetString("S_PROMPT_OVERRIDE_WF_SCHEDULE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROMPT_REMOVE_ITEMS() As String
            Get
                Return ResourceManager.GetString("S_PROMPT_REMOVE_ITEMS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_PROMPT_REPLACE_EXISTING_METADATA_KEY() As String
            Get
                Return ResourceManager.GetString("S_PROMPT_REPLACE_EXISTING_METADATA_KEY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_QUESTION() As String
            Get
                Return ResourceManager.GetString("S_QUESTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_QUICK_RUN_SPECIALIZED_HEADER() As String
            Get
                Return ResourceManager.GetString("S_QUICK_RUN_SPECIALIZED_HEADER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_QUICK_RUN_STARTUP_HEADER() As String
            Get
                Return ResourceManager.GetString("S_QUICK_RUN_STARTUP_HEADER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_RANGE() As String
            Get
                Return ResourceManager.GetString("S_RANGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_RECURSIVE_WF_NOTICE() As String
            Get
                Return ResourceManager.GetString("S_RECURSIVE_WF_NOTICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_REGISTER_UTIL_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("S_REGISTER_UTIL_NOT_FOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_REGISTRY_CORRUPT() As String
            Get
                Return ResourceManager.GetString("S_REGISTRY_CORRUPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_REGISTRY_PRODUCT_NAME() As String
            Get
                Return ResourceManager.GetString("S_REGISTRY_PRODUCT_NAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_REMOVE_FOLDERS_Q() As String
            Get
                Return ResourceManager.GetString("S_REMOVE_FOLDERS_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_REMOVE_SELECTED_ITEMS() As String
            Get
                Return ResourceManager.GetString("S_REMOVE_SELECTED_ITEMS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_REPLACE_EXISTING_KEY_Q() As String
            Get
                Return ResourceManager.GetString("S_REPLACE_EXISTING_KEY_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_RESERVE_BATTERY() As String
            Get
                Return ResourceManager.GetString("S_RESERVE_BATTERY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_RUNJOB_BUSY_TIP() As String
            Get
                Return ResourceManager.GetString("S_RUNJOB_BUSY_TIP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_RUNJOB_READY_TIP() As String
            Get
                Return ResourceManager.GetString("S_RUNJOB_READY_TIP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SAVE_CONFIGURATION_FILE() As String
            Get
                Return ResourceManager.GetString("S_SAVE_CONFIGURATION_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SAVE_SETTINGS_Q() As String
            Get
                Return ResourceManager.GetString("S_SAVE_SETTINGS_Q", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SECURITY_NOTE1() As String
            Get
                Return ResourceManager.GetString("S_SECURITY_NOTE1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SECURITY_NOTE2() As String
            Get
                Return ResourceManager.GetString("S_SECURITY_NOTE2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SECURITY_NOTICE_EVAL() As String
            Get
                Return ResourceManager.GetString("S_SECURITY_NOTICE_EVAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SECURITY_NOTICE_PDFA() As String
            Get
                Return ResourceManager.GetString("S_SECURITY_NOTICE_PDFA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_A_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_SELECT_A_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_ANOTHER_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_SELECT_ANOTHER_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_FOLDER_OPTIONS() As String
            Get
                Return ResourceManager.GetString("S_SELECT_FOLDER_OPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_LANGUAGE_DICTIONARY() As String
            Get
                Return ResourceManager.GetString("S_SELECT_LANGUAGE_DICTIONARY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_PATH_COMPRESSED() As String
            Get
                Return ResourceManager.GetString("S_SELECT_PATH_COMPRESSED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_PATH_DECOMPRESSED() As String
            Get
                Return ResourceManager.GetString("S_SELECT_PATH_DECOMPRESSED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SELECT_WATERMARK_FILE() As String
            Get
                Return ResourceManager.GetString("S_SELECT_WATERMARK_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SERVICE_CANNOT_START() As String
            Get
                Return ResourceManager.GetString("S_SERVICE_CANNOT_START", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SERVICE_CONTROLLER() As String
            Get
                Return ResourceManager.GetString("S_SERVICE_CONTROLLER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SHOW_ALL_FILES() As String
            Get
                Return ResourceManager.GetString("S_SHOW_ALL_FILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SHOW_ONLY_COMPRESSIBLE_TYPES() As String
            Get
                Return ResourceManager.GetString("S_SHOW_ONLY_COMPRESSIBLE_TYPES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SHOW_ONLY_SELECTED_TYPES() As String
            Get
                Return ResourceManager.GetString("S_SHOW_ONLY_SELECTED_TYPES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SMART_BICUBIC() As String
            Get
                Return ResourceManager.GetString("S_SMART_BICUBIC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_AND_DESTINATION_SAME() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_AND_DESTINATION_SAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_DOES_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_DOES_NOT_EXIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_FILE() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_FILE_DOES_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_FILE_DOES_NOT_EXIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_FILE_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_FILE_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_FOLDER_DOES_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_FOLDER_DOES_NOT_EXIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_ITEM_EXISTS1() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_ITEM_EXISTS1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SOURCE_PATH_CANNOT_BE_BLANK() As String
            Get
                Return ResourceManager.GetString("S_SOURCE_PATH_CANNOT_BE_BLANK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SPECIFY_FILE_NOT_FOLDER() As String
            Get
                Return ResourceManager.GetString("S_SPECIFY_FILE_NOT_FOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SPECIFY_FOLDER_NOT_FILE() As String
            Get
                Return ResourceManager.GetString("S_SPECIFY_FOLDER_NOT_FILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SPECIFY_TEXT_STRING() As String
            Get
                Return ResourceManager.GetString("S_SPECIFY_TEXT_STRING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_STAMP_REQUIREMENTS_1() As String
            Get
                Return ResourceManager.GetString("S_STAMP_REQUIREMENTS_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_STAMP_REQUIREMENTS_2() As String
            Get
                Return ResourceManager.GetString("S_STAMP_REQUIREMENTS_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_START_TIME_TOO_LATE() As String
            Get
                Return ResourceManager.GetString("S_START_TIME_TOO_LATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_STARTUP() As String
            Get
                Return ResourceManager.GetString("S_STARTUP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_STEP_M_OF_N() As String
            Get
                Return ResourceManager.GetString("S_STEP_M_OF_N", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVC_STUCK_STOPPING1() As String
            Get
                Return ResourceManager.GetString("S_SVC_STUCK_STOPPING1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVC_STUCK_STOPPING2() As String
            Get
                Return ResourceManager.GetString("S_SVC_STUCK_STOPPING2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_PAUSED() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_PAUSED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_PAUSING() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_PAUSING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_RELOADING() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_RELOADING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_RUNNING() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_RUNNING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_STARTING() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_STARTING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_STOPPED() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_STOPPED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_SVCBTN_STOPPING() As String
            Get
                Return ResourceManager.GetString("S_SVCBTN_STOPPING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_TIME_RANGE_ALREADY_EXISTS() As String
            Get
                Return ResourceManager.GetString("S_TIME_RANGE_ALREADY_EXISTS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_UNKNOWN() As String
            Get
                Return ResourceManager.GetString("S_UNKNOWN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_VALUE_CANNOT_BE_BLANK() As String
            Get
                Return ResourceManager.GetString("S_VALUE_CANNOT_BE_BLANK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_VALUE_CANNOT_CONTAIN_CARET() As String
            Get
                Return ResourceManager.GetString("S_VALUE_CANNOT_CONTAIN_CARET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_VERSION() As String
            Get
                Return ResourceManager.GetString("S_VERSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WARNING() As String
            Get
                Return ResourceManager.GetString("S_WARNING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WATCHED_FOLDER_LOG_PATH_NONEXISTENT() As String
            Get
                Return ResourceManager.GetString("S_WATCHED_FOLDER_LOG_PATH_NONEXISTENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WATCHED_FOLDERS_MISSING1() As String
            Get
                Return ResourceManager.GetString("S_WATCHED_FOLDERS_MISSING1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WATCHED_FOLDERS_MISSING2() As String
            Get
                Return ResourceManager.GetString("S_WATCHED_FOLDERS_MISSING2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WATCHEDFOLDER_FILE_MISSING() As String
            Get
                Return ResourceManager.GetString("S_WATCHEDFOLDER_FILE_MISSING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WATERMARK_MUST_SPECIFY() As String
            Get
                Return ResourceManager.GetString("S_WATERMARK_MUST_SPECIFY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WF_SERVICE_SET() As String
            Get
                Return ResourceManager.GetString("S_WF_SERVICE_SET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_WIDTH() As String
            Get
                Return ResourceManager.GetString("S_WIDTH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_YEARLY_LICENSE_COUNTER_CORRUPT() As String
            Get
                Return ResourceManager.GetString("S_YEARLY_LICENSE_COUNTER_CORRUPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property S_YES() As String
            Get
                Return ResourceManager.GetString("S_YES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sidebar_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sidebar_background", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sidepanel_bkgd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sidepanel_bkgd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
