Partial Friend Class DocFeaturesForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    Public WithEvents TabStrip1 As System.Windows.Forms.TabControl
    Public WithEvents tabGeneral As System.Windows.Forms.TabPage
    Public WithEvents tabInfo As System.Windows.Forms.TabPage
    Public WithEvents tabMetadata As System.Windows.Forms.TabPage
    Public WithEvents tabViewer As System.Windows.Forms.TabPage
    Public WithEvents chkLinearize As System.Windows.Forms.CheckBox
    Public WithEvents lblThumbnails As System.Windows.Forms.Label
    Public WithEvents cbThumbnails As System.Windows.Forms.ComboBox
    Public WithEvents chkCustomInfo As System.Windows.Forms.CheckBox
    Public WithEvents grpInfo As System.Windows.Forms.GroupBox
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents lblAuthor As System.Windows.Forms.Label
    Public WithEvents txtAuthor As System.Windows.Forms.TextBox
    Public WithEvents lblSubject As System.Windows.Forms.Label
    Public WithEvents txtSubject As System.Windows.Forms.TextBox
    Public WithEvents lblKeywords As System.Windows.Forms.Label
    Public WithEvents txtKeywords As System.Windows.Forms.TextBox
    Public WithEvents lblTrapped As System.Windows.Forms.Label
    Public WithEvents cbTrapped As System.Windows.Forms.ComboBox
    Public WithEvents lvMetadata As System.Windows.Forms.ListView
    Public WithEvents lblKey As System.Windows.Forms.Label
    Public WithEvents txtKey As System.Windows.Forms.TextBox
    Public WithEvents lblValue As System.Windows.Forms.Label
    Public WithEvents txtValue As System.Windows.Forms.TextBox
    Public WithEvents btnAddKey As System.Windows.Forms.Button
    Public WithEvents btnRemoveKey As System.Windows.Forms.Button
    Public WithEvents chkCustomViewer As System.Windows.Forms.CheckBox
    Public WithEvents grpViewer As System.Windows.Forms.GroupBox
    Public WithEvents chkFullScreen As System.Windows.Forms.CheckBox
    Public WithEvents chkFitToWindow As System.Windows.Forms.CheckBox
    Public WithEvents chkCenterImage As System.Windows.Forms.CheckBox
    Public WithEvents chkDisplayDocTitle As System.Windows.Forms.CheckBox
    Public WithEvents chkShowToolbar As System.Windows.Forms.CheckBox
    Public WithEvents chkShowMenubar As System.Windows.Forms.CheckBox
    Public WithEvents chkShowWindowUI As System.Windows.Forms.CheckBox
    Public WithEvents chkUseRTLOrder As System.Windows.Forms.CheckBox
    Public WithEvents lblPageLayout As System.Windows.Forms.Label
    Public WithEvents cbPageLayout As System.Windows.Forms.ComboBox
    Public WithEvents lblPageMode As System.Windows.Forms.Label
    Public WithEvents cbPageMode As System.Windows.Forms.ComboBox

    Private Sub InitializeComponent()
        Me.TabStrip1 = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.tabInfo = New System.Windows.Forms.TabPage
        Me.tabMetadata = New System.Windows.Forms.TabPage
        Me.tabViewer = New System.Windows.Forms.TabPage
        Me.chkLinearize = New System.Windows.Forms.CheckBox
        Me.lblThumbnails = New System.Windows.Forms.Label
        Me.cbThumbnails = New System.Windows.Forms.ComboBox
        Me.chkCustomInfo = New System.Windows.Forms.CheckBox
        Me.grpInfo = New System.Windows.Forms.GroupBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.lblKeywords = New System.Windows.Forms.Label
        Me.txtKeywords = New System.Windows.Forms.TextBox
        Me.lblTrapped = New System.Windows.Forms.Label
        Me.cbTrapped = New System.Windows.Forms.ComboBox
        Me.lvMetadata = New System.Windows.Forms.ListView
        Me.lblKey = New System.Windows.Forms.Label
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.lblValue = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.btnAddKey = New System.Windows.Forms.Button
        Me.btnRemoveKey = New System.Windows.Forms.Button
        Me.chkCustomViewer = New System.Windows.Forms.CheckBox
        Me.grpViewer = New System.Windows.Forms.GroupBox
        Me.chkFullScreen = New System.Windows.Forms.CheckBox
        Me.chkFitToWindow = New System.Windows.Forms.CheckBox
        Me.chkCenterImage = New System.Windows.Forms.CheckBox
        Me.chkDisplayDocTitle = New System.Windows.Forms.CheckBox
        Me.chkShowToolbar = New System.Windows.Forms.CheckBox
        Me.chkShowMenubar = New System.Windows.Forms.CheckBox
        Me.chkShowWindowUI = New System.Windows.Forms.CheckBox
        Me.chkUseRTLOrder = New System.Windows.Forms.CheckBox
        Me.lblPageLayout = New System.Windows.Forms.Label
        Me.cbPageLayout = New System.Windows.Forms.ComboBox
        Me.lblPageMode = New System.Windows.Forms.Label
        Me.cbPageMode = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()

        Me.lblHeading.Text = "Document Features"
        Me.lblExplanation.Text = "Choose the general features of the output PDF, its document information, metadata and how a viewer opens it."
        Me.picInner.Size = New System.Drawing.Size(480, 300)
        Me.picInner.Controls.Add(Me.TabStrip1)

        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SetBounds(0, 0, 480, 300)
        Me.TabStrip1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tabGeneral, Me.tabInfo, Me.tabMetadata, Me.tabViewer})
        Me.tabGeneral.Text = "General"
        Me.tabInfo.Text = "Document Information"
        Me.tabMetadata.Text = "Metadata"
        Me.tabViewer.Text = "Viewer Preferences"

        ' General
        Me.chkLinearize.Name = "chkLinearize"
        Me.chkLinearize.Text = "Optimize for fast web view (linearize)"
        Me.chkLinearize.SetBounds(16, 16, 400, 22)
        Me.lblThumbnails.Text = "Page thumbnails:"
        Me.lblThumbnails.SetBounds(16, 52, 120, 20)
        Me.cbThumbnails.Name = "cbThumbnails"
        Me.cbThumbnails.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbThumbnails.Items.AddRange(New Object() {"Add thumbnails", "No thumbnails", "Automatic"})
        Me.cbThumbnails.SetBounds(140, 49, 180, 22)
        Me.tabGeneral.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkLinearize, Me.lblThumbnails, Me.cbThumbnails})

        ' Document information
        Me.chkCustomInfo.Name = "chkCustomInfo"
        Me.chkCustomInfo.Text = "Set the document information"
        Me.chkCustomInfo.SetBounds(16, 10, 400, 22)
        Me.grpInfo.SetBounds(10, 36, 450, 220)
        Me.lblTitle.Text = "Title:"
        Me.lblTitle.SetBounds(12, 24, 80, 20)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.SetBounds(100, 21, 330, 22)
        Me.lblAuthor.Text = "Author:"
        Me.lblAuthor.SetBounds(12, 58, 80, 20)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.SetBounds(100, 55, 330, 22)
        Me.lblSubject.Text = "Subject:"
        Me.lblSubject.SetBounds(12, 92, 80, 20)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.SetBounds(100, 89, 330, 22)
        Me.lblKeywords.Text = "Keywords:"
        Me.lblKeywords.SetBounds(12, 126, 80, 20)
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.SetBounds(100, 123, 330, 22)
        Me.lblTrapped.Text = "Trapped:"
        Me.lblTrapped.SetBounds(12, 160, 80, 20)
        Me.cbTrapped.Name = "cbTrapped"
        Me.cbTrapped.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTrapped.Items.AddRange(New Object() {"Unknown", "No", "Yes"})
        Me.cbTrapped.SetBounds(100, 157, 120, 22)
        Me.grpInfo.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.txtTitle, Me.lblAuthor, Me.txtAuthor, Me.lblSubject, Me.txtSubject, Me.lblKeywords, Me.txtKeywords, Me.lblTrapped, Me.cbTrapped})
        Me.tabInfo.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkCustomInfo, Me.grpInfo})

        ' Metadata
        Me.lvMetadata.Name = "lvMetadata"
        Me.lvMetadata.View = System.Windows.Forms.View.Details
        Me.lvMetadata.FullRowSelect = True
        Me.lvMetadata.HideSelection = False
        Me.lvMetadata.Columns.Add("Key", 150)
        Me.lvMetadata.Columns.Add("Value", 270)
        Me.lvMetadata.SetBounds(10, 10, 450, 150)
        Me.lblKey.Text = "Key:"
        Me.lblKey.SetBounds(10, 172, 60, 20)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.SetBounds(70, 169, 150, 22)
        Me.lblValue.Text = "Value:"
        Me.lblValue.SetBounds(230, 172, 50, 20)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.SetBounds(280, 169, 180, 22)
        Me.btnAddKey.Name = "btnAddKey"
        Me.btnAddKey.Text = "Add"
        Me.btnAddKey.SetBounds(280, 204, 85, 26)
        Me.btnRemoveKey.Name = "btnRemoveKey"
        Me.btnRemoveKey.Text = "Remove"
        Me.btnRemoveKey.SetBounds(375, 204, 85, 26)
        Me.tabMetadata.Controls.AddRange(New System.Windows.Forms.Control() {Me.lvMetadata, Me.lblKey, Me.txtKey, Me.lblValue, Me.txtValue, Me.btnAddKey, Me.btnRemoveKey})

        ' Viewer preferences
        Me.chkCustomViewer.Name = "chkCustomViewer"
        Me.chkCustomViewer.Text = "Set the viewer preferences"
        Me.chkCustomViewer.SetBounds(16, 10, 400, 22)
        Me.grpViewer.SetBounds(10, 36, 450, 230)
        Me.chkFullScreen.Text = "Open in full screen mode"
        Me.chkFullScreen.SetBounds(12, 20, 210, 22)
        Me.chkFitToWindow.Text = "Fit the window to the page"
        Me.chkFitToWindow.SetBounds(12, 46, 210, 22)
        Me.chkCenterImage.Text = "Center the window"
        Me.chkCenterImage.SetBounds(12, 72, 210, 22)
        Me.chkDisplayDocTitle.Text = "Show the title, not the file name"
        Me.chkDisplayDocTitle.SetBounds(12, 98, 210, 22)
        Me.chkShowToolbar.Text = "Show the toolbar"
        Me.chkShowToolbar.SetBounds(230, 20, 210, 22)
        Me.chkShowMenubar.Text = "Show the menu bar"
        Me.chkShowMenubar.SetBounds(230, 46, 210, 22)
        Me.chkShowWindowUI.Text = "Show the window controls"
        Me.chkShowWindowUI.SetBounds(230, 72, 210, 22)
        Me.chkUseRTLOrder.Text = "Right-to-left page order"
        Me.chkUseRTLOrder.SetBounds(230, 98, 210, 22)
        Me.lblPageLayout.Text = "Page layout:"
        Me.lblPageLayout.SetBounds(12, 140, 100, 20)
        Me.cbPageLayout.Name = "cbPageLayout"
        Me.cbPageLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPageLayout.Items.AddRange(New Object() {"Single page", "One column", "Two columns, odd pages left", "Two columns, odd pages right"})
        Me.cbPageLayout.SetBounds(120, 137, 220, 22)
        Me.lblPageMode.Text = "On opening show:"
        Me.lblPageMode.SetBounds(12, 174, 100, 20)
        Me.cbPageMode.Name = "cbPageMode"
        Me.cbPageMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPageMode.Items.AddRange(New Object() {"Page only", "Bookmarks", "Thumbnails", "Layers"})
        Me.cbPageMode.SetBounds(120, 171, 220, 22)
        Me.grpViewer.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkFullScreen, Me.chkFitToWindow, Me.chkCenterImage, Me.chkDisplayDocTitle, Me.chkShowToolbar, Me.chkShowMenubar, Me.chkShowWindowUI, Me.chkUseRTLOrder, Me.lblPageLayout, Me.cbPageLayout, Me.lblPageMode, Me.cbPageMode})
        Me.tabViewer.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkCustomViewer, Me.grpViewer})

        Me.Name = "DocFeaturesForm"
        Me.Text = "Document Features"
        Me.ResumeLayout(False)
    End Sub

End Class
