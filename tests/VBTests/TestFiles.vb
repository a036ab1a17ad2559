Imports System.IO
Imports BitMiracle.LibTiff.Classic
Imports PdfSharp.Pdf

''' <summary>Input files the tests make in their scratch folder.</summary>
Friend Module TestFiles
    Function MakeTiff(ByVal dir As String, ByVal name As String, ByVal pages As Integer) As String
        Dim file As String = Path.Combine(dir, name)
        Using t As Tiff = Tiff.Open(file, "w")
            For p As Integer = 0 To pages - 1
                t.SetField(TiffTag.IMAGEWIDTH, 16)
                t.SetField(TiffTag.IMAGELENGTH, 16)
                t.SetField(TiffTag.SAMPLESPERPIXEL, 1)
                t.SetField(TiffTag.BITSPERSAMPLE, 8)
                t.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK)
                t.SetField(TiffTag.ROWSPERSTRIP, 16)
                For y As Integer = 0 To 15
                    t.WriteScanline(New Byte(15) {}, y)
                Next
                t.WriteDirectory()
            Next
        End Using
        Return file
    End Function

    Function MakePdf(ByVal dir As String, ByVal name As String, ByVal pages As Integer) As String
        Dim file As String = Path.Combine(dir, name)
        Using doc As New PdfDocument()
            For p As Integer = 1 To pages
                doc.AddPage()
            Next
            doc.Save(file)
        End Using
        Return file
    End Function
End Module
