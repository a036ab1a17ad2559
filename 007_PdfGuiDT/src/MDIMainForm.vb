Option Strict Off
Option Explicit On

''' <summary>
''' The main window: menu, toolbar with the job type, the walkthrough sidebar (picLeftMain), the
''' bottom strip (picBottom) and the area that hosts the current panel (childForm).
''' </summary>
Public Class MDIMainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents MenuStrip1 As MenuStrip
    Public WithEvents mnuFile As ToolStripMenuItem
    Public WithEvents mnuFileNewJob As ToolStripMenuItem
    Public WithEvents mnuFileExit As ToolStripMenuItem
    Public WithEvents mnuView As ToolStripMenuItem
    Public WithEvents mnuViewWalkthrough As ToolStripMenuItem
    Public WithEvents mnuRun As ToolStripMenuItem
    Public WithEvents mnuRunStart As ToolStripMenuItem
    Public WithEvents mnuHelp As ToolStripMenuItem
    Public WithEvents mnuHelpAbout As ToolStripMenuItem
    Public WithEvents mnuFileProperties As New ToolStripMenuItem("&Properties...")
    Public WithEvents mnuFileDestination As New ToolStripMenuItem("&Destination...")
    Public WithEvents mnuViewLayout As New ToolStripMenuItem("&Layout Figures...")
    Public WithEvents mnuOptions As New ToolStripMenuItem("&Options")
    Public WithEvents mnuOptionsProgram As New ToolStripMenuItem("&Program Options...")
    Public WithEvents mnuOptionsLogFiles As New ToolStripMenuItem("&Log Files...")
    Public WithEvents mnuOptionsFlags As New ToolStripMenuItem("&Command-Line Flags...")
    Public WithEvents mnuOptionsFileTypes As New ToolStripMenuItem("&Input File Types...")
    Public WithEvents mnuHelpContents As New ToolStripMenuItem("&Help Topics")
    Public WithEvents ToolStrip1 As ToolStrip
    Public WithEvents lblJobType As ToolStripLabel
    ''' <summary>0 quick run, 1/2 batch compress/decompress, 3/4 watched folder compress/decompress.</summary>
    Public WithEvents cbJobType As ToolStripComboBox
    Public WithEvents picLeftMain As Panel
    Public WithEvents picBottom As Panel
    Public WithEvents picMain As Panel
    Public WithEvents tvConfigSettings As TreeView
    Public HelpProvider1 As HelpProvider

    ''' <summary>The walkthrough buttons in picLeftMain, from 0 to maxButtonIndex.</summary>
    Public WalkthroughButton() As Button = New Button() {}
    ''' <summary>
    ''' -1 means no walkthrough buttons exist, so every loop from 0 To maxButtonIndex runs zero
    ''' times until BuildWalkthrough has run. currentButton is -1 whenever the hosted panel is not
    ''' in childForms.
    ''' </summary>
    Public maxButtonIndex As Integer = -1
    Public currentButton As Integer = -1
    ''' <summary>
    ''' Back and Next are created hidden. BuildWalkthrough adds them to picBottom once, and
    ''' ShowWalkthroughState sets whether they are visible and enabled.
    ''' </summary>
    Public WithEvents btnBack As New Button With {.Name = "btnBack", .Text = "< &Back", .Visible = False}
    Public WithEvents btnNext As New Button With {.Name = "btnNext", .Text = "&Next >", .Visible = False}

    Private m_childForm As PdfCGuiPanel.PdfCGuiPanel

    Public Sub New()
        MyBase.New()
        MenuStrip1 = New MenuStrip
        mnuFile = New ToolStripMenuItem("&File")
        mnuFileNewJob = New ToolStripMenuItem("&New Job")
        mnuFileExit = New ToolStripMenuItem("E&xit")
        mnuView = New ToolStripMenuItem("&View")
        mnuViewWalkthrough = New ToolStripMenuItem("&Walkthrough")
        mnuRun = New ToolStripMenuItem("&Run")
        mnuRunStart = New ToolStripMenuItem("&Start")
        mnuHelp = New ToolStripMenuItem("&Help")
        mnuHelpAbout = New ToolStripMenuItem("&About")
        ToolStrip1 = New ToolStrip
        lblJobType = New ToolStripLabel("Job type:")
        cbJobType = New ToolStripComboBox
        picLeftMain = New Panel
        picBottom = New Panel
        picMain = New Panel
        tvConfigSettings = New TreeView
        HelpProvider1 = New HelpProvider

        Me.SuspendLayout()
        mnuFile.DropDownItems.AddRange(New ToolStripItem() {mnuFileNewJob, New ToolStripSeparator, mnuFileExit})
        mnuView.DropDownItems.Add(mnuViewWalkthrough)
        mnuRun.DropDownItems.Add(mnuRunStart)
        mnuHelp.DropDownItems.Add(mnuHelpAbout)
        MenuStrip1.Items.AddRange(New ToolStripItem() {mnuFile, mnuView, mnuRun, mnuHelp})
        ' Both items are inserted right after New Job, so the second insert pushes Destination
        ' down. The menu reads New Job, Properties..., Destination..., separator, Exit.
        mnuFile.DropDownItems.Insert(mnuFile.DropDownItems.IndexOf(mnuFileNewJob) + 1, mnuFileDestination)
        mnuFile.DropDownItems.Insert(mnuFile.DropDownItems.IndexOf(mnuFileNewJob) + 1, mnuFileProperties)
        mnuView.DropDownItems.Add(mnuViewLayout)
        mnuOptions.DropDownItems.AddRange(New ToolStripItem() {mnuOptionsProgram, mnuOptionsLogFiles, mnuOptionsFlags})
        mnuOptions.DropDownItems.Add(mnuOptionsFileTypes)
        ' Options goes in just before Help, giving File, View, Run, Options, Help.
        MenuStrip1.Items.Insert(MenuStrip1.Items.IndexOf(mnuHelp), mnuOptions)
        mnuHelp.DropDownItems.Insert(0, mnuHelpContents)
        mnuHelp.DropDown.PerformLayout() ' gives the items their parent; Mono registers a shortcut only then
        mnuHelpContents.ShortcutKeys = Keys.F1
        MenuStrip1.Name = "MenuStrip1"
        ' The sidebar toggle starts disabled. ShowStartupPanel and the quick-run branch of
        ' cbJobType_SelectedIndexChanged disable it again.
        mnuViewWalkthrough.Enabled = False

        cbJobType.Name = "cbJobType"
        cbJobType.DropDownStyle = ComboBoxStyle.DropDownList
        cbJobType.Size = New Size(220, 23)
        ' The item order is what cbJobType_SelectedIndexChanged maps to operation and job type, so
        ' inserting or reordering items changes what each index selects.
        cbJobType.Items.AddRange(New Object() {My.Resources.S_QUICK_RUN_SPECIALIZED_HEADER, "Batch Compression", "Batch Decompression", _
            "Watched Folder Compression", "Watched Folder Decompression"})
        ToolStrip1.Items.AddRange(New ToolStripItem() {lblJobType, cbJobType})
        ToolStrip1.Name = "ToolStrip1"

        picLeftMain.Name = "picLeftMain"
        picLeftMain.Dock = DockStyle.Left
        picLeftMain.Width = 170
        picLeftMain.Visible = False

        picBottom.Name = "picBottom"
        picBottom.Dock = DockStyle.Bottom
        picBottom.Height = 44

        picMain.Name = "picMain"
        picMain.Dock = DockStyle.Fill

        tvConfigSettings.Name = "tvConfigSettings"
        tvConfigSettings.Visible = False

        ' Docking is laid out from the last control in Controls to the first. MenuStrip1 and
        ' ToolStrip1 therefore take the top, picBottom and picLeftMain their edges, and picMain,
        ' added first, fills what is left. tvConfigSettings is undocked and hidden.
        Me.Controls.Add(picMain)
        Me.Controls.Add(picLeftMain)
        Me.Controls.Add(picBottom)
        Me.Controls.Add(ToolStrip1)
        Me.Controls.Add(MenuStrip1)
        Me.Controls.Add(tvConfigSettings)
        Me.MainMenuStrip = MenuStrip1
        Me.Name = "MDIMainForm"
        Me.Text = My.Resources.S_PRODUCT_NAME
        Me.ClientSize = New Size(880, 640)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>The panel shown in the main window; setting it hosts the panel here.</summary>
    Public Property childForm() As PdfCGuiPanel.PdfCGuiPanel
        Get
            Return m_childForm
        End Get
        Set(ByVal value As PdfCGuiPanel.PdfCGuiPanel)
            ' The field is stored first so that ShowWalkthroughState, which reads m_childForm,
            ' sees the new panel.
            m_childForm = value
            ' A panel is added to picMain only once. TopLevel must be False first, because a
            ' top-level form cannot be added as a child control.
            If value IsNot Nothing AndAlso value.Parent IsNot picMain Then
                value.TopLevel = False
                picMain.Controls.Add(value)
            End If
            ' This runs on every assignment, including Nothing, so the button highlight, Back/Next
            ' and Run > Start always follow the hosted panel.
            ShowWalkthroughState()
        End Set
    End Property

    ''' <summary>Fits the current panel to the hosting area.</summary>
    Public Sub DoChildLayout()
        If m_childForm Is Nothing Then Exit Sub
        ' The panel is sized to picMain's client area. picMain's size already excludes the docked
        ' sidebar, toolbars and bottom strip, so the panel never overlaps them.
        m_childForm.SetBounds(0, 0, picMain.ClientSize.Width, picMain.ClientSize.Height)
        m_childForm.BringToFront()
    End Sub

    Public Sub frmMDIMain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        ' A window resize changes picMain's size, so the hosted panel is fitted again.
        DoChildLayout()
    End Sub

    Public Sub EnableToolbar(ByVal bEnable As Boolean)
        ToolStrip1.Enabled = bEnable
    End Sub

    ''' <summary>Shows or hides the walkthrough sidebar.</summary>
    Public Sub mnuViewWalkthrough_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewWalkthrough.Click
        ' The menu check is the single source for the sidebar's visibility and the saved
        ' displaySidebar setting. The panel is then refitted, because showing or hiding the
        ' sidebar changes picMain's width.
        mnuViewWalkthrough.Checked = Not mnuViewWalkthrough.Checked
        picLeftMain.Visible = mnuViewWalkthrough.Checked
        UISettings.displaySidebar = mnuViewWalkthrough.Checked
        DoChildLayout()
    End Sub

    ''' <summary>Shows the first panel (the startup chooser), or goes straight to the remembered mode.</summary>
    Private Sub MDIMainForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The help file is resolved relative to ProgramDir.
        HelpProvider1.HelpNamespace = IO.Path.Combine(ProgramDir, My.Resources.S_HELP_FILE_PATH)
        ShowStartupPanel()
        ' The chooser is always hosted first. For the quick-run or full-GUI startup mode, its
        ' buttons are then driven as if clicked; any other mode leaves the chooser on screen.
        If UISettings.startupGUIMode = PdfGUIConstants.StartupModeSpecifier.STARTMODE_QUICKRUN Then
            frmStartup.btnQuickRun_Click(Me, EventArgs.Empty)
        ElseIf UISettings.startupGUIMode = PdfGUIConstants.StartupModeSpecifier.STARTMODE_FULL_GUI Then
            frmStartup.btnFullOptions.PerformClick()
        End If
    End Sub

    ''' <summary>Hides the current panel and shows the startup chooser.</summary>
    Private Sub ShowStartupPanel()
        ' The chooser itself is not hidden, since it is about to be shown again.
        If m_childForm IsNot Nothing AndAlso m_childForm IsNot frmStartup Then m_childForm.Hide()
        ' Calling the click handler toggles the check off. As a side effect this hides the sidebar
        ' and stores displaySidebar as False.
        If mnuViewWalkthrough.Checked Then mnuViewWalkthrough_Click(Me, EventArgs.Empty)
        mnuViewWalkthrough.Enabled = False
        EnableToolbar(True)
        ' frmStartup is not among the job's panels, so the setter leaves currentButton at -1. That
        ' hides Back/Next and disables Run > Start.
        childForm = frmStartup
        frmStartup.Show()
        ' Initialize runs after Show, so the chooser is reset each time it is shown, including on
        ' File > New Job.
        frmStartup.Initialize()
        DoChildLayout()
    End Sub

    Private Sub mnuFileNewJob_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileNewJob.Click
        ShowStartupPanel()
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>F1: the help page of the panel (and tab) shown.</summary>
    Private Sub mnuHelpContents_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpContents.Click
        ShowPageHelp()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpAbout.Click
        Call New AboutForm().ShowDialog(Me)
    End Sub

    ''' <summary>Source and destination of the job, written back to the file chooser panel on OK.</summary>
    Private Sub mnuFileProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileProperties.Click
        Dim frm As New FolderPropertiesForm
        ' The dialog gets copies of the file chooser's source and destination paths.
        frm.txtSrcPath.Text = frmExplorer.txtSrcPath.Text
        frm.txtDestPath.Text = frmExplorer.txtDestPath.Text
        frm.SetFormProperties()
        frm.ShowDialog(Me)
    End Sub

    Private Sub mnuFileDestination_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileDestination.Click
        Dim frm As New DestFolderSetupForm
        frm.txtDestPath.Text = frmExplorer.txtDestPath.Text
        frm.SetSource(frmExplorer.txtSrcPath.Text)
        frm.ShowDialog(Me)
        ' The Tag "CANCELED" marks a cancelled dialog. Under Option Strict Off the late-bound
        ' comparison treats an unset Tag as an empty string, so any other outcome copies the
        ' destination back.
        If frm.txtDestPath.Tag <> "CANCELED" Then frmExplorer.txtDestPath.Text = frm.txtDestPath.Text
        ' ShowDialog does not dispose the form, so it is disposed here after its value has been
        ' read.
        frm.Dispose()
    End Sub

    Private Sub mnuOptionsProgram_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptionsProgram.Click
        ' The Call keyword lets a statement begin with New. The dialog instance is used for this
        ' one ShowDialog only.
        Call New ProgramOptionsForm().ShowDialog(Me)
    End Sub

    Private Sub mnuOptionsLogFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptionsLogFiles.Click
        Call New LogfileSettingsForm().ShowDialog(Me)
    End Sub

    ''' <summary>The input file types a compression batch takes (CompressionFormats' selection).</summary>
    Private Sub mnuOptionsFileTypes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptionsFileTypes.Click
        Call New CompFileFormatsForm().ShowDialog(Me)
    End Sub

    Private Sub mnuOptionsFlags_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptionsFlags.Click
        Call New CommandLineFlagsForm().ShowDialog(Me)
    End Sub

    ''' <summary>The layout figures window reads the walkthrough buttons, so it opens once they exist.</summary>
    Private Sub mnuView_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles mnuView.DropDownOpening
        ' Layout Figures is enabled only when walkthrough buttons exist and a panel is hosted.
        ' Both conditions are evaluated on each opening of the View menu.
        mnuViewLayout.Enabled = maxButtonIndex >= 0 And childForm IsNot Nothing
    End Sub

    Private Sub mnuViewLayout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewLayout.Click
        Dim frm As New LayoutFiguresForm
        ' The window is modeless and owned by this form. Each click opens a new instance showing
        ' the figures at that moment.
        frm.Show(Me)
    End Sub

    ' ----- full-options walkthrough -----

    ''' <summary>
    ''' Index 0 leaves the walkthrough for quick run; 1 to 4 set the operation and job type and
    ''' fill childForms with that job's panels. Changed while a panel shows, the job starts again
    ''' at its first panel.
    ''' </summary>
    Private Sub cbJobType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbJobType.SelectedIndexChanged
        ' bInWalkthrough is captured before anything changes, because BuildWalkthrough resets
        ' currentButton to -1.
        Dim bInWalkthrough As Boolean = currentButton >= 0
        ' An index of -1 (no selection) is ignored.
        If cbJobType.SelectedIndex < 0 Then Exit Sub

        If cbJobType.SelectedIndex = 0 Then
            ' Quick run from the chooser is ignored here. From inside a walkthrough, the panel is
            ' hidden, the sidebar is turned off and the chooser's quick-run handler takes over.
            If Not bInWalkthrough Then Exit Sub
            m_childForm.Hide()
            If mnuViewWalkthrough.Checked Then mnuViewWalkthrough_Click(Me, EventArgs.Empty)
            mnuViewWalkthrough.Enabled = False
            frmStartup.btnQuickRun_Click(Me, e)
            Exit Sub
        End If

        ' Indexes 1 and 3 compress, 2 and 4 decompress; indexes up to 2 are batch runs, 3 and 4
        ' watched folders. For example, index 3 gives ACTION_COMPRESS, and because 3 > 2,
        ' JT_WATCHED_FOLDER.
        If cbJobType.SelectedIndex = 1 Or cbJobType.SelectedIndex = 3 Then
            UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
        Else
            UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS
        End If
        If cbJobType.SelectedIndex <= 2 Then
            UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_BATCH_RUN
        Else
            UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_WATCHED_FOLDER
        End If

        ' The old panel is hidden before the list is rebuilt. Afterwards it may no longer belong
        ' to the job.
        If bInWalkthrough Then m_childForm.Hide()
        BuildWalkthrough()
        ' Outside the walkthrough, only the settings and panel list change and nothing new is
        ' shown. Inside it, the setter moves currentButton to 0 and highlights the first button.
        If bInWalkthrough Then
            childForm = childForms(0)
            childForms(0).Show()
            DoChildLayout()
        End If
    End Sub

    ''' <summary>
    ''' The job's panels in order (as the help pages list them), each loaded from its settings,
    ''' and a sidebar button for each.
    ''' </summary>
    Private Sub BuildWalkthrough()
        Dim panels As New List(Of PdfCGuiPanel.PdfCGuiPanel)

        ' The file chooser's motif is set from the operation before it goes into the list. It is
        ' the only panel the loop below does not Initialize.
        frmExplorer.SetMotif(UISettings.operationType)
        panels.Add(frmExplorer)
        ' Decompression jobs get four panels (chooser, two decompression panels, checklist) and
        ' compression jobs nine. The list order is the walkthrough order and the button numbering.
        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            panels.Add(frmDecompImageProc)
            panels.Add(frmDecompSecurity)
        Else
            panels.Add(frmOutputOptions)
            panels.Add(frmImageProc)
            panels.Add(frmCompression)
            panels.Add(frmOCR)
            panels.Add(frmDocFeatures)
            panels.Add(frmAnnotations)
            panels.Add(frmSecurity)
        End If
        panels.Add(frmJobChecklist)

        childForms = panels.ToArray()
        For Each panel As PdfCGuiPanel.PdfCGuiPanel In childForms
            If panel IsNot frmExplorer Then panel.Initialize()
        Next

        ' The old buttons are disposed before the array is resized. Disposing a control also
        ' removes it from picLeftMain, and its Click handler goes with it.
        For i As Integer = 0 To maxButtonIndex
            WalkthroughButton(i).Dispose()
        Next
        ' ReDim takes the upper bound, so the array gets childForms.Length elements. For example,
        ' nine panels give maxButtonIndex 8 and buttons 0 to 8.
        maxButtonIndex = childForms.Length - 1
        ReDim WalkthroughButton(maxButtonIndex)
        For i As Integer = 0 To maxButtonIndex
            WalkthroughButton(i) = New Button
            WalkthroughButton(i).Name = "WalkthroughButton" & i
            WalkthroughButton(i).Text = (i + 1) & ". " & childForms(i).lblHeading.Text
            WalkthroughButton(i).TextAlign = ContentAlignment.MiddleLeft
            ' Buttons stack 48 pixels apart with height 42, leaving a 6-pixel gap. For example,
            ' button 2 starts at 8 + 2 * 48 = 104 and is 170 - 12 = 158 wide.
            WalkthroughButton(i).SetBounds(6, 8 + i * 48, picLeftMain.Width - 12, 42)
            ' The Tag holds the button's index into childForms, which WalkthroughButton_Click
            ' reads back.
            WalkthroughButton(i).Tag = i
            AddHandler WalkthroughButton(i).Click, AddressOf WalkthroughButton_Click
            picLeftMain.Controls.Add(WalkthroughButton(i))
        Next

        ' A Parent of Nothing means Back and Next have not been added yet, so later rebuilds reuse
        ' them. With the 170-pixel sidebar, Back sits at x 178 and Next at x 274.
        If btnBack.Parent Is Nothing Then
            btnBack.SetBounds(picLeftMain.Width + 8, 9, 90, 26)
            btnNext.SetBounds(picLeftMain.Width + 104, 9, 90, 26)
            picBottom.Controls.Add(btnBack)
            picBottom.Controls.Add(btnNext)
        End If
        ' Resetting to -1 makes the next GoToPanel skip CheckForm and ApplyOptions, which would
        ' otherwise run on a panel from the replaced list.
        currentButton = -1
    End Sub

    ''' <summary>
    ''' Leaves the current panel (CheckForm, then ApplyOptions; a failed check stays) and enters
    ''' panel i (Initialize). The file chooser sets itself up when it loads and keeps its file and
    ''' format between visits.
    ''' </summary>
    Public Sub GoToPanel(ByVal i As Integer)
        ' Out-of-range targets are ignored, such as Back at index 0 (target -1) or Next at the
        ' last panel (target maxButtonIndex + 1). Clicking the current panel's button is ignored
        ' too.
        If i < 0 Or i > maxButtonIndex Or i = currentButton Then Exit Sub
        If currentButton >= 0 Then
            If Not childForms(currentButton).CheckForm() Then Exit Sub
            ' ApplyOptions runs only after CheckForm has passed, and the panel is hidden before
            ' the next one is shown.
            childForms(currentButton).ApplyOptions()
            childForms(currentButton).Hide()
        End If
        ' The setter updates currentButton and the button highlight before the new panel is
        ' initialized.
        childForm = childForms(i)
        childForms(i).Show()
        DoChildLayout()
        ' Initialize runs after Show and layout, on every visit, so other panels reload from their
        ' settings each time they are entered.
        If childForms(i) IsNot frmExplorer Then childForms(i).Initialize()
    End Sub

    ''' <summary>
    ''' Follows childForm: currentButton is its place in childForms (-1 outside the walkthrough),
    ''' which sets the buttons, back/next and Run > Start.
    ''' </summary>
    Private Sub ShowWalkthroughState()
        ' Array.IndexOf gives -1 for a panel not in childForms, such as the startup chooser. That
        ' hides Back/Next and disables Run > Start.
        currentButton = Array.IndexOf(childForms, m_childForm)
        For i As Integer = 0 To maxButtonIndex
            If i = currentButton Then
                WalkthroughButton(i).BackColor = SystemColors.Highlight
                WalkthroughButton(i).ForeColor = SystemColors.HighlightText
            Else
                WalkthroughButton(i).BackColor = SystemColors.Control
                WalkthroughButton(i).ForeColor = SystemColors.ControlText
            End If
        Next
        btnBack.Visible = currentButton >= 0
        btnNext.Visible = currentButton >= 0
        ' For example, with nine panels and currentButton 8, Back is enabled and Next is disabled
        ' (8 < 8 is false). With currentButton 0, Back is disabled.
        btnBack.Enabled = currentButton > 0
        btnNext.Enabled = currentButton >= 0 And currentButton < maxButtonIndex
        mnuRunStart.Enabled = currentButton >= 0
    End Sub

    Private Sub WalkthroughButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The Tag set in BuildWalkthrough is a boxed Integer, unboxed here with CInt.
        GoToPanel(CInt(CType(sender, Button).Tag))
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
        ' Range checks are left to GoToPanel. The buttons are also disabled at the ends by
        ' ShowWalkthroughState.
        GoToPanel(currentButton - 1)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        GoToPanel(currentButton + 1)
    End Sub

    ''' <summary>
    ''' Checks the current panel, applies every panel of the job in order, and runs the job in the
    ''' progress window.
    ''' </summary>
    Private Sub mnuRunStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRunStart.Click
        ' Start does nothing outside the walkthrough. Only the shown panel is checked here;
        ' ApplyOptions then runs on every panel of childForms in list order, including panels not
        ' yet visited, before ShowProgressForm.
        If currentButton < 0 Then Exit Sub
        If Not childForms(currentButton).CheckForm() Then Exit Sub
        For Each panel As PdfCGuiPanel.PdfCGuiPanel In childForms
            panel.ApplyOptions()
        Next
        ShowProgressForm()
    End Sub

    Private Sub MDIMainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' the shown panel is left as Next leaves it, so what was typed there is kept; a failed check stays
        If currentButton >= 0 Then
            If Not childForms(currentButton).CheckForm() Then e.Cancel = True : Exit Sub
            ' The shown panel is applied before saving, so its values are in the saved options.
            childForms(currentButton).ApplyOptions()
        End If
        ' The options are saved on every close that is not cancelled, whether or not a walkthrough
        ' is active.
        SaveGUIOptions(GUIOptionsFile())
    End Sub

End Class
