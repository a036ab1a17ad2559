Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Partial Friend Class AnnotationsForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
	
	''' <summary>
	''' Each control is declared WithEvents so handlers can bind to it with a Handles clause;
	''' dropping WithEvents here breaks every such clause at compile time.
	''' </summary>
	Public WithEvents chkMasking As System.Windows.Forms.CheckBox
	Public WithEvents frMaskRange As System.Windows.Forms.GroupBox
	Public WithEvents btnGrayChooser_1 As System.Windows.Forms.Button
	''' <summary>
	''' Mask values arrive as free text as well, so a box can be empty or non-numeric when read.
	''' </summary>
	Public WithEvents GrayValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents btnBlueChooser_1 As System.Windows.Forms.Button
	Public WithEvents btnGreenChooser_1 As System.Windows.Forms.Button
	Public WithEvents BlueValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents GreenValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents RedValBox_1 As System.Windows.Forms.TextBox
	Public WithEvents btnRedChooser_1 As System.Windows.Forms.Button
	Public WithEvents btnGrayChooser_0 As System.Windows.Forms.Button
	Public WithEvents btnBlueChooser_0 As System.Windows.Forms.Button
	Public WithEvents btnGreenChooser_0 As System.Windows.Forms.Button
	Public WithEvents btnRedChooser_0 As System.Windows.Forms.Button
	Public WithEvents GrayValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents RedValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents GreenValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents BlueValBox_0 As System.Windows.Forms.TextBox
	Public WithEvents lblMaxMaskval As System.Windows.Forms.Label
	Public WithEvents lblMinMaskval As System.Windows.Forms.Label
	Public WithEvents lblGrayMaskRange As System.Windows.Forms.Label
	Public WithEvents lblBlueMaskRange As System.Windows.Forms.Label
	Public WithEvents lblGreenMaskRange As System.Windows.Forms.Label
	Public WithEvents lblRedMaskRange As System.Windows.Forms.Label
    Public WithEvents frDimensions As System.Windows.Forms.GroupBox
    Public WithEvents cbXUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbYUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbWidthUnits As System.Windows.Forms.ComboBox
    Public WithEvents cbHeightUnits As System.Windows.Forms.ComboBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents lblXUnits As System.Windows.Forms.Label
    Public WithEvents lblYUnits As System.Windows.Forms.Label
    Public WithEvents txtStampFilename As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	''' <summary>
	''' These VB6 compatibility arrays group controls under an index, so one handler can serve a
	''' whole set and tell from that index which member raised the event.
	''' </summary>
	Public WithEvents BlueValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents GrayValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents GreenValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents RedValBox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	
	Public WithEvents btnBlueChooser As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents btnGrayChooser As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents btnGreenChooser As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents BrowseDialog As System.Windows.Forms.OpenFileDialog
    Public WithEvents frWMProperties As System.Windows.Forms.GroupBox
    Public WithEvents picWMOptions As System.Windows.Forms.Panel
	''' <summary>
	''' NumericUpDown keeps Value as a Decimal held between Minimum and Maximum, so reads of opacity
	''' get a Decimal and typed input beyond the bounds is clamped.
	''' </summary>
	Friend WithEvents udOpacity As System.Windows.Forms.NumericUpDown
	Public WithEvents btnBrowseWM As System.Windows.Forms.Button
    Public WithEvents txtWMFilename As System.Windows.Forms.TextBox
	''' <summary>
	''' Text holds any string, an empty one included, so page numbers read from these boxes must be
	''' parsed and may be blank.
	''' </summary>
	Public WithEvents txtFirstWMPage As System.Windows.Forms.TextBox
	Public WithEvents txtLastWMPage As System.Windows.Forms.TextBox
	Public WithEvents optWMPageRange_0 As System.Windows.Forms.RadioButton
	Public WithEvents optWMPageRange_1 As System.Windows.Forms.RadioButton
	Public WithEvents lblOpacity2 As System.Windows.Forms.Label
    Public WithEvents lblOpacity1 As System.Windows.Forms.Label
    Public WithEvents lblFilename As System.Windows.Forms.Label
    Public WithEvents lblWMPages1 As System.Windows.Forms.Label
    Public WithEvents lblWMPageRange As System.Windows.Forms.Label
	Public WithEvents cbWMAlternation As System.Windows.Forms.ComboBox
End Class
