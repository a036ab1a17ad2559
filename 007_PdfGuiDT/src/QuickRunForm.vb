Option Strict Off
Option Explicit On

''' <summary>
''' Quick run: four steps (currentStep, named by the help pages): 1 compress or decompress, 2 the
''' file through frmExplorer, 3 features and optimizations, 4 run the job in the progress window.
''' </summary>
Friend Class QuickRunForm
    Inherits PdfCFancyPanel.PdfCFancyPanel

    ''' <summary>
    ''' Set only by ShowStep and by btnBack_Click when it goes back from step 3. btnNext_Click reads
    ''' it to decide which options to apply before moving on.
    ''' </summary>
    Public currentStep As Integer

    Public WithEvents optCompress As RadioButton
    Public WithEvents optDecompress As RadioButton
    Public WithEvents lblInfo As Label
    Public WithEvents pnlExplorer As Panel
    Public WithEvents pnlButtons As Panel
    Public WithEvents btnBack As Button
    Public WithEvents btnNext As Button
    Public WithEvents btnRun As Button

    Public Sub New()
        MyBase.New()
        ' IsInitialized stays False while the controls are built and positioned, and becomes True
        ' only at the end of the constructor.
        IsInitialized = False
        optCompress = New RadioButton
        optDecompress = New RadioButton
        lblInfo = New Label
        pnlExplorer = New Panel
        pnlButtons = New Panel
        btnBack = New Button
        btnNext = New Button
        btnRun = New Button

        optCompress.Text = "Compress a document into PDF"
        optCompress.SetBounds(10, 10, 400, 22)
        optDecompress.Text = "Decompress a PDF into images"
        optDecompress.SetBounds(10, 38, 400, 22)
        lblInfo.SetBounds(10, 10, 540, 180)
        ' picInner holds the step 1 option buttons and the step 3 and 4 summary label at
        ' overlapping positions. ShowStep switches their visibility so only one set shows.
        picInner.SetBounds(30, 110, 560, 200)
        picInner.Controls.AddRange(New Control() {optCompress, optDecompress, lblInfo})
        picOuter.Controls.Add(picInner)

        pnlExplorer.Dock = DockStyle.Fill
        ' the file step fills the area below the step number
        picOuter.Padding = New Padding(0, 26, 0, 0)
        ' Stays hidden until step 2, when ShowStep makes it visible and brings it in front of
        ' picInner.
        pnlExplorer.Visible = False
        picOuter.Controls.Add(pnlExplorer)

        btnBack.Text = "< Back"
        btnBack.SetBounds(12, 8, 90, 26)
        btnNext.Text = "Next >"
        btnNext.SetBounds(108, 8, 90, 26)
        btnRun.Text = "Run"
        btnRun.SetBounds(204, 8, 90, 26)
        pnlButtons.Height = 42
        pnlButtons.Dock = DockStyle.Bottom
        pnlButtons.Controls.AddRange(New Control() {btnBack, btnNext, btnRun})
        Me.Controls.Add(pnlButtons)

        Me.Name = "QuickRunForm"
        Me.Text = My.Resources.S_QUICK_RUN_SPECIALIZED_HEADER
        IsInitialized = True
    End Sub

    Public Overrides Sub Initialize()
        ' The radio buttons start from the stored operation type, so an earlier choice is shown
        ' again. Any value other than decompress selects compress.
        If UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            optDecompress.Checked = True
        Else
            optCompress.Checked = True
        End If
        ShowStep(1)
    End Sub

    Public Overrides Sub ApplyOptions()
        If optDecompress.Checked Then
            UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS
        Else
            UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
        End If
        ' Whatever the operation, a quick run is always stored as a batch run job.
        UISettings.jobType = PdfGUIConstants.JobTypeSpecifier.JT_BATCH_RUN
    End Sub

    ''' <summary>Shows the controls, heading and buttons of one step.</summary>
    Public Sub ShowStep(ByVal iStep As Integer)
        currentStep = iStep
        ' Step 3, for example, formats the resource string with 3 and 4.
        lblStepNumber.Text = String.Format(My.Resources.S_STEP_M_OF_N, iStep, 4)
        optCompress.Visible = (iStep = 1)
        optDecompress.Visible = (iStep = 1)
        ' Only steps 3 and 4 fill lblInfo with a summary, so it is hidden on steps 1 and 2.
        lblInfo.Visible = (iStep > 2)
        pnlExplorer.Visible = (iStep = 2)
        btnBack.Enabled = (iStep > 1)
        btnNext.Enabled = (iStep < 4)
        btnRun.Enabled = (iStep = 4)

        ' Step 1's ApplyOptions has stored the choice before step 3 reads it here, so the summary
        ' matches the chosen operation.
        Dim bDecompress As Boolean = (UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS)
        Select Case iStep
            Case 1
                lblHeading.Text = My.Resources.S_QUICK_RUN_SPECIALIZED_HEADER
                lblExplanation.Text = "Choose whether to compress a document into a PDF file or to decompress a PDF file into images."
            Case 2
                ' Step 2 leaves the heading and explanation as they are, and the hosted explorer
                ' fills the step area.
                ShowExplorer()
            Case 3
                lblHeading.Text = "Features and Optimizations"
                If bDecompress Then
                    lblExplanation.Text = "The PDF file is decompressed with the format options chosen in the previous step."
                    ' SelectedIndex is zero-based while Formats is read from 1, so the first combo
                    ' entry (index 0) reads Formats(1).
                    lblInfo.Text = "Output format: " & DecompressionFormats.Formats(frmExplorer.cbOutputFormat.SelectedIndex + 1).displayName & vbCrLf & _
                        "Split into one file a page: " & IIf(BatchDecompressionSettings.splitOutput, My.Resources.S_YES, My.Resources.S_NO)
                Else
                    lblExplanation.Text = "The document is compressed with the current compression settings."
                    lblInfo.Text = "Options: " & GetCompressionOptionString()
                End If
            Case 4
                lblHeading.Text = "Run Job"
                lblExplanation.Text = "Press Run to start the job; the progress window shows its pages and its end."
                ' The paths come from the explorer's text boxes, which step 2 checked and applied
                ' before this step.
                lblInfo.Text = "Source: " & frmExplorer.txtSrcPath.Text & vbCrLf & vbCrLf & "Destination: " & frmExplorer.txtDestPath.Text
        End Select
        ' This runs after ShowExplorer has laid out the explorer, so the panel ends up above
        ' picInner.
        If iStep = 2 Then pnlExplorer.BringToFront()
    End Sub

    ''' <summary>Hosts frmExplorer, set for the chosen operation, in the step area.</summary>
    Private Sub ShowExplorer()
        Dim motif As PdfGUIConstants.OperationTypeSpecifier = UISettings.operationType
        ' The explorer is re-parented only on the first visit, with TopLevel cleared so a form can
        ' be a child control. Later visits only reset its motif.
        If frmExplorer.Parent IsNot pnlExplorer Then
            frmExplorer.TopLevel = False
            pnlExplorer.Controls.Add(frmExplorer)
            frmExplorer.Dock = DockStyle.Fill
            frmExplorer.Show()
        End If
        frmExplorer.SetMotif(motif)
        ' This reinitializes the explorer on every ShowStep(2), which is why btnBack_Click returns
        ' from step 3 without calling ShowStep.
        frmExplorer.Initialize()
        frmExplorer.PerformLayout()
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        If currentStep = 1 Then
            ApplyOptions()
        ElseIf currentStep = 2 Then
            ' When CheckForm returns False the wizard stays on step 2 and nothing is applied.
            If Not frmExplorer.CheckForm() Then Exit Sub
            frmExplorer.ApplyOptions()
        End If
        ' Step 3 applies nothing. btnNext is disabled on step 4, so currentStep stays between 1
        ' and 4.
        ShowStep(currentStep + 1)
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
        If currentStep = 3 Then
            ' the explorer keeps the file and format chosen before
            currentStep = 2
            ' These lines set the same step number, visibility and button states as ShowStep(2)
            ' but skip ShowExplorer.
            lblStepNumber.Text = String.Format(My.Resources.S_STEP_M_OF_N, 2, 4)
            lblInfo.Visible = False
            pnlExplorer.Visible = True
            pnlExplorer.BringToFront()
            btnNext.Enabled = True
            btnRun.Enabled = False
        Else
            ' Going back from step 4 rebuilds the step 3 summary, and going back from step 2 shows
            ' the step 1 options again.
            ShowStep(currentStep - 1)
        End If
    End Sub

    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRun.Click
        ' The explorer's options are applied again just before ShowProgressForm, so the job uses
        ' the explorer's current values.
        frmExplorer.ApplyOptions()
        ShowProgressForm()
    End Sub

End Class
