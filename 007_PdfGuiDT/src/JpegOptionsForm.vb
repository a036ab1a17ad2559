Option Strict Off
Option Explicit On

''' <summary>
''' Format options of JPEG decompression output: the image quality (DecompressionOptions.JPEGQuality).
''' </summary>
Friend Class JpegOptionsForm
    Inherits System.Windows.Forms.Form

    Public WithEvents udJpegQuality As NumericUpDown
    Public WithEvents lblJPGImageQuality As Label
    Public WithEvents btnOK As Button
    Public WithEvents btnCancel As Button

    ''' <summary>
    ''' Builds the dialog's controls in code. The spinner is limited to 1 to 99 and starts at 80;
    ''' Load replaces 80 with the stored quality.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        udJpegQuality = New NumericUpDown
        lblJPGImageQuality = New Label
        btnOK = New Button
        btnCancel = New Button

        lblJPGImageQuality.Text = "JPEG image quality (1-99):"
        lblJPGImageQuality.SetBounds(12, 16, 150, 20)
        udJpegQuality.Minimum = 1
        udJpegQuality.Maximum = 99
        udJpegQuality.Value = 80
        udJpegQuality.SetBounds(168, 14, 60, 20)
        btnOK.Text = "OK"
        btnOK.SetBounds(36, 52, 90, 25)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(136, 52, 90, 25)

        Me.Controls.AddRange(New Control() {lblJPGImageQuality, udJpegQuality, btnOK, btnCancel})
        Me.Name = "JpegOptionsForm"
        Me.Text = "JPEG Options"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.ClientSize = New Size(262, 90)
    End Sub

    Private Sub JpegOptionsForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The stored quality is copied only when it lies within the spinner's 1 to 99, because
        ' assigning an out-of-range Value to a NumericUpDown throws ArgumentOutOfRangeException.
        ' Outside that range the dialog shows 80.
        If DecompressionOptions.JPEGQuality >= udJpegQuality.Minimum And DecompressionOptions.JPEGQuality <= udJpegQuality.Maximum Then
            udJpegQuality.Value = DecompressionOptions.JPEGQuality
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Only OK writes the setting, so Cancel or closing the window leaves JPEGQuality
        ' unchanged. The spinner's Decimal holds a whole number from 1 to 99, which CShort always
        ' fits.
        DecompressionOptions.JPEGQuality = CShort(udJpegQuality.Value)
        Me.Close()
    End Sub

End Class
