Imports pdfcni
Imports pdfdni
Imports pdfdni.pdf
Imports pdfdni.pdf.images
Imports pdfdni.pdf.images.imageProcessing.autoCrop
Imports pdfdni.deskewUtility.fti
Imports pdfcni.tiff

Imports PdfCFancyPanel.PdfCFancy
Imports System.Drawing.Imaging
Imports pdfdni.pdf.images.pdfImage

Partial Friend Class ImageProcForm
	Inherits PdfCGuiPanel.PdfCGuiPanel
	
	''' <summary>
	''' WithEvents lets Handles clauses on these fields follow whichever control is assigned.
	''' Reassigning a field moves those handlers from the old control to the new one.
	''' </summary>
	Public WithEvents _txtColorOuter_2 As TextBox
	Public WithEvents _txtColorInner_1 As TextBox
	Public WithEvents _txtColorOuter_1 As TextBox
	Public WithEvents _txtColorInner_0 As TextBox
	Public WithEvents _txtColorOuter_0 As TextBox
	Public WithEvents cbColorCrop As ComboBox
	Public WithEvents lblColorDimensions As Label
	Public WithEvents lblColorInner As Label
	Public WithEvents lblColorOuter As Label
	Public WithEvents _lblColorBound_3 As Label
	Public WithEvents _lblColorBound_2 As Label
	Public WithEvents _lblColorBound_1 As Label
	Public WithEvents _lblColorBound_0 As Label
	Public WithEvents lblColorCrop As Label
	Public WithEvents picGreyCropping As Panel
	''' <summary>
	''' Each suffix _0 to _3 pairs an Inner/Outer box with the bound label of the same index. Keep
	''' these indices matched when adding or reordering controls.
	''' </summary>
	Public WithEvents _txtGreyInner_3 As TextBox
	Public WithEvents _txtGreyOuter_3 As TextBox
	Public WithEvents _txtGreyInner_2 As TextBox
	Public WithEvents _txtGreyOuter_2 As TextBox
	Public WithEvents _txtGreyInner_1 As TextBox
	Public WithEvents _txtGreyOuter_1 As TextBox
	Public WithEvents _txtGreyInner_0 As TextBox
	Public WithEvents _txtGreyOuter_0 As TextBox
	Public WithEvents cbGreyCrop As ComboBox
	Public WithEvents lblGreyDimensions As Label
	Public WithEvents lblGreyInner As Label
	Public WithEvents lblGreyOuter As Label
	Public WithEvents _lblGreyBound_3 As Label
	Public WithEvents _lblGreyBound_2 As Label
	Public WithEvents _lblGreyBound_1 As Label
	Public WithEvents _lblGreyBound_0 As Label
	Public WithEvents lblGreyCrop As Label
	Public WithEvents picBitonalCropping As Panel
	Public WithEvents cbBitonalCropFillColor As ComboBox
	''' <summary>
	''' The pad boxes use the same _0 to _3 indices as the bitonal bound labels.
	''' </summary>
	Public WithEvents _txtBitonalPad_3 As TextBox
	Public WithEvents _txtBitonalPad_2 As TextBox
	Public WithEvents _txtBitonalPad_1 As TextBox
	Public WithEvents _txtBitonalPad_0 As TextBox
	Public WithEvents cbBitonalCrop As ComboBox
	Public WithEvents _txtBitonalOuter_0 As TextBox
	Public WithEvents _txtBitonalInner_0 As TextBox
	Public WithEvents _txtBitonalOuter_1 As TextBox
	Public WithEvents _txtBitonalInner_1 As TextBox
	Public WithEvents _txtBitonalOuter_2 As TextBox
	Public WithEvents _txtBitonalInner_2 As TextBox
	Public WithEvents _txtBitonalOuter_3 As TextBox
	Public WithEvents _txtBitonalInner_3 As TextBox
	Public WithEvents lblBitonalCropFillColor As Label
	Public WithEvents lblBitonalPad As Label
	Public WithEvents lblBitonalCrop As Label
	Public WithEvents _lblBitonalBound_0 As Label
	Public WithEvents _lblBitonalBound_1 As Label
	Public WithEvents _lblBitonalBound_2 As Label
	Public WithEvents _lblBitonalBound_3 As Label
	Public WithEvents lblBitonalOuter As Label
	Public WithEvents lblBitonalInner As Label
	Public WithEvents lblBitonalDimensions As Label
End Class
