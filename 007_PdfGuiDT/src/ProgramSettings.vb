Option Strict Off
Option Explicit On

Namespace Global.CommonCode

    ''' <summary>
    ''' Per-user program settings: on systems where the program may not write its registry key,
    ''' each value is a small text file of the same name in the user settings folder.
    ''' </summary>
    Public Class ProgramSettings

        ''' <summary>The user's settings folder for this product, created when missing.</summary>
        Public Shared Function GetUserSettingsFolder() As String
            Dim folder As String = System.IO.Path.Combine(System.IO.Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                PdfGuiDT.PdfGUIConstants.COMPANY_NAME), PdfGuiDT.PdfGUIConstants.PRODUCT_NAME)
            If Not System.IO.Directory.Exists(folder) Then System.IO.Directory.CreateDirectory(folder)
            Return folder
        End Function

        ''' <summary>The text stored for a value, or "" when none is stored.</summary>
        Public Shared Function GetProgramSetting(ByVal sValueName As String) As String
            Dim fname As String = System.IO.Path.Combine(GetUserSettingsFolder(), sValueName)
            If Not System.IO.File.Exists(fname) Then Return ""
            Return System.IO.File.ReadAllText(fname).Trim()
        End Function

    End Class

End Namespace
