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
End Module

''' <summary>The program's compression walkthrough, its panels entered and left as the main window does.</summary>
Friend Module Walkthrough
    ''' <summary>
    ''' Starts the main window (StartMainWindow), runs prepare on the settings it loaded, presses
    ''' Full Options for a batch compression, runs check, then closes the window.
    ''' </summary>
    Sub InCompressionWalkthrough(ByVal programDir As String, ByVal prepare As Action, ByVal check As Action)
        GuiThread.Run(
            Sub()
                MainModule.ProgramDir = programDir
                GuiThread.WhenRunning(
                    Sub()
                        UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
                        UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_BATCH_RUN
                        prepare()
                        frmStartup.btnFullOptions.PerformClick()
                        check()
                    End Sub,
                    Sub() fMainForm.Close(),
                    AddressOf StartMainWindow)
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

    ''' <summary>Clicks the box as a user does: Mono raises CheckStateChanged only then.</summary>
    Sub Click(ByVal box As CheckBox)
        Assert.True(box.Enabled, box.Name)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
    End Sub
End Module
