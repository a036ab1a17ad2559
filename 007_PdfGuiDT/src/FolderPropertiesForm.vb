' Lets the user edit one job's source and destination paths, in either single-file or whole-folder
' mode. SetFormProperties picks the mode from whether the current source path is an existing file,
' and sets the labels and caption to match. The browse buttons later decide the mode again by
' searching the caption for "file", and OK searches the source label for "folder", so
' SetFormProperties must run after txtSrcPath is filled. File dialog filters are built from the
' format lists selected by UISettings.operationType. OK validates the paths, may create the
' destination folder, and then copies both paths into frmExplorer.
Option Strict Off
Option Explicit On

Imports PdfGuiDT.MainModule

Friend Class FolderPropertiesForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Closes without writing anything back to frmExplorer, so the explorer's paths stay as they
	''' were.
	''' </summary>
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' In file mode, shows a file dialog seeded with the current destination; in folder mode, shows
	''' a folder picker. Either way, the chosen path is stored through GetUNCPath.
	''' </summary>
	Private Sub btnDestBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDestBrowse.Click
        Dim szBrowsed, szDestFileName As String
        Dim i As Short
        Dim fileFormat As clsCVFileFormat

        szDestFileName = TrimWhitespace(txtDestPath.Text)

        ' Case-insensitive search of the caption set by SetFormProperties; a match selects file
        ' mode, and anything else falls to the folder picker.
        If InStr(1, Me.Text, "file", CompareMethod.Text) > 0 Then

            If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
                FileDialog.Filter = My.Resources.S_FTYPE_TIFF_FILES & "|*.tif;*.tiff"
                ' Starts at index 2, so the first entry of the collection adds no filter pair of
                ' its own. Each other format adds a pair, for example displayName "JPEG" with
                ' extension "jpg" adds "|JPEG files|*.jpg".
                For i = 2 To DecompressionFormats.Formats.Count
                    fileFormat = DecompressionFormats.Formats(i)
                    FileDialog.Filter = FileDialog.Filter & "|" & fileFormat.displayName & _
                        " files|*." & fileFormat.extension
                Next i
                ' The Boolean result is ignored here; szDestFileName, as left by the call, becomes
                ' the dialog's suggested name.
                MainModule.ChangeFileExtension(szDestFileName, "tif", True)
                FileDialog.DefaultExt = ".tif"

            ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then
                FileDialog.Filter = My.Resources.S_FTYPE_PDF_FILES & "|*.pdf"
                MainModule.ChangeFileExtension(szDestFileName, "pdf", True)
                FileDialog.DefaultExt = ".pdf"
            End If

            ' The output file need not exist yet, but the folder typed into the dialog must.
            FileDialog.CheckFileExists = False
            FileDialog.CheckPathExists = True
            FileDialog.FileName = szDestFileName
            ' Any error from here to the end of the Sub, or Cancel, leaves txtDestPath as it was.
            On Error GoTo ExitSub
            If FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtDestPath.Text = GetUNCPath(FileDialog.FileName)
