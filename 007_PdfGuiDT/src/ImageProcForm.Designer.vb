Partial Class ImageProcForm
    Inherits PdfCGuiPanel.PdfCGuiPanel
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' Handlers exit while this is False, so InitializeComponent does not run them.
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CleaningCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents DespeckleCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents picPreprocessing As System.Windows.Forms.Panel
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cbBitonalResampMethod As System.Windows.Forms.ComboBox
    Public WithEvents lblBitonalResampMethod As System.Windows.Forms.Label
    Public WithEvents BitonalCutoffCombo As System.Windows.Forms.ComboBox
    Public WithEvents cbBitonalSmoothing As System.Windows.Forms.ComboBox
    Public WithEvents BitonalResampCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents BitonalResampCombo As System.Windows.Forms.ComboBox
    Public WithEvents lblBitonalSmoothing As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cbGreyResampMethod As System.Windows.Forms.ComboBox
    Public WithEvents lblGreyResampMethod As System.Windows.Forms.Label
    Public WithEvents cbGreySmoothing As System.Windows.Forms.ComboBox
    Public WithEvents GreyResampCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents GreyCutoffCombo As System.Windows.Forms.ComboBox
    Public WithEvents GreyResampCombo As System.Windows.Forms.ComboBox
    Public WithEvents lblGreySmoothing As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cbColorResampMethod As System.Windows.Forms.ComboBox
    Public WithEvents lblColorResampMethod As System.Windows.Forms.Label
    Public WithEvents cbColorSmoothing As System.Windows.Forms.ComboBox
    Public WithEvents ColorResampCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents ColorCutoffCombo As System.Windows.Forms.ComboBox
    Public WithEvents ColorResampCombo As System.Windows.Forms.ComboBox
    Public WithEvents lblColorSmoothing As System.Windows.Forms.Label
    Public WithEvents picCropping As System.Windows.Forms.Panel
    Public WithEvents _lblInches_1 As System.Windows.Forms.Label
    Public WithEvents _lblInches_0 As System.Windows.Forms.Label
    Public WithEvents picColorCropping As System.Windows.Forms.Panel
    Public WithEvents picPdf2Pdf As System.Windows.Forms.Panel
    Public WithEvents frRecompression As System.Windows.Forms.GroupBox
    Public WithEvents chkKeepBackground As System.Windows.Forms.CheckBox
    Public WithEvents PdfResFrame As System.Windows.Forms.GroupBox
    Public WithEvents ResolutionOption_0 As System.Windows.Forms.RadioButton
    Public WithEvents ResolutionOption_1 As System.Windows.Forms.RadioButton
    Public WithEvents DpiLabel As System.Windows.Forms.Label
    Public WithEvents PdfColorFrame As System.Windows.Forms.GroupBox
    Public WithEvents cbColorspace As System.Windows.Forms.ComboBox
    Public WithEvents PDFColorToggle_1 As System.Windows.Forms.RadioButton
    Public WithEvents PDFColorToggle_0 As System.Windows.Forms.RadioButton
    Public WithEvents lblBitonalBound As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblColorBound As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblGreyBound As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblInches As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtBitonalInner As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBitonalOuter As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtBitonalPad As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtColorInner As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtColorOuter As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtGreyInner As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtGreyOuter As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Line_3 As System.Windows.Forms.Label
    Public WithEvents Line_2 As System.Windows.Forms.Label
    Public WithEvents Line_1 As System.Windows.Forms.Label
    Public WithEvents Line_0 As System.Windows.Forms.Label
    Friend WithEvents optDontRasterize As System.Windows.Forms.RadioButton
    Friend WithEvents optRasterizeAll As System.Windows.Forms.RadioButton
    Friend WithEvents optRasterizeOCROnly As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblCroppingNote As System.Windows.Forms.Label
    Friend WithEvents picDeskew As System.Windows.Forms.PictureBox
    Friend WithEvents frInterpolationMethods As System.Windows.Forms.GroupBox
    Friend WithEvents cbColorDeskewInterpMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblColorDeskewMethod As System.Windows.Forms.Label
    Friend WithEvents cbGreyDeskewInterpMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblGreyDeskewMethod As System.Windows.Forms.Label
    Friend WithEvents cbBitonalDeskewInterpMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblBitonalDeskewMethod As System.Windows.Forms.Label
    Public WithEvents cbRotationAngle As System.Windows.Forms.ComboBox
    Public WithEvents cbRotateOption As System.Windows.Forms.ComboBox
    Public WithEvents frDeskewProperties As System.Windows.Forms.GroupBox
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents optDeskewPageRange_1 As System.Windows.Forms.RadioButton
    Public WithEvents optDeskewPageRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtDeskewEndPage As System.Windows.Forms.TextBox
    Public WithEvents cbDeskewAlternation As System.Windows.Forms.ComboBox
    Public WithEvents txtDeskewStartPage As System.Windows.Forms.TextBox
    Public WithEvents lblDeskewAlternation As System.Windows.Forms.Label
    Public WithEvents lblDeskewRange As System.Windows.Forms.Label
    Public WithEvents lblRotationAngle As System.Windows.Forms.Label
    Public WithEvents lblDeskew As System.Windows.Forms.Label
    Friend WithEvents lblDeskewNote As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents cbInvertOption As System.Windows.Forms.ComboBox
    Public WithEvents frInversionPageRange As System.Windows.Forms.GroupBox
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents txtInversionStartPage As System.Windows.Forms.TextBox
    Public WithEvents cbInversionAlternation As System.Windows.Forms.ComboBox
    Public WithEvents txtInversionEndPage As System.Windows.Forms.TextBox
    Public WithEvents optInversionPageRange_1 As System.Windows.Forms.RadioButton
    Public WithEvents lblInversionRange As System.Windows.Forms.Label
    Public WithEvents lblInversionAlternation As System.Windows.Forms.Label
    Public WithEvents optInversionPageRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents lblInvertOption As System.Windows.Forms.Label
    Friend WithEvents cbGreyRemapType As System.Windows.Forms.ComboBox
    Friend WithEvents cbColorRemapType As System.Windows.Forms.ComboBox
    Friend WithEvents lblColorRemapType As System.Windows.Forms.Label
    Friend WithEvents lblGreyRemapType As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
#End Region 
End Class
