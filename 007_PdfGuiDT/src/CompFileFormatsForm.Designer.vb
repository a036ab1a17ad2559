<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CompFileFormatsForm
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _FileTypeCheckBox_6 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_7 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_13 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_12 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_11 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_10 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_9 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_8 As System.Windows.Forms.CheckBox
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents _FileTypeCheckBox_0 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_2 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_3 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_1 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_4 As System.Windows.Forms.CheckBox
	Public WithEvents _FileTypeCheckBox_5 As System.Windows.Forms.CheckBox
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents FileTypeCheckBox As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompFileFormatsForm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._FileTypeCheckBox_6 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_7 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_13 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_12 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_11 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_10 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_9 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_8 = New System.Windows.Forms.CheckBox
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnOK = New System.Windows.Forms.Button
		Me._FileTypeCheckBox_0 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_2 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_3 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_1 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_4 = New System.Windows.Forms.CheckBox
		Me._FileTypeCheckBox_5 = New System.Windows.Forms.CheckBox
		Me.Line2 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.FileTypeCheckBox = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		CType(Me.FileTypeCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me._FileTypeCheckBox_6.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_6.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_6, "_FileTypeCheckBox_6")
		Me._FileTypeCheckBox_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_6, CType(6, Short))
		Me._FileTypeCheckBox_6.Name = "_FileTypeCheckBox_6"
		Me._FileTypeCheckBox_6.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_7.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_7.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_7, "_FileTypeCheckBox_7")
		Me._FileTypeCheckBox_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_7, CType(7, Short))
		Me._FileTypeCheckBox_7.Name = "_FileTypeCheckBox_7"
		Me._FileTypeCheckBox_7.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_13.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_13.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_13, "_FileTypeCheckBox_13")
		Me._FileTypeCheckBox_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_13, CType(13, Short))
		Me._FileTypeCheckBox_13.Name = "_FileTypeCheckBox_13"
		Me._FileTypeCheckBox_13.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_12.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_12.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_12, "_FileTypeCheckBox_12")
		Me._FileTypeCheckBox_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_12, CType(12, Short))
		Me._FileTypeCheckBox_12.Name = "_FileTypeCheckBox_12"
		Me._FileTypeCheckBox_12.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_11.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_11.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_11, "_FileTypeCheckBox_11")
		Me._FileTypeCheckBox_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_11, CType(11, Short))
		Me._FileTypeCheckBox_11.Name = "_FileTypeCheckBox_11"
		Me._FileTypeCheckBox_11.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_10.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_10.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_10, "_FileTypeCheckBox_10")
		Me._FileTypeCheckBox_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_10, CType(10, Short))
		Me._FileTypeCheckBox_10.Name = "_FileTypeCheckBox_10"
		Me._FileTypeCheckBox_10.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_9.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_9.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_9, "_FileTypeCheckBox_9")
		Me._FileTypeCheckBox_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_9, CType(9, Short))
		Me._FileTypeCheckBox_9.Name = "_FileTypeCheckBox_9"
		Me._FileTypeCheckBox_9.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_8.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_8.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_8, "_FileTypeCheckBox_8")
		Me._FileTypeCheckBox_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_8, CType(8, Short))
		Me._FileTypeCheckBox_8.Name = "_FileTypeCheckBox_8"
		Me._FileTypeCheckBox_8.UseVisualStyleBackColor = False
		Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
		Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		resources.ApplyResources(Me.btnCancel, "btnCancel")
		Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		Me.btnOK.BackColor = System.Drawing.SystemColors.Control
		Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnOK, "btnOK")
		Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOK.Name = "btnOK"
		Me.btnOK.UseVisualStyleBackColor = True
		Me._FileTypeCheckBox_0.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_0.Checked = True
		Me._FileTypeCheckBox_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._FileTypeCheckBox_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_0, "_FileTypeCheckBox_0")
		Me._FileTypeCheckBox_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_0, CType(0, Short))
		Me._FileTypeCheckBox_0.Name = "_FileTypeCheckBox_0"
		Me._FileTypeCheckBox_0.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_2.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_2.Checked = True
		Me._FileTypeCheckBox_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._FileTypeCheckBox_2.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_2, "_FileTypeCheckBox_2")
		Me._FileTypeCheckBox_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_2, CType(2, Short))
		Me._FileTypeCheckBox_2.Name = "_FileTypeCheckBox_2"
		Me._FileTypeCheckBox_2.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_3.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_3.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_3, "_FileTypeCheckBox_3")
		Me._FileTypeCheckBox_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_3, CType(3, Short))
		Me._FileTypeCheckBox_3.Name = "_FileTypeCheckBox_3"
		Me._FileTypeCheckBox_3.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_1.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_1.Checked = True
		Me._FileTypeCheckBox_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me._FileTypeCheckBox_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_1, "_FileTypeCheckBox_1")
		Me._FileTypeCheckBox_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_1, CType(1, Short))
		Me._FileTypeCheckBox_1.Name = "_FileTypeCheckBox_1"
		Me._FileTypeCheckBox_1.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_4.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_4.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_4, "_FileTypeCheckBox_4")
		Me._FileTypeCheckBox_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_4, CType(4, Short))
		Me._FileTypeCheckBox_4.Name = "_FileTypeCheckBox_4"
		Me._FileTypeCheckBox_4.UseVisualStyleBackColor = False
		Me._FileTypeCheckBox_5.BackColor = System.Drawing.SystemColors.Control
		Me._FileTypeCheckBox_5.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._FileTypeCheckBox_5, "_FileTypeCheckBox_5")
		Me._FileTypeCheckBox_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FileTypeCheckBox.SetIndex(Me._FileTypeCheckBox_5, CType(5, Short))
		Me._FileTypeCheckBox_5.Name = "_FileTypeCheckBox_5"
		Me._FileTypeCheckBox_5.UseVisualStyleBackColor = False
		Me.Line2.BackColor = System.Drawing.SystemColors.ControlLight
		resources.ApplyResources(Me.Line2, "Line2")
		Me.Line2.Name = "Line2"
		Me.Line1.BackColor = System.Drawing.SystemColors.ControlDark
		resources.ApplyResources(Me.Line1, "Line1")
		Me.Line1.Name = "Line1"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Name = "Label1"
		Me.AcceptButton = Me.btnOK
		resources.ApplyResources(Me, "$this")
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.btnCancel
		Me.Controls.Add(Me._FileTypeCheckBox_6)
		Me.Controls.Add(Me._FileTypeCheckBox_7)
		Me.Controls.Add(Me._FileTypeCheckBox_13)
		Me.Controls.Add(Me._FileTypeCheckBox_12)
		Me.Controls.Add(Me._FileTypeCheckBox_11)
		Me.Controls.Add(Me._FileTypeCheckBox_10)
		Me.Controls.Add(Me._FileTypeCheckBox_9)
		Me.Controls.Add(Me._FileTypeCheckBox_8)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me._FileTypeCheckBox_0)
		Me.Controls.Add(Me._FileTypeCheckBox_2)
		Me.Controls.Add(Me._FileTypeCheckBox_3)
		Me.Controls.Add(Me._FileTypeCheckBox_1)
		Me.Controls.Add(Me._FileTypeCheckBox_4)
		Me.Controls.Add(Me._FileTypeCheckBox_5)
		Me.Controls.Add(Me.Line2)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "CompFileFormatsForm"
		Me.ShowInTaskbar = False
		CType(Me.FileTypeCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
