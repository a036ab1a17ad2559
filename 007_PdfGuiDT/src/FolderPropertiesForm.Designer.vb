<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FolderPropertiesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnDestBrowse As System.Windows.Forms.Button
    Public WithEvents btnSrcBrowse As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents txtDestPath As System.Windows.Forms.TextBox
    Public WithEvents txtSrcPath As System.Windows.Forms.TextBox
    Public WithEvents lblDestination As System.Windows.Forms.Label
    Public WithEvents lblSource As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FolderPropertiesForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDestBrowse = New System.Windows.Forms.Button
        Me.btnSrcBrowse = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtDestPath = New System.Windows.Forms.TextBox
        Me.txtSrcPath = New System.Windows.Forms.TextBox
        Me.lblDestination = New System.Windows.Forms.Label
        Me.lblSource = New System.Windows.Forms.Label
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'btnDestBrowse
        '
        Me.btnDestBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnDestBrowse.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnDestBrowse, "btnDestBrowse")
        Me.btnDestBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDestBrowse.Name = "btnDestBrowse"
        Me.btnDestBrowse.UseVisualStyleBackColor = True
        '
        'btnSrcBrowse
        '
        Me.btnSrcBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnSrcBrowse.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnSrcBrowse, "btnSrcBrowse")
        Me.btnSrcBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSrcBrowse.Name = "btnSrcBrowse"
        Me.btnSrcBrowse.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtDestPath
        '
        Me.txtDestPath.AcceptsReturn = True
        Me.txtDestPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestPath.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtDestPath, "txtDestPath")
        Me.txtDestPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDestPath.Name = "txtDestPath"
        '
        'txtSrcPath
        '
        Me.txtSrcPath.AcceptsReturn = True
        Me.txtSrcPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtSrcPath.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtSrcPath, "txtSrcPath")
        Me.txtSrcPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSrcPath.Name = "txtSrcPath"
        '
        'lblDestination
        '
        Me.lblDestination.BackColor = System.Drawing.Color.Transparent
        Me.lblDestination.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblDestination, "lblDestination")
        Me.lblDestination.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDestination.Name = "lblDestination"
        '
        'lblSource
        '
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lblSource, "lblSource")
        Me.lblSource.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSource.Name = "lblSource"
        '
        'FolderPropertiesForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnDestBrowse)
        Me.Controls.Add(Me.btnSrcBrowse)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDestPath)
        Me.Controls.Add(Me.txtSrcPath)
        Me.Controls.Add(Me.lblDestination)
        Me.Controls.Add(Me.lblSource)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FolderPropertiesForm"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
End Class
