''' <summary>
''' Maps the child form the main window is showing, and for tabbed forms the selected tab, to a help
''' topic file name. It then opens that topic in the help file named by the main form's
''' HelpProvider. The startup and quick-run forms are recognised before the operation type is
''' consulted. The remaining forms are resolved separately for compression and decompression, so the
''' same form name can lead to different pages in each mode. It reads shared state from fMainForm,
''' UISettings and the individual form instances, and assigns none of it.
''' </summary>
Module HelpDisplayer

#Region "Help-related Methods"
    ''' <summary>
    ''' Takes no arguments, so the topic depends only on which form and tab are active when it is
    ''' called. Any combination not matched below leaves strHelpPage at its initial value, for
    ''' example a quick-run step outside 1 to 4 or a tab index that is not listed.
    ''' </summary>
    Public Sub ShowPageHelp()
        Dim strHelpPage As String = ""
        Dim activeFormName As String
        ' These two forms are checked by name before the operation type, so they get the same page
        ' whether compressing or decompressing.
        If fMainForm.childForm.Name = "StartupForm" Then
            strHelpPage = "gui_overview.html"
        ElseIf fMainForm.childForm.Name = "QuickRunForm" Then
            ' Each wizard step has its own page; for example, currentStep 3 gives
            ' quickrun_features_optimizations.html.
            Select Case frmQuickRun.currentStep
                Case 1
                    strHelpPage = "quickrun_startup.html"
                Case 2
                    strHelpPage = "quickrun_select_file.html"
                Case 3
                    strHelpPage = "quickrun_features_optimizations.html"
                Case 4
                    strHelpPage = "quickrun_run_job.html"
            End Select
        ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS Then

            activeFormName = fMainForm.childForm.Name

            Select Case activeFormName

                ' Both explorer variants share one compression page.
                Case "ExplorerForm"
                    strHelpPage = "select_file_compression.html"
                Case "ExplorerFormDT"
                    strHelpPage = "select_file_compression.html"
                Case "OutputOptionsForm"
                    strHelpPage = "output_options.html"
                Case "ImageProcForm"
                    ' All image-processing tabs use one HTML file. Tabs after the first append an
                    ' anchor so the viewer jumps to that section; for example, index 2 opens the
                    ' #cropping section.
                    If (frmImageProc.TabControl1.SelectedIndex = 0) Then
                        strHelpPage = "image_processing_compression.html"
                    ElseIf (frmImageProc.TabControl1.SelectedIndex = 1) Then
                        strHelpPage = "image_processing_compression.html#pdf_input"
                    ElseIf (frmImageProc.TabControl1.SelectedIndex = 2) Then
                        strHelpPage = "image_processing_compression.html#cropping"
                    ElseIf (frmImageProc.TabControl1.SelectedIndex = 3) Then
                        strHelpPage = "image_processing_compression.html#deskew"
                    ElseIf (frmImageProc.TabControl1.SelectedIndex = 4) Then
                        strHelpPage = "image_processing_compression.html#inversion"
                    End If
                Case "CompressionForm"
                    If (frmCompression.TabControl1.SelectedIndex = 0) Then
                        strHelpPage = "compression-autosegmentation.html"
                    ElseIf (frmCompression.TabControl1.SelectedIndex = 1) Then
                        strHelpPage = "compression-bitonal.html"
                    ElseIf (frmCompression.TabControl1.SelectedIndex = 2) Then
                        ' Indices 2 and 3 both lead to the greyscale page.
                        strHelpPage = "compression-greyscale.html"
                    ElseIf (frmCompression.TabControl1.SelectedIndex = 3) Then
                        strHelpPage = "compression-greyscale.html"
                    ElseIf (frmCompression.TabControl1.SelectedIndex = 4) Then
                        strHelpPage = "compression-general.html"
                    End If

                Case "OCRForm"
                    strHelpPage = "ocr.html"
                Case "DocFeaturesForm"
                    If (frmDocFeatures.TabStrip1.SelectedIndex = 0) Then
                        strHelpPage = "features-general.html"
                    ElseIf (frmDocFeatures.TabStrip1.SelectedIndex = 1) Then
                        strHelpPage = "features-info.html"
                    ElseIf (frmDocFeatures.TabStrip1.SelectedIndex = 2) Then
                        strHelpPage = "features-metadata.html"
                    ElseIf (frmDocFeatures.TabStrip1.SelectedIndex = 3) Then
                        strHelpPage = "features-viewer.html"
                    End If

                Case "AnnotationsForm"
                    ' Indices 0 and 1 both map to the headers page, which is why the first test is
                    ' less-than rather than equality.
                    If (frmAnnotations.TabControl1.SelectedIndex < 2) Then
                        strHelpPage = "Headers.html"
                    ElseIf (frmAnnotations.TabControl1.SelectedIndex = 2) Then
                        strHelpPage = "stamping.html"
                    ElseIf (frmAnnotations.TabControl1.SelectedIndex = 3) Then
                        strHelpPage = "watermark.html"
                    End If
                Case "SecurityOptionsForm"
                    ' Any tab other than the first goes to the security features page.
                    If (frmSecurity.TabStrip1.SelectedIndex = 0) Then
                        strHelpPage = "security-passwords.html"
                    Else
                        strHelpPage = "security-features.html"
                    End If
                ' Compression-mode forms not named above get the general walkthrough page.
                Case Else
                    strHelpPage = "walkthrough.html"
            End Select
        ElseIf UISettings.operationType = PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS Then
            activeFormName = fMainForm.childForm.Name

            Select Case activeFormName

                ' In decompression mode only ExplorerFormDT is recognised, so ExplorerForm falls
                ' through to the walkthrough page here.
                Case "ExplorerFormDT"
                    strHelpPage = "select_file_decompression.html"
                Case "DecompImageProcForm"
                    strHelpPage = "Image-Processing-Decompression.html"
                Case "DecompSecurityForm"
                    strHelpPage = "Security-Decompression.html"
                Case Else
                    strHelpPage = "walkthrough.html"
            End Select
        End If
        ' The help file path comes from the main form's HelpProvider namespace. The chosen file
        ' name is passed as the topic, with the main form as parent of the help window.
        Help.ShowHelp(fMainForm, fMainForm.HelpProvider1.HelpNamespace.ToString, strHelpPage)
    End Sub

#End Region

End Module
