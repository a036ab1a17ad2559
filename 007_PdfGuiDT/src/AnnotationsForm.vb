' Builds the annotations panel, a form derived from PdfCGuiPanel that fills and preselects its
' field, font, alignment, image, alternation and unit lists and keeps the watermark controls
' consistent with one another. The constructor sets defaults, then calls several change handlers
' itself so that enabled states match those defaults before any user action. The watermark
' handlers enable the option panel and the page-range boxes, let the user browse for an image
' file, and filter keystrokes in the page boxes. When a page box loses focus, it is normalized
' through one shared page check.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Partial Friend Class AnnotationsForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
	
	Public Sub New()
		MyBase.New()
		' IsInitialized is cleared while the designer code and default selections run, and it is
		' set only after them, so the handler calls below run against a fully built form.
		IsInitialized = False
		InitializeComponent()
		' The item order follows AnnotationTypeSpecifier, which btnAddHeaderFooter_Click relies on.
		FieldTypeCombo.Items.AddRange(New Object() {My.Resources.S_DATE_STAMP, My.Resources.S_PAGESTYLE_PAGE_NUMBER, My.Resources.S_BATES_STAMP, My.Resources.S_CUSTOM_TEXT})
		FontCombo.SelectedIndex = 0
		' IndexOf returns -1 if "12" is not among the size items, which leaves the list with no
		' selection rather than raising an error.
		FontSizeCombo.SelectedIndex = FontSizeCombo.Items.IndexOf("12")
		AlignmentCombo.SelectedIndex = 0
		cbImageType.SelectedIndex = 0
		cbStampAlternation.SelectedIndex = 0
		cbXUnits.SelectedIndex = 0
		cbYUnits.SelectedIndex = 0
		cbWidthUnits.SelectedIndex = 0
		cbHeightUnits.SelectedIndex = 0
		IsInitialized = True
		' Calling each handler once here applies its enable rules to the starting state after
		' IsInitialized is set. The relevant control is passed as sender, as a real event would
		' pass it.
		chkMasking_CheckStateChanged(chkMasking, New System.EventArgs())
		chkUseWatermark_CheckStateChanged(chkUseWatermark, New System.EventArgs())
		optWMPageRange_CheckedChanged(optWMPageRange_0, New System.EventArgs())
		txtStampFilename_TextChanged(txtStampFilename, New System.EventArgs())
	End Sub

	Public WithEvents chkMasking As System.Windows.Forms.CheckBox
	Public WithEvents frMaskRange As System.Windows.Forms.GroupBox
	Public WithEvents btnGrayChooser_1 As System.Windows.Forms.Button
	Public WithEvents GrayValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents btnBlueChooser_1 As System.Windows.Forms.Button
	Public WithEvents btnGreenChooser_1 As System.Windows.Forms.Button
	Public WithEvents BlueValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents GreenValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents RedValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents btnRedChooser_1 As System.Windows.Forms.Button
	Public WithEvents btnGrayChooser_0 As System.Windows.Forms.Button
	Public WithEvents btnBlueChooser_0 As System.Windows.Forms.Button
	Public WithEvents btnGreenChooser_0 As System.Windows.Forms.Button
	Public WithEvents btnRedChooser_0 As System.Windows.Forms.Button
	Public WithEvents GrayValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents RedValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents GreenValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents BlueValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents lblMaxMaskval As System.Windows.Forms.Label
	Public WithEvents lblMinMaskval As System.Windows.Forms.Label
	Public WithEvents lblGrayMaskRange As System.Windows.Forms.Label
	Public WithEvents lblBlueMaskRange As System.Windows.Forms.Label
	Public WithEvents lblGreenMaskRange As System.Windows.Forms.Label
	Public WithEvents lblRedMaskRange As System.Windows.Forms.Label
    Public WithEvents frDimensions As System.Windows.Forms.GroupBox
    Public WithEvents cbXUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbYUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbWidthUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbHeightUnits As System.Windows.Forms.ComboBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents lblXUnits As System.Windows.Forms.Label
    Public WithEvents lblYUnits As System.Windows.Forms.Label
    Public WithEvents txtStampFilename As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	''' <summary>
	''' Compatibility control arrays let indexed controls of one kind be reached by index instead of
	''' by their separate field names.
	''' </summary>
	Public WithEvents BlueValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents GrayValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents GreenValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents RedValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	
	Public WithEvents btnBlueChooser As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents btnGrayChooser As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents btnGreenChooser As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents BrowseDialog As System.Windows.Forms.OpenFileDialog
    Public WithEvents frWMProperties As System.Windows.Forms.GroupBox
    Public WithEvents picWMOptions As System.Windows.Forms.Panel
	Friend WithEvents udOpacity As System.Windows.Forms.NumericUpDown
	Public WithEvents btnBrowseWM As System.Windows.Forms.Button
    Public WithEvents txtWMFilename As System.Windows.Forms.TextBox
	Public WithEvents txtFirstWMPage As System.Windows.Forms.TextBox
	Public WithEvents txtLastWMPage As System.Windows.Forms.TextBox
	Public WithEvents optWMPageRange_0 As System.Windows.Forms.RadioButton
	Public WithEvents optWMPageRange_1 As System.Windows.Forms.RadioButton
	Public WithEvents lblOpacity2 As System.Windows.Forms.Label
    Public WithEvents lblOpacity1 As System.Windows.Forms.Label
    Public WithEvents lblFilename As System.Windows.Forms.Label
    Public WithEvents lblWMPages1 As System.Windows.Forms.Label
    Public WithEvents lblWMPageRange As System.Windows.Forms.Label
	Public WithEvents cbWMAlternation As System.Windows.Forms.ComboBox

	Private Sub chkUseWatermark_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWatermark.CheckStateChanged
		' Disabling the panel disables every control inside it, and an Indeterminate state counts
		' as unchecked.
		picWMOptions.Enabled = (chkUseWatermark.CheckState = System.Windows.Forms.CheckState.Checked)
	End Sub

	Private Sub btnBrowseWM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseWM.Click
		BrowseDialog.Title = My.Resources.S_SELECT_WATERMARK_FILE
		' The filter text is a description, a pipe, then semicolon-separated patterns, so the
		' dialog shows one entry covering all six image extensions.
		BrowseDialog.Filter = My.Resources.S_FTYPE_IMAGE_FILES & "|*.jpg;*.jpeg;*.tif;*.tiff;*.bmp;*.png"
		' Seeding FileName with the current text opens the dialog at the existing choice. A
		' cancelled dialog leaves the text box as it was.
		BrowseDialog.FileName = txtWMFilename.Text
		If BrowseDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtWMFilename.Text = BrowseDialog.FileName
	End Sub

	' The page boxes are used only for a range of pages.
	Private Sub optWMPageRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWMPageRange_0.CheckedChanged, optWMPageRange_1.CheckedChanged
		' Both buttons share this handler, and one switch fires it for each of them. Because it
		' reads optWMPageRange_1 every time, the result is the same whichever button is the
		' sender.
		txtFirstWMPage.Enabled = optWMPageRange_1.Checked
		txtLastWMPage.Enabled = optWMPageRange_1.Checked
	End Sub

	Private Sub txtWMPage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstWMPage.KeyPress, txtLastWMPage.KeyPress
		Dim box As TextBox = CType(sender, TextBox)
		' Setting Handled stops a rejected character from reaching the box, so it is never
		' inserted. The current text and caret position let the validator judge the key in
		' context.
		If IsValidIntegerInput(e.KeyChar, box.Text, box.SelectionStart, False) = False Then
			Beep()
			e.Handled = True
		End If
	End Sub

	' Same rule as the stamp page boxes: a page outside 1..32767 becomes the fallback.
	Private Function CheckedPage(ByVal text As String, ByVal fallback As String) As String
		' OrElse short-circuits, so non-numeric or over-long text is rejected before CInt runs; a
		' ten-digit entry would otherwise overflow Integer. For example, "0" and "40000" both fail
		' the range check and take the fallback. IsNumeric("") is False, so an empty box takes the
		' fallback as well.
		If Not IsNumeric(text) OrElse Len(text) > 5 OrElse CInt(text) < 1 OrElse CInt(text) > 32767 Then
			Beep()
			text = fallback
		End If
		' Val and CShort normalize the accepted text, so "007" comes back as "7" and "1.5" is
		' rounded to "2".
		Return CStr(CShort(Val(text)))
	End Function

	Private Sub txtFirstWMPage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstWMPage.LostFocus
		' An invalid first page reverts to "1".
		txtFirstWMPage.Text = CheckedPage(txtFirstWMPage.Text, "1")
	End Sub

	' An invalid last page falls back to the first page.
	Private Sub txtLastWMPage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastWMPage.LostFocus
		' The first page is read at the moment focus leaves. For example, a last page of "0" with
		' a first page of "3" becomes "3".
		txtLastWMPage.Text = CheckedPage(txtLastWMPage.Text, txtFirstWMPage.Text)
	End Sub

	Private Sub lblNotSupported_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNotSupported.Click

	End Sub
End Class
