''' <summary>
''' Each helper checks the form's InvokeRequired (the job starts in Load, before the child
''' controls' handles exist) and, off the UI thread, re-invokes itself through Control.Invoke,
''' which blocks the worker until the UI thread has run it.
''' </summary>
Module ProgressFormDelegates

#Region "Delegates"

    ''' <summary>
    ''' Each delegate's signature matches exactly one helper below, so that helper can wrap itself
    ''' with AddressOf and hand itself to Invoke.
    ''' </summary>
    Delegate Sub RefreshProgressFormCallback()
    Delegate Sub ResetProgressBarCallback()
    Delegate Sub SetProgressBarMaxCallback(ByVal val As UInt32)
    Delegate Sub IncrementProgressBarCallback(ByVal val As UInt32)
    Delegate Sub HideProgressFormCallback()
    Delegate Sub EnableProgressFormCloseCallback()
    Delegate Sub FillProgressBarCallback()
    Delegate Sub SetTextCallback([text] As [String], ByVal bError As Boolean)
    Delegate Sub SetFileNameCallback(ByVal text As String)

    Delegate Function SetViewerPageCallback(ByVal val As UInt32, ByVal bHiRes As Boolean) As Boolean

#End Region

#Region "Set Text In Output Window"

    ''' <summary>
    ''' A true bError adds an "ERROR: " prefix and turns the label red. A false one resets the
    ''' colour to black, so a normal message clears a previous error's colour.
    ''' </summary>
    Public Sub SetStatusText(ByVal text As String, ByVal bError As Boolean)
        If frmProgress.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetStatusText)
            ' The argument array must list text and bError in the delegate's parameter order,
            ' because Invoke passes them on by position.
            frmProgress.Invoke(d, New Object() {text, bError})
        Else
            If (bError) Then
                frmProgress.lblStatus.Text = String.Format("ERROR: {0}", text)
                frmProgress.lblStatus.ForeColor = System.Drawing.Color.Red
            Else
                frmProgress.lblStatus.Text = [text]
                frmProgress.lblStatus.ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub

    ''' <summary>The file a folder job works on.</summary>
    Public Sub SetProgressFileName(ByVal text As String)
        If frmProgress.InvokeRequired Then
            Dim d As New SetFileNameCallback(AddressOf SetProgressFileName)
            frmProgress.Invoke(d, New Object() {text})
        Else
            frmProgress.lblFilename.Text = text
        End If
    End Sub

#End Region

#Region "Output Window UI Access"

    Sub RefreshProgressWindow()
        If frmProgress.InvokeRequired Then
            Dim d As New RefreshProgressFormCallback(AddressOf RefreshProgressWindow)
            frmProgress.Invoke(d, New Object() {})
        Else
            frmProgress.Refresh()
        End If
    End Sub

    Public Sub SetProgressBarMax(ByVal val As UInt32)
        If frmProgress.InvokeRequired Then
            Dim d As New SetProgressBarMaxCallback(AddressOf SetProgressBarMax)
            frmProgress.Invoke(d, New Object() {val})
        Else
            ' CInt throws OverflowException for a value above Int32.MaxValue, so callers must keep
            ' val within Int32 range even though the parameter is UInt32.
            frmProgress.ProgressBar1.Maximum = CInt(val)
        End If
    End Sub

    Public Sub IncrementProgressBar(ByVal val As UInt32)
        If frmProgress.InvokeRequired Then
            Dim d As New IncrementProgressBarCallback(AddressOf IncrementProgressBar)
            frmProgress.Invoke(d, New Object() {val})
        Else
            ' The ProgressBar clamps Increment at Maximum. For example, with Maximum 10 and Value
            ' 8, Increment(5) leaves Value at 10.
            frmProgress.ProgressBar1.Increment(CInt(val))
        End If
    End Sub

    Public Sub ResetProgressBar()
        If frmProgress.InvokeRequired Then
            Dim d As New ResetProgressBarCallback(AddressOf ResetProgressBar)
            frmProgress.Invoke(d, New Object() {})
        Else
            frmProgress.ProgressBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' ShowProgressForm replaces frmProgress with a new form and does no marshalling. Every other
    ''' progress helper dereferences frmProgress, so this must run first, on the UI thread.
    ''' </summary>
    Public Sub ShowProgressForm()
        frmProgress = New CompressionProgressForm()
        frmProgress.Show()
    End Sub

    Public Sub HideProgressForm()
        If frmProgress.InvokeRequired Then
            Dim d As New HideProgressFormCallback(AddressOf HideProgressForm)
            frmProgress.Invoke(d, New Object() {})
        Else
            ' Close disposes the form, so the helpers cannot use this instance again until
            ' ShowProgressForm creates a new one.
            frmProgress.Close()
        End If
    End Sub

    Public Sub EnableProgressFormClose()
        If frmProgress.InvokeRequired Then
            Dim d As New EnableProgressFormCloseCallback(AddressOf EnableProgressFormClose)
            frmProgress.Invoke(d, New Object() {})
        Else
            'turn on close button
            frmProgress.btnOK.Enabled = True
            ' The OK button and the bAllowClose flag are switched on together, and focus moves to
            ' OK so the user can dismiss the form at once.
            frmProgress.bAllowClose = True
            frmProgress.btnOK.Focus()
        End If
    End Sub

    Public Sub FillProgressBar()
        If frmProgress.InvokeRequired Then
            Dim d As New FillProgressBarCallback(AddressOf FillProgressBar)
            frmProgress.Invoke(d, New Object() {})
        Else
            ' Jumping straight to Maximum shows completion even when the increments did not add up
            ' to the maximum.
            frmProgress.ProgressBar1.Value = frmProgress.ProgressBar1.Maximum
        End If
    End Sub

    Public Function SetViewerPageByProxy(ByVal val As UInt32, ByVal bHiRes As Boolean) As Boolean
        ' This helper marshals to frmExplorer instead of the progress form. Because Invoke blocks,
        ' the worker receives the viewer's Boolean result.
        If frmExplorer.InvokeRequired Then
            Dim d As New SetViewerPageCallback(AddressOf SetViewerPageByProxy)
            Return frmExplorer.Invoke(d, New Object() {val, bHiRes})
        Else
            ' The same Int32 range limit applies here as in SetProgressBarMax.
            Return frmExplorer.SetViewerToPage(CInt(val), bHiRes)
        End If
    End Function

#End Region

End Module
