' Startup panel that lets the user pick either the quick-run view or the full options walkthrough,
' and can save that pick in UISettings.startupGUIMode. On load it disables the main form's New Job
' and Run Start menus, reruns the main window's resize logic, and sets the checkbox from the saved
' mode. Each button hides this panel, re-enables New Job, records the choice only while the
' checkbox is checked (otherwise it resets to choose mode), then installs a child form on
' fMainForm and shows it. Child forms are first shown at (-10000, -10000) before they are laid
' out.
Imports PdfGuiDT.PdfGUIConstants
Imports Microsoft.VisualBasic.Compatibility.VB6
Class StartupForm

    Inherits PdfCFancyPanel.PdfCFancyPanel

    ' Startup panel for the PdfGui application

    Public Sub New()
        MyBase.New()
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True
    End Sub

    Overrides Sub Initialize()
        ' Display the appropriate choice for the next time the application is launched

        'Set the state of the don't show me this screen again checkbox
        If UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_FULL_GUI Then
            btnFullOptions.Focus()            ' set initial default button
            ' A saved fixed mode means the user asked not to be asked again, so the box starts
            ' checked.
            chkDontAsk.CheckState = CheckState.Checked
        ElseIf UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_QUICKRUN Then
            btnQuickRun.Focus()             ' set initial default button
            chkDontAsk.CheckState = CheckState.Checked
        Else
            ' startupGUIMode = STARTMODE_CHOOSE
            btnQuickRun.Focus()             ' set initial default button
            ' Any mode other than full GUI or quick run is treated as choose mode, leaving the box
            ' clear.
            chkDontAsk.CheckState = CheckState.Unchecked
        End If

    End Sub


    Public Overrides Sub ApplyOptions()

        ' Nothing to do here
    End Sub

    Private Sub btnFullOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFullOptions.Click
        ' Remember the startup choice if requested

        If chkDontAsk.CheckState = CheckState.Checked Then UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_FULL_GUI Else UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_CHOOSE

        fMainForm.mnuViewWalkthrough.Enabled = True
        Me.Hide()
        fMainForm.mnuFileNewJob.Enabled = True

        fMainForm.currentButton = -1
        fMainForm.mnuViewWalkthrough_Click(Me, eventArgs)
        fMainForm.cbJobType.Tag = ""

        If UISettings.jobType = JobTypeSpecifier.JT_BATCH_RUN Then
            ' Index 0 of cbJobType is taken by quick run. For example, operationType 0 selects
            ' index 1 for a batch run and index 3 otherwise.
            fMainForm.cbJobType.SelectedIndex = UISettings.operationType + 1
        Else
            fMainForm.cbJobType.SelectedIndex = UISettings.operationType + 3
        End If

        fMainForm.EnableToolbar(True)   ' added 4.0
        fMainForm.childForm = childForms(0)

        fMainForm.childForm.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        ' The form is shown off-screen, and DoChildLayout runs only after Show.
        fMainForm.childForm.Location = New System.Drawing.Point(-10000, -10000)

        fMainForm.childForm.Show()

        fMainForm.DoChildLayout()

    End Sub

    Sub btnQuickRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnQuickRun.Click

        fMainForm.cbJobType.SelectedIndex = 0

        Me.Hide()
        fMainForm.mnuFileNewJob.Enabled = True

        ' When the main MDI form raises this handler, its ToString contains its type name and the
        ' saved startup mode is left untouched. Only clicks that come from this panel record a
        ' choice.
        If Not eventSender.ToString.Contains("PdfGuiDT.MDIMainForm") Then

            If chkDontAsk.CheckState = CheckState.Checked Then UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_QUICKRUN Else UISettings.startupGUIMode = StartupModeSpecifier.STARTMODE_CHOOSE

        End If

        fMainForm.childForm = frmQuickRun
        fMainForm.EnableToolbar(False)  ' added 4.0
        frmQuickRun.Initialize()
        ' Here layout runs before Show. The location it assigns is saved in Loc, the form is shown
        ' off-screen, and then it is moved back to Loc.
        fMainForm.DoChildLayout()

        Dim Loc As Point = fMainForm.childForm.Location

        fMainForm.childForm.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        fMainForm.childForm.Location = New System.Drawing.Point(-10000, -10000)

        fMainForm.childForm.Show()
        fMainForm.childForm.Location = Loc

        fMainForm.mnuRunStart.Enabled = False

    End Sub

    Private Sub frmStartup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        fMainForm.mnuFileNewJob.Enabled = False
        fMainForm.mnuRunStart.Enabled = False
        ' The resize handler is called directly with no sender so the main window lays itself out
        ' before this panel initializes.
        fMainForm.frmMDIMain_Resize(Nothing, New System.EventArgs())
        Me.Initialize()
        SetDefault(btnQuickRun, True)
        btnQuickRun.Focus()
    End Sub

    Private Sub frmStartup_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

    End Sub

    Public Overrides Function CheckForm() As Boolean

        Return True

    End Function

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub btnQuickRun_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuickRun.MouseEnter
        ' Hovering moves the image index up by 2 and MouseLeave moves it back down by 2. For
        ' example, image 0 shows image 2 while the pointer is over the button.
        btnQuickRun.ImageIndex += 2
    End Sub

    Private Sub btnQuickRun_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuickRun.MouseLeave
        btnQuickRun.ImageIndex -= 2
    End Sub

    Private Sub btnFullOptions_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFullOptions.MouseEnter
        btnFullOptions.ImageIndex += 2
    End Sub

    Private Sub btnFullOptions_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFullOptions.MouseLeave
        btnFullOptions.ImageIndex -= 2
    End Sub


End Class
