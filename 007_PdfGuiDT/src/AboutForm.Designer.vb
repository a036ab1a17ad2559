Partial Class AboutForm
	Inherits System.Windows.Forms.Form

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
	Public WithEvents btnSupport As System.Windows.Forms.Button
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblXPDFCopyright As System.Windows.Forms.Label
	Public WithEvents lblScanSoftCopyright As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents EvalLabel As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents VersionLabel As System.Windows.Forms.Label
	Public WithEvents lblSolneLinCopyright As System.Windows.Forms.Label
	Friend WithEvents imgProductLogo As System.Windows.Forms.PictureBox
	Friend WithEvents imgCompanyLogo As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSupport = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblXPDFCopyright = New System.Windows.Forms.Label
        Me.lblScanSoftCopyright = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Line2 = New System.Windows.Forms.Label
        Me.EvalLabel = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.lblSolneLinCopyright = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgProductLogo = New System.Windows.Forms.PictureBox
        Me.imgCompanyLogo = New System.Windows.Forms.PictureBox
        CType(Me.imgProductLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSupport
        '
        Me.btnSupport.BackColor = System.Drawing.SystemColors.Control
        Me.btnSupport.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnSupport, "btnSupport")
        Me.btnSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSupport.Name = "btnSupport"
        Me.btnSupport.UseVisualStyleBackColor = True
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
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'lblXPDFCopyright
        '
        Me.lblXPDFCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblXPDFCopyright.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblXPDFCopyright, "lblXPDFCopyright")
        Me.lblXPDFCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblXPDFCopyright.Name = "lblXPDFCopyright"
        '
        'lblScanSoftCopyright
        '
        Me.lblScanSoftCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblScanSoftCopyright.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblScanSoftCopyright, "lblScanSoftCopyright")
        Me.lblScanSoftCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScanSoftCopyright.Name = "lblScanSoftCopyright"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.ControlDark
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.Name = "Line1"
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.Name = "Line2"
        '
        'EvalLabel
        '
        Me.EvalLabel.BackColor = System.Drawing.Color.Transparent
        Me.EvalLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.EvalLabel, "EvalLabel")
        Me.EvalLabel.ForeColor = System.Drawing.Color.Red
        Me.EvalLabel.Name = "EvalLabel"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'VersionLabel
        '
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.VersionLabel, "VersionLabel")
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VersionLabel.Name = "VersionLabel"
        '
        'lblSolneLinCopyright
        '
        Me.lblSolneLinCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblSolneLinCopyright.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblSolneLinCopyright, "lblSolneLinCopyright")
        Me.lblSolneLinCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSolneLinCopyright.Name = "lblSolneLinCopyright"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'imgProductLogo
        '
        Me.imgProductLogo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.imgProductLogo, "imgProductLogo")
        Me.imgProductLogo.Name = "imgProductLogo"
        Me.imgProductLogo.TabStop = False
        '
        'imgCompanyLogo
        '
        Me.imgCompanyLogo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.imgCompanyLogo, "imgCompanyLogo")
        Me.imgCompanyLogo.Name = "imgCompanyLogo"
        Me.imgCompanyLogo.TabStop = False
        '
        'AboutForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.mainpanel_bkgd_tall
        Me.ControlBox = False
        Me.Controls.Add(Me.imgCompanyLogo)
        Me.Controls.Add(Me.imgProductLogo)
        Me.Controls.Add(Me.btnSupport)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblXPDFCopyright)
        Me.Controls.Add(Me.lblScanSoftCopyright)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.EvalLabel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.lblSolneLinCopyright)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutForm"
        CType(Me.imgProductLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
