Imports CVFileNaming.FileNamer

Public Partial Class StatusForm

#Region "Constants"
    ''' <summary>
    ''' This value is compared with WParam of WM_NOTIFY to mark a finished page, so the sender must
    ''' post exactly this value.
    ''' </summary>
    Const WPARAM_PAGE_COMPLETED = &H1183514UI
    Const WM_NOTIFY = &H4EUI
#End Region

#Region "Form event handlers"
    Private Sub StatusForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' btnOK starts disabled in the designer, so a close asks for confirmation until the button
        ' is enabled; after that the form closes quietly.
        If btnOK.Enabled = False Then
            Dim sMsg As String
            If operationType = OperationTypeSpecifier.ACTION_COMPRESS Then
                sMsg = "Are you sure you want to interrupt the compression?"
            Else
                sMsg = "Are you sure you want to interrupt the decompression?"
            End If
            ' Answering Yes runs End, which stops the whole process at once, including any worker
            ' thread, without running Finally blocks or Dispose.
            Dim retval As MsgBoxResult = MsgBox(sMsg, MsgBoxStyle.YesNo, "Interrupt processing?")
            If retval = MsgBoxResult.Yes Then
                ' Yes - get out of the thread and free all resources
                End ' Interruption :) - could free resources gracefully though...
            Else
                ' No - leave the form in place if the user wishes to continue
                e.Cancel = True  ' stops form closing
            End If
        End If    ' If cant close quietly
    End Sub
#End Region

#Region "Processing"
    Private OperationThread As Threading.Thread

    Private Sub StatusForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This name is used as the title of every message box below.
        strProgramName = IO.Path.GetFileName(Application.ExecutablePath)  ' Get short form of raw filename
        ' Parse command line for operation + input filename
        Dim params As String()
        params = Environment.GetCommandLineArgs()  ' Retrieve command line args -> what operation, input filename
        ' Element 0 is the program path, so the flag and file are elements 1 and 2; any further
        ' arguments are ignored.
        If params.Length < 3 Then
            MsgBox("Insufficient paramaters passed.  This program is not meant to be invoked directly.", MsgBoxStyle.Exclamation, strProgramName)
            End    ' Exit if problems with startup
        End If
        ' Determine whether to compress or decompress
        Dim tempStr As String
        tempStr = params(1)         ' Check 2nd item - should be -c or -d
        If tempStr = "/c" OrElse tempStr = "-c" Then
            operationType = OperationTypeSpecifier.ACTION_COMPRESS
            lblOperation.Text = "Compressing"
        ElseIf tempStr = "/d" OrElse tempStr = "-d" Then
            operationType = OperationTypeSpecifier.ACTION_DECOMPRESS
            lblOperation.Text = "Decompressing"
        Else
            MsgBox("Invalid paramaters passed.  This program is not meant to be invoked directly.", MsgBoxStyle.Exclamation, strProgramName)
            End    ' Exit if problems with startup
        End If
        strInputFilename = params(2)    ' Check 3rd item = input filename
        ' File.Exists is also False for a directory or an unreadable path.
        If Not IO.File.Exists(strInputFilename) Then
            MsgBox("The specified input file does not exist.", MsgBoxStyle.Exclamation, strProgramName)
            End    ' Exit if problems with startup
        End If
        ' Set form control to show filename
        lblFilename.Text = strInputFilename
        ' Reset current page pointer
        iCurrentPage = 1
        ' Look in local machine for the software
        Dim tempPath As String
        ' CurrentVersion names a subkey under the product key; ProgramDir is read from that
        ' subkey.
        tempPath = RegAccess.QueryValue(&H80000002, _
                                          "Software\SolneLin Technologies\PdfCompressor DeskTop", _
                                          "CurrentVersion")     ' Retrieve value from registry (HKEY_LOCAL_MACHINE)
        If tempPath = "" Then ' If unable to find it, get out
            End    ' Exit if problems with startup
        Else    ' did find software - set path of main registry key (to multi-subkey structure)
            strMainRegKey = "Software\SolneLin Technologies\PdfCompressor DeskTop\" & tempPath
        End If ' length of path is not zero?  Did find software?
        strPdfCompressorPath = RegAccess.QueryValue(&H80000002, _
                          strMainRegKey, _
                          "ProgramDir")     ' Retrieve value from registry
        If strPdfCompressorPath = "" Then   ' Check return path
            MsgBox("The PdfCompressor installation is damaged.  Please reinstall the software.", MsgBoxStyle.Critical, strProgramName)
            End
        Else
            strHostidDisplayer = IO.Path.Combine(strPdfCompressorPath, "hostid.exe")
            If IO.File.Exists(strHostidDisplayer) Then
                System.Diagnostics.Process.Start(strHostidDisplayer)
            Else
                MsgBox("License not found - cannot process file.", MsgBoxStyle.Critical, strProgramName)
            End If
            End
        End If
        ' Start the processing thread
        objMainForm = Me
        If operationType = OperationTypeSpecifier.ACTION_DECOMPRESS Then
            OperationThread = New Threading.Thread(AddressOf DecompressFile)
        Else
            OperationThread = New Threading.Thread(AddressOf CompressFile)
        End If
        OperationThread.Start()
    End Sub
#End Region

#Region "Message processing/display"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Custom message processing in the window message-handler loop.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' Listen for operating system messages.
        Select Case m.Msg
            ' Message 0 is consumed here and is not passed to the base handler.
            Case 0
            Case WM_NOTIFY ' PAG_COMPLETED
                ' Every WM_NOTIFY is handled here and never reaches the base handler; only the
                ' page marker in WParam changes the display.
                If m.WParam <> CType(WPARAM_PAGE_COMPLETED, IntPtr) Then
                    ' Do nothing
                Else
                    ' Page done
                    ProgressBar1.Increment(1)       ' Update progress indicator with each page completed
                    ' iCurrentPage starts at 1 in Load, so each notice shows the next page. With 3
                    ' pages the notices show "Page 2 of 3", then "Page 3 of 3", then "Completed".
                    If iCurrentPage < iNumPages Then
                        iCurrentPage += 1                       ' Increment page #
                        lblStatus.Text = String.Format("Page {0} of {1}", iCurrentPage, iNumPages)   ' Update status info
                    Else    ' Done all pages
                        lblStatus.Text = "Completed"     ' Update status info
                    End If  ' More pages left?
                End If  ' Which type of PDF message?
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' End stops the process rather than just closing the form.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        End
    End Sub
End Class

#Region "ENUM declarations"
Public Enum OperationTypeSpecifier
    ACTION_COMPRESS
    ACTION_DECOMPRESS
End Enum
#End Region

Friend Delegate Sub SetTextCallback(ByVal text As String, ByVal bError As Boolean)
Friend Delegate Sub SetProgressBarMaxCallback(ByVal val As UInt32)
Friend Delegate Sub FillProgressBarCallback()
Friend Delegate Sub IncrementProgressBarCallback(ByVal val As UInt32)
Friend Delegate Sub ResetProgressBarCallback()
Friend Delegate Sub EnableOKButtonCallback()
