' Describes one text annotation by type, format string, font, size, color and alignment, and maps
' the type to a keyword and a format string. Alignment is kept in a Short field and converted to
' and from the AlignmentType enum by the property.
Option Strict On
Option Explicit On 

Friend Class clsCVTextAnnotation
    Private mvaralignment As Short

    Public Property alignment() As PdfGUIConstants.AlignmentType
        Get
            Return CType(mvaralignment, PdfGUIConstants.AlignmentType)
        End Get
        Set(ByVal value As PdfGUIConstants.AlignmentType)
            mvaralignment = CShort(value)
        End Set
    End Property
    Public Property annotFormat() As String
    Public Property annotType() As PdfGUIConstants.AnnotationTypeSpecifier
    Public Property color() As Integer
    Public Property fontSize() As Short
    Public Property fontName() As String

    Public Function GetName() As String
        Select Case annotType
            Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE
                Return "date"

            Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM
                Return "page"

            ' Bates numbering shares the keyword page with page numbers; only GetFormatString
            ' tells them apart, by its leading backslash.
            Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES
                Return "page"

            Case PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM
                Return "custom"

            Case Else
                Return ""

        End Select
    End Function

    Public Function GetFormatString() As String
        ' Only Bates formats get a backslash prefix, e.g. a format of 000 becomes \000.
        If annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_BATES Then
            Return "\" & annotFormat
        Else
            Return annotFormat
        End If
    End Function
End Class
