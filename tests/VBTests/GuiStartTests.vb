Imports System.Collections.Concurrent
Imports System.Threading
Imports PdfGuiDT
Imports Xunit

Public Class GuiStartTests
    ''' <summary>
    ''' Runs once before this class's tests. It points XDG_CONFIG_HOME, for the whole process, at a
    ''' temp folder named after the process id, so configuration looked up through that variable
    ''' lands there.
    ''' </summary>
    Shared Sub New()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "guistart-" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
    End Sub

    <Fact>
    Public Sub MainWindowShowsChooser_EachChoiceShowsItsPanel_RememberedModeStartsThere()
        GuiThread.Run(
            Sub()
                ' With no saved options file, the main window starts on the chooser.
                IO.File.Delete(GUIOptionsFile())
                GuiThread.WhenRunning(
                    Sub()
                        Assert.Same(frmStartup, fMainForm.childForm)
                        Assert.True(frmStartup.Visible)
                        Assert.Equal("Quick Run", frmStartup.btnQuickRun.Text)
                        Assert.Equal("Full Options", frmStartup.btnFullOptions.Text)
                        Assert.Equal(CheckState.Unchecked, frmStartup.chkDontAsk.CheckState)

                        ' Full Options: the walkthrough the program builds, at its first panel
                        frmStartup.btnFullOptions.PerformClick()
                        Assert.Same(frmExplorer, childForms(0))
                        Assert.Same(frmExplorer, fMainForm.childForm)
                        Assert.True(frmExplorer.Visible)
                        Assert.False(frmStartup.Visible)
                        Assert.True(fMainForm.picLeftMain.Visible)
                        Assert.Equal(PdfGUIConstants.StartupModeSpecifier.STARTMODE_CHOOSE, UISettings.startupGUIMode)

                        ' New Job goes back to the chooser.
                        fMainForm.mnuFileNewJob.PerformClick()
                        Assert.Same(frmStartup, fMainForm.childForm)
                        Assert.True(frmStartup.Visible)

                        ' With Don't Ask ticked, Quick Run records Quick Run as the startup mode
                        ' and leaves job type 0 selected.
                        frmStartup.chkDontAsk.Checked = True
                        frmStartup.btnQuickRun.PerformClick()
                        Assert.Same(frmQuickRun, fMainForm.childForm)
                        Assert.True(frmQuickRun.Visible)
                        Assert.Equal(0, fMainForm.cbJobType.SelectedIndex)
                        Assert.Equal(PdfGUIConstants.StartupModeSpecifier.STARTMODE_QUICKRUN, UISettings.startupGUIMode)
                    End Sub,
                    Sub() fMainForm.Close(),
                    AddressOf StartMainWindow)

                ' Closing saved the options; the next start reads them and skips the chooser.
                Assert.True(IO.File.Exists(GUIOptionsFile()))
                ' Both globals are reset, so the second start must read the mode from the saved
                ' file and create the Quick Run panel anew; Assert.Same then checks against that
                ' new panel.
                UISettings.startupGUIMode = PdfGUIConstants.StartupModeSpecifier.STARTMODE_CHOOSE
                frmQuickRun = Nothing
                GuiThread.WhenRunning(
                    Sub()
                        Assert.Equal(PdfGUIConstants.StartupModeSpecifier.STARTMODE_QUICKRUN, UISettings.startupGUIMode)
                        Assert.Same(frmQuickRun, fMainForm.childForm)
                        Assert.False(frmStartup.Visible)
                    End Sub,
                    Sub() fMainForm.Close(),
                    AddressOf StartMainWindow)
                ' Removing the file leaves later starts with no saved options.
                IO.File.Delete(GUIOptionsFile())
            End Sub)
    End Sub

    <Fact>
    Public Sub LicenceGateStopsTheStart()
        GuiThread.Run(
            Sub()
                ' The licence window is read in check and closed by its Exit button, after which
                ' LicenseIsValid returns. passed starts as True, so the assert shows it returned
                ' False.
                Dim hostId As String = ""
                Dim message As String = ""
                Dim passed As Boolean = True
                GuiThread.WhenRunning(
                    Sub()
                        Dim frm As IDGrabberForm = Application.OpenForms.OfType(Of IDGrabberForm)().Single()
                        hostId = frm.HostIDBox.Text
                        message = frm.TopLabel.Text
                    End Sub,
                    Sub() Application.OpenForms.OfType(Of IDGrabberForm)().Single().ExitButton.PerformClick(),
                    Sub() passed = LicenseIsValid())
                Assert.False(passed)
                Assert.NotEqual("", hostId)
                Assert.Contains("License not found", message)
            End Sub)
    End Sub
End Class
