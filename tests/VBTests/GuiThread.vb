Imports System.Collections.Concurrent
Imports System.Threading
Imports PdfGuiDT
Imports Xunit

' Test classes run one after another: WinForms under Mono does not stand forms on parallel threads.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs WinForms work on one long-lived STA thread, so all forms live on the same thread.</summary>
Friend Module GuiThread
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private worker As Thread

    Sub Run(ByVal body As Action)
        SyncLock work
            If worker Is Nothing Then
                worker = New Thread(Sub()
                                        For Each a As Action In work.GetConsumingEnumerable()
                                            a()
                                        Next
                                    End Sub)
                worker.IsBackground = True
                worker.SetApartmentState(ApartmentState.STA)
                worker.Start()
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim(False)
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         err = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(120000) Then Throw New TimeoutException("GUI thread did not finish")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Calls check once the message loop of the running window runs, then closes form(s).</summary>
    Sub WhenRunning(ByVal check As Action, ByVal close As Action, ByVal start As Action)
        Dim err As Exception = Nothing
        Dim t As New System.Windows.Forms.Timer
        t.Interval = 700
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Try
                                   check()
                               Catch ex As Exception
                                   err = ex
                               End Try
                               close()
                           End Sub
        t.Start()
        start()
        t.Dispose()
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>
    ''' Starts the main window (StartMainWindow), runs body once it runs, then closes the progress and
    ''' main windows; the settings are the program's globals, so the next run starts from defaults.
    ''' </summary>
    Sub InMainWindow(ByVal body As Action)
        Run(Sub() WhenRunning(body,
            Sub()
                If frmProgress IsNot Nothing Then frmProgress.Dispose()
                fMainForm.Close()
                OutputSettings = New cvOutputOptions
                CompressionOptions = New cvCompressionInfo
                CImageProcessingOptions = New cvImageProcessingInfo
                OCROptions = New cvOCRInfo
                DecompressionOptions = New cvDecompressionInfo
                DocumentFeatures = New cvDocumentFeatures
                SecurityOptions = New cvSecurityInfo
                Watermark = New cvWatermarkInfo
                LogFiles = New cvLogFileSettings
                UISettings = New cvUISettings
                FeaturePermissions = New cvFeaturePermissions
            End Sub,
            AddressOf StartMainWindow))
    End Sub

    ''' <summary>Runs open (which returns when the window it shows closes) and, once a window that matches is up, use.</summary>
    Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal open As Action, ByVal use As Action(Of Form))
        Dim err As Exception = Nothing
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(match)
                                 If f Is Nothing Then Return
                                 tmr.Stop()
                                 Try
                                     use(f)
                                 Catch ex As Exception
                                     err = ex
                                 End Try
                                 If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                             End Sub
        tmr.Start()
        open()
        tmr.Dispose()
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Sub WithDialog(Of T As Form)(ByVal open As Action, ByVal use As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, open, Sub(f) use(DirectCast(f, T)))
    End Sub

    ''' <summary>Clicks the button and answers the message box it raises.</summary>
    Sub AnswerPrompt(ByVal button As Button, ByVal answer As DialogResult)
        WhenShown(Function(f) f.GetType().Name.Contains("MessageBox"), Sub() button.PerformClick(),
                  Sub(box) box.DialogResult = answer)
    End Sub
End Module

''' <summary>The program's compression walkthrough, its panels entered and left as the main window does.</summary>
Friend Module Walkthrough
    ''' <summary>
    ''' Starts the main window (StartMainWindow), runs prepare on the settings it loaded, presses
    ''' Full Options for a batch compression, runs check, then closes the window.
    ''' </summary>
    Sub InCompressionWalkthrough(ByVal programDir As String, ByVal prepare As Action, ByVal check As Action)
        MainModule.ProgramDir = programDir
        InMainWindow(
            Sub()
                UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
                UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_BATCH_RUN
                prepare()
                frmStartup.btnFullOptions.PerformClick()
                check()
            End Sub)
    End Sub

    ''' <summary>Enters the panel by its sidebar button (Initialize on entering).</summary>
    Function EnterPanel(Of T As PdfCGuiPanel.PdfCGuiPanel)(ByVal panel As T) As T
        fMainForm.WalkthroughButton(Array.IndexOf(childForms, panel)).PerformClick()
        Assert.Same(panel, fMainForm.childForm)
        Return panel
    End Function

    ''' <summary>Leaves the panel by Next (CheckForm, then ApplyOptions).</summary>
    Sub LeavePanel(ByVal panel As PdfCGuiPanel.PdfCGuiPanel)
        Assert.Same(panel, fMainForm.childForm)
        fMainForm.btnNext.PerformClick()
        Assert.NotSame(panel, fMainForm.childForm)
    End Sub

    ''' <summary>The progress window of the job just started, once it may close (the job has ended).</summary>
    Function WaitForJob() As CompressionProgressForm
        Dim until As Date = Now.AddSeconds(60)
        While Not frmProgress.btnOK.Enabled And Now < until
            Application.DoEvents()
        End While
        OperationThread.Join()
        Return frmProgress
    End Function

    ''' <summary>Options > Input File Types with TIFF and JPEG ticked.</summary>
    Sub ChooseTiffAndJpeg()
        WithDialog(Of CompFileFormatsForm)(AddressOf fMainForm.mnuOptionsFileTypes.PerformClick,
            Sub(types)
                For i As Integer = 0 To types.FileTypeCheckBox.Count - 1
                    types.FileTypeCheckBox(i).Checked = (i = 0 Or i = 2)
                Next
                types.btnOK.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Clicks the box as a user does: Mono raises CheckStateChanged only then.</summary>
    Sub Click(ByVal box As CheckBox)
        Assert.True(box.Enabled, box.Name)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
    End Sub
End Module
