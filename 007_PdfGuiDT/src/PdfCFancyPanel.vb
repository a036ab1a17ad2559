Option Strict Off
Option Explicit On

Namespace Global.PdfCFancyPanel

    ''' <summary>
    ''' Panel with the heading laid straight on the outer area: step number, heading and a
    ''' separator bar across the top (the startup chooser's look). The derived panel brings its
    ''' own inner area.
    ''' </summary>
    Public Class PdfCFancyPanel
        Inherits PdfCGuiPanel.PdfCGuiPanel

        Public WithEvents lblStepNumber As System.Windows.Forms.Label
        Public WithEvents SeparatorBar As System.Windows.Forms.Label

        Public Sub New()
            MyBase.New()
            Me.lblStepNumber = New System.Windows.Forms.Label
            Me.SeparatorBar = New System.Windows.Forms.Label

            ' The base constructor has already filled picOuter, so this takes out the heading
            ' strip (with its two rule lines) and the base inner area. Adding lblHeading and
            ' lblExplanation to picOuter below moves them out of picHeading, since a control has
            ' only one parent. The derived panel must supply its own control named "picInner".
            Me.picOuter.SuspendLayout()
            Me.picOuter.Controls.Remove(MyBase.picInner)
            Me.picOuter.Controls.Remove(Me.picHeading)

            Me.lblStepNumber.Name = "lblStepNumber"
            Me.lblStepNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            Me.lblStepNumber.BackColor = System.Drawing.Color.Transparent
            Me.lblStepNumber.SetBounds(12, 8, 200, 18)

            ' The stack, top to bottom: step number at y 8 to 26, heading at 28 to 54, separator
            ' at 56 to 58, and explanation at 60 to 100.
            Me.lblHeading.SetBounds(12, 28, 600, 26)
            Me.lblExplanation.SetBounds(12, 60, 620, 40)

            Me.SeparatorBar.Name = "SeparatorBar"
            Me.SeparatorBar.BackColor = System.Drawing.SystemColors.ControlDark
            Me.SeparatorBar.SetBounds(12, 56, 620, 2)

            Me.picOuter.Controls.Add(Me.lblStepNumber)
            Me.picOuter.Controls.Add(Me.lblHeading)
            Me.picOuter.Controls.Add(Me.SeparatorBar)
            Me.picOuter.Controls.Add(Me.lblExplanation)
            Me.picOuter.ResumeLayout(False)
        End Sub

        ''' <summary>Stretches the separator and centres the derived panel's inner area.</summary>
        Protected Overrides Sub picOuter_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
            ' This replaces the base handler and does not call it, so the removed picHeading is
            ' never laid out here.
            If Me.Parent Is Nothing Then Return
            ' Leaves a 12-pixel right margin. The test keeps the width positive. Example: with a
            ' client width of 800 and Left at 12, the width becomes 776.
            If picOuter.ClientRectangle.Width > SeparatorBar.Left + 12 Then
                SeparatorBar.Width = picOuter.ClientRectangle.Width - 12 - SeparatorBar.Left
            End If
            ' The inner area is found by name because the derived panel's own panel takes the base
            ' picInner's place. Only Left changes; its Top stays wherever the derived panel put
            ' it. Example: 800 wide with an inner area 640 wide gives Left 80.
            For Each ctl As System.Windows.Forms.Control In picOuter.Controls
                If ctl.Name = "picInner" AndAlso picOuter.ClientRectangle.Width > ctl.Width Then
                    ctl.Left = (picOuter.ClientRectangle.Width - ctl.Width) \ 2
                End If
            Next
        End Sub

    End Class

End Namespace
