' Edits a single text annotation held in m_annot. The caller sets m_annot and then calls
' FillFields, which loads the style, size and alignment lists from the global style arrays and
' from frmAnnotations' own combos. OK writes the edited format, font, size, colour and alignment
' back into that same object and asks frmAnnotations to refresh. Cancel closes the form without
' writing anything.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Friend Class AnnotationPropertiesForm
	Inherits System.Windows.Forms.Form
    Public m_annot As clsCVTextAnnotation

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ' FontSizeCombo is editable: a size that is not a number keeps the stamp as it was.
        If Not IsNumeric(FontSizeCombo.Text) Then
            Beep()
            FontSizeCombo.Focus()
            Exit Sub
        End If

        ' Date and page-number stamps take their format from the chosen style entry, while other
        ' types use the free text.
        If (m_annot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE Or m_annot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM) Then
            m_annot.annotFormat = StyleCombo.Text
        Else
            m_annot.annotFormat = CustomTextBox.Text
        End If

        m_annot.fontName = FontCombo.Text
        ' CShort rounds fractional sizes, so "12.6" becomes 13.
        m_annot.fontSize = CShort(FontSizeCombo.Text)
        ' Stored as an OLE colour, so pure red becomes 255 (&H0000FF).
        m_annot.color = ColorTranslator.ToOle(picColor.BackColor)
        ' The list position is stored, so it matches frmAnnotations.AlignmentCombo only because
        ' FillFields copies that combo in order.
        m_annot.alignment = AlignmentCombo.SelectedIndex

        frmAnnotations.RefreshItems()

        Me.Close()
    End Sub

    Public Sub FillFields()
        Dim i As Short
        ' With no annotation, the lists keep their previous contents.
        If m_annot Is Nothing Then
            Exit Sub
        End If

        ' Clearing first keeps repeated calls from duplicating entries.
        StyleCombo.Items.Clear()
        FontSizeCombo.Items.Clear()
        AlignmentCombo.Items.Clear()

        If m_annot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM Then
            For i = 0 To UBound(pageStyleList) Step 1
                StyleCombo.Items.Add(pageStyleList(i))
            Next
        ElseIf m_annot.annotType = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_DATE Then
            For i = 0 To UBound(dateStyleList) Step 1
                StyleCombo.Items.Add(dateStyleList(i))
            Next
        End If

        For i = 0 To frmAnnotations.FontSizeCombo.Items.Count() - 1 Step 1
            FontSizeCombo.Items.Add(Compatibility.VB6.GetItemString(frmAnnotations.FontSizeCombo, i))
        Next

        For i = 0 To frmAnnotations.AlignmentCombo.Items.Count() - 1 Step 1
            AlignmentCombo.Items.Add(Compatibility.VB6.GetItemString(frmAnnotations.AlignmentCombo, i))
        Next
    End Sub

    Private Sub ColorButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorButton.Click
        ' Cancelling the dialog keeps the old swatch, and the colour reaches the annotation only
        ' on OK.
        If frmAnnotations.ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then picColor.BackColor = frmAnnotations.ColorDialog1.Color
        btnOK.Focus()
    End Sub
End Class
