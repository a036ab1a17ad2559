Partial Class OutputOptionsForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OutputOptionsForm))
        Me.cbAcrobatVersion = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpOutputDimensions = New System.Windows.Forms.GroupBox
        Me.udMargin = New System.Windows.Forms.NumericUpDown
        Me.lblMargin = New System.Windows.Forms.Label
        Me.udCustomHeight = New System.Windows.Forms.NumericUpDown
        Me.udCustomWidth = New System.Windows.Forms.NumericUpDown
        Me.lblCustomHeight = New System.Windows.Forms.Label
        Me.lblCustomWidth = New System.Windows.Forms.Label
        Me.lblCustomDim = New System.Windows.Forms.Label
        Me.cbPageSize = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpPDFAOptions = New System.Windows.Forms.GroupBox
        Me.cbCMYKProfile = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbRGBProfile = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.grpOutputDimensions.SuspendLayout()
        CType(Me.udMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCustomHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCustomWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPDFAOptions.SuspendLayout()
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
        Me.picInner.Controls.Add(Me.grpOutputDimensions)
        Me.picInner.Controls.Add(Me.grpPDFAOptions)
        Me.picInner.Controls.Add(Me.cbAcrobatVersion)
        Me.picInner.Controls.Add(Me.Label1)
        Me.picInner.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.picInner, "picInner")
        '
        'cbAcrobatVersion
        '
        Me.cbAcrobatVersion.BackColor = System.Drawing.SystemColors.Window
        Me.cbAcrobatVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAcrobatVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbAcrobatVersion, "cbAcrobatVersion")
        Me.cbAcrobatVersion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbAcrobatVersion.Items.AddRange(New Object() {resources.GetString("cbAcrobatVersion.Items"), resources.GetString("cbAcrobatVersion.Items1"), resources.GetString("cbAcrobatVersion.Items2"), resources.GetString("cbAcrobatVersion.Items3"), resources.GetString("cbAcrobatVersion.Items4"), resources.GetString("cbAcrobatVersion.Items5"), resources.GetString("cbAcrobatVersion.Items6"), resources.GetString("cbAcrobatVersion.Items7")})
        Me.cbAcrobatVersion.Name = "cbAcrobatVersion"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'grpOutputDimensions
        '
        Me.grpOutputDimensions.Controls.Add(Me.udMargin)
        Me.grpOutputDimensions.Controls.Add(Me.lblMargin)
        Me.grpOutputDimensions.Controls.Add(Me.udCustomHeight)
        Me.grpOutputDimensions.Controls.Add(Me.udCustomWidth)
        Me.grpOutputDimensions.Controls.Add(Me.lblCustomHeight)
        Me.grpOutputDimensions.Controls.Add(Me.lblCustomWidth)
        Me.grpOutputDimensions.Controls.Add(Me.lblCustomDim)
        Me.grpOutputDimensions.Controls.Add(Me.cbPageSize)
        Me.grpOutputDimensions.Controls.Add(Me.Label3)
        Me.grpOutputDimensions.ForeColor = System.Drawing.Color.SteelBlue
        resources.ApplyResources(Me.grpOutputDimensions, "grpOutputDimensions")
        Me.grpOutputDimensions.Name = "grpOutputDimensions"
        Me.grpOutputDimensions.TabStop = False
        '
        'udMargin
        '
        Me.udMargin.DecimalPlaces = 2
        Me.udMargin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        resources.ApplyResources(Me.udMargin, "udMargin")
        Me.udMargin.Name = "udMargin"
        '
        'lblMargin
        '
        resources.ApplyResources(Me.lblMargin, "lblMargin")
        Me.lblMargin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMargin.Name = "lblMargin"
        '
        'udCustomHeight
        '
        Me.udCustomHeight.DecimalPlaces = 2
        resources.ApplyResources(Me.udCustomHeight, "udCustomHeight")
        Me.udCustomHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udCustomHeight.Name = "udCustomHeight"
        '
        'udCustomWidth
        '
        Me.udCustomWidth.DecimalPlaces = 2
        resources.ApplyResources(Me.udCustomWidth, "udCustomWidth")
        Me.udCustomWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udCustomWidth.Name = "udCustomWidth"
        '
        'lblCustomHeight
        '
        resources.ApplyResources(Me.lblCustomHeight, "lblCustomHeight")
        Me.lblCustomHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomHeight.Name = "lblCustomHeight"
        '
        'lblCustomWidth
        '
        resources.ApplyResources(Me.lblCustomWidth, "lblCustomWidth")
        Me.lblCustomWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomWidth.Name = "lblCustomWidth"
        '
        'lblCustomDim
        '
        resources.ApplyResources(Me.lblCustomDim, "lblCustomDim")
        Me.lblCustomDim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomDim.Name = "lblCustomDim"
        '
        'cbPageSize
        '
        Me.cbPageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPageSize.FormattingEnabled = True
        Me.cbPageSize.Items.AddRange(New Object() {resources.GetString("cbPageSize.Items"), resources.GetString("cbPageSize.Items1"), resources.GetString("cbPageSize.Items2"), resources.GetString("cbPageSize.Items3"), resources.GetString("cbPageSize.Items4"), resources.GetString("cbPageSize.Items5"), resources.GetString("cbPageSize.Items6")})
        resources.ApplyResources(Me.cbPageSize, "cbPageSize")
        Me.cbPageSize.Name = "cbPageSize"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'grpPDFAOptions
        '
        Me.grpPDFAOptions.Controls.Add(Me.cbCMYKProfile)
        Me.grpPDFAOptions.Controls.Add(Me.Label2)
        Me.grpPDFAOptions.Controls.Add(Me.cbRGBProfile)
        Me.grpPDFAOptions.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.grpPDFAOptions, "grpPDFAOptions")
        Me.grpPDFAOptions.ForeColor = System.Drawing.Color.SteelBlue
        Me.grpPDFAOptions.Name = "grpPDFAOptions"
        Me.grpPDFAOptions.TabStop = False
        '
        'cbCMYKProfile
        '
        Me.cbCMYKProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbCMYKProfile, "cbCMYKProfile")
        Me.cbCMYKProfile.FormattingEnabled = True
        Me.cbCMYKProfile.Name = "cbCMYKProfile"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'cbRGBProfile
        '
        Me.cbRGBProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRGBProfile.FormattingEnabled = True
        Me.cbRGBProfile.Items.AddRange(New Object() {resources.GetString("cbRGBProfile.Items"), resources.GetString("cbRGBProfile.Items1"), resources.GetString("cbRGBProfile.Items2"), resources.GetString("cbRGBProfile.Items3")})
        resources.ApplyResources(Me.cbRGBProfile, "cbRGBProfile")
        Me.cbRGBProfile.Name = "cbRGBProfile"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'OutputOptionsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Name = "OutputOptionsForm"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.grpOutputDimensions.ResumeLayout(False)
        Me.grpOutputDimensions.PerformLayout()
        CType(Me.udMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCustomHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCustomWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPDFAOptions.ResumeLayout(False)
        Me.grpPDFAOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cbAcrobatVersion As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpOutputDimensions As System.Windows.Forms.GroupBox
    Friend WithEvents udCustomHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents udCustomWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCustomHeight As System.Windows.Forms.Label
    Friend WithEvents lblCustomWidth As System.Windows.Forms.Label
    Friend WithEvents lblCustomDim As System.Windows.Forms.Label
    Friend WithEvents cbPageSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpPDFAOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cbCMYKProfile As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbRGBProfile As System.Windows.Forms.ComboBox
    Friend WithEvents udMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMargin As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
