Imports System.IO
Imports BitMiracle.LibTiff.Classic
Imports PdfSharp.Pdf

''' <summary>Input files the tests make in their scratch folder.</summary>
Friend Module TestFiles
    ''' <summary>
    ''' Each page is a 16 by 16, 8-bit, one-sample black-is-zero image stored in one strip, and the
    ''' function returns the file's full path.
    ''' </summary>
    Function MakeTiff(ByVal dir As String, ByVal name As String, ByVal pages As Integer) As String
        Dim file As String = Path.Combine(dir, name)
        Using t As Tiff = Tiff.Open(file, "w")
            For p As Integer = 0 To pages - 1
                ' The fields are set again for every page, because each page is written as its own
                ' directory.
                t.SetField(TiffTag.IMAGEWIDTH, 16)
                t.SetField(TiffTag.IMAGELENGTH, 16)
                t.SetField(TiffTag.SAMPLESPERPIXEL, 1)
                t.SetField(TiffTag.BITSPERSAMPLE, 8)
                t.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK)
                t.SetField(TiffTag.ROWSPERSTRIP, 16)
                For y As Integer = 0 To 15
                    ' New Byte(15) has 16 bytes, since VB gives the upper bound; that is one
                    ' zero-filled row.
                    t.WriteScanline(New Byte(15) {}, y)
                Next
                ' Writing the directory closes the current page, so the next loop pass starts a
                ' new one.
                t.WriteDirectory()
            Next
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Writes a PDF of blank pages, one per AddPage call, and returns its full path.
    ''' </summary>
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

''' <summary>A test's own scratch folder (also its user settings folder) and install key.</summary>
Public MustInherit Class TestFolder
    Implements IDisposable

    ''' <summary>
    ''' A new GUID (no hyphens in "N" format) gives each test instance its own folder, so tests
    ''' never share files.
    ''' </summary>
    Protected ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "vbtests-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Each instance also gets its own subkey, removed again in Dispose.
    ''' </summary>
    Protected ReadOnly regKey As String = "Software\SolneLin Technologies\PdfCompressor DeskTop\test-" & Guid.NewGuid().ToString("N")

    Public Sub New()
        ' The Mono registry location is set only when unset, so an outside setting wins and all
        ' instances share one location.
        If Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") Is Nothing Then
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "vbtests-registry"))
        End If
        ' XDG_CONFIG_HOME is pointed at the scratch folder, so the user settings the program
        ' writes go there.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        Directory.CreateDirectory(dir)
        ' The key is created and its handle closed at once, so the key exists before any test
        ' opens it.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(regKey).Close()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        ' Passing False means no exception if the key is already gone; the folder is deleted with
        ' all its contents.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(regKey, False)
        Directory.Delete(dir, True)
    End Sub
End Class
