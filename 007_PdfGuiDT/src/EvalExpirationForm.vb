''' <summary>
''' Shows a notice window whose four labels are filled from resource strings, three of them with the
''' product name inserted, and whose link label opens its target through the shell. Pressing OK ends
''' the whole application rather than returning to a caller.
''' </summary>
Friend Class EvalExpirationForm
    Inherits System.Windows.Forms.Form

    Private Sub HttpLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click

        ' Close runs first, then Application.Exit stops all message loops, so the program quits
        ' instead of going back to another form.
        Me.Close()
        System.Windows.Forms.Application.Exit()

    End Sub
    Private Sub EvalExpirationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' String.Format inserts S_PRODUCT_NAME at the resource text's placeholder. Label3 and
        ' Label4 follow the same pattern, while Label2 is shown as stored.
        Label1.Text = String.Format(My.Resources.S_EVAL_EXPIRATION_LABEL1, My.Resources.S_PRODUCT_NAME)
        Label2.Text = My.Resources.S_EVAL_EXPIRATION_LABEL2

        Label3.Text = String.Format(My.Resources.S_EVAL_EXPIRATION_LABEL3, My.Resources.S_PRODUCT_NAME)

        Label4.Text = String.Format(My.Resources.S_EVAL_EXPIRATION_LABEL4, My.Resources.S_PRODUCT_NAME)
        ' The link starts at index 0 and spans the text length at load time, so a click anywhere
        ' on the current text hits it. If the text changes later, the link keeps the old length.
        LinkLabel1.Links.Add(0, LinkLabel1.Text.Length, "http://www.pridevan.example")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The clicked link is found by its index in Links so that Visited can be set, which
        ' changes how the label draws it.
        LinkLabel1.Links(LinkLabel1.Links.IndexOf(e.Link)).Visited = True
        Dim target As String = CStr(e.Link.LinkData)
        ' VB compares a String with Nothing as an empty string, so a missing or empty LinkData
        ' launches nothing. Otherwise Process.Start hands the target to the shell's default
        ' handler.
        If Nothing <> target Then System.Diagnostics.Process.Start(target)
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
