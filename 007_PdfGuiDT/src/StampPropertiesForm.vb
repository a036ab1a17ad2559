''' <summary>
''' A Windows Forms stamp-properties dialog whose OK button only closes the form, without reading or
''' storing anything.
''' </summary>
Friend Class StampPropertiesForm
	Inherits System.Windows.Forms.Form
	
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		Me.Close()
	End Sub
	
	Private Sub StampPropertiesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
	End Sub
End Class
