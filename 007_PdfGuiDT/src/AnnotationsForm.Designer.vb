Partial Class AnnotationsForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents chkUseWatermark As System.Windows.Forms.CheckBox
    Friend WithEvents udYOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents udXOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents udYScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents udXScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNotSupported As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
End Class
