Partial Friend Class AnnotationsForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnnotationsForm))
		Me.OverallSettingsFrame = New System.Windows.Forms.GroupBox
		Me.udRight = New System.Windows.Forms.NumericUpDown
		Me.udLeft = New System.Windows.Forms.NumericUpDown
		Me.udBottom = New System.Windows.Forms.NumericUpDown
		Me.udTop = New System.Windows.Forms.NumericUpDown
		Me.cbRightUnits = New System.Windows.Forms.ComboBox
		Me.cbLeftUnits = New System.Windows.Forms.ComboBox
		Me.cbTopUnits = New System.Windows.Forms.ComboBox
		Me.txtFirstHeaderPage = New System.Windows.Forms.TextBox
		Me.cbHeaderAlternation = New System.Windows.Forms.ComboBox
		Me.txtLastHeaderPage = New System.Windows.Forms.TextBox
		Me.optHeaderPageRange_0 = New System.Windows.Forms.RadioButton
		Me.optHeaderPageRange_1 = New System.Windows.Forms.RadioButton
		Me.lblTopBottom = New System.Windows.Forms.Label
		Me.lblHeaderPages1 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.lblLeft = New System.Windows.Forms.Label
		Me.lblRight = New System.Windows.Forms.Label
		Me.lblTopBottomUnits = New System.Windows.Forms.Label
		Me.lblLeftUnits = New System.Windows.Forms.Label
		Me.lblRightUnits = New System.Windows.Forms.Label
		Me.cbBottomUnits = New System.Windows.Forms.ComboBox
		Me.btnPreview = New System.Windows.Forms.Button
		Me.AddModFrameLabel = New System.Windows.Forms.GroupBox
		Me.txtBatesStart = New System.Windows.Forms.TextBox
		Me.btnAddHeaderFooter = New System.Windows.Forms.Button
		Me.StyleCombo = New System.Windows.Forms.ComboBox
		Me.FieldTypeCombo = New System.Windows.Forms.ComboBox
		Me.FontCombo = New System.Windows.Forms.ComboBox
		Me.ColorButton = New System.Windows.Forms.Button
		Me.FontColorBox = New System.Windows.Forms.PictureBox
		Me.FontSizeCombo = New System.Windows.Forms.ComboBox
		Me.CustomTextBox = New System.Windows.Forms.TextBox
		Me.AlignmentCombo = New System.Windows.Forms.ComboBox
		Me.lblBatesStart = New System.Windows.Forms.Label
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line5 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblFieldFormat = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Line3 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.HeaderFrame = New System.Windows.Forms.GroupBox
		Me.btnRemoveHeader = New System.Windows.Forms.Button
		Me.LeftItems = New System.Windows.Forms.ListBox
		Me.CenterItems = New System.Windows.Forms.ListBox
		Me.RightItems = New System.Windows.Forms.ListBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.frStampList = New System.Windows.Forms.GroupBox
		Me.btnMoveDown = New System.Windows.Forms.Button
		Me.btnMoveUp = New System.Windows.Forms.Button
		Me.btnRemoveStamp = New System.Windows.Forms.Button
		Me.StampListView = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.frStampAdd = New System.Windows.Forms.GroupBox
		Me.btnBrowseStamp = New System.Windows.Forms.Button
		Me.frPageRange = New System.Windows.Forms.GroupBox
		Me.optStampPageRange_1 = New System.Windows.Forms.RadioButton
		Me.optStampPageRange_0 = New System.Windows.Forms.RadioButton
		Me.txtLastStampPage = New System.Windows.Forms.TextBox
		Me.cbStampAlternation = New System.Windows.Forms.ComboBox
		Me.txtFirstStampPage = New System.Windows.Forms.TextBox
		Me.lblStampPages1 = New System.Windows.Forms.Label
		Me.btnAddStamp = New System.Windows.Forms.Button
		Me.cbImageType = New System.Windows.Forms.ComboBox
		Me.chkMasking = New System.Windows.Forms.CheckBox
		Me.frMaskRange = New System.Windows.Forms.GroupBox
		Me.GrayValBox_1 = New System.Windows.Forms.TextBox
		Me.BlueValBox_1 = New System.Windows.Forms.TextBox
		Me.GreenValBox_1 = New System.Windows.Forms.TextBox
		Me.RedValBox_1 = New System.Windows.Forms.TextBox
		Me.GrayValBox_0 = New System.Windows.Forms.TextBox
		Me.RedValBox_0 = New System.Windows.Forms.TextBox
		Me.GreenValBox_0 = New System.Windows.Forms.TextBox
		Me.BlueValBox_0 = New System.Windows.Forms.TextBox
		Me.btnGrayChooser_1 = New System.Windows.Forms.Button
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.btnBlueChooser_1 = New System.Windows.Forms.Button
		Me.btnGreenChooser_1 = New System.Windows.Forms.Button
		Me.btnRedChooser_1 = New System.Windows.Forms.Button
		Me.btnGrayChooser_0 = New System.Windows.Forms.Button
		Me.btnBlueChooser_0 = New System.Windows.Forms.Button
		Me.btnGreenChooser_0 = New System.Windows.Forms.Button
		Me.btnRedChooser_0 = New System.Windows.Forms.Button
		Me.lblMaxMaskval = New System.Windows.Forms.Label
		Me.lblMinMaskval = New System.Windows.Forms.Label
		Me.lblGrayMaskRange = New System.Windows.Forms.Label
		Me.lblBlueMaskRange = New System.Windows.Forms.Label
		Me.lblGreenMaskRange = New System.Windows.Forms.Label
		Me.lblRedMaskRange = New System.Windows.Forms.Label
		Me.frDimensions = New System.Windows.Forms.GroupBox
		Me.udYScale = New System.Windows.Forms.NumericUpDown
		Me.udXScale = New System.Windows.Forms.NumericUpDown
		Me.udYOffset = New System.Windows.Forms.NumericUpDown
		Me.udXOffset = New System.Windows.Forms.NumericUpDown
		Me.cbXUnits = New System.Windows.Forms.ComboBox
		Me.cbYUnits = New System.Windows.Forms.ComboBox
		Me.cbWidthUnits = New System.Windows.Forms.ComboBox
		Me.cbHeightUnits = New System.Windows.Forms.ComboBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.lblXUnits = New System.Windows.Forms.Label
		Me.lblYUnits = New System.Windows.Forms.Label
		Me.txtStampFilename = New System.Windows.Forms.TextBox
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.frWMProperties = New System.Windows.Forms.GroupBox
		Me.picWMOptions = New System.Windows.Forms.Panel
		Me.udOpacity = New System.Windows.Forms.NumericUpDown
		Me.btnBrowseWM = New System.Windows.Forms.Button
		Me.txtWMFilename = New System.Windows.Forms.TextBox
		Me.txtFirstWMPage = New System.Windows.Forms.TextBox
		Me.txtLastWMPage = New System.Windows.Forms.TextBox
		Me.optWMPageRange_0 = New System.Windows.Forms.RadioButton
		Me.optWMPageRange_1 = New System.Windows.Forms.RadioButton
		Me.lblOpacity2 = New System.Windows.Forms.Label
		Me.lblOpacity1 = New System.Windows.Forms.Label
		Me.lblFilename = New System.Windows.Forms.Label
		Me.lblWMPages1 = New System.Windows.Forms.Label
		Me.lblWMPageRange = New System.Windows.Forms.Label
		Me.cbWMAlternation = New System.Windows.Forms.ComboBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.chkUseWatermark = New System.Windows.Forms.CheckBox
		Me.mnuAnnotation = New System.Windows.Forms.ContextMenu
		Me.mnuAnnotationRemove = New System.Windows.Forms.MenuItem
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.mnuAnnotationProperties = New System.Windows.Forms.MenuItem
		Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
		Me.BlueValBox = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.GrayValBox = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.GreenValBox = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.RedValBox = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.btnBlueChooser = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.btnGrayChooser = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.btnGreenChooser = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.BrowseDialog = New System.Windows.Forms.OpenFileDialog
		Me.lblNotSupported = New System.Windows.Forms.Label
		Me.picOuter.SuspendLayout()
		Me.picHeading.SuspendLayout()
		Me.picInner.SuspendLayout()
		Me.OverallSettingsFrame.SuspendLayout()
		CType(Me.udRight, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udLeft, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udBottom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udTop, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.AddModFrameLabel.SuspendLayout()
		CType(Me.FontColorBox, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.HeaderFrame.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.frStampList.SuspendLayout()
		Me.frStampAdd.SuspendLayout()
		Me.frPageRange.SuspendLayout()
		Me.frMaskRange.SuspendLayout()
		Me.frDimensions.SuspendLayout()
		CType(Me.udYScale, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udXScale, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udXOffset, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage4.SuspendLayout()
		Me.frWMProperties.SuspendLayout()
		Me.picWMOptions.SuspendLayout()
		CType(Me.udOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BlueValBox, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GrayValBox, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GreenValBox, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RedValBox, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.btnBlueChooser, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.btnGrayChooser, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.btnGreenChooser, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'picOuter
		Me.picOuter.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.picOuter, "picOuter")
		'picHeading
		resources.ApplyResources(Me.picHeading, "picHeading")
		'lblExplanation
		resources.ApplyResources(Me.lblExplanation, "lblExplanation")
		'lnLight
		resources.ApplyResources(Me.lnLight, "lnLight")
		'lnDark
		resources.ApplyResources(Me.lnDark, "lnDark")
		'lblHeading
		resources.ApplyResources(Me.lblHeading, "lblHeading")
		'picInner
		Me.picInner.BackColor = System.Drawing.Color.Transparent
		Me.picInner.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.picInner.Controls.Add(Me.lblNotSupported)
		Me.picInner.Controls.Add(Me.TabControl1)
		resources.ApplyResources(Me.picInner, "picInner")
		'OverallSettingsFrame
		Me.OverallSettingsFrame.BackColor = System.Drawing.SystemColors.Control
		Me.OverallSettingsFrame.Controls.Add(Me.udRight)
		Me.OverallSettingsFrame.Controls.Add(Me.udLeft)
		Me.OverallSettingsFrame.Controls.Add(Me.udBottom)
		Me.OverallSettingsFrame.Controls.Add(Me.udTop)
		Me.OverallSettingsFrame.Controls.Add(Me.cbRightUnits)
		Me.OverallSettingsFrame.Controls.Add(Me.cbLeftUnits)
		Me.OverallSettingsFrame.Controls.Add(Me.cbTopUnits)
		Me.OverallSettingsFrame.Controls.Add(Me.txtFirstHeaderPage)
		Me.OverallSettingsFrame.Controls.Add(Me.cbHeaderAlternation)
		Me.OverallSettingsFrame.Controls.Add(Me.txtLastHeaderPage)
		Me.OverallSettingsFrame.Controls.Add(Me.optHeaderPageRange_0)
		Me.OverallSettingsFrame.Controls.Add(Me.optHeaderPageRange_1)
		Me.OverallSettingsFrame.Controls.Add(Me.lblTopBottom)
		Me.OverallSettingsFrame.Controls.Add(Me.lblHeaderPages1)
		Me.OverallSettingsFrame.Controls.Add(Me.Label10)
		Me.OverallSettingsFrame.Controls.Add(Me.Line1)
		Me.OverallSettingsFrame.Controls.Add(Me.Line2)
		Me.OverallSettingsFrame.Controls.Add(Me.Label11)
		Me.OverallSettingsFrame.Controls.Add(Me.lblLeft)
		Me.OverallSettingsFrame.Controls.Add(Me.lblRight)
		Me.OverallSettingsFrame.Controls.Add(Me.lblTopBottomUnits)
		Me.OverallSettingsFrame.Controls.Add(Me.lblLeftUnits)
		Me.OverallSettingsFrame.Controls.Add(Me.lblRightUnits)
		Me.OverallSettingsFrame.Controls.Add(Me.cbBottomUnits)
		resources.ApplyResources(Me.OverallSettingsFrame, "OverallSettingsFrame")
		Me.OverallSettingsFrame.ForeColor = System.Drawing.Color.SteelBlue
		Me.OverallSettingsFrame.Name = "OverallSettingsFrame"
		Me.OverallSettingsFrame.TabStop = False
		'udRight
		Me.udRight.DecimalPlaces = 2
		Me.udRight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
		resources.ApplyResources(Me.udRight, "udRight")
		Me.udRight.Name = "udRight"
		Me.udRight.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'udLeft
		Me.udLeft.DecimalPlaces = 2
		Me.udLeft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
		resources.ApplyResources(Me.udLeft, "udLeft")
		Me.udLeft.Name = "udLeft"
		Me.udLeft.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'udBottom
		Me.udBottom.DecimalPlaces = 2
		Me.udBottom.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
		resources.ApplyResources(Me.udBottom, "udBottom")
		Me.udBottom.Name = "udBottom"
		Me.udBottom.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'udTop
		Me.udTop.DecimalPlaces = 2
		Me.udTop.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
		resources.ApplyResources(Me.udTop, "udTop")
		Me.udTop.Name = "udTop"
		Me.udTop.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'cbRightUnits
		Me.cbRightUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbRightUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbRightUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbRightUnits, "cbRightUnits")
		Me.cbRightUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbRightUnits.Name = "cbRightUnits"
		'cbLeftUnits
		Me.cbLeftUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbLeftUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbLeftUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbLeftUnits, "cbLeftUnits")
		Me.cbLeftUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbLeftUnits.Name = "cbLeftUnits"
		'cbTopUnits
		Me.cbTopUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbTopUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbTopUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbTopUnits, "cbTopUnits")
		Me.cbTopUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbTopUnits.Name = "cbTopUnits"
		'txtFirstHeaderPage
		Me.txtFirstHeaderPage.AcceptsReturn = True
		Me.txtFirstHeaderPage.BackColor = System.Drawing.SystemColors.Window
		Me.txtFirstHeaderPage.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtFirstHeaderPage, "txtFirstHeaderPage")
		Me.txtFirstHeaderPage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstHeaderPage.Name = "txtFirstHeaderPage"
		'cbHeaderAlternation
		Me.cbHeaderAlternation.BackColor = System.Drawing.SystemColors.Window
		Me.cbHeaderAlternation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbHeaderAlternation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbHeaderAlternation, "cbHeaderAlternation")
		Me.cbHeaderAlternation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbHeaderAlternation.Items.AddRange(New Object() {resources.GetString("cbHeaderAlternation.Items"), resources.GetString("cbHeaderAlternation.Items1"), resources.GetString("cbHeaderAlternation.Items2")})
		Me.cbHeaderAlternation.Name = "cbHeaderAlternation"
		'txtLastHeaderPage
		Me.txtLastHeaderPage.AcceptsReturn = True
		Me.txtLastHeaderPage.BackColor = System.Drawing.SystemColors.Window
		Me.txtLastHeaderPage.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtLastHeaderPage, "txtLastHeaderPage")
		Me.txtLastHeaderPage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastHeaderPage.Name = "txtLastHeaderPage"
		'optHeaderPageRange_0
		Me.optHeaderPageRange_0.BackColor = System.Drawing.SystemColors.Control
		Me.optHeaderPageRange_0.Checked = True
		Me.optHeaderPageRange_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.optHeaderPageRange_0, "optHeaderPageRange_0")
		Me.optHeaderPageRange_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHeaderPageRange_0.Name = "optHeaderPageRange_0"
		Me.optHeaderPageRange_0.TabStop = True
		Me.optHeaderPageRange_0.UseVisualStyleBackColor = False
		'optHeaderPageRange_1
		Me.optHeaderPageRange_1.BackColor = System.Drawing.SystemColors.Control
		Me.optHeaderPageRange_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.optHeaderPageRange_1, "optHeaderPageRange_1")
		Me.optHeaderPageRange_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHeaderPageRange_1.Name = "optHeaderPageRange_1"
		Me.optHeaderPageRange_1.TabStop = True
		Me.optHeaderPageRange_1.UseVisualStyleBackColor = False
		'lblTopBottom
		Me.lblTopBottom.BackColor = System.Drawing.Color.Transparent
		Me.lblTopBottom.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblTopBottom, "lblTopBottom")
		Me.lblTopBottom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTopBottom.Name = "lblTopBottom"
		'lblHeaderPages1
		Me.lblHeaderPages1.BackColor = System.Drawing.SystemColors.Control
		Me.lblHeaderPages1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblHeaderPages1, "lblHeaderPages1")
		Me.lblHeaderPages1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblHeaderPages1.Name = "lblHeaderPages1"
		'Label10
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label10, "Label10")
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Name = "Label10"
		'Line1
		Me.Line1.BackColor = System.Drawing.SystemColors.ControlDark
		resources.ApplyResources(Me.Line1, "Line1")
		Me.Line1.Name = "Line1"
		'Line2
		Me.Line2.BackColor = System.Drawing.SystemColors.ControlLight
		resources.ApplyResources(Me.Line2, "Line2")
		Me.Line2.Name = "Line2"
		'Label11
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label11, "Label11")
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Name = "Label11"
		'lblLeft
		Me.lblLeft.BackColor = System.Drawing.Color.Transparent
		Me.lblLeft.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblLeft, "lblLeft")
		Me.lblLeft.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLeft.Name = "lblLeft"
		'lblRight
		Me.lblRight.BackColor = System.Drawing.Color.Transparent
		Me.lblRight.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblRight, "lblRight")
		Me.lblRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRight.Name = "lblRight"
		'lblTopBottomUnits
		Me.lblTopBottomUnits.BackColor = System.Drawing.Color.Transparent
		Me.lblTopBottomUnits.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblTopBottomUnits, "lblTopBottomUnits")
		Me.lblTopBottomUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTopBottomUnits.Name = "lblTopBottomUnits"
		'lblLeftUnits
		Me.lblLeftUnits.BackColor = System.Drawing.Color.Transparent
		Me.lblLeftUnits.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblLeftUnits, "lblLeftUnits")
		Me.lblLeftUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLeftUnits.Name = "lblLeftUnits"
		'lblRightUnits
		Me.lblRightUnits.BackColor = System.Drawing.Color.Transparent
		Me.lblRightUnits.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblRightUnits, "lblRightUnits")
		Me.lblRightUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRightUnits.Name = "lblRightUnits"
		'cbBottomUnits
		Me.cbBottomUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbBottomUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbBottomUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbBottomUnits, "cbBottomUnits")
		Me.cbBottomUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbBottomUnits.Name = "cbBottomUnits"
		'btnPreview
		Me.btnPreview.BackColor = System.Drawing.SystemColors.Control
		Me.btnPreview.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnPreview, "btnPreview")
		Me.btnPreview.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnPreview.Name = "btnPreview"
		Me.btnPreview.UseVisualStyleBackColor = True
		'AddModFrameLabel
		Me.AddModFrameLabel.BackColor = System.Drawing.SystemColors.Control
		Me.AddModFrameLabel.Controls.Add(Me.txtBatesStart)
		Me.AddModFrameLabel.Controls.Add(Me.btnAddHeaderFooter)
		Me.AddModFrameLabel.Controls.Add(Me.StyleCombo)
		Me.AddModFrameLabel.Controls.Add(Me.FieldTypeCombo)
		Me.AddModFrameLabel.Controls.Add(Me.FontCombo)
		Me.AddModFrameLabel.Controls.Add(Me.ColorButton)
		Me.AddModFrameLabel.Controls.Add(Me.FontColorBox)
		Me.AddModFrameLabel.Controls.Add(Me.FontSizeCombo)
		Me.AddModFrameLabel.Controls.Add(Me.CustomTextBox)
		Me.AddModFrameLabel.Controls.Add(Me.AlignmentCombo)
		Me.AddModFrameLabel.Controls.Add(Me.lblBatesStart)
		Me.AddModFrameLabel.Controls.Add(Me.Line6)
		Me.AddModFrameLabel.Controls.Add(Me.Line5)
		Me.AddModFrameLabel.Controls.Add(Me.Label9)
		Me.AddModFrameLabel.Controls.Add(Me.lblFieldFormat)
		Me.AddModFrameLabel.Controls.Add(Me.Label7)
		Me.AddModFrameLabel.Controls.Add(Me.Label8)
		Me.AddModFrameLabel.Controls.Add(Me.Label18)
		Me.AddModFrameLabel.Controls.Add(Me.Line3)
		Me.AddModFrameLabel.Controls.Add(Me.Line4)
		Me.AddModFrameLabel.Controls.Add(Me.Label6)
		resources.ApplyResources(Me.AddModFrameLabel, "AddModFrameLabel")
		Me.AddModFrameLabel.ForeColor = System.Drawing.Color.SteelBlue
		Me.AddModFrameLabel.Name = "AddModFrameLabel"
		Me.AddModFrameLabel.TabStop = False
		'txtBatesStart
		Me.txtBatesStart.AcceptsReturn = True
		Me.txtBatesStart.BackColor = System.Drawing.SystemColors.Window
		Me.txtBatesStart.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtBatesStart, "txtBatesStart")
		Me.txtBatesStart.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBatesStart.Name = "txtBatesStart"
		'btnAddHeaderFooter
		Me.btnAddHeaderFooter.BackColor = System.Drawing.SystemColors.Control
		Me.btnAddHeaderFooter.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnAddHeaderFooter, "btnAddHeaderFooter")
		Me.btnAddHeaderFooter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnAddHeaderFooter.Name = "btnAddHeaderFooter"
		Me.btnAddHeaderFooter.UseVisualStyleBackColor = True
		'StyleCombo
		Me.StyleCombo.BackColor = System.Drawing.SystemColors.Window
		Me.StyleCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.StyleCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.StyleCombo, "StyleCombo")
		Me.StyleCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.StyleCombo.Name = "StyleCombo"
		'FieldTypeCombo
		Me.FieldTypeCombo.BackColor = System.Drawing.SystemColors.Window
		Me.FieldTypeCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.FieldTypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.FieldTypeCombo, "FieldTypeCombo")
		Me.FieldTypeCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FieldTypeCombo.Name = "FieldTypeCombo"
		'FontCombo
		Me.FontCombo.BackColor = System.Drawing.SystemColors.Window
		Me.FontCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.FontCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.FontCombo, "FontCombo")
		Me.FontCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FontCombo.Items.AddRange(New Object() {resources.GetString("FontCombo.Items"), resources.GetString("FontCombo.Items1"), resources.GetString("FontCombo.Items2"), resources.GetString("FontCombo.Items3"), resources.GetString("FontCombo.Items4"), resources.GetString("FontCombo.Items5"), resources.GetString("FontCombo.Items6"), resources.GetString("FontCombo.Items7"), resources.GetString("FontCombo.Items8"), resources.GetString("FontCombo.Items9"), resources.GetString("FontCombo.Items10"), resources.GetString("FontCombo.Items11"), resources.GetString("FontCombo.Items12"), resources.GetString("FontCombo.Items13")})
		Me.FontCombo.Name = "FontCombo"
		'ColorButton
		Me.ColorButton.BackColor = System.Drawing.SystemColors.Control
		Me.ColorButton.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.ColorButton, "ColorButton")
		Me.ColorButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ColorButton.Name = "ColorButton"
		Me.ToolTip1.SetToolTip(Me.ColorButton, resources.GetString("ColorButton.ToolTip"))
		Me.ColorButton.UseVisualStyleBackColor = True
		'FontColorBox
		Me.FontColorBox.BackColor = System.Drawing.Color.Black
		Me.FontColorBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.FontColorBox.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.FontColorBox, "FontColorBox")
		Me.FontColorBox.ForeColor = System.Drawing.Color.Black
		Me.FontColorBox.Name = "FontColorBox"
		Me.FontColorBox.TabStop = False
		'FontSizeCombo
		Me.FontSizeCombo.BackColor = System.Drawing.SystemColors.Window
		Me.FontSizeCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.FontSizeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.FontSizeCombo, "FontSizeCombo")
		Me.FontSizeCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FontSizeCombo.Items.AddRange(New Object() {resources.GetString("FontSizeCombo.Items"), resources.GetString("FontSizeCombo.Items1"), resources.GetString("FontSizeCombo.Items2"), resources.GetString("FontSizeCombo.Items3"), resources.GetString("FontSizeCombo.Items4"), resources.GetString("FontSizeCombo.Items5"), resources.GetString("FontSizeCombo.Items6"), resources.GetString("FontSizeCombo.Items7"), resources.GetString("FontSizeCombo.Items8"), resources.GetString("FontSizeCombo.Items9"), resources.GetString("FontSizeCombo.Items10"), resources.GetString("FontSizeCombo.Items11"), resources.GetString("FontSizeCombo.Items12"), resources.GetString("FontSizeCombo.Items13"), resources.GetString("FontSizeCombo.Items14"), resources.GetString("FontSizeCombo.Items15"), resources.GetString("FontSizeCombo.Items16"), resources.GetString("FontSizeCombo.Items17")})
		Me.FontSizeCombo.Name = "FontSizeCombo"
		'CustomTextBox
		Me.CustomTextBox.AcceptsReturn = True
		Me.CustomTextBox.BackColor = System.Drawing.SystemColors.Window
		Me.CustomTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.CustomTextBox, "CustomTextBox")
		Me.CustomTextBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CustomTextBox.Name = "CustomTextBox"
		'AlignmentCombo
		Me.AlignmentCombo.BackColor = System.Drawing.SystemColors.Window
		Me.AlignmentCombo.Cursor = System.Windows.Forms.Cursors.Default
		Me.AlignmentCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.AlignmentCombo, "AlignmentCombo")
		Me.AlignmentCombo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AlignmentCombo.Items.AddRange(New Object() {resources.GetString("AlignmentCombo.Items"), resources.GetString("AlignmentCombo.Items1"), resources.GetString("AlignmentCombo.Items2")})
		Me.AlignmentCombo.Name = "AlignmentCombo"
		'lblBatesStart
		Me.lblBatesStart.BackColor = System.Drawing.SystemColors.Control
		Me.lblBatesStart.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblBatesStart, "lblBatesStart")
		Me.lblBatesStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBatesStart.Name = "lblBatesStart"
		'Line6
		Me.Line6.BackColor = System.Drawing.SystemColors.ControlLight
		resources.ApplyResources(Me.Line6, "Line6")
		Me.Line6.Name = "Line6"
		'Line5
		Me.Line5.BackColor = System.Drawing.SystemColors.ControlDark
		resources.ApplyResources(Me.Line5, "Line5")
		Me.Line5.Name = "Line5"
		'Label9
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label9, "Label9")
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Name = "Label9"
		'lblFieldFormat
		Me.lblFieldFormat.BackColor = System.Drawing.Color.Transparent
		Me.lblFieldFormat.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblFieldFormat, "lblFieldFormat")
		Me.lblFieldFormat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFieldFormat.Name = "lblFieldFormat"
		'Label7
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label7, "Label7")
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Name = "Label7"
		'Label8
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label8, "Label8")
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Name = "Label8"
		'Label18
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label18, "Label18")
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Name = "Label18"
		'Line3
		Me.Line3.BackColor = System.Drawing.SystemColors.ControlDark
		resources.ApplyResources(Me.Line3, "Line3")
		Me.Line3.Name = "Line3"
		'Line4
		Me.Line4.BackColor = System.Drawing.SystemColors.ControlLight
		resources.ApplyResources(Me.Line4, "Line4")
		Me.Line4.Name = "Line4"
		'Label6
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label6, "Label6")
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Name = "Label6"
		'HeaderFrame
		Me.HeaderFrame.BackColor = System.Drawing.SystemColors.Control
		Me.HeaderFrame.Controls.Add(Me.btnRemoveHeader)
		Me.HeaderFrame.Controls.Add(Me.LeftItems)
		Me.HeaderFrame.Controls.Add(Me.CenterItems)
		Me.HeaderFrame.Controls.Add(Me.RightItems)
		Me.HeaderFrame.Controls.Add(Me.Label1)
		Me.HeaderFrame.Controls.Add(Me.Label2)
		Me.HeaderFrame.Controls.Add(Me.Label3)
		resources.ApplyResources(Me.HeaderFrame, "HeaderFrame")
		Me.HeaderFrame.ForeColor = System.Drawing.Color.SteelBlue
		Me.HeaderFrame.Name = "HeaderFrame"
		Me.HeaderFrame.TabStop = False
		'btnRemoveHeader
		Me.btnRemoveHeader.BackColor = System.Drawing.SystemColors.Control
		Me.btnRemoveHeader.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnRemoveHeader, "btnRemoveHeader")
		Me.btnRemoveHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnRemoveHeader.Name = "btnRemoveHeader"
		Me.btnRemoveHeader.UseVisualStyleBackColor = True
		'LeftItems
		Me.LeftItems.BackColor = System.Drawing.SystemColors.Window
		Me.LeftItems.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.LeftItems, "LeftItems")
		Me.LeftItems.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LeftItems.Name = "LeftItems"
		'CenterItems
		Me.CenterItems.BackColor = System.Drawing.SystemColors.Window
		Me.CenterItems.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.CenterItems, "CenterItems")
		Me.CenterItems.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CenterItems.Name = "CenterItems"
		'RightItems
		Me.RightItems.BackColor = System.Drawing.SystemColors.Window
		Me.RightItems.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.RightItems, "RightItems")
		Me.RightItems.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RightItems.Name = "RightItems"
		'Label1
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
		Me.Label1.Name = "Label1"
		'Label2
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
		Me.Label2.Name = "Label2"
		'Label3
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label3, "Label3")
		Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
		Me.Label3.Name = "Label3"
		'TabControl1
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		resources.ApplyResources(Me.TabControl1, "TabControl1")
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		'TabPage1
		Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage1.Controls.Add(Me.AddModFrameLabel)
		Me.TabPage1.Controls.Add(Me.OverallSettingsFrame)
		Me.TabPage1.Controls.Add(Me.btnPreview)
		Me.TabPage1.Controls.Add(Me.HeaderFrame)
		resources.ApplyResources(Me.TabPage1, "TabPage1")
		Me.TabPage1.Name = "TabPage1"
		'TabPage2
		Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
		resources.ApplyResources(Me.TabPage2, "TabPage2")
		Me.TabPage2.Name = "TabPage2"
		'TabPage3
		Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage3.Controls.Add(Me.frStampList)
		Me.TabPage3.Controls.Add(Me.frStampAdd)
		resources.ApplyResources(Me.TabPage3, "TabPage3")
		Me.TabPage3.Name = "TabPage3"
		'frStampList
		Me.frStampList.BackColor = System.Drawing.SystemColors.Control
		Me.frStampList.Controls.Add(Me.btnMoveDown)
		Me.frStampList.Controls.Add(Me.btnMoveUp)
		Me.frStampList.Controls.Add(Me.btnRemoveStamp)
		Me.frStampList.Controls.Add(Me.StampListView)
		resources.ApplyResources(Me.frStampList, "frStampList")
		Me.frStampList.ForeColor = System.Drawing.Color.SteelBlue
		Me.frStampList.Name = "frStampList"
		Me.frStampList.TabStop = False
		'btnMoveDown
		Me.btnMoveDown.BackColor = System.Drawing.SystemColors.Control
		Me.btnMoveDown.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnMoveDown, "btnMoveDown")
		Me.btnMoveDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnMoveDown.Name = "btnMoveDown"
		Me.btnMoveDown.UseVisualStyleBackColor = True
		'btnMoveUp
		Me.btnMoveUp.BackColor = System.Drawing.SystemColors.Control
		Me.btnMoveUp.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnMoveUp, "btnMoveUp")
		Me.btnMoveUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnMoveUp.Name = "btnMoveUp"
		Me.btnMoveUp.UseVisualStyleBackColor = True
		'btnRemoveStamp
		Me.btnRemoveStamp.BackColor = System.Drawing.SystemColors.Control
		Me.btnRemoveStamp.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnRemoveStamp, "btnRemoveStamp")
		Me.btnRemoveStamp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnRemoveStamp.Name = "btnRemoveStamp"
		Me.btnRemoveStamp.UseVisualStyleBackColor = True
		'StampListView
		Me.StampListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
		Me.StampListView.FullRowSelect = True
		resources.ApplyResources(Me.StampListView, "StampListView")
		Me.StampListView.Name = "StampListView"
		Me.StampListView.UseCompatibleStateImageBehavior = False
		Me.StampListView.View = System.Windows.Forms.View.Details
		'ColumnHeader1
		resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
		'ColumnHeader2
		resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
		'frStampAdd
		Me.frStampAdd.BackColor = System.Drawing.SystemColors.Control
		Me.frStampAdd.Controls.Add(Me.btnBrowseStamp)
		Me.frStampAdd.Controls.Add(Me.frPageRange)
		Me.frStampAdd.Controls.Add(Me.btnAddStamp)
		Me.frStampAdd.Controls.Add(Me.cbImageType)
		Me.frStampAdd.Controls.Add(Me.chkMasking)
		Me.frStampAdd.Controls.Add(Me.frMaskRange)
		Me.frStampAdd.Controls.Add(Me.frDimensions)
		Me.frStampAdd.Controls.Add(Me.txtStampFilename)
		Me.frStampAdd.Controls.Add(Me.Label19)
		Me.frStampAdd.Controls.Add(Me.Label20)
		resources.ApplyResources(Me.frStampAdd, "frStampAdd")
		Me.frStampAdd.ForeColor = System.Drawing.Color.SteelBlue
		Me.frStampAdd.Name = "frStampAdd"
		Me.frStampAdd.TabStop = False
		'btnBrowseStamp
		Me.btnBrowseStamp.BackColor = System.Drawing.SystemColors.Control
		Me.btnBrowseStamp.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnBrowseStamp, "btnBrowseStamp")
		Me.btnBrowseStamp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnBrowseStamp.Name = "btnBrowseStamp"
		Me.btnBrowseStamp.UseVisualStyleBackColor = True
		'frPageRange
		Me.frPageRange.BackColor = System.Drawing.SystemColors.Control
		Me.frPageRange.Controls.Add(Me.optStampPageRange_1)
		Me.frPageRange.Controls.Add(Me.optStampPageRange_0)
		Me.frPageRange.Controls.Add(Me.txtLastStampPage)
		Me.frPageRange.Controls.Add(Me.cbStampAlternation)
		Me.frPageRange.Controls.Add(Me.txtFirstStampPage)
		Me.frPageRange.Controls.Add(Me.lblStampPages1)
		resources.ApplyResources(Me.frPageRange, "frPageRange")
		Me.frPageRange.ForeColor = System.Drawing.Color.SteelBlue
		Me.frPageRange.Name = "frPageRange"
		Me.frPageRange.TabStop = False
		'optStampPageRange_1
		Me.optStampPageRange_1.BackColor = System.Drawing.SystemColors.Control
		Me.optStampPageRange_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.optStampPageRange_1, "optStampPageRange_1")
		Me.optStampPageRange_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStampPageRange_1.Name = "optStampPageRange_1"
		Me.optStampPageRange_1.TabStop = True
		Me.optStampPageRange_1.UseVisualStyleBackColor = False
		'optStampPageRange_0
		Me.optStampPageRange_0.BackColor = System.Drawing.SystemColors.Control
		Me.optStampPageRange_0.Checked = True
		Me.optStampPageRange_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.optStampPageRange_0, "optStampPageRange_0")
		Me.optStampPageRange_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStampPageRange_0.Name = "optStampPageRange_0"
		Me.optStampPageRange_0.TabStop = True
		Me.optStampPageRange_0.UseVisualStyleBackColor = False
		'txtLastStampPage
		Me.txtLastStampPage.AcceptsReturn = True
		Me.txtLastStampPage.BackColor = System.Drawing.SystemColors.Window
		Me.txtLastStampPage.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtLastStampPage, "txtLastStampPage")
		Me.txtLastStampPage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastStampPage.Name = "txtLastStampPage"
		'cbStampAlternation
		Me.cbStampAlternation.BackColor = System.Drawing.SystemColors.Window
		Me.cbStampAlternation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbStampAlternation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbStampAlternation, "cbStampAlternation")
		Me.cbStampAlternation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbStampAlternation.Items.AddRange(New Object() {resources.GetString("cbStampAlternation.Items"), resources.GetString("cbStampAlternation.Items1"), resources.GetString("cbStampAlternation.Items2")})
		Me.cbStampAlternation.Name = "cbStampAlternation"
		'txtFirstStampPage
		Me.txtFirstStampPage.AcceptsReturn = True
		Me.txtFirstStampPage.BackColor = System.Drawing.SystemColors.Window
		Me.txtFirstStampPage.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtFirstStampPage, "txtFirstStampPage")
		Me.txtFirstStampPage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstStampPage.Name = "txtFirstStampPage"
		'lblStampPages1
		Me.lblStampPages1.BackColor = System.Drawing.SystemColors.Control
		Me.lblStampPages1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblStampPages1, "lblStampPages1")
		Me.lblStampPages1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStampPages1.Name = "lblStampPages1"
		'btnAddStamp
		Me.btnAddStamp.BackColor = System.Drawing.SystemColors.Control
		Me.btnAddStamp.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnAddStamp, "btnAddStamp")
		Me.btnAddStamp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnAddStamp.Name = "btnAddStamp"
		Me.btnAddStamp.UseVisualStyleBackColor = True
		'cbImageType
		Me.cbImageType.BackColor = System.Drawing.SystemColors.Window
		Me.cbImageType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbImageType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbImageType, "cbImageType")
		Me.cbImageType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbImageType.Items.AddRange(New Object() {resources.GetString("cbImageType.Items"), resources.GetString("cbImageType.Items1"), resources.GetString("cbImageType.Items2")})
		Me.cbImageType.Name = "cbImageType"
		'chkMasking
		Me.chkMasking.BackColor = System.Drawing.SystemColors.Control
		Me.chkMasking.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkMasking, "chkMasking")
		Me.chkMasking.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMasking.Name = "chkMasking"
		Me.chkMasking.UseVisualStyleBackColor = False
		'frMaskRange
		Me.frMaskRange.BackColor = System.Drawing.SystemColors.Control
		Me.frMaskRange.Controls.Add(Me.GrayValBox_1)
		Me.frMaskRange.Controls.Add(Me.BlueValBox_1)
		Me.frMaskRange.Controls.Add(Me.GreenValBox_1)
		Me.frMaskRange.Controls.Add(Me.RedValBox_1)
		Me.frMaskRange.Controls.Add(Me.GrayValBox_0)
		Me.frMaskRange.Controls.Add(Me.RedValBox_0)
		Me.frMaskRange.Controls.Add(Me.GreenValBox_0)
		Me.frMaskRange.Controls.Add(Me.BlueValBox_0)
		Me.frMaskRange.Controls.Add(Me.btnGrayChooser_1)
		Me.frMaskRange.Controls.Add(Me.btnBlueChooser_1)
		Me.frMaskRange.Controls.Add(Me.btnGreenChooser_1)
		Me.frMaskRange.Controls.Add(Me.btnRedChooser_1)
		Me.frMaskRange.Controls.Add(Me.btnGrayChooser_0)
		Me.frMaskRange.Controls.Add(Me.btnBlueChooser_0)
		Me.frMaskRange.Controls.Add(Me.btnGreenChooser_0)
		Me.frMaskRange.Controls.Add(Me.btnRedChooser_0)
		Me.frMaskRange.Controls.Add(Me.lblMaxMaskval)
		Me.frMaskRange.Controls.Add(Me.lblMinMaskval)
		Me.frMaskRange.Controls.Add(Me.lblGrayMaskRange)
		Me.frMaskRange.Controls.Add(Me.lblBlueMaskRange)
		Me.frMaskRange.Controls.Add(Me.lblGreenMaskRange)
		Me.frMaskRange.Controls.Add(Me.lblRedMaskRange)
		resources.ApplyResources(Me.frMaskRange, "frMaskRange")
		Me.frMaskRange.ForeColor = System.Drawing.Color.SteelBlue
		Me.frMaskRange.Name = "frMaskRange"
		Me.frMaskRange.TabStop = False
		'GrayValBox_1
		Me.GrayValBox_1.AcceptsReturn = True
		Me.GrayValBox_1.BackColor = System.Drawing.SystemColors.Window
		Me.GrayValBox_1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.GrayValBox_1, "GrayValBox_1")
		Me.GrayValBox_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GrayValBox.SetIndex(Me.GrayValBox_1, CType(1, Short))
		Me.GrayValBox_1.Name = "GrayValBox_1"
		'BlueValBox_1
		Me.BlueValBox_1.AcceptsReturn = True
		Me.BlueValBox_1.BackColor = System.Drawing.SystemColors.Window
		Me.BlueValBox_1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.BlueValBox_1, "BlueValBox_1")
		Me.BlueValBox_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BlueValBox.SetIndex(Me.BlueValBox_1, CType(1, Short))
		Me.BlueValBox_1.Name = "BlueValBox_1"
		'GreenValBox_1
		Me.GreenValBox_1.AcceptsReturn = True
		Me.GreenValBox_1.BackColor = System.Drawing.SystemColors.Window
		Me.GreenValBox_1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.GreenValBox_1, "GreenValBox_1")
		Me.GreenValBox_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GreenValBox.SetIndex(Me.GreenValBox_1, CType(1, Short))
		Me.GreenValBox_1.Name = "GreenValBox_1"
		'RedValBox_1
		Me.RedValBox_1.AcceptsReturn = True
		Me.RedValBox_1.BackColor = System.Drawing.SystemColors.Window
		Me.RedValBox_1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.RedValBox_1, "RedValBox_1")
		Me.RedValBox_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RedValBox.SetIndex(Me.RedValBox_1, CType(1, Short))
		Me.RedValBox_1.Name = "RedValBox_1"
		'GrayValBox_0
		Me.GrayValBox_0.AcceptsReturn = True
		Me.GrayValBox_0.BackColor = System.Drawing.SystemColors.Window
		Me.GrayValBox_0.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.GrayValBox_0, "GrayValBox_0")
		Me.GrayValBox_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GrayValBox.SetIndex(Me.GrayValBox_0, CType(0, Short))
		Me.GrayValBox_0.Name = "GrayValBox_0"
		'RedValBox_0
		Me.RedValBox_0.AcceptsReturn = True
		Me.RedValBox_0.BackColor = System.Drawing.SystemColors.Window
		Me.RedValBox_0.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.RedValBox_0, "RedValBox_0")
		Me.RedValBox_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RedValBox.SetIndex(Me.RedValBox_0, CType(0, Short))
		Me.RedValBox_0.Name = "RedValBox_0"
		'GreenValBox_0
		Me.GreenValBox_0.AcceptsReturn = True
		Me.GreenValBox_0.BackColor = System.Drawing.SystemColors.Window
		Me.GreenValBox_0.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.GreenValBox_0, "GreenValBox_0")
		Me.GreenValBox_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.GreenValBox.SetIndex(Me.GreenValBox_0, CType(0, Short))
		Me.GreenValBox_0.Name = "GreenValBox_0"
		'BlueValBox_0
		Me.BlueValBox_0.AcceptsReturn = True
		Me.BlueValBox_0.BackColor = System.Drawing.SystemColors.Window
		Me.BlueValBox_0.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.BlueValBox_0, "BlueValBox_0")
		Me.BlueValBox_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BlueValBox.SetIndex(Me.BlueValBox_0, CType(0, Short))
		Me.BlueValBox_0.Name = "BlueValBox_0"
		'btnGrayChooser_1
		Me.btnGrayChooser_1.BackColor = System.Drawing.SystemColors.Control
		Me.btnGrayChooser_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnGrayChooser_1, "btnGrayChooser_1")
		Me.btnGrayChooser_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnGrayChooser_1.ImageList = Me.ImageList1
		Me.btnGrayChooser.SetIndex(Me.btnGrayChooser_1, CType(1, Short))
		Me.btnGrayChooser_1.Name = "btnGrayChooser_1"
		Me.btnGrayChooser_1.UseVisualStyleBackColor = True
		'ImageList1
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Silver
		Me.ImageList1.Images.SetKeyName(0, "btn_down.bmp")
		'btnBlueChooser_1
		Me.btnBlueChooser_1.BackColor = System.Drawing.SystemColors.Control
		Me.btnBlueChooser_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnBlueChooser_1, "btnBlueChooser_1")
		Me.btnBlueChooser_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnBlueChooser_1.ImageList = Me.ImageList1
		Me.btnBlueChooser.SetIndex(Me.btnBlueChooser_1, CType(1, Short))
		Me.btnBlueChooser_1.Name = "btnBlueChooser_1"
		Me.btnBlueChooser_1.UseVisualStyleBackColor = True
		'btnGreenChooser_1
		Me.btnGreenChooser_1.BackColor = System.Drawing.SystemColors.Control
		Me.btnGreenChooser_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnGreenChooser_1, "btnGreenChooser_1")
		Me.btnGreenChooser_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnGreenChooser_1.ImageList = Me.ImageList1
		Me.btnGreenChooser.SetIndex(Me.btnGreenChooser_1, CType(1, Short))
		Me.btnGreenChooser_1.Name = "btnGreenChooser_1"
		Me.btnGreenChooser_1.UseVisualStyleBackColor = True
		'btnRedChooser_1
		Me.btnRedChooser_1.BackColor = System.Drawing.SystemColors.Control
		Me.btnRedChooser_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnRedChooser_1, "btnRedChooser_1")
		Me.btnRedChooser_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnRedChooser_1.ImageList = Me.ImageList1
		Me.btnRedChooser_1.Name = "btnRedChooser_1"
		Me.btnRedChooser_1.UseVisualStyleBackColor = True
		'btnGrayChooser_0
		Me.btnGrayChooser_0.BackColor = System.Drawing.SystemColors.Control
		Me.btnGrayChooser_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnGrayChooser_0, "btnGrayChooser_0")
		Me.btnGrayChooser_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnGrayChooser_0.ImageList = Me.ImageList1
		Me.btnGrayChooser.SetIndex(Me.btnGrayChooser_0, CType(0, Short))
		Me.btnGrayChooser_0.Name = "btnGrayChooser_0"
		Me.btnGrayChooser_0.UseVisualStyleBackColor = True
		'btnBlueChooser_0
		Me.btnBlueChooser_0.BackColor = System.Drawing.SystemColors.Control
		Me.btnBlueChooser_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnBlueChooser_0, "btnBlueChooser_0")
		Me.btnBlueChooser_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnBlueChooser_0.ImageList = Me.ImageList1
		Me.btnBlueChooser.SetIndex(Me.btnBlueChooser_0, CType(0, Short))
		Me.btnBlueChooser_0.Name = "btnBlueChooser_0"
		Me.btnBlueChooser_0.UseVisualStyleBackColor = True
		'btnGreenChooser_0
		Me.btnGreenChooser_0.BackColor = System.Drawing.SystemColors.Control
		Me.btnGreenChooser_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnGreenChooser_0, "btnGreenChooser_0")
		Me.btnGreenChooser_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnGreenChooser_0.ImageList = Me.ImageList1
		Me.btnGreenChooser.SetIndex(Me.btnGreenChooser_0, CType(0, Short))
		Me.btnGreenChooser_0.Name = "btnGreenChooser_0"
		Me.btnGreenChooser_0.UseVisualStyleBackColor = True
		'btnRedChooser_0
		Me.btnRedChooser_0.BackColor = System.Drawing.SystemColors.Control
		Me.btnRedChooser_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnRedChooser_0, "btnRedChooser_0")
		Me.btnRedChooser_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnRedChooser_0.ImageList = Me.ImageList1
		Me.btnRedChooser_0.Name = "btnRedChooser_0"
		Me.btnRedChooser_0.UseVisualStyleBackColor = True
		'lblMaxMaskval
		Me.lblMaxMaskval.BackColor = System.Drawing.SystemColors.Control
		Me.lblMaxMaskval.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblMaxMaskval, "lblMaxMaskval")
		Me.lblMaxMaskval.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMaxMaskval.Name = "lblMaxMaskval"
		'lblMinMaskval
		Me.lblMinMaskval.BackColor = System.Drawing.SystemColors.Control
		Me.lblMinMaskval.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblMinMaskval, "lblMinMaskval")
		Me.lblMinMaskval.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMinMaskval.Name = "lblMinMaskval"
		'lblGrayMaskRange
		Me.lblGrayMaskRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrayMaskRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblGrayMaskRange, "lblGrayMaskRange")
		Me.lblGrayMaskRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGrayMaskRange.Name = "lblGrayMaskRange"
		'lblBlueMaskRange
		Me.lblBlueMaskRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblBlueMaskRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblBlueMaskRange, "lblBlueMaskRange")
		Me.lblBlueMaskRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlueMaskRange.Name = "lblBlueMaskRange"
		'lblGreenMaskRange
		Me.lblGreenMaskRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblGreenMaskRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblGreenMaskRange, "lblGreenMaskRange")
		Me.lblGreenMaskRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGreenMaskRange.Name = "lblGreenMaskRange"
		'lblRedMaskRange
		Me.lblRedMaskRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblRedMaskRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblRedMaskRange, "lblRedMaskRange")
		Me.lblRedMaskRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRedMaskRange.Name = "lblRedMaskRange"
		'frDimensions
		Me.frDimensions.BackColor = System.Drawing.SystemColors.Control
		Me.frDimensions.Controls.Add(Me.udYScale)
		Me.frDimensions.Controls.Add(Me.udXScale)
		Me.frDimensions.Controls.Add(Me.udYOffset)
		Me.frDimensions.Controls.Add(Me.udXOffset)
		Me.frDimensions.Controls.Add(Me.cbXUnits)
		Me.frDimensions.Controls.Add(Me.cbYUnits)
		Me.frDimensions.Controls.Add(Me.cbWidthUnits)
		Me.frDimensions.Controls.Add(Me.cbHeightUnits)
		Me.frDimensions.Controls.Add(Me.Label14)
		Me.frDimensions.Controls.Add(Me.Label15)
		Me.frDimensions.Controls.Add(Me.Label16)
		Me.frDimensions.Controls.Add(Me.Label17)
		Me.frDimensions.Controls.Add(Me.lblXUnits)
		Me.frDimensions.Controls.Add(Me.lblYUnits)
		resources.ApplyResources(Me.frDimensions, "frDimensions")
		Me.frDimensions.ForeColor = System.Drawing.Color.SteelBlue
		Me.frDimensions.Name = "frDimensions"
		Me.frDimensions.TabStop = False
		'udYScale
		Me.udYScale.DecimalPlaces = 1
		resources.ApplyResources(Me.udYScale, "udYScale")
		Me.udYScale.Name = "udYScale"
		'udXScale
		Me.udXScale.DecimalPlaces = 1
		resources.ApplyResources(Me.udXScale, "udXScale")
		Me.udXScale.Name = "udXScale"
		'udYOffset
		Me.udYOffset.DecimalPlaces = 1
		resources.ApplyResources(Me.udYOffset, "udYOffset")
		Me.udYOffset.Name = "udYOffset"
		'udXOffset
		Me.udXOffset.DecimalPlaces = 1
		resources.ApplyResources(Me.udXOffset, "udXOffset")
		Me.udXOffset.Name = "udXOffset"
		'cbXUnits
		Me.cbXUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbXUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbXUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbXUnits, "cbXUnits")
		Me.cbXUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbXUnits.Items.AddRange(New Object() {resources.GetString("cbXUnits.Items"), resources.GetString("cbXUnits.Items1")})
		Me.cbXUnits.Name = "cbXUnits"
		'cbYUnits
		Me.cbYUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbYUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbYUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbYUnits, "cbYUnits")
		Me.cbYUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbYUnits.Items.AddRange(New Object() {resources.GetString("cbYUnits.Items"), resources.GetString("cbYUnits.Items1")})
		Me.cbYUnits.Name = "cbYUnits"
		'cbWidthUnits
		Me.cbWidthUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbWidthUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbWidthUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbWidthUnits, "cbWidthUnits")
		Me.cbWidthUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbWidthUnits.Items.AddRange(New Object() {resources.GetString("cbWidthUnits.Items"), resources.GetString("cbWidthUnits.Items1"), resources.GetString("cbWidthUnits.Items2")})
		Me.cbWidthUnits.Name = "cbWidthUnits"
		'cbHeightUnits
		Me.cbHeightUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbHeightUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbHeightUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbHeightUnits, "cbHeightUnits")
		Me.cbHeightUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbHeightUnits.Items.AddRange(New Object() {resources.GetString("cbHeightUnits.Items"), resources.GetString("cbHeightUnits.Items1"), resources.GetString("cbHeightUnits.Items2")})
		Me.cbHeightUnits.Name = "cbHeightUnits"
		'Label14
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label14, "Label14")
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Name = "Label14"
		'Label15
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label15, "Label15")
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Name = "Label15"
		'Label16
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label16, "Label16")
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Name = "Label16"
		'Label17
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label17, "Label17")
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Name = "Label17"
		'lblXUnits
		Me.lblXUnits.BackColor = System.Drawing.Color.Transparent
		Me.lblXUnits.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblXUnits, "lblXUnits")
		Me.lblXUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblXUnits.Name = "lblXUnits"
		'lblYUnits
		Me.lblYUnits.BackColor = System.Drawing.Color.Transparent
		Me.lblYUnits.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblYUnits, "lblYUnits")
		Me.lblYUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblYUnits.Name = "lblYUnits"
		'txtStampFilename
		Me.txtStampFilename.AcceptsReturn = True
		Me.txtStampFilename.BackColor = System.Drawing.SystemColors.Window
		Me.txtStampFilename.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtStampFilename, "txtStampFilename")
		Me.txtStampFilename.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStampFilename.Name = "txtStampFilename"
		'Label19
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label19, "Label19")
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Name = "Label19"
		'Label20
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label20, "Label20")
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Name = "Label20"
		'TabPage4
		Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage4.Controls.Add(Me.frWMProperties)
		Me.TabPage4.Controls.Add(Me.chkUseWatermark)
		resources.ApplyResources(Me.TabPage4, "TabPage4")
		Me.TabPage4.Name = "TabPage4"
		'frWMProperties
		Me.frWMProperties.BackColor = System.Drawing.SystemColors.Control
		Me.frWMProperties.Controls.Add(Me.picWMOptions)
		resources.ApplyResources(Me.frWMProperties, "frWMProperties")
		Me.frWMProperties.ForeColor = System.Drawing.Color.SteelBlue
		Me.frWMProperties.Name = "frWMProperties"
		Me.frWMProperties.TabStop = False
		'picWMOptions
		Me.picWMOptions.BackColor = System.Drawing.SystemColors.Control
		Me.picWMOptions.Controls.Add(Me.udOpacity)
		Me.picWMOptions.Controls.Add(Me.btnBrowseWM)
		Me.picWMOptions.Controls.Add(Me.txtWMFilename)
		Me.picWMOptions.Controls.Add(Me.txtFirstWMPage)
		Me.picWMOptions.Controls.Add(Me.txtLastWMPage)
		Me.picWMOptions.Controls.Add(Me.optWMPageRange_0)
		Me.picWMOptions.Controls.Add(Me.optWMPageRange_1)
		Me.picWMOptions.Controls.Add(Me.lblOpacity2)
		Me.picWMOptions.Controls.Add(Me.lblOpacity1)
		Me.picWMOptions.Controls.Add(Me.lblFilename)
		Me.picWMOptions.Controls.Add(Me.lblWMPages1)
		Me.picWMOptions.Controls.Add(Me.lblWMPageRange)
		Me.picWMOptions.Controls.Add(Me.cbWMAlternation)
		Me.picWMOptions.Controls.Add(Me.Label4)
		Me.picWMOptions.Controls.Add(Me.Label5)
		Me.picWMOptions.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.picWMOptions, "picWMOptions")
		Me.picWMOptions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picWMOptions.Name = "picWMOptions"
		Me.picWMOptions.TabStop = True
		'udOpacity
		resources.ApplyResources(Me.udOpacity, "udOpacity")
		Me.udOpacity.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.udOpacity.Name = "udOpacity"
		Me.udOpacity.Value = New Decimal(New Integer() {10, 0, 0, 0})
		'btnBrowseWM
		Me.btnBrowseWM.BackColor = System.Drawing.SystemColors.Control
		Me.btnBrowseWM.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnBrowseWM, "btnBrowseWM")
		Me.btnBrowseWM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnBrowseWM.Name = "btnBrowseWM"
		Me.btnBrowseWM.UseVisualStyleBackColor = True
		'txtWMFilename
		Me.txtWMFilename.AcceptsReturn = True
		Me.txtWMFilename.BackColor = System.Drawing.SystemColors.Window
		Me.txtWMFilename.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtWMFilename, "txtWMFilename")
		Me.txtWMFilename.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWMFilename.Name = "txtWMFilename"
		'txtFirstWMPage
		Me.txtFirstWMPage.AcceptsReturn = True
		Me.txtFirstWMPage.BackColor = System.Drawing.SystemColors.Window
		Me.txtFirstWMPage.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtFirstWMPage, "txtFirstWMPage")
		Me.txtFirstWMPage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFirstWMPage.Name = "txtFirstWMPage"
		'txtLastWMPage
		Me.txtLastWMPage.AcceptsReturn = True
		Me.txtLastWMPage.BackColor = System.Drawing.SystemColors.Window
		Me.txtLastWMPage.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtLastWMPage, "txtLastWMPage")
		Me.txtLastWMPage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastWMPage.Name = "txtLastWMPage"
		'optWMPageRange_0
		Me.optWMPageRange_0.BackColor = System.Drawing.SystemColors.Control
		Me.optWMPageRange_0.Checked = True
		Me.optWMPageRange_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.optWMPageRange_0, "optWMPageRange_0")
		Me.optWMPageRange_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWMPageRange_0.Name = "optWMPageRange_0"
		Me.optWMPageRange_0.TabStop = True
		Me.optWMPageRange_0.UseVisualStyleBackColor = False
		'optWMPageRange_1
		Me.optWMPageRange_1.BackColor = System.Drawing.SystemColors.Control
		Me.optWMPageRange_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.optWMPageRange_1, "optWMPageRange_1")
		Me.optWMPageRange_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWMPageRange_1.Name = "optWMPageRange_1"
		Me.optWMPageRange_1.UseVisualStyleBackColor = False
		'lblOpacity2
		Me.lblOpacity2.BackColor = System.Drawing.Color.Transparent
		Me.lblOpacity2.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblOpacity2, "lblOpacity2")
		Me.lblOpacity2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOpacity2.Name = "lblOpacity2"
		'lblOpacity1
		Me.lblOpacity1.BackColor = System.Drawing.Color.Transparent
		Me.lblOpacity1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblOpacity1, "lblOpacity1")
		Me.lblOpacity1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOpacity1.Name = "lblOpacity1"
		'lblFilename
		Me.lblFilename.BackColor = System.Drawing.Color.Transparent
		Me.lblFilename.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblFilename, "lblFilename")
		Me.lblFilename.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFilename.Name = "lblFilename"
		'lblWMPages1
		Me.lblWMPages1.BackColor = System.Drawing.SystemColors.Control
		Me.lblWMPages1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblWMPages1, "lblWMPages1")
		Me.lblWMPages1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWMPages1.Name = "lblWMPages1"
		'lblWMPageRange
		Me.lblWMPageRange.BackColor = System.Drawing.Color.Transparent
		Me.lblWMPageRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblWMPageRange, "lblWMPageRange")
		Me.lblWMPageRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWMPageRange.Name = "lblWMPageRange"
		'cbWMAlternation
		Me.cbWMAlternation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbWMAlternation.Items.AddRange(New Object() {resources.GetString("cbWMAlternation.Items"), resources.GetString("cbWMAlternation.Items1"), resources.GetString("cbWMAlternation.Items2")})
		resources.ApplyResources(Me.cbWMAlternation, "cbWMAlternation")
		Me.cbWMAlternation.Name = "cbWMAlternation"
		'Label4
		Me.Label4.BackColor = System.Drawing.SystemColors.ControlDark
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.Name = "Label4"
		'Label5
		Me.Label5.BackColor = System.Drawing.SystemColors.ControlLight
		resources.ApplyResources(Me.Label5, "Label5")
		Me.Label5.Name = "Label5"
		'chkUseWatermark
		Me.chkUseWatermark.BackColor = System.Drawing.SystemColors.Control
		Me.chkUseWatermark.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkUseWatermark, "chkUseWatermark")
		Me.chkUseWatermark.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUseWatermark.Name = "chkUseWatermark"
		Me.chkUseWatermark.UseVisualStyleBackColor = False
		'mnuAnnotation
		Me.mnuAnnotation.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAnnotationRemove, Me.MenuItem1, Me.mnuAnnotationProperties})
		'mnuAnnotationRemove
		Me.mnuAnnotationRemove.Index = 0
		resources.ApplyResources(Me.mnuAnnotationRemove, "mnuAnnotationRemove")
		'MenuItem1
		Me.MenuItem1.Index = 1
		resources.ApplyResources(Me.MenuItem1, "MenuItem1")
		'mnuAnnotationProperties
		Me.mnuAnnotationProperties.Index = 2
		resources.ApplyResources(Me.mnuAnnotationProperties, "mnuAnnotationProperties")
		'BrowseDialog
		Me.BrowseDialog.RestoreDirectory = True
		'lblNotSupported
		resources.ApplyResources(Me.lblNotSupported, "lblNotSupported")
		Me.lblNotSupported.ForeColor = System.Drawing.Color.Red
		Me.lblNotSupported.Name = "lblNotSupported"
		'AnnotationsForm
		resources.ApplyResources(Me, "$this")
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Name = "AnnotationsForm"
		Me.picOuter.ResumeLayout(False)
		Me.picHeading.ResumeLayout(False)
		Me.picInner.ResumeLayout(False)
		Me.OverallSettingsFrame.ResumeLayout(False)
		Me.OverallSettingsFrame.PerformLayout()
		CType(Me.udRight, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udLeft, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udBottom, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udTop, System.ComponentModel.ISupportInitialize).EndInit()
		Me.AddModFrameLabel.ResumeLayout(False)
		Me.AddModFrameLabel.PerformLayout()
		CType(Me.FontColorBox, System.ComponentModel.ISupportInitialize).EndInit()
		Me.HeaderFrame.ResumeLayout(False)
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.frStampList.ResumeLayout(False)
		Me.frStampAdd.ResumeLayout(False)
		Me.frStampAdd.PerformLayout()
		Me.frPageRange.ResumeLayout(False)
		Me.frPageRange.PerformLayout()
		Me.frMaskRange.ResumeLayout(False)
		Me.frMaskRange.PerformLayout()
		Me.frDimensions.ResumeLayout(False)
		CType(Me.udYScale, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udXScale, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udYOffset, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udXOffset, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage4.ResumeLayout(False)
		Me.frWMProperties.ResumeLayout(False)
		Me.picWMOptions.ResumeLayout(False)
		Me.picWMOptions.PerformLayout()
		CType(Me.udOpacity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BlueValBox, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GrayValBox, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GreenValBox, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RedValBox, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.btnBlueChooser, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.btnGrayChooser, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.btnGreenChooser, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
