''' <summary>
''' Lets the user choose which OCR languages are selected in the shared OCROptions.languages list.
''' Load fills the list view from that list, checking each item by its selected flag, and shows a
''' notice when languages.inf is missing from ProgramDir. The select-all and clear-all buttons only
''' change check marks. OK requires at least one checked item, then writes every item's state back
''' by name; Cancel closes without writing anything.
''' </summary>
Public Class OCRLanguagesForm

    'Standard cancel handler
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    'OK button handler
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lvi As ListViewItem
        'First, make sure that at least one langauge has been selected
        Dim checkedCount As Integer = 0
        For Each lvi In Me.lstLanguages.Items
            If lvi.Checked = True Then checkedCount += 1
        Next
        ' With nothing checked, the form stays open and no language state is changed.
        If checkedCount = 0 Then
            MsgBox(My.Resources.S_MUST_SELECT_A_LANGUAGE, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_OPTIONS)
            Exit Sub
        End If

        'Set the language options
        For Each lvi In Me.lstLanguages.Items
            ' Unchecked items are explicitly deselected too, so the shared state matches the list
            ' exactly.
            If lvi.Checked = True Then
                OCROptions.languages.SelectLanguageByName(lvi.Text)
            Else
                OCROptions.languages.DeselectLanguageByName(lvi.Text)
            End If
        Next

        'OK, we're done
        Me.Close()
    End Sub

    Private Sub OCRLanguagesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add all of the languages to the listview
        For Each lang As DataStructures.cvOCRLanguage In OCROptions.languages.GetLanguageList
            Dim lvi As ListViewItem
            ' The item text is the natural name, which OK later passes back to select or deselect
            ' by name.
            lvi = lstLanguages.Items.Add(lang.naturalName)
            lvi.Checked = lang.selected
        Next
        'Check for a language pack file
        If System.IO.File.Exists(System.IO.Path.Combine(ProgramDir, "languages.inf")) = False Then
            lblLanguagePackNotice.Visible = True
        Else
            lblLanguagePackNotice.Visible = False
        End If
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ' Only the check marks change here; nothing is applied until OK.
        For Each lvi As ListViewItem In lstLanguages.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        For Each lvi As ListViewItem In lstLanguages.Items
            lvi.Checked = False
        Next
    End Sub
End Class
