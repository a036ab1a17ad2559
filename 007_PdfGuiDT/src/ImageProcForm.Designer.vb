Partial Class ImageProcForm
    Inherits PdfCGuiPanel.PdfCGuiPanel
#Region "Windows Form Designer generated code "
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
