' Dialog for editing the custom command-line flag strings held by BatchCompressionSettings and
' BatchDecompressionSettings; OnLoad copies both into the text boxes and OK writes both back
' before closing.
Option Strict On
Option Explicit On

Friend Class CommandLineFlagsForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing here writes nothing back, so edits in either text box are dropped.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        BatchCompressionSettings.customFlags = txtCompressionFlags.Text
        BatchDecompressionSettings.customFlags = txtDecompressionFlags.Text
        Me.Close()
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)

        txtCompressionFlags.Text = BatchCompressionSettings.customFlags
        txtDecompressionFlags.Text = BatchDecompressionSettings.customFlags

    End Sub

End Class
