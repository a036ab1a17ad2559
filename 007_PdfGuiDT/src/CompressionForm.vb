Option Strict Off
Option Explicit On

''' <summary>
''' Panel that loads CompressionOptions into the controls and writes them back: auto-segmentation
''' (MRC), bitonal, colour and greyscale streams, and general settings. The filters offered follow
''' the output PDF version, so the output panel initializes and applies this one again.
''' </summary>
Partial Friend Class CompressionForm

    Public Sub New()
        MyBase.New()
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True
    End Sub

    ''' <summary>JBIG2 needs PDF 1.4 (Acrobat 5); 0 is the default version.</summary>
    Private Function JBIG2Allowed() As Boolean
        ' Or does not short-circuit, so both comparisons always run; version 5 or 0 returns True,
        ' while version 4 returns False and leaves CCITT Group 4 as the only bitonal filter.
        Return OutputSettings.acrobatVersion = 0 Or OutputSettings.acrobatVersion > 4
    End Function

    ''' <summary>JPEG 2000 needs PDF 1.5 (Acrobat 6) and is not part of PDF/A-1 (128 and up).</summary>
    Private Function JPXAllowed() As Boolean
        ' Worked values: version 6 or 0 returns True, version 5 returns False, and 128 returns
        ' False because the upper bound is exclusive.
        Return OutputSettings.acrobatVersion = 0 Or (OutputSettings.acrobatVersion > 5 And OutputSettings.acrobatVersion < 128)
    End Function

    Public Overrides Sub Initialize()
        With CompressionOptions
            chkAutoSegmentation.Checked = .useMRC
            ' IIf evaluates both arguments and returns Object, which is converted back under
            ' Option Strict Off; a stored quality of 0 or 11 shows as 5.
            udMRCQuality.Value = IIf(.MRCQuality >= 1 And .MRCQuality <= 10, .MRCQuality, 5)
            chkMRCAutoResample.Checked = .MRCAutoResample

            ' The list is rebuilt on every Initialize because the allowed filters can change with
            ' the output version, and an item's position is the stored filter number: CCITT Group
            ' 4 is 0 and JBIG2 is 1.
            cbBitonalFilter.Items.Clear()
            cbBitonalFilter.Items.Add("CCITT Group 4")
            If JBIG2Allowed() Then cbBitonalFilter.Items.Add("JBIG2")
            ' A stored JBIG2 filter (1) with version 4 leaves Items.Count at 1, so the selection
            ' falls back to 0, and the next ApplyOptions saves CCITT Group 4.
            cbBitonalFilter.SelectedIndex = IIf(.bitonalStreams.CompressionFilter < cbBitonalFilter.Items.Count, .bitonalStreams.CompressionFilter, 0)
            chkBitonalLossless.Checked = .bitonalStreams.useLossless

            LoadColorGrey(cbColorFilter, udColorQuality, .colorStreams)
            LoadColorGrey(cbGreyFilter, udGreyQuality, .greyStreams)

            chkCompressAllInline.Checked = .CompressAllInline
            chkMinCompRatio.Checked = .useMinCompRatio
            udMinCompRatio.Value = IIf(.minCompressionRatio >= 1 And .minCompressionRatio <= 100, .minCompressionRatio, 1)
        End With
        ' Needed because CheckedChanged fires only when a value actually changes, so the dependent
        ' controls would otherwise keep stale enabled states.
        SetEnabledStates()
    End Sub

    ''' <summary>
    ''' Shared by the colour and greyscale streams; index 0 is JPEG and index 1 is JPEG 2000, and an
    ''' out-of-range quality shows as 75.
    ''' </summary>
    Private Sub LoadColorGrey(ByVal cb As ComboBox, ByVal ud As NumericUpDown, ByVal opts As cvColorGreyCompressionOptions)
        cb.Items.Clear()
        cb.Items.Add("JPEG")
        If JPXAllowed() Then cb.Items.Add("JPEG 2000")
        cb.SelectedIndex = IIf(opts.CompressionFilter < cb.Items.Count, opts.CompressionFilter, 0)
        ud.Value = IIf(opts.JPEGQuality >= 1 And opts.JPEGQuality <= 100, opts.JPEGQuality, 75)
    End Sub

    ''' <summary>
    ''' Stores combo indices and NumericUpDown Decimal values as they are, relying on implicit
    ''' conversion under Option Strict Off; call Initialize first so the indices match the current
    ''' filter lists.
    ''' </summary>
    Public Overrides Sub ApplyOptions()
        With CompressionOptions
            .useMRC = chkAutoSegmentation.Checked
            .MRCQuality = udMRCQuality.Value
            .MRCAutoResample = chkMRCAutoResample.Checked
            .bitonalStreams.CompressionFilter = cbBitonalFilter.SelectedIndex
            .bitonalStreams.useLossless = chkBitonalLossless.Checked
            .colorStreams.CompressionFilter = cbColorFilter.SelectedIndex
            .colorStreams.JPEGQuality = udColorQuality.Value
            .greyStreams.CompressionFilter = cbGreyFilter.SelectedIndex
            .greyStreams.JPEGQuality = udGreyQuality.Value
            .CompressAllInline = chkCompressAllInline.Checked
            .useMinCompRatio = chkMinCompRatio.Checked
            .minCompressionRatio = udMinCompRatio.Value
        End With
    End Sub

    ''' <summary>
    ''' The MRC quality and resample settings only apply with auto-segmentation on, and the ratio
    ''' box only applies with its checkbox on; their stored values are kept while they are disabled.
    ''' </summary>
    Private Sub SetEnabledStates()
        lblMRCQuality.Enabled = chkAutoSegmentation.Checked
        udMRCQuality.Enabled = chkAutoSegmentation.Checked
        chkMRCAutoResample.Enabled = chkAutoSegmentation.Checked
        udMinCompRatio.Enabled = chkMinCompRatio.Checked
    End Sub

    ''' <summary>The image processing panel's automatic threshold ticks chkAutoSegmentation too.</summary>
    Private Sub Option_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoSegmentation.CheckedChanged, chkMinCompRatio.CheckedChanged
        ' Skips events raised while InitializeComponent runs, before the controls are fully
        ' created.
        If Not IsInitialized Then Exit Sub
        SetEnabledStates()
    End Sub

End Class
