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

    ''' <summary>Lists the panels of the job before this one, the file chooser with its source and destination.</summary>
    Public Overrides Sub Initialize()
        Dim node As TreeNode

        TreeView1.Nodes.Clear()
        For Each panel As PdfCGuiPanel.PdfCGuiPanel In childForms
            If panel Is Me Then Exit For
            node = TreeView1.Nodes.Add(panel.lblHeading.Text)
            If panel Is frmExplorer Then
                node.Nodes.Add("Source: " & frmExplorer.txtSrcPath.Text)
                node.Nodes.Add("Destination: " & frmExplorer.txtDestPath.Text)
            End If
        Next
        TreeView1.ExpandAll()
    End Sub
    Public Overrides Sub ApplyOptions()

    End Sub
    Private Sub frmJobChecklist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Always reports the panel as valid.
    ''' </summary>
    Public Overrides Function CheckForm() As Boolean

        Return True

    End Function

End Class
