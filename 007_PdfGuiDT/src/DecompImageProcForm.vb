''' <summary>
''' Lets the user pick rasterization settings for decompressed PDF pages: an automatic or manual
''' DPI, an automatic or chosen colour treatment, and whether to keep the background. Initialize,
''' called on Load, copies DecompressionOptions.rasterization into the controls, CheckForm validates
''' the manual DPI, and ApplyOptions writes the controls back. The IsInitialized flag makes the
''' event handlers do nothing while the designer builds the controls. After that, setting a radio
''' button in code fires its handler, so Initialize sets the buttons before it sets the values they
''' would overwrite. Keep-background controls are enabled only when the chosen colour item's text
''' matches the black resource string.
''' </summary>
Friend Class DecompImageProcForm
    Inherits PdfCGuiPanel.PdfCGuiPanel
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' Stays False until the lists are filled, so CheckedChanged and SelectedIndexChanged
        ' events raised by InitializeComponent return at once.
        IsInitialized = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Populate the DPI combobox
        Dim i As Integer

        ' Adds 24 preset values, from 50 to 1200; the user may still type any value.
        For i = 50 To 1200 Step 50
            Me.DpiCombo.Items.Add(CStr(i))
        Next

        ' ApplyOptions maps list positions 0, 1 and 2 to bitonal, greyscale and colour, so these
        ' items must keep this order.
        Me.cbColorspace.Items.Add(My.Resources.S_CBITEM_BLACK_AND_WHITE)
        Me.cbColorspace.Items.Add(My.Resources.S_CBITEM_GREYSCALE)
        Me.cbColorspace.Items.Add(My.Resources.S_CBITEM_COLOR)

        IsInitialized = True
    End Sub
