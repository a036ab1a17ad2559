' Settings panel that shows and edits the owner and user passwords held in
' SecurityOptions.inputFiles. Initialize loads the trimmed stored passwords into the check boxes
' and text boxes, and ApplyOptions writes the checked ones back. The check-state handlers enforce
' that a user password can only be set while an owner password is on. IsInitialized is False
' during designer setup so the handlers ignore the default states set there. CheckForm accepts any
' input.
Option Strict Off
Option Explicit On

Imports PdfCGuiPanel

Friend Class DecompSecurityForm
    Inherits PdfCGuiPanel.PdfCGuiPanel

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        IsInitialized = False
        InitializeComponent()
        IsInitialized = True

    End Sub

    Public Overrides Sub Initialize()

        'initialize security options settings
        ' If the owner password is on, then make the user password editable

        SecurityOptions.inputFiles.ownerPassword = Trim(SecurityOptions.inputFiles.ownerPassword)
        ' Both stored passwords are trimmed in place, so a value of only spaces counts as absent
        ' in the length tests below.
        SecurityOptions.inputFiles.userPassword = Trim(SecurityOptions.inputFiles.userPassword)

        If Len(SecurityOptions.inputFiles.ownerPassword) > 0 Then

            chkOwnerPwd.CheckState = System.Windows.Forms.CheckState.Checked
            txtOwnerPwd.Enabled = True

            txtOwnerPwd.Text = SecurityOptions.inputFiles.ownerPassword

            ' A stored user password is shown only alongside an owner password; with owner "" and
            ' user "abc" both boxes end up unchecked and empty, though the stored "abc" itself is
            ' not changed here.
            If Len(SecurityOptions.inputFiles.userPassword) > 0 Then
                chkUserPwd.CheckState = System.Windows.Forms.CheckState.Checked
                txtUserPwd.Enabled = True
                txtUserPwd.Text = SecurityOptions.inputFiles.userPassword
            Else
                chkUserPwd.CheckState = System.Windows.Forms.CheckState.Unchecked
                txtUserPwd.Enabled = False
                txtUserPwd.Text = ""
            End If
        Else
            chkOwnerPwd.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtOwnerPwd.Enabled = False
            txtOwnerPwd.Text = ""
            chkUserPwd.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtUserPwd.Enabled = False
            txtUserPwd.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Only checked fields are written back; an unchecked box leaves the stored password as it was
    ''' rather than clearing it.
    ''' </summary>
    Public Overrides Sub ApplyOptions()

        'update security options settings
        If chkOwnerPwd.CheckState = System.Windows.Forms.CheckState.Checked Then _
           SecurityOptions.inputFiles.ownerPassword = Trim(txtOwnerPwd.Text)

        If chkUserPwd.CheckState = System.Windows.Forms.CheckState.Checked Then _
            SecurityOptions.inputFiles.userPassword = Trim(txtUserPwd.Text)


    End Sub

    ''' <summary>
    ''' Unchecking the owner password also unchecks, disables and empties the user password
    ''' controls, so a user password never stays set without an owner password.
    ''' </summary>
    Private Sub chkOwnerPwd_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkOwnerPwd.CheckStateChanged
        If Not IsInitialized Then Exit Sub

        If chkOwnerPwd.CheckState = System.Windows.Forms.CheckState.Checked Then

            txtOwnerPwd.Enabled = True
            txtOwnerPwd.BackColor = System.Drawing.SystemColors.Window
            chkUserPwd.Enabled = True

        Else
            txtOwnerPwd.Enabled = False
            txtOwnerPwd.BackColor = System.Drawing.SystemColors.Control
            txtOwnerPwd.Text = ""
            ' Changing this check state raises chkUserPwd_CheckStateChanged as well, which repeats
            ' the disabling done just below.
            chkUserPwd.CheckState = System.Windows.Forms.CheckState.Unchecked
            chkUserPwd.Enabled = False


            txtUserPwd.Enabled = False
            txtUserPwd.BackColor = System.Drawing.SystemColors.Control
            txtUserPwd.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only the text box state follows the check box; its text is kept when unchecked.
    ''' </summary>
    Private Sub chkUserPwd_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkUserPwd.CheckStateChanged
        If Not IsInitialized Then Exit Sub
        If chkUserPwd.CheckState = System.Windows.Forms.CheckState.Checked Then

            txtUserPwd.Enabled = True
            txtUserPwd.BackColor = System.Drawing.SystemColors.Window

        Else
            txtUserPwd.Enabled = False
            txtUserPwd.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub


    Private Sub frmDecompSecurity_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Always True, so empty passwords never block the job.
    ''' </summary>
    Public Overloads Overrides Function CheckForm() As Boolean
        '
        ' Security options do not really need checking.
        ' Even if user does not enter passwords, program execution
        ' will happen, just with unsecured files.
        '
        Return True
    End Function

End Class
