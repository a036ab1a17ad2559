<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AboutForm
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
    Public WithEvents picVersion As System.Windows.Forms.PictureBox
    Public WithEvents lblUserInfo As System.Windows.Forms.Label
    Public WithEvents picInner As System.Windows.Forms.Panel
    Public WithEvents picOuter As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeVersionComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.picVersion = New System.Windows.Forms.PictureBox()
        Me.lblUserInfo = New System.Windows.Forms.Label()
        Me.picInner = New System.Windows.Forms.Panel()
        Me.picOuter = New System.Windows.Forms.Panel()
        CType(Me.picVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picInner.SuspendLayout()
        Me.picOuter.SuspendLayout()
        Me.SuspendLayout()
        '
        'picVersion
        '
        Me.picVersion.BackColor = System.Drawing.SystemColors.Control
        Me.picVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.picVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picVersion.Image = CType(resources.GetObject("picVersion.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.picVersion, "picVersion")
        Me.picVersion.Name = "picVersion"
        '
        'lblUserInfo
        '
        Me.lblUserInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserInfo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblUserInfo, "lblUserInfo")
        Me.lblUserInfo.Name = "lblUserInfo"
        '
        'picInner
        '
        Me.picInner.BackColor = System.Drawing.SystemColors.Control
        Me.picInner.Controls.Add(Me.lblUserInfo)
        Me.picInner.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.picInner, "picInner")
        Me.picInner.Name = "picInner"
        '
        'picOuter
        '
        Me.picOuter.BackColor = System.Drawing.SystemColors.Control
        Me.picOuter.Controls.Add(Me.picInner)
        resources.ApplyResources(Me.picOuter, "picOuter")
        Me.picOuter.Name = "picOuter"
        '
        'AboutForm
        '
        Me.AcceptButton = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Nothing
        Me.Controls.Add(Me.picVersion)
        Me.Controls.Add(Me.picOuter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "AboutForm"
        CType(Me.picVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picInner.ResumeLayout(False)
        Me.picOuter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
