<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DecompSecurityForm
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
	Public WithEvents txtUserPwd As System.Windows.Forms.TextBox
	Public WithEvents chkUserPwd As System.Windows.Forms.CheckBox
	Public WithEvents txtOwnerPwd As System.Windows.Forms.TextBox
	Public WithEvents chkOwnerPwd As System.Windows.Forms.CheckBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DecompSecurityForm))
        Me.txtUserPwd = New System.Windows.Forms.TextBox()
        Me.chkUserPwd = New System.Windows.Forms.CheckBox()
        Me.txtOwnerPwd = New System.Windows.Forms.TextBox()
        Me.chkOwnerPwd = New System.Windows.Forms.CheckBox()
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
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
        Me.picInner.Controls.Add(Me.txtUserPwd)
        Me.picInner.Controls.Add(Me.chkUserPwd)
        Me.picInner.Controls.Add(Me.txtOwnerPwd)
        Me.picInner.Controls.Add(Me.chkOwnerPwd)
        resources.ApplyResources(Me.picInner, "picInner")
        '
        'txtUserPwd
        '
        Me.txtUserPwd.AcceptsReturn = True
        Me.txtUserPwd.BackColor = System.Drawing.SystemColors.Control
        Me.txtUserPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtUserPwd, "txtUserPwd")
        Me.txtUserPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserPwd.Name = "txtUserPwd"
        '
        'chkUserPwd
        '
        Me.chkUserPwd.BackColor = System.Drawing.SystemColors.Control
        Me.chkUserPwd.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkUserPwd, "chkUserPwd")
        Me.chkUserPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUserPwd.Name = "chkUserPwd"
        Me.chkUserPwd.UseVisualStyleBackColor = False
        '
        'txtOwnerPwd
        '
        Me.txtOwnerPwd.AcceptsReturn = True
        Me.txtOwnerPwd.BackColor = System.Drawing.SystemColors.Control
        Me.txtOwnerPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtOwnerPwd, "txtOwnerPwd")
        Me.txtOwnerPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOwnerPwd.Name = "txtOwnerPwd"
        '
        'chkOwnerPwd
        '
        Me.chkOwnerPwd.BackColor = System.Drawing.SystemColors.Control
        Me.chkOwnerPwd.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkOwnerPwd, "chkOwnerPwd")
        Me.chkOwnerPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOwnerPwd.Name = "chkOwnerPwd"
        Me.chkOwnerPwd.UseVisualStyleBackColor = False
        '
        'DecompSecurityForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "DecompSecurityForm"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.picInner.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
