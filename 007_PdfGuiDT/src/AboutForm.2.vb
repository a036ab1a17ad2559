Option Strict Off
Option Explicit On
''' <summary>
''' Layout and content come entirely from the designer-generated partial class.
''' </summary>
Partial Friend Class AboutForm
	Inherits System.Windows.Forms.Form
End Class
