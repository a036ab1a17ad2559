' Dialog for viewing and changing the three log-file settings held in the shared LogFiles object:
' batch errors, batch auditing and watched folder. Load copies the stored values into the controls
' and sets up the shared FileDialog. Each checkbox handler enables or disables its section's
' controls and fills in a default file name in the user settings folder. The browse buttons
' prefill and show FileDialog, and OK validates each section and writes it back before closing,
' while Cancel closes without writing anything.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Friend Class LogfileSettingsForm
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Prefills the dialog with the current file if it exists, otherwise with audit.log in the user
	''' settings folder. Whatever FileName holds after the dialog closes goes into the text box,
	''' including the prefilled name when the user cancels.
	''' </summary>
	Private Sub btnAuditLogFileBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAuditLogFileBrowse.Click
		
    txtAuditLogFile.Text = Trim(txtAuditLogFile.Text)
    If FileSystem.FileExists(txtAuditLogFile.Text) Then
        ' GetFullPath resolves a relative entry against the process's current directory.
        FileDialog.FileName = Path.GetFullPath(txtAuditLogFile.Text)
      Else
        FileDialog.FileName = ProgramSettings.GetUserSettingsFolder & "\audit.log"
    End If
		
		FileDialog.ShowDialog()
		
		txtAuditLogFile.Text = FileDialog.FileName
		
	End Sub
	
	''' <summary>
	''' Same pattern as the audit browse button, with batcherr.log as the default name.
	''' </summary>
	Private Sub btnBatchErrorFileBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBatchErrorFileBrowse.Click
		
        txtBatchErrorFile.Text = Trim(txtBatchErrorFile.Text)
        If FileSystem.FileExists(txtBatchErrorFile.Text) Then
            FileDialog.FileName = Path.GetFullPath(txtBatchErrorFile.Text)
        Else
            FileDialog.FileName = ProgramSettings.GetUserSettingsFolder & "\batcherr.log"
        End If
		
		FileDialog.ShowDialog()
		
		txtBatchErrorFile.Text = FileDialog.FileName
		
	End Sub
	
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		
		Me.Close()
		
	End Sub

	''' <summary>
	''' HelpNamespace is set in Load, so this handler relies on Load having run first.
	''' </summary>
	Private Sub btnHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelp.Click
        'change html file for changed form
        Dim StartNode As String = "logfile.html"
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace.ToString, StartNode)
	End Sub
	
	''' <summary>
	''' Trims the entries, then checks and stores the sections one at a time in the order batch
	''' errors, audit, watched folder. An early Exit Sub keeps the form open, but any section stored
	''' before the failing check stays changed.
	''' </summary>
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		
		txtBatchErrorFile.Text = Trim(txtBatchErrorFile.Text)
		txtAuditLogFile.Text = Trim(txtAuditLogFile.Text)
		txtWFLogFile.Text = Trim(txtWFLogFile.Text)
		txtAuditClientCode.Text = Trim(txtAuditClientCode.Text)
		
		If chkBatchErrorLog.CheckState = CheckState.Checked Then
            ' Only the containing folder has to exist. The log file itself may be missing, for
            ' example C:\Logs\batcherr.log passes whenever C:\Logs exists.
            If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(txtBatchErrorFile.Text)) Then
                MsgBox(My.Resources.S_BATCH_ERROR_LOG_PATH_NONEXISTENT, MsgBoxStyle.Exclamation, My.Resources.S_INPUT_ERROR)
                Exit Sub
            End If
            LogFiles.BatchErrors.useLog = True
            LogFiles.BatchErrors.filename = txtBatchErrorFile.Text
        Else
            LogFiles.BatchErrors.useLog = False
            ' A disabled log is stored with an empty filename, so Load shows an empty box and the
            ' checkbox handler fills in the default the next time it is ticked.
            LogFiles.BatchErrors.filename = ""
        End If

        If chkAuditLog.CheckState = CheckState.Checked Then
            If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(txtAuditLogFile.Text)) Then
                MsgBox(My.Resources.S_AUDIT_LOG_PATH_NONEXISTENT, MsgBoxStyle.Exclamation, My.Resources.S_INPUT_ERROR)
                Exit Sub
            End If
            LogFiles.BatchAuditing.useLog = True
            LogFiles.BatchAuditing.filename = txtAuditLogFile.Text
            LogFiles.BatchAuditing.clientCode = txtAuditClientCode.Text
            ' The comparison yields a Boolean, which becomes the stored flag.
            LogFiles.BatchAuditing.insertBates = chkInsertBates.CheckState = CheckState.Checked
        Else
            LogFiles.BatchAuditing.useLog = False
            LogFiles.BatchAuditing.filename = ""
            LogFiles.BatchAuditing.clientCode = ""
            LogFiles.BatchAuditing.insertBates = False
        End If

        If chkWFLogFile.CheckState = CheckState.Checked Then
            If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(txtWFLogFile.Text)) Then
                MsgBox(My.Resources.S_WATCHED_FOLDER_LOG_PATH_NONEXISTENT, MsgBoxStyle.Exclamation, My.Resources.S_INPUT_ERROR)
                Exit Sub
            End If
            LogFiles.WatchedFolder.useLog = True
            LogFiles.WatchedFolder.filename = txtWFLogFile.Text
        Else
            LogFiles.WatchedFolder.useLog = False
            LogFiles.WatchedFolder.filename = ""
        End If

        ' The single Append checkbox sets all three logs alike. This matches Load, which reads the
        ' value back from BatchErrors alone.
        LogFiles.BatchErrors.append = chkAppend.CheckState = CheckState.Checked
        LogFiles.BatchAuditing.append = chkAppend.CheckState = CheckState.Checked
		LogFiles.WatchedFolder.append = chkAppend.CheckState = CheckState.Checked
		
		Me.Close()
		
	End Sub

    ''' <summary>
    ''' Same pattern as the audit browse button, with watchedfolder.log as the default name.
    ''' </summary>
    Private Sub btnWFLogFileBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnWFLogFileBrowse.Click

        txtWFLogFile.Text = Trim(txtWFLogFile.Text)
        If FileSystem.FileExists(txtWFLogFile.Text) Then
            FileDialog.FileName = Path.GetFullPath(txtWFLogFile.Text)
        Else
            FileDialog.FileName = ProgramSettings.GetUserSettingsFolder() & "\watchedfolder.log"
        End If

        FileDialog.ShowDialog()

        txtWFLogFile.Text = FileDialog.FileName

    End Sub
	
    ''' <summary>
    ''' Also fires while Load sets CheckState, whenever the loaded value differs from the designer's
    ''' initial state. In that case the default name it fills in is then overwritten by Load's own
    ''' text assignment.
    ''' </summary>
    Private Sub chkAuditLog_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAuditLog.CheckStateChanged
        If chkAuditLog.CheckState = CheckState.Checked Then
            lblAuditLogFilename.Enabled = True
            txtAuditLogFile.Enabled = True
            btnAuditLogFileBrowse.Enabled = True
            lblAuditClientCode.Enabled = True
            txtAuditClientCode.Enabled = True
            chkInsertBates.Enabled = True
        Else
            lblAuditLogFilename.Enabled = False
            txtAuditLogFile.Enabled = False
            btnAuditLogFileBrowse.Enabled = False
            lblAuditClientCode.Enabled = False
            txtAuditClientCode.Enabled = False
            chkInsertBates.Enabled = False
        End If
        'fill in a file name if one doesn't exist - won't be updated later
        If Trim(txtAuditLogFile.Text) = "" Then txtAuditLogFile.Text = ProgramSettings.GetUserSettingsFolder() & "\audit.log"
    End Sub
	
	''' <summary>
	''' Toggles only the batch-error label, box and button. The default name is filled even when the
	''' box is being unchecked.
	''' </summary>
	Private Sub chkBatchErrorLog_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBatchErrorLog.CheckStateChanged
		
		If chkBatchErrorLog.CheckState = CheckState.Checked Then
			lblBatchErrorFile.Enabled = True
			txtBatchErrorFile.Enabled = True
			btnBatchErrorFileBrowse.Enabled = True
		Else
			lblBatchErrorFile.Enabled = False
			txtBatchErrorFile.Enabled = False
			btnBatchErrorFileBrowse.Enabled = False
		End If
		
        'fill in a file name if one doesn't exist - won't be updated later
        If Trim(txtBatchErrorFile.Text) = "" Then txtBatchErrorFile.Text = ProgramSettings.GetUserSettingsFolder() & "\batcherr.log"
        
    End Sub
	
    ''' <summary>
    ''' Toggles the watched-folder controls, and fills in the default name in the same way as the
    ''' other two handlers.
    ''' </summary>
    Private Sub chkWFLogFile_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWFLogFile.CheckStateChanged
        If chkWFLogFile.CheckState = CheckState.Checked Then
            lblWFLogFile.Enabled = True
            txtWFLogFile.Enabled = True
            btnWFLogFileBrowse.Enabled = True
        Else
            lblWFLogFile.Enabled = False
            txtWFLogFile.Enabled = False
            btnWFLogFileBrowse.Enabled = False
        End If
        'fill in a file name if one doesn't exist - won't be updated later
        If Trim(txtWFLogFile.Text) = "" Then txtWFLogFile.Text = ProgramSettings.GetUserSettingsFolder() & "\watchedfolder.log"
    End Sub


    ''' <summary>
    ''' Each CheckState is set before its text box. Any default that a fired handler writes is
    ''' therefore replaced by the stored filename, even when that filename is empty.
    ''' </summary>
    Private Sub frmLogfile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        chkBatchErrorLog.CheckState = Bool2Check(LogFiles.BatchErrors.useLog)
        txtBatchErrorFile.Text = LogFiles.BatchErrors.filename
        chkAuditLog.CheckState = Bool2Check(LogFiles.BatchAuditing.useLog)
        txtAuditLogFile.Text = LogFiles.BatchAuditing.filename
        txtAuditClientCode.Text = LogFiles.BatchAuditing.clientCode
        chkInsertBates.CheckState = Bool2Check(LogFiles.BatchAuditing.insertBates)
        chkWFLogFile.CheckState = Bool2Check(LogFiles.WatchedFolder.useLog)
        txtWFLogFile.Text = LogFiles.WatchedFolder.filename
        chkAppend.CheckState = Bool2Check(LogFiles.BatchErrors.append) 'BatchErrors only

        ' The filter string holds description|pattern pairs, giving two choices: *.log files and
        ' all files.
        FileDialog.Filter = My.Resources.S_FTYPE_LOG_FILES & " (*.log)|*.log|" & My.Resources.S_FTYPE_ALL_FILES & " (*.*)|*.*"
        FileDialog.ShowReadOnly = False
        ' Only the chosen folder must exist, which matches the folder check done in OK.
        FileDialog.CheckPathExists = True
        FileDialog.Multiselect = False
        ' Restores the current directory after the dialog closes, so later GetFullPath calls in
        ' the browse handlers still resolve against the same base.
        FileDialog.RestoreDirectory = True

        HelpProvider1.HelpNamespace = My.Resources.S_HELP_FILE_PATH

        ' Makes the help button open a topic, the mode that ShowHelp in btnHelp_Click uses with
        ' logfile.html.
        HelpProvider1.SetHelpNavigator(btnHelp, HelpNavigator.Topic)
    End Sub
End Class
