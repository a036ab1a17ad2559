''' <summary>
''' Edits the shared OutputSettings: the PDF version or PDF/A level, the page size with optional
''' custom dimensions, the margin and the RGB color profile. Initialize copies OutputSettings into
''' the controls when the form loads, and ApplyOptions writes the controls back and picks the
''' security revision from the version. The combo-box handlers enable the PDF/A group and the
''' custom-size boxes, and they ignore events until the constructor sets IsInitialized. When this
''' panel is the active child form, ApplyOptions also re-runs Initialize and then ApplyOptions on
''' the compression and security panels, so their settings follow the new version.
''' </summary>
Friend Class OutputOptionsForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

#Region " Variable declarations "
#End Region

#Region " Public Constructors "
    Public Sub New()
        MyBase.New()
        ' IsInitialized stays False while the designer code builds the controls, so
        ' selection-change handlers raised during setup exit early instead of reading combo boxes
        ' that are only partly built.
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True
    End Sub
#End Region

#Region " Initialize"
    Public Overrides Sub Initialize()
        ' Version codes map to combo indices: 0 selects index 0, and a code below 128 sits at its
        ' value minus three, so version 5 selects index 2. Codes 128 and 129 are found by item
        ' text, so their place in the list does not matter.
        If OutputSettings.acrobatVersion = 0 Then
            cbAcrobatVersion.SelectedIndex = 0
        ElseIf OutputSettings.acrobatVersion < 128 Then
            cbAcrobatVersion.SelectedIndex = OutputSettings.acrobatVersion - 3
        ElseIf OutputSettings.acrobatVersion = 128 Then
            cbAcrobatVersion.SelectedIndex = cbAcrobatVersion.Items.IndexOf("Adobe PDF/A-1b")
        Else
            cbAcrobatVersion.SelectedIndex = cbAcrobatVersion.Items.IndexOf("Adobe PDF/A-1a")
        End If


        ' The page size is matched by its stored text. The stored dimensions are loaded only for
        ' the custom entry, and this happens before SetDimensionBoxes enables the boxes or
        ' overwrites them.
        cbPageSize.SelectedIndex = cbPageSize.Items.IndexOf(OutputSettings.outputSize)
        If cbPageSize.SelectedItem.ToLower = My.Resources.S_CUSTOM Then
            udCustomWidth.Value = CDec(OutputSettings.outputDimensions.Width)
            udCustomHeight.Value = CDec(OutputSettings.outputDimensions.Height)
        End If
        SetDimensionBoxes()

        udMargin.Value = OutputSettings.outputMargin

        'While getting the default Color profile I am setting the values to group box 
        cbRGBProfile.SelectedIndex = CInt(OutputSettings.PdfAColorProfiles.RGB)
        cbCMYKProfile.SelectedIndex = -1

    End Sub
#End Region

#Region " Apply Options "
    Public Overrides Sub ApplyOptions()
        ' PDF/A entries are found by item text, ignoring case, and stored as codes 128 and 129
        ' together with the matching PdfAType. Initialize reads those same codes back.
        If cbAcrobatVersion.SelectedItem.ToUpper.Contains("PDF/A-1B") Then
            OutputSettings.acrobatVersion = 128
            OutputSettings.PdfAType = PdfGUIConstants.PdfATypeSpecifier.PDFA_1B
        ElseIf cbAcrobatVersion.SelectedItem.ToUpper.Contains("PDF/A-1A") Then
            OutputSettings.acrobatVersion = 129
            OutputSettings.PdfAType = PdfGUIConstants.PdfATypeSpecifier.PDFA_1A
        Else
            If cbAcrobatVersion.SelectedIndex = 0 Then
                OutputSettings.acrobatVersion = 0
            Else
                ' This reverses the mapping in Initialize, so index 2 stores version 5.
                OutputSettings.acrobatVersion = cbAcrobatVersion.SelectedIndex + 3
            End If
            OutputSettings.PdfAType = PdfGUIConstants.PdfATypeSpecifier.PDFA_NONE
        End If
        ' The RGB profile is stored as the combo index cast to the enum, so the list order must
        ' match the enum values. CMYK is always reset to unknown, which matches the cleared
        ' selection in Initialize.
        OutputSettings.PdfAColorProfiles.RGB = CType(cbRGBProfile.SelectedIndex, PdfGUIConstants.PdfA_RGBColorProfileSpecifier)
        OutputSettings.PdfAColorProfiles.CMYK = PdfGUIConstants.PdfA_CMYKColorProfileSpecifier.PDFA_CMYKCOLORPROFILE_UNKNOWN

        OutputSettings.outputSize = CStr(cbPageSize.SelectedItem)
        If LCase(OutputSettings.outputSize) = My.Resources.S_CUSTOM Then
            OutputSettings.outputDimensions.Width = CSng(udCustomWidth.Value)
            OutputSettings.outputDimensions.Height = CSng(udCustomHeight.Value)
        Else
            ' Every named size stores zero width and height, so only the custom entry carries
            ' dimensions.
            OutputSettings.outputDimensions.Width = 0
            OutputSettings.outputDimensions.Height = 0
        End If

        OutputSettings.outputMargin = udMargin.Value

        If OutputSettings.acrobatVersion = 4 Then
            'Force security options to RC4 40 bit
            SecurityOptions.outputFiles.revision = 2
        Else
            ' Every other version, including 0 and the PDF/A codes 128 and 129, uses revision 3.
            SecurityOptions.outputFiles.revision = 3
        End If


        'if compression was initialized earlier
        'the settings have to be set up again
        'could probably store these values in a temporary backup OutputSenstings variables after initialize, but this is easier
        If fMainForm.childForm.Name = Me.Name Then
            ' Order matters here: each panel first re-reads OutputSettings, which now holds the
            ' new version, and then writes its derived values back.
            frmCompression.Initialize()
            frmCompression.ApplyOptions()
            'Added for Reinitialization of SecurityOptionsForm
            ' PDF Version is changed so PDF encryption properties will be re-setted
            ' and will update the user interface
            frmSecurity.Initialize()
            frmSecurity.ApplyOptions()
        End If
    End Sub
#End Region

#Region " Form events "

    Private Sub frmOutputOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' IsInitialized is already True at this point, so selection changes made by Initialize run
        ' the handlers and set the enabled states of the groups and boxes.
        Initialize()
    End Sub
#End Region

    Private Sub VersionCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbAcrobatVersion.SelectedIndexChanged
        If Not IsInitialized Then
            Exit Sub
        End If
        ' Any entry containing PDF/A enables the profile group, and this text match is
        ' case-sensitive.
        If cbAcrobatVersion.SelectedItem.Contains("PDF/A") Then
            grpPDFAOptions.Enabled = True
        Else
            grpPDFAOptions.Enabled = False
        End If

    End Sub


    Public Overrides Function CheckForm() As Boolean
        ' No checks are made, so the panel always accepts its values.
        Return True
    End Function

    Private Sub cbPageSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPageSize.SelectedIndexChanged
        If Not IsInitialized Then Exit Sub
        SetDimensionBoxes()

    End Sub

    Private Sub SetDimensionBoxes()
        Dim pSize As String = cbPageSize.SelectedItem.ToLower
        ' The custom entry is detected by comparing the lowercased item text with the resource
        ' string.
        If pSize = My.Resources.S_CUSTOM Then
            lblCustomDim.Enabled = True
            lblCustomWidth.Enabled = True
            lblCustomHeight.Enabled = True
            udCustomWidth.Enabled = True
            udCustomHeight.Enabled = True
        Else
            lblCustomDim.Enabled = False
            lblCustomWidth.Enabled = False
            lblCustomHeight.Enabled = False
            udCustomWidth.Enabled = False
            udCustomHeight.Enabled = False

            ' Named sizes fill the disabled boxes with fixed width and height pairs; for example,
            ' a4 shows 8.27 by 11.69. Automatic and any size not listed keep the previous values.
            Select Case pSize
                Case My.Resources.S_AUTOMATIC
                    'do nothing
                Case "letter"
                    udCustomWidth.Value = 8.5D
                    udCustomHeight.Value = 11D
                Case "legal"
                    udCustomWidth.Value = 8.5D
                    udCustomHeight.Value = 14D
                Case "a3"
                    udCustomWidth.Value = 11.69D
                    udCustomHeight.Value = 16.54D
                Case "a4"
                    udCustomWidth.Value = 8.27D
                    udCustomHeight.Value = 11.69D
                Case "a5"
                    udCustomWidth.Value = 5.83D
                    udCustomHeight.Value = 8.27D
                Case "a6"
                    udCustomWidth.Value = 4.13D
                    udCustomHeight.Value = 5.83D
            End Select
        End If

    End Sub


End Class
