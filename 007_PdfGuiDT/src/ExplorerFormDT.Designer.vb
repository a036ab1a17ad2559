<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExplorerFormDT
    Inherits PdfCGuiPanel.PdfCGuiPanel

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExplorerFormDT))
        Me.txtSrcPath = New System.Windows.Forms.TextBox
        Me.txtDestPath = New System.Windows.Forms.TextBox
        Me.btnSrcBrowse = New System.Windows.Forms.Button
        Me.btnDestBrowse = New System.Windows.Forms.Button
        Me.lblSrcPath = New System.Windows.Forms.Label
        Me.lblDestPath = New System.Windows.Forms.Label
        Me.cbOutputFormat = New System.Windows.Forms.ComboBox
        Me.lblOutputType = New System.Windows.Forms.Label
        Me.chkSplit = New System.Windows.Forms.CheckBox
        Me.imlFileSystem = New System.Windows.Forms.ImageList(Me.components)
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ToolStripContainer3 = New System.Windows.Forms.ToolStripContainer
        Me.pnlViewerArea = New System.Windows.Forms.Panel
        Me.lblLoadingImage = New System.Windows.Forms.Label
        Me.pbPageImage = New System.Windows.Forms.PictureBox
        Me.pnlBottomStrip = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnFirstPage = New System.Windows.Forms.ToolStripButton
        Me.btnPreviousPage = New System.Windows.Forms.ToolStripButton
        Me.txtCurrentPage = New System.Windows.Forms.ToolStripTextBox
        Me.btnNextPage = New System.Windows.Forms.ToolStripButton
        Me.btnLastPage = New System.Windows.Forms.ToolStripButton
        Me.btnDecompFmtOptions = New System.Windows.Forms.Button
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.ToolStripContainer3.SuspendLayout()
        Me.pnlViewerArea.SuspendLayout()
        CType(Me.pbPageImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottomStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picOuter
        '
        Me.picOuter.Controls.Add(Me.pnlBottomStrip)
        Me.picOuter.Controls.Add(Me.pnlViewerArea)
        Me.picOuter.Size = New System.Drawing.Size(665, 564)
        Me.picOuter.Controls.SetChildIndex(Me.pnlViewerArea, 0)
        Me.picOuter.Controls.SetChildIndex(Me.picHeading, 0)
        Me.picOuter.Controls.SetChildIndex(Me.picInner, 0)
        Me.picOuter.Controls.SetChildIndex(Me.pnlBottomStrip, 0)
        '
        'picHeading
        '
        Me.picHeading.Location = New System.Drawing.Point(1, 1)
        Me.picHeading.Size = New System.Drawing.Size(663, 121)
        '
        'lblExplanation
        '
        Me.lblExplanation.Text = "Enter the full path of the file you would like to compress, or select it by pres" & _
            "sing the Browse button."
        '
        'lnLight
        '
        Me.lnLight.Size = New System.Drawing.Size(647, 1)
        '
        'lnDark
        '
        Me.lnDark.Size = New System.Drawing.Size(647, 1)
        '
        'lblHeading
        '
        Me.lblHeading.Text = "Select Document for Compression"
        '
        'picInner
        '
        Me.picInner.BackColor = System.Drawing.Color.Transparent
        Me.picInner.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.picInner.Controls.Add(Me.btnDecompFmtOptions)
        Me.picInner.Controls.Add(Me.chkSplit)
        Me.picInner.Controls.Add(Me.lblOutputType)
        Me.picInner.Controls.Add(Me.cbOutputFormat)
        Me.picInner.Controls.Add(Me.lblDestPath)
        Me.picInner.Controls.Add(Me.lblSrcPath)
        Me.picInner.Controls.Add(Me.btnDestBrowse)
        Me.picInner.Controls.Add(Me.btnSrcBrowse)
        Me.picInner.Controls.Add(Me.txtDestPath)
        Me.picInner.Controls.Add(Me.txtSrcPath)
        Me.picInner.Location = New System.Drawing.Point(53, 125)
        Me.picInner.Size = New System.Drawing.Size(565, 129)
        '
        'txtSrcPath
        '
        Me.txtSrcPath.AllowDrop = True
        Me.txtSrcPath.Location = New System.Drawing.Point(149, 3)
        Me.txtSrcPath.Name = "txtSrcPath"
        Me.txtSrcPath.Size = New System.Drawing.Size(279, 20)
        Me.txtSrcPath.TabIndex = 0
        '
        'txtDestPath
        '
        Me.txtDestPath.Location = New System.Drawing.Point(149, 35)
        Me.txtDestPath.Name = "txtDestPath"
        Me.txtDestPath.Size = New System.Drawing.Size(279, 20)
        Me.txtDestPath.TabIndex = 1
        '
        'btnSrcBrowse
        '
        Me.btnSrcBrowse.Location = New System.Drawing.Point(433, 2)
        Me.btnSrcBrowse.Name = "btnSrcBrowse"
        Me.btnSrcBrowse.Size = New System.Drawing.Size(71, 22)
        Me.btnSrcBrowse.TabIndex = 2
        Me.btnSrcBrowse.Text = "Browse..."
        Me.btnSrcBrowse.UseVisualStyleBackColor = True
        '
        'btnDestBrowse
        '
        Me.btnDestBrowse.Location = New System.Drawing.Point(433, 34)
        Me.btnDestBrowse.Name = "btnDestBrowse"
        Me.btnDestBrowse.Size = New System.Drawing.Size(71, 22)
        Me.btnDestBrowse.TabIndex = 3
        Me.btnDestBrowse.Text = "Browse..."
        Me.btnDestBrowse.UseVisualStyleBackColor = True
        '
        'lblSrcPath
        '
        Me.lblSrcPath.Location = New System.Drawing.Point(45, 4)
        Me.lblSrcPath.Name = "lblSrcPath"
        Me.lblSrcPath.Size = New System.Drawing.Size(98, 19)
        Me.lblSrcPath.TabIndex = 4
        Me.lblSrcPath.Text = "Source File:"
        Me.lblSrcPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDestPath
        '
        Me.lblDestPath.Location = New System.Drawing.Point(42, 36)
        Me.lblDestPath.Name = "lblDestPath"
        Me.lblDestPath.Size = New System.Drawing.Size(101, 19)
        Me.lblDestPath.TabIndex = 5
        Me.lblDestPath.Text = "Destination File:"
        Me.lblDestPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbOutputFormat
        '
        Me.cbOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOutputFormat.FormattingEnabled = True
        Me.cbOutputFormat.Location = New System.Drawing.Point(260, 72)
        Me.cbOutputFormat.Name = "cbOutputFormat"
        Me.cbOutputFormat.Size = New System.Drawing.Size(143, 22)
        Me.cbOutputFormat.TabIndex = 6
        '
        'lblOutputType
        '
        Me.lblOutputType.Location = New System.Drawing.Point(156, 73)
        Me.lblOutputType.Name = "lblOutputType"
        Me.lblOutputType.Size = New System.Drawing.Size(98, 19)
        Me.lblOutputType.TabIndex = 7
        Me.lblOutputType.Text = "Output file type:"
        Me.lblOutputType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSplit
        '
        Me.chkSplit.AutoSize = True
        Me.chkSplit.Location = New System.Drawing.Point(191, 100)
        Me.chkSplit.Name = "chkSplit"
        Me.chkSplit.Size = New System.Drawing.Size(143, 18)
        Me.chkSplit.TabIndex = 8
        Me.chkSplit.Text = "Split multipage input files"
        Me.chkSplit.UseVisualStyleBackColor = True
        '
        'imlFileSystem
        '
        Me.imlFileSystem.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imlFileSystem.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlFileSystem.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolStripContainer3
        '
        '
        'ToolStripContainer3.ContentPanel
        '
        Me.ToolStripContainer3.ContentPanel.Size = New System.Drawing.Size(150, 175)
        Me.ToolStripContainer3.LeftToolStripPanelVisible = False
        Me.ToolStripContainer3.Location = New System.Drawing.Point(11, 8)
        Me.ToolStripContainer3.Name = "ToolStripContainer3"
        Me.ToolStripContainer3.RightToolStripPanelVisible = False
        Me.ToolStripContainer3.Size = New System.Drawing.Size(150, 175)
        Me.ToolStripContainer3.TabIndex = 23
        Me.ToolStripContainer3.Text = "ToolStripContainer3"
        Me.ToolStripContainer3.TopToolStripPanelVisible = False
        '
        'pnlViewerArea
        '
        Me.pnlViewerArea.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlViewerArea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlViewerArea.Controls.Add(Me.lblLoadingImage)
        Me.pnlViewerArea.Controls.Add(Me.pbPageImage)
        Me.pnlViewerArea.Location = New System.Drawing.Point(12, 260)
        Me.pnlViewerArea.Name = "pnlViewerArea"
        Me.pnlViewerArea.Size = New System.Drawing.Size(644, 252)
        Me.pnlViewerArea.TabIndex = 26
        '
        'lblLoadingImage
        '
        Me.lblLoadingImage.BackColor = System.Drawing.Color.Transparent
        Me.lblLoadingImage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadingImage.ForeColor = System.Drawing.Color.Red
        Me.lblLoadingImage.Location = New System.Drawing.Point(239, 67)
        Me.lblLoadingImage.Name = "lblLoadingImage"
        Me.lblLoadingImage.Size = New System.Drawing.Size(165, 70)
        Me.lblLoadingImage.TabIndex = 28
        Me.lblLoadingImage.Text = "Loading Document, Please Wait ..."
        Me.lblLoadingImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLoadingImage.Visible = False
        '
        'pbPageImage
        '
        Me.pbPageImage.BackColor = System.Drawing.Color.Transparent
        Me.pbPageImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbPageImage.Location = New System.Drawing.Point(237, 5)
        Me.pbPageImage.Name = "pbPageImage"
        Me.pbPageImage.Size = New System.Drawing.Size(167, 213)
        Me.pbPageImage.TabIndex = 25
        Me.pbPageImage.TabStop = False
        '
        'pnlBottomStrip
        '
        Me.pnlBottomStrip.BackColor = System.Drawing.SystemColors.Control
        Me.pnlBottomStrip.Controls.Add(Me.ToolStrip1)
        Me.pnlBottomStrip.Location = New System.Drawing.Point(0, 538)
        Me.pnlBottomStrip.Name = "pnlBottomStrip"
        Me.pnlBottomStrip.Size = New System.Drawing.Size(665, 26)
        Me.pnlBottomStrip.TabIndex = 30
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowMerge = False
        Me.ToolStrip1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Enabled = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFirstPage, Me.btnPreviousPage, Me.txtCurrentPage, Me.btnNextPage, Me.btnLastPage})
        Me.ToolStrip1.Location = New System.Drawing.Point(234, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(197, 25)
        Me.ToolStrip1.TabIndex = 29
        '
        'btnFirstPage
        '
        Me.btnFirstPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFirstPage.Image = CType(resources.GetObject("btnFirstPage.Image"), System.Drawing.Image)
        Me.btnFirstPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFirstPage.Name = "btnFirstPage"
        Me.btnFirstPage.Size = New System.Drawing.Size(23, 22)
        Me.btnFirstPage.Text = "ToolStripButton1"
        Me.btnFirstPage.ToolTipText = "Go to first page"
        '
        'btnPreviousPage
        '
        Me.btnPreviousPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPreviousPage.Image = CType(resources.GetObject("btnPreviousPage.Image"), System.Drawing.Image)
        Me.btnPreviousPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPreviousPage.Name = "btnPreviousPage"
        Me.btnPreviousPage.Size = New System.Drawing.Size(23, 22)
        Me.btnPreviousPage.Text = "ToolStripButton2"
        Me.btnPreviousPage.ToolTipText = "Go to previous page"
        '
        'txtCurrentPage
        '
        Me.txtCurrentPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrentPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentPage.Name = "txtCurrentPage"
        Me.txtCurrentPage.Size = New System.Drawing.Size(100, 25)
        Me.txtCurrentPage.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNextPage
        '
        Me.btnNextPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNextPage.Image = CType(resources.GetObject("btnNextPage.Image"), System.Drawing.Image)
        Me.btnNextPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.Size = New System.Drawing.Size(23, 22)
        Me.btnNextPage.Text = "ToolStripButton3"
        Me.btnNextPage.ToolTipText = "Go to next page"
        '
        'btnLastPage
        '
        Me.btnLastPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLastPage.Image = CType(resources.GetObject("btnLastPage.Image"), System.Drawing.Image)
        Me.btnLastPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLastPage.Name = "btnLastPage"
        Me.btnLastPage.Size = New System.Drawing.Size(23, 22)
        Me.btnLastPage.Text = "ToolStripButton4"
        Me.btnLastPage.ToolTipText = "Go to last page"
        '
        'btnDecompFmtOptions
        '
        Me.btnDecompFmtOptions.Enabled = True
        Me.btnDecompFmtOptions.Location = New System.Drawing.Point(407, 72)
        Me.btnDecompFmtOptions.Name = "btnDecompFmtOptions"
        Me.btnDecompFmtOptions.Size = New System.Drawing.Size(117, 22)
        Me.btnDecompFmtOptions.TabIndex = 9
        Me.btnDecompFmtOptions.Text = "Format Options..."
        Me.btnDecompFmtOptions.UseVisualStyleBackColor = True
        '
        'ExplorerFormDT
        '
        Me.ClientSize = New System.Drawing.Size(679, 600)
        Me.Name = "ExplorerFormDT"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.picInner.PerformLayout()
        Me.ToolStripContainer3.ResumeLayout(False)
        Me.ToolStripContainer3.PerformLayout()
        Me.pnlViewerArea.ResumeLayout(False)
        CType(Me.pbPageImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottomStrip.ResumeLayout(False)
        Me.pnlBottomStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSrcPath As System.Windows.Forms.TextBox
    Friend WithEvents btnDestBrowse As System.Windows.Forms.Button
    Friend WithEvents btnSrcBrowse As System.Windows.Forms.Button
    Friend WithEvents txtDestPath As System.Windows.Forms.TextBox
    Friend WithEvents lblSrcPath As System.Windows.Forms.Label
    Friend WithEvents cbOutputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblDestPath As System.Windows.Forms.Label
    Friend WithEvents chkSplit As System.Windows.Forms.CheckBox
    Friend WithEvents lblOutputType As System.Windows.Forms.Label
    Friend WithEvents imlFileSystem As System.Windows.Forms.ImageList
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripContainer3 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents pnlViewerArea As System.Windows.Forms.Panel
    Friend WithEvents pbPageImage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBottomStrip As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnFirstPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPreviousPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCurrentPage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnNextPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLastPage As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDecompFmtOptions As System.Windows.Forms.Button
    Friend WithEvents lblLoadingImage As System.Windows.Forms.Label
End Class
