Option Strict Off
Option Explicit On

''' <summary>
''' Panel that loads DocumentFeatures into the controls and writes them back: general features
''' (linearize, thumbnails), document information, metadata keys and values, viewer preferences.
''' </summary>
Partial Friend Class DocFeaturesForm

    Public Sub New()
        MyBase.New()
        ' Keeps the CheckedChanged handlers below from touching the group boxes while
        ' InitializeComponent sets the initial control values.
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True
    End Sub

    Public Overrides Sub Initialize()
        With DocumentFeatures
            chkLinearize.Checked = .linearize
            ' Unlike the compression panel, stored indices here are not range-checked; each must
            ' be a valid item index, because ComboBox.SelectedIndex throws
            ' ArgumentOutOfRangeException otherwise.
            cbThumbnails.SelectedIndex = .thumbnailMode

            chkCustomInfo.Checked = .DocInfo.UseCustom
            txtTitle.Text = .DocInfo.Title
            txtAuthor.Text = .DocInfo.Author
            txtSubject.Text = .DocInfo.Subject
            txtKeywords.Text = .DocInfo.Keywords
            cbTrapped.SelectedIndex = .DocInfo.trapped

            lvMetadata.Items.Clear()
            ' Each DictionaryEntry becomes one row, with the key in the first column (item.Text)
            ' and the value in the second; ApplyOptions reads the rows back in the same layout.
            For Each entry As DictionaryEntry In .Metadata
                lvMetadata.Items.Add(New ListViewItem(New String() {entry.Key, entry.Value}))
            Next

            chkCustomViewer.Checked = .ViewerPrefs.UseCustom
            chkFullScreen.Checked = .ViewerPrefs.FullScreenMode
            chkFitToWindow.Checked = .ViewerPrefs.FitToWindow
            chkCenterImage.Checked = .ViewerPrefs.CenterImage
            chkDisplayDocTitle.Checked = .ViewerPrefs.DisplayDocTitle
            chkShowToolbar.Checked = .ViewerPrefs.ShowToolbar
            chkShowMenubar.Checked = .ViewerPrefs.ShowMenubar
            chkShowWindowUI.Checked = .ViewerPrefs.ShowWindowUI
            chkUseRTLOrder.Checked = .ViewerPrefs.UseRTLOrder
            cbPageLayout.SelectedIndex = .ViewerPrefs.PageLayout
            cbPageMode.SelectedIndex = .ViewerPrefs.PageMode
        End With
        ' Set directly because the handlers run only on an actual change, and the checkbox may
        ' already hold the loaded value.
        grpInfo.Enabled = chkCustomInfo.Checked
        grpViewer.Enabled = chkCustomViewer.Checked
    End Sub

    Public Overrides Sub ApplyOptions()
        With DocumentFeatures
            .linearize = chkLinearize.Checked
            .thumbnailMode = cbThumbnails.SelectedIndex

            .DocInfo.UseCustom = chkCustomInfo.Checked
            ' Text fields are trimmed on save, so whitespace-only input is stored as an empty
            ' string.
            .DocInfo.Title = Trim(txtTitle.Text)
            .DocInfo.Author = Trim(txtAuthor.Text)
            .DocInfo.Subject = Trim(txtSubject.Text)
            .DocInfo.Keywords = Trim(txtKeywords.Text)
            .DocInfo.trapped = cbTrapped.SelectedIndex

            ' The dictionary is rebuilt from the list rows, so keys removed with btnRemoveKey are
            ' dropped here; the indexer overwrites rather than failing if a key repeats.
            .Metadata.Clear()
            For Each item As ListViewItem In lvMetadata.Items
                .Metadata(item.Text) = item.SubItems(1).Text
            Next

            .ViewerPrefs.UseCustom = chkCustomViewer.Checked
            .ViewerPrefs.FullScreenMode = chkFullScreen.Checked
            .ViewerPrefs.FitToWindow = chkFitToWindow.Checked
            .ViewerPrefs.CenterImage = chkCenterImage.Checked
            .ViewerPrefs.DisplayDocTitle = chkDisplayDocTitle.Checked
            .ViewerPrefs.ShowToolbar = chkShowToolbar.Checked
            .ViewerPrefs.ShowMenubar = chkShowMenubar.Checked
            .ViewerPrefs.ShowWindowUI = chkShowWindowUI.Checked
            .ViewerPrefs.UseRTLOrder = chkUseRTLOrder.Checked
            .ViewerPrefs.PageLayout = cbPageLayout.SelectedIndex
            .ViewerPrefs.PageMode = cbPageMode.SelectedIndex
        End With
    End Sub

    Private Sub chkCustomInfo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustomInfo.CheckedChanged
        If Not IsInitialized Then Exit Sub
        grpInfo.Enabled = chkCustomInfo.Checked
    End Sub

    Private Sub chkCustomViewer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustomViewer.CheckedChanged
        If Not IsInitialized Then Exit Sub
        grpViewer.Enabled = chkCustomViewer.Checked
    End Sub

    ''' <summary>
    ''' Adds the key and value to the list; a key already listed is replaced once confirmed. A key
    ''' must be a name without punctuation, a value non-blank and without a caret.
    ''' </summary>
    Private Sub btnAddKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddKey.Click
        ' Trimming first means a key or value made only of spaces counts as blank.
        Dim key As String = Trim(txtKey.Text)
        Dim value As String = Trim(txtValue.Text)

        If key = "" Then
            MsgBox(My.Resources.S_KEYNAME_CANNOT_BE_BLANK, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_SELECTION)
            Exit Sub
        End If
        ' Spaces and letters pass, so "Doc Id" is accepted, but "Doc-Id" is rejected because the
        ' hyphen is punctuation, and "A+B" is rejected because '+' is a symbol.
        For Each c As Char In key
            If Char.IsPunctuation(c) Or Char.IsSymbol(c) Then
                MsgBox(My.Resources.S_KEYNAME_CANNOT_CONTAIN_PUNCTUATION, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_SELECTION)
                Exit Sub
            End If
        Next
        If value = "" Then
            MsgBox(My.Resources.S_VALUE_CANNOT_BE_BLANK, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_SELECTION)
            Exit Sub
        End If
        ' InStr is 1-based and returns 0 when the caret is absent, so any caret position counts.
        If InStr(value, "^") > 0 Then
            MsgBox(My.Resources.S_VALUE_CANNOT_CONTAIN_CARET, MsgBoxStyle.Exclamation, My.Resources.S_INVALID_SELECTION)
            Exit Sub
        End If

        ' Finds an existing row whose key text equals the new key, so the same key never appears
        ' in two rows.
        For Each item As ListViewItem In lvMetadata.Items
            If item.Text = key Then
                ' Answering No keeps the old value; either way the text boxes keep their contents,
                ' and they are cleared only after a new row is added.
                If MsgBox(My.Resources.S_PROMPT_REPLACE_EXISTING_METADATA_KEY, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, My.Resources.S_REPLACE_EXISTING_KEY_Q) <> MsgBoxResult.Yes Then Exit Sub
                item.SubItems(1).Text = value
                Exit Sub
            End If
        Next
        lvMetadata.Items.Add(New ListViewItem(New String() {key, value}))
        txtKey.Text = ""
        txtValue.Text = ""
    End Sub

    Private Sub btnRemoveKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveKey.Click
        ' Removes only the visible rows; DocumentFeatures.Metadata changes only when ApplyOptions
        ' runs.
        For Each item As ListViewItem In lvMetadata.SelectedItems
            lvMetadata.Items.Remove(item)
        Next
    End Sub

End Class
