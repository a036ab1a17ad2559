Imports System.Collections.Concurrent
Imports System.Threading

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
