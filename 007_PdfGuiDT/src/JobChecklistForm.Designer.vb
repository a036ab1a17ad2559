Partial Friend Class JobChecklistForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)

        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents TreeView1 As System.Windows.Forms.TreeView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JobChecklistForm))
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.picOuter.SuspendLayout()
        Me.picHeading.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.SuspendLayout()
        '
        'picOuter
        '
        resources.ApplyResources(Me.picOuter, "picOuter")
        '
        'picHeading
        '
        resources.ApplyResources(Me.picHeading, "picHeading")
        '
        'lblExplanation
        '
        resources.ApplyResources(Me.lblExplanation, "lblExplanation")
        '
        'lnLight
        '
        resources.ApplyResources(Me.lnLight, "lnLight")
        '
        'lnDark
        '
        resources.ApplyResources(Me.lnDark, "lnDark")
        '
        'lblHeading
        '
        resources.ApplyResources(Me.lblHeading, "lblHeading")
        '
        'picInner
        '
        Me.picInner.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.picInner.Controls.Add(Me.TreeView1)
        Me.picInner.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.picInner, "picInner")
        '
        'TreeView1
        '
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.Name = "TreeView1"
        '
        'JobChecklistForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "JobChecklistForm"
        Me.picOuter.ResumeLayout(False)
        Me.picHeading.ResumeLayout(False)
        Me.picInner.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
