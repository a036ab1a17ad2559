' Dialog for the shared PostScript options in BatchDecompressionSettings.psOptions, built only
' when TRIALMODE is 0. Load copies the stored values into the controls, OK writes them back
' through ApplyOptions and closes, and Command1 closes without saving.
#If TRIALMODE = 0 Then

Friend Class PSOptionsForm
    Inherits System.Windows.Forms.Form

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ApplyOptions()

        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmPSOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        cbPSLevel.Items.Clear()
        cbPSLevel.Items.Add("1")
        cbPSLevel.Items.Add("2")
        cbPSLevel.Items.Add("3")

        chkRemoveFonts.CheckState = Bool2Check(BatchDecompressionSettings.psOptions.removeFonts)

        ' Must follow the Items calls; index 0..2 maps to level 1..3, and a stored level
        ' above 3 throws.
        cbPSLevel.SelectedIndex = BatchDecompressionSettings.psOptions.PSLevel - 1

    End Sub

    Private Sub ApplyOptions()

        ' Only Checked counts as true, so an Indeterminate box stores False.
        BatchDecompressionSettings.psOptions.removeFonts = (chkRemoveFonts.CheckState = CheckState.Checked)
        ' Reverses the load mapping, so index 2 stores level 3.
        BatchDecompressionSettings.psOptions.PSLevel = cbPSLevel.SelectedIndex + 1

    End Sub

End Class

#End If
