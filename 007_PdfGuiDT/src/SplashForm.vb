' Sizes the splash form to its picture on load, and closes it on the timer's first tick.
Option Strict Off
Option Explicit On
Friend Class SplashForm
    Inherits System.Windows.Forms.Form
    Private Sub SplashForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = Picture1.Width
        Me.Height = Picture1.Height
    End Sub
    ''' <summary>
    ''' This acts on the frmSplash instance rather than on Me.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        frmSplash.Hide()
        frmSplash.Close()
    End Sub

End Class
