Partial Friend Class JobChecklistForm

    Public Sub New()
        MyBase.New()
        ' IsInitialized is False only while InitializeComponent builds the controls.
        IsInitialized = False

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        IsInitialized = True
    End Sub

    Public Overrides Sub Initialize()


    End Sub
    Public Overrides Sub ApplyOptions()

    End Sub
    Private Sub frmJobChecklist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Always reports the panel as valid.
    ''' </summary>
    Public Overrides Function CheckForm() As Boolean

        Dim rtn_val As Boolean = True

        Return rtn_val

    End Function

End Class
