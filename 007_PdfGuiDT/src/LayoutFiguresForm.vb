' Shows the position and size of FMainForm, its childForm and several of its panels in text boxes,
' and lets the user adjust and repaint that layout. On load, the combo box is set to button 0's
' image layout, and its change handler then applies that layout to every walkthrough button.
Imports PdfCGuiPanel
Imports System.Windows.Forms
Public Class LayoutFiguresForm
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LayoutFiguresForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Within this form the text boxes are filled only at load, so they show a snapshot that
        ' does not follow later moves or resizes.
        ReloadDimensions()
        ' The combo items must be in ImageLayout enum order (None 0 to Zoom 4), and setting the
        ' index here also raises SelectedIndexChanged.
        cbImageLayout.SelectedIndex = FMainForm.WalkthroughButton(0).BackgroundImageLayout

    End Sub

    Private Sub btnFMainForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFMainForm.Click
        FMainForm.SetBounds(FMainForm.Left, FMainForm.Top, FMainForm.Width, FMainForm.Height)
        FMainForm.Refresh()

    End Sub

    Private Sub btnChildForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChildForm.Click
        fMainForm.DoChildLayout
    End Sub
    Sub ReloadDimensions()
        TextBox1.Text = FMainForm.Location.ToString & ", " & FMainForm.Size.ToString
        TextBox2.Text = FMainForm.ClientRectangle.Location.ToString & ", " & FMainForm.ClientRectangle.Size.ToString
        TextBox3.Text = FMainForm.childForm.Location.ToString & ", " & FMainForm.childForm.Size.ToString
        ' When the child form has no parent container, both boxes get fallback text instead of
        ' reading Parent.
        If Not FMainForm.childForm.Parent Is Nothing Then
            TextBox4.Text = FMainForm.childForm.Parent.Name & ", " & FMainForm.childForm.Parent.ToString
            TextBox5.Text = FMainForm.childForm.Parent.Location.ToString & ", " & FMainForm.childForm.Parent.Size.ToString
        Else
            TextBox4.Text = "not available"
            TextBox5.Text = "not available"
        End If
        TextBox6.Text = FMainForm.childForm.picOuter.Location.ToString & ", " & FMainForm.childForm.picOuter.Size.ToString
        TextBox7.Text = FMainForm.ToolStrip1.Height & ", " & FMainForm.picBottom.Height
        TextBox8.Text = FMainForm.picLeftMain.Location.ToString & ", " & FMainForm.picLeftMain.Size.ToString

    End Sub


    Private Sub cbImageLayout_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbImageLayout.SelectedIndexChanged
        ' The upper bound is inclusive, so maxButtonIndex is the last valid index, not the count.
        For i As Integer = 0 To fMainForm.maxButtonIndex
            FMainForm.WalkthroughButton(i).BackgroundImageLayout = CType(cbImageLayout.SelectedIndex, ImageLayout)
        Next

    End Sub

    Private Sub btnRedraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRedraw.Click

        FMainForm.Refresh()
        ' The parent is repainted before the child and is skipped when there is none.
        If Not FMainForm.childForm.Parent Is Nothing Then FMainForm.childForm.Parent.Refresh()
        FMainForm.childForm.Refresh()

    End Sub
End Class
