Partial Class TiffOptionsForm
#Region "Windows Form Designer generated code "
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
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cbColorGreyTiffType As System.Windows.Forms.ComboBox
    Public WithEvents lblJPGImageQuality As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cbBitonalTiffType As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents udJpegQuality As System.Windows.Forms.NumericUpDown
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TiffOptionsForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.udJpegQuality = New System.Windows.Forms.NumericUpDown
        Me.cbColorGreyTiffType = New System.Windows.Forms.ComboBox
        Me.lblJPGImageQuality = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cbBitonalTiffType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Frame2.SuspendLayout()
        CType(Me.udJpegQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.udJpegQuality)
        Me.Frame2.Controls.Add(Me.cbColorGreyTiffType)
        Me.Frame2.Controls.Add(Me.lblJPGImageQuality)
        Me.Frame2.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        '
        'udJpegQuality
        '
        resources.ApplyResources(Me.udJpegQuality, "udJpegQuality")
        Me.udJpegQuality.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.udJpegQuality.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udJpegQuality.Name = "udJpegQuality"
        Me.udJpegQuality.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'cbColorGreyTiffType
        '
        Me.cbColorGreyTiffType.BackColor = System.Drawing.SystemColors.Window
        Me.cbColorGreyTiffType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbColorGreyTiffType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbColorGreyTiffType, "cbColorGreyTiffType")
        Me.cbColorGreyTiffType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbColorGreyTiffType.Name = "cbColorGreyTiffType"
        '
        'lblJPGImageQuality
        '
        Me.lblJPGImageQuality.BackColor = System.Drawing.Color.Transparent
        Me.lblJPGImageQuality.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblJPGImageQuality, "lblJPGImageQuality")
        Me.lblJPGImageQuality.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJPGImageQuality.Name = "lblJPGImageQuality"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cbBitonalTiffType)
        Me.Frame1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        '
        'cbBitonalTiffType
        '
        Me.cbBitonalTiffType.BackColor = System.Drawing.SystemColors.Window
        Me.cbBitonalTiffType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbBitonalTiffType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBitonalTiffType, "cbBitonalTiffType")
        Me.cbBitonalTiffType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbBitonalTiffType.Name = "cbBitonalTiffType"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TiffOptionsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TiffOptionsForm"
        Me.ShowInTaskbar = False
        Me.Frame2.ResumeLayout(False)
        CType(Me.udJpegQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region 
End Class
