' Provides the OCR settings panel. Initialize copies the shared OCROptions into the controls,
' ApplyOptions writes them back, and CheckForm can refuse the custom dictionary path. Event
' handlers keep conflicting choices consistent: turbo mode (combo index 0), OCR zones and 2D OCR
' exclude one another, each conflict resolved by an OK/Cancel prompt. A mode change can also
' rewrite the language selection. The three recognition check boxes drive SetEnabledState, which
' opens or closes the option groups. IsInitialized stops most handlers from acting while the
' designer builds the controls.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports PdfGuiDT.MainModule
''' <summary>
''' Overrides Initialize, ApplyOptions and CheckForm from the base panel, so the panel host can
''' load, validate and save these options.
''' </summary>
Friend Class OCRForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    ''' <summary>
    ''' IsInitialized is False while InitializeComponent assigns designer values, so handlers that
    ''' test the flag do nothing during construction.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Control/Form Designer.
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True

    End Sub


    ''' <summary>
    ''' Runs from OnLoad after IsInitialized is already True, so every control assignment here
    ''' raises its normal handler; several steps depend on that order.
    ''' </summary>
    Public Overrides Sub Initialize()

        ' In an evaluation copy with no OCR folder under ProgramDir, the option area is hidden and
        ' a not-installed notice is shown; otherwise the notice is hidden and cleared.
        If bEvalCopy And Not Directory.Exists(Path.Combine(ProgramDir, "OCR")) Then
            Me.picOptions.Enabled = False
            Me.picOptions.Visible = False
            Me.lblExplanation.Visible = False
            Me.lblNotSupported.Text = My.Resources.S_OCR_NOT_INSTALLED_NOTICE

            Me.lblNotSupported.Visible = True


        Else
            Me.picOptions.Enabled = True
            Me.picOptions.Visible = True
            Me.lblExplanation.Visible = True
            Me.lblNotSupported.Text = ""

            Me.lblNotSupported.Visible = False
        End If

        ' ICR and barcode permissions count only when OCR is permitted. Unchecking raises
        ' CheckedChanged only for boxes that were checked, and the last one cleared calls
        ' SetEnabledState(False). A box whose feature is not permitted is disabled but keeps its
        ' check state.
        If FeaturePermissions.OCR_Enabled Then
            Me.chkIncludeOCR.Enabled = True
            Me.chkIncludeOCR.CheckState = Bool2Check(OCROptions.includeOCR)
            If FeaturePermissions.ICR_Enabled Then
                Me.chkIncludeICR.Enabled = True
                Me.chkIncludeICR.CheckState = Bool2Check(OCROptions.includeICR)
            Else
                Me.chkIncludeICR.Enabled = False
            End If
            If FeaturePermissions.Barcode_Enabled Then
                Me.chkBarcodeRecognition.Enabled = True
                Me.chkBarcodeRecognition.CheckState = Bool2Check(OCROptions.includeBarcoding)
            Else
                Me.chkBarcodeRecognition.Enabled = False
            End If
        Else
            Me.chkIncludeOCR.Enabled = False
            Me.chkIncludeICR.Enabled = False
            Me.chkBarcodeRecognition.Enabled = False
            Me.chkIncludeOCR.CheckState = CheckState.Unchecked
            Me.chkIncludeICR.CheckState = CheckState.Unchecked
            Me.chkBarcodeRecognition.CheckState = CheckState.Unchecked
        End If

        ' The tag makes cbOCRMode_SelectedIndexChanged return early. Loading the saved mode then
        ' raises no conflict dialogs and leaves the language selection unchanged. The zones box is
        ' loaded first, as its handler moves the mode to index 1 before the saved mode is shown.
        Me.cbOCRMode.Tag = "Initializing"
        Me.chkUseOCRZones.CheckState = Bool2Check(OCROptions.zones.useZones)
        If OCROptions.turboOCR Then
            Me.cbOCRMode.SelectedIndex = 0
        Else
            ' Combo index 0 is turbo and index n+1 is OCRType n, so OCRType 0 shows index 1.
            ' ApplyOptions subtracts the 1 again.
            Me.cbOCRMode.SelectedIndex = OCROptions.OCRType + 1
        End If
        Me.cbOCRMode.Tag = ""

        Me.udConfidence.Value = OCROptions.confidence
        Me.cbAlternation.SelectedIndex = OCROptions.alternation

        ' A 0 in either bound means all pages. Checking optPageRange_1 raises its handler, which
        ' writes "1" into both boxes, so the saved bounds must be assigned after it.
        If OCROptions.firstPage = 0 Or OCROptions.lastPage = 0 Then
            Me.optPageRange_0.Checked = True
        Else
            Me.optPageRange_1.Checked = True
            Me.txtFirstPage.Text = CStr(OCROptions.firstPage)
            Me.txtLastPage.Text = CStr(OCROptions.lastPage)
        End If

        ' Sets the saved format here, but the chkOutputText block at the end of this method
        ' decides the final index.
        Me.cbOutputFormat.SelectedIndex = OCROptions.exportFormat

        If OCROptions.exportTextFile Then
            Me.lblOutputFormat.Enabled = True
            Me.cbOutputFormat.Enabled = True
        Else
            Me.lblOutputFormat.Enabled = False
            Me.cbOutputFormat.Enabled = False
        End If

        Me.chkCheckOrientations.CheckState = Bool2Check(OCROptions.checkSkew)
        Me.chkTwoDimensionalOCR.CheckState = Bool2Check(OCROptions.check2D)

        Me.txtOCRLanguages.Text = OCROptions.languages.GetSelectedNames

        ' Setting the check state raises chkUseCustomDict_CheckStateChanged, which enables or
        ' disables the path box and the browse button to match.
        If OCROptions.userDictionaryEnabled Then
            Me.chkUseCustomDict.CheckState = CheckState.Checked
            Me.txtLangDictFile.Text = OCROptions.userDictionaryPath
        Else
            Me.chkUseCustomDict.CheckState = CheckState.Unchecked
            Me.txtLangDictFile.Text = ""
        End If

        ' If this selects the lines format, the handler reloads udLineLength from wordsPerLine and
        ' enables it only when OCR is checked; the next line then sets the value anyway.
        Me.cbTextFormat.SelectedIndex = OCROptions.textGrouping
        Me.udLineLength.Value = OCROptions.wordsPerLine
        Me.udTimeoutValue.Value = OCROptions.timeoutSec

        ' Setting chkOutputText raises its handler, which also toggles the format controls and the
        ' warning label. When no text file is exported, the format index falls back to 0,
        ' overriding the value set above.
        If OCROptions.exportTextFile Then
            Me.chkOutputText.CheckState = CheckState.Checked
            Me.cbOutputFormat.SelectedIndex = OCROptions.exportFormat
        Else
            Me.chkOutputText.CheckState = CheckState.Unchecked
            Me.cbOutputFormat.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Reverses Initialize: each control state is written back into the shared OCROptions.
    ''' </summary>
    Public Overrides Sub ApplyOptions()
        ' Index n > 0 stores OCRType n-1, so index 3, which the mode handler treats as Auto,
        ' stores 2. Turbo stores the accurate mode plus the turbo flag, and Initialize shows index
        ' 0 from the flag alone.
        If Me.cbOCRMode.SelectedIndex > 0 Then
            'Select a non-turbo mode
            OCROptions.OCRType = Me.cbOCRMode.SelectedIndex - 1
            OCROptions.turboOCR = False
        Else
            OCROptions.OCRType = PdfGUIConstants.OcrModeSpecifier.OCRMODE_ACCURATE
            OCROptions.turboOCR = True
        End If


        ' A confidence outside 1 to 100 is ignored and the previous stored value stays.
        If Me.udConfidence.Value >= 1 And Me.udConfidence.Value <= 100 Then
            OCROptions.confidence = Me.udConfidence.Value
        End If

        OCROptions.includeOCR = Me.chkIncludeOCR.Checked
        OCROptions.includeICR = Me.chkIncludeICR.Checked

        OCROptions.includeBarcoding = Me.chkBarcodeRecognition.Checked

        OCROptions.alternation = Me.cbAlternation.SelectedIndex
        ' All pages is stored as 0/0, the form Initialize reads back. A specific range must fit in
        ' a Short, at most 32767.
        If Me.optPageRange_0.Checked Then
            OCROptions.firstPage = 0
            OCROptions.lastPage = 0
        Else
            OCROptions.firstPage = CShort(Me.txtFirstPage.Text)
            OCROptions.lastPage = CShort(Me.txtLastPage.Text)
        End If

        ' In VB the second "=" is a comparison, so each option receives the Boolean result of
        ' testing the check state.
        OCROptions.checkSkew = Me.chkCheckOrientations.CheckState = CheckState.Checked
        OCROptions.check2D = Me.chkTwoDimensionalOCR.CheckState = CheckState.Checked

        OCROptions.exportTextFile = Me.chkOutputText.CheckState = CheckState.Checked
        OCROptions.exportFormat = Me.cbOutputFormat.SelectedIndex

        OCROptions.zones.useZones = Me.chkUseOCRZones.CheckState = CheckState.Checked


        ' With the custom dictionary off, the path is cleared so no old path is stored with a
        ' disabled dictionary.
        If Me.chkUseCustomDict.CheckState = CheckState.Checked Then
            OCROptions.userDictionaryEnabled = True
            OCROptions.userDictionaryPath = Me.txtLangDictFile.Text
        Else
            OCROptions.userDictionaryEnabled = False
            OCROptions.userDictionaryPath = ""
        End If

        OCROptions.textGrouping = Me.cbTextFormat.SelectedIndex
        OCROptions.wordsPerLine = Me.udLineLength.Value
        OCROptions.timeoutSec = Me.udTimeoutValue.Value

    End Sub
    ''' <summary>
    ''' Opens a new OCRZonesForm on each click and keeps it in frmOCRZones. Show is modeless, so
    ''' this panel stays usable while it is open.
    ''' </summary>
    Private Sub btnDefineZones_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDefineZones.Click
        frmOCRZones = New OCRZonesForm
        frmOCRZones.Show()
    End Sub

    ''' <summary>
    ''' The dialog starts at the current path. Only a non-empty name of an existing file replaces
    ''' the text, so a cancelled dialog leaves the text unchanged.
    ''' </summary>
    Private Sub btnLangDictBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLangDictBrowse.Click
        FileDialog.FileName = Me.txtLangDictFile.Text
        FileDialog.ShowDialog()
        If FileDialog.FileName <> "" Then
            If FileIO.FileSystem.FileExists(FileDialog.FileName) Then
                Me.txtLangDictFile.Text = FileDialog.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' The line-length controls apply only to the lines format. Leaving that format always disables
    ''' them, but entering it enables them only when OCR is checked.
    ''' </summary>
    Private Sub cbTextFormat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbTextFormat.SelectedIndexChanged
        If Not IsInitialized Then Exit Sub
        If Me.cbTextFormat.SelectedIndex = PdfGUIConstants.OcrFormatSpecifier.OCR_FORMAT_LINES Then
            Me.udLineLength.Value = OCROptions.wordsPerLine
            If Me.chkIncludeOCR.CheckState = CheckState.Checked Then
                Me.lblLineLength.Enabled = True
                Me.udLineLength.Enabled = True
            End If
        Else
            Me.lblLineLength.Enabled = False
            Me.udLineLength.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' 2D OCR and zones exclude each other. retval starts at 1 (OK), so with zones off there is no
    ''' prompt and 2D simply stays on. OK unchecks zones, and Cancel unchecks 2D, which re-enters
    ''' this handler and does nothing for an unchecked box.
    ''' </summary>
    Private Sub chkTwoDimensionalOCR_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTwoDimensionalOCR.CheckStateChanged
        If Not IsInitialized Then Exit Sub
        If Me.chkTwoDimensionalOCR.CheckState = CheckState.Checked Then
            Dim retval As Short = 1
            If Me.chkUseOCRZones.CheckState = CheckState.Checked Then
                retval = CShort(MsgBox(My.Resources.S_CONFIRM_TURNOFF_OCRZONES, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, My.Resources.S_OCR_OPTION_CONFLICT))
            End If
            If retval = 1 Then
                Me.chkUseOCRZones.CheckState = CheckState.Unchecked
            Else
                Me.chkTwoDimensionalOCR.CheckState = CheckState.Unchecked
            End If
        End If
    End Sub

    ''' <summary>
    ''' The path box and browse button follow the dictionary check box. The grey background signals
    ''' that the path is not editable.
    ''' </summary>
    Private Sub chkUseCustomDict_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseCustomDict.CheckStateChanged
        If Not IsInitialized Then Exit Sub
        If Me.chkUseCustomDict.CheckState = CheckState.Checked Then
            Me.txtLangDictFile.Enabled = True
            Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Window
            Me.btnLangDictBrowse.Enabled = True
        Else
            Me.txtLangDictFile.Enabled = False
            Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Control
            Me.btnLangDictBrowse.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only when zones are enabled and being checked. The prompt text depends on whether
    ''' turbo, 2D or both are on. Cancel unchecks zones, which re-enters this handler and disables
    ''' Define Zones.
    ''' </summary>
    Private Sub chkUseOCRZones_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseOCRZones.CheckStateChanged
        If Not IsInitialized Then Exit Sub
        If (Me.chkUseOCRZones.Enabled And (Me.chkUseOCRZones.CheckState = CheckState.Checked)) Then
            Dim retVal As Short = 1
            If (Me.cbOCRMode.SelectedIndex = 0) And (Me.chkTwoDimensionalOCR.CheckState = CheckState.Checked) Then
                retVal = CShort(MsgBox(My.Resources.S_CONFIRM_TURNOFF_SUPERACCURATE_2D_OCR, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, My.Resources.S_OCR_OPTION_CONFLICT))
            ElseIf Me.cbOCRMode.SelectedIndex = 0 Then
                retVal = CShort(MsgBox(My.Resources.S_CONFIRM_TURNOFF_SUPERACCURATE_OCR, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, My.Resources.S_OCR_OPTION_CONFLICT))
            ElseIf Me.chkTwoDimensionalOCR.CheckState = CheckState.Checked Then
                retVal = CShort(MsgBox(My.Resources.S_CONFIRM_TURNOFF_2D_OCR, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, My.Resources.S_OCR_OPTION_CONFLICT))
            End If
            If retVal = 1 Then
                Me.btnDefineZones.Enabled = True
                ' Only turbo excludes zones. Leaving it raises cbOCRMode_SelectedIndexChanged, whose
                ' non-turbo branch may widen the language selection.
                If Me.cbOCRMode.SelectedIndex = 0 Then Me.cbOCRMode.SelectedIndex = 1
                Me.chkTwoDimensionalOCR.CheckState = CheckState.Unchecked
            Else
                Me.chkUseOCRZones.CheckState = CheckState.Unchecked
            End If
        Else
            Me.btnDefineZones.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' optLangDict is indexed as a control array. Only the button turning on acts, so the one
    ''' turning off does not undo the change. Button 0 enables the language combo, and button 1
    ''' enables the dictionary file path.
    ''' </summary>
    Private Sub optLangDict_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLangDict.CheckedChanged
        If Not IsInitialized Then Exit Sub
        If CBool(eventSender.Checked) Then
            If optLangDict(0).Checked Then
                Me.cbLanguage.Enabled = True
                Me.lblLangDict2.Enabled = True
                Me.txtLangDictFile.Enabled = False
                Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Control
                Me.btnLangDictBrowse.Enabled = False
            ElseIf optLangDict(1).Checked Then
                Me.cbLanguage.Enabled = False
                Me.lblLangDict2.Enabled = False
                Me.txtLangDictFile.Enabled = True
                Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Window
                Me.btnLangDictBrowse.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Trims the path first, so a blank or space-only path fails the existence test. While the
    ''' dictionary box is enabled, a missing file blocks saving with a warning and focuses the path.
    ''' When the box is disabled, the dictionary is silently turned off and cleared, so a hidden
    ''' setting cannot block saving.
    ''' </summary>
    Public Overrides Function CheckForm() As Boolean

        Me.txtLangDictFile.Text = Trim(Me.txtLangDictFile.Text)
        If Me.chkUseCustomDict.Checked And Not FileIO.FileSystem.FileExists(Me.txtLangDictFile.Text) Then
            If Me.chkUseCustomDict.Enabled Then
                MsgBox(My.Resources.S_LANGUAGE_DICTIONARY_NONEXISTENT, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MsgBoxStyle), My.Resources.S_INPUT_ERROR)
                Me.txtLangDictFile.Focus()
                Return False
            Else
                Me.chkUseCustomDict.Checked = False
                Me.txtLangDictFile.Clear()
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' All pages disables the bounds and writes "0", matching what ApplyOptions stores. The
    ''' LostFocus checks skip disabled boxes, so these zeros are not corrected.
    ''' </summary>
    Private Sub optPageRange_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPageRange_0.CheckedChanged
        If CBool(sender.Checked) Then
            Me.txtFirstPage.Enabled = False
            Me.lblPages1.Enabled = False
            Me.txtLastPage.Enabled = False
            Me.txtFirstPage.Text = "0"
            Me.txtLastPage.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Switching to a specific range starts both bounds at "1", a range the LostFocus checks
    ''' accept.
    ''' </summary>
    Private Sub optPageRange_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPageRange_1.CheckedChanged

        If CBool(sender.Checked) Then
            Me.txtFirstPage.Enabled = True
            Me.lblPages1.Enabled = True
            Me.txtLastPage.Enabled = True
            Me.txtFirstPage.Text = "1"
            Me.txtLastPage.Text = "1"
        End If

    End Sub

    ''' <summary>
    ''' Configures the dictionary dialog before Initialize. With CheckFileExists set, the dialog
    ''' itself rejects names of files that do not exist.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.cbAlternation.SelectedIndex = 0
        ' Actions to perform when this view tab loads
        Me.FileDialog.Title = My.Resources.S_SELECT_LANGUAGE_DICTIONARY
        Me.FileDialog.CheckFileExists = True
        Me.FileDialog.Multiselect = False
        Me.FileDialog.ShowReadOnly = False

        Initialize()

    End Sub

    ''' <summary>
    ''' Turbo (index 0) cannot use zones. OK turns zones off, and Cancel restores the saved mode. In
    ''' turbo and the other non-Auto modes, a selection holding only the default language is widened
    ''' to all basic languages.
    ''' </summary>
    Private Sub cbOCRMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOCRMode.SelectedIndexChanged
        If Not IsInitialized Then Exit Sub
        If Me.cbOCRMode.Tag = "Initializing" Then Exit Sub
        If Me.cbOCRMode.SelectedIndex = 0 Then
            Dim retval As Short = 1
            If Me.chkUseOCRZones.CheckState = CheckState.Checked Then
                retval = CShort(MsgBox(My.Resources.S_CONFIRM_TURNOFF_OCRZONES, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, My.Resources.S_OCR_OPTION_CONFLICT))
            End If
            If retval = 1 Then
                Me.chkUseOCRZones.CheckState = CheckState.Unchecked
            Else
                ' Going back re-enters this handler, whose branch for the saved mode sees to the
                ' languages.
                Me.cbOCRMode.SelectedIndex = OCROptions.OCRType + 1
                Exit Sub
            End If

            If OCROptions.languages.NumSelectedLanguages = 1 And OCROptions.languages.IsSelected(My.Resources.S_LANG_DEFAULT_CODE) Then
                OCROptions.languages.SelectAllBasicLanguagesOnly()
                Me.txtOCRLanguages.Text = OCROptions.languages.GetSelectedNames
            End If

        ElseIf Me.cbOCRMode.SelectedIndex = 3 Then '' Auto
            ' Auto needs exactly one language from the five listed acronyms. No language, two or
            ' more, or any other single language resets the selection to the default language; a
            ' single "ITAL" is kept as it is.
            If OCROptions.languages.NumSelectedLanguages > 1 Or OCROptions.languages.NumSelectedLanguages = 0 Then
                OCROptions.languages.DeselectAll()
                OCROptions.languages.SelectLanguage(My.Resources.S_LANG_DEFAULT_CODE)
                Me.txtOCRLanguages.Text = OCROptions.languages.GetSelectedNames
            ElseIf OCROptions.languages.NumSelectedLanguages = 1 Then
                Dim acr As String = OCROptions.languages.GetSelectedAcronyms
                Select Case acr
                    Case "ENGL", "FREN", "GERM", "ITAL", "SPAN"
                    Case Else
                        OCROptions.languages.DeselectAll()
                        OCROptions.languages.SelectLanguage(My.Resources.S_LANG_DEFAULT_CODE)
                        Me.txtOCRLanguages.Text = OCROptions.languages.GetSelectedNames
                End Select
            End If

        Else
            If OCROptions.languages.NumSelectedLanguages = 1 And OCROptions.languages.IsSelected(My.Resources.S_LANG_DEFAULT_CODE) Then
                OCROptions.languages.SelectAllBasicLanguagesOnly()
                Me.txtOCRLanguages.Text = OCROptions.languages.GetSelectedNames
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty bound or one below 1 becomes "1", and a last page below the first is raised to it.
    ''' For example, first 5 and last 3 turn last into 5. Only enabled boxes are checked.
    ''' </summary>
    Private Sub txtLastPage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastPage.LostFocus
        If Me.txtLastPage.Enabled Then
            If Me.txtLastPage.Text = "" OrElse CInt(Me.txtLastPage.Text) < 1 Then
                Beep()
                Me.txtLastPage.Text = "1"
            ElseIf CInt(Me.txtFirstPage.Text) > CInt(Me.txtLastPage.Text) Then
                Beep()
                Me.txtLastPage.Text = Me.txtFirstPage.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting the initiator's Tag to "INITIATOR" ignores a nested call for the same check box and
    ''' is cleared at the end. With val True, the groups open, but each sub-control still follows
    ''' its own check box or selection. The mode combo needs OCR, and the language and text-format
    ''' groups need OCR or ICR.
    ''' </summary>
    Private Sub SetEnabledState(ByVal val As Boolean, ByRef ctrl As CheckBox)
        If ctrl.Tag = "INITIATOR" Then Exit Sub

        ctrl.Tag = "INITIATOR"

        If val Then
            ' Enable all of the option controls
            Me.frMode.Enabled = True
            If Me.chkIncludeOCR.CheckState = CheckState.Checked Then
                Me.lblOCRMode.Enabled = True
                Me.cbOCRMode.Enabled = True
            Else
                Me.lblOCRMode.Enabled = False
                Me.cbOCRMode.Enabled = False
            End If

            Me.lblConfidenceLevel.Enabled = True
            Me.udConfidence.Enabled = True
            Me.lblConfidencePct.Enabled = True

            Me.frZones.Enabled = True
            Me.chkUseOCRZones.Enabled = True
            If Me.chkUseOCRZones.CheckState = CheckState.Checked Then
                Me.btnDefineZones.Enabled = True
            End If

            Me.frPageRange.Enabled = True
            Me.optPageRange_0.Enabled = True
            Me.optPageRange_1.Enabled = True
            If Me.optPageRange_1.Checked Then
                Me.txtFirstPage.Enabled = True
                Me.txtLastPage.Enabled = True
                Me.lblPages1.Enabled = True
            End If

            Me.cbAlternation.Enabled = True

            Me.frDocOrientation.Enabled = True
            Me.chkCheckOrientations.Enabled = True
            Me.chkTwoDimensionalOCR.Enabled = True

            If Me.chkIncludeOCR.CheckState = CheckState.Checked Or Me.chkIncludeICR.CheckState = CheckState.Checked Then
                Me.frLangDictionary.Enabled = True
            Else
                Me.frLangDictionary.Enabled = False
            End If
            Me.lblLangDict.Enabled = True
            Me.txtOCRLanguages.Enabled = True
            Me.btnAddLanguages.Enabled = True
            Me.chkUseCustomDict.Enabled = True

            If Me.chkUseCustomDict.CheckState = CheckState.Unchecked Then
                Me.txtLangDictFile.Enabled = False
                Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Control
                Me.btnLangDictBrowse.Enabled = False
            Else
                Me.txtLangDictFile.Enabled = True
                Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Window
                Me.btnLangDictBrowse.Enabled = True
            End If

            If Me.chkIncludeOCR.CheckState = CheckState.Checked Or Me.chkIncludeICR.CheckState = CheckState.Checked Then
                Me.frTextFormat.Enabled = True
                Me.lblTextFormat.Enabled = True
                Me.cbTextFormat.Enabled = True
                If Me.cbTextFormat.SelectedIndex = PdfGUIConstants.OcrFormatSpecifier.OCR_FORMAT_LINES Then
                    Me.lblLineLength.Enabled = True
                    Me.udLineLength.Enabled = True
                End If
            Else
                Me.frTextFormat.Enabled = False
                Me.lblTextFormat.Enabled = False
                Me.cbTextFormat.Enabled = False
                Me.lblLineLength.Enabled = False
                Me.udLineLength.Enabled = False
            End If

            Me.frTimeoutSettings.Enabled = True
            Me.lblTimeoutValue1.Enabled = True
            Me.lblTimeoutValue2.Enabled = True
            Me.udTimeoutValue.Enabled = True

            ' The text output group opens only when OCR is the initiator. An ICR or barcode call
            ' closes it if OCR is unchecked, and leaves it untouched if OCR is checked.
            If ctrl Is chkIncludeOCR Then
                Me.frOutput.Enabled = True
                Me.chkOutputText.Enabled = True
                If Me.chkOutputText.CheckState = CheckState.Checked Then
                    Me.lblOutputFormat.Enabled = True
                    Me.cbOutputFormat.Enabled = True
                End If

            ElseIf Me.chkIncludeOCR.CheckState = CheckState.Unchecked Then
                Me.frOutput.Enabled = False
                Me.chkOutputText.Enabled = False
                Me.lblOutputFormat.Enabled = False
                Me.cbOutputFormat.Enabled = False
            End If
        Else
            ' Disable all of the option controls
            Me.frMode.Enabled = False
            Me.lblOCRMode.Enabled = False
            Me.cbOCRMode.Enabled = False

            Me.lblConfidenceLevel.Enabled = False
            Me.udConfidence.Enabled = False
            Me.lblConfidencePct.Enabled = False

            Me.frZones.Enabled = False
            Me.chkUseOCRZones.Enabled = False
            Me.btnDefineZones.Enabled = False

            Me.frPageRange.Enabled = False
            Me.optPageRange_0.Enabled = False
            Me.optPageRange_1.Enabled = False
            Me.txtFirstPage.Enabled = False
            Me.txtLastPage.Enabled = False
            Me.lblPages1.Enabled = False

            Me.cbAlternation.Enabled = False

            Me.frDocOrientation.Enabled = False
            Me.chkCheckOrientations.Enabled = False
            Me.chkTwoDimensionalOCR.Enabled = False

            Me.frLangDictionary.Enabled = False
            Me.lblLangDict.Enabled = False
            Me.txtOCRLanguages.Enabled = False
            Me.btnAddLanguages.Enabled = False
            Me.chkUseCustomDict.Enabled = False
            Me.txtLangDictFile.Enabled = False
            Me.txtLangDictFile.BackColor = System.Drawing.SystemColors.Control
            Me.btnLangDictBrowse.Enabled = False

            Me.frTextFormat.Enabled = False
            Me.lblTextFormat.Enabled = False
            Me.cbTextFormat.Enabled = False
            Me.lblLineLength.Enabled = False
            Me.udLineLength.Enabled = False

            Me.frTimeoutSettings.Enabled = False
            Me.lblTimeoutValue1.Enabled = False
            Me.lblTimeoutValue2.Enabled = False
            Me.udTimeoutValue.Enabled = False

            Me.frOutput.Enabled = False
            Me.chkOutputText.Enabled = False
            Me.lblOutputFormat.Enabled = False
            Me.cbOutputFormat.Enabled = False
        End If

        ctrl.Tag = ""
    End Sub
    ''' <summary>
    ''' Unchecking ICR while barcode stays on re-runs the enabling with barcode as initiator, which
    ''' closes the groups that needed ICR. With OCR still checked, no call is made because OCR keeps
    ''' those groups open. The warning shows when ICR or barcode is checked and the format index is
    ''' above 0. With either box checked and index 0, the warning keeps its current visibility.
    ''' </summary>
    Private Sub chkIncludeICR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIncludeICR.CheckedChanged
        If Me.chkIncludeICR.CheckState = CheckState.Checked Then
            SetEnabledState(True, chkIncludeICR)
        ElseIf (Me.chkIncludeOCR.CheckState = CheckState.Unchecked And Me.chkBarcodeRecognition.CheckState = CheckState.Unchecked) Then
            SetEnabledState(False, chkIncludeICR)
        ElseIf Me.chkBarcodeRecognition.CheckState = CheckState.Checked Then
            SetEnabledState(True, chkBarcodeRecognition)
        End If

        If Not (chkIncludeICR.Checked Or chkBarcodeRecognition.Checked) Then
            Me.lblAuxFiletypeWarning.Visible = False
        ElseIf cbOutputFormat.SelectedIndex > 0 Then
            Me.lblAuxFiletypeWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the ICR handler, unchecking barcode while OCR or ICR is on makes no call, because
    ''' barcode opens no group of its own.
    ''' </summary>
    Private Sub chkBarcodeRecognition_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkBarcodeRecognition.CheckedChanged

        If Me.chkBarcodeRecognition.CheckState = CheckState.Checked Then
            SetEnabledState(True, chkBarcodeRecognition)
        ElseIf (Me.chkIncludeOCR.CheckState = CheckState.Unchecked And Me.chkIncludeICR.CheckState = CheckState.Unchecked) Then
            SetEnabledState(False, chkBarcodeRecognition)
        End If

        If Not (chkIncludeICR.Checked Or chkBarcodeRecognition.Checked) Then
            Me.lblAuxFiletypeWarning.Visible = False
        ElseIf cbOutputFormat.SelectedIndex > 0 Then
            Me.lblAuxFiletypeWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking OCR while ICR or barcode is on re-runs the enabling with that box as initiator,
    ''' which closes the mode combo and the text output group.
    ''' </summary>
    Private Sub chkIncludeOCR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIncludeOCR.CheckedChanged
        If Me.chkIncludeOCR.CheckState = CheckState.Checked Then
            SetEnabledState(True, chkIncludeOCR)
        ElseIf (Me.chkIncludeICR.CheckState = CheckState.Unchecked And Me.chkBarcodeRecognition.CheckState = CheckState.Unchecked) Then
            SetEnabledState(False, chkIncludeOCR)
        ElseIf Me.chkIncludeICR.CheckState = CheckState.Checked Then
            SetEnabledState(True, chkIncludeICR)
        ElseIf Me.chkBarcodeRecognition.CheckState = CheckState.Checked Then
            SetEnabledState(True, chkBarcodeRecognition)
        End If
    End Sub

    ''' <summary>
    ''' The format combo and the auxiliary file-type warning are usable only while a text file is
    ''' exported.
    ''' </summary>
    Private Sub chkOutputText_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOutputText.CheckStateChanged
        If Not IsInitialized Then Exit Sub
        Me.lblOutputFormat.Enabled = Me.chkOutputText.Checked
        Me.cbOutputFormat.Enabled = Me.chkOutputText.Checked
        Me.lblAuxFiletypeWarning.Enabled = Me.chkOutputText.Checked
    End Sub

    ''' <summary>
    ''' The language dialog is modal. After it closes, the text is refreshed from
    ''' OCROptions.languages.
    ''' </summary>
    Private Sub btnAddLanguages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddLanguages.Click
        Dim langform As New OCRLanguagesForm
        langform.ShowDialog()
        txtOCRLanguages.Text = OCROptions.languages.GetSelectedNames
    End Sub

    ''' <summary>
    ''' The auxiliary file-type warning shows for format indexes above 0 when ICR or barcode is
    ''' checked. Index 0 always hides it.
    ''' </summary>
    Private Sub cbOutputFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOutputFormat.SelectedIndexChanged
        If Me.cbOutputFormat.SelectedIndex > 0 Then

            If chkIncludeICR.Checked Or chkBarcodeRecognition.Checked Then
                Me.lblAuxFiletypeWarning.Visible = True
            End If
        Else
            Me.lblAuxFiletypeWarning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A key that IsValidIntegerInput rejects beeps, and setting e.Handled keeps it out of the box.
    ''' </summary>
    Private Sub txtFirstPage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstPage.KeyPress
        If Not IsValidIntegerInput(e.KeyChar, Me.txtFirstPage.Text, Me.txtFirstPage.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub txtLastPage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastPage.KeyPress
        If Not IsValidIntegerInput(e.KeyChar, Me.txtLastPage.Text, Me.txtLastPage.SelectionStart, False) Then
            Beep()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the last-page check. An empty bound or one below 1 becomes "1", and a first page
    ''' above the last drops to it; for example, first 7 and last 4 turn first into 4.
    ''' </summary>
    Private Sub txtFirstPage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstPage.LostFocus
        If Me.txtFirstPage.Enabled Then
            If Me.txtFirstPage.Text = "" OrElse CInt(Me.txtFirstPage.Text) < 1 Then
                Beep()
                Me.txtFirstPage.Text = "1"
            ElseIf CInt(Me.txtFirstPage.Text) > CInt(Me.txtLastPage.Text) Then
                Beep()
                Me.txtFirstPage.Text = Me.txtLastPage.Text
            End If
        End If
    End Sub
End Class
