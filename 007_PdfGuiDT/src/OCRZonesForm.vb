' Edits the zone list held in OCROptions.zones.zoneList, a one-based collection of clsCVOcrZone
' objects, one zone at a time. Every handler reads the index text box to find which zone the
' bounds and type fields belong to. The scroll bar moves that position, writing the shown fields
' back into the current zone before loading the next. Insert, remove and OK all read that
' position, so it must stay numeric whenever the list is non-empty. Load sets up the first view,
' and OK writes the last edits before closing.
Option Strict Off
Option Explicit On

Partial Friend Class OCRZonesForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes without writing the fields shown now. Edits already stored by scrolling or inserting
    ''' stay in the list, since those handlers write straight into the shared zones.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a zone and moves the view to it. A blank or non-numeric index, as left by Load or
    ''' Remove when the list is empty, appends to the list. Otherwise the shown fields are first
    ''' saved into the current zone, and the new zone is inserted right after it. Example: viewing
    ''' zone 2 of 3 saves zone 2, inserts at position 3, then shows 3 of 4 with the new zone's
    ''' default bounds.
    ''' </summary>
    Private Sub btnInsertZone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnInsertZone.Click
        Dim index As Short
        Dim newZone As clsCVOcrZone
        Dim intIndex As Integer

        If IsNumeric(Me.txtIndex.Text) = False Then
            intIndex = 0

            newZone = New clsCVOcrZone

            '*** add a zone
            OCROptions.zones.zoneList.Add(newZone)

        Else
            intIndex = CInt(Me.txtIndex.Text)

            ' Collection positions start at 1, so intIndex is used directly as the current zone's
            ' position.
            newZone = OCROptions.zones.zoneList.Item(CShort(intIndex))

            newZone.leftBound = CShort(Me.txtLeft.Text)
            newZone.rightBound = CShort(Me.txtRight.Text)
            newZone.topBound = CShort(Me.txtTop.Text)
            newZone.bottomBound = CShort(Me.txtBottom.Text)
            newZone.zoneType = Me.cbZoneType.SelectedIndex

            ' A fresh zone replaces the reference once the old one is saved. It is then added
            ' after position intIndex, so it lands at intIndex + 1.
            newZone = New clsCVOcrZone

            '*** insert a zone
            OCROptions.zones.zoneList.Add(newZone, , , CShort(intIndex))

        End If

        '*** index
        txtIndex.Enabled = True
        txtIndex.BackColor = System.Drawing.SystemColors.Window

        '*** remove zone
        btnRemoveZone.Enabled = True

        '*** scroll bar
        IndexScrollBar.Enabled = True
        IndexScrollBar.Minimum = 1
        ' Maximum is taken after the add, so it covers the new zone. The value intIndex + 1 is the
        ' new zone's position in both branches, which is 1 when appending to an empty list.
        IndexScrollBar.Maximum = OCROptions.zones.zoneList.Count
        IndexScrollBar.Value = intIndex + 1

        '*** bounds
        txtLeft.Enabled = True
        txtLeft.BackColor = System.Drawing.SystemColors.Window
        txtRight.Enabled = True
        txtRight.BackColor = System.Drawing.SystemColors.Window
        txtTop.Enabled = True
        txtTop.BackColor = System.Drawing.SystemColors.Window
        txtBottom.Enabled = True
        txtBottom.BackColor = System.Drawing.SystemColors.Window

        For index = 0 To 3
            lblBound(index).Enabled = True
            lblPixels(index).Enabled = True
        Next index

        '*** we are focused on the newly created zone
        txtIndex.Text = CStr(intIndex + 1)

        ' The new zone's bounds and type come from clsCVOcrZone's own defaults and are shown here
        ' so they can be edited.
        txtLeft.Text = CStr(newZone.leftBound)
        txtRight.Text = CStr(newZone.rightBound)
        txtTop.Text = CStr(newZone.topBound)
        txtBottom.Text = CStr(newZone.bottomBound)
        Me.cbZoneType.SelectedIndex = newZone.zoneType

    End Sub

    ''' <summary>
    ''' Stores the shown fields into the zone at the displayed position before closing. With an
    ''' empty list nothing is written, because there is no zone to update.
    ''' </summary>
    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Dim curZone As clsCVOcrZone

        If OCROptions.zones.zoneList.Count > 0 Then

            '*** get the zone
            curZone = CType(OCROptions.zones.zoneList.Item(CShort(Me.txtIndex.Text)), clsCVOcrZone)

            ' Bounds must be numeric text within Short range, or CShort throws.
            curZone.leftBound = CShort(Me.txtLeft.Text)
            curZone.rightBound = CShort(Me.txtRight.Text)
            curZone.topBound = CShort(Me.txtTop.Text)
            curZone.bottomBound = CShort(Me.txtBottom.Text)
            ' The combo position is stored as the zone type and read back the same way, so the
            ' combo's item order must match the zone type values.
            curZone.zoneType = Me.cbZoneType.SelectedIndex

        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Removes the zone at the displayed position, then shows a neighbour: the previous zone when
    ''' one exists, otherwise the zone that moved into position 1. Example: removing zone 3 of 3
    ''' shows zone 2, removing zone 2 of 3 shows zone 1, and removing zone 1 of 3 shows the former
    ''' zone 2, now at position 1.
    ''' </summary>
    Private Sub btnRemoveZone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRemoveZone.Click
        Dim index As Short
        Dim curZone As clsCVOcrZone

        ' The collection closes the gap, so zones after the removed one shift down by one
        ' position.
        OCROptions.zones.zoneList.Remove(CShort(Me.txtIndex.Text))

        ' With no zones left, every field is disabled and cleared. The index box is blanked so
        ' Insert takes its append branch and Scroll exits early.
        If OCROptions.zones.zoneList.Count = 0 Then
            Me.IndexScrollBar.Minimum = 0

            '*** we have no zones
            txtIndex.Text = ""
            txtIndex.Enabled = False
            txtIndex.Enabled = False

            '*** scroll bar
            IndexScrollBar.Enabled = False
            txtIndex.BackColor = System.Drawing.SystemColors.Control

            '*** bounds
            txtLeft.Enabled = False
            txtLeft.BackColor = System.Drawing.SystemColors.Control
            txtRight.Enabled = False
            txtRight.BackColor = System.Drawing.SystemColors.Control
            txtTop.Enabled = False
            txtTop.BackColor = System.Drawing.SystemColors.Control
            txtBottom.Enabled = False
            txtBottom.BackColor = System.Drawing.SystemColors.Control

            For index = 0 To 3
                lblBound(index).Enabled = False
                lblPixels(index).Enabled = False
            Next index

            '*** remove zone
            btnRemoveZone.Enabled = False

            '*** we are focused on the blank row
            txtLeft.Text = ""
            txtRight.Text = ""
            txtTop.Text = ""
            txtBottom.Text = ""
            ' The type combo goes back to the OCR default, as on Load with no zones.
            Me.cbZoneType.SelectedIndex = PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_OCR

        Else
            ' Stepping back keeps the position valid when the last zone was removed. At position 1
            ' the index is left as is, since the next zone has moved into it.
            If CShort(Me.txtIndex.Text) > 1 Then
                txtIndex.Text = CStr(CShort(Me.txtIndex.Text) - 1)
            End If

            '*** get the zone
            curZone = CType(OCROptions.zones.zoneList.Item(CShort(Me.txtIndex.Text)), clsCVOcrZone)

            '*** display the zone
            txtLeft.Text = CStr(curZone.leftBound)
            txtRight.Text = CStr(curZone.rightBound)
            txtTop.Text = CStr(curZone.topBound)
            txtBottom.Text = CStr(curZone.bottomBound)
            Me.cbZoneType.SelectedIndex = curZone.zoneType
        End If

        ' Maximum follows the new count so the scroll bar cannot reach past the last zone.
        Me.IndexScrollBar.Maximum = OCROptions.zones.zoneList.Count

    End Sub

    ''' <summary>
    ''' Shows the first zone when the list has any, with the scroll bar ranging from 1 to the count.
    ''' With an empty list, only the scroll bar, pinned at 0, and the type combo, set to the OCR
    ''' default, are touched.
    ''' </summary>
    Private Sub frmOCRZones_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim index As Short
        Dim curZone As clsCVOcrZone

        If OCROptions.zones.zoneList.Count > 0 Then

            '*** index
            txtIndex.Enabled = True
            txtIndex.BackColor = System.Drawing.SystemColors.Window

            '*** bounds
            txtLeft.Enabled = True
            txtLeft.BackColor = System.Drawing.SystemColors.Window
            txtRight.Enabled = True
            txtRight.BackColor = System.Drawing.SystemColors.Window
            txtTop.Enabled = True
            txtTop.BackColor = System.Drawing.SystemColors.Window
            txtBottom.Enabled = True
            txtBottom.BackColor = System.Drawing.SystemColors.Window

            For index = 0 To 3
                lblPixels(index).Enabled = True
            Next index

            '*** we are focused on the first zone
            txtIndex.Text = "1"

            '*** scroll bar
            IndexScrollBar.Enabled = True
            IndexScrollBar.Minimum = 1
            IndexScrollBar.Maximum = OCROptions.zones.zoneList.Count
            IndexScrollBar.Value = 1

            '*** remove zone
            btnRemoveZone.Enabled = True

            '*** get the zone info
            curZone = CType(OCROptions.zones.zoneList.Item(1), clsCVOcrZone)

            '*** display the zone info
            txtLeft.Text = CStr(curZone.leftBound)
            txtRight.Text = CStr(curZone.rightBound)
            txtTop.Text = CStr(curZone.topBound)
            txtBottom.Text = CStr(curZone.bottomBound)
            Me.cbZoneType.SelectedIndex = curZone.zoneType

        Else
            '*** scroll bar
            Me.IndexScrollBar.Minimum = 0
            Me.IndexScrollBar.Maximum = 0
            Me.IndexScrollBar.Value = 0

            '*** Set default zone type
            cbZoneType.SelectedIndex = PdfGUIConstants.OCRZoneTypeSpecifier.ZONETYPE_OCR

        End If

    End Sub

    ''' <summary>
    ''' Moves the view one zone at a time toward the new scroll value, however far the thumb moved
    ''' in a single event. The shown fields are saved into the current zone before the next one is
    ''' loaded. Example: viewing 2 of 5, a new value of 4 saves zone 2 and shows zone 3.
    ''' </summary>
    Private Sub IndexScrollBar_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles IndexScrollBar.Scroll
        Dim curZone As clsCVOcrZone

        ' A blank index means the list is empty, so there is no zone to save or show.
        If IsNumeric(txtIndex.Text) = False Then
            Exit Sub
        End If

        If e.NewValue > CDbl(txtIndex.Text) Then

            ' Forward moves stop at the last zone: the current position must be below the count.
            If OCROptions.zones.zoneList.Count > CShort(txtIndex.Text) Then

                '*** save the current zone info
                curZone = CType(OCROptions.zones.zoneList.Item(CShort(txtIndex.Text)), clsCVOcrZone)

                ' The displayed bounds and type are stored before another zone replaces them.
                curZone.leftBound = CShort(txtLeft.Text)
                curZone.rightBound = CShort(txtRight.Text)
                curZone.topBound = CShort(txtTop.Text)
                curZone.bottomBound = CShort(txtBottom.Text)
                curZone.zoneType = Me.cbZoneType.SelectedIndex

                '*** increment the zone index
                txtIndex.Text = CStr(CShort(txtIndex.Text) + 1)

                '*** get the next info
                curZone = CType(OCROptions.zones.zoneList.Item(CShort(Me.txtIndex.Text)), clsCVOcrZone)

                '*** display the info
                txtLeft.Text = CStr(curZone.leftBound)
                txtRight.Text = CStr(curZone.rightBound)
                txtTop.Text = CStr(curZone.topBound)
                txtBottom.Text = CStr(curZone.bottomBound)
                Me.cbZoneType.SelectedIndex = curZone.zoneType

            End If
        ElseIf e.NewValue < CDbl(txtIndex.Text) Then
            ' Backward moves stop at position 1.
            If CShort(txtIndex.Text) > 1 Then

                '*** save the current zone info
                curZone = CType(OCROptions.zones.zoneList.Item(CShort(txtIndex.Text)), clsCVOcrZone)

                ' As on the forward path, the fields are saved before the index changes, since the
                ' index picks which zone receives them.
                curZone.leftBound = CShort(txtLeft.Text)
                curZone.rightBound = CShort(txtRight.Text)
                curZone.topBound = CShort(txtTop.Text)
                curZone.bottomBound = CShort(txtBottom.Text)
                curZone.zoneType = Me.cbZoneType.SelectedIndex

                '*** decrement the zone index
                txtIndex.Text = CStr(CShort(txtIndex.Text) - 1)

                '*** get the previous info
                curZone = CType(OCROptions.zones.zoneList.Item(CShort(Me.txtIndex.Text)), clsCVOcrZone)

                '*** display the info
                txtLeft.Text = CStr(curZone.leftBound)
                txtRight.Text = CStr(curZone.rightBound)
                txtTop.Text = CStr(curZone.topBound)
                txtBottom.Text = CStr(curZone.bottomBound)
                Me.cbZoneType.SelectedIndex = curZone.zoneType

            End If
        End If

    End Sub

End Class