#End Region
    Const RES_AUTO_OPTION As Short = 0
    Const RES_MANUAL_OPTION As Short = 1

    Public Overrides Sub Initialize()
        DecompressionOptions.rasterization.rasterize = True

        ' Checking a radio button here fires its CheckedChanged handler, because IsInitialized is
        ' already True.
        If (DecompressionOptions.rasterization.dpi = PdfGUIConstants.PDF_AUTO_DPI) Then
            Me.ResolutionOption_0.Checked = True
        Else
            Me.ResolutionOption_1.Checked = True
            ' Runs after the handler has filled the combo from CImageProcessingOptions, so the
            ' stored DPI is the value that ends up shown.
            Me.DpiCombo.Text = DecompressionOptions.rasterization.dpi
        End If

        If (DecompressionOptions.rasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_AUTO) Then
            Me.PDFColorToggle_0.Checked = True
            Me.cbColorspace.SelectedIndex = -1
            ' The PDFColorToggle_0 handler also disables these controls, but only if that button
            ' was not already checked, since otherwise no CheckedChanged event fires.
            Me.frAutoSegmentation.Enabled = False
            Me.chkKeepBackground.Enabled = False
            Me.lblAutoSegTitle2.Enabled = False
        Else
            Me.PDFColorToggle_1.Checked = True
            ' The stored treatment is assumed to be one more than its list position, so the items
            ' added in New must stay in the order black and white, greyscale, colour.
            Me.cbColorspace.SelectedIndex = DecompressionOptions.rasterization.colorTreatment - 1
        End If

        ' Set whatever the colour mode is, so the stored choice is shown even when the checkbox is
        ' disabled.
        Me.chkKeepBackground.CheckState = MainModule.Bool2Check(DecompressionOptions.rasterization.keepBackground)
    End Sub

    Public Overrides Sub ApplyOptions()
        DecompressionOptions.rasterization.rasterize = True

        If (Me.ResolutionOption_0.Checked = True) Then
            DecompressionOptions.rasterization.dpi = PdfGUIConstants.PDF_AUTO_DPI
        Else
            ' CheckForm has made sure the text converts to a Short.
            DecompressionOptions.rasterization.dpi = CShort(Me.DpiCombo.Text)
        End If

        If (Me.PDFColorToggle_0.Checked = True) Then
            DecompressionOptions.rasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_AUTO
        Else
            ' If nothing is selected, SelectedIndex is -1 and the Else branch below runs.
            If (Me.cbColorspace.SelectedIndex = 0) Then
                DecompressionOptions.rasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_BITONAL
            ElseIf (Me.cbColorspace.SelectedIndex = 1) Then
                DecompressionOptions.rasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_GREYSCALE
            ElseIf (Me.cbColorspace.SelectedIndex = 2) Then
                DecompressionOptions.rasterization.colorTreatment = PdfGUIConstants.PdfInputSpecifier.PDF_COLORSPACE_COLOR
            Else
                ' After the warning, colorTreatment keeps its earlier value and the method goes on
                ' to store keepBackground.
                MsgBox(My.Resources.S_INVALID_COLORSPACE_TREATMENT, MsgBoxStyle.Exclamation, My.Resources.S_ERROR)
            End If
        End If

        ' Stored even when the checkbox is disabled, so it keeps the last value shown.
        DecompressionOptions.rasterization.keepBackground = (Me.chkKeepBackground.CheckState = CheckState.Checked)
    End Sub

    Private Sub cbColorspace_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbColorspace.SelectedIndexChanged
        If Not IsInitialized Then Exit Sub

        ' The text is lower-cased before the search, so only an item whose lower-cased text
        ' contains S_CBITEM_BLACK enables segmentation. An empty selection never matches.
        If (InStr(LCase(Me.cbColorspace.Text), My.Resources.S_CBITEM_BLACK) > 0) Then
            Me.frAutoSegmentation.Enabled = True
            Me.chkKeepBackground.Enabled = True
            Me.lblAutoSegTitle2.Enabled = True
        Else
            Me.frAutoSegmentation.Enabled = False
            Me.chkKeepBackground.Enabled = False
            Me.lblAutoSegTitle2.Enabled = False
        End If
    End Sub

    Private Sub frmDecompImageProc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Initialize()
    End Sub

    Public Overrides Function CheckForm() As Boolean
        Dim frmVal As Boolean = True

        ' A manual resolution must be a number ApplyOptions can store.
        If Me.ResolutionOption_1.Checked And Not (IsNumeric(Me.DpiCombo.Text) AndAlso Val(Me.DpiCombo.Text) >= 1 AndAlso Val(Me.DpiCombo.Text) <= 32767) Then
            Beep()
            Me.DpiCombo.Focus()
            frmVal = False
        End If

        Return frmVal
    End Function

    Private Sub ResolutionOption_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResolutionOption_0.CheckedChanged
        If Not IsInitialized Then Exit Sub

        If sender.checked Then
            Me.DpiCombo.Enabled = False
            ' The text is cleared because ApplyOptions stores PDF_AUTO_DPI for automatic mode and
            ' ignores the text.
            Me.DpiCombo.Text = ""
            Me.DpiCombo.BackColor = SystemColors.Control
        End If
    End Sub
    Private Sub ResolutionOption_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResolutionOption_1.CheckedChanged
        If Not IsInitialized Then Exit Sub

        If sender.checked Then
            Me.DpiCombo.Enabled = True
            ' The default comes from CImageProcessingOptions, not DecompressionOptions. An
            ' automatic or zero DPI there becomes 300, and any other value is copied as it is.
            If (CImageProcessingOptions.pdfRasterization.dpi = PdfGUIConstants.PDF_AUTO_DPI) Then
                Me.DpiCombo.Text = 300
            ElseIf (CImageProcessingOptions.pdfRasterization.dpi = 0) Then
                Me.DpiCombo.Text = "300"
            Else
                Me.DpiCombo.Text = CImageProcessingOptions.pdfRasterization.dpi
            End If
            Me.DpiCombo.BackColor = SystemColors.Window
        End If
    End Sub
    Private Sub PDFColorToggle_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFColorToggle_0.CheckedChanged
        If Not IsInitialized Then Exit Sub

        If sender.Checked Then
            Me.cbColorspace.Enabled = False
            ' Clearing the selection fires SelectedIndexChanged. With empty text, that handler
            ' also disables the segmentation controls.
            Me.cbColorspace.SelectedIndex = -1
            Me.cbColorspace.BackColor = SystemColors.Control

            Me.frAutoSegmentation.Enabled = False
            Me.chkKeepBackground.Enabled = False
            Me.lblAutoSegTitle2.Enabled = False
        End If
    End Sub

    Private Sub PDFColorToggle_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFColorToggle_1.CheckedChanged
        If Not IsInitialized Then Exit Sub

        If sender.Checked Then
            Me.cbColorspace.Enabled = True
            ' Selects the first item, which is black and white. This fires SelectedIndexChanged,
            ' and the check below repeats the same enabling rule.
            Me.cbColorspace.SelectedIndex = 0
            Me.cbColorspace.BackColor = SystemColors.Window

            If (InStr(LCase(Me.cbColorspace.Text), My.Resources.S_CBITEM_BLACK) > 0) Then
                Me.frAutoSegmentation.Enabled = True
                Me.chkKeepBackground.Enabled = True
                Me.lblAutoSegTitle2.Enabled = True
            Else
                Me.frAutoSegmentation.Enabled = False
                Me.chkKeepBackground.Enabled = False
                Me.lblAutoSegTitle2.Enabled = False
            End If
        End If
    End Sub
    Private Sub DpiCombo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DpiCombo.KeyPress
        If Not IsInitialized Then Exit Sub

        ' Setting Handled drops the typed character before it reaches the text, so letters cannot
        ' be typed. Pasted text is still checked by CheckForm.
        If Not IsValidIntegerInput(e.KeyChar, Me.DpiCombo.Text, Me.DpiCombo.SelectionStart, False) Then
            Beep()
            e.Handled = True
            Exit Sub
        End If
    End Sub

End Class
