' Holds one OCR zone's type and its left, right, top and bottom bounds as Short values, which the
' constructor sets to zero.
Option Strict On
Option Explicit On 

Friend Class clsCVOcrZone
    Public Property zoneType() As PdfGUIConstants.OCRZoneTypeSpecifier
    Public Property bottomBound() As Short
    Public Property topBound() As Short
    Public Property rightBound() As Short
    Public Property leftBound() As Short

    Private Sub Class_Initialize_Renamed()
        leftBound = 0
        rightBound = 0
        topBound = 0
        bottomBound = 0
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
