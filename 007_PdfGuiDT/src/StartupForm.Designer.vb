Partial Class StartupForm
    Inherits PdfCFancyPanel.PdfCFancyPanel

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents chkDontAsk As CheckBox
    Public WithEvents btnFullOptions As Button
    Public WithEvents btnQuickRun As Button
    Friend WithEvents Label1 As Label
    Public WithEvents imlProjectTypes As ImageList
    Friend WithEvents lblPrompt As Label
    Friend WithEvents picInner As System.Windows.Forms.Panel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartupForm))
        Me.picInner = New System.Windows.Forms.Panel()
        Me.chkDontAsk = New System.Windows.Forms.CheckBox()
        Me.btnQuickRun = New System.Windows.Forms.Button()
        Me.imlProjectTypes = New System.Windows.Forms.ImageList(Me.components)
        Me.btnFullOptions = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.picOuter.SuspendLayout()
        Me.picInner.SuspendLayout()
        Me.SuspendLayout()
        '
        'picOuter
        '
        Me.picOuter.Controls.Add(Me.lblPrompt)
        Me.picOuter.Controls.Add(Me.picInner)
        resources.ApplyResources(Me.picOuter, "picOuter")
        Me.picOuter.Controls.SetChildIndex(Me.SeparatorBar, 0)
        Me.picOuter.Controls.SetChildIndex(Me.lblStepNumber, 0)
        Me.picOuter.Controls.SetChildIndex(Me.lblHeading, 0)
        Me.picOuter.Controls.SetChildIndex(Me.picInner, 0)
        Me.picOuter.Controls.SetChildIndex(Me.lblPrompt, 0)
        '
        'lblExplanation
        '
        resources.ApplyResources(Me.lblExplanation, "lblExplanation")
        '
        'lblHeading
        '
        Me.lblHeading.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblHeading, "lblHeading")
        '
        'SeparatorBar
        '
        resources.ApplyResources(Me.SeparatorBar, "SeparatorBar")
        '
        'lblStepNumber
        '
        resources.ApplyResources(Me.lblStepNumber, "lblStepNumber")
        '
        'picInner
        '
        Me.picInner.BackColor = System.Drawing.Color.Transparent
        Me.picInner.Controls.Add(Me.chkDontAsk)
        Me.picInner.Controls.Add(Me.btnQuickRun)
        Me.picInner.Controls.Add(Me.btnFullOptions)
        Me.picInner.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.picInner, "picInner")
        Me.picInner.Name = "picInner"
        '
        'chkDontAsk
        '
        resources.ApplyResources(Me.chkDontAsk, "chkDontAsk")
        Me.chkDontAsk.BackColor = System.Drawing.Color.Transparent
        Me.chkDontAsk.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontAsk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.chkDontAsk.Name = "chkDontAsk"
        Me.chkDontAsk.UseVisualStyleBackColor = False
        '
        'btnQuickRun
        '
        resources.ApplyResources(Me.btnQuickRun, "btnQuickRun")
        Me.btnQuickRun.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnQuickRun.FlatAppearance.BorderSize = 0
        Me.btnQuickRun.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnQuickRun.ImageList = Me.imlProjectTypes
        Me.btnQuickRun.Name = "btnQuickRun"
        Me.btnQuickRun.UseVisualStyleBackColor = False
        '
        'imlProjectTypes
        '
        Me.imlProjectTypes.ImageStream = CType(resources.GetObject("imlProjectTypes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlProjectTypes.TransparentColor = System.Drawing.Color.Transparent
        Me.imlProjectTypes.Images.SetKeyName(0, "QuickRunWizard_f1.jpg")
        Me.imlProjectTypes.Images.SetKeyName(1, "FullOptionsPanel_f1.jpg")
        Me.imlProjectTypes.Images.SetKeyName(2, "QuickRunWizard_f2.jpg")
        Me.imlProjectTypes.Images.SetKeyName(3, "FullOptionsPanel_f2.jpg")
        '
        'btnFullOptions
        '
        resources.ApplyResources(Me.btnFullOptions, "btnFullOptions")
        Me.btnFullOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFullOptions.FlatAppearance.BorderSize = 0
        Me.btnFullOptions.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnFullOptions.ImageList = Me.imlProjectTypes
        Me.btnFullOptions.Name = "btnFullOptions"
        Me.btnFullOptions.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'lblPrompt
        '
        resources.ApplyResources(Me.lblPrompt, "lblPrompt")
        Me.lblPrompt.Name = "lblPrompt"
        '
        'StartupForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.mainpanel_bkgd_tall
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "StartupForm"
        Me.picOuter.ResumeLayout(False)
        Me.picOuter.PerformLayout()
        Me.picInner.ResumeLayout(False)
        Me.picInner.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
