Imports System.IO
Imports System.Reflection
Imports PdfGuiDT
Imports Xunit

' PdfGuiDT's annotations panel (headers, footers, image stamps, watermark) from just behind the
' licence gate: the main window and settings as StartMainWindow sets them up, the panel hosted in it.
<Collection("PdfGuiDT")>
Public Class AnnotationsTests
    Inherits TestFolder

    ''' <summary>
    ''' bEvalCopy is a program-wide flag that EvalCopy_ShowsTheNoticeInPlaceOfTheTabs turns on. It
    ''' is put back here because GuiThread.InMainWindow resets the settings objects but not this
    ''' flag, so later tests would otherwise still run as an evaluation copy.
    ''' </summary>
    Public Overrides Sub Dispose()
        MainModule.bEvalCopy = False
        MyBase.Dispose()
    End Sub

    ' Runs check in the started main window, in the compression walkthrough.
    Private Sub InMainWindow(ByVal check As Action)
        ' prepare runs after StartMainWindow has loaded the settings and before Full Options is
        ' pressed, so every test here starts its walkthrough with Watermark set to Nothing.
        InCompressionWalkthrough(dir, Sub() Watermark = Nothing, check)
    End Sub

    ' Enters the panel through the walkthrough (Initialize on entering) and shows the tab.
    Private Shared Function EnterPanel(ByVal tab As Integer) As AnnotationsForm
        ' Tab indices as these tests use them: 0 header, 1 footer, 2 image stamps, 3 watermark.
        ' DoEvents lets the messages queued by the panel switch and the tab change be handled
        ' before the caller reads the controls.
        Walkthrough.EnterPanel(frmAnnotations).TabControl1.SelectedIndex = tab
        Application.DoEvents()
        Return frmAnnotations
    End Function

    ' Leaves the panel for the next one (CheckForm, then ApplyOptions).
    Private Shared Sub LeavePanel()
        Walkthrough.LeavePanel(frmAnnotations)
    End Sub

    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal args As EventArgs)
        ' Invokes the control's protected On<Event> method by reflection, which raises the event
        ' to the form's handlers as user input would. An unknown method name makes GetMethod
        ' return Nothing, and the call then ends in a NullReferenceException.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {args})
    End Sub

    Private Shared Sub ClickItem(ByVal c As Control, Optional ByVal button As MouseButtons = MouseButtons.Left)
        ' Only MouseUp is raised, at the fixed point (5, 5), so callers select the list item
        ' beforehand rather than relying on the point to hit it.
        Raise(c, "OnMouseUp", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    Private Shared Function StampFile(ByVal i As Integer) As String
        ' StampItems is indexed from 1: after two stamps are added, StampItems(2) is the second,
        ' and after a removal StampFile(1) is the one left.
        Return CType(StampItems(i), clsCVStampItem).filename
    End Function

    <Fact>
    Public Sub Stamps_AddMoveRemove_SurviveReentering()
        InMainWindow(
            Sub()
                Dim f As AnnotationsForm = EnterPanel(2)
                ' Add stays disabled while no filename has been typed.
                Assert.False(f.btnAddStamp.Enabled)
                f.txtStampFilename.Text = "a.jpg"
                f.btnAddStamp.PerformClick()
                f.txtStampFilename.Text = "b.JPEG"
                ' b.JPEG is accepted although its extension is upper case. The image type, masking
                ' and red minimum set here belong to this second stamp, as the asserts below read
                ' them from StampItems(2).
                f.cbImageType.SelectedIndex = 2
                f.chkMasking.CheckState = CheckState.Checked
                f.RedValBox_0.Text = "10"
                f.btnAddStamp.PerformClick()
                Assert.Equal(2, StampItems.Count)
                ' a file without an extension is refused as not JPEG
                f.txtStampFilename.Text = "scan"
                AnswerPrompt(f.btnAddStamp, DialogResult.OK)
                Assert.Equal(2, StampItems.Count)
                ' a page beyond 32767 falls back as any invalid page does
                f.txtFirstStampPage.Text = "40000"
                Raise(f.txtFirstStampPage, "OnLeave", EventArgs.Empty)
                f.txtLastStampPage.Text = "40000"
                Raise(f.txtLastStampPage, "OnLeave", EventArgs.Empty)
                Assert.Equal("1 1", f.txtFirstStampPage.Text & " " & f.txtLastStampPage.Text)
                Assert.True(CType(StampItems(2), clsCVStampItem).useMask)
                Assert.Equal(10, CInt(CType(StampItems(2), clsCVStampItem).redRange.min))

                ' List item 1 is the last stamp, b.JPEG, so Move Down is disabled. Move Up makes
                ' it first both in the 0-based list and in the 1-based StampItems.
                f.StampListView.Items(1).Selected = True
                ClickItem(f.StampListView)
                Assert.False(f.btnMoveDown.Enabled)
                f.btnMoveUp.PerformClick()
                Assert.Equal("b.JPEG", StampFile(1))
                Assert.Equal("b.JPEG", f.StampListView.Items(0).Text)

                f.StampListView.Items(0).Selected = True
                ClickItem(f.StampListView)
                f.btnMoveDown.PerformClick()
                Assert.Equal("a.jpg", StampFile(1))

                ' The order is back to a.jpg, b.JPEG, so removing list item 0 leaves b.JPEG as the
                ' only stamp.
                f.StampListView.Items(0).Selected = True
                ClickItem(f.StampListView)
                f.btnRemoveStamp.PerformClick()
                Assert.Equal(1, StampItems.Count)
                Assert.Equal("b.JPEG", StampFile(1))

                ' Leaving and re-entering shows the list is rebuilt from StampItems rather than
                ' kept only in the control.
                LeavePanel()
                f = EnterPanel(2)
                Assert.Equal(1, f.StampListView.Items.Count)
                Assert.Equal("b.JPEG", f.StampListView.Items(0).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub HeaderAndFooterItems_AddRemove_KeepTheirOwnMargins()
        InMainWindow(
            Sub()
                Dim f As AnnotationsForm = EnterPanel(0)
                ' The same list boxes and margin controls serve both tabs. The centre item is
                ' added to the header, and the top margin set after adding is still what the
                ' header keeps.
                f.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_CUSTOM
                f.CustomTextBox.Text = "Draft"
                f.AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.CENTER_JUSTIFIED
                f.btnAddHeaderFooter.PerformClick()
                f.udTop.Value = 0.5D
                Assert.Equal(1, HeaderAnnotations.CenterItems.Count)
                Assert.Contains("Draft", CStr(f.CenterItems.Items(0)))

                ' Switching to the footer tab shows the footer's own lists, which are empty. The
                ' page-number item added here goes to FooterAnnotations only.
                f.TabControl1.SelectedIndex = 1
                Assert.Equal(0, f.CenterItems.Items.Count)
                f.FieldTypeCombo.SelectedIndex = PdfGUIConstants.AnnotationTypeSpecifier.ANNOT_PAGENUM
                f.AlignmentCombo.SelectedIndex = PdfGUIConstants.AlignmentType.RIGHT_JUSTIFIED
                f.btnAddHeaderFooter.PerformClick()
                f.udBottom.Value = 0.7D
                Assert.Equal(1, FooterAnnotations.RightItems.Count)
                Assert.Equal(0, HeaderAnnotations.RightItems.Count)

                f.TabControl1.SelectedIndex = 0
                ' Back on the header tab, the header's margin (0.5) and its item return. Switching
                ' tabs therefore stores and reloads each side's margin separately, and the model
                ' holds the margin as a Single.
                Assert.Equal(0.5!, HeaderAnnotations.tMargin)
                Assert.Equal(0.5D, f.udTop.Value)
                Assert.Equal(1, f.CenterItems.Items.Count)
                LeavePanel()
                f = EnterPanel(1)
                Assert.Equal(0.7!, FooterAnnotations.bMargin)
                Assert.Equal(1, f.RightItems.Items.Count)

                f.TabControl1.SelectedIndex = 0
                ' The properties dialog works on the chosen centre item. With a font size that is
                ' not a number, OK leaves the dialog open; WithDialog closes it after use, and the
                ' item still reads Draft.
                ClickItem(f.CenterItems)
                ' a font size that is not a number keeps the item as it was
                WithDialog(Of AnnotationPropertiesForm)(AddressOf f.mnuAnnotationProperties.PerformClick,
                    Sub(p)
                        p.CustomTextBox.Text = "Final"
                        p.FontSizeCombo.Text = "big"
                        p.btnOK.PerformClick()
                        Assert.True(p.Visible)
                    End Sub)
                Assert.Contains("Draft", CStr(f.CenterItems.Items(0)))
                ' Remove takes the header's item only; the footer's right item added earlier
                ' stays.
                Assert.True(f.btnRemoveHeader.Enabled)
                f.btnRemoveHeader.PerformClick()
                Assert.Equal(0, HeaderAnnotations.CenterItems.Count)
                Assert.Equal(0, f.CenterItems.Items.Count)
                Assert.Equal(1, FooterAnnotations.RightItems.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub Watermark_PageRangeRule_SurvivesReentering()
        InMainWindow(
            Sub()
                Dim f As AnnotationsForm = EnterPanel(3)
                ' The watermark options stay disabled until the checkbox is ticked, and the page
                ' boxes stay disabled until the page-range option is chosen.
                Assert.False(f.picWMOptions.Enabled)
                f.chkUseWatermark.CheckState = CheckState.Checked
                Assert.True(f.picWMOptions.Enabled)
                f.txtWMFilename.Text = Path.Combine(dir, "wm.jpg")
                Assert.False(f.txtFirstWMPage.Enabled)
                f.optWMPageRange_1.Checked = True
                Assert.True(f.txtFirstWMPage.Enabled)
                ' A non-digit key press is marked Handled, so the character is refused.
                Dim key As New KeyPressEventArgs("x"c)
                Raise(f.txtLastWMPage, "OnKeyPress", key)
                Assert.True(key.Handled)
                ' On losing focus, a first page of 0 becomes 1, and a blank last page takes the
                ' first page's value, 3.
                f.txtFirstWMPage.Text = "0"
                Raise(f.txtFirstWMPage, "OnLostFocus", EventArgs.Empty)
                Assert.Equal("1", f.txtFirstWMPage.Text)
                f.txtFirstWMPage.Text = "3"
                f.txtLastWMPage.Text = ""
                Raise(f.txtLastWMPage, "OnLostFocus", EventArgs.Empty)
                Assert.Equal("3", f.txtLastWMPage.Text)
                ' The opacity up-down holds a percentage: 35 is stored as 0.35, compared to three
                ' decimal places.
                f.udOpacity.Value = 35
                Assert.True(f.CheckForm())
                LeavePanel()
                ' Watermark was set to Nothing before the walkthrough, so these values come from
                ' the object the panel stored on leaving.
                Assert.True(Watermark.watermarked)
                Assert.Equal(3, Watermark.firstPage)
                Assert.Equal(3, Watermark.lastPage)
                Assert.Equal(0.35, Watermark.opacity, 3)

                f = EnterPanel(3)
                Assert.True(f.optWMPageRange_1.Checked)
                Assert.Equal("3", f.txtLastWMPage.Text)
                Assert.Equal(35D, f.udOpacity.Value)
                ' Choosing all pages stores 0 as both the first and the last page.
                f.optWMPageRange_0.Checked = True
                LeavePanel()
                Assert.Equal(0, Watermark.firstPage)
                Assert.Equal(0, Watermark.lastPage)
            End Sub)
    End Sub

    <Fact>
    Public Sub ColorRange_MinimumPassingMaximum_KeepsTheRangeOrdered()
        InMainWindow(
            Sub()
                Dim f As AnnotationsForm = EnterPanel(2)
                ' Each range is kept with its minimum no greater than its maximum by whichever box
                ' is left. Leaving a minimum of 200 above a maximum of 100 raises the maximum to
                ' 200. Leaving a maximum of 50 lowers the minimum to 50. A value of 300 is cut to
                ' 255.
                f.RedValBox_0.Text = "200"
                f.RedValBox_1.Text = "100"
                Raise(f.RedValBox_0, "OnLeave", EventArgs.Empty)
                Assert.Equal("200", f.RedValBox_1.Text)
                f.RedValBox_1.Text = "50"
                Raise(f.RedValBox_1, "OnLeave", EventArgs.Empty)
                Assert.Equal("50", f.RedValBox_0.Text)
                Assert.Equal("50", f.RedValBox_1.Text)
                f.GrayValBox_1.Text = "300"
                Raise(f.GrayValBox_1, "OnLeave", EventArgs.Empty)
                Assert.Equal("255", f.GrayValBox_1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EvalCopy_ShowsTheNoticeInPlaceOfTheTabs()
        InMainWindow(
            Sub()
                ' The flag is set after the window has started but before the panel is entered,
                ' and the panel then shows the notice in place of the tabs; Dispose sets it back.
                MainModule.bEvalCopy = True
                Dim f As AnnotationsForm = EnterPanel(0)
                Assert.False(f.TabControl1.Visible)
                Assert.True(f.lblNotSupported.Visible)
                Assert.NotEqual("", f.lblNotSupported.Text)
            End Sub)
    End Sub
End Class
