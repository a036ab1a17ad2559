' Runs a progress window that starts one background thread for a folder job, a file decompression
' or a file compression, chosen from the source path and the operation type. The thread reports
' progress by posting WM_NOTIFY messages with the page-completed wParam. WndProc then advances the
' page counter, the progress bar and the status label. Closing is refused until bAllowClose is
' set, and with a watcher present the user must confirm before it is disposed.
Imports System.Threading

Public Class CompressionProgressForm

    Const WPARAM_PAGE_COMPLETED As UInteger = &H1183514
    Const WM_NOTIFY As UInteger = &H4E

    ''' <summary>
    ''' Load sets this to False, and while it is False every close attempt, including the OK button,
    ''' is cancelled.
    ''' </summary>
    Public bAllowClose As Boolean
    ''' <summary>The watch on the source folder of this window's watched-folder job; Nothing when it does not watch.</summary>
    Public Watcher As System.IO.FileSystemWatcher

    Private Sub CompressionProgressForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bAllowClose = False Then
            e.Cancel = True
        ElseIf Watcher IsNot Nothing Then
            ' closing ends its watched-folder job
            If MsgBox(My.Resources.S_KILL_PROCESS_Q, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, My.Resources.S_QUESTION) = MsgBoxResult.Yes Then
                Watcher.Dispose()
                Watcher = Nothing
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub CompressionProgressForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bAllowClose = False
        Me.DoubleBuffered = True

        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            Me.Text = "Decompressing"
            lblOperation.Text = "Decompressing"
        Else
            Me.Text = "Compressing"
            lblOperation.Text = "Compressing"
        End If


        lblFilename.Text = frmExplorer.txtSrcPath.Text
        lblStatus.Text = String.Format("Page {0} of {1}", 1, frmExplorer.GetNPages())

        ' An existing directory picks the folder job whatever the operation type, and only a
        ' non-directory path is split by operation type.
        If System.IO.Directory.Exists(Trim(frmExplorer.txtSrcPath.Text)) Then
            OperationThread = New Thread(AddressOf RunFolderJob)
        ElseIf (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS) Then
            OperationThread = New Thread(AddressOf DecompressFile)
        Else
            OperationThread = New Thread(AddressOf CompressFile)
        End If


        OperationThread.Start()

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' A message numbered 0 is dropped without reaching the base handler.
        If m.Msg = 0 Then
            Return
        End If

        Select Case m.Msg

            Case WM_NOTIFY

                ' Every WM_NOTIFY is kept from the base handler, even when wParam is not the
                ' page-completed value.
                If m.WParam = WPARAM_PAGE_COMPLETED Then
                    ' With 3 pages and current page 1, two notifications step the bar to 2 and
                    ' then 3, and a third shows Completed without incrementing.
                    If frmExplorer.GetCurrentPage() < frmExplorer.GetNPages() Then
                        frmExplorer.IncrementCurrentPage()
                        ProgressBar1.Value = frmExplorer.GetCurrentPage()
                        lblStatus.Text = String.Format("Page {0} of {1}", frmExplorer.GetCurrentPage(), frmExplorer.GetNPages())
                        Me.Refresh()
                        If frmExplorer.GetCurrentPage() < frmExplorer.GetNPages() Then
                        End If
                    Else
                        lblStatus.Text = "Completed"
                    End If

                End If
            Case Else
                MyBase.WndProc(m)

        End Select

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
