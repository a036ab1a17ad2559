' Carries one stamp item's settings as plain properties: a file name, X and Y scale and offset
' with unit values, a first and last page, alternation, color level, a useMask flag and four
' clsCVColorMaskRange objects for red, green, blue and gray.
Option Strict On
Option Explicit On
Friend Class clsCVStampItem
    Public Property scaleX As Single
    Public Property scaleY As Single
    Public Property offsetX As Single
    Public Property offsetY As Single
    Public Property filename As String
    Public Property colorLevel As Short
    Public Property widthUnits As Short
    Public Property useMask As Boolean
    Public Property alternation As Short
    Public Property firstPage As Short
    Public Property lastPage As Short
    Public Property redRange As clsCVColorMaskRange
    Public Property greenRange As clsCVColorMaskRange
    Public Property blueRange As clsCVColorMaskRange
    Public Property grayRange As clsCVColorMaskRange
    Public Property heightUnits As Short
    Public Property XUnits As Short
    Public Property YUnits As Short

    ''' <summary>
    ''' The four ranges are created here so none is Nothing on a new item, and their min and max
    ''' start at zero.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        redRange = New clsCVColorMaskRange
        greenRange = New clsCVColorMaskRange
        blueRange = New clsCVColorMaskRange
        grayRange = New clsCVColorMaskRange
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
