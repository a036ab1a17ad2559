Partial Friend Class CompressionForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents tabAutoSegmentation As System.Windows.Forms.TabPage
    Public WithEvents tabBitonal As System.Windows.Forms.TabPage
    Public WithEvents tabColor As System.Windows.Forms.TabPage
    Public WithEvents tabGreyscale As System.Windows.Forms.TabPage
    Public WithEvents tabGeneral As System.Windows.Forms.TabPage
    Public WithEvents chkAutoSegmentation As System.Windows.Forms.CheckBox
    Public WithEvents lblMRCQuality As System.Windows.Forms.Label
    Public WithEvents udMRCQuality As System.Windows.Forms.NumericUpDown
    Public WithEvents chkMRCAutoResample As System.Windows.Forms.CheckBox
    Public WithEvents lblBitonalFilter As System.Windows.Forms.Label
    Public WithEvents cbBitonalFilter As System.Windows.Forms.ComboBox
    Public WithEvents chkBitonalLossless As System.Windows.Forms.CheckBox
    Public WithEvents lblColorFilter As System.Windows.Forms.Label
    Public WithEvents cbColorFilter As System.Windows.Forms.ComboBox
    Public WithEvents lblColorQuality As System.Windows.Forms.Label
    Public WithEvents udColorQuality As System.Windows.Forms.NumericUpDown
    Public WithEvents lblGreyFilter As System.Windows.Forms.Label
    Public WithEvents cbGreyFilter As System.Windows.Forms.ComboBox
    Public WithEvents lblGreyQuality As System.Windows.Forms.Label
    Public WithEvents udGreyQuality As System.Windows.Forms.NumericUpDown
    Public WithEvents chkCompressAllInline As System.Windows.Forms.CheckBox
    Public WithEvents chkMinCompRatio As System.Windows.Forms.CheckBox
    Public WithEvents udMinCompRatio As System.Windows.Forms.NumericUpDown

    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabAutoSegmentation = New System.Windows.Forms.TabPage
        Me.tabBitonal = New System.Windows.Forms.TabPage
        Me.tabColor = New System.Windows.Forms.TabPage
        Me.tabGreyscale = New System.Windows.Forms.TabPage
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.chkAutoSegmentation = New System.Windows.Forms.CheckBox
        Me.lblMRCQuality = New System.Windows.Forms.Label
        Me.udMRCQuality = New System.Windows.Forms.NumericUpDown
        Me.chkMRCAutoResample = New System.Windows.Forms.CheckBox
        Me.lblBitonalFilter = New System.Windows.Forms.Label
        Me.cbBitonalFilter = New System.Windows.Forms.ComboBox
        Me.chkBitonalLossless = New System.Windows.Forms.CheckBox
        Me.lblColorFilter = New System.Windows.Forms.Label
        Me.cbColorFilter = New System.Windows.Forms.ComboBox
        Me.lblColorQuality = New System.Windows.Forms.Label
        Me.udColorQuality = New System.Windows.Forms.NumericUpDown
        Me.lblGreyFilter = New System.Windows.Forms.Label
        Me.cbGreyFilter = New System.Windows.Forms.ComboBox
        Me.lblGreyQuality = New System.Windows.Forms.Label
        Me.udGreyQuality = New System.Windows.Forms.NumericUpDown
        Me.chkCompressAllInline = New System.Windows.Forms.CheckBox
        Me.chkMinCompRatio = New System.Windows.Forms.CheckBox
        Me.udMinCompRatio = New System.Windows.Forms.NumericUpDown
        Me.SuspendLayout()

        Me.lblHeading.Text = "Compression"
        Me.lblExplanation.Text = "Choose how the images of each page are compressed: auto-segmentation, bitonal, colour and greyscale images, and general settings."
        Me.picInner.Size = New System.Drawing.Size(470, 260)
        Me.picInner.Controls.Add(Me.TabControl1)

        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SetBounds(0, 0, 470, 260)
        Me.TabControl1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tabAutoSegmentation, Me.tabBitonal, Me.tabColor, Me.tabGreyscale, Me.tabGeneral})
        Me.tabAutoSegmentation.Text = "Auto-Segmentation"
        Me.tabBitonal.Text = "Bitonal"
        Me.tabColor.Text = "Colour"
        Me.tabGreyscale.Text = "Greyscale"
        Me.tabGeneral.Text = "General"

        Me.chkAutoSegmentation.Name = "chkAutoSegmentation"
        Me.chkAutoSegmentation.Text = "Split pages into text and picture layers (MRC)"
        Me.chkAutoSegmentation.SetBounds(16, 16, 420, 22)
        Me.lblMRCQuality.Text = "Layer quality (1-10):"
        Me.lblMRCQuality.SetBounds(34, 50, 150, 20)
        Me.udMRCQuality.Name = "udMRCQuality"
        Me.udMRCQuality.Minimum = 1
        Me.udMRCQuality.Maximum = 10
        Me.udMRCQuality.Value = 5
        Me.udMRCQuality.SetBounds(190, 48, 60, 22)
        Me.chkMRCAutoResample.Name = "chkMRCAutoResample"
        Me.chkMRCAutoResample.Text = "Resample the layers automatically"
        Me.chkMRCAutoResample.SetBounds(34, 80, 400, 22)
        Me.tabAutoSegmentation.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkAutoSegmentation, Me.lblMRCQuality, Me.udMRCQuality, Me.chkMRCAutoResample})

        Me.lblBitonalFilter.Text = "Compression:"
        Me.lblBitonalFilter.SetBounds(16, 20, 110, 20)
        Me.cbBitonalFilter.Name = "cbBitonalFilter"
        Me.cbBitonalFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBitonalFilter.SetBounds(130, 17, 200, 22)
        Me.chkBitonalLossless.Name = "chkBitonalLossless"
        Me.chkBitonalLossless.Text = "Lossless"
        Me.chkBitonalLossless.SetBounds(130, 50, 200, 22)
        Me.tabBitonal.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBitonalFilter, Me.cbBitonalFilter, Me.chkBitonalLossless})

        Me.lblColorFilter.Text = "Compression:"
        Me.lblColorFilter.SetBounds(16, 20, 110, 20)
        Me.cbColorFilter.Name = "cbColorFilter"
        Me.cbColorFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColorFilter.SetBounds(130, 17, 200, 22)
        Me.lblColorQuality.Text = "Quality (1-100):"
        Me.lblColorQuality.SetBounds(16, 52, 110, 20)
        Me.udColorQuality.Name = "udColorQuality"
        Me.udColorQuality.Minimum = 1
        Me.udColorQuality.Maximum = 100
        Me.udColorQuality.Value = 75
        Me.udColorQuality.SetBounds(130, 50, 60, 22)
        Me.tabColor.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblColorFilter, Me.cbColorFilter, Me.lblColorQuality, Me.udColorQuality})

        Me.lblGreyFilter.Text = "Compression:"
        Me.lblGreyFilter.SetBounds(16, 20, 110, 20)
        Me.cbGreyFilter.Name = "cbGreyFilter"
        Me.cbGreyFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGreyFilter.SetBounds(130, 17, 200, 22)
        Me.lblGreyQuality.Text = "Quality (1-100):"
        Me.lblGreyQuality.SetBounds(16, 52, 110, 20)
        Me.udGreyQuality.Name = "udGreyQuality"
        Me.udGreyQuality.Minimum = 1
        Me.udGreyQuality.Maximum = 100
        Me.udGreyQuality.Value = 75
        Me.udGreyQuality.SetBounds(130, 50, 60, 22)
        Me.tabGreyscale.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblGreyFilter, Me.cbGreyFilter, Me.lblGreyQuality, Me.udGreyQuality})

        Me.chkCompressAllInline.Name = "chkCompressAllInline"
        Me.chkCompressAllInline.Text = "Compress inline images too"
        Me.chkCompressAllInline.SetBounds(16, 16, 400, 22)
        Me.chkMinCompRatio.Name = "chkMinCompRatio"
        Me.chkMinCompRatio.Text = "Keep a page as it is unless compressed at least this ratio:"
        Me.chkMinCompRatio.SetBounds(16, 48, 340, 22)
        Me.udMinCompRatio.Name = "udMinCompRatio"
        Me.udMinCompRatio.DecimalPlaces = 1
        Me.udMinCompRatio.Minimum = 1
        Me.udMinCompRatio.Maximum = 100
        Me.udMinCompRatio.Increment = 0.5D
        Me.udMinCompRatio.SetBounds(360, 48, 70, 22)
        Me.tabGeneral.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkCompressAllInline, Me.chkMinCompRatio, Me.udMinCompRatio})

        Me.Name = "CompressionForm"
        Me.Text = "Compression"
        Me.ResumeLayout(False)
    End Sub

End Class
