''' <summary>
''' Shows the host ID from GetHostIDStr so the user can copy it, optionally with a license error in
''' place of the usual prompt. A caller may call SetError before the form loads. The Load handler
''' reads the stored code and message only once, to choose the heading text, so a later SetError
''' call does not change what is shown. The copy button copies the displayed ID, including any
''' prefix rewrite.
''' </summary>
Friend Class IDGrabberForm
    Inherits System.Windows.Forms.Form
    Private Sub CopyButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CopyButton.Click
        Dim ClipBoardContent As New DataObject
        ClipBoardContent.SetData(DataFormats.Text, HostIDBox.Text)
        Clipboard.SetDataObject(ClipBoardContent)
    End Sub

    Private Sub ExitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private licErrorCode As Integer
    Private licErrorMessage As String

    Public Sub SetError(ByVal licErrorCode As Integer, ByVal licErrorMessage As String)
        Me.licErrorCode = licErrorCode
        Me.licErrorMessage = licErrorMessage
    End Sub

    Private Sub IDGrabberForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim HostIDStr As String

        HostIDStr = GetHostIDStr()

        If SecurityModel = PdfGUIConstants.SecurityModelSpecifier.CV_NEWLOCK_SECURITY Then
            ' Mid is 1-based, so the first two characters are replaced with PB: "XY1234" becomes
            ' "PB1234".
            HostIDBox.Text = "PB" & Mid(HostIDStr, 3)
        Else
            HostIDBox.Text = HostIDStr
        End If

        Dim licErrorMessageLength As Integer

        licErrorMessageLength = 0
        If licErrorMessage IsNot Nothing Then
            licErrorMessageLength = licErrorMessage.Length
        End If

        ' A code of 0 or 10, or a missing or empty message, falls back to the normal prompt.
        If licErrorCode = 0 Or licErrorCode = 10 Or licErrorMessageLength = 0 Then
            TopLabel.Text = String.Format(My.Resources.S_IDGRABBER_STR1, "ElbeVan PdfCompressor")
        Else
            Text = My.Resources.S_ELBEVAN_LICENSE_ERROR
            TopLabel.Text = String.Format(My.Resources.S_ERROR_CODE, licErrorCode, vbNewLine, licErrorMessage)
        End If

        MidLabel.Text = My.Resources.S_IDGRABBER_STR2
        EmailLabel.Text = My.Resources.S_IDGRABBER_EMAIL
        BottomLabel.Text = My.Resources.S_IDGRABBER_STR3
    End Sub

    Private Sub IDGrabberForm_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

    End Sub
End Class
