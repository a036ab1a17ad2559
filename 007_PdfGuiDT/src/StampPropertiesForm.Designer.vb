<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampPropertiesForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents _Label8_1 As System.Windows.Forms.Label
    Public WithEvents lblGrayRange As System.Windows.Forms.Label
    Public WithEvents lblBlueRange As System.Windows.Forms.Label
    Public WithEvents lblGreenRange As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblRedRange As System.Windows.Forms.Label
    Public WithEvents _Label8_0 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtFilename As System.Windows.Forms.TextBox
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents lblImageMasking As System.Windows.Forms.Label
    Public WithEvents label7 As System.Windows.Forms.Label
    Public WithEvents lblHeight As System.Windows.Forms.Label
    Public WithEvents lblOffsetY As System.Windows.Forms.Label
    Public WithEvents lblAlternation As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents lblPageRange As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents lblWidth As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblOffsetX As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblImageType As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label8 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampPropertiesForm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label12 = New System.Windows.Forms.Label
		Me._Label8_1 = New System.Windows.Forms.Label
		Me.lblGrayRange = New System.Windows.Forms.Label
		Me.lblBlueRange = New System.Windows.Forms.Label
		Me.lblGreenRange = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.lblRedRange = New System.Windows.Forms.Label
		Me._Label8_0 = New System.Windows.Forms.Label
		Me.txtFilename = New System.Windows.Forms.TextBox
		Me.btnOK = New System.Windows.Forms.Button
		Me.lblImageMasking = New System.Windows.Forms.Label
		Me.label7 = New System.Windows.Forms.Label
		Me.lblHeight = New System.Windows.Forms.Label
		Me.lblOffsetY = New System.Windows.Forms.Label
		Me.lblAlternation = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.lblPageRange = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.lblWidth = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblOffsetX = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblImageType = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label8 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Frame1.SuspendLayout()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Label12)
		Me.Frame1.Controls.Add(Me._Label8_1)
		Me.Frame1.Controls.Add(Me.lblGrayRange)
		Me.Frame1.Controls.Add(Me.lblBlueRange)
		Me.Frame1.Controls.Add(Me.lblGreenRange)
		Me.Frame1.Controls.Add(Me.Label10)
		Me.Frame1.Controls.Add(Me.lblRedRange)
		Me.Frame1.Controls.Add(Me._Label8_0)
		resources.ApplyResources(Me.Frame1, "Frame1")
		Me.Frame1.ForeColor = System.Drawing.Color.SteelBlue
		Me.Frame1.Name = "Frame1"
		Me.Frame1.TabStop = False
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label12, "Label12")
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Name = "Label12"
		'
		'_Label8_1
		'
		Me._Label8_1.BackColor = System.Drawing.Color.Transparent
		Me._Label8_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label8_1, "_Label8_1")
		Me._Label8_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.SetIndex(Me._Label8_1, CType(1, Short))
		Me._Label8_1.Name = "_Label8_1"
		'
		'lblGrayRange
		'
		Me.lblGrayRange.BackColor = System.Drawing.Color.Transparent
		Me.lblGrayRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblGrayRange, "lblGrayRange")
		Me.lblGrayRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGrayRange.Name = "lblGrayRange"
		'
		'lblBlueRange
		'
		Me.lblBlueRange.BackColor = System.Drawing.Color.Transparent
		Me.lblBlueRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblBlueRange, "lblBlueRange")
		Me.lblBlueRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBlueRange.Name = "lblBlueRange"
		'
		'lblGreenRange
		'
		Me.lblGreenRange.BackColor = System.Drawing.Color.Transparent
		Me.lblGreenRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblGreenRange, "lblGreenRange")
		Me.lblGreenRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGreenRange.Name = "lblGreenRange"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label10, "Label10")
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Name = "Label10"
		'
		'lblRedRange
		'
		Me.lblRedRange.BackColor = System.Drawing.Color.Transparent
		Me.lblRedRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblRedRange, "lblRedRange")
		Me.lblRedRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRedRange.Name = "lblRedRange"
		'
		'_Label8_0
		'
		Me._Label8_0.BackColor = System.Drawing.Color.Transparent
		Me._Label8_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label8_0, "_Label8_0")
		Me._Label8_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.SetIndex(Me._Label8_0, CType(0, Short))
		Me._Label8_0.Name = "_Label8_0"
		'
		'txtFilename
		'
		Me.txtFilename.AcceptsReturn = True
		Me.txtFilename.BackColor = System.Drawing.SystemColors.Control
		Me.txtFilename.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.txtFilename, "txtFilename")
		Me.txtFilename.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFilename.Name = "txtFilename"
		Me.txtFilename.ReadOnly = True
		'
		'btnOK
		'
		Me.btnOK.BackColor = System.Drawing.SystemColors.Control
		Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		resources.ApplyResources(Me.btnOK, "btnOK")
		Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOK.Name = "btnOK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'lblImageMasking
		'
		Me.lblImageMasking.BackColor = System.Drawing.Color.Transparent
		Me.lblImageMasking.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblImageMasking, "lblImageMasking")
		Me.lblImageMasking.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblImageMasking.Name = "lblImageMasking"
		'
		'label7
		'
		Me.label7.BackColor = System.Drawing.Color.Transparent
		Me.label7.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.label7, "label7")
		Me.label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.label7.Name = "label7"
		'
		'lblHeight
		'
		Me.lblHeight.BackColor = System.Drawing.Color.Transparent
		Me.lblHeight.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblHeight, "lblHeight")
		Me.lblHeight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblHeight.Name = "lblHeight"
		'
		'lblOffsetY
		'
		Me.lblOffsetY.BackColor = System.Drawing.Color.Transparent
		Me.lblOffsetY.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblOffsetY, "lblOffsetY")
		Me.lblOffsetY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOffsetY.Name = "lblOffsetY"
		'
		'lblAlternation
		'
		Me.lblAlternation.BackColor = System.Drawing.Color.Transparent
		Me.lblAlternation.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblAlternation, "lblAlternation")
		Me.lblAlternation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAlternation.Name = "lblAlternation"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label18, "Label18")
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Name = "Label18"
		'
		'lblPageRange
		'
		Me.lblPageRange.BackColor = System.Drawing.Color.Transparent
		Me.lblPageRange.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblPageRange, "lblPageRange")
		Me.lblPageRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPageRange.Name = "lblPageRange"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label16, "Label16")
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Name = "Label16"
		'
		'lblWidth
		'
		Me.lblWidth.BackColor = System.Drawing.Color.Transparent
		Me.lblWidth.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblWidth, "lblWidth")
		Me.lblWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWidth.Name = "lblWidth"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label6, "Label6")
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Name = "Label6"
		'
		'lblOffsetX
		'
		Me.lblOffsetX.BackColor = System.Drawing.Color.Transparent
		Me.lblOffsetX.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblOffsetX, "lblOffsetX")
		Me.lblOffsetX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOffsetX.Name = "lblOffsetX"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Name = "Label4"
		'
		'lblImageType
		'
		Me.lblImageType.BackColor = System.Drawing.Color.Transparent
		Me.lblImageType.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.lblImageType, "lblImageType")
		Me.lblImageType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblImageType.Name = "lblImageType"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label13, "Label13")
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Name = "Label13"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label14, "Label14")
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Name = "Label14"
		'
		'StampPropertiesForm
		'
		Me.AcceptButton = Me.btnOK
		resources.ApplyResources(Me, "$this")
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.btnOK
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.txtFilename)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.lblImageMasking)
		Me.Controls.Add(Me.label7)
		Me.Controls.Add(Me.lblHeight)
		Me.Controls.Add(Me.lblOffsetY)
		Me.Controls.Add(Me.lblAlternation)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.lblPageRange)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.lblWidth)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lblOffsetX)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.lblImageType)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label14)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "StampPropertiesForm"
		Me.ShowInTaskbar = False
		Me.Frame1.ResumeLayout(False)
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
