Partial Class PSOptionsForm
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PSOptionsForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cbPSLevel = New System.Windows.Forms.ComboBox
        Me.chkRemoveFonts = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Name = "Command1"
        Me.Command1.UseVisualStyleBackColor = True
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
        'cbPSLevel
        '
        Me.cbPSLevel.BackColor = System.Drawing.SystemColors.Window
        Me.cbPSLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPSLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbPSLevel, "cbPSLevel")
        Me.cbPSLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbPSLevel.Name = "cbPSLevel"
        '
        'chkRemoveFonts
        '
        Me.chkRemoveFonts.BackColor = System.Drawing.SystemColors.Control
        Me.chkRemoveFonts.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.chkRemoveFonts, "chkRemoveFonts")
        Me.chkRemoveFonts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRemoveFonts.Name = "chkRemoveFonts"
        Me.chkRemoveFonts.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'PSOptionsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Command1
        Me.ControlBox = False
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cbPSLevel)
        Me.Controls.Add(Me.chkRemoveFonts)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PSOptionsForm"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents cbPSLevel As System.Windows.Forms.ComboBox
    Public WithEvents chkRemoveFonts As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
