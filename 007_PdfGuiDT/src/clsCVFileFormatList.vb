Option Strict Off
Option Explicit On


''' <summary>
''' Maintains the list of file extensions the GUI accepts for a compress or decompress operation,
''' stored as clsCVFileFormat objects in a Collection. SetListType clears and refills that
''' Collection for the chosen operation. GetSupportedFormatList flattens each entry's primary and
''' space-separated alternative extensions into one lowercase array. SupportsFormat checks a single
''' extension against that array. The constructor leaves the list empty, so queries find nothing
''' until SetListType has run.
''' </summary>
Friend Class clsCVFileFormatList
    ''' <summary>
    ''' Backing store for Formats, a 1-based Collection of clsCVFileFormat entries kept in insertion
    ''' order.
    ''' </summary>
    Private mvarFormats As _
        Microsoft.VisualBasic.Collection
	
    ''' <summary>
    ''' Appends one unselected entry to the end of the list, so the order of calls in SetListType
    ''' becomes the order of the extension array.
    ''' </summary>
    Private Sub AddFormat(ByVal fmt As String, ByVal dispName As String, ByVal altExts As Object, ByVal idval As Short)
        Dim fmtObj As New clsCVFileFormat
        fmtObj.extension = fmt
        fmtObj.displayName = dispName
        fmtObj.ID = idval
        fmtObj.selected = False
        ' CStr turns Nothing into "", so a format with no alternatives adds no extra entries.
        fmtObj.altExtensions = CStr(altExts)
        Formats.Add(fmtObj)
    End Sub
	
    ''' <summary>
    ''' The Set accessor swaps in a whole collection. The other methods reach the list only through
    ''' this property, so they see the replacement, and they read each item as a clsCVFileFormat.
    ''' </summary>
    Public Property Formats() As Collection
        Get
            Formats = mvarFormats
        End Get
        Set(ByVal value As Collection)
            mvarFormats = value
        End Set
    End Property

    Private Sub Class_Initialize_Renamed()
        Formats = New Collection
    End Sub
    ''' <summary>
    ''' Ensures Formats holds an empty Collection rather than Nothing, so Count is 0 before
    ''' SetListType is called.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
    ''' <summary>
    ''' op is only read, even though it is passed ByRef.
    ''' </summary>
    Public Sub SetListType(ByRef op As PdfGUIConstants.OperationTypeSpecifier)
        Dim i As Short
        ' Removes from the end because removing by index shifts the later items of a 1-based
        ' Collection.
        For i = Formats.Count To 1 Step -1
            Formats.Remove(i)
        Next i

        ' Any other operation leaves the list empty. IDs run from 0 in insertion order, so png is
        ' 8 when compressing but 7 when decompressing.
        Select Case op
            Case PdfGUIConstants.OperationTypeSpecifier.ACTION_COMPRESS
                AddFormat("tif", "TIFF", "tiff", PdfGUIConstants.CompressionInputTypeCode.C_TIFF_FORMAT)
                AddFormat("pdf", "PDF", "", PdfGUIConstants.CompressionInputTypeCode.C_PDF_FORMAT)
                AddFormat("jpg", "JPEG", "jpeg", PdfGUIConstants.CompressionInputTypeCode.C_JPEG_FORMAT)
                AddFormat("bmp", "BMP", "", PdfGUIConstants.CompressionInputTypeCode.C_BMP_FORMAT)
                AddFormat("gif", "GIF", "", PdfGUIConstants.CompressionInputTypeCode.C_GIF_FORMAT)
                AddFormat("jp2", "JP2", "", PdfGUIConstants.CompressionInputTypeCode.C_JP2_FORMAT)
                AddFormat("j2k", "J2K", "", PdfGUIConstants.CompressionInputTypeCode.C_J2K_FORMAT)
                AddFormat("jpc", "JPC", "", PdfGUIConstants.CompressionInputTypeCode.C_JPC_FORMAT)
                AddFormat("png", "PNG", "", PdfGUIConstants.CompressionInputTypeCode.C_PNG_FORMAT)
                AddFormat("tga", "TGA", "", PdfGUIConstants.CompressionInputTypeCode.C_TGA_FORMAT)
                AddFormat("wmf", "WMF", "", PdfGUIConstants.CompressionInputTypeCode.C_WMF_FORMAT)
                AddFormat("pcx", "PCX", "", PdfGUIConstants.CompressionInputTypeCode.C_PCX_FORMAT)
                AddFormat("ico", "ICO", "", PdfGUIConstants.CompressionInputTypeCode.C_ICO_FORMAT)
                AddFormat("pnm", "PNM", "", PdfGUIConstants.CompressionInputTypeCode.C_PNM_FORMAT)
            Case PdfGUIConstants.OperationTypeSpecifier.ACTION_DECOMPRESS
                AddFormat("tif", "TIFF", "tiff", PdfGUIConstants.DecompressionOutputTypeCode.U_TIFF_FORMAT)
                AddFormat("pdf", "PDF (CCITT4/DCT)", "", PdfGUIConstants.DecompressionOutputTypeCode.U_PDF_FORMAT)
                AddFormat("jpg", "JPEG", "jpeg", PdfGUIConstants.DecompressionOutputTypeCode.U_JPEG_FORMAT)
                AddFormat("bmp", "BMP", "", PdfGUIConstants.DecompressionOutputTypeCode.U_BMP_FORMAT)
                AddFormat("gif", "GIF", "", PdfGUIConstants.DecompressionOutputTypeCode.U_GIF_FORMAT)
                AddFormat("jp2", "JP2", "", PdfGUIConstants.DecompressionOutputTypeCode.U_JP2_FORMAT)
                AddFormat("jpc", "JPC", "", PdfGUIConstants.DecompressionOutputTypeCode.U_JPC_FORMAT)
                AddFormat("png", "PNG", "", PdfGUIConstants.DecompressionOutputTypeCode.U_PNG_FORMAT)
                AddFormat("tga", "TGA", "", PdfGUIConstants.DecompressionOutputTypeCode.U_TGA_FORMAT)
                AddFormat("pcx", "PCX", "", PdfGUIConstants.DecompressionOutputTypeCode.U_PCX_FORMAT)
                AddFormat("ico", "ICO", "", PdfGUIConstants.DecompressionOutputTypeCode.U_ICO_FORMAT)
                AddFormat("ps", "PS", "", PdfGUIConstants.DecompressionOutputTypeCode.U_PS_FORMAT)
        End Select

    End Sub
    Public Function GetSupportedFormatList() As String()
        Dim lst() As String
        Dim fmt As clsCVFileFormat
        Dim i As Integer
        Dim j As Integer
        Dim lastIdx As Integer

        ' Starts with one slot per format, then grows by each alternative count. The compress list
        ' gives 14 + 2 = 16 entries. An empty list gives a zero-length array.
        ReDim lst(Formats.Count - 1)

        lastIdx = 0
        For i = 1 To Formats.Count
            ' Under Option Strict Off the item is converted at run time, so any item that is not a
            ' clsCVFileFormat fails here.
            fmt = Formats.Item(i)

            ' lastIdx is the next free slot and runs ahead of i once alternatives are inserted.
            ' For the compress list, tif goes to 0, tiff to 1, pdf to 2, jpg to 3, jpeg to 4 and
            ' bmp to 5.
            lst(lastIdx) = LCase(fmt.extension)
            lastIdx += 1
            If fmt.altExtensions.Length > 0 Then
                Dim strArray() As String
                ' A double space would produce an empty entry.
                strArray = fmt.altExtensions.Split(Chr(32))

                ' Array.Resize keeps the entries already written. It grows by the alternative
                ' count only, because the primary extension already used its reserved slot.
                Array.Resize(lst, lst.Length + strArray.Length)

                For Each tmpExt As String In strArray
                    lst(lastIdx) = LCase(tmpExt)
                    lastIdx += 1
                Next
            End If
        Next i
        ' Primary and alternative extensions all come back lowercase and without a leading dot.
        GetSupportedFormatList = lst

    End Function
    ''' <summary>
    ''' Rebuilds the extension list on every call. Pass the extension without a dot, in any case.
    ''' </summary>
    Public Function SupportsFormat(ByVal str As String) As Boolean
        SupportsFormat = False
        ' For example, "JPEG" matches through jpg's alternative, while ".pdf" does not match
        ' because of its dot.
        For Each tmpStr As String In GetSupportedFormatList()
            ' The list is already lowercase, so only the argument's case actually matters here.
            If LCase(tmpStr) = LCase(str) Then
                SupportsFormat = True
                Exit Function
            End If
        Next

    End Function

End Class
