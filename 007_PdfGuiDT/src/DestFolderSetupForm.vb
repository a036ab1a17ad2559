' Modal dialog that asks where compressed or decompressed output should go. SetSource must be
' called first: it stores the trimmed source path without trailing backslashes and sets the
' instruction text, and both the Browse and OK handlers compare against that stored path. Browse
' offers a file dialog when the source is an existing file and a folder browser otherwise, and
' passes the choice through GetUNCPath. The caller reads txtDestPath.Text after the form hides,
' and its Tag is "CANCELED" after Cancel or "" after a valid OK.
Option Strict Off
Option Explicit On
Friend Class DestFolderSetupForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalised source path used for the existence test in btnBrowse_Click and the equality test
    ''' in btnOK_Click.
    ''' </summary>
    Private m_source As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBrowse.Click


        ' An existing file source gets a file dialog prefilled with the current destination; any
        ' other source gets a folder browser.
        If Microsoft.VisualBasic.FileIO.FileSystem.FileExists(m_source) Then

            FileDialog.FileName = txtDestPath.Text
            FileDialog.ShowDialog()

            txtDestPath.Text = GetUNCPath(FileDialog.FileName)
        Else
            Dim strpath As String

            strpath = BrowseDirectoriesOnly.BrowseForFolder(Me, My.Resources.S_SELECT_A_FOLDER, txtDestPath.Text)

            If Len(strpath) > 0 Then
                txtDestPath.Text = strpath
                ' One trailing backslash is removed, e.g. "D:\out\" becomes "D:\out".
                If Strings.Right(txtDestPath.Text, 1) = "\" Then txtDestPath.Text = Strings.Left(txtDestPath.Text, Len(txtDestPath.Text) - 1)
                txtDestPath.Text = GetUNCPath(txtDestPath.Text)
            End If
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        txtDestPath.Tag = "CANCELED"
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        txtDestPath.Tag = ""

        txtDestPath.Text = Trim(txtDestPath.Text)
        ' Every trailing backslash is removed, e.g. "C:\in\\" becomes "C:\in", matching how
        ' SetSource normalises m_source.
        Do While Strings.Right(txtDestPath.Text, 1) = "\"
            txtDestPath.Text = Strings.Left(txtDestPath.Text, Len(txtDestPath.Text) - 1)
        Loop

        ' Watched-folder jobs may not write into their source folder (case-insensitive), and an
        ' empty path is refused; both errors keep the form open.
        If (UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_WATCHED_FOLDER) And (LCase(txtDestPath.Text) = LCase(m_source)) Then
            MsgBox(My.Resources.S_DESTINATION_FOLDER_MUST_BE_DIFFERENT, MsgBoxStyle.Exclamation, My.Resources.S_INPUT_ERROR)
            txtDestPath.Focus()
        ElseIf Len(txtDestPath.Text) = 0 Then
            MsgBox(My.Resources.S_MUST_SPECIFY_PATH, MsgBoxStyle.Exclamation, My.Resources.S_INPUT_ERROR)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK ' ends the modal loop under Mono too
            Me.Hide()
        End If
    End Sub

    Private Sub frmDestFolderSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' File dialog setup: PDF or all files, one selection, and no existence check so a new file
        ' name can be entered.
        FileDialog.FileName = txtDestPath.Text
        FileDialog.Filter = My.Resources.S_FTYPE_PDF_FILES & " (*.pdf)|*.pdf|" & My.Resources.S_FTYPE_ALL_FILES & " (*.*)|*.*"
        FileDialog.ShowReadOnly = False
        FileDialog.Multiselect = False
        FileDialog.ValidateNames = True
        FileDialog.CheckFileExists = False
        FileDialog.RestoreDirectory = True

    End Sub

    ' Stores a reference to the file or directory that
    ' will be processed
    Public Sub SetSource(ByRef src As String)
        m_source = Trim(src)
        Do While Strings.Right(m_source, 1) = "\"
            m_source = Strings.Left(m_source, Len(m_source) - 1)
        Loop

        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then
            lblInstructions.Text = My.Resources.S_SELECT_PATH_COMPRESSED
        Else
            lblInstructions.Text = My.Resources.S_SELECT_PATH_DECOMPRESSED
        End If
    End Sub
End Class
