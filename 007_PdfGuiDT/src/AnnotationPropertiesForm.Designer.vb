<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AnnotationPropertiesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents StyleCombo As System.Windows.Forms.ComboBox
    Public WithEvents ColorButton As System.Windows.Forms.Button
    Public WithEvents AlignmentCombo As System.Windows.Forms.ComboBox
    Public WithEvents FontSizeCombo As System.Windows.Forms.ComboBox
    Public WithEvents FontCombo As System.Windows.Forms.ComboBox
    Public WithEvents picColor As System.Windows.Forms.PictureBox
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents CustomTextBox As System.Windows.Forms.TextBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblAlignmentValue As System.Windows.Forms.Label
    Public WithEvents lblColorValue As System.Windows.Forms.Label
    Public WithEvents lblFieldTypeValue As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblStyleLabel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnnotationPropertiesForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button
        Me.StyleCombo = New System.Windows.Forms.ComboBox
        Me.ColorButton = New System.Windows.Forms.Button
        Me.AlignmentCombo = New System.Windows.Forms.ComboBox
        Me.FontSizeCombo = New System.Windows.Forms.ComboBox
        Me.FontCombo = New System.Windows.Forms.ComboBox
        Me.picColor = New System.Windows.Forms.PictureBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.CustomTextBox = New System.Windows.Forms.TextBox
        Me.Line2 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.lblAlignmentValue = New System.Windows.Forms.Label
        Me.lblColorValue = New System.Windows.Forms.Label
        Me.lblFieldTypeValue = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblStyleLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'StyleCombo
        '
        Me.StyleCombo.BackColor = System.Drawing.SystemColors.Window
        Me.StyleCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.StyleCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.StyleCombo, "StyleCombo")
        Me.StyleCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.StyleCombo.Name = "StyleCombo"
        '
        'ColorButton
        '
        Me.ColorButton.BackColor = System.Drawing.SystemColors.Control
        Me.ColorButton.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ColorButton, "ColorButton")
        Me.ColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ColorButton.Name = "ColorButton"
        Me.ColorButton.UseVisualStyleBackColor = True
        '
        'AlignmentCombo
        '
        Me.AlignmentCombo.BackColor = System.Drawing.SystemColors.Window
        Me.AlignmentCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.AlignmentCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.AlignmentCombo, "AlignmentCombo")
        Me.AlignmentCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AlignmentCombo.Items.AddRange(New Object() {resources.GetString("AlignmentCombo.Items"), resources.GetString("AlignmentCombo.Items1"), resources.GetString("AlignmentCombo.Items2")})
        Me.AlignmentCombo.Name = "AlignmentCombo"
        '
        'FontSizeCombo
        '
        Me.FontSizeCombo.BackColor = System.Drawing.SystemColors.Window
        Me.FontSizeCombo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.FontSizeCombo, "FontSizeCombo")
        Me.FontSizeCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FontSizeCombo.Items.AddRange(New Object() {resources.GetString("FontSizeCombo.Items"), resources.GetString("FontSizeCombo.Items1"), resources.GetString("FontSizeCombo.Items2"), resources.GetString("FontSizeCombo.Items3"), resources.GetString("FontSizeCombo.Items4"), resources.GetString("FontSizeCombo.Items5"), resources.GetString("FontSizeCombo.Items6"), resources.GetString("FontSizeCombo.Items7"), resources.GetString("FontSizeCombo.Items8"), resources.GetString("FontSizeCombo.Items9"), resources.GetString("FontSizeCombo.Items10"), resources.GetString("FontSizeCombo.Items11"), resources.GetString("FontSizeCombo.Items12"), resources.GetString("FontSizeCombo.Items13"), resources.GetString("FontSizeCombo.Items14"), resources.GetString("FontSizeCombo.Items15"), resources.GetString("FontSizeCombo.Items16"), resources.GetString("FontSizeCombo.Items17")})
        Me.FontSizeCombo.Name = "FontSizeCombo"
        '
        'FontCombo
        '
        Me.FontCombo.BackColor = System.Drawing.SystemColors.Window
        Me.FontCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.FontCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.FontCombo, "FontCombo")
        Me.FontCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FontCombo.Items.AddRange(New Object() {resources.GetString("FontCombo.Items"), resources.GetString("FontCombo.Items1"), resources.GetString("FontCombo.Items2"), resources.GetString("FontCombo.Items3"), resources.GetString("FontCombo.Items4"), resources.GetString("FontCombo.Items5"), resources.GetString("FontCombo.Items6"), resources.GetString("FontCombo.Items7"), resources.GetString("FontCombo.Items8"), resources.GetString("FontCombo.Items9"), resources.GetString("FontCombo.Items10"), resources.GetString("FontCombo.Items11"), resources.GetString("FontCombo.Items12"), resources.GetString("FontCombo.Items13")})
        Me.FontCombo.Name = "FontCombo"
        '
        'picColor
        '
        Me.picColor.BackColor = System.Drawing.Color.Black
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picColor.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picColor, "picColor")
        Me.picColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picColor.Name = "picColor"
        Me.picColor.TabStop = False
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
        'CustomTextBox
        '
        Me.CustomTextBox.AcceptsReturn = True
        Me.CustomTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CustomTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.CustomTextBox, "CustomTextBox")
        Me.CustomTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CustomTextBox.Name = "CustomTextBox"
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.Name = "Line2"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.Name = "Line1"
        '
        'lblAlignmentValue
        '
        Me.lblAlignmentValue.BackColor = System.Drawing.Color.Transparent
        Me.lblAlignmentValue.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblAlignmentValue, "lblAlignmentValue")
        Me.lblAlignmentValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlignmentValue.Name = "lblAlignmentValue"
        '
        'lblColorValue
        '
        Me.lblColorValue.BackColor = System.Drawing.Color.Transparent
        Me.lblColorValue.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblColorValue, "lblColorValue")
        Me.lblColorValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColorValue.Name = "lblColorValue"
        '
        'lblFieldTypeValue
        '
        Me.lblFieldTypeValue.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldTypeValue.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblFieldTypeValue, "lblFieldTypeValue")
        Me.lblFieldTypeValue.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblFieldTypeValue.Name = "lblFieldTypeValue"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'lblStyleLabel
        '
        Me.lblStyleLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblStyleLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblStyleLabel, "lblStyleLabel")
        Me.lblStyleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStyleLabel.Name = "lblStyleLabel"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'AnnotationPropertiesForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.StyleCombo)
        Me.Controls.Add(Me.ColorButton)
        Me.Controls.Add(Me.AlignmentCombo)
        Me.Controls.Add(Me.FontSizeCombo)
        Me.Controls.Add(Me.FontCombo)
        Me.Controls.Add(Me.picColor)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CustomTextBox)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblAlignmentValue)
        Me.Controls.Add(Me.lblColorValue)
        Me.Controls.Add(Me.lblFieldTypeValue)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblStyleLabel)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AnnotationPropertiesForm"
        Me.ShowInTaskbar = False
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
