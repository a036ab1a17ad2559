' Wraps the folder picker: it opens at StartDir with the given title and returns the selected path
' if that directory exists, else an empty string; after a cancel, an existing StartDir is still
' returned.
Option Strict Off
Option Explicit On


Module BrowseDirectoriesOnly
    Public Function BrowseForFolder(ByRef owner As System.Windows.Forms.Form, ByRef Title As String, ByRef StartDir As String) As String
        Dim fsb As New System.Windows.Forms.FolderBrowserDialog
        fsb.SelectedPath = StartDir
        fsb.Description = Title
        fsb.ShowDialog()
        If System.IO.Directory.Exists(fsb.SelectedPath) = True Then
            BrowseForFolder = fsb.SelectedPath
        Else
            BrowseForFolder = ""
        End If
    End Function
End Module
