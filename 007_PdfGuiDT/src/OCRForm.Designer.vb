Partial Class OCRForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    'Required by the Control/Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'NOTE: The following procedure is required by the Control/Form Designer
    'It can be modified using the Control/Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OCRForm))
        Me.picOptions = New System.Windows.Forms.Panel
        Me.chkBarcodeRecognition = New System.Windows.Forms.CheckBox
        Me.chkIncludeICR = New System.Windows.Forms.CheckBox
        Me.chkIncludeOCR = New System.Windows.Forms.CheckBox
        Me.frPageRange = New System.Windows.Forms.GroupBox
        Me.optPageRange_1 = New System.Windows.Forms.RadioButton
        Me.optPageRange_0 = New System.Windows.Forms.RadioButton
        Me.txtFirstPage = New System.Windows.Forms.TextBox
        Me.txtLastPage = New System.Windows.Forms.TextBox
        Me.cbAlternation = New System.Windows.Forms.ComboBox
        Me.lblPages1 = New System.Windows.Forms.Label
        Me.frZones = New System.Windows.Forms.GroupBox
        Me.btnDefineZones = New System.Windows.Forms.Button
        Me.chkUseOCRZones = New System.Windows.Forms.CheckBox
        Me.frMode = New System.Windows.Forms.GroupBox
        Me.lblConfidencePct = New System.Windows.Forms.Label
        Me.udConfidence = New System.Windows.Forms.NumericUpDown
        Me.lblConfidenceLevel = New System.Windows.Forms.Label
        Me.cbOCRMode = New System.Windows.Forms.ComboBox
        Me.lblOCRMode = New System.Windows.Forms.Label
        Me.frLangDictionary = New System.Windows.Forms.GroupBox
        Me.txtOCRLanguages = New System.Windows.Forms.TextBox
        Me.lblLangDict = New System.Windows.Forms.Label
        Me.btnAddLanguages = New System.Windows.Forms.Button
        Me.chkUseCustomDict = New System.Windows.Forms.CheckBox
        Me.btnLangDictBrowse = New System.Windows.Forms.Button
        Me.txtLangDictFile = New System.Windows.Forms.TextBox
        Me.cbLanguage = New System.Windows.Forms.ComboBox
        Me.lblLangDict2 = New System.Windows.Forms.Label
        Me.lblLangDict1 = New System.Windows.Forms.Label
        Me.frOutput = New System.Windows.Forms.GroupBox
        Me.lblAuxFiletypeWarning = New System.Windows.Forms.Label
        Me.cbOutputFormat = New System.Windows.Forms.ComboBox
        Me.chkOutputText = New System.Windows.Forms.CheckBox
        Me.lblOutputFormat = New System.Windows.Forms.Label
        Me.frTextFormat = New System.Windows.Forms.GroupBox
        Me.udLineLength = New System.Windows.Forms.NumericUpDown
        Me.cbTextFormat = New System.Windows.Forms.ComboBox
        Me.lblLineLength = New System.Windows.Forms.Label
        Me.lblTextFormat = New System.Windows.Forms.Label
        Me.frDocOrientation = New System.Windows.Forms.GroupBox
        Me.chkTwoDimensionalOCR = New System.Windows.Forms.CheckBox
        Me.chkCheckOrientations = New System.Windows.Forms.CheckBox
        Me.frTimeoutSettings = New System.Windows.Forms.GroupBox
        Me.udTimeoutValue = New System.Windows.Forms.NumericUpDown
        Me.lblTimeoutValue2 = New System.Windows.Forms.Label
        Me.lblTimeoutValue1 = New System.Windows.Forms.Label
        Me.optLangDict = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog
        Me.lblNotSupported = New System.Windows.Forms.Label
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.picOptions.SuspendLayout()
        Me.frPageRange.SuspendLayout()
        Me.frZones.SuspendLayout()
        Me.frMode.SuspendLayout()
        CType(Me.udConfidence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frLangDictionary.SuspendLayout()
        Me.frOutput.SuspendLayout()
        Me.frTextFormat.SuspendLayout()
        CType(Me.udLineLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frDocOrientation.SuspendLayout()
        Me.frTimeoutSettings.SuspendLayout()
        CType(Me.udTimeoutValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLangDict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picOuter
        '
        resources.ApplyResources(Me.picOuter, "picOuter")
        '
        'picHeading
        '
        resources.ApplyResources(Me.picHeading, "picHeading")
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
        Me.picInner.Controls.Add(Me.picOptions)
        Me.picInner.Controls.Add(Me.lblNotSupported)
        resources.ApplyResources(Me.picInner, "picInner")
        '
        'picOptions
        '
        Me.picOptions.BackColor = System.Drawing.SystemColors.Control
        Me.picOptions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picOptions.Controls.Add(Me.chkBarcodeRecognition)
        Me.picOptions.Controls.Add(Me.chkIncludeICR)
        Me.picOptions.Controls.Add(Me.chkIncludeOCR)
        Me.picOptions.Controls.Add(Me.frPageRange)
        Me.picOptions.Controls.Add(Me.frZones)
        Me.picOptions.Controls.Add(Me.frMode)
        Me.picOptions.Controls.Add(Me.frLangDictionary)
        Me.picOptions.Controls.Add(Me.frOutput)
        Me.picOptions.Controls.Add(Me.frTextFormat)
        Me.picOptions.Controls.Add(Me.frDocOrientation)
        Me.picOptions.Controls.Add(Me.frTimeoutSettings)
        Me.picOptions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picOptions, "picOptions")
        Me.picOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picOptions.Name = "picOptions"
        Me.picOptions.TabStop = True
        '
        'chkBarcodeRecognition
        '
        resources.ApplyResources(Me.chkBarcodeRecognition, "chkBarcodeRecognition")
        Me.chkBarcodeRecognition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBarcodeRecognition.Name = "chkBarcodeRecognition"
        '
        'chkIncludeICR
        '
        resources.ApplyResources(Me.chkIncludeICR, "chkIncludeICR")
        Me.chkIncludeICR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncludeICR.Name = "chkIncludeICR"
        '
        'chkIncludeOCR
        '
        Me.chkIncludeOCR.BackColor = System.Drawing.SystemColors.Control
        Me.chkIncludeOCR.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkIncludeOCR, "chkIncludeOCR")
        Me.chkIncludeOCR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncludeOCR.Name = "chkIncludeOCR"
        Me.chkIncludeOCR.UseVisualStyleBackColor = False
        '
        'frPageRange
        '
        Me.frPageRange.BackColor = System.Drawing.SystemColors.Control
        Me.frPageRange.Controls.Add(Me.optPageRange_1)
        Me.frPageRange.Controls.Add(Me.optPageRange_0)
        Me.frPageRange.Controls.Add(Me.txtFirstPage)
        Me.frPageRange.Controls.Add(Me.txtLastPage)
        Me.frPageRange.Controls.Add(Me.cbAlternation)
        Me.frPageRange.Controls.Add(Me.lblPages1)
        resources.ApplyResources(Me.frPageRange, "frPageRange")
        Me.frPageRange.ForeColor = System.Drawing.Color.SteelBlue
        Me.frPageRange.Name = "frPageRange"
        Me.frPageRange.TabStop = False
        '
        'optPageRange_1
        '
        Me.optPageRange_1.BackColor = System.Drawing.SystemColors.Control
        Me.optPageRange_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optPageRange_1, "optPageRange_1")
        Me.optPageRange_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPageRange_1.Name = "optPageRange_1"
        Me.optPageRange_1.TabStop = True
        Me.optPageRange_1.UseVisualStyleBackColor = False
        '
        'optPageRange_0
        '
        Me.optPageRange_0.BackColor = System.Drawing.SystemColors.Control
        Me.optPageRange_0.Checked = True
        Me.optPageRange_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optPageRange_0, "optPageRange_0")
        Me.optPageRange_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPageRange_0.Name = "optPageRange_0"
        Me.optPageRange_0.TabStop = True
        Me.optPageRange_0.UseVisualStyleBackColor = False
        '
        'txtFirstPage
        '
        Me.txtFirstPage.AcceptsReturn = True
        Me.txtFirstPage.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstPage.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtFirstPage, "txtFirstPage")
        Me.txtFirstPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstPage.Name = "txtFirstPage"
        '
        'txtLastPage
        '
        Me.txtLastPage.AcceptsReturn = True
        Me.txtLastPage.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastPage.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtLastPage, "txtLastPage")
        Me.txtLastPage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLastPage.Name = "txtLastPage"
        '
        'cbAlternation
        '
        Me.cbAlternation.BackColor = System.Drawing.SystemColors.Window
        Me.cbAlternation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAlternation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbAlternation, "cbAlternation")
        Me.cbAlternation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbAlternation.Items.AddRange(New Object() {resources.GetString("cbAlternation.Items"), resources.GetString("cbAlternation.Items1"), resources.GetString("cbAlternation.Items2")})
        Me.cbAlternation.Name = "cbAlternation"
        '
        'lblPages1
        '
        Me.lblPages1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPages1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblPages1, "lblPages1")
        Me.lblPages1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPages1.Name = "lblPages1"
        '
        'frZones
        '
        Me.frZones.BackColor = System.Drawing.SystemColors.Control
        Me.frZones.Controls.Add(Me.btnDefineZones)
        Me.frZones.Controls.Add(Me.chkUseOCRZones)
        resources.ApplyResources(Me.frZones, "frZones")
        Me.frZones.ForeColor = System.Drawing.Color.SteelBlue
        Me.frZones.Name = "frZones"
        Me.frZones.TabStop = False
        '
        'btnDefineZones
        '
        Me.btnDefineZones.BackColor = System.Drawing.SystemColors.Control
        Me.btnDefineZones.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnDefineZones, "btnDefineZones")
        Me.btnDefineZones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDefineZones.Name = "btnDefineZones"
        Me.btnDefineZones.UseVisualStyleBackColor = True
        '
        'chkUseOCRZones
        '
        Me.chkUseOCRZones.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseOCRZones.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkUseOCRZones, "chkUseOCRZones")
        Me.chkUseOCRZones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseOCRZones.Name = "chkUseOCRZones"
        Me.chkUseOCRZones.UseVisualStyleBackColor = False
        '
        'frMode
        '
        Me.frMode.BackColor = System.Drawing.SystemColors.Control
        Me.frMode.Controls.Add(Me.lblConfidencePct)
        Me.frMode.Controls.Add(Me.udConfidence)
        Me.frMode.Controls.Add(Me.lblConfidenceLevel)
        Me.frMode.Controls.Add(Me.cbOCRMode)
        Me.frMode.Controls.Add(Me.lblOCRMode)
        resources.ApplyResources(Me.frMode, "frMode")
        Me.frMode.ForeColor = System.Drawing.Color.SteelBlue
        Me.frMode.Name = "frMode"
        Me.frMode.TabStop = False
        '
        'lblConfidencePct
        '
        Me.lblConfidencePct.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblConfidencePct, "lblConfidencePct")
        Me.lblConfidencePct.Name = "lblConfidencePct"
        '
        'udConfidence
        '
        resources.ApplyResources(Me.udConfidence, "udConfidence")
        Me.udConfidence.Name = "udConfidence"
        '
        'lblConfidenceLevel
        '
        Me.lblConfidenceLevel.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblConfidenceLevel, "lblConfidenceLevel")
        Me.lblConfidenceLevel.Name = "lblConfidenceLevel"
        '
        'cbOCRMode
        '
        Me.cbOCRMode.BackColor = System.Drawing.SystemColors.Window
        Me.cbOCRMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbOCRMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbOCRMode, "cbOCRMode")
        Me.cbOCRMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbOCRMode.Items.AddRange(New Object() {resources.GetString("cbOCRMode.Items"), resources.GetString("cbOCRMode.Items1"), resources.GetString("cbOCRMode.Items2"), resources.GetString("cbOCRMode.Items3")})
        Me.cbOCRMode.Name = "cbOCRMode"
        '
        'lblOCRMode
        '
        Me.lblOCRMode.BackColor = System.Drawing.Color.Transparent
        Me.lblOCRMode.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblOCRMode, "lblOCRMode")
        Me.lblOCRMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOCRMode.Name = "lblOCRMode"
        '
        'frLangDictionary
        '
        Me.frLangDictionary.BackColor = System.Drawing.SystemColors.Control
        Me.frLangDictionary.Controls.Add(Me.txtOCRLanguages)
        Me.frLangDictionary.Controls.Add(Me.lblLangDict)
        Me.frLangDictionary.Controls.Add(Me.btnAddLanguages)
        Me.frLangDictionary.Controls.Add(Me.chkUseCustomDict)
        Me.frLangDictionary.Controls.Add(Me.btnLangDictBrowse)
        Me.frLangDictionary.Controls.Add(Me.txtLangDictFile)
        Me.frLangDictionary.Controls.Add(Me.cbLanguage)
        Me.frLangDictionary.Controls.Add(Me.lblLangDict2)
        Me.frLangDictionary.Controls.Add(Me.lblLangDict1)
        resources.ApplyResources(Me.frLangDictionary, "frLangDictionary")
        Me.frLangDictionary.ForeColor = System.Drawing.Color.SteelBlue
        Me.frLangDictionary.Name = "frLangDictionary"
        Me.frLangDictionary.TabStop = False
        '
        'txtOCRLanguages
        '
        resources.ApplyResources(Me.txtOCRLanguages, "txtOCRLanguages")
        Me.txtOCRLanguages.Name = "txtOCRLanguages"
        Me.txtOCRLanguages.ReadOnly = True
        '
        'lblLangDict
        '
        resources.ApplyResources(Me.lblLangDict, "lblLangDict")
        Me.lblLangDict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLangDict.Name = "lblLangDict"
        '
        'btnAddLanguages
        '
        resources.ApplyResources(Me.btnAddLanguages, "btnAddLanguages")
        Me.btnAddLanguages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddLanguages.Name = "btnAddLanguages"
        Me.btnAddLanguages.UseVisualStyleBackColor = True
        '
        'chkUseCustomDict
        '
        Me.chkUseCustomDict.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseCustomDict.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkUseCustomDict, "chkUseCustomDict")
        Me.chkUseCustomDict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseCustomDict.Name = "chkUseCustomDict"
        Me.chkUseCustomDict.UseVisualStyleBackColor = False
        '
        'btnLangDictBrowse
        '
        Me.btnLangDictBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnLangDictBrowse.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnLangDictBrowse, "btnLangDictBrowse")
        Me.btnLangDictBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLangDictBrowse.Name = "btnLangDictBrowse"
        Me.btnLangDictBrowse.UseVisualStyleBackColor = True
        '
        'txtLangDictFile
        '
        Me.txtLangDictFile.AcceptsReturn = True
        Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Control
        Me.txtLangDictFile.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtLangDictFile, "txtLangDictFile")
        Me.txtLangDictFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLangDictFile.Name = "txtLangDictFile"
        '
        'cbLanguage
        '
        Me.cbLanguage.BackColor = System.Drawing.SystemColors.Window
        Me.cbLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbLanguage, "cbLanguage")
        Me.cbLanguage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbLanguage.Name = "cbLanguage"
        '
        'lblLangDict2
        '
        Me.lblLangDict2.BackColor = System.Drawing.SystemColors.Control
        Me.lblLangDict2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblLangDict2, "lblLangDict2")
        Me.lblLangDict2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLangDict2.Name = "lblLangDict2"
        '
        'lblLangDict1
        '
        Me.lblLangDict1.BackColor = System.Drawing.Color.Transparent
        Me.lblLangDict1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblLangDict1, "lblLangDict1")
        Me.lblLangDict1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLangDict1.Name = "lblLangDict1"
        '
        'frOutput
        '
        Me.frOutput.BackColor = System.Drawing.SystemColors.Control
        Me.frOutput.Controls.Add(Me.lblAuxFiletypeWarning)
        Me.frOutput.Controls.Add(Me.cbOutputFormat)
        Me.frOutput.Controls.Add(Me.chkOutputText)
        Me.frOutput.Controls.Add(Me.lblOutputFormat)
        resources.ApplyResources(Me.frOutput, "frOutput")
        Me.frOutput.ForeColor = System.Drawing.Color.SteelBlue
        Me.frOutput.Name = "frOutput"
        Me.frOutput.TabStop = False
        '
        'lblAuxFiletypeWarning
        '
        resources.ApplyResources(Me.lblAuxFiletypeWarning, "lblAuxFiletypeWarning")
        Me.lblAuxFiletypeWarning.ForeColor = System.Drawing.Color.Red
        Me.lblAuxFiletypeWarning.Name = "lblAuxFiletypeWarning"
        '
        'cbOutputFormat
        '
        Me.cbOutputFormat.BackColor = System.Drawing.SystemColors.Window
        Me.cbOutputFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbOutputFormat, "cbOutputFormat")
        Me.cbOutputFormat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbOutputFormat.Items.AddRange(New Object() {resources.GetString("cbOutputFormat.Items"), resources.GetString("cbOutputFormat.Items1"), resources.GetString("cbOutputFormat.Items2"), resources.GetString("cbOutputFormat.Items3"), resources.GetString("cbOutputFormat.Items4"), resources.GetString("cbOutputFormat.Items5"), resources.GetString("cbOutputFormat.Items6"), resources.GetString("cbOutputFormat.Items7"), resources.GetString("cbOutputFormat.Items8"), resources.GetString("cbOutputFormat.Items9")})
        Me.cbOutputFormat.Name = "cbOutputFormat"
        '
        'chkOutputText
        '
        Me.chkOutputText.BackColor = System.Drawing.SystemColors.Control
        Me.chkOutputText.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkOutputText, "chkOutputText")
        Me.chkOutputText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOutputText.Name = "chkOutputText"
        Me.chkOutputText.UseVisualStyleBackColor = False
        '
        'lblOutputFormat
        '
        Me.lblOutputFormat.BackColor = System.Drawing.Color.Transparent
        Me.lblOutputFormat.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblOutputFormat, "lblOutputFormat")
        Me.lblOutputFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutputFormat.Name = "lblOutputFormat"
        '
        'frTextFormat
        '
        Me.frTextFormat.BackColor = System.Drawing.SystemColors.Control
        Me.frTextFormat.Controls.Add(Me.udLineLength)
        Me.frTextFormat.Controls.Add(Me.cbTextFormat)
        Me.frTextFormat.Controls.Add(Me.lblLineLength)
        Me.frTextFormat.Controls.Add(Me.lblTextFormat)
        resources.ApplyResources(Me.frTextFormat, "frTextFormat")
        Me.frTextFormat.ForeColor = System.Drawing.Color.SteelBlue
        Me.frTextFormat.Name = "frTextFormat"
        Me.frTextFormat.TabStop = False
        '
        'udLineLength
        '
        resources.ApplyResources(Me.udLineLength, "udLineLength")
        Me.udLineLength.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udLineLength.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.udLineLength.Name = "udLineLength"
        Me.udLineLength.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'cbTextFormat
        '
        Me.cbTextFormat.BackColor = System.Drawing.SystemColors.Window
        Me.cbTextFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTextFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbTextFormat, "cbTextFormat")
        Me.cbTextFormat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbTextFormat.Items.AddRange(New Object() {resources.GetString("cbTextFormat.Items"), resources.GetString("cbTextFormat.Items1")})
        Me.cbTextFormat.Name = "cbTextFormat"
        '
        'lblLineLength
        '
        Me.lblLineLength.BackColor = System.Drawing.Color.Transparent
        Me.lblLineLength.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblLineLength, "lblLineLength")
        Me.lblLineLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLineLength.Name = "lblLineLength"
        '
        'lblTextFormat
        '
        Me.lblTextFormat.BackColor = System.Drawing.Color.Transparent
        Me.lblTextFormat.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblTextFormat, "lblTextFormat")
        Me.lblTextFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTextFormat.Name = "lblTextFormat"
        '
        'frDocOrientation
        '
        Me.frDocOrientation.BackColor = System.Drawing.SystemColors.Control
        Me.frDocOrientation.Controls.Add(Me.chkTwoDimensionalOCR)
        Me.frDocOrientation.Controls.Add(Me.chkCheckOrientations)
        resources.ApplyResources(Me.frDocOrientation, "frDocOrientation")
        Me.frDocOrientation.ForeColor = System.Drawing.Color.SteelBlue
        Me.frDocOrientation.Name = "frDocOrientation"
        Me.frDocOrientation.TabStop = False
        '
        'chkTwoDimensionalOCR
        '
        Me.chkTwoDimensionalOCR.BackColor = System.Drawing.SystemColors.Control
        Me.chkTwoDimensionalOCR.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkTwoDimensionalOCR, "chkTwoDimensionalOCR")
        Me.chkTwoDimensionalOCR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTwoDimensionalOCR.Name = "chkTwoDimensionalOCR"
        Me.chkTwoDimensionalOCR.UseVisualStyleBackColor = False
        '
        'chkCheckOrientations
        '
        Me.chkCheckOrientations.BackColor = System.Drawing.SystemColors.Control
        Me.chkCheckOrientations.Checked = True
        Me.chkCheckOrientations.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheckOrientations.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkCheckOrientations, "chkCheckOrientations")
        Me.chkCheckOrientations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCheckOrientations.Name = "chkCheckOrientations"
        Me.chkCheckOrientations.UseVisualStyleBackColor = False
        '
        'frTimeoutSettings
        '
        Me.frTimeoutSettings.BackColor = System.Drawing.SystemColors.Control
        Me.frTimeoutSettings.Controls.Add(Me.udTimeoutValue)
        Me.frTimeoutSettings.Controls.Add(Me.lblTimeoutValue2)
        Me.frTimeoutSettings.Controls.Add(Me.lblTimeoutValue1)
        resources.ApplyResources(Me.frTimeoutSettings, "frTimeoutSettings")
        Me.frTimeoutSettings.ForeColor = System.Drawing.Color.SteelBlue
        Me.frTimeoutSettings.Name = "frTimeoutSettings"
        Me.frTimeoutSettings.TabStop = False
        '
        'udTimeoutValue
        '
        resources.ApplyResources(Me.udTimeoutValue, "udTimeoutValue")
        Me.udTimeoutValue.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.udTimeoutValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udTimeoutValue.Name = "udTimeoutValue"
        Me.udTimeoutValue.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'lblTimeoutValue2
        '
        Me.lblTimeoutValue2.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeoutValue2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblTimeoutValue2, "lblTimeoutValue2")
        Me.lblTimeoutValue2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeoutValue2.Name = "lblTimeoutValue2"
        '
        'lblTimeoutValue1
        '
        Me.lblTimeoutValue1.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeoutValue1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblTimeoutValue1, "lblTimeoutValue1")
        Me.lblTimeoutValue1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeoutValue1.Name = "lblTimeoutValue1"
        '
        'FileDialog
        '
        Me.FileDialog.RestoreDirectory = True
        '
        'lblNotSupported
        '
        resources.ApplyResources(Me.lblNotSupported, "lblNotSupported")
        Me.lblNotSupported.ForeColor = System.Drawing.Color.Red
        Me.lblNotSupported.Name = "lblNotSupported"
        '
        'OCRForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "OCRForm"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.picOptions.ResumeLayout(False)
        Me.frPageRange.ResumeLayout(False)
        Me.frPageRange.PerformLayout()
        Me.frZones.ResumeLayout(False)
        Me.frMode.ResumeLayout(False)
        CType(Me.udConfidence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frLangDictionary.ResumeLayout(False)
        Me.frLangDictionary.PerformLayout()
        Me.frOutput.ResumeLayout(False)
        Me.frOutput.PerformLayout()
        Me.frTextFormat.ResumeLayout(False)
        CType(Me.udLineLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frDocOrientation.ResumeLayout(False)
        Me.frTimeoutSettings.ResumeLayout(False)
        CType(Me.udTimeoutValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLangDict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents optPageRange_1 As System.Windows.Forms.RadioButton
    Public WithEvents optPageRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtLastPage As System.Windows.Forms.TextBox
    Public WithEvents cbAlternation As System.Windows.Forms.ComboBox
    Public WithEvents txtFirstPage As System.Windows.Forms.TextBox
    Public WithEvents lblPages1 As System.Windows.Forms.Label
    Public WithEvents frPageRange As System.Windows.Forms.GroupBox
    Public WithEvents btnDefineZones As System.Windows.Forms.Button
    Public WithEvents chkUseOCRZones As System.Windows.Forms.CheckBox
    Public WithEvents frZones As System.Windows.Forms.GroupBox
    Public WithEvents cbOCRMode As System.Windows.Forms.ComboBox
    Public WithEvents lblOCRMode As System.Windows.Forms.Label
    Public WithEvents frMode As System.Windows.Forms.GroupBox
    Public WithEvents chkUseCustomDict As System.Windows.Forms.CheckBox
    Public WithEvents btnLangDictBrowse As System.Windows.Forms.Button
    Public WithEvents txtLangDictFile As System.Windows.Forms.TextBox
    Public WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Public WithEvents lblLangDict2 As System.Windows.Forms.Label
    Public WithEvents lblLangDict1 As System.Windows.Forms.Label
    Public WithEvents frLangDictionary As System.Windows.Forms.GroupBox
    Public WithEvents cbOutputFormat As System.Windows.Forms.ComboBox
    Public WithEvents chkOutputText As System.Windows.Forms.CheckBox
    Public WithEvents lblOutputFormat As System.Windows.Forms.Label
    Public WithEvents frOutput As System.Windows.Forms.GroupBox
    Public WithEvents cbTextFormat As System.Windows.Forms.ComboBox
    Public WithEvents lblLineLength As System.Windows.Forms.Label
    Public WithEvents lblTextFormat As System.Windows.Forms.Label
    Public WithEvents frTextFormat As System.Windows.Forms.GroupBox
    Public WithEvents chkTwoDimensionalOCR As System.Windows.Forms.CheckBox
    Public WithEvents chkCheckOrientations As System.Windows.Forms.CheckBox
    Public WithEvents frDocOrientation As System.Windows.Forms.GroupBox
    Public WithEvents lblTimeoutValue2 As System.Windows.Forms.Label
    Public WithEvents lblTimeoutValue1 As System.Windows.Forms.Label
    Public WithEvents frTimeoutSettings As System.Windows.Forms.GroupBox
    Public WithEvents picOptions As System.Windows.Forms.Panel
    Public WithEvents optLangDict As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents udLineLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents udTimeoutValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblConfidenceLevel As System.Windows.Forms.Label
    Friend WithEvents lblConfidencePct As System.Windows.Forms.Label
    Friend WithEvents udConfidence As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBarcodeRecognition As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeICR As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddLanguages As System.Windows.Forms.Button
    Friend WithEvents txtOCRLanguages As System.Windows.Forms.TextBox
    Friend WithEvents lblAuxFiletypeWarning As System.Windows.Forms.Label
    Friend WithEvents lblLangDict As System.Windows.Forms.Label
    Friend WithEvents lblNotSupported As System.Windows.Forms.Label
    Public WithEvents chkIncludeOCR As System.Windows.Forms.CheckBox
End Class
