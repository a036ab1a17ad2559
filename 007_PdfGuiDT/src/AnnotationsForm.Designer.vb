Partial Class AnnotationsForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As New System.Windows.Forms.ToolTip
    Public WithEvents AddModFrameLabel As System.Windows.Forms.GroupBox
    Public WithEvents ColorButton As System.Windows.Forms.Button
    Public WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Public WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents HeaderFrame As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Line5 As System.Windows.Forms.Label
    Public WithEvents Line6 As System.Windows.Forms.Label
    Public WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Public WithEvents OverallSettingsFrame As System.Windows.Forms.GroupBox
    Public WithEvents StampListView As System.Windows.Forms.ListView
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents btnAddStamp As System.Windows.Forms.Button
    Public WithEvents btnBrowseStamp As System.Windows.Forms.Button
    Public WithEvents btnMoveDown As System.Windows.Forms.Button
    Public WithEvents btnMoveUp As System.Windows.Forms.Button
    Public WithEvents btnPreview As System.Windows.Forms.Button
    Public WithEvents btnRemoveStamp As System.Windows.Forms.Button
    Public WithEvents cbBottomUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbImageType As System.Windows.Forms.ComboBox
    Public WithEvents cbLeftUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbRightUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbStampAlternation As System.Windows.Forms.ComboBox
    Public WithEvents cbTopUnits As System.Windows.Forms.ComboBox
    Public WithEvents frPageRange As System.Windows.Forms.GroupBox
    Public WithEvents frStampAdd As System.Windows.Forms.GroupBox
    Public WithEvents frStampList As System.Windows.Forms.GroupBox
    Public WithEvents lblHeaderPages1 As System.Windows.Forms.Label
    Public WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents lblLeftUnits As System.Windows.Forms.Label
    Public WithEvents lblRight As System.Windows.Forms.Label
    Public WithEvents lblRightUnits As System.Windows.Forms.Label
    Public WithEvents lblStampPages1 As System.Windows.Forms.Label
    Public WithEvents lblTopBottom As System.Windows.Forms.Label
    Public WithEvents lblTopBottomUnits As System.Windows.Forms.Label
    Public WithEvents mnuAnnotationProperties As System.Windows.Forms.MenuItem
    Public WithEvents mnuAnnotationRemove As System.Windows.Forms.MenuItem
    Public WithEvents optHeaderPageRange_1 As System.Windows.Forms.RadioButton
    Public WithEvents optStampPageRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents optStampPageRange_1 As System.Windows.Forms.RadioButton
    Public WithEvents txtFirstStampPage As System.Windows.Forms.TextBox
    Public WithEvents txtLastStampPage As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents chkUseWatermark As System.Windows.Forms.CheckBox
    Friend WithEvents udYOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents udXOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents udYScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents udXScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNotSupported As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
End Class
