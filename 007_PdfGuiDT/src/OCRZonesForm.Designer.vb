<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OCRZonesForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Public WithEvents txtBottom As System.Windows.Forms.TextBox
	Public WithEvents txtTop As System.Windows.Forms.TextBox
	Public WithEvents txtRight As System.Windows.Forms.TextBox
	Public WithEvents txtLeft As System.Windows.Forms.TextBox
	Public WithEvents txtIndex As System.Windows.Forms.TextBox
	Public WithEvents btnRemoveZone As System.Windows.Forms.Button
	Public WithEvents btnInsertZone As System.Windows.Forms.Button
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _lblPixels_3 As System.Windows.Forms.Label
	Public WithEvents _lblPixels_2 As System.Windows.Forms.Label
	Public WithEvents _lblPixels_1 As System.Windows.Forms.Label
	Public WithEvents _lblPixels_0 As System.Windows.Forms.Label
	Public WithEvents _lblBound_3 As System.Windows.Forms.Label
	Public WithEvents _lblBound_2 As System.Windows.Forms.Label
	Public WithEvents _lblBound_1 As System.Windows.Forms.Label
	Public WithEvents _lblBound_0 As System.Windows.Forms.Label
	Public WithEvents lblIndex As System.Windows.Forms.Label
	Public WithEvents lblBound As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblPixels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OCRZonesForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtBottom = New System.Windows.Forms.TextBox
        Me.txtTop = New System.Windows.Forms.TextBox
        Me.txtRight = New System.Windows.Forms.TextBox
        Me.txtLeft = New System.Windows.Forms.TextBox
        Me.txtIndex = New System.Windows.Forms.TextBox
        Me.btnRemoveZone = New System.Windows.Forms.Button
        Me.btnInsertZone = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Line2 = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me._lblPixels_3 = New System.Windows.Forms.Label
        Me._lblPixels_2 = New System.Windows.Forms.Label
        Me._lblPixels_1 = New System.Windows.Forms.Label
        Me._lblPixels_0 = New System.Windows.Forms.Label
        Me._lblBound_3 = New System.Windows.Forms.Label
        Me._lblBound_2 = New System.Windows.Forms.Label
        Me._lblBound_1 = New System.Windows.Forms.Label
        Me._lblBound_0 = New System.Windows.Forms.Label
        Me.lblIndex = New System.Windows.Forms.Label
        Me.lblBound = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblPixels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.IndexScrollBar = New System.Windows.Forms.HScrollBar
        Me.cbZoneType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.lblBound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPixels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBottom
        '
        Me.txtBottom.AcceptsReturn = True
        Me.txtBottom.BackColor = System.Drawing.SystemColors.Control
        Me.txtBottom.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtBottom, "txtBottom")
        Me.txtBottom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBottom.Name = "txtBottom"
        '
        'txtTop
        '
        Me.txtTop.AcceptsReturn = True
        Me.txtTop.BackColor = System.Drawing.SystemColors.Control
        Me.txtTop.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtTop, "txtTop")
        Me.txtTop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTop.Name = "txtTop"
        '
        'txtRight
        '
        Me.txtRight.AcceptsReturn = True
        Me.txtRight.BackColor = System.Drawing.SystemColors.Control
        Me.txtRight.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtRight, "txtRight")
        Me.txtRight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRight.Name = "txtRight"
        '
        'txtLeft
        '
        Me.txtLeft.AcceptsReturn = True
        Me.txtLeft.BackColor = System.Drawing.SystemColors.Control
        Me.txtLeft.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtLeft, "txtLeft")
        Me.txtLeft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeft.Name = "txtLeft"
        '
        'txtIndex
        '
        Me.txtIndex.AcceptsReturn = True
        Me.txtIndex.BackColor = System.Drawing.SystemColors.Control
        Me.txtIndex.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtIndex, "txtIndex")
        Me.txtIndex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.ReadOnly = True
        '
        'btnRemoveZone
        '
        Me.btnRemoveZone.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemoveZone.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnRemoveZone, "btnRemoveZone")
        Me.btnRemoveZone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemoveZone.Name = "btnRemoveZone"
        Me.btnRemoveZone.UseVisualStyleBackColor = True
        '
        'btnInsertZone
        '
        Me.btnInsertZone.BackColor = System.Drawing.SystemColors.Control
        Me.btnInsertZone.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnInsertZone, "btnInsertZone")
        Me.btnInsertZone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInsertZone.Name = "btnInsertZone"
        Me.btnInsertZone.UseVisualStyleBackColor = True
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
        '_lblPixels_3
        '
        Me._lblPixels_3.BackColor = System.Drawing.Color.Transparent
        Me._lblPixels_3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblPixels_3, "_lblPixels_3")
        Me._lblPixels_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPixels.SetIndex(Me._lblPixels_3, CType(3, Short))
        Me._lblPixels_3.Name = "_lblPixels_3"
        '
        '_lblPixels_2
        '
        Me._lblPixels_2.BackColor = System.Drawing.Color.Transparent
        Me._lblPixels_2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblPixels_2, "_lblPixels_2")
        Me._lblPixels_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPixels.SetIndex(Me._lblPixels_2, CType(2, Short))
        Me._lblPixels_2.Name = "_lblPixels_2"
        '
        '_lblPixels_1
        '
        Me._lblPixels_1.BackColor = System.Drawing.Color.Transparent
        Me._lblPixels_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblPixels_1, "_lblPixels_1")
        Me._lblPixels_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPixels.SetIndex(Me._lblPixels_1, CType(1, Short))
        Me._lblPixels_1.Name = "_lblPixels_1"
        '
        '_lblPixels_0
        '
        Me._lblPixels_0.BackColor = System.Drawing.Color.Transparent
        Me._lblPixels_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblPixels_0, "_lblPixels_0")
        Me._lblPixels_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPixels.SetIndex(Me._lblPixels_0, CType(0, Short))
        Me._lblPixels_0.Name = "_lblPixels_0"
        '
        '_lblBound_3
        '
        Me._lblBound_3.BackColor = System.Drawing.Color.Transparent
        Me._lblBound_3.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBound_3, "_lblBound_3")
        Me._lblBound_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBound.SetIndex(Me._lblBound_3, CType(3, Short))
        Me._lblBound_3.Name = "_lblBound_3"
        '
        '_lblBound_2
        '
        Me._lblBound_2.BackColor = System.Drawing.Color.Transparent
        Me._lblBound_2.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBound_2, "_lblBound_2")
        Me._lblBound_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBound.SetIndex(Me._lblBound_2, CType(2, Short))
        Me._lblBound_2.Name = "_lblBound_2"
        '
        '_lblBound_1
        '
        Me._lblBound_1.BackColor = System.Drawing.Color.Transparent
        Me._lblBound_1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBound_1, "_lblBound_1")
        Me._lblBound_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBound.SetIndex(Me._lblBound_1, CType(1, Short))
        Me._lblBound_1.Name = "_lblBound_1"
        '
        '_lblBound_0
        '
        Me._lblBound_0.BackColor = System.Drawing.Color.Transparent
        Me._lblBound_0.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me._lblBound_0, "_lblBound_0")
        Me._lblBound_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBound.SetIndex(Me._lblBound_0, CType(0, Short))
        Me._lblBound_0.Name = "_lblBound_0"
        '
        'lblIndex
        '
        Me.lblIndex.BackColor = System.Drawing.Color.Transparent
        Me.lblIndex.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblIndex, "lblIndex")
        Me.lblIndex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndex.Name = "lblIndex"
        '
        'IndexScrollBar
        '
        Me.IndexScrollBar.LargeChange = 1
        resources.ApplyResources(Me.IndexScrollBar, "IndexScrollBar")
        Me.IndexScrollBar.Maximum = 0
        Me.IndexScrollBar.Name = "IndexScrollBar"
        '
        'cbZoneType
        '
        Me.cbZoneType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZoneType.FormattingEnabled = True
        Me.cbZoneType.Items.AddRange(New Object() {resources.GetString("cbZoneType.Items"), resources.GetString("cbZoneType.Items1"), resources.GetString("cbZoneType.Items2")})
        resources.ApplyResources(Me.cbZoneType, "cbZoneType")
        Me.cbZoneType.Name = "cbZoneType"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'OCRZonesForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbZoneType)
        Me.Controls.Add(Me.IndexScrollBar)
        Me.Controls.Add(Me.txtBottom)
        Me.Controls.Add(Me.txtTop)
        Me.Controls.Add(Me.txtRight)
        Me.Controls.Add(Me.txtLeft)
        Me.Controls.Add(Me.txtIndex)
        Me.Controls.Add(Me.btnRemoveZone)
        Me.Controls.Add(Me.btnInsertZone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me._lblPixels_3)
        Me.Controls.Add(Me._lblPixels_2)
        Me.Controls.Add(Me._lblPixels_1)
        Me.Controls.Add(Me._lblPixels_0)
        Me.Controls.Add(Me._lblBound_3)
        Me.Controls.Add(Me._lblBound_2)
        Me.Controls.Add(Me._lblBound_1)
        Me.Controls.Add(Me._lblBound_0)
        Me.Controls.Add(Me.lblIndex)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OCRZonesForm"
        CType(Me.lblBound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPixels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbZoneType As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents IndexScrollBar As System.Windows.Forms.HScrollBar
#End Region 
End Class
