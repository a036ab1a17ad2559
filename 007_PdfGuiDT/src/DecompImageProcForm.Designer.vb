Partial Class DecompImageProcForm
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DecompImageProcForm))
        Me.frAutoSegmentation = New System.Windows.Forms.GroupBox
        Me.chkKeepBackground = New System.Windows.Forms.CheckBox
        Me.lblAutoSegTitle2 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.JpegQualitySpinner = New System.Windows.Forms.Label
        Me.JpegQualityBox = New System.Windows.Forms.TextBox
        Me.lblJPGImageQuality = New System.Windows.Forms.Label
        Me.PdfColorFrame = New System.Windows.Forms.GroupBox
        Me.cbColorspace = New System.Windows.Forms.ComboBox
        Me.PDFColorToggle_0 = New System.Windows.Forms.RadioButton
        Me.PDFColorToggle_1 = New System.Windows.Forms.RadioButton
        Me.PdfResFrame = New System.Windows.Forms.GroupBox
        Me.ResolutionOption_1 = New System.Windows.Forms.RadioButton
        Me.ResolutionOption_0 = New System.Windows.Forms.RadioButton
        Me.DpiCombo = New System.Windows.Forms.ComboBox
        Me.DpiLabel = New System.Windows.Forms.Label
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.frAutoSegmentation.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.PdfColorFrame.SuspendLayout()
        Me.PdfResFrame.SuspendLayout()
        Me.SuspendLayout()
        resources.ApplyResources(Me.picOuter, "picOuter")
        resources.ApplyResources(Me.picHeading, "picHeading")
        resources.ApplyResources(Me.lblExplanation, "lblExplanation")
        resources.ApplyResources(Me.lnLight, "lnLight")
        resources.ApplyResources(Me.lnDark, "lnDark")
        resources.ApplyResources(Me.lblHeading, "lblHeading")
        Me.picInner.Controls.Add(Me.frAutoSegmentation)
        Me.picInner.Controls.Add(Me.Frame1)
        Me.picInner.Controls.Add(Me.PdfColorFrame)
        Me.picInner.Controls.Add(Me.PdfResFrame)
        resources.ApplyResources(Me.picInner, "picInner")
        Me.frAutoSegmentation.BackColor = System.Drawing.SystemColors.Control
        Me.frAutoSegmentation.Controls.Add(Me.chkKeepBackground)
        Me.frAutoSegmentation.Controls.Add(Me.lblAutoSegTitle2)
        resources.ApplyResources(Me.frAutoSegmentation, "frAutoSegmentation")
        Me.frAutoSegmentation.ForeColor = System.Drawing.Color.SteelBlue
        Me.frAutoSegmentation.Name = "frAutoSegmentation"
        Me.frAutoSegmentation.TabStop = False
        Me.chkKeepBackground.BackColor = System.Drawing.SystemColors.Control
        Me.chkKeepBackground.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkKeepBackground, "chkKeepBackground")
        Me.chkKeepBackground.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKeepBackground.Name = "chkKeepBackground"
        Me.chkKeepBackground.UseVisualStyleBackColor = False
        Me.lblAutoSegTitle2.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoSegTitle2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblAutoSegTitle2, "lblAutoSegTitle2")
        Me.lblAutoSegTitle2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAutoSegTitle2.Name = "lblAutoSegTitle2"
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.JpegQualitySpinner)
        Me.Frame1.Controls.Add(Me.JpegQualityBox)
        Me.Frame1.Controls.Add(Me.lblJPGImageQuality)
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        Me.JpegQualitySpinner.BackColor = System.Drawing.Color.Red
        Me.JpegQualitySpinner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.JpegQualitySpinner, "JpegQualitySpinner")
        Me.JpegQualitySpinner.Name = "JpegQualitySpinner"
        Me.JpegQualityBox.AcceptsReturn = True
        Me.JpegQualityBox.BackColor = System.Drawing.SystemColors.Window
        Me.JpegQualityBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.JpegQualityBox, "JpegQualityBox")
        Me.JpegQualityBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.JpegQualityBox.Name = "JpegQualityBox"
        Me.lblJPGImageQuality.BackColor = System.Drawing.Color.Transparent
        Me.lblJPGImageQuality.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblJPGImageQuality, "lblJPGImageQuality")
        Me.lblJPGImageQuality.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJPGImageQuality.Name = "lblJPGImageQuality"
        Me.PdfColorFrame.BackColor = System.Drawing.SystemColors.Control
        Me.PdfColorFrame.Controls.Add(Me.cbColorspace)
        Me.PdfColorFrame.Controls.Add(Me.PDFColorToggle_0)
        Me.PdfColorFrame.Controls.Add(Me.PDFColorToggle_1)
        resources.ApplyResources(Me.PdfColorFrame, "PdfColorFrame")
        Me.PdfColorFrame.ForeColor = System.Drawing.Color.SteelBlue
        Me.PdfColorFrame.Name = "PdfColorFrame"
        Me.PdfColorFrame.TabStop = False
        Me.cbColorspace.BackColor = System.Drawing.SystemColors.Control
        Me.cbColorspace.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbColorspace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbColorspace, "cbColorspace")
        Me.cbColorspace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbColorspace.Name = "cbColorspace"
        Me.PDFColorToggle_0.BackColor = System.Drawing.SystemColors.Control
        Me.PDFColorToggle_0.Checked = True
        Me.PDFColorToggle_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.PDFColorToggle_0, "PDFColorToggle_0")
        Me.PDFColorToggle_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PDFColorToggle_0.Name = "PDFColorToggle_0"
        Me.PDFColorToggle_0.TabStop = True
        Me.PDFColorToggle_0.UseVisualStyleBackColor = False
        Me.PDFColorToggle_1.BackColor = System.Drawing.SystemColors.Control
        Me.PDFColorToggle_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.PDFColorToggle_1, "PDFColorToggle_1")
        Me.PDFColorToggle_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PDFColorToggle_1.Name = "PDFColorToggle_1"
        Me.PDFColorToggle_1.TabStop = True
        Me.PDFColorToggle_1.UseVisualStyleBackColor = False
        Me.PdfResFrame.BackColor = System.Drawing.SystemColors.Control
        Me.PdfResFrame.Controls.Add(Me.ResolutionOption_1)
        Me.PdfResFrame.Controls.Add(Me.ResolutionOption_0)
        Me.PdfResFrame.Controls.Add(Me.DpiCombo)
        Me.PdfResFrame.Controls.Add(Me.DpiLabel)
        resources.ApplyResources(Me.PdfResFrame, "PdfResFrame")
        Me.PdfResFrame.ForeColor = System.Drawing.Color.SteelBlue
        Me.PdfResFrame.Name = "PdfResFrame"
        Me.PdfResFrame.TabStop = False
        Me.ResolutionOption_1.BackColor = System.Drawing.SystemColors.Control
        Me.ResolutionOption_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ResolutionOption_1, "ResolutionOption_1")
        Me.ResolutionOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResolutionOption_1.Name = "ResolutionOption_1"
        Me.ResolutionOption_1.TabStop = True
        Me.ResolutionOption_1.UseVisualStyleBackColor = False
        Me.ResolutionOption_0.BackColor = System.Drawing.SystemColors.Control
        Me.ResolutionOption_0.Checked = True
        Me.ResolutionOption_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ResolutionOption_0, "ResolutionOption_0")
        Me.ResolutionOption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResolutionOption_0.Name = "ResolutionOption_0"
        Me.ResolutionOption_0.TabStop = True
        Me.ResolutionOption_0.UseVisualStyleBackColor = False
        Me.DpiCombo.BackColor = System.Drawing.SystemColors.Control
        Me.DpiCombo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.DpiCombo, "DpiCombo")
        Me.DpiCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DpiCombo.Name = "DpiCombo"
        Me.DpiLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DpiLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.DpiLabel, "DpiLabel")
        Me.DpiLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DpiLabel.Name = "DpiLabel"
        resources.ApplyResources(Me, "$this")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "DecompImageProcForm"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.frAutoSegmentation.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.PdfColorFrame.ResumeLayout(False)
        Me.PdfResFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Dim components As System.ComponentModel.IContainer
    Public WithEvents chkKeepBackground As System.Windows.Forms.CheckBox
    Public WithEvents lblAutoSegTitle2 As System.Windows.Forms.Label
    Public WithEvents frAutoSegmentation As System.Windows.Forms.GroupBox
    Public WithEvents JpegQualitySpinner As System.Windows.Forms.Label
    Public WithEvents JpegQualityBox As System.Windows.Forms.TextBox
    Public WithEvents lblJPGImageQuality As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents PDFColorToggle_0 As System.Windows.Forms.RadioButton
    Public WithEvents PDFColorToggle_1 As System.Windows.Forms.RadioButton
    Public WithEvents cbColorspace As System.Windows.Forms.ComboBox
    Public WithEvents PdfColorFrame As System.Windows.Forms.GroupBox
    Public WithEvents ResolutionOption_1 As System.Windows.Forms.RadioButton
    Public WithEvents ResolutionOption_0 As System.Windows.Forms.RadioButton
    Public WithEvents DpiCombo As System.Windows.Forms.ComboBox
    Public WithEvents DpiLabel As System.Windows.Forms.Label
    Public WithEvents PdfResFrame As System.Windows.Forms.GroupBox
#End Region
End Class
