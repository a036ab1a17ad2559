''' <summary>
''' Dialog for choosing TIFF compression algorithms for bitonal and colour/grey images, plus a JPEG
''' quality. The choices are kept in the shared BatchDecompressionSettings.tiffOptions and
''' DecompressionOptions. The constructor fills the drop-downs, Load copies the stored settings into
''' the controls, and OK writes them back before closing, while Cancel closes without writing
''' anything. Combo-box positions are cast directly to and from the algorithm enums, so item order
''' must match the enum values.
''' </summary>
Friend Class TiffOptionsForm
    Inherits System.Windows.Forms.Form
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ApplyOptions()
        Me.Close()
    End Sub

    Private Sub cbColorGreyTiffType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbColorGreyTiffType.SelectedIndexChanged
        ' Quality only applies to the two JPEG algorithms, so the label and spinner are enabled
        ' for those alone.
        If (cbColorGreyTiffType.SelectedIndex = PdfGUIConstants.TiffColorGreyAlgorithmSpecifier.TIFF_COLORGREY_ALGORITHM_JPEG_RGB Or cbColorGreyTiffType.SelectedIndex = PdfGUIConstants.TiffColorGreyAlgorithmSpecifier.TIFF_COLORGREY_ALGORITHM_JPEG_YCBCR) Then
            lblJPGImageQuality.Enabled = True
            udJpegQuality.Enabled = True
        Else
            lblJPGImageQuality.Enabled = False
            udJpegQuality.Enabled = False
        End If

    End Sub

    Private Sub frmTiffOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Initialize()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Initialize drop down list with choices.

        Call cbBitonalTiffType.Items.Add("Raw")
        ' Items are added in enum order because SelectedIndex is cast straight to
        ' TiffBitonalAlgorithmSpecifier; inserting or reordering an entry would shift every stored
        ' choice.
        Call cbBitonalTiffType.Items.Add("LZW")
        Call cbBitonalTiffType.Items.Add("CCITT3")
        Call cbBitonalTiffType.Items.Add("CCITT4")
        Call cbBitonalTiffType.Items.Add("CCITT RLE")

        ' The JPEG checks compare against the enum's JPEG values, so the two JPEG entries must sit
        ' at exactly those indices.
        Call cbColorGreyTiffType.Items.Add("Raw")
        Call cbColorGreyTiffType.Items.Add("LZW")
        Call cbColorGreyTiffType.Items.Add("JPEG RGB")
        Call cbColorGreyTiffType.Items.Add("JPEG YCbCr")
        Call cbColorGreyTiffType.Items.Add("Packbits")
    End Sub

    Private Sub ApplyOptions()
        BatchDecompressionSettings.tiffOptions.bitonalAlgorithm = CType(cbBitonalTiffType.SelectedIndex, PdfGUIConstants.TiffBitonalAlgorithmSpecifier)
        BatchDecompressionSettings.tiffOptions.colorGreyAlgorithm = CType(cbColorGreyTiffType.SelectedIndex, PdfGUIConstants.TiffColorGreyAlgorithmSpecifier)
        If (BatchDecompressionSettings.tiffOptions.colorGreyAlgorithm = PdfGUIConstants.TiffColorGreyAlgorithmSpecifier.TIFF_COLORGREY_ALGORITHM_JPEG_RGB Or BatchDecompressionSettings.tiffOptions.colorGreyAlgorithm = PdfGUIConstants.TiffColorGreyAlgorithmSpecifier.TIFF_COLORGREY_ALGORITHM_JPEG_YCBCR) Then
            ' Quality is written back only when a JPEG algorithm is chosen; otherwise the
            ' previously stored value is kept. The spinner's Decimal value is converted to Short.
            DecompressionOptions.JPEGQuality = CType(udJpegQuality.Value, Short)
        End If
    End Sub

    Private Sub Initialize()
        cbBitonalTiffType.SelectedIndex = BatchDecompressionSettings.tiffOptions.bitonalAlgorithm
        ' Changing this index from its initial -1 raises SelectedIndexChanged, which enables or
        ' disables the quality controls to match the stored algorithm.
        cbColorGreyTiffType.SelectedIndex = BatchDecompressionSettings.tiffOptions.colorGreyAlgorithm
        udJpegQuality.Value = DecompressionOptions.JPEGQuality

    End Sub
End Class
