' Stand-in for the VB6 compatibility library's Support functions (Microsoft.VisualBasic.Compatibility.VB6,
' not available here): only the functions the PdfGuiDT forms call.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Enum MouseButtonConstants
        ''' <summary>
        ''' Only RightButton is defined in this stub; the library's enum also has LeftButton (1) and
        ''' MiddleButton (4).
        ''' </summary>
        RightButton = 2
    End Enum

    <HideModuleName()> _
    Public Module Support

        Private dpiX As Single = 0
        Private dpiY As Single = 0

        ''' <summary>VB6 Format: numeric text is formatted as a number.</summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then
                Expression = CDbl(Expression)
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Public Function GetItemString(ByVal LB As ComboBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function

        Private Sub ReadDpi()
            If dpiX > 0 Then Exit Sub
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    dpiX = g.DpiX
                    dpiY = g.DpiY
                End Using
            Catch
            End Try
            If dpiX <= 0 Then dpiX = 96
            If dpiY <= 0 Then dpiY = 96
        End Sub

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            ReadDpi()
            Return X * dpiX / 1440
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            ReadDpi()
            Return X * 1440 / dpiX
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            ReadDpi()
            Return Y * 1440 / dpiY
        End Function

    End Module

End Namespace
