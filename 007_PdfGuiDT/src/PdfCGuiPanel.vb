Option Strict Off
Option Explicit On

Namespace Global.PdfCGuiPanel

    ''' <summary>
    ''' Base of the panels the main window hosts: a heading strip (title, explanation, two rule
    ''' lines) over an inner area that the derived panel fills. The controls exist before the
    ''' derived InitializeComponent runs, so its designer code can place and fill them.
    ''' </summary>
    Public Class PdfCGuiPanel
        Inherits System.Windows.Forms.Form

        Public IsInitialized As Boolean

        ''' <summary>
        ''' picOuter is docked to fill the form and holds picHeading and picInner. These controls
        ''' are Public WithEvents so derived panels can add to them, move them and handle their
        ''' events.
        ''' </summary>
        Public WithEvents picOuter As System.Windows.Forms.Panel
        Public WithEvents picHeading As System.Windows.Forms.Panel
        Public WithEvents picInner As System.Windows.Forms.Panel
        Public WithEvents lblHeading As System.Windows.Forms.Label
        Public WithEvents lblExplanation As System.Windows.Forms.Label
        Public WithEvents lnLight As System.Windows.Forms.Label
        Public WithEvents lnDark As System.Windows.Forms.Label

        ''' <summary>
        ''' The controls are built in code, not by a designer. Layout is suspended on the form,
        ''' picOuter and picHeading while children are added, then resumed innermost first, each
        ''' with no immediate layout pass.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.picOuter = New System.Windows.Forms.Panel
            Me.picHeading = New System.Windows.Forms.Panel
            Me.picInner = New System.Windows.Forms.Panel
            Me.lblHeading = New System.Windows.Forms.Label
            Me.lblExplanation = New System.Windows.Forms.Label
            Me.lnLight = New System.Windows.Forms.Label
            Me.lnDark = New System.Windows.Forms.Label

            Me.SuspendLayout()
            Me.picOuter.SuspendLayout()
            Me.picHeading.SuspendLayout()

            Me.lblHeading.Name = "lblHeading"
            Me.lblHeading.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
            Me.lblHeading.SetBounds(12, 8, 600, 24)
            Me.lblHeading.BackColor = System.Drawing.Color.Transparent

            Me.lblExplanation.Name = "lblExplanation"
            Me.lblExplanation.SetBounds(12, 36, 620, 44)
            Me.lblExplanation.BackColor = System.Drawing.Color.Transparent

            ' A dark 1-pixel line at y 86 with a light one directly under it at y 87 draws an
            ' etched rule. Their widths are stretched on resize.
            Me.lnDark.Name = "lnDark"
            Me.lnDark.BackColor = System.Drawing.SystemColors.ControlDark
            Me.lnDark.SetBounds(8, 86, 620, 1)
            Me.lnLight.Name = "lnLight"
            Me.lnLight.BackColor = System.Drawing.SystemColors.ControlLightLight
            Me.lnLight.SetBounds(8, 87, 620, 1)

            Me.picHeading.Name = "picHeading"
            ' The heading strip is 92 high, and picInner starts at y 92 just below it. 92 plus the
            ' inner height of 380 gives 472 of the 480-pixel client height.
            Me.picHeading.SetBounds(0, 0, 640, 92)
            Me.picHeading.BackColor = System.Drawing.Color.Transparent
            Me.picHeading.Controls.Add(Me.lblHeading)
            Me.picHeading.Controls.Add(Me.lblExplanation)
            Me.picHeading.Controls.Add(Me.lnDark)
            Me.picHeading.Controls.Add(Me.lnLight)

            Me.picInner.Name = "picInner"
            Me.picInner.SetBounds(0, 92, 640, 380)
            Me.picInner.BackColor = System.Drawing.Color.Transparent

            Me.picOuter.Name = "picOuter"
            Me.picOuter.Dock = System.Windows.Forms.DockStyle.Fill
            Me.picOuter.BackColor = System.Drawing.Color.Transparent
            Me.picOuter.Controls.Add(Me.picInner)
            Me.picOuter.Controls.Add(Me.picHeading)

            ' Borderless, kept out of the taskbar and not top-level, so the form can be placed as
            ' a child control inside the main window.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.ShowInTaskbar = False
            Me.TopLevel = False
            Me.ClientSize = New System.Drawing.Size(640, 480)
            Me.Controls.Add(Me.picOuter)

            Me.picHeading.ResumeLayout(False)
            Me.picOuter.ResumeLayout(False)
            Me.ResumeLayout(False)
        End Sub

        ''' <summary>Loads the panel's controls from the settings structures.</summary>
        Public Overridable Sub Initialize()
        End Sub

        ''' <summary>Writes the panel's controls back to the settings structures.</summary>
        Public Overridable Sub ApplyOptions()
        End Sub

        ''' <summary>True when the panel's entries may be applied.</summary>
        Public Overridable Function CheckForm() As Boolean
            ' The base accepts every entry; a derived panel overrides this to refuse.
            Return True
        End Function

        ''' <summary>Stretches the heading across the panel and centres the inner area below it.</summary>
        Protected Overridable Sub picOuter_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOuter.Resize
            ' Nothing is laid out until the panel has a parent.
            If Me.Parent Is Nothing Then Return
            ' Only location and width are applied, so the 0 height is ignored and the strip keeps
            ' its 92 pixels. Example: a picOuter client width of 800 puts the strip at (1,1), 799
            ' wide.
            picHeading.SetBounds(1, 1, picOuter.ClientRectangle.Width - 1, 0, Windows.Forms.BoundsSpecified.Location Or Windows.Forms.BoundsSpecified.Width)
            ' Leaves an 8-pixel right margin. Example: a heading width of 799 with lnDark at Left
            ' 8 gives both lines a width of 783. The test keeps the width positive.
            If picHeading.ClientRectangle.Width > lnDark.Left + 8 Then
                lnDark.Width = picHeading.ClientRectangle.Width - 8 - lnDark.Left
                lnLight.Width = lnDark.Width
            End If
            ' The inner area is centred when there is room, for example (800 − 640) \ 2 = 80.
            ' Otherwise it sits at 0 so its left edge stays visible. Its Top follows the heading's
            ' bottom (1 + 92 = 93).
            Dim innerLeft As Integer = 0
            If picOuter.ClientRectangle.Width > picInner.Width Then innerLeft = (picOuter.ClientRectangle.Width - picInner.Width) \ 2
            picInner.SetBounds(innerLeft, picHeading.Bottom, 0, 0, Windows.Forms.BoundsSpecified.Location)
        End Sub

    End Class

End Namespace
