' Lets the user choose which compression file formats are selected, using a control array of check
' boxes mapped onto the shared CompressionFormats.Formats collection. Load labels and ticks one
' box per format and hides any surplus boxes. OK writes the ticks back to each format's selected
' flag, while Cancel closes without changing any flag.
Option Strict Off
Option Explicit On

Friend Class CompFileFormatsForm
	Inherits System.Windows.Forms.Form
	
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
	
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		Dim numSels, i As Short
		numSels = 0
		
		' The dialog only closes, and stores the boxes, once at least one format is ticked (unused
		' boxes are unchecked).
		For i = 0 To FileTypeCheckBox.UBound
			If FileTypeCheckBox.Item(i).CheckState = System.Windows.Forms.CheckState.Checked Then numSels = numSels + 1
		Next i
		If numSels = 0 Then
			MsgBox(My.Resources.S_MUST_SELECT_FILE_FORMAT, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_SELECTION)
			FileTypeCheckBox.Item(0).Focus()
			Exit Sub
		End If
		
		' Formats is indexed from 1 and the boxes from 0, so format i pairs with box i - 1.
		' Formats beyond the number of boxes keep their previous selected flag.
		For i = 1 To CompressionFormats.Formats.Count
            If i > FileTypeCheckBox.Count Then
                Exit For
            End If
			If FileTypeCheckBox.Item(i - 1).CheckState = System.Windows.Forms.CheckState.Checked Then
                CompressionFormats.Formats.Item(i).selected = True
			Else
                CompressionFormats.Formats.Item(i).selected = False
			End If
			
		Next i
		
		Me.Close()
	End Sub
	
	Private Sub frmCompFileFormats_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim cvff As clsCVFileFormat

        ' This uses the same pairing as OK: box i shows format i + 1, so box 0 shows
        ' Formats.Item(1). Formats with no box are skipped.
        For i = 0 To CompressionFormats.Formats.Count - 1
            If i > FileTypeCheckBox.UBound Then
                Exit For
            End If
            cvff = CType(CompressionFormats.Formats.Item(i + 1), clsCVFileFormat)

            FileTypeCheckBox.Item(i).Text = cvff.displayName
            If CompressionFormats.Formats.Item(i + 1).selected Then
                FileTypeCheckBox.Item(i).CheckState = System.Windows.Forms.CheckState.Checked
            Else
                FileTypeCheckBox.Item(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        Next i

        ' Leftover boxes are unchecked as well as hidden, so the count in OK never includes them.
        For i = CompressionFormats.Formats.Count To FileTypeCheckBox.UBound
            FileTypeCheckBox.Item(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            FileTypeCheckBox.Item(i).Visible = False
        Next i
    End Sub

    Private Sub frmCompFileFormats_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        btnOK.Focus()
    End Sub

End Class
