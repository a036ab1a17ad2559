Partial Class SecurityOptionsForm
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SecurityOptionsForm))
        Me.picOptions_0 = New System.Windows.Forms.Panel
        Me.frDecryptionPasswords = New System.Windows.Forms.GroupBox
        Me.chkUseOldPasswords = New System.Windows.Forms.CheckBox
        Me.txtOrigOwnerPasswd = New System.Windows.Forms.TextBox
        Me.txtOrigUserPasswd = New System.Windows.Forms.TextBox
        Me.chkOrigUserPasswd = New System.Windows.Forms.CheckBox
        Me.chkDecrypt = New System.Windows.Forms.CheckBox
        Me.lblOrigOwnerPasswd = New System.Windows.Forms.Label
        Me.frPasswords = New System.Windows.Forms.GroupBox
        Me.cbCompatibility = New System.Windows.Forms.ComboBox
        Me.txtUserPasswd = New System.Windows.Forms.TextBox
        Me.chkEncrypt = New System.Windows.Forms.CheckBox
        Me.txtOwnerPasswd = New System.Windows.Forms.TextBox
        Me.chkUserPasswd = New System.Windows.Forms.CheckBox
        Me.lblCompatibility = New System.Windows.Forms.Label
        Me.lblEncryptionType = New System.Windows.Forms.Label
        Me.lblOwnerPasswd = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabStrip1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.picOptions_1 = New System.Windows.Forms.Panel
        Me.frFeaturePermissions = New System.Windows.Forms.GroupBox
        Me.chkDocAssembly = New System.Windows.Forms.CheckBox
        Me.optFormsEtc_0 = New System.Windows.Forms.RadioButton
        Me.optFormsEtc_1 = New System.Windows.Forms.RadioButton
        Me.optFormsEtc_2 = New System.Windows.Forms.RadioButton
        Me.cbPrinting = New System.Windows.Forms.ComboBox
        Me.cbExtraction = New System.Windows.Forms.ComboBox
        Me.cbModification = New System.Windows.Forms.ComboBox
        Me.lblDocAssembly = New System.Windows.Forms.Label
        Me.lblFormOptions = New System.Windows.Forms.Label
        Me.lblPrintingOptions = New System.Windows.Forms.Label
        Me.lblExtractionOptions = New System.Windows.Forms.Label
        Me.lblContentModOptions = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.chkEnableSecurity = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblNotSupported = New System.Windows.Forms.Label
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.picOptions_0.SuspendLayout()
        Me.frDecryptionPasswords.SuspendLayout()
        Me.frPasswords.SuspendLayout()
        Me.TabStrip1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.picOptions_1.SuspendLayout()
        Me.frFeaturePermissions.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picOuter
        '
        Me.picOuter.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.picInner.Controls.Add(Me.lblNotSupported)
        Me.picInner.Controls.Add(Me.TabStrip1)
        Me.picInner.Controls.Add(Me.chkEnableSecurity)
        resources.ApplyResources(Me.picInner, "picInner")
        '
        'picOptions_0
        '
        Me.picOptions_0.BackColor = System.Drawing.SystemColors.Control
        Me.picOptions_0.Controls.Add(Me.frDecryptionPasswords)
        Me.picOptions_0.Controls.Add(Me.frPasswords)
        Me.picOptions_0.Controls.Add(Me.Label2)
        Me.picOptions_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picOptions_0, "picOptions_0")
        Me.picOptions_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picOptions_0.Name = "picOptions_0"
        Me.picOptions_0.TabStop = True
        '
        'frDecryptionPasswords
        '
        Me.frDecryptionPasswords.BackColor = System.Drawing.SystemColors.Control
        Me.frDecryptionPasswords.Controls.Add(Me.chkUseOldPasswords)
        Me.frDecryptionPasswords.Controls.Add(Me.txtOrigOwnerPasswd)
        Me.frDecryptionPasswords.Controls.Add(Me.txtOrigUserPasswd)
        Me.frDecryptionPasswords.Controls.Add(Me.chkOrigUserPasswd)
        Me.frDecryptionPasswords.Controls.Add(Me.chkDecrypt)
        Me.frDecryptionPasswords.Controls.Add(Me.lblOrigOwnerPasswd)
        resources.ApplyResources(Me.frDecryptionPasswords, "frDecryptionPasswords")
        Me.frDecryptionPasswords.ForeColor = System.Drawing.Color.SteelBlue
        Me.frDecryptionPasswords.Name = "frDecryptionPasswords"
        Me.frDecryptionPasswords.TabStop = False
        '
        'chkUseOldPasswords
        '
        Me.chkUseOldPasswords.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseOldPasswords.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkUseOldPasswords, "chkUseOldPasswords")
        Me.chkUseOldPasswords.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseOldPasswords.Name = "chkUseOldPasswords"
        Me.chkUseOldPasswords.UseVisualStyleBackColor = False
        '
        'txtOrigOwnerPasswd
        '
        Me.txtOrigOwnerPasswd.AcceptsReturn = True
        Me.txtOrigOwnerPasswd.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrigOwnerPasswd.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtOrigOwnerPasswd, "txtOrigOwnerPasswd")
        Me.txtOrigOwnerPasswd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrigOwnerPasswd.Name = "txtOrigOwnerPasswd"
        '
        'txtOrigUserPasswd
        '
        Me.txtOrigUserPasswd.AcceptsReturn = True
        Me.txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Control
        Me.txtOrigUserPasswd.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtOrigUserPasswd, "txtOrigUserPasswd")
        Me.txtOrigUserPasswd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrigUserPasswd.Name = "txtOrigUserPasswd"
        '
        'chkOrigUserPasswd
        '
        Me.chkOrigUserPasswd.BackColor = System.Drawing.SystemColors.Control
        Me.chkOrigUserPasswd.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkOrigUserPasswd, "chkOrigUserPasswd")
        Me.chkOrigUserPasswd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrigUserPasswd.Name = "chkOrigUserPasswd"
        Me.chkOrigUserPasswd.UseVisualStyleBackColor = False
        '
        'chkDecrypt
        '
        Me.chkDecrypt.BackColor = System.Drawing.SystemColors.Control
        Me.chkDecrypt.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkDecrypt, "chkDecrypt")
        Me.chkDecrypt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDecrypt.Name = "chkDecrypt"
        Me.chkDecrypt.UseVisualStyleBackColor = False
        '
        'lblOrigOwnerPasswd
        '
        Me.lblOrigOwnerPasswd.BackColor = System.Drawing.Color.Transparent
        Me.lblOrigOwnerPasswd.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblOrigOwnerPasswd, "lblOrigOwnerPasswd")
        Me.lblOrigOwnerPasswd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrigOwnerPasswd.Name = "lblOrigOwnerPasswd"
        '
        'frPasswords
        '
        Me.frPasswords.BackColor = System.Drawing.SystemColors.Control
        Me.frPasswords.Controls.Add(Me.cbCompatibility)
        Me.frPasswords.Controls.Add(Me.txtUserPasswd)
        Me.frPasswords.Controls.Add(Me.chkEncrypt)
        Me.frPasswords.Controls.Add(Me.txtOwnerPasswd)
        Me.frPasswords.Controls.Add(Me.chkUserPasswd)
        Me.frPasswords.Controls.Add(Me.lblCompatibility)
        Me.frPasswords.Controls.Add(Me.lblEncryptionType)
        Me.frPasswords.Controls.Add(Me.lblOwnerPasswd)
        resources.ApplyResources(Me.frPasswords, "frPasswords")
        Me.frPasswords.ForeColor = System.Drawing.Color.SteelBlue
        Me.frPasswords.Name = "frPasswords"
        Me.frPasswords.TabStop = False
        '
        'cbCompatibility
        '
        Me.cbCompatibility.BackColor = System.Drawing.SystemColors.Window
        Me.cbCompatibility.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCompatibility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbCompatibility, "cbCompatibility")
        Me.cbCompatibility.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbCompatibility.Name = "cbCompatibility"
        '
        'txtUserPasswd
        '
        Me.txtUserPasswd.AcceptsReturn = True
        Me.txtUserPasswd.BackColor = System.Drawing.SystemColors.Control
        Me.txtUserPasswd.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtUserPasswd, "txtUserPasswd")
        Me.txtUserPasswd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserPasswd.Name = "txtUserPasswd"
        '
        'chkEncrypt
        '
        Me.chkEncrypt.BackColor = System.Drawing.SystemColors.Control
        Me.chkEncrypt.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkEncrypt, "chkEncrypt")
        Me.chkEncrypt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEncrypt.Name = "chkEncrypt"
        Me.chkEncrypt.UseVisualStyleBackColor = False
        '
        'txtOwnerPasswd
        '
        Me.txtOwnerPasswd.AcceptsReturn = True
        Me.txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Window
        Me.txtOwnerPasswd.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtOwnerPasswd, "txtOwnerPasswd")
        Me.txtOwnerPasswd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOwnerPasswd.Name = "txtOwnerPasswd"
        '
        'chkUserPasswd
        '
        Me.chkUserPasswd.BackColor = System.Drawing.SystemColors.Control
        Me.chkUserPasswd.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkUserPasswd, "chkUserPasswd")
        Me.chkUserPasswd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUserPasswd.Name = "chkUserPasswd"
        Me.chkUserPasswd.UseVisualStyleBackColor = False
        '
        'lblCompatibility
        '
        Me.lblCompatibility.BackColor = System.Drawing.Color.Transparent
        Me.lblCompatibility.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblCompatibility, "lblCompatibility")
        Me.lblCompatibility.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompatibility.Name = "lblCompatibility"
        '
        'lblEncryptionType
        '
        Me.lblEncryptionType.BackColor = System.Drawing.SystemColors.Control
        Me.lblEncryptionType.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblEncryptionType, "lblEncryptionType")
        Me.lblEncryptionType.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEncryptionType.Name = "lblEncryptionType"
        '
        'lblOwnerPasswd
        '
        Me.lblOwnerPasswd.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerPasswd.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblOwnerPasswd, "lblOwnerPasswd")
        Me.lblOwnerPasswd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOwnerPasswd.Name = "lblOwnerPasswd"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'TabStrip1
        '
        Me.TabStrip1.Controls.Add(Me.TabPage1)
        Me.TabStrip1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabStrip1, "TabStrip1")
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.picOptions_0)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.picOptions_1)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'picOptions_1
        '
        Me.picOptions_1.BackColor = System.Drawing.SystemColors.Control
        Me.picOptions_1.Controls.Add(Me.frFeaturePermissions)
        Me.picOptions_1.Controls.Add(Me.Image1)
        Me.picOptions_1.Controls.Add(Me.lblNote)
        Me.picOptions_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picOptions_1, "picOptions_1")
        Me.picOptions_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOptions_1.Name = "picOptions_1"
        Me.picOptions_1.TabStop = True
        '
        'frFeaturePermissions
        '
        Me.frFeaturePermissions.BackColor = System.Drawing.SystemColors.Control
        Me.frFeaturePermissions.Controls.Add(Me.chkDocAssembly)
        Me.frFeaturePermissions.Controls.Add(Me.optFormsEtc_0)
        Me.frFeaturePermissions.Controls.Add(Me.optFormsEtc_1)
        Me.frFeaturePermissions.Controls.Add(Me.optFormsEtc_2)
        Me.frFeaturePermissions.Controls.Add(Me.cbPrinting)
        Me.frFeaturePermissions.Controls.Add(Me.cbExtraction)
        Me.frFeaturePermissions.Controls.Add(Me.cbModification)
        Me.frFeaturePermissions.Controls.Add(Me.lblDocAssembly)
        Me.frFeaturePermissions.Controls.Add(Me.lblFormOptions)
        Me.frFeaturePermissions.Controls.Add(Me.lblPrintingOptions)
        Me.frFeaturePermissions.Controls.Add(Me.lblExtractionOptions)
        Me.frFeaturePermissions.Controls.Add(Me.lblContentModOptions)
        resources.ApplyResources(Me.frFeaturePermissions, "frFeaturePermissions")
        Me.frFeaturePermissions.ForeColor = System.Drawing.Color.SteelBlue
        Me.frFeaturePermissions.Name = "frFeaturePermissions"
        Me.frFeaturePermissions.TabStop = False
        '
        'chkDocAssembly
        '
        Me.chkDocAssembly.BackColor = System.Drawing.SystemColors.Control
        Me.chkDocAssembly.Checked = True
        Me.chkDocAssembly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDocAssembly.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkDocAssembly, "chkDocAssembly")
        Me.chkDocAssembly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDocAssembly.Name = "chkDocAssembly"
        Me.chkDocAssembly.UseVisualStyleBackColor = False
        '
        'optFormsEtc_0
        '
        Me.optFormsEtc_0.BackColor = System.Drawing.SystemColors.Control
        Me.optFormsEtc_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optFormsEtc_0, "optFormsEtc_0")
        Me.optFormsEtc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormsEtc_0.Name = "optFormsEtc_0"
        Me.optFormsEtc_0.TabStop = True
        Me.optFormsEtc_0.UseVisualStyleBackColor = False
        '
        'optFormsEtc_1
        '
        Me.optFormsEtc_1.BackColor = System.Drawing.SystemColors.Control
        Me.optFormsEtc_1.Checked = True
        Me.optFormsEtc_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optFormsEtc_1, "optFormsEtc_1")
        Me.optFormsEtc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormsEtc_1.Name = "optFormsEtc_1"
        Me.optFormsEtc_1.TabStop = True
        Me.optFormsEtc_1.UseVisualStyleBackColor = False
        '
        'optFormsEtc_2
        '
        Me.optFormsEtc_2.BackColor = System.Drawing.SystemColors.Control
        Me.optFormsEtc_2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.optFormsEtc_2, "optFormsEtc_2")
        Me.optFormsEtc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormsEtc_2.Name = "optFormsEtc_2"
        Me.optFormsEtc_2.TabStop = True
        Me.optFormsEtc_2.UseVisualStyleBackColor = False
        '
        'cbPrinting
        '
        Me.cbPrinting.BackColor = System.Drawing.SystemColors.Window
        Me.cbPrinting.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPrinting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbPrinting, "cbPrinting")
        Me.cbPrinting.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbPrinting.Name = "cbPrinting"
        '
        'cbExtraction
        '
        Me.cbExtraction.BackColor = System.Drawing.SystemColors.Window
        Me.cbExtraction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExtraction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbExtraction, "cbExtraction")
        Me.cbExtraction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbExtraction.Name = "cbExtraction"
        '
        'cbModification
        '
        Me.cbModification.BackColor = System.Drawing.SystemColors.Window
        Me.cbModification.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbModification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbModification, "cbModification")
        Me.cbModification.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbModification.Items.AddRange(New Object() {resources.GetString("cbModification.Items"), resources.GetString("cbModification.Items1"), resources.GetString("cbModification.Items2")})
        Me.cbModification.Name = "cbModification"
        '
        'lblDocAssembly
        '
        Me.lblDocAssembly.BackColor = System.Drawing.SystemColors.Control
        Me.lblDocAssembly.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblDocAssembly, "lblDocAssembly")
        Me.lblDocAssembly.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDocAssembly.Name = "lblDocAssembly"
        '
        'lblFormOptions
        '
        Me.lblFormOptions.BackColor = System.Drawing.SystemColors.Control
        Me.lblFormOptions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblFormOptions, "lblFormOptions")
        Me.lblFormOptions.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblFormOptions.Name = "lblFormOptions"
        '
        'lblPrintingOptions
        '
        Me.lblPrintingOptions.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintingOptions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblPrintingOptions, "lblPrintingOptions")
        Me.lblPrintingOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrintingOptions.Name = "lblPrintingOptions"
        '
        'lblExtractionOptions
        '
        Me.lblExtractionOptions.BackColor = System.Drawing.Color.Transparent
        Me.lblExtractionOptions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblExtractionOptions, "lblExtractionOptions")
        Me.lblExtractionOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExtractionOptions.Name = "lblExtractionOptions"
        '
        'lblContentModOptions
        '
        Me.lblContentModOptions.BackColor = System.Drawing.Color.Transparent
        Me.lblContentModOptions.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblContentModOptions, "lblContentModOptions")
        Me.lblContentModOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContentModOptions.Name = "lblContentModOptions"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.ErrorImage = Nothing
        resources.ApplyResources(Me.Image1, "Image1")
        Me.Image1.Name = "Image1"
        Me.Image1.TabStop = False
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.SystemColors.Control
        Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblNote, "lblNote")
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Name = "lblNote"
        '
        'chkEnableSecurity
        '
        Me.chkEnableSecurity.BackColor = System.Drawing.SystemColors.Control
        Me.chkEnableSecurity.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkEnableSecurity, "chkEnableSecurity")
        Me.chkEnableSecurity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnableSecurity.Name = "chkEnableSecurity"
        Me.chkEnableSecurity.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Red
        Me.ImageList1.Images.SetKeyName(0, "info.bmp")
        '
        'lblNotSupported
        '
        resources.ApplyResources(Me.lblNotSupported, "lblNotSupported")
        Me.lblNotSupported.ForeColor = System.Drawing.Color.Red
        Me.lblNotSupported.Name = "lblNotSupported"
        '
        'SecurityOptionsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "SecurityOptionsForm"
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.picOuter, 0)
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.picOptions_0.ResumeLayout(False)
        Me.frDecryptionPasswords.ResumeLayout(False)
        Me.frDecryptionPasswords.PerformLayout()
        Me.frPasswords.ResumeLayout(False)
        Me.frPasswords.PerformLayout()
        Me.TabStrip1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.picOptions_1.ResumeLayout(False)
        Me.frFeaturePermissions.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents chkUseOldPasswords As CheckBox
    Public WithEvents txtOrigOwnerPasswd As TextBox
    Public WithEvents txtOrigUserPasswd As TextBox
    Public WithEvents chkOrigUserPasswd As CheckBox
    Public WithEvents chkDecrypt As CheckBox
    Public WithEvents lblOrigOwnerPasswd As Label
    Public WithEvents frDecryptionPasswords As GroupBox
    Public WithEvents cbCompatibility As ComboBox
    Public WithEvents txtUserPasswd As TextBox
    Public WithEvents chkEncrypt As CheckBox
    Public WithEvents txtOwnerPasswd As TextBox
    Public WithEvents chkUserPasswd As CheckBox
    Public WithEvents lblCompatibility As Label
    Public WithEvents lblEncryptionType As Label
    Public WithEvents lblOwnerPasswd As Label
    Public WithEvents frPasswords As GroupBox
    Public WithEvents Label2 As Label
    Public WithEvents picOptions_0 As Panel
    Public WithEvents TabStrip1 As TabControl
    Public WithEvents chkEnableSecurity As CheckBox
    Public WithEvents chkDocAssembly As CheckBox
    Public WithEvents optFormsEtc_0 As RadioButton
    Public WithEvents optFormsEtc_1 As RadioButton
    Public WithEvents optFormsEtc_2 As RadioButton
    Public WithEvents cbPrinting As ComboBox
    Public WithEvents cbExtraction As ComboBox
    Public WithEvents cbModification As ComboBox
    Public WithEvents lblDocAssembly As Label
    Public WithEvents lblFormOptions As Label
    Public WithEvents lblPrintingOptions As Label
    Public WithEvents lblExtractionOptions As Label
    Public WithEvents lblContentModOptions As Label
    Public WithEvents frFeaturePermissions As GroupBox
    Public WithEvents Image1 As PictureBox
    Public WithEvents lblNote As Label
    Public WithEvents picOptions_1 As Panel
    Public WithEvents btnCancel As Button
    Public WithEvents btnOK As Button
    Public WithEvents TabPage1 As TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblNotSupported As Label
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
#End Region
End Class
