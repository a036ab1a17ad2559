<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IDGrabberForm
    Inherits System.Windows.Forms.Form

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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CopyButton As System.Windows.Forms.Button
    Public WithEvents HostIDBox As System.Windows.Forms.TextBox
    Public WithEvents ExitButton As System.Windows.Forms.Button
    Public WithEvents EmailLabel As System.Windows.Forms.Label
    Public WithEvents MidLabel As System.Windows.Forms.Label
    Public WithEvents BottomLabel As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TopLabel As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IDGrabberForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CopyButton = New System.Windows.Forms.Button
        Me.HostIDBox = New System.Windows.Forms.TextBox
        Me.ExitButton = New System.Windows.Forms.Button
        Me.EmailLabel = New System.Windows.Forms.Label
        Me.MidLabel = New System.Windows.Forms.Label
        Me.BottomLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TopLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CopyButton
        '
        Me.CopyButton.BackColor = System.Drawing.SystemColors.Control
        Me.CopyButton.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CopyButton, "CopyButton")
        Me.CopyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.UseVisualStyleBackColor = True
        '
        'HostIDBox
        '
        Me.HostIDBox.AcceptsReturn = True
        Me.HostIDBox.BackColor = System.Drawing.SystemColors.Window
        Me.HostIDBox.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.HostIDBox, "HostIDBox")
        Me.HostIDBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HostIDBox.Name = "HostIDBox"
        Me.HostIDBox.ReadOnly = True
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ExitButton, "ExitButton")
        Me.ExitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'EmailLabel
        '
        Me.EmailLabel.BackColor = System.Drawing.Color.Transparent
        Me.EmailLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.EmailLabel, "EmailLabel")
        Me.EmailLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EmailLabel.Name = "EmailLabel"
        '
        'MidLabel
        '
        Me.MidLabel.BackColor = System.Drawing.Color.Transparent
        Me.MidLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.MidLabel, "MidLabel")
        Me.MidLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MidLabel.Name = "MidLabel"
        '
        'BottomLabel
        '
        Me.BottomLabel.BackColor = System.Drawing.Color.Transparent
        Me.BottomLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.BottomLabel, "BottomLabel")
        Me.BottomLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BottomLabel.Name = "BottomLabel"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'TopLabel
        '
        Me.TopLabel.BackColor = System.Drawing.Color.Transparent
        Me.TopLabel.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TopLabel, "TopLabel")
        Me.TopLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopLabel.Name = "TopLabel"
        '
        'IDGrabberForm
        '
        Me.AcceptButton = Me.ExitButton
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.CopyButton)
        Me.Controls.Add(Me.HostIDBox)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.MidLabel)
        Me.Controls.Add(Me.BottomLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TopLabel)
        Me.Controls.Add(Me.EmailLabel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IDGrabberForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
