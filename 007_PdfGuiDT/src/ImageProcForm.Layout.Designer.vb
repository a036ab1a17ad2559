Partial Class ImageProcForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageProcForm))
        Me.CleaningCheckBox = New System.Windows.Forms.CheckBox
        Me.DespeckleCheckBox = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.picPreprocessing = New System.Windows.Forms.Panel
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cbBitonalResampMethod = New System.Windows.Forms.ComboBox
        Me.lblBitonalResampMethod = New System.Windows.Forms.Label
        Me.BitonalCutoffCombo = New System.Windows.Forms.ComboBox
        Me.cbBitonalSmoothing = New System.Windows.Forms.ComboBox
        Me.BitonalResampCheckBox = New System.Windows.Forms.CheckBox
        Me.BitonalResampCombo = New System.Windows.Forms.ComboBox
        Me.BitonalResamplingBox = New System.Windows.Forms.TextBox
        Me.lblBitonalSmoothing = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.lblColorRemapType = New System.Windows.Forms.Label
        Me.cbGreyRemapType = New System.Windows.Forms.ComboBox
        Me.cbGreyResampMethod = New System.Windows.Forms.ComboBox
        Me.lblGreyResampMethod = New System.Windows.Forms.Label
        Me.udGreyscaleThreshold = New System.Windows.Forms.NumericUpDown
        Me.cbGreySmoothing = New System.Windows.Forms.ComboBox
        Me.GreyResampCheckBox = New System.Windows.Forms.CheckBox
        Me.GreyCutoffCombo = New System.Windows.Forms.ComboBox
        Me.GreyResampCombo = New System.Windows.Forms.ComboBox
        Me.GreyResamplingBox = New System.Windows.Forms.TextBox
        Me.lblGreySmoothing = New System.Windows.Forms.Label
        Me.GreyscaleThresholdLabel = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lblGreyRemapType = New System.Windows.Forms.Label
        Me.cbColorRemapType = New System.Windows.Forms.ComboBox
        Me.cbColorResampMethod = New System.Windows.Forms.ComboBox
        Me.lblColorResampMethod = New System.Windows.Forms.Label
        Me.udColorThreshold = New System.Windows.Forms.NumericUpDown
        Me.cbColorSmoothing = New System.Windows.Forms.ComboBox
        Me.ColorResampCheckBox = New System.Windows.Forms.CheckBox
        Me.ColorCutoffCombo = New System.Windows.Forms.ComboBox
        Me.ColorResampCombo = New System.Windows.Forms.ComboBox
        Me.ColorResamplingBox = New System.Windows.Forms.TextBox
        Me.lblColorSmoothing = New System.Windows.Forms.Label
        Me.ColorThresholdLabel = New System.Windows.Forms.Label
        Me.picCropping = New System.Windows.Forms.Panel
        Me.lblCroppingNote = New System.Windows.Forms.Label
        Me._lblInches_1 = New System.Windows.Forms.Label
        Me._lblInches_0 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.picColorCropping = New System.Windows.Forms.Panel
        Me._txtColorInner_3 = New System.Windows.Forms.TextBox
        Me._txtColorOuter_3 = New System.Windows.Forms.TextBox
        Me._txtColorInner_2 = New System.Windows.Forms.TextBox
        Me._txtColorOuter_2 = New System.Windows.Forms.TextBox
        Me._txtColorInner_1 = New System.Windows.Forms.TextBox
        Me._txtColorOuter_1 = New System.Windows.Forms.TextBox
        Me._txtColorInner_0 = New System.Windows.Forms.TextBox
        Me._txtColorOuter_0 = New System.Windows.Forms.TextBox
        Me.cbColorCrop = New System.Windows.Forms.ComboBox
        Me.lblColorDimensions = New System.Windows.Forms.Label
        Me.lblColorInner = New System.Windows.Forms.Label
        Me.lblColorOuter = New System.Windows.Forms.Label
        Me._lblColorBound_3 = New System.Windows.Forms.Label
        Me._lblColorBound_2 = New System.Windows.Forms.Label
        Me._lblColorBound_1 = New System.Windows.Forms.Label
        Me._lblColorBound_0 = New System.Windows.Forms.Label
        Me.lblColorCrop = New System.Windows.Forms.Label
        Me.picGreyCropping = New System.Windows.Forms.Panel
        Me._txtGreyInner_3 = New System.Windows.Forms.TextBox
        Me._txtGreyOuter_3 = New System.Windows.Forms.TextBox
        Me._txtGreyInner_2 = New System.Windows.Forms.TextBox
        Me._txtGreyOuter_2 = New System.Windows.Forms.TextBox
        Me._txtGreyInner_1 = New System.Windows.Forms.TextBox
        Me._txtGreyOuter_1 = New System.Windows.Forms.TextBox
        Me._txtGreyInner_0 = New System.Windows.Forms.TextBox
        Me._txtGreyOuter_0 = New System.Windows.Forms.TextBox
        Me.cbGreyCrop = New System.Windows.Forms.ComboBox
        Me.lblGreyDimensions = New System.Windows.Forms.Label
        Me.lblGreyInner = New System.Windows.Forms.Label
        Me.lblGreyOuter = New System.Windows.Forms.Label
        Me._lblGreyBound_3 = New System.Windows.Forms.Label
        Me._lblGreyBound_2 = New System.Windows.Forms.Label
        Me._lblGreyBound_1 = New System.Windows.Forms.Label
        Me._lblGreyBound_0 = New System.Windows.Forms.Label
        Me.lblGreyCrop = New System.Windows.Forms.Label
        Me.picBitonalCropping = New System.Windows.Forms.Panel
        Me.cbBitonalCropFillColor = New System.Windows.Forms.ComboBox
        Me._txtBitonalPad_3 = New System.Windows.Forms.TextBox
        Me._txtBitonalPad_2 = New System.Windows.Forms.TextBox
        Me._txtBitonalPad_1 = New System.Windows.Forms.TextBox
        Me._txtBitonalPad_0 = New System.Windows.Forms.TextBox
        Me.cbBitonalCrop = New System.Windows.Forms.ComboBox
        Me._txtBitonalOuter_0 = New System.Windows.Forms.TextBox
        Me._txtBitonalInner_0 = New System.Windows.Forms.TextBox
        Me._txtBitonalOuter_1 = New System.Windows.Forms.TextBox
        Me._txtBitonalInner_1 = New System.Windows.Forms.TextBox
        Me._txtBitonalOuter_2 = New System.Windows.Forms.TextBox
        Me._txtBitonalInner_2 = New System.Windows.Forms.TextBox
        Me._txtBitonalOuter_3 = New System.Windows.Forms.TextBox
        Me._txtBitonalInner_3 = New System.Windows.Forms.TextBox
        Me.lblBitonalCropFillColor = New System.Windows.Forms.Label
        Me.lblBitonalPad = New System.Windows.Forms.Label
        Me.lblBitonalCrop = New System.Windows.Forms.Label
        Me._lblBitonalBound_0 = New System.Windows.Forms.Label
        Me._lblBitonalBound_1 = New System.Windows.Forms.Label
        Me._lblBitonalBound_2 = New System.Windows.Forms.Label
        Me._lblBitonalBound_3 = New System.Windows.Forms.Label
        Me.lblBitonalOuter = New System.Windows.Forms.Label
        Me.lblBitonalInner = New System.Windows.Forms.Label
        Me.lblBitonalDimensions = New System.Windows.Forms.Label
        Me.Line_3 = New System.Windows.Forms.Label
        Me.Line_2 = New System.Windows.Forms.Label
        Me.Line_1 = New System.Windows.Forms.Label
        Me.Line_0 = New System.Windows.Forms.Label
        Me.picPdf2Pdf = New System.Windows.Forms.Panel
        Me.optRasterizeAll = New System.Windows.Forms.RadioButton
        Me.optRasterizeOCROnly = New System.Windows.Forms.RadioButton
        Me.optDontRasterize = New System.Windows.Forms.RadioButton
        Me.frRecompression = New System.Windows.Forms.GroupBox
        Me.chkKeepBackground = New System.Windows.Forms.CheckBox
        Me.PdfResFrame = New System.Windows.Forms.GroupBox
        Me.DpiCombo = New System.Windows.Forms.ComboBox
        Me.ResolutionOption_0 = New System.Windows.Forms.RadioButton
        Me.ResolutionOption_1 = New System.Windows.Forms.RadioButton
        Me.DpiLabel = New System.Windows.Forms.Label
        Me.PdfColorFrame = New System.Windows.Forms.GroupBox
        Me.cbColorspace = New System.Windows.Forms.ComboBox
        Me.PDFColorToggle_1 = New System.Windows.Forms.RadioButton
        Me.PDFColorToggle_0 = New System.Windows.Forms.RadioButton
        Me.lblBitonalBound = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblColorBound = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblGreyBound = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblInches = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtBitonalInner = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBitonalOuter = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtBitonalPad = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtColorInner = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtColorOuter = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtGreyInner = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtGreyOuter = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.lblDeskewNote = New System.Windows.Forms.Label
        Me.frInterpolationMethods = New System.Windows.Forms.GroupBox
        Me.cbColorDeskewInterpMode = New System.Windows.Forms.ComboBox
        Me.lblColorDeskewMethod = New System.Windows.Forms.Label
        Me.cbGreyDeskewInterpMode = New System.Windows.Forms.ComboBox
        Me.lblGreyDeskewMethod = New System.Windows.Forms.Label
        Me.cbBitonalDeskewInterpMode = New System.Windows.Forms.ComboBox
        Me.lblBitonalDeskewMethod = New System.Windows.Forms.Label
        Me.cbRotationAngle = New System.Windows.Forms.ComboBox
        Me.cbRotateOption = New System.Windows.Forms.ComboBox
        Me.frDeskewProperties = New System.Windows.Forms.GroupBox
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.optDeskewPageRange_1 = New System.Windows.Forms.RadioButton
        Me.optDeskewPageRange_0 = New System.Windows.Forms.RadioButton
        Me.txtDeskewEndPage = New System.Windows.Forms.TextBox
        Me.cbDeskewAlternation = New System.Windows.Forms.ComboBox
        Me.txtDeskewStartPage = New System.Windows.Forms.TextBox
        Me.lblDeskewAlternation = New System.Windows.Forms.Label
        Me.lblDeskewRange = New System.Windows.Forms.Label
        Me.lblRotationAngle = New System.Windows.Forms.Label
        Me.lblDeskew = New System.Windows.Forms.Label
        Me.picDeskew = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbInvertOption = New System.Windows.Forms.ComboBox
        Me.frInversionPageRange = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtInversionStartPage = New System.Windows.Forms.TextBox
        Me.cbInversionAlternation = New System.Windows.Forms.ComboBox
        Me.txtInversionEndPage = New System.Windows.Forms.TextBox
        Me.optInversionPageRange_1 = New System.Windows.Forms.RadioButton
        Me.lblInversionRange = New System.Windows.Forms.Label
        Me.lblInversionAlternation = New System.Windows.Forms.Label
        Me.optInversionPageRange_0 = New System.Windows.Forms.RadioButton
        Me.lblInvertOption = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.picPreprocessing.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.udGreyscaleThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.udColorThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picCropping.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.picColorCropping.SuspendLayout()
        Me.picGreyCropping.SuspendLayout()
        Me.picBitonalCropping.SuspendLayout()
        Me.picPdf2Pdf.SuspendLayout()
        Me.frRecompression.SuspendLayout()
        Me.PdfResFrame.SuspendLayout()
        Me.PdfColorFrame.SuspendLayout()
        CType(Me.lblBitonalBound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColorBound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGreyBound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBitonalInner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBitonalOuter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBitonalPad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColorInner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColorOuter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGreyInner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGreyOuter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.frInterpolationMethods.SuspendLayout()
        Me.frDeskewProperties.SuspendLayout()
        Me.Picture1.SuspendLayout()
        CType(Me.picDeskew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.frInversionPageRange.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picOuter
        '
        resources.ApplyResources(Me.picOuter, "picOuter")
        '
        'picHeading
        '
        Me.picHeading.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.picHeading, "picHeading")
        Me.picHeading.Controls.SetChildIndex(Me.lblHeading, 0)
        Me.picHeading.Controls.SetChildIndex(Me.lnDark, 0)
        Me.picHeading.Controls.SetChildIndex(Me.lnLight, 0)
        Me.picHeading.Controls.SetChildIndex(Me.lblExplanation, 0)
        Me.picHeading.Controls.SetChildIndex(Me.Label1, 0)
        '
        'lblExplanation
        '
        resources.ApplyResources(Me.lblExplanation, "lblExplanation")
        '
        'lnLight
        '
        resources.ApplyResources(Me.lnLight, "lnLight")
        '
        'lnDark
        '
        resources.ApplyResources(Me.lnDark, "lnDark")
        '
        'lblHeading
        '
        resources.ApplyResources(Me.lblHeading, "lblHeading")
        '
        'picInner
        '
        Me.picInner.BackColor = System.Drawing.Color.Transparent
        Me.picInner.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.picInner.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.picInner, "picInner")
        '
        'CleaningCheckBox
        '
        Me.CleaningCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.CleaningCheckBox.Checked = True
        Me.CleaningCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CleaningCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CleaningCheckBox, "CleaningCheckBox")
        Me.CleaningCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CleaningCheckBox.Name = "CleaningCheckBox"
        Me.ToolTip1.SetToolTip(Me.CleaningCheckBox, resources.GetString("CleaningCheckBox.ToolTip"))
        Me.CleaningCheckBox.UseVisualStyleBackColor = False
        '
        'DespeckleCheckBox
        '
        Me.DespeckleCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.DespeckleCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.DespeckleCheckBox, "DespeckleCheckBox")
        Me.DespeckleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DespeckleCheckBox.Name = "DespeckleCheckBox"
        Me.ToolTip1.SetToolTip(Me.DespeckleCheckBox, resources.GetString("DespeckleCheckBox.ToolTip"))
        Me.DespeckleCheckBox.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'picPreprocessing
        '
        Me.picPreprocessing.BackColor = System.Drawing.SystemColors.Control
        Me.picPreprocessing.Controls.Add(Me.Frame4)
        Me.picPreprocessing.Controls.Add(Me.Frame3)
        Me.picPreprocessing.Controls.Add(Me.Frame2)
        Me.picPreprocessing.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picPreprocessing, "picPreprocessing")
        Me.picPreprocessing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPreprocessing.Name = "picPreprocessing"
        Me.picPreprocessing.TabStop = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cbBitonalResampMethod)
        Me.Frame4.Controls.Add(Me.lblBitonalResampMethod)
        Me.Frame4.Controls.Add(Me.BitonalCutoffCombo)
        Me.Frame4.Controls.Add(Me.cbBitonalSmoothing)
        Me.Frame4.Controls.Add(Me.CleaningCheckBox)
        Me.Frame4.Controls.Add(Me.DespeckleCheckBox)
        Me.Frame4.Controls.Add(Me.BitonalResampCheckBox)
        Me.Frame4.Controls.Add(Me.BitonalResampCombo)
        Me.Frame4.Controls.Add(Me.BitonalResamplingBox)
        Me.Frame4.Controls.Add(Me.lblBitonalSmoothing)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame4.Name = "Frame4"
        Me.Frame4.TabStop = False
        '
        'cbBitonalResampMethod
        '
        Me.cbBitonalResampMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBitonalResampMethod, "cbBitonalResampMethod")
        Me.cbBitonalResampMethod.Items.AddRange(New Object() {resources.GetString("cbBitonalResampMethod.Items"), resources.GetString("cbBitonalResampMethod.Items1"), resources.GetString("cbBitonalResampMethod.Items2"), resources.GetString("cbBitonalResampMethod.Items3")})
        Me.cbBitonalResampMethod.Name = "cbBitonalResampMethod"
        '
        'lblBitonalResampMethod
        '
        resources.ApplyResources(Me.lblBitonalResampMethod, "lblBitonalResampMethod")
        Me.lblBitonalResampMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalResampMethod.Name = "lblBitonalResampMethod"
        '
        'BitonalCutoffCombo
        '
        Me.BitonalCutoffCombo.BackColor = System.Drawing.SystemColors.Window
        Me.BitonalCutoffCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BitonalCutoffCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.BitonalCutoffCombo, "BitonalCutoffCombo")
        Me.BitonalCutoffCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BitonalCutoffCombo.Items.AddRange(New Object() {resources.GetString("BitonalCutoffCombo.Items"), resources.GetString("BitonalCutoffCombo.Items1"), resources.GetString("BitonalCutoffCombo.Items2")})
        Me.BitonalCutoffCombo.Name = "BitonalCutoffCombo"
        '
        'cbBitonalSmoothing
        '
        Me.cbBitonalSmoothing.BackColor = System.Drawing.SystemColors.Window
        Me.cbBitonalSmoothing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbBitonalSmoothing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBitonalSmoothing, "cbBitonalSmoothing")
        Me.cbBitonalSmoothing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbBitonalSmoothing.Items.AddRange(New Object() {resources.GetString("cbBitonalSmoothing.Items"), resources.GetString("cbBitonalSmoothing.Items1"), resources.GetString("cbBitonalSmoothing.Items2"), resources.GetString("cbBitonalSmoothing.Items3")})
        Me.cbBitonalSmoothing.Name = "cbBitonalSmoothing"
        '
        'BitonalResampCheckBox
        '
        Me.BitonalResampCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.BitonalResampCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.BitonalResampCheckBox, "BitonalResampCheckBox")
        Me.BitonalResampCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BitonalResampCheckBox.Name = "BitonalResampCheckBox"
        Me.BitonalResampCheckBox.UseVisualStyleBackColor = False
        '
        'BitonalResampCombo
        '
        Me.BitonalResampCombo.BackColor = System.Drawing.SystemColors.Window
        Me.BitonalResampCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BitonalResampCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.BitonalResampCombo, "BitonalResampCombo")
        Me.BitonalResampCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BitonalResampCombo.Items.AddRange(New Object() {resources.GetString("BitonalResampCombo.Items"), resources.GetString("BitonalResampCombo.Items1")})
        Me.BitonalResampCombo.Name = "BitonalResampCombo"
        '
        'BitonalResamplingBox
        '
        Me.BitonalResamplingBox.AcceptsReturn = True
        Me.BitonalResamplingBox.BackColor = System.Drawing.SystemColors.Window
        Me.BitonalResamplingBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.BitonalResamplingBox, "BitonalResamplingBox")
        Me.BitonalResamplingBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BitonalResamplingBox.Name = "BitonalResamplingBox"
        '
        'lblBitonalSmoothing
        '
        Me.lblBitonalSmoothing.BackColor = System.Drawing.SystemColors.Control
        Me.lblBitonalSmoothing.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalSmoothing, "lblBitonalSmoothing")
        Me.lblBitonalSmoothing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalSmoothing.Name = "lblBitonalSmoothing"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.lblColorRemapType)
        Me.Frame3.Controls.Add(Me.cbGreyRemapType)
        Me.Frame3.Controls.Add(Me.cbGreyResampMethod)
        Me.Frame3.Controls.Add(Me.lblGreyResampMethod)
        Me.Frame3.Controls.Add(Me.udGreyscaleThreshold)
        Me.Frame3.Controls.Add(Me.cbGreySmoothing)
        Me.Frame3.Controls.Add(Me.GreyResampCheckBox)
        Me.Frame3.Controls.Add(Me.GreyCutoffCombo)
        Me.Frame3.Controls.Add(Me.GreyResampCombo)
        Me.Frame3.Controls.Add(Me.GreyResamplingBox)
        Me.Frame3.Controls.Add(Me.lblGreySmoothing)
        Me.Frame3.Controls.Add(Me.GreyscaleThresholdLabel)
        resources.ApplyResources(Me.Frame3, "Frame3")
        Me.Frame3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame3.Name = "Frame3"
        Me.Frame3.TabStop = False
        '
        'lblColorRemapType
        '
        Me.lblColorRemapType.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.lblColorRemapType, "lblColorRemapType")
        Me.lblColorRemapType.Name = "lblColorRemapType"
        '
        'cbGreyRemapType
        '
        Me.cbGreyRemapType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGreyRemapType.FormattingEnabled = True
        Me.cbGreyRemapType.Items.AddRange(New Object() {resources.GetString("cbGreyRemapType.Items"), resources.GetString("cbGreyRemapType.Items1"), resources.GetString("cbGreyRemapType.Items2"), resources.GetString("cbGreyRemapType.Items3")})
        resources.ApplyResources(Me.cbGreyRemapType, "cbGreyRemapType")
        Me.cbGreyRemapType.Name = "cbGreyRemapType"
        '
        'cbGreyResampMethod
        '
        Me.cbGreyResampMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbGreyResampMethod, "cbGreyResampMethod")
        Me.cbGreyResampMethod.Items.AddRange(New Object() {resources.GetString("cbGreyResampMethod.Items"), resources.GetString("cbGreyResampMethod.Items1"), resources.GetString("cbGreyResampMethod.Items2"), resources.GetString("cbGreyResampMethod.Items3")})
        Me.cbGreyResampMethod.Name = "cbGreyResampMethod"
        '
        'lblGreyResampMethod
        '
        resources.ApplyResources(Me.lblGreyResampMethod, "lblGreyResampMethod")
        Me.lblGreyResampMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyResampMethod.Name = "lblGreyResampMethod"
        '
        'udGreyscaleThreshold
        '
        resources.ApplyResources(Me.udGreyscaleThreshold, "udGreyscaleThreshold")
        Me.udGreyscaleThreshold.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.udGreyscaleThreshold.Name = "udGreyscaleThreshold"
        Me.udGreyscaleThreshold.Value = New Decimal(New Integer() {175, 0, 0, 0})
        '
        'cbGreySmoothing
        '
        Me.cbGreySmoothing.BackColor = System.Drawing.SystemColors.Window
        Me.cbGreySmoothing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbGreySmoothing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbGreySmoothing, "cbGreySmoothing")
        Me.cbGreySmoothing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbGreySmoothing.Items.AddRange(New Object() {resources.GetString("cbGreySmoothing.Items"), resources.GetString("cbGreySmoothing.Items1"), resources.GetString("cbGreySmoothing.Items2"), resources.GetString("cbGreySmoothing.Items3")})
        Me.cbGreySmoothing.Name = "cbGreySmoothing"
        '
        'GreyResampCheckBox
        '
        Me.GreyResampCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.GreyResampCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.GreyResampCheckBox, "GreyResampCheckBox")
        Me.GreyResampCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GreyResampCheckBox.Name = "GreyResampCheckBox"
        Me.GreyResampCheckBox.UseVisualStyleBackColor = False
        '
        'GreyCutoffCombo
        '
        Me.GreyCutoffCombo.BackColor = System.Drawing.SystemColors.Window
        Me.GreyCutoffCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.GreyCutoffCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.GreyCutoffCombo, "GreyCutoffCombo")
        Me.GreyCutoffCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GreyCutoffCombo.Items.AddRange(New Object() {resources.GetString("GreyCutoffCombo.Items"), resources.GetString("GreyCutoffCombo.Items1"), resources.GetString("GreyCutoffCombo.Items2")})
        Me.GreyCutoffCombo.Name = "GreyCutoffCombo"
        '
        'GreyResampCombo
        '
        Me.GreyResampCombo.BackColor = System.Drawing.SystemColors.Window
        Me.GreyResampCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.GreyResampCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.GreyResampCombo, "GreyResampCombo")
        Me.GreyResampCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GreyResampCombo.Items.AddRange(New Object() {resources.GetString("GreyResampCombo.Items"), resources.GetString("GreyResampCombo.Items1")})
        Me.GreyResampCombo.Name = "GreyResampCombo"
        '
        'GreyResamplingBox
        '
        Me.GreyResamplingBox.AcceptsReturn = True
        Me.GreyResamplingBox.BackColor = System.Drawing.SystemColors.Window
        Me.GreyResamplingBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.GreyResamplingBox, "GreyResamplingBox")
        Me.GreyResamplingBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GreyResamplingBox.Name = "GreyResamplingBox"
        '
        'lblGreySmoothing
        '
        Me.lblGreySmoothing.BackColor = System.Drawing.SystemColors.Control
        Me.lblGreySmoothing.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblGreySmoothing, "lblGreySmoothing")
        Me.lblGreySmoothing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreySmoothing.Name = "lblGreySmoothing"
        '
        'GreyscaleThresholdLabel
        '
        Me.GreyscaleThresholdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.GreyscaleThresholdLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.GreyscaleThresholdLabel, "GreyscaleThresholdLabel")
        Me.GreyscaleThresholdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GreyscaleThresholdLabel.Name = "GreyscaleThresholdLabel"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lblGreyRemapType)
        Me.Frame2.Controls.Add(Me.cbColorRemapType)
        Me.Frame2.Controls.Add(Me.cbColorResampMethod)
        Me.Frame2.Controls.Add(Me.lblColorResampMethod)
        Me.Frame2.Controls.Add(Me.udColorThreshold)
        Me.Frame2.Controls.Add(Me.cbColorSmoothing)
        Me.Frame2.Controls.Add(Me.ColorResampCheckBox)
        Me.Frame2.Controls.Add(Me.ColorCutoffCombo)
        Me.Frame2.Controls.Add(Me.ColorResampCombo)
        Me.Frame2.Controls.Add(Me.ColorResamplingBox)
        Me.Frame2.Controls.Add(Me.lblColorSmoothing)
        Me.Frame2.Controls.Add(Me.ColorThresholdLabel)
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        '
        'lblGreyRemapType
        '
        Me.lblGreyRemapType.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.lblGreyRemapType, "lblGreyRemapType")
        Me.lblGreyRemapType.Name = "lblGreyRemapType"
        '
        'cbColorRemapType
        '
        Me.cbColorRemapType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColorRemapType.FormattingEnabled = True
        Me.cbColorRemapType.Items.AddRange(New Object() {resources.GetString("cbColorRemapType.Items"), resources.GetString("cbColorRemapType.Items1"), resources.GetString("cbColorRemapType.Items2"), resources.GetString("cbColorRemapType.Items3"), resources.GetString("cbColorRemapType.Items4")})
        resources.ApplyResources(Me.cbColorRemapType, "cbColorRemapType")
        Me.cbColorRemapType.Name = "cbColorRemapType"
        '
        'cbColorResampMethod
        '
        Me.cbColorResampMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbColorResampMethod, "cbColorResampMethod")
        Me.cbColorResampMethod.Items.AddRange(New Object() {resources.GetString("cbColorResampMethod.Items"), resources.GetString("cbColorResampMethod.Items1"), resources.GetString("cbColorResampMethod.Items2"), resources.GetString("cbColorResampMethod.Items3")})
        Me.cbColorResampMethod.Name = "cbColorResampMethod"
        '
        'lblColorResampMethod
        '
        resources.ApplyResources(Me.lblColorResampMethod, "lblColorResampMethod")
        Me.lblColorResampMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorResampMethod.Name = "lblColorResampMethod"
        '
        'udColorThreshold
        '
        resources.ApplyResources(Me.udColorThreshold, "udColorThreshold")
        Me.udColorThreshold.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.udColorThreshold.Name = "udColorThreshold"
        Me.udColorThreshold.Value = New Decimal(New Integer() {175, 0, 0, 0})
        '
        'cbColorSmoothing
        '
        Me.cbColorSmoothing.BackColor = System.Drawing.SystemColors.Window
        Me.cbColorSmoothing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbColorSmoothing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbColorSmoothing, "cbColorSmoothing")
        Me.cbColorSmoothing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbColorSmoothing.Items.AddRange(New Object() {resources.GetString("cbColorSmoothing.Items"), resources.GetString("cbColorSmoothing.Items1"), resources.GetString("cbColorSmoothing.Items2"), resources.GetString("cbColorSmoothing.Items3")})
        Me.cbColorSmoothing.Name = "cbColorSmoothing"
        '
        'ColorResampCheckBox
        '
        Me.ColorResampCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.ColorResampCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ColorResampCheckBox, "ColorResampCheckBox")
        Me.ColorResampCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ColorResampCheckBox.Name = "ColorResampCheckBox"
        Me.ColorResampCheckBox.UseVisualStyleBackColor = False
        '
        'ColorCutoffCombo
        '
        Me.ColorCutoffCombo.BackColor = System.Drawing.SystemColors.Window
        Me.ColorCutoffCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ColorCutoffCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ColorCutoffCombo, "ColorCutoffCombo")
        Me.ColorCutoffCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ColorCutoffCombo.Items.AddRange(New Object() {resources.GetString("ColorCutoffCombo.Items"), resources.GetString("ColorCutoffCombo.Items1"), resources.GetString("ColorCutoffCombo.Items2")})
        Me.ColorCutoffCombo.Name = "ColorCutoffCombo"
        '
        'ColorResampCombo
        '
        Me.ColorResampCombo.BackColor = System.Drawing.SystemColors.Window
        Me.ColorResampCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ColorResampCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ColorResampCombo, "ColorResampCombo")
        Me.ColorResampCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ColorResampCombo.Items.AddRange(New Object() {resources.GetString("ColorResampCombo.Items"), resources.GetString("ColorResampCombo.Items1")})
        Me.ColorResampCombo.Name = "ColorResampCombo"
        '
        'ColorResamplingBox
        '
        Me.ColorResamplingBox.AcceptsReturn = True
        Me.ColorResamplingBox.BackColor = System.Drawing.SystemColors.Window
        Me.ColorResamplingBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.ColorResamplingBox, "ColorResamplingBox")
        Me.ColorResamplingBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ColorResamplingBox.Name = "ColorResamplingBox"
        '
        'lblColorSmoothing
        '
        Me.lblColorSmoothing.BackColor = System.Drawing.SystemColors.Control
        Me.lblColorSmoothing.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblColorSmoothing, "lblColorSmoothing")
        Me.lblColorSmoothing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorSmoothing.Name = "lblColorSmoothing"
        '
        'ColorThresholdLabel
        '
        Me.ColorThresholdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ColorThresholdLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ColorThresholdLabel, "ColorThresholdLabel")
        Me.ColorThresholdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ColorThresholdLabel.Name = "ColorThresholdLabel"
        '
        'picCropping
        '
        Me.picCropping.BackColor = System.Drawing.SystemColors.Control
        Me.picCropping.Controls.Add(Me.lblCroppingNote)
        Me.picCropping.Controls.Add(Me._lblInches_1)
        Me.picCropping.Controls.Add(Me._lblInches_0)
        Me.picCropping.Controls.Add(Me.Frame1)
        Me.picCropping.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picCropping, "picCropping")
        Me.picCropping.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCropping.Name = "picCropping"
        Me.picCropping.TabStop = True
        '
        'lblCroppingNote
        '
        Me.lblCroppingNote.BackColor = System.Drawing.SystemColors.Info
        Me.lblCroppingNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblCroppingNote, "lblCroppingNote")
        Me.lblCroppingNote.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCroppingNote.Name = "lblCroppingNote"
        '
        '_lblInches_1
        '
        Me._lblInches_1.BackColor = System.Drawing.Color.Transparent
        Me._lblInches_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblInches_1, "_lblInches_1")
        Me._lblInches_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInches.SetIndex(Me._lblInches_1, CType(1, Short))
        Me._lblInches_1.Name = "_lblInches_1"
        '
        '_lblInches_0
        '
        Me._lblInches_0.BackColor = System.Drawing.Color.Transparent
        Me._lblInches_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblInches_0, "_lblInches_0")
        Me._lblInches_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInches.SetIndex(Me._lblInches_0, CType(0, Short))
        Me._lblInches_0.Name = "_lblInches_0"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.picColorCropping)
        Me.Frame1.Controls.Add(Me.picGreyCropping)
        Me.Frame1.Controls.Add(Me.picBitonalCropping)
        Me.Frame1.Controls.Add(Me.Line_3)
        Me.Frame1.Controls.Add(Me.Line_2)
        Me.Frame1.Controls.Add(Me.Line_1)
        Me.Frame1.Controls.Add(Me.Line_0)
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        '
        'picColorCropping
        '
        Me.picColorCropping.BackColor = System.Drawing.SystemColors.Control
        Me.picColorCropping.Controls.Add(Me._txtColorInner_3)
        Me.picColorCropping.Controls.Add(Me._txtColorOuter_3)
        Me.picColorCropping.Controls.Add(Me._txtColorInner_2)
        Me.picColorCropping.Controls.Add(Me._txtColorOuter_2)
        Me.picColorCropping.Controls.Add(Me._txtColorInner_1)
        Me.picColorCropping.Controls.Add(Me._txtColorOuter_1)
        Me.picColorCropping.Controls.Add(Me._txtColorInner_0)
        Me.picColorCropping.Controls.Add(Me._txtColorOuter_0)
        Me.picColorCropping.Controls.Add(Me.cbColorCrop)
        Me.picColorCropping.Controls.Add(Me.lblColorDimensions)
        Me.picColorCropping.Controls.Add(Me.lblColorInner)
        Me.picColorCropping.Controls.Add(Me.lblColorOuter)
        Me.picColorCropping.Controls.Add(Me._lblColorBound_3)
        Me.picColorCropping.Controls.Add(Me._lblColorBound_2)
        Me.picColorCropping.Controls.Add(Me._lblColorBound_1)
        Me.picColorCropping.Controls.Add(Me._lblColorBound_0)
        Me.picColorCropping.Controls.Add(Me.lblColorCrop)
        Me.picColorCropping.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picColorCropping, "picColorCropping")
        Me.picColorCropping.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColorCropping.Name = "picColorCropping"
        Me.picColorCropping.TabStop = True
        '
        '_txtColorInner_3
        '
        Me._txtColorInner_3.AcceptsReturn = True
        Me._txtColorInner_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorInner_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorInner_3, "_txtColorInner_3")
        Me._txtColorInner_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorInner.SetIndex(Me._txtColorInner_3, CType(3, Short))
        Me._txtColorInner_3.Name = "_txtColorInner_3"
        '
        '_txtColorOuter_3
        '
        Me._txtColorOuter_3.AcceptsReturn = True
        Me._txtColorOuter_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorOuter_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorOuter_3, "_txtColorOuter_3")
        Me._txtColorOuter_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorOuter.SetIndex(Me._txtColorOuter_3, CType(3, Short))
        Me._txtColorOuter_3.Name = "_txtColorOuter_3"
        '
        '_txtColorInner_2
        '
        Me._txtColorInner_2.AcceptsReturn = True
        Me._txtColorInner_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorInner_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorInner_2, "_txtColorInner_2")
        Me._txtColorInner_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorInner.SetIndex(Me._txtColorInner_2, CType(2, Short))
        Me._txtColorInner_2.Name = "_txtColorInner_2"
        '
        '_txtColorOuter_2
        '
        Me._txtColorOuter_2.AcceptsReturn = True
        Me._txtColorOuter_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorOuter_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorOuter_2, "_txtColorOuter_2")
        Me._txtColorOuter_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorOuter.SetIndex(Me._txtColorOuter_2, CType(2, Short))
        Me._txtColorOuter_2.Name = "_txtColorOuter_2"
        '
        '_txtColorInner_1
        '
        Me._txtColorInner_1.AcceptsReturn = True
        Me._txtColorInner_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorInner_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorInner_1, "_txtColorInner_1")
        Me._txtColorInner_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorInner.SetIndex(Me._txtColorInner_1, CType(1, Short))
        Me._txtColorInner_1.Name = "_txtColorInner_1"
        '
        '_txtColorOuter_1
        '
        Me._txtColorOuter_1.AcceptsReturn = True
        Me._txtColorOuter_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorOuter_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorOuter_1, "_txtColorOuter_1")
        Me._txtColorOuter_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorOuter.SetIndex(Me._txtColorOuter_1, CType(1, Short))
        Me._txtColorOuter_1.Name = "_txtColorOuter_1"
        '
        '_txtColorInner_0
        '
        Me._txtColorInner_0.AcceptsReturn = True
        Me._txtColorInner_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorInner_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorInner_0, "_txtColorInner_0")
        Me._txtColorInner_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorInner.SetIndex(Me._txtColorInner_0, CType(0, Short))
        Me._txtColorInner_0.Name = "_txtColorInner_0"
        '
        '_txtColorOuter_0
        '
        Me._txtColorOuter_0.AcceptsReturn = True
        Me._txtColorOuter_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtColorOuter_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtColorOuter_0, "_txtColorOuter_0")
        Me._txtColorOuter_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColorOuter.SetIndex(Me._txtColorOuter_0, CType(0, Short))
        Me._txtColorOuter_0.Name = "_txtColorOuter_0"
        '
        'cbColorCrop
        '
        Me.cbColorCrop.BackColor = System.Drawing.SystemColors.Window
        Me.cbColorCrop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbColorCrop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbColorCrop, "cbColorCrop")
        Me.cbColorCrop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbColorCrop.Items.AddRange(New Object() {resources.GetString("cbColorCrop.Items"), resources.GetString("cbColorCrop.Items1")})
        Me.cbColorCrop.Name = "cbColorCrop"
        '
        'lblColorDimensions
        '
        Me.lblColorDimensions.BackColor = System.Drawing.Color.Transparent
        Me.lblColorDimensions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblColorDimensions, "lblColorDimensions")
        Me.lblColorDimensions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorDimensions.Name = "lblColorDimensions"
        '
        'lblColorInner
        '
        Me.lblColorInner.BackColor = System.Drawing.Color.Transparent
        Me.lblColorInner.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblColorInner, "lblColorInner")
        Me.lblColorInner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorInner.Name = "lblColorInner"
        '
        'lblColorOuter
        '
        Me.lblColorOuter.BackColor = System.Drawing.Color.Transparent
        Me.lblColorOuter.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblColorOuter, "lblColorOuter")
        Me.lblColorOuter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorOuter.Name = "lblColorOuter"
        '
        '_lblColorBound_3
        '
        Me._lblColorBound_3.BackColor = System.Drawing.Color.Transparent
        Me._lblColorBound_3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblColorBound_3, "_lblColorBound_3")
        Me._lblColorBound_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorBound.SetIndex(Me._lblColorBound_3, CType(3, Short))
        Me._lblColorBound_3.Name = "_lblColorBound_3"
        '
        '_lblColorBound_2
        '
        Me._lblColorBound_2.BackColor = System.Drawing.Color.Transparent
        Me._lblColorBound_2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblColorBound_2, "_lblColorBound_2")
        Me._lblColorBound_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorBound.SetIndex(Me._lblColorBound_2, CType(2, Short))
        Me._lblColorBound_2.Name = "_lblColorBound_2"
        '
        '_lblColorBound_1
        '
        Me._lblColorBound_1.BackColor = System.Drawing.Color.Transparent
        Me._lblColorBound_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblColorBound_1, "_lblColorBound_1")
        Me._lblColorBound_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorBound.SetIndex(Me._lblColorBound_1, CType(1, Short))
        Me._lblColorBound_1.Name = "_lblColorBound_1"
        '
        '_lblColorBound_0
        '
        Me._lblColorBound_0.BackColor = System.Drawing.Color.Transparent
        Me._lblColorBound_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblColorBound_0, "_lblColorBound_0")
        Me._lblColorBound_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorBound.SetIndex(Me._lblColorBound_0, CType(0, Short))
        Me._lblColorBound_0.Name = "_lblColorBound_0"
        '
        'lblColorCrop
        '
        Me.lblColorCrop.BackColor = System.Drawing.Color.Transparent
        Me.lblColorCrop.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblColorCrop, "lblColorCrop")
        Me.lblColorCrop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorCrop.Name = "lblColorCrop"
        '
        'picGreyCropping
        '
        Me.picGreyCropping.BackColor = System.Drawing.SystemColors.Control
        Me.picGreyCropping.Controls.Add(Me._txtGreyInner_3)
        Me.picGreyCropping.Controls.Add(Me._txtGreyOuter_3)
        Me.picGreyCropping.Controls.Add(Me._txtGreyInner_2)
        Me.picGreyCropping.Controls.Add(Me._txtGreyOuter_2)
        Me.picGreyCropping.Controls.Add(Me._txtGreyInner_1)
        Me.picGreyCropping.Controls.Add(Me._txtGreyOuter_1)
        Me.picGreyCropping.Controls.Add(Me._txtGreyInner_0)
        Me.picGreyCropping.Controls.Add(Me._txtGreyOuter_0)
        Me.picGreyCropping.Controls.Add(Me.cbGreyCrop)
        Me.picGreyCropping.Controls.Add(Me.lblGreyDimensions)
        Me.picGreyCropping.Controls.Add(Me.lblGreyInner)
        Me.picGreyCropping.Controls.Add(Me.lblGreyOuter)
        Me.picGreyCropping.Controls.Add(Me._lblGreyBound_3)
        Me.picGreyCropping.Controls.Add(Me._lblGreyBound_2)
        Me.picGreyCropping.Controls.Add(Me._lblGreyBound_1)
        Me.picGreyCropping.Controls.Add(Me._lblGreyBound_0)
        Me.picGreyCropping.Controls.Add(Me.lblGreyCrop)
        Me.picGreyCropping.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picGreyCropping, "picGreyCropping")
        Me.picGreyCropping.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picGreyCropping.Name = "picGreyCropping"
        Me.picGreyCropping.TabStop = True
        '
        '_txtGreyInner_3
        '
        Me._txtGreyInner_3.AcceptsReturn = True
        Me._txtGreyInner_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyInner_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyInner_3, "_txtGreyInner_3")
        Me._txtGreyInner_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyInner.SetIndex(Me._txtGreyInner_3, CType(3, Short))
        Me._txtGreyInner_3.Name = "_txtGreyInner_3"
        '
        '_txtGreyOuter_3
        '
        Me._txtGreyOuter_3.AcceptsReturn = True
        Me._txtGreyOuter_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyOuter_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyOuter_3, "_txtGreyOuter_3")
        Me._txtGreyOuter_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyOuter.SetIndex(Me._txtGreyOuter_3, CType(3, Short))
        Me._txtGreyOuter_3.Name = "_txtGreyOuter_3"
        '
        '_txtGreyInner_2
        '
        Me._txtGreyInner_2.AcceptsReturn = True
        Me._txtGreyInner_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyInner_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyInner_2, "_txtGreyInner_2")
        Me._txtGreyInner_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyInner.SetIndex(Me._txtGreyInner_2, CType(2, Short))
        Me._txtGreyInner_2.Name = "_txtGreyInner_2"
        '
        '_txtGreyOuter_2
        '
        Me._txtGreyOuter_2.AcceptsReturn = True
        Me._txtGreyOuter_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyOuter_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyOuter_2, "_txtGreyOuter_2")
        Me._txtGreyOuter_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyOuter.SetIndex(Me._txtGreyOuter_2, CType(2, Short))
        Me._txtGreyOuter_2.Name = "_txtGreyOuter_2"
        '
        '_txtGreyInner_1
        '
        Me._txtGreyInner_1.AcceptsReturn = True
        Me._txtGreyInner_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyInner_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyInner_1, "_txtGreyInner_1")
        Me._txtGreyInner_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyInner.SetIndex(Me._txtGreyInner_1, CType(1, Short))
        Me._txtGreyInner_1.Name = "_txtGreyInner_1"
        '
        '_txtGreyOuter_1
        '
        Me._txtGreyOuter_1.AcceptsReturn = True
        Me._txtGreyOuter_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyOuter_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyOuter_1, "_txtGreyOuter_1")
        Me._txtGreyOuter_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyOuter.SetIndex(Me._txtGreyOuter_1, CType(1, Short))
        Me._txtGreyOuter_1.Name = "_txtGreyOuter_1"
        '
        '_txtGreyInner_0
        '
        Me._txtGreyInner_0.AcceptsReturn = True
        Me._txtGreyInner_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyInner_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyInner_0, "_txtGreyInner_0")
        Me._txtGreyInner_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyInner.SetIndex(Me._txtGreyInner_0, CType(0, Short))
        Me._txtGreyInner_0.Name = "_txtGreyInner_0"
        '
        '_txtGreyOuter_0
        '
        Me._txtGreyOuter_0.AcceptsReturn = True
        Me._txtGreyOuter_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtGreyOuter_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtGreyOuter_0, "_txtGreyOuter_0")
        Me._txtGreyOuter_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGreyOuter.SetIndex(Me._txtGreyOuter_0, CType(0, Short))
        Me._txtGreyOuter_0.Name = "_txtGreyOuter_0"
        '
        'cbGreyCrop
        '
        Me.cbGreyCrop.BackColor = System.Drawing.SystemColors.Window
        Me.cbGreyCrop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbGreyCrop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbGreyCrop, "cbGreyCrop")
        Me.cbGreyCrop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbGreyCrop.Items.AddRange(New Object() {resources.GetString("cbGreyCrop.Items"), resources.GetString("cbGreyCrop.Items1")})
        Me.cbGreyCrop.Name = "cbGreyCrop"
        '
        'lblGreyDimensions
        '
        Me.lblGreyDimensions.BackColor = System.Drawing.Color.Transparent
        Me.lblGreyDimensions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblGreyDimensions, "lblGreyDimensions")
        Me.lblGreyDimensions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyDimensions.Name = "lblGreyDimensions"
        '
        'lblGreyInner
        '
        Me.lblGreyInner.BackColor = System.Drawing.Color.Transparent
        Me.lblGreyInner.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblGreyInner, "lblGreyInner")
        Me.lblGreyInner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyInner.Name = "lblGreyInner"
        '
        'lblGreyOuter
        '
        Me.lblGreyOuter.BackColor = System.Drawing.Color.Transparent
        Me.lblGreyOuter.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblGreyOuter, "lblGreyOuter")
        Me.lblGreyOuter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyOuter.Name = "lblGreyOuter"
        '
        '_lblGreyBound_3
        '
        Me._lblGreyBound_3.BackColor = System.Drawing.Color.Transparent
        Me._lblGreyBound_3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblGreyBound_3, "_lblGreyBound_3")
        Me._lblGreyBound_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyBound.SetIndex(Me._lblGreyBound_3, CType(3, Short))
        Me._lblGreyBound_3.Name = "_lblGreyBound_3"
        '
        '_lblGreyBound_2
        '
        Me._lblGreyBound_2.BackColor = System.Drawing.Color.Transparent
        Me._lblGreyBound_2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblGreyBound_2, "_lblGreyBound_2")
        Me._lblGreyBound_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyBound.SetIndex(Me._lblGreyBound_2, CType(2, Short))
        Me._lblGreyBound_2.Name = "_lblGreyBound_2"
        '
        '_lblGreyBound_1
        '
        Me._lblGreyBound_1.BackColor = System.Drawing.Color.Transparent
        Me._lblGreyBound_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblGreyBound_1, "_lblGreyBound_1")
        Me._lblGreyBound_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyBound.SetIndex(Me._lblGreyBound_1, CType(1, Short))
        Me._lblGreyBound_1.Name = "_lblGreyBound_1"
        '
        '_lblGreyBound_0
        '
        Me._lblGreyBound_0.BackColor = System.Drawing.Color.Transparent
        Me._lblGreyBound_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblGreyBound_0, "_lblGreyBound_0")
        Me._lblGreyBound_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyBound.SetIndex(Me._lblGreyBound_0, CType(0, Short))
        Me._lblGreyBound_0.Name = "_lblGreyBound_0"
        '
        'lblGreyCrop
        '
        Me.lblGreyCrop.BackColor = System.Drawing.Color.Transparent
        Me.lblGreyCrop.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblGreyCrop, "lblGreyCrop")
        Me.lblGreyCrop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGreyCrop.Name = "lblGreyCrop"
        '
        'picBitonalCropping
        '
        Me.picBitonalCropping.BackColor = System.Drawing.SystemColors.Control
        Me.picBitonalCropping.Controls.Add(Me.cbBitonalCropFillColor)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalPad_3)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalPad_2)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalPad_1)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalPad_0)
        Me.picBitonalCropping.Controls.Add(Me.cbBitonalCrop)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalOuter_0)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalInner_0)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalOuter_1)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalInner_1)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalOuter_2)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalInner_2)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalOuter_3)
        Me.picBitonalCropping.Controls.Add(Me._txtBitonalInner_3)
        Me.picBitonalCropping.Controls.Add(Me.lblBitonalCropFillColor)
        Me.picBitonalCropping.Controls.Add(Me.lblBitonalPad)
        Me.picBitonalCropping.Controls.Add(Me.lblBitonalCrop)
        Me.picBitonalCropping.Controls.Add(Me._lblBitonalBound_0)
        Me.picBitonalCropping.Controls.Add(Me._lblBitonalBound_1)
        Me.picBitonalCropping.Controls.Add(Me._lblBitonalBound_2)
        Me.picBitonalCropping.Controls.Add(Me._lblBitonalBound_3)
        Me.picBitonalCropping.Controls.Add(Me.lblBitonalOuter)
        Me.picBitonalCropping.Controls.Add(Me.lblBitonalInner)
        Me.picBitonalCropping.Controls.Add(Me.lblBitonalDimensions)
        Me.picBitonalCropping.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picBitonalCropping, "picBitonalCropping")
        Me.picBitonalCropping.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picBitonalCropping.Name = "picBitonalCropping"
        Me.picBitonalCropping.TabStop = True
        '
        'cbBitonalCropFillColor
        '
        Me.cbBitonalCropFillColor.BackColor = System.Drawing.SystemColors.Window
        Me.cbBitonalCropFillColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbBitonalCropFillColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBitonalCropFillColor, "cbBitonalCropFillColor")
        Me.cbBitonalCropFillColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbBitonalCropFillColor.Items.AddRange(New Object() {resources.GetString("cbBitonalCropFillColor.Items"), resources.GetString("cbBitonalCropFillColor.Items1"), resources.GetString("cbBitonalCropFillColor.Items2")})
        Me.cbBitonalCropFillColor.Name = "cbBitonalCropFillColor"
        '
        '_txtBitonalPad_3
        '
        Me._txtBitonalPad_3.AcceptsReturn = True
        Me._txtBitonalPad_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalPad_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalPad_3, "_txtBitonalPad_3")
        Me._txtBitonalPad_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalPad.SetIndex(Me._txtBitonalPad_3, CType(3, Short))
        Me._txtBitonalPad_3.Name = "_txtBitonalPad_3"
        '
        '_txtBitonalPad_2
        '
        Me._txtBitonalPad_2.AcceptsReturn = True
        Me._txtBitonalPad_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalPad_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalPad_2, "_txtBitonalPad_2")
        Me._txtBitonalPad_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalPad.SetIndex(Me._txtBitonalPad_2, CType(2, Short))
        Me._txtBitonalPad_2.Name = "_txtBitonalPad_2"
        '
        '_txtBitonalPad_1
        '
        Me._txtBitonalPad_1.AcceptsReturn = True
        Me._txtBitonalPad_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalPad_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalPad_1, "_txtBitonalPad_1")
        Me._txtBitonalPad_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalPad.SetIndex(Me._txtBitonalPad_1, CType(1, Short))
        Me._txtBitonalPad_1.Name = "_txtBitonalPad_1"
        '
        '_txtBitonalPad_0
        '
        Me._txtBitonalPad_0.AcceptsReturn = True
        Me._txtBitonalPad_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalPad_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalPad_0, "_txtBitonalPad_0")
        Me._txtBitonalPad_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalPad.SetIndex(Me._txtBitonalPad_0, CType(0, Short))
        Me._txtBitonalPad_0.Name = "_txtBitonalPad_0"
        '
        'cbBitonalCrop
        '
        Me.cbBitonalCrop.BackColor = System.Drawing.SystemColors.Window
        Me.cbBitonalCrop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbBitonalCrop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBitonalCrop, "cbBitonalCrop")
        Me.cbBitonalCrop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbBitonalCrop.Items.AddRange(New Object() {resources.GetString("cbBitonalCrop.Items"), resources.GetString("cbBitonalCrop.Items1"), resources.GetString("cbBitonalCrop.Items2"), resources.GetString("cbBitonalCrop.Items3")})
        Me.cbBitonalCrop.Name = "cbBitonalCrop"
        '
        '_txtBitonalOuter_0
        '
        Me._txtBitonalOuter_0.AcceptsReturn = True
        Me._txtBitonalOuter_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalOuter_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalOuter_0, "_txtBitonalOuter_0")
        Me._txtBitonalOuter_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalOuter.SetIndex(Me._txtBitonalOuter_0, CType(0, Short))
        Me._txtBitonalOuter_0.Name = "_txtBitonalOuter_0"
        '
        '_txtBitonalInner_0
        '
        Me._txtBitonalInner_0.AcceptsReturn = True
        Me._txtBitonalInner_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalInner_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalInner_0, "_txtBitonalInner_0")
        Me._txtBitonalInner_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalInner.SetIndex(Me._txtBitonalInner_0, CType(0, Short))
        Me._txtBitonalInner_0.Name = "_txtBitonalInner_0"
        '
        '_txtBitonalOuter_1
        '
        Me._txtBitonalOuter_1.AcceptsReturn = True
        Me._txtBitonalOuter_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalOuter_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalOuter_1, "_txtBitonalOuter_1")
        Me._txtBitonalOuter_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalOuter.SetIndex(Me._txtBitonalOuter_1, CType(1, Short))
        Me._txtBitonalOuter_1.Name = "_txtBitonalOuter_1"
        '
        '_txtBitonalInner_1
        '
        Me._txtBitonalInner_1.AcceptsReturn = True
        Me._txtBitonalInner_1.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalInner_1.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalInner_1, "_txtBitonalInner_1")
        Me._txtBitonalInner_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalInner.SetIndex(Me._txtBitonalInner_1, CType(1, Short))
        Me._txtBitonalInner_1.Name = "_txtBitonalInner_1"
        '
        '_txtBitonalOuter_2
        '
        Me._txtBitonalOuter_2.AcceptsReturn = True
        Me._txtBitonalOuter_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalOuter_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalOuter_2, "_txtBitonalOuter_2")
        Me._txtBitonalOuter_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalOuter.SetIndex(Me._txtBitonalOuter_2, CType(2, Short))
        Me._txtBitonalOuter_2.Name = "_txtBitonalOuter_2"
        '
        '_txtBitonalInner_2
        '
        Me._txtBitonalInner_2.AcceptsReturn = True
        Me._txtBitonalInner_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalInner_2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalInner_2, "_txtBitonalInner_2")
        Me._txtBitonalInner_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalInner.SetIndex(Me._txtBitonalInner_2, CType(2, Short))
        Me._txtBitonalInner_2.Name = "_txtBitonalInner_2"
        '
        '_txtBitonalOuter_3
        '
        Me._txtBitonalOuter_3.AcceptsReturn = True
        Me._txtBitonalOuter_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalOuter_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalOuter_3, "_txtBitonalOuter_3")
        Me._txtBitonalOuter_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalOuter.SetIndex(Me._txtBitonalOuter_3, CType(3, Short))
        Me._txtBitonalOuter_3.Name = "_txtBitonalOuter_3"
        '
        '_txtBitonalInner_3
        '
        Me._txtBitonalInner_3.AcceptsReturn = True
        Me._txtBitonalInner_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtBitonalInner_3.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me._txtBitonalInner_3, "_txtBitonalInner_3")
        Me._txtBitonalInner_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBitonalInner.SetIndex(Me._txtBitonalInner_3, CType(3, Short))
        Me._txtBitonalInner_3.Name = "_txtBitonalInner_3"
        '
        'lblBitonalCropFillColor
        '
        Me.lblBitonalCropFillColor.BackColor = System.Drawing.Color.Transparent
        Me.lblBitonalCropFillColor.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalCropFillColor, "lblBitonalCropFillColor")
        Me.lblBitonalCropFillColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalCropFillColor.Name = "lblBitonalCropFillColor"
        '
        'lblBitonalPad
        '
        Me.lblBitonalPad.BackColor = System.Drawing.Color.Transparent
        Me.lblBitonalPad.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalPad, "lblBitonalPad")
        Me.lblBitonalPad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalPad.Name = "lblBitonalPad"
        '
        'lblBitonalCrop
        '
        Me.lblBitonalCrop.BackColor = System.Drawing.Color.Transparent
        Me.lblBitonalCrop.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalCrop, "lblBitonalCrop")
        Me.lblBitonalCrop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalCrop.Name = "lblBitonalCrop"
        '
        '_lblBitonalBound_0
        '
        Me._lblBitonalBound_0.BackColor = System.Drawing.Color.Transparent
        Me._lblBitonalBound_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBitonalBound_0, "_lblBitonalBound_0")
        Me._lblBitonalBound_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalBound.SetIndex(Me._lblBitonalBound_0, CType(0, Short))
        Me._lblBitonalBound_0.Name = "_lblBitonalBound_0"
        '
        '_lblBitonalBound_1
        '
        Me._lblBitonalBound_1.BackColor = System.Drawing.Color.Transparent
        Me._lblBitonalBound_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBitonalBound_1, "_lblBitonalBound_1")
        Me._lblBitonalBound_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalBound.SetIndex(Me._lblBitonalBound_1, CType(1, Short))
        Me._lblBitonalBound_1.Name = "_lblBitonalBound_1"
        '
        '_lblBitonalBound_2
        '
        Me._lblBitonalBound_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBitonalBound_2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBitonalBound_2, "_lblBitonalBound_2")
        Me._lblBitonalBound_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalBound.SetIndex(Me._lblBitonalBound_2, CType(2, Short))
        Me._lblBitonalBound_2.Name = "_lblBitonalBound_2"
        '
        '_lblBitonalBound_3
        '
        Me._lblBitonalBound_3.BackColor = System.Drawing.Color.Transparent
        Me._lblBitonalBound_3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBitonalBound_3, "_lblBitonalBound_3")
        Me._lblBitonalBound_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalBound.SetIndex(Me._lblBitonalBound_3, CType(3, Short))
        Me._lblBitonalBound_3.Name = "_lblBitonalBound_3"
        '
        'lblBitonalOuter
        '
        Me.lblBitonalOuter.BackColor = System.Drawing.Color.Transparent
        Me.lblBitonalOuter.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalOuter, "lblBitonalOuter")
        Me.lblBitonalOuter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalOuter.Name = "lblBitonalOuter"
        '
        'lblBitonalInner
        '
        Me.lblBitonalInner.BackColor = System.Drawing.Color.Transparent
        Me.lblBitonalInner.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalInner, "lblBitonalInner")
        Me.lblBitonalInner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalInner.Name = "lblBitonalInner"
        '
        'lblBitonalDimensions
        '
        Me.lblBitonalDimensions.BackColor = System.Drawing.Color.Transparent
        Me.lblBitonalDimensions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBitonalDimensions, "lblBitonalDimensions")
        Me.lblBitonalDimensions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBitonalDimensions.Name = "lblBitonalDimensions"
        '
        'Line_3
        '
        Me.Line_3.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Line_3, "Line_3")
        Me.Line_3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Line_3.Name = "Line_3"
        '
        'Line_2
        '
        Me.Line_2.BackColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.Line_2, "Line_2")
        Me.Line_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Line_2.Name = "Line_2"
        '
        'Line_1
        '
        Me.Line_1.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Line_1, "Line_1")
        Me.Line_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Line_1.Name = "Line_1"
        '
        'Line_0
        '
        Me.Line_0.BackColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.Line_0, "Line_0")
        Me.Line_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Line_0.Name = "Line_0"
        '
        'picPdf2Pdf
        '
        Me.picPdf2Pdf.BackColor = System.Drawing.SystemColors.Control
        Me.picPdf2Pdf.Controls.Add(Me.optRasterizeAll)
        Me.picPdf2Pdf.Controls.Add(Me.optRasterizeOCROnly)
        Me.picPdf2Pdf.Controls.Add(Me.optDontRasterize)
        Me.picPdf2Pdf.Controls.Add(Me.frRecompression)
        Me.picPdf2Pdf.Controls.Add(Me.PdfResFrame)
        Me.picPdf2Pdf.Controls.Add(Me.PdfColorFrame)
        Me.picPdf2Pdf.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picPdf2Pdf, "picPdf2Pdf")
        Me.picPdf2Pdf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPdf2Pdf.Name = "picPdf2Pdf"
        Me.picPdf2Pdf.TabStop = True
        '
        'optRasterizeAll
        '
        resources.ApplyResources(Me.optRasterizeAll, "optRasterizeAll")
        Me.optRasterizeAll.Name = "optRasterizeAll"
        Me.optRasterizeAll.UseVisualStyleBackColor = True
        '
        'optRasterizeOCROnly
        '
        resources.ApplyResources(Me.optRasterizeOCROnly, "optRasterizeOCROnly")
        Me.optRasterizeOCROnly.Name = "optRasterizeOCROnly"
        Me.optRasterizeOCROnly.UseVisualStyleBackColor = True
        '
        'optDontRasterize
        '
        resources.ApplyResources(Me.optDontRasterize, "optDontRasterize")
        Me.optDontRasterize.Checked = True
        Me.optDontRasterize.Name = "optDontRasterize"
        Me.optDontRasterize.TabStop = True
        Me.optDontRasterize.UseVisualStyleBackColor = True
        '
        'frRecompression
        '
        Me.frRecompression.BackColor = System.Drawing.SystemColors.Control
        Me.frRecompression.Controls.Add(Me.chkKeepBackground)
        resources.ApplyResources(Me.frRecompression, "frRecompression")
        Me.frRecompression.ForeColor = System.Drawing.Color.SteelBlue
        Me.frRecompression.Name = "frRecompression"
        Me.frRecompression.TabStop = False
        '
        'chkKeepBackground
        '
        Me.chkKeepBackground.BackColor = System.Drawing.SystemColors.Control
        Me.chkKeepBackground.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkKeepBackground, "chkKeepBackground")
        Me.chkKeepBackground.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKeepBackground.Name = "chkKeepBackground"
        Me.chkKeepBackground.UseVisualStyleBackColor = False
        '
        'PdfResFrame
        '
        Me.PdfResFrame.BackColor = System.Drawing.SystemColors.Control
        Me.PdfResFrame.Controls.Add(Me.DpiCombo)
        Me.PdfResFrame.Controls.Add(Me.ResolutionOption_0)
        Me.PdfResFrame.Controls.Add(Me.ResolutionOption_1)
        Me.PdfResFrame.Controls.Add(Me.DpiLabel)
        resources.ApplyResources(Me.PdfResFrame, "PdfResFrame")
        Me.PdfResFrame.ForeColor = System.Drawing.Color.SteelBlue
        Me.PdfResFrame.Name = "PdfResFrame"
        Me.PdfResFrame.TabStop = False
        '
        'DpiCombo
        '
        Me.DpiCombo.BackColor = System.Drawing.SystemColors.Control
        Me.DpiCombo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.DpiCombo, "DpiCombo")
        Me.DpiCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DpiCombo.Name = "DpiCombo"
        '
        'ResolutionOption_0
        '
        Me.ResolutionOption_0.BackColor = System.Drawing.SystemColors.Control
        Me.ResolutionOption_0.Checked = True
        Me.ResolutionOption_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ResolutionOption_0, "ResolutionOption_0")
        Me.ResolutionOption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResolutionOption_0.Name = "ResolutionOption_0"
        Me.ResolutionOption_0.TabStop = True
        Me.ResolutionOption_0.UseVisualStyleBackColor = False
        '
        'ResolutionOption_1
        '
        Me.ResolutionOption_1.BackColor = System.Drawing.SystemColors.Control
        Me.ResolutionOption_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ResolutionOption_1, "ResolutionOption_1")
        Me.ResolutionOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResolutionOption_1.Name = "ResolutionOption_1"
        Me.ResolutionOption_1.TabStop = True
        Me.ResolutionOption_1.UseVisualStyleBackColor = False
        '
        'DpiLabel
        '
        Me.DpiLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DpiLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.DpiLabel, "DpiLabel")
        Me.DpiLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DpiLabel.Name = "DpiLabel"
        '
        'PdfColorFrame
        '
        Me.PdfColorFrame.BackColor = System.Drawing.SystemColors.Control
        Me.PdfColorFrame.Controls.Add(Me.cbColorspace)
        Me.PdfColorFrame.Controls.Add(Me.PDFColorToggle_1)
        Me.PdfColorFrame.Controls.Add(Me.PDFColorToggle_0)
        resources.ApplyResources(Me.PdfColorFrame, "PdfColorFrame")
        Me.PdfColorFrame.ForeColor = System.Drawing.Color.SteelBlue
        Me.PdfColorFrame.Name = "PdfColorFrame"
        Me.PdfColorFrame.TabStop = False
        '
        'cbColorspace
        '
        Me.cbColorspace.BackColor = System.Drawing.SystemColors.Control
        Me.cbColorspace.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbColorspace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbColorspace, "cbColorspace")
        Me.cbColorspace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbColorspace.Items.AddRange(New Object() {resources.GetString("cbColorspace.Items"), resources.GetString("cbColorspace.Items1"), resources.GetString("cbColorspace.Items2")})
        Me.cbColorspace.Name = "cbColorspace"
        '
        'PDFColorToggle_1
        '
        Me.PDFColorToggle_1.BackColor = System.Drawing.SystemColors.Control
        Me.PDFColorToggle_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.PDFColorToggle_1, "PDFColorToggle_1")
        Me.PDFColorToggle_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PDFColorToggle_1.Name = "PDFColorToggle_1"
        Me.PDFColorToggle_1.TabStop = True
        Me.PDFColorToggle_1.UseVisualStyleBackColor = False
        '
        'PDFColorToggle_0
        '
        Me.PDFColorToggle_0.BackColor = System.Drawing.SystemColors.Control
        Me.PDFColorToggle_0.Checked = True
        Me.PDFColorToggle_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.PDFColorToggle_0, "PDFColorToggle_0")
        Me.PDFColorToggle_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PDFColorToggle_0.Name = "PDFColorToggle_0"
        Me.PDFColorToggle_0.TabStop = True
        Me.PDFColorToggle_0.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.picPreprocessing)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.picPdf2Pdf)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.picCropping)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.lblDeskewNote)
        Me.TabPage4.Controls.Add(Me.frInterpolationMethods)
        Me.TabPage4.Controls.Add(Me.cbRotationAngle)
        Me.TabPage4.Controls.Add(Me.cbRotateOption)
        Me.TabPage4.Controls.Add(Me.frDeskewProperties)
        Me.TabPage4.Controls.Add(Me.lblRotationAngle)
        Me.TabPage4.Controls.Add(Me.lblDeskew)
        Me.TabPage4.Controls.Add(Me.picDeskew)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'lblDeskewNote
        '
        Me.lblDeskewNote.BackColor = System.Drawing.SystemColors.Info
        Me.lblDeskewNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDeskewNote, "lblDeskewNote")
        Me.lblDeskewNote.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDeskewNote.Name = "lblDeskewNote"
        '
        'frInterpolationMethods
        '
        Me.frInterpolationMethods.BackColor = System.Drawing.SystemColors.Control
        Me.frInterpolationMethods.Controls.Add(Me.cbColorDeskewInterpMode)
        Me.frInterpolationMethods.Controls.Add(Me.lblColorDeskewMethod)
        Me.frInterpolationMethods.Controls.Add(Me.cbGreyDeskewInterpMode)
        Me.frInterpolationMethods.Controls.Add(Me.lblGreyDeskewMethod)
        Me.frInterpolationMethods.Controls.Add(Me.cbBitonalDeskewInterpMode)
        Me.frInterpolationMethods.Controls.Add(Me.lblBitonalDeskewMethod)
        resources.ApplyResources(Me.frInterpolationMethods, "frInterpolationMethods")
        Me.frInterpolationMethods.ForeColor = System.Drawing.Color.SteelBlue
        Me.frInterpolationMethods.Name = "frInterpolationMethods"
        Me.frInterpolationMethods.TabStop = False
        '
        'cbColorDeskewInterpMode
        '
        Me.cbColorDeskewInterpMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColorDeskewInterpMode.Items.AddRange(New Object() {resources.GetString("cbColorDeskewInterpMode.Items"), resources.GetString("cbColorDeskewInterpMode.Items1"), resources.GetString("cbColorDeskewInterpMode.Items2")})
        resources.ApplyResources(Me.cbColorDeskewInterpMode, "cbColorDeskewInterpMode")
        Me.cbColorDeskewInterpMode.Name = "cbColorDeskewInterpMode"
        '
        'lblColorDeskewMethod
        '
        Me.lblColorDeskewMethod.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblColorDeskewMethod, "lblColorDeskewMethod")
        Me.lblColorDeskewMethod.Name = "lblColorDeskewMethod"
        '
        'cbGreyDeskewInterpMode
        '
        Me.cbGreyDeskewInterpMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGreyDeskewInterpMode.Items.AddRange(New Object() {resources.GetString("cbGreyDeskewInterpMode.Items"), resources.GetString("cbGreyDeskewInterpMode.Items1"), resources.GetString("cbGreyDeskewInterpMode.Items2")})
        resources.ApplyResources(Me.cbGreyDeskewInterpMode, "cbGreyDeskewInterpMode")
        Me.cbGreyDeskewInterpMode.Name = "cbGreyDeskewInterpMode"
        '
        'lblGreyDeskewMethod
        '
        Me.lblGreyDeskewMethod.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblGreyDeskewMethod, "lblGreyDeskewMethod")
        Me.lblGreyDeskewMethod.Name = "lblGreyDeskewMethod"
        '
        'cbBitonalDeskewInterpMode
        '
        Me.cbBitonalDeskewInterpMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBitonalDeskewInterpMode.Items.AddRange(New Object() {resources.GetString("cbBitonalDeskewInterpMode.Items"), resources.GetString("cbBitonalDeskewInterpMode.Items1"), resources.GetString("cbBitonalDeskewInterpMode.Items2")})
        resources.ApplyResources(Me.cbBitonalDeskewInterpMode, "cbBitonalDeskewInterpMode")
        Me.cbBitonalDeskewInterpMode.Name = "cbBitonalDeskewInterpMode"
        '
        'lblBitonalDeskewMethod
        '
        Me.lblBitonalDeskewMethod.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblBitonalDeskewMethod, "lblBitonalDeskewMethod")
        Me.lblBitonalDeskewMethod.Name = "lblBitonalDeskewMethod"
        '
        'cbRotationAngle
        '
        Me.cbRotationAngle.BackColor = System.Drawing.SystemColors.Window
        Me.cbRotationAngle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRotationAngle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbRotationAngle, "cbRotationAngle")
        Me.cbRotationAngle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbRotationAngle.Items.AddRange(New Object() {resources.GetString("cbRotationAngle.Items"), resources.GetString("cbRotationAngle.Items1"), resources.GetString("cbRotationAngle.Items2")})
        Me.cbRotationAngle.Name = "cbRotationAngle"
        '
        'cbRotateOption
        '
        Me.cbRotateOption.BackColor = System.Drawing.SystemColors.Window
        Me.cbRotateOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRotateOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbRotateOption, "cbRotateOption")
        Me.cbRotateOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbRotateOption.Items.AddRange(New Object() {resources.GetString("cbRotateOption.Items"), resources.GetString("cbRotateOption.Items1"), resources.GetString("cbRotateOption.Items2"), resources.GetString("cbRotateOption.Items3"), resources.GetString("cbRotateOption.Items4")})
        Me.cbRotateOption.Name = "cbRotateOption"
        '
        'frDeskewProperties
        '
        Me.frDeskewProperties.BackColor = System.Drawing.SystemColors.Control
        Me.frDeskewProperties.Controls.Add(Me.Picture1)
        resources.ApplyResources(Me.frDeskewProperties, "frDeskewProperties")
        Me.frDeskewProperties.ForeColor = System.Drawing.Color.SteelBlue
        Me.frDeskewProperties.Name = "frDeskewProperties"
        Me.frDeskewProperties.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me.optDeskewPageRange_1)
        Me.Picture1.Controls.Add(Me.optDeskewPageRange_0)
        Me.Picture1.Controls.Add(Me.txtDeskewEndPage)
        Me.Picture1.Controls.Add(Me.cbDeskewAlternation)
        Me.Picture1.Controls.Add(Me.txtDeskewStartPage)
        Me.Picture1.Controls.Add(Me.lblDeskewAlternation)
        Me.Picture1.Controls.Add(Me.lblDeskewRange)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Name = "Picture1"
        Me.Picture1.TabStop = True
        '
        'optDeskewPageRange_1
        '
        Me.optDeskewPageRange_1.BackColor = System.Drawing.SystemColors.Control
        Me.optDeskewPageRange_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optDeskewPageRange_1, "optDeskewPageRange_1")
        Me.optDeskewPageRange_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDeskewPageRange_1.Name = "optDeskewPageRange_1"
        Me.optDeskewPageRange_1.TabStop = True
        Me.optDeskewPageRange_1.UseVisualStyleBackColor = False
        '
        'optDeskewPageRange_0
        '
        Me.optDeskewPageRange_0.BackColor = System.Drawing.SystemColors.Control
        Me.optDeskewPageRange_0.Checked = True
        Me.optDeskewPageRange_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optDeskewPageRange_0, "optDeskewPageRange_0")
        Me.optDeskewPageRange_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDeskewPageRange_0.Name = "optDeskewPageRange_0"
        Me.optDeskewPageRange_0.TabStop = True
        Me.optDeskewPageRange_0.UseVisualStyleBackColor = False
        '
        'txtDeskewEndPage
        '
        Me.txtDeskewEndPage.AcceptsReturn = True
        Me.txtDeskewEndPage.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeskewEndPage.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtDeskewEndPage, "txtDeskewEndPage")
        Me.txtDeskewEndPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDeskewEndPage.Name = "txtDeskewEndPage"
        '
        'cbDeskewAlternation
        '
        Me.cbDeskewAlternation.BackColor = System.Drawing.SystemColors.Window
        Me.cbDeskewAlternation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDeskewAlternation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbDeskewAlternation, "cbDeskewAlternation")
        Me.cbDeskewAlternation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbDeskewAlternation.Items.AddRange(New Object() {resources.GetString("cbDeskewAlternation.Items"), resources.GetString("cbDeskewAlternation.Items1"), resources.GetString("cbDeskewAlternation.Items2")})
        Me.cbDeskewAlternation.Name = "cbDeskewAlternation"
        '
        'txtDeskewStartPage
        '
        Me.txtDeskewStartPage.AcceptsReturn = True
        Me.txtDeskewStartPage.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeskewStartPage.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtDeskewStartPage, "txtDeskewStartPage")
        Me.txtDeskewStartPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDeskewStartPage.Name = "txtDeskewStartPage"
        '
        'lblDeskewAlternation
        '
        Me.lblDeskewAlternation.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeskewAlternation.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblDeskewAlternation, "lblDeskewAlternation")
        Me.lblDeskewAlternation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeskewAlternation.Name = "lblDeskewAlternation"
        '
        'lblDeskewRange
        '
        Me.lblDeskewRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeskewRange.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblDeskewRange, "lblDeskewRange")
        Me.lblDeskewRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeskewRange.Name = "lblDeskewRange"
        '
        'lblRotationAngle
        '
        Me.lblRotationAngle.BackColor = System.Drawing.SystemColors.Control
        Me.lblRotationAngle.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblRotationAngle, "lblRotationAngle")
        Me.lblRotationAngle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRotationAngle.Name = "lblRotationAngle"
        '
        'lblDeskew
        '
        Me.lblDeskew.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeskew.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblDeskew, "lblDeskew")
        Me.lblDeskew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeskew.Name = "lblDeskew"
        '
        'picDeskew
        '
        Me.picDeskew.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.picDeskew, "picDeskew")
        Me.picDeskew.Name = "picDeskew"
        Me.picDeskew.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.cbInvertOption)
        Me.TabPage5.Controls.Add(Me.frInversionPageRange)
        Me.TabPage5.Controls.Add(Me.lblInvertOption)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Info
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Name = "Label8"
        '
        'cbInvertOption
        '
        Me.cbInvertOption.BackColor = System.Drawing.SystemColors.Window
        Me.cbInvertOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbInvertOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbInvertOption, "cbInvertOption")
        Me.cbInvertOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbInvertOption.Items.AddRange(New Object() {resources.GetString("cbInvertOption.Items"), resources.GetString("cbInvertOption.Items1"), resources.GetString("cbInvertOption.Items2")})
        Me.cbInvertOption.Name = "cbInvertOption"
        '
        'frInversionPageRange
        '
        Me.frInversionPageRange.BackColor = System.Drawing.SystemColors.Control
        Me.frInversionPageRange.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.frInversionPageRange, "frInversionPageRange")
        Me.frInversionPageRange.ForeColor = System.Drawing.Color.SteelBlue
        Me.frInversionPageRange.Name = "frInversionPageRange"
        Me.frInversionPageRange.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.txtInversionStartPage)
        Me.Panel1.Controls.Add(Me.cbInversionAlternation)
        Me.Panel1.Controls.Add(Me.txtInversionEndPage)
        Me.Panel1.Controls.Add(Me.optInversionPageRange_1)
        Me.Panel1.Controls.Add(Me.lblInversionRange)
        Me.Panel1.Controls.Add(Me.lblInversionAlternation)
        Me.Panel1.Controls.Add(Me.optInversionPageRange_0)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabStop = True
        '
        'txtInversionStartPage
        '
        Me.txtInversionStartPage.AcceptsReturn = True
        Me.txtInversionStartPage.BackColor = System.Drawing.SystemColors.Window
        Me.txtInversionStartPage.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtInversionStartPage, "txtInversionStartPage")
        Me.txtInversionStartPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInversionStartPage.Name = "txtInversionStartPage"
        '
        'cbInversionAlternation
        '
        Me.cbInversionAlternation.BackColor = System.Drawing.SystemColors.Window
        Me.cbInversionAlternation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbInversionAlternation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbInversionAlternation, "cbInversionAlternation")
        Me.cbInversionAlternation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbInversionAlternation.Items.AddRange(New Object() {resources.GetString("cbInversionAlternation.Items"), resources.GetString("cbInversionAlternation.Items1"), resources.GetString("cbInversionAlternation.Items2")})
        Me.cbInversionAlternation.Name = "cbInversionAlternation"
        '
        'txtInversionEndPage
        '
        Me.txtInversionEndPage.AcceptsReturn = True
        Me.txtInversionEndPage.BackColor = System.Drawing.SystemColors.Window
        Me.txtInversionEndPage.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtInversionEndPage, "txtInversionEndPage")
        Me.txtInversionEndPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInversionEndPage.Name = "txtInversionEndPage"
        '
        'optInversionPageRange_1
        '
        Me.optInversionPageRange_1.BackColor = System.Drawing.SystemColors.Control
        Me.optInversionPageRange_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optInversionPageRange_1, "optInversionPageRange_1")
        Me.optInversionPageRange_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optInversionPageRange_1.Name = "optInversionPageRange_1"
        Me.optInversionPageRange_1.TabStop = True
        Me.optInversionPageRange_1.UseVisualStyleBackColor = False
        '
        'lblInversionRange
        '
        Me.lblInversionRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblInversionRange.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblInversionRange, "lblInversionRange")
        Me.lblInversionRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInversionRange.Name = "lblInversionRange"
        '
        'lblInversionAlternation
        '
        Me.lblInversionAlternation.BackColor = System.Drawing.SystemColors.Control
        Me.lblInversionAlternation.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblInversionAlternation, "lblInversionAlternation")
        Me.lblInversionAlternation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInversionAlternation.Name = "lblInversionAlternation"
        '
        'optInversionPageRange_0
        '
        Me.optInversionPageRange_0.BackColor = System.Drawing.SystemColors.Control
        Me.optInversionPageRange_0.Checked = True
        Me.optInversionPageRange_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optInversionPageRange_0, "optInversionPageRange_0")
        Me.optInversionPageRange_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optInversionPageRange_0.Name = "optInversionPageRange_0"
        Me.optInversionPageRange_0.TabStop = True
        Me.optInversionPageRange_0.UseVisualStyleBackColor = False
        '
        'lblInvertOption
        '
        Me.lblInvertOption.BackColor = System.Drawing.SystemColors.Control
        Me.lblInvertOption.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblInvertOption, "lblInvertOption")
        Me.lblInvertOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInvertOption.Name = "lblInvertOption"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ImageProcForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "ImageProcForm"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.picPreprocessing.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.udGreyscaleThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.udColorThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picCropping.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.picColorCropping.ResumeLayout(False)
        Me.picColorCropping.PerformLayout()
        Me.picGreyCropping.ResumeLayout(False)
        Me.picGreyCropping.PerformLayout()
        Me.picBitonalCropping.ResumeLayout(False)
        Me.picBitonalCropping.PerformLayout()
        Me.picPdf2Pdf.ResumeLayout(False)
        Me.picPdf2Pdf.PerformLayout()
        Me.frRecompression.ResumeLayout(False)
        Me.PdfResFrame.ResumeLayout(False)
        Me.PdfColorFrame.ResumeLayout(False)
        CType(Me.lblBitonalBound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblColorBound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGreyBound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBitonalInner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBitonalOuter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBitonalPad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColorInner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColorOuter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGreyInner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGreyOuter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.frInterpolationMethods.ResumeLayout(False)
        Me.frDeskewProperties.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.picDeskew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.frInversionPageRange.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
