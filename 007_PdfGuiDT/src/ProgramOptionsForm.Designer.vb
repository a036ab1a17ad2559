Option Strict Off
Option Explicit On
Partial Friend Class ProgramOptionsForm
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgramOptionsForm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.picSavedSettings = New System.Windows.Forms.Panel
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.chkCompression = New System.Windows.Forms.CheckBox
		Me.chkDocFeatures = New System.Windows.Forms.CheckBox
		Me.chkAnnotations = New System.Windows.Forms.CheckBox
		Me.chkSecurity = New System.Windows.Forms.CheckBox
		Me.chkDocList = New System.Windows.Forms.CheckBox
		Me.chkRuntimeSettings = New System.Windows.Forms.CheckBox
		Me.chkUISettings = New System.Windows.Forms.CheckBox
		Me.chkAutoSave = New System.Windows.Forms.CheckBox
		Me.btnCancel = New System.Windows.Forms.Button
		Me.btnOK = New System.Windows.Forms.Button
		Me.TabStrip1 = New System.Windows.Forms.TabControl
		Me._TabStrip1_Tab1 = New System.Windows.Forms.TabPage
		Me._TabStrip1_Tab2 = New System.Windows.Forms.TabPage
		Me.picUserInterface = New System.Windows.Forms.Panel
		Me.frColors = New System.Windows.Forms.GroupBox
		Me.btnForeColor = New System.Windows.Forms.Button
		Me.btnBackColor = New System.Windows.Forms.Button
		Me.List1 = New System.Windows.Forms.ListBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.frUnits = New System.Windows.Forms.GroupBox
		Me.Check1 = New System.Windows.Forms.CheckBox
		Me.cbDefaultUnits = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.picSavedSettings.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.picUserInterface.SuspendLayout()
		Me.frColors.SuspendLayout()
		Me.frUnits.SuspendLayout()
		Me.SuspendLayout()
		'
		'picSavedSettings
		'
		Me.picSavedSettings.BackColor = System.Drawing.SystemColors.Control
		Me.picSavedSettings.Controls.Add(Me.Frame1)
		Me.picSavedSettings.Controls.Add(Me.chkAutoSave)
		Me.picSavedSettings.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.picSavedSettings, "picSavedSettings")
		Me.picSavedSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picSavedSettings.Name = "picSavedSettings"
		Me.picSavedSettings.TabStop = True
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.chkCompression)
		Me.Frame1.Controls.Add(Me.chkDocFeatures)
		Me.Frame1.Controls.Add(Me.chkAnnotations)
		Me.Frame1.Controls.Add(Me.chkSecurity)
		Me.Frame1.Controls.Add(Me.chkDocList)
		Me.Frame1.Controls.Add(Me.chkRuntimeSettings)
		Me.Frame1.Controls.Add(Me.chkUISettings)
		resources.ApplyResources(Me.Frame1, "Frame1")
		Me.Frame1.ForeColor = System.Drawing.Color.SteelBlue
		Me.Frame1.Name = "Frame1"
		Me.Frame1.TabStop = False
		'
		'chkCompression
		'
		Me.chkCompression.BackColor = System.Drawing.SystemColors.Control
		Me.chkCompression.Checked = True
		Me.chkCompression.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCompression.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkCompression, "chkCompression")
		Me.chkCompression.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCompression.Name = "chkCompression"
		Me.chkCompression.UseVisualStyleBackColor = False
		'
		'chkDocFeatures
		'
		Me.chkDocFeatures.BackColor = System.Drawing.SystemColors.Control
		Me.chkDocFeatures.Checked = True
		Me.chkDocFeatures.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDocFeatures.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkDocFeatures, "chkDocFeatures")
		Me.chkDocFeatures.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDocFeatures.Name = "chkDocFeatures"
		Me.chkDocFeatures.UseVisualStyleBackColor = False
		'
		'chkAnnotations
		'
		Me.chkAnnotations.BackColor = System.Drawing.SystemColors.Control
		Me.chkAnnotations.Checked = True
		Me.chkAnnotations.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkAnnotations.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkAnnotations, "chkAnnotations")
		Me.chkAnnotations.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAnnotations.Name = "chkAnnotations"
		Me.chkAnnotations.UseVisualStyleBackColor = False
		'
		'chkSecurity
		'
		Me.chkSecurity.BackColor = System.Drawing.SystemColors.Control
		Me.chkSecurity.Checked = True
		Me.chkSecurity.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkSecurity.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkSecurity, "chkSecurity")
		Me.chkSecurity.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSecurity.Name = "chkSecurity"
		Me.chkSecurity.UseVisualStyleBackColor = False
		'
		'chkDocList
		'
		Me.chkDocList.BackColor = System.Drawing.SystemColors.Control
		Me.chkDocList.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkDocList, "chkDocList")
		Me.chkDocList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDocList.Name = "chkDocList"
		Me.chkDocList.UseVisualStyleBackColor = False
		'
		'chkRuntimeSettings
		'
		Me.chkRuntimeSettings.BackColor = System.Drawing.SystemColors.Control
		Me.chkRuntimeSettings.Checked = True
		Me.chkRuntimeSettings.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkRuntimeSettings.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkRuntimeSettings, "chkRuntimeSettings")
		Me.chkRuntimeSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRuntimeSettings.Name = "chkRuntimeSettings"
		Me.chkRuntimeSettings.UseVisualStyleBackColor = False
		'
		'chkUISettings
		'
		Me.chkUISettings.BackColor = System.Drawing.SystemColors.Control
		Me.chkUISettings.Checked = True
		Me.chkUISettings.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkUISettings.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkUISettings, "chkUISettings")
		Me.chkUISettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUISettings.Name = "chkUISettings"
		Me.chkUISettings.UseVisualStyleBackColor = False
		'
		'chkAutoSave
		'
		Me.chkAutoSave.BackColor = System.Drawing.SystemColors.Control
		Me.chkAutoSave.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.chkAutoSave, "chkAutoSave")
		Me.chkAutoSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAutoSave.Name = "chkAutoSave"
		Me.chkAutoSave.UseVisualStyleBackColor = False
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
		'TabStrip1
		'
		Me.TabStrip1.Controls.Add(Me._TabStrip1_Tab1)
		Me.TabStrip1.Controls.Add(Me._TabStrip1_Tab2)
		resources.ApplyResources(Me.TabStrip1, "TabStrip1")
		Me.TabStrip1.Name = "TabStrip1"
		Me.TabStrip1.SelectedIndex = 0
		resources.ApplyResources(Me._TabStrip1_Tab1, "_TabStrip1_Tab1")
		Me._TabStrip1_Tab1.Name = "_TabStrip1_Tab1"
		resources.ApplyResources(Me._TabStrip1_Tab2, "_TabStrip1_Tab2")
		Me._TabStrip1_Tab2.Name = "_TabStrip1_Tab2"
		'
		'picUserInterface
		'
		Me.picUserInterface.BackColor = System.Drawing.SystemColors.Control
		Me.picUserInterface.Controls.Add(Me.frColors)
		Me.picUserInterface.Controls.Add(Me.frUnits)
		Me.picUserInterface.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.picUserInterface, "picUserInterface")
		Me.picUserInterface.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picUserInterface.Name = "picUserInterface"
		Me.picUserInterface.TabStop = True
		'
		'frColors
		'
		Me.frColors.BackColor = System.Drawing.SystemColors.Control
		Me.frColors.Controls.Add(Me.btnForeColor)
		Me.frColors.Controls.Add(Me.btnBackColor)
		Me.frColors.Controls.Add(Me.List1)
		Me.frColors.Controls.Add(Me.Label3)
		Me.frColors.Controls.Add(Me.Label4)
		Me.frColors.Controls.Add(Me.Label2)
		resources.ApplyResources(Me.frColors, "frColors")
		Me.frColors.ForeColor = System.Drawing.SystemColors.Highlight
		Me.frColors.Name = "frColors"
		Me.frColors.TabStop = False
		'
		'btnForeColor
		'
		Me.btnForeColor.BackColor = System.Drawing.SystemColors.Control
		Me.btnForeColor.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnForeColor, "btnForeColor")
		Me.btnForeColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnForeColor.Name = "btnForeColor"
		Me.btnForeColor.UseVisualStyleBackColor = False
		'
		'btnBackColor
		'
		Me.btnBackColor.BackColor = System.Drawing.SystemColors.Control
		Me.btnBackColor.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.btnBackColor, "btnBackColor")
		Me.btnBackColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnBackColor.Name = "btnBackColor"
		Me.btnBackColor.UseVisualStyleBackColor = False
		'
		'List1
		'
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.List1, "List1")
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.Name = "List1"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label3, "Label3")
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Name = "Label3"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label4, "Label4")
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Name = "Label4"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Name = "Label2"
		'
		'frUnits
		'
		Me.frUnits.BackColor = System.Drawing.SystemColors.Control
		Me.frUnits.Controls.Add(Me.Check1)
		Me.frUnits.Controls.Add(Me.cbDefaultUnits)
		Me.frUnits.Controls.Add(Me.Label1)
		resources.ApplyResources(Me.frUnits, "frUnits")
		Me.frUnits.ForeColor = System.Drawing.SystemColors.Highlight
		Me.frUnits.Name = "frUnits"
		Me.frUnits.TabStop = False
		'
		'Check1
		'
		Me.Check1.BackColor = System.Drawing.SystemColors.Control
		Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Check1, "Check1")
		Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check1.Name = "Check1"
		Me.Check1.UseVisualStyleBackColor = False
		'
		'cbDefaultUnits
		'
		Me.cbDefaultUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cbDefaultUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbDefaultUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		resources.ApplyResources(Me.cbDefaultUnits, "cbDefaultUnits")
		Me.cbDefaultUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbDefaultUnits.Name = "cbDefaultUnits"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Name = "Label1"
		'
		'ProgramOptionsForm
		'
		resources.ApplyResources(Me, "$this")
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.btnCancel
		Me.Controls.Add(Me.picSavedSettings)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.TabStrip1)
		Me.Controls.Add(Me.picUserInterface)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ProgramOptionsForm"
		Me.ShowInTaskbar = False
		Me.picSavedSettings.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.picUserInterface.ResumeLayout(False)
		Me.frColors.ResumeLayout(False)
		Me.frUnits.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkCompression As System.Windows.Forms.CheckBox
    Public WithEvents chkDocFeatures As System.Windows.Forms.CheckBox
    Public WithEvents chkAnnotations As System.Windows.Forms.CheckBox
    Public WithEvents chkSecurity As System.Windows.Forms.CheckBox
    Public WithEvents chkDocList As System.Windows.Forms.CheckBox
    Public WithEvents chkRuntimeSettings As System.Windows.Forms.CheckBox
    Public WithEvents chkUISettings As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkAutoSave As System.Windows.Forms.CheckBox
    Public WithEvents picSavedSettings As System.Windows.Forms.Panel
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents TabStrip1 As System.Windows.Forms.TabControl
    Public WithEvents _TabStrip1_Tab1 As System.Windows.Forms.TabPage
    Public WithEvents _TabStrip1_Tab2 As System.Windows.Forms.TabPage
    Public WithEvents btnForeColor As System.Windows.Forms.Button
    Public WithEvents btnBackColor As System.Windows.Forms.Button
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents frColors As System.Windows.Forms.GroupBox
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents cbDefaultUnits As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents frUnits As System.Windows.Forms.GroupBox
    Public WithEvents picUserInterface As System.Windows.Forms.Panel
#End Region 
End Class
