Public Class SuppressableNoticeForm

#Region "Form Event Handlers"

    'This is needed to make sure people can close the form using the "Escape" key
    Private Sub SuppressableNoticeForm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Closing with Escape skips the OK handler, so the suppress setting stays as it was.
        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close()
    End Sub

#End Region

#Region "Other Public Methods "
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub SetNotice(ByVal str As String)
        lblNotice.Text = str
    End Sub


#End Region

#Region "UI Event Handlers"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'When we get here, the "suppress notice" check box value has been set.
        If chkSuppressNotice.Checked Then UISettings.warnOnMRCAutoThreshold = False
        Me.Close()

    End Sub
#End Region

End Class