ExitSub:
        Else
            ' An empty return leaves the field unchanged.
            szBrowsed = BrowseDirectoriesOnly.BrowseForFolder(Me, My.Resources.S_SELECT_A_FOLDER, txtDestPath.Text)
            If Len(szBrowsed) > 0 Then
                txtDestPath.Text = szBrowsed
                ' Strips one trailing backslash, so "D:\Out\" becomes "D:\Out"; a drive root "C:\"
                ' keeps it, as "C:" would mean the drive's current folder.
                If Strings.Right(txtDestPath.Text, 1) = "\" And Len(txtDestPath.Text) > 3 Then txtDestPath.Text = Strings.Left(txtDestPath.Text, Len(txtDestPath.Text) - 1)
                txtDestPath.Text = GetUNCPath(txtDestPath.Text)
            End If
        End If
	End Sub
	
	''' <summary>
	''' Checks run in a fixed order: non-blank paths, then mode-specific existence and folder
	''' creation, then extension, then the watched-folder rule. The first failure shows a message
	''' and returns with the form still open.
	''' </summary>
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Dim i As Short

        ' The trimmed text is written back, so later checks and the copy to frmExplorer use the
        ' trimmed values.
        txtSrcPath.Text = Trim(txtSrcPath.Text)
        txtDestPath.Text = Trim(txtDestPath.Text)

        If Len(txtSrcPath.Text) = 0 Then
            MsgBox(My.Resources.S_SOURCE_PATH_CANNOT_BE_BLANK, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
            txtSrcPath.Focus()
            Exit Sub
        ElseIf Len(txtDestPath.Text) = 0 Then
            MsgBox(My.Resources.S_DESTINATION_PATH_CANNOT_BE_BLANK, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
            txtDestPath.Focus()
            Exit Sub
        End If
        ' Here the mode comes from the source label, not the caption used by the browse buttons.
        If InStr(1, lblSource.Text, "folder", CompareMethod.Text) > 0 Then
            If Not (System.IO.Directory.Exists(txtSrcPath.Text)) Then
                MsgBox(My.Resources.S_SOURCE_DOES_NOT_EXIST, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
                Exit Sub
            End If
            If Not (System.IO.Directory.Exists(txtDestPath.Text)) Then
                Dim Result As Short
                Result = MsgBox(My.Resources.S_PROMPT_CREATE_DESTINATION_FOLDER, _
                                MsgBoxStyle.Question + MsgBoxStyle.OkCancel, My.Resources.S_CREATE_NEW_FOLDER_Q)
                If Result = MsgBoxResult.Ok Then
                    ' A return of 0 counts as failure; the file-mode branch below instead checks
                    ' whether the folder exists after the call.
                    If CreateNestedFolder(txtDestPath.Text) = 0 Then
                        MsgBox(My.Resources.S_COULD_NOT_CREATE_FOLDER, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Resources.S_ERROR)
                        Exit Sub
                    End If
                Else
                    txtDestPath.Focus()
                    Exit Sub
                End If
            End If
        Else 'check destination
            If Not (FileIO.FileSystem.FileExists(txtSrcPath.Text)) Then
                MsgBox(My.Resources.S_SOURCE_FILE_DOES_NOT_EXIST, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
                Exit Sub
            End If
            Dim sDestinationPath As String
            ' Only the parent folder of the output file is checked, for example "D:\out" for
            ' "D:\out\a.pdf".
            ' A drive root has no parent and is its own folder.
            sDestinationPath = txtDestPath.Text
            ' GetParent is Nothing for a drive root, and then the path itself is tested as the
            ' folder.
            If Not System.IO.Directory.GetParent(txtDestPath.Text) Is Nothing Then sDestinationPath = System.IO.Directory.GetParent(txtDestPath.Text).FullName
            If Not (System.IO.Directory.Exists(sDestinationPath)) Then
                Dim Result As Short
                Result = MsgBox(My.Resources.S_PROMPT_CREATE_DESTINATION_FOLDER, _
                                                    MsgBoxStyle.Question + MsgBoxStyle.OkCancel, My.Resources.S_CREATE_NEW_FOLDER_Q)
                If Result = MsgBoxResult.Ok Then
                    CreateNestedFolder(sDestinationPath)
                    If Not (System.IO.Directory.Exists(sDestinationPath)) Then
                        MsgBox(My.Resources.S_COULD_NOT_CREATE_FOLDER, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Resources.S_ERROR)
                        Exit Sub
                    End If
                Else
                    txtDestPath.Focus()
                    Exit Sub
                End If
            End If
            If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then
                ' Lower-cased comparison of the last four characters, so "OUT.PDF" passes and
                ' "out.pdfx" fails.
                If LCase(Strings.Right(txtDestPath.Text, 4)) <> ".pdf" Then
                    MsgBox(My.Resources.S_INVALID_DESTINATION_FILE_TYPE, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
                    txtDestPath.Focus()
                    Exit Sub
                End If
            ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then

                Dim bIsOK As Boolean, sExt As String
                bIsOK = False
                For i = 1 To DecompressionFormats.Formats.Count
                    sExt = "." & DecompressionFormats.Formats.Item(i).extension
                    If (LCase(Strings.Right(txtDestPath.Text, 4)) = sExt) Then
                        bIsOK = True
                        Exit For
                    End If
                Next i
                If LCase(Strings.Right(txtDestPath.Text, 5)) = ".tiff" Or LCase(Strings.Right(txtDestPath.Text, 4)) = ".jpe" Or LCase(Strings.Right(txtDestPath.Text, 5)) = ".jpeg" Then bIsOK = True

                If bIsOK = False Then
                    MsgBox(My.Resources.S_INVALID_DESTINATION_FILE_TYPE, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
                    txtDestPath.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' Without Option Compare Text this is a binary, case-sensitive comparison, so "C:\In" and
        ' "c:\in" count as different paths.
        If (UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_WATCHED_FOLDER) And (txtSrcPath.Text = txtDestPath.Text) Then
            MsgBox(My.Resources.S_SOURCE_AND_DESTINATION_SAME, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Resources.S_INPUT_ERROR)
            txtDestPath.Focus()
            Exit Sub
        End If

        ' This is the only place the edited paths reach frmExplorer.
        frmExplorer.txtSrcPath.Text = txtSrcPath.Text
        frmExplorer.txtDestPath.Text = txtDestPath.Text

        Me.Close()

    End Sub

    ''' <summary>
    ''' An empty or nonexistent source path falls to folder mode, so txtSrcPath must be set before
    ''' this call.
    ''' </summary>
    Public Sub SetFormProperties()

        If Microsoft.VisualBasic.FileIO.FileSystem.FileExists(txtSrcPath.Text) Then
            'Set as file
            lblSource.Text = My.Resources.S_SOURCE_FILE
            lblDestination.Text = My.Resources.S_DESTINATION_FILE
            Me.Text = My.Resources.S_FILE_PROPERTIES
        Else
            'Set as folder
            lblSource.Text = My.Resources.S_SOURCE_FOLDER
            lblDestination.Text = My.Resources.S_DESTINATION_FOLDER
            Me.Text = My.Resources.S_FOLDER_PROPERTIES
        End If

    End Sub

	''' <summary>
	''' In file mode, choosing a source also proposes a destination: the source name with its
	''' extension changed to pdf for compression, or to tif for any other operation.
	''' </summary>
	Private Sub btnSrcBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSrcBrowse.Click
        Dim sBrowseFolder, sDestFileName As String
        Dim fileFormat As clsCVFileFormat
        Dim bRenamed As Boolean

        If InStr(1, Me.Text, "file", CompareMethod.Text) > 0 Then
            If (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS) Then
                ' The first filter entry groups several image types and PDF. The per-format
                ' entries follow from index 1, and "All Files" comes last.
                FileDialog.Filter = My.Resources.S_FTYPE_IMAGE_FILES & "|*.tif;*.tiff;*.pdf;*.jpg;*.bmp"
                Dim i As Short
                For i = 1 To CompressionFormats.Formats.Count
                    fileFormat = CompressionFormats.Formats.Item(i)
                    FileDialog.Filter = FileDialog.Filter & "|" & fileFormat.displayName & _
                        " files|*." & fileFormat.extension
                Next i
                FileDialog.Filter = FileDialog.Filter & "|All Files|*.*"
            ElseIf (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS) Then
                FileDialog.Filter = My.Resources.S_FTYPE_PDF_FILES & "|*.pdf"
                FileDialog.DefaultExt = ".pdf"
            End If
            ' Unlike the destination dialog, the source file has to exist.
            FileDialog.CheckFileExists = True
            FileDialog.Multiselect = False
            FileDialog.FileName = TrimWhitespace(txtSrcPath.Text)
            On Error GoTo ExitSub
            ' Fills in the paths only when a name was chosen (not on Cancel) and exists as a file.
            If FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso FileIO.FileSystem.FileExists(FileDialog.FileName) Then
                txtSrcPath.Text = GetUNCPath(FileDialog.FileName)
                sDestFileName = txtSrcPath.Text
                If (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS) Then
                    bRenamed = MainModule.ChangeFileExtension(sDestFileName, "pdf", True)
                Else
                    bRenamed = MainModule.ChangeFileExtension(sDestFileName, "tif", True)
                End If
                ' The destination is replaced only when ChangeFileExtension returns True;
                ' otherwise the old destination stays.
                If (bRenamed) Then txtDestPath.Text = GetUNCPath(sDestFileName)
            End If

ExitSub:
        Else
            sBrowseFolder = BrowseDirectoriesOnly.BrowseForFolder(Me, My.Resources.S_SELECT_A_FOLDER, txtSrcPath.Text)
            If Len(sBrowseFolder) > 0 Then
                txtSrcPath.Text = sBrowseFolder
                ' Same trailing-backslash rule as the destination picker, which keeps drive roots
                ' such as "C:\" intact.
                If Strings.Right(txtSrcPath.Text, 1) = "\" And Len(txtSrcPath.Text) > 3 Then txtSrcPath.Text = Strings.Left(txtSrcPath.Text, Len(txtSrcPath.Text) - 1)
                txtSrcPath.Text = GetUNCPath(txtSrcPath.Text)
            End If
        End If
    End Sub
	
	''' <summary>
	''' RestoreDirectory makes the dialog put the process's current directory back after it closes.
	''' </summary>
	Private Sub frmFolderProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FileDialog.ShowReadOnly = False
        FileDialog.RestoreDirectory = True
    End Sub
End Class
