' Shows a settings dialog that mirrors the shared MainModule.StickyOptions flags and
' MainModule.DefaultUnitSystem into checkboxes and a units combo box when it loads. The values go
' back to the shared state only through ApplyOptions, which only the OK handler calls, so Cancel
' closes without changing anything. A tab strip switches between two overlapping panels by
' bringing one to the front.
Option Strict On
Option Explicit On
Imports PdfCGuiPanel

Friend Class ProgramOptionsForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Each flag becomes true only when its checkbox is exactly Checked, so an Indeterminate box is
	''' saved as false.
	''' </summary>
	Private Sub ApplyOptions()
		MainModule.StickyOptions.autoSave = (chkAutoSave.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveCompressionOptions = (chkCompression.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveDocFeatures = (chkDocFeatures.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveAnnotations = (chkAnnotations.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveSecuritySettings = (chkSecurity.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveDocList = (chkDocList.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveLoggingOptions = (chkRuntimeSettings.CheckState = System.Windows.Forms.CheckState.Checked)
		MainModule.StickyOptions.saveUIOptions = (chkUISettings.CheckState = System.Windows.Forms.CheckState.Checked)

		' The cast treats the combo position as the enum value, so it depends on Load inserting
		' English at index 0 and Metric at index 1.
		MainModule.DefaultUnitSystem = CType(cbDefaultUnits.SelectedIndex, PdfGUIConstants.UnitsSystemTypes)
	End Sub
	
	''' <summary>
	''' Closes without calling ApplyOptions, so edits made in the dialog are dropped and the shared
	''' options keep their earlier values.
	''' </summary>
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
	
		Me.Close()
	End Sub
	
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
	
		' Runs before Close so the shared options are updated from the controls while the form is
		' still open.
		ApplyOptions()
		
		Me.Close()
	End Sub
	
	Private Sub frmProgramOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
	
		If MainModule.StickyOptions.autoSave = True Then
			chkAutoSave.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkAutoSave.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveCompressionOptions = True Then
			chkCompression.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkCompression.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveDocFeatures = True Then
			chkDocFeatures.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkDocFeatures.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveAnnotations = True Then
			chkAnnotations.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkAnnotations.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveSecuritySettings = True Then
			chkSecurity.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkSecurity.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveDocList = True Then
			chkDocList.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkDocList.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveLoggingOptions = True Then
			chkRuntimeSettings.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkRuntimeSettings.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		If MainModule.StickyOptions.saveUIOptions = True Then
			chkUISettings.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkUISettings.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If

        ' The items go in at fixed positions so that each index lines up with the enum value that
        ' ApplyOptions casts back.
        cbDefaultUnits.Items.Insert(0, "English")
        cbDefaultUnits.Items.Insert(1, "Metric")

        ' This must follow the inserts, because setting SelectedIndex on an empty combo box is out
        ' of range.
        cbDefaultUnits.SelectedIndex = CInt(MainModule.DefaultUnitSystem)

		List1.Items.Add("Job Walkthrough Panel")
		List1.Items.Add("Job Walkthrough Buttons")
        List1.Items.Add("Status Bar Panel")
        List1.Items.Add("Work Area")

		' The saved-settings panel starts on top, which matches tab 0.
		picSavedSettings.BringToFront()
	End Sub
	
	''' <summary>
	''' Index 0 shows the saved-settings panel and index 1 the user-interface panel, and any other
	''' index leaves the current panel on top.
	''' </summary>
	Private Sub TabStrip1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabStrip1.Click
		If TabStrip1.SelectedIndex = 0 Then
			picSavedSettings.BringToFront()
		ElseIf TabStrip1.SelectedIndex = 1 Then 
			picUserInterface.BringToFront()
		End If
	End Sub
End Class
