Option Strict Off
Option Explicit On
Partial Class LogfileSettingsForm
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogfileSettingsForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.chkAppend = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.chkWFLogFile = New System.Windows.Forms.CheckBox()
        Me.txtWFLogFile = New System.Windows.Forms.TextBox()
        Me.btnWFLogFileBrowse = New System.Windows.Forms.Button()
        Me.lblWFLogFile = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.btnBatchErrorFileBrowse = New System.Windows.Forms.Button()
        Me.txtBatchErrorFile = New System.Windows.Forms.TextBox()
        Me.chkBatchErrorLog = New System.Windows.Forms.CheckBox()
        Me.lblBatchErrorFile = New System.Windows.Forms.Label()
        Me.frAuditLog = New System.Windows.Forms.GroupBox()
        Me.chkInsertBates = New System.Windows.Forms.CheckBox()
        Me.chkAuditLog = New System.Windows.Forms.CheckBox()
        Me.txtAuditLogFile = New System.Windows.Forms.TextBox()
        Me.btnAuditLogFileBrowse = New System.Windows.Forms.Button()
        Me.txtAuditClientCode = New System.Windows.Forms.TextBox()
        Me.lblAuditLogFilename = New System.Windows.Forms.Label()
        Me.lblAuditClientCode = New System.Windows.Forms.Label()
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frAuditLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'chkAppend
        '
        Me.chkAppend.BackColor = System.Drawing.SystemColors.Control
        Me.chkAppend.Checked = True
        Me.chkAppend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAppend.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkAppend, "chkAppend")
        Me.chkAppend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkWFLogFile)
        Me.Frame2.Controls.Add(Me.txtWFLogFile)
        Me.Frame2.Controls.Add(Me.btnWFLogFileBrowse)
        Me.Frame2.Controls.Add(Me.lblWFLogFile)
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        '
        'chkWFLogFile
        '
        Me.chkWFLogFile.BackColor = System.Drawing.SystemColors.Control
        Me.chkWFLogFile.Checked = True
        Me.chkWFLogFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWFLogFile.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkWFLogFile, "chkWFLogFile")
        Me.chkWFLogFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWFLogFile.Name = "chkWFLogFile"
        Me.chkWFLogFile.UseVisualStyleBackColor = False
        '
        'txtWFLogFile
        '
        Me.txtWFLogFile.AcceptsReturn = True
        Me.txtWFLogFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtWFLogFile.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtWFLogFile, "txtWFLogFile")
        Me.txtWFLogFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWFLogFile.Name = "txtWFLogFile"
        '
        'btnWFLogFileBrowse
        '
        Me.btnWFLogFileBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnWFLogFileBrowse.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnWFLogFileBrowse, "btnWFLogFileBrowse")
        Me.btnWFLogFileBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWFLogFileBrowse.Name = "btnWFLogFileBrowse"
        Me.btnWFLogFileBrowse.UseVisualStyleBackColor = True
        '
        'lblWFLogFile
        '
        Me.lblWFLogFile.BackColor = System.Drawing.Color.Transparent
        Me.lblWFLogFile.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblWFLogFile, "lblWFLogFile")
        Me.lblWFLogFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWFLogFile.Name = "lblWFLogFile"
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
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.btnBatchErrorFileBrowse)
        Me.Frame1.Controls.Add(Me.txtBatchErrorFile)
        Me.Frame1.Controls.Add(Me.chkBatchErrorLog)
        Me.Frame1.Controls.Add(Me.lblBatchErrorFile)
        resources.ApplyResources(Me.Frame1, "Frame1")
        Me.Frame1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Frame1.Name = "Frame1"
        Me.Frame1.TabStop = False
        '
        'btnBatchErrorFileBrowse
        '
        Me.btnBatchErrorFileBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnBatchErrorFileBrowse.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnBatchErrorFileBrowse, "btnBatchErrorFileBrowse")
        Me.btnBatchErrorFileBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBatchErrorFileBrowse.Name = "btnBatchErrorFileBrowse"
        Me.btnBatchErrorFileBrowse.UseVisualStyleBackColor = True
        '
        'txtBatchErrorFile
        '
        Me.txtBatchErrorFile.AcceptsReturn = True
        Me.txtBatchErrorFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtBatchErrorFile.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtBatchErrorFile, "txtBatchErrorFile")
        Me.txtBatchErrorFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBatchErrorFile.Name = "txtBatchErrorFile"
        '
        'chkBatchErrorLog
        '
        Me.chkBatchErrorLog.BackColor = System.Drawing.SystemColors.Control
        Me.chkBatchErrorLog.Checked = True
        Me.chkBatchErrorLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBatchErrorLog.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkBatchErrorLog, "chkBatchErrorLog")
        Me.chkBatchErrorLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBatchErrorLog.Name = "chkBatchErrorLog"
        Me.chkBatchErrorLog.UseVisualStyleBackColor = False
        '
        'lblBatchErrorFile
        '
        Me.lblBatchErrorFile.BackColor = System.Drawing.Color.Transparent
        Me.lblBatchErrorFile.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblBatchErrorFile, "lblBatchErrorFile")
        Me.lblBatchErrorFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBatchErrorFile.Name = "lblBatchErrorFile"
        '
        'frAuditLog
        '
        Me.frAuditLog.BackColor = System.Drawing.SystemColors.Control
        Me.frAuditLog.Controls.Add(Me.chkInsertBates)
        Me.frAuditLog.Controls.Add(Me.chkAuditLog)
        Me.frAuditLog.Controls.Add(Me.txtAuditLogFile)
        Me.frAuditLog.Controls.Add(Me.btnAuditLogFileBrowse)
        Me.frAuditLog.Controls.Add(Me.txtAuditClientCode)
        Me.frAuditLog.Controls.Add(Me.lblAuditLogFilename)
        Me.frAuditLog.Controls.Add(Me.lblAuditClientCode)
        resources.ApplyResources(Me.frAuditLog, "frAuditLog")
        Me.frAuditLog.ForeColor = System.Drawing.Color.SteelBlue
        Me.frAuditLog.Name = "frAuditLog"
        Me.frAuditLog.TabStop = False
        '
        'chkInsertBates
        '
        Me.chkInsertBates.BackColor = System.Drawing.SystemColors.Control
        Me.chkInsertBates.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkInsertBates, "chkInsertBates")
        Me.chkInsertBates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInsertBates.Name = "chkInsertBates"
        Me.chkInsertBates.UseVisualStyleBackColor = False
        '
        'chkAuditLog
        '
        Me.chkAuditLog.BackColor = System.Drawing.SystemColors.Control
        Me.chkAuditLog.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkAuditLog, "chkAuditLog")
        Me.chkAuditLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuditLog.Name = "chkAuditLog"
        Me.HelpProvider1.SetShowHelp(Me.chkAuditLog, CType(resources.GetObject("chkAuditLog.ShowHelp"), Boolean))
        Me.chkAuditLog.UseVisualStyleBackColor = False
        '
        'txtAuditLogFile
        '
        Me.txtAuditLogFile.AcceptsReturn = True
        Me.txtAuditLogFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtAuditLogFile.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtAuditLogFile, "txtAuditLogFile")
        Me.txtAuditLogFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAuditLogFile.Name = "txtAuditLogFile"
        '
        'btnAuditLogFileBrowse
        '
        Me.btnAuditLogFileBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnAuditLogFileBrowse.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnAuditLogFileBrowse, "btnAuditLogFileBrowse")
        Me.btnAuditLogFileBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAuditLogFileBrowse.Name = "btnAuditLogFileBrowse"
        Me.btnAuditLogFileBrowse.UseVisualStyleBackColor = True
        '
        'txtAuditClientCode
        '
        Me.txtAuditClientCode.AcceptsReturn = True
        Me.txtAuditClientCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtAuditClientCode.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtAuditClientCode, "txtAuditClientCode")
        Me.txtAuditClientCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAuditClientCode.Name = "txtAuditClientCode"
        '
        'lblAuditLogFilename
        '
        Me.lblAuditLogFilename.BackColor = System.Drawing.Color.Transparent
        Me.lblAuditLogFilename.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblAuditLogFilename, "lblAuditLogFilename")
        Me.lblAuditLogFilename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuditLogFilename.Name = "lblAuditLogFilename"
        '
        'lblAuditClientCode
        '
        Me.lblAuditClientCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblAuditClientCode.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblAuditClientCode, "lblAuditClientCode")
        Me.lblAuditClientCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuditClientCode.Name = "lblAuditClientCode"
        '
        'LogfileSettingsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.frAuditLog)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.chkAppend)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LogfileSettingsForm"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frAuditLog.ResumeLayout(False)
        Me.frAuditLog.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents btnHelp As System.Windows.Forms.Button
	Public WithEvents chkAppend As System.Windows.Forms.CheckBox
	Public WithEvents chkWFLogFile As System.Windows.Forms.CheckBox
	Public WithEvents txtWFLogFile As System.Windows.Forms.TextBox
	Public WithEvents btnWFLogFileBrowse As System.Windows.Forms.Button
	Public WithEvents lblWFLogFile As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents chkInsertBates As System.Windows.Forms.CheckBox
	Public WithEvents chkAuditLog As System.Windows.Forms.CheckBox
	Public WithEvents txtAuditLogFile As System.Windows.Forms.TextBox
	Public WithEvents btnAuditLogFileBrowse As System.Windows.Forms.Button
	Public WithEvents txtAuditClientCode As System.Windows.Forms.TextBox
	Public WithEvents lblAuditLogFilename As System.Windows.Forms.Label
	Public WithEvents lblAuditClientCode As System.Windows.Forms.Label
	Public WithEvents frAuditLog As System.Windows.Forms.GroupBox
	Public WithEvents btnBatchErrorFileBrowse As System.Windows.Forms.Button
	Public WithEvents txtBatchErrorFile As System.Windows.Forms.TextBox
	Public WithEvents chkBatchErrorLog As System.Windows.Forms.CheckBox
	Public WithEvents lblBatchErrorFile As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Private WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
#End Region 
End Class
