' Holds a byte minimum and maximum, used by clsCVStampItem per color channel.
Option Strict On
Option Explicit On

Friend Class clsCVColorMaskRange
    Public Property max() As Byte
    Public Property min() As Byte

End Class
