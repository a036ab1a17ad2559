Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Settings page for PDF security. It maps SecurityOptions to controls in Initialize and back in
''' ApplyOptions, and the two must use the same flag bits.
''' </summary>
Friend Class SecurityOptionsForm
    Inherits PdfCGuiPanel.PdfCGuiPanel
    ''' <summary>
    ''' IsInitialized stays False while InitializeComponent runs. The handlers below return early on
    ''' it, so designer defaults such as the checked chkDocAssembly and optFormsEtc_1 do not set off
    ''' the enable and disable logic.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        IsInitialized = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' From here on, every CheckState, Text or SelectedIndex set in code runs its handler,
        ' including the ones set in Initialize.
        IsInitialized = True
    End Sub

    '
    ' All declarations for designer-editor components are in SecurityOptionsForm.Designer.vb
    '
#Region " Dialog Initialization "

    ''' <summary>
    ''' Loads SecurityOptions into the controls. The permission flags are read only after the
    ''' compatibility handler has refilled the printing and extraction lists, because that handler
    ''' clears them and resets their selections.
    ''' </summary>
    Public Overloads Overrides Sub Initialize()

        ' The tab strip is hidden in this branch and the next one, but the rest of Initialize
        ' still loads every control from SecurityOptions.
        If OutputSettings.acrobatVersion > 127 Then
            ' The output for this particular option is PDF/A or PDF/X.  PDF/A does not
            ' allow for encryption at all, and PDF/X is ambiguous about
            ' the level of encryption allowed.

            Me.TabStrip1.Enabled = False
            Me.TabStrip1.Visible = False
            Me.lblExplanation.Visible = False

            Me.lblNotSupported.Text = My.Resources.S_SECURITY_NOTICE_PDFA
            Me.lblNotSupported.Visible = True

        ElseIf MainModule.bEvalCopy Then
            ' This is an evaluation copy of the program.
            ' The evaluation version does not allow encryption.

            Me.TabStrip1.Enabled = False
            Me.TabStrip1.Visible = False
            Me.lblExplanation.Visible = False

            Me.lblNotSupported.Text = My.Resources.S_SECURITY_NOTICE_EVAL
            Me.lblNotSupported.Visible = True

        Else
            Me.TabStrip1.Enabled = True
            Me.TabStrip1.Visible = True
            Me.lblExplanation.Visible = True

            ' Clearing the text keeps an earlier notice from showing if the form is initialized
            ' again for a supported output.
            Me.lblNotSupported.Text = ""
            Me.lblNotSupported.Visible = False
        End If


        ' Uncheck the enable security option
        chkEnableSecurity.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' Select the first tab
        TabStrip1.SelectTab(0)

        ' Disable all the feature permission check boxes
        SetFeatureAccess(False)

        ' Check or uncheck the Decrypt option
        chkDecrypt.CheckState = Bool2Check(SecurityOptions.inputFiles.decrypt)

        ' Show the original passwords and determine whether or not 
        ' to enable the owner password field based on what's there
        txtOrigOwnerPasswd.Text = Trim$(SecurityOptions.inputFiles.ownerPassword)
        ' numPasswords is 0 for none, 1 for an owner password only, and 2 for owner plus user, as
        ' ApplyOptions writes it. Any other value leaves the colour as it was.
        If SecurityOptions.inputFiles.numPasswords = 0 Then
            txtOrigOwnerPasswd.BackColor = System.Drawing.SystemColors.Control
        ElseIf SecurityOptions.inputFiles.numPasswords = 1 Then
            txtOrigOwnerPasswd.BackColor = System.Drawing.SystemColors.Window
        End If

        ' If an original user password exists, check the option
        ' to require it, show the original (old) user password,
        ' and enable the user password field
        If SecurityOptions.inputFiles.numPasswords = 2 Then
            ' IsInitialized is already True, so this runs chkOrigUserPasswd_CheckStateChanged when
            ' the state changes. That handler may copy the state to chkUserPasswd if
            ' chkUseOldPasswords is still checked from earlier.
            chkOrigUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked
            txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Window
            ' Only a count of 2 shows the stored user password. With a count of 1, any stored user
            ' password is dropped from the form.
            txtOrigUserPasswd.Text = Trim$(SecurityOptions.inputFiles.userPassword)
        Else
            ' If an original user password does not exist, 
            ' uncheck the option to require it, and 
            ' disable the user password field
            chkOrigUserPasswd.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Control
            txtOrigUserPasswd.Text = ""
        End If

        ' Check or uncheck the Use Old Passwords option
        chkUseOldPasswords.CheckState = Bool2Check(SecurityOptions.outputFiles.useInputPasswords)

        ' Check or uncheck the Use Encryption option; a box already checked raises no event, so its
        ' handler gives back the controls SetFeatureAccess(False) took above.
        chkEncrypt.CheckState = Bool2Check(SecurityOptions.outputFiles.encrypt)
        If chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked Then chkEncrypt_CheckStateChanged(chkEncrypt, New System.EventArgs())

        ' Show either Acrobat level or number of bit text in labels
        ' in the feature permissions box
        ' (Up through Acrobat Version 4)
        ' (Low encryption vs High encryption descriptor)

        ' Clear the list and re-populate
        cbCompatibility.Items.Clear()
        cbCompatibility.Items.Add(String.Format(My.Resources.S_ACROBAT_VERSION, "4.0"))
        ' Index 0 is the only entry for acrobatVersion 1 to 4, and ApplyOptions turns index 0 into
        ' revision 2.
        cbCompatibility.SelectedIndex = 0

        ' (Up through Acrobat Version 5)
        If OutputSettings.acrobatVersion = 0 Or OutputSettings.acrobatVersion > 4 Then
            ' A version of 0 or above 4 adds the 5.0 entry and selects it unless revision 2 (the
            ' 40-bit entry) was saved, and ApplyOptions writes revision 3 for it.
            cbCompatibility.Items.Add(String.Format(My.Resources.S_ACROBAT_VERSION_BASELINE, "5.0"))
            If SecurityOptions.outputFiles.revision <> 2 Then cbCompatibility.SelectedIndex = 1
        End If
        ' Force the combo changed state and check on permissions
        cbCompatibility_SelectedIndexChanged(cbCompatibility, New System.EventArgs())

        ' Show the new (or copies) passwords and determine whether or not
        ' to enable the owner password field based on what's there
        txtOwnerPasswd.Text = Trim$(SecurityOptions.outputFiles.ownerPassword)
        ' Same count meaning as for the input passwords, applied to the output owner field.
        If (SecurityOptions.outputFiles.numPasswords = 0) Then
            txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Control
        ElseIf (SecurityOptions.outputFiles.numPasswords = 1) Then
            txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Window
        End If

        ' If requiring a new user password exists, check the option
        ' to require it, show the input user password,
        ' and enable the user password field
        If SecurityOptions.outputFiles.numPasswords = 2 Then
            chkUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked
            txtUserPasswd.BackColor = System.Drawing.SystemColors.Window
            txtUserPasswd.Text = Trim$(SecurityOptions.outputFiles.userPassword)
        Else
            ' If requiring a new user password does not exist, 
            ' uncheck the option to require it, and 
            ' blank out the user password field
            chkUserPasswd.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtUserPasswd.BackColor = System.Drawing.SystemColors.Control
            txtUserPasswd.Text = ""
        End If

        ' Check and show various permissions
        If SecurityOptions.outputFiles.revision = 2 Then
            ' In revision 2, flags And 1 is 0 or 1, which is used directly as the two-entry
            ' printing index. ApplyOptions ORs the index back in the same way.
            cbPrinting.SelectedIndex = SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ALLOW_PRINT
            If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.COPY_EXTRACT Then
                cbExtraction.SelectedIndex = 1
            Else
                cbExtraction.SelectedIndex = 0
            End If

            ' Bits 8 and 2 together give full modification. Bit 8 alone gives index 1 with
            ' optFormsEtc_2, which is the only sub-option revision 2 can encode. Bit 2 without 8
            ' reads as index 0.
            If (SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY) <> 0 And (SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.MODIFY_CONTENTS) <> 0 Then
                cbModification.SelectedIndex = 2
            Else
                If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY Then
                    cbModification.SelectedIndex = 1
                    Me.optFormsEtc_2.Checked = True
                Else
                    cbModification.SelectedIndex = 0
                End If
            End If
        Else
            ' Bit 1 is needed for any printing, and bit 128 adds the third entry. So 129 selects
            ' index 2, 1 selects index 1, and 128 alone selects index 0.
            If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ALLOW_PRINT Then
                If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.PRINT_GOOD Then
                    cbPrinting.SelectedIndex = 2
                Else
                    cbPrinting.SelectedIndex = 1
                End If
            Else
                cbPrinting.SelectedIndex = 0
            End If

            ' Bit 32 is needed for any extraction, and bit 4 adds the third entry. So 36 selects
            ' index 2 and 32 selects index 1, while 4 alone selects index 0. Index 2 exists only
            ' in the three-entry list loaded for high encryption.
            If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.EXTRACT Then
                If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.COPY_EXTRACT Then
                    cbExtraction.SelectedIndex = 2
                Else
                    cbExtraction.SelectedIndex = 1
                End If
            Else
                cbExtraction.SelectedIndex = 0
            End If

            ' Full modification is written as 2, 8, 16 and 64 (2 with 8 marks it); forms and
            ' assembly sub-options as 16, 16 + 8, and 64 for document assembly.
            If SecurityOptions.outputFiles.flags And (PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY Or PdfGUIConstants.PdfSecurityFeature.FILL_FORMS Or PdfGUIConstants.PdfSecurityFeature.ASSEMBLE) Then
                If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.MODIFY_CONTENTS Then
                    cbModification.SelectedIndex = 2

                    ' Make sure the forms etc option is checked
                    Me.optFormsEtc_2.Checked = True

                    ' Check for modify doc assembly option
                    If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ASSEMBLE Then
                        chkDocAssembly.CheckState = Bool2Check(True)
                    Else
                        chkDocAssembly.CheckState = Bool2Check(False)
                    End If
                Else
                    cbModification.SelectedIndex = 1

                    ' Check which sub-option of Forms, etc is selected
                    If SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY Then
                        Me.optFormsEtc_2.Checked = True
                    ElseIf SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.FILL_FORMS Then
                        Me.optFormsEtc_1.Checked = True
                    Else
                        Me.optFormsEtc_0.Checked = True
                    End If
                    chkDocAssembly.CheckState = Bool2Check(SecurityOptions.outputFiles.flags And PdfGUIConstants.PdfSecurityFeature.ASSEMBLE)
                End If
            Else
                ' optFormsEtc_0 matches what cbModification_SelectedIndexChanged selects for index
                ' 0.
                cbModification.SelectedIndex = 0

                ' Make sure the forms etc option is checked
                Me.optFormsEtc_0.Checked = True
            End If
        End If

    End Sub
#End Region

#Region " Dialog Proc Handlers "
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing any of these states runs the handlers of the controls they touch, such as
    ''' chkUseOldPasswords.
    ''' </summary>
    Private Sub chkDecrypt_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkDecrypt.CheckStateChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        If chkDecrypt.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Enable some new fields
            lblOrigOwnerPasswd.Enabled = True
            txtOrigOwnerPasswd.Enabled = True
            txtOrigOwnerPasswd.BackColor = System.Drawing.SystemColors.Window
            chkOrigUserPasswd.Enabled = True

            ' Only enable the user password if it's in use.
            If chkOrigUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then
                txtOrigUserPasswd.Enabled = True
                txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Window
            End If

            chkUseOldPasswords.Enabled = True
        Else
            ' Disable some fields
            lblOrigOwnerPasswd.Enabled = False
            txtOrigOwnerPasswd.Enabled = False
            txtOrigOwnerPasswd.BackColor = System.Drawing.SystemColors.Control

            ' Disable the input user password fields (whether on or off)
            chkOrigUserPasswd.Enabled = False
            txtOrigUserPasswd.Enabled = False
            txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Control

            ' Clear the check for the Use Old Password option
            chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Unchecked
            ' chkUseOldPasswords is unchecked before it is disabled, so its handler runs and gives
            ' back control of the output password fields.
            chkUseOldPasswords.Enabled = False
        End If
    End Sub

    Private Sub chkEnableSecurity_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkEnableSecurity.CheckStateChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

    End Sub

    Private Sub chkEncrypt_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkEncrypt.CheckStateChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        ' The output password and permission controls follow this box. SetFeatureAccess then
        ' decides the sub-options from cbModification.
        If chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Enable some new fields
            lblCompatibility.Enabled = True
            cbCompatibility.Enabled = True
            lblEncryptionType.Enabled = True
            lblOwnerPasswd.Enabled = True
            txtOwnerPasswd.Enabled = True
            txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Window

            ' Only enable the user password if it's in use.
            chkUserPasswd.Enabled = True
            If chkUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then
                txtUserPasswd.Enabled = True
                txtUserPasswd.BackColor = System.Drawing.SystemColors.Window
            End If

            SetFeatureAccess(True)
        Else
            ' Disable some fields
            lblCompatibility.Enabled = False
            cbCompatibility.Enabled = False
            lblEncryptionType.Enabled = False
            lblOwnerPasswd.Enabled = False
            txtOwnerPasswd.Enabled = False
            txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Control

            ' Disable the input user password fields (whether on or off)
            chkUserPasswd.Enabled = False
            txtUserPasswd.Enabled = False
            txtUserPasswd.BackColor = System.Drawing.SystemColors.Control

            SetFeatureAccess(False)
        End If
    End Sub

    ''' <summary>
    ''' With chkUseOldPasswords checked, the output user-password box follows this one.
    ''' </summary>
    Private Sub chkOrigUserPasswd_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkOrigUserPasswd.CheckStateChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        If chkOrigUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtOrigUserPasswd.Enabled = True
            txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Window
            txtOrigUserPasswd.Focus()
        Else
            txtOrigUserPasswd.Enabled = False
            txtOrigUserPasswd.BackColor = System.Drawing.SystemColors.Control
        End If

        ' If we are keeping the original passwords, mimic the status of setting
        ' of the require password option checkbox to match the corresponding one
        ' in the encryption control
        If chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The tag makes chkUserPasswd_CheckStateChanged return at once, so mirroring the state
            ' neither enables txtUserPasswd nor takes focus. The tag is cleared straight after, so
            ' later clicks are handled normally.
            chkUserPasswd.Tag = "NOCALLBACK"
            chkUserPasswd.CheckState = chkOrigUserPasswd.CheckState
            chkUserPasswd.Tag = ""
        End If
    End Sub

    Private Sub chkUseOldPasswords_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkUseOldPasswords.CheckStateChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        If chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Checking chkEncrypt runs its handler, which enables the owner and user password
            ' fields. The lines below must come after it so they leave those fields disabled.
            chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked
            chkEncrypt.Enabled = False
            lblOwnerPasswd.Enabled = False
            txtOwnerPasswd.Enabled = False
            txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Control
            ' Later edits to the original password boxes keep being copied over by the TextChanged
            ' handlers.
            txtOwnerPasswd.Text = txtOrigOwnerPasswd.Text
            ' This runs chkUserPasswd_CheckStateChanged, which may enable txtUserPasswd and focus
            ' it. The disabling lines after it undo that.
            chkUserPasswd.CheckState = chkOrigUserPasswd.CheckState
            chkUserPasswd.Enabled = False
            txtUserPasswd.Enabled = False
            txtUserPasswd.BackColor = System.Drawing.SystemColors.Control
            txtUserPasswd.Text = txtOrigUserPasswd.Text
        Else
            chkEncrypt.Enabled = True
            lblOwnerPasswd.Enabled = True
            txtOwnerPasswd.Enabled = True
            txtOwnerPasswd.BackColor = System.Drawing.SystemColors.Window
            chkUserPasswd.Enabled = True
            If chkUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then
                txtUserPasswd.Enabled = True
                txtUserPasswd.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
    End Sub

    Private Sub chkUserPasswd_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkUserPasswd.CheckStateChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        ' Set only during the mirroring in chkOrigUserPasswd_CheckStateChanged.
        If chkUserPasswd.Tag = "NOCALLBACK" Then
            Exit Sub
        End If

        If chkUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtUserPasswd.Enabled = True
            txtUserPasswd.BackColor = System.Drawing.SystemColors.Window
            If bSettingsLoaded = True Then
                ' Don't freak out users by focusing here
                ' when being live-update by the profile list
                txtUserPasswd.Focus()
            End If
        Else
            txtUserPasswd.Enabled = False
            txtUserPasswd.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is the low (40-bit) level and any higher index is the high level. Each change
    ''' refills the printing and extraction lists and selects their most permissive entry, so
    ''' selections made before are lost.
    ''' </summary>
    Private Sub cbCompatibility_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbCompatibility.SelectedIndexChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        ' There's a low encryption selected
        If cbCompatibility.SelectedIndex = 0 Then

            ' Set description of the encryption type
            lblEncryptionType.Text = My.Resources.S_LOW_ENCRYPTION_DESCRIPTION

            ' Set printing permissions possibilities to 40-bit levels
            cbPrinting.Items.Clear()
            cbPrinting.Items.Add(My.Resources.S_PERMISSIONS_DISALLOW_PRINTING)
            cbPrinting.Items.Add(My.Resources.S_PERMISSIONS_ALLOW_PRINTING)
            cbPrinting.SelectedIndex = 1

            ' Set extraction permissions possibilities to 40-bit levels
            cbExtraction.Items.Clear()
            cbExtraction.Items.Add(My.Resources.S_PERMISSIONS_NO_COPY_EXTRACTION)
            cbExtraction.Items.Add(My.Resources.S_PERMISSIONS_LIMITED_EXTRACTION)
            cbExtraction.SelectedIndex = 1

            ' Set document assembly permissions possibilities to 40-bit levels
            optFormsEtc_1.Enabled = False
            ' optFormsEtc_2 is selected because optFormsEtc_1 becomes disabled. Revision 2 encodes
            ' only that sub-option, as bit 8.
            optFormsEtc_2.Checked = True
            lblDocAssembly.Enabled = False
            chkDocAssembly.Enabled = False

        Else
            ' There's an high encryption selected

            ' Set description of the encryption type
            lblEncryptionType.Text = My.Resources.S_HIGH_ENCRYPTION_DESCRIPTION

            ' Set printing permissions possibilities to 128-bit levels
            cbPrinting.Items.Clear()
            cbPrinting.Items.Add(My.Resources.S_PERMISSIONS_DISALLOW_PRINTING)
            cbPrinting.Items.Add(My.Resources.S_PERMISSIONS_ALLOW_LOWRES_PRINTING)
            cbPrinting.Items.Add(My.Resources.S_PERMISSIONS_ALLOW_HIRES_PRINTING)
            cbPrinting.SelectedIndex = 2

            ' Set extraction permissions possibilities to 128-bit levels
            cbExtraction.Items.Clear()
            cbExtraction.Items.Add(My.Resources.S_PERMISSIONS_NO_COPY_EXTRACTION)
            cbExtraction.Items.Add(My.Resources.S_PERMISSIONS_LIMITED_EXTRACTION)
            cbExtraction.Items.Add(My.Resources.S_PERMISSIONS_ALL_COPY_EXTRACTION)
            cbExtraction.SelectedIndex = 2

            ' Set document assembly permissions possibilities to 128-bit levels
            If cbModification.SelectedIndex = 1 Then
                ' The Acrobat 5 sub-options come back only when modification index 1 is selected.
                ' For other indices they stay as cbModification_SelectedIndexChanged left them.
                optFormsEtc_1.Enabled = True
                lblDocAssembly.Enabled = True
                chkDocAssembly.Enabled = True
            End If

        End If
    End Sub

    Private Sub cbModification_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbModification.SelectedIndexChanged

        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        ' With encryption off, SetFeatureAccess(False) keeps all these controls disabled.
        ' SetFeatureAccess(True) sets them again when encryption is turned on.
        If chkEncrypt.CheckState <> System.Windows.Forms.CheckState.Checked Then
            Exit Sub
        End If

        If cbModification.SelectedIndex = 1 Then
            ' Enable the form and document assembly options
            lblFormOptions.Enabled = True
            optFormsEtc_0.Enabled = True
            If cbCompatibility.SelectedIndex > 0 Then
                optFormsEtc_1.Enabled = True
                lblDocAssembly.Enabled = True
                chkDocAssembly.Enabled = True
            Else
                ' Turn off the Acrobat 5 option
                optFormsEtc_1.Enabled = False
                ' This moves the choice off a radio button that is about to be disabled, so the
                ' checked option stays one that can be changed.
                If optFormsEtc_1.Checked Then
                    optFormsEtc_2.Checked = True
                End If
            End If
            optFormsEtc_2.Enabled = True
        Else
            ' Set document assembly permissions possibilities as greyed
            lblFormOptions.Enabled = False
            optFormsEtc_0.Enabled = False
            optFormsEtc_1.Enabled = False
            optFormsEtc_2.Enabled = False
            lblDocAssembly.Enabled = False
            chkDocAssembly.Enabled = False

            ' With the sub-options greyed, their checked state is forced to match the level. Index
            ' 0 means none, and index 2 means everything including document assembly.
            If cbModification.SelectedIndex = 0 Then
                chkDocAssembly.CheckState = System.Windows.Forms.CheckState.Unchecked
                optFormsEtc_0.Checked = True
            Else
                chkDocAssembly.CheckState = System.Windows.Forms.CheckState.Checked
                optFormsEtc_2.Checked = True
            End If
        End If
    End Sub

    Private Sub TabStrip1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabStrip1.Click
        ' The note is set only when the second tab is clicked. It shows the encryption state at
        ' that moment.
        If TabStrip1.SelectedIndex = 1 Then
            If chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked Then
                lblNote.Text = My.Resources.S_SECURITY_NOTE1
            Else
                lblNote.Text = My.Resources.S_SECURITY_NOTE2
            End If
        End If
    End Sub

    Private Sub txtOrigOwnerPasswd_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtOrigOwnerPasswd.TextChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        If chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtOwnerPasswd.Text = txtOrigOwnerPasswd.Text
        End If
    End Sub

    Private Sub txtOrigUserPasswd_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtOrigUserPasswd.TextChanged
        ' Update option(s) if the form is initialized
        If Not IsInitialized Then Exit Sub

        If chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtUserPasswd.Text = txtOrigUserPasswd.Text
        End If
    End Sub

    ''' <summary>
    ''' True enables printing, extraction and modification. The form and assembly sub-options are
    ''' enabled only for modification index 1. The Acrobat 5 option and document assembly follow
    ''' the compatibility chosen, as in cbModification_SelectedIndexChanged: revision 2 has neither.
    ''' </summary>
    Private Sub SetFeatureAccess(ByRef val_Renamed As Boolean)
        ' Enable or disable all the feature permission controls
        If val_Renamed Then
            frFeaturePermissions.Enabled = True
            lblPrintingOptions.Enabled = True
            cbPrinting.Enabled = True
            lblExtractionOptions.Enabled = True
            cbExtraction.Enabled = True
            lblContentModOptions.Enabled = True
            cbModification.Enabled = True
            If cbModification.SelectedIndex = 1 Then
                lblFormOptions.Enabled = True
                optFormsEtc_0.Enabled = True
                ' Only enable for PDF version 1.4
                If cbCompatibility.SelectedIndex > 0 Then
                    optFormsEtc_1.Enabled = True
                Else
                    optFormsEtc_1.Enabled = False
                End If
                optFormsEtc_2.Enabled = True
                lblDocAssembly.Enabled = cbCompatibility.SelectedIndex > 0
                chkDocAssembly.Enabled = cbCompatibility.SelectedIndex > 0
            Else
                lblFormOptions.Enabled = False
                optFormsEtc_0.Enabled = False
                optFormsEtc_1.Enabled = False
                optFormsEtc_2.Enabled = False
                lblDocAssembly.Enabled = False
                chkDocAssembly.Enabled = False
            End If
        Else
            frFeaturePermissions.Enabled = False
            lblPrintingOptions.Enabled = False
            cbPrinting.Enabled = False
            lblExtractionOptions.Enabled = False
            cbExtraction.Enabled = False
            lblContentModOptions.Enabled = False
            cbModification.Enabled = False
            lblFormOptions.Enabled = False
            optFormsEtc_0.Enabled = False
            optFormsEtc_1.Enabled = False
            optFormsEtc_2.Enabled = False

            lblDocAssembly.Enabled = False
            chkDocAssembly.Enabled = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes the controls back to SecurityOptions. Password counts start at 0 and rise only when a
    ''' non-empty trimmed password is found.
    ''' </summary>
    Public Overloads Overrides Sub ApplyOptions()
        SecurityOptions.inputFiles.numPasswords = 0
        SecurityOptions.inputFiles.ownerPassword = Trim(txtOrigOwnerPasswd.Text)
        ' Decrypt only if the option is checked and an owner password was entered
        If chkDecrypt.CheckState = System.Windows.Forms.CheckState.Checked And SecurityOptions.inputFiles.ownerPassword.Length > 0 Then
            SecurityOptions.inputFiles.decrypt = True

            ' Pass the input file's owner password
            SecurityOptions.inputFiles.ownerPassword = Trim(txtOrigOwnerPasswd.Text)
            If Len(SecurityOptions.inputFiles.ownerPassword) > 0 Then
                SecurityOptions.inputFiles.numPasswords = 1

                ' Pass the input file's user password
                ' If the user password option is not checked, blank the password out.
                If chkOrigUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then
                    SecurityOptions.inputFiles.userPassword = Trim(txtOrigUserPasswd.Text)
                    ' A user password of only spaces trims to empty, so the count stays at 1.
                    If Len(Trim(SecurityOptions.inputFiles.userPassword)) > 0 Then
                        SecurityOptions.inputFiles.numPasswords = 2
                    End If
                Else
                    SecurityOptions.inputFiles.userPassword = ""
                End If
            End If

            ' Since we are decrypting, we could either use the output passwords
            ' or the input files passwords.  To determine which of these avenues
            ' to take on the encryption step, administer the value of the Use Old
            ' Passwords control.
            SecurityOptions.outputFiles.useInputPasswords = (chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Checked)
        Else
            ' This occurs when the decrypt option is unchecked.
            ' If we are not decrypting, erase out the implications in this step
            ' of decrypting the input files.
            SecurityOptions.inputFiles.decrypt = False
            SecurityOptions.inputFiles.ownerPassword = ""
            SecurityOptions.inputFiles.userPassword = ""
            SecurityOptions.outputFiles.useInputPasswords = False
        End If

        ' Since we will use either the input files password or the
        ' output files password, erase out the output files password
        ' slot to avoid confusion in the subsequent function code.
        SecurityOptions.outputFiles.numPasswords = 0

        ' We either encrypt the outputs or not
        If chkEncrypt.CheckState = System.Windows.Forms.CheckState.Checked Then

            ' If we have 40 bit encryption, set the revision to 2.  Use revision 3
            ' for higher level encryption packages
            If cbCompatibility.SelectedIndex = 0 Then
                ' The revision chosen here picks the flag layout below and how Initialize reads
                ' the flags back.
                SecurityOptions.outputFiles.revision = 2
            Else
                SecurityOptions.outputFiles.revision = 3
            End If

            ' If we are chosing to use the input passwords rather than define a new set
            If chkUseOldPasswords.CheckState = System.Windows.Forms.CheckState.Checked Then

                ' Use the same passwords as the input files (from above).
                SecurityOptions.outputFiles.ownerPassword = SecurityOptions.inputFiles.ownerPassword
                SecurityOptions.outputFiles.userPassword = SecurityOptions.inputFiles.userPassword
                ' The input values were already cleared when decryption is off, so reusing them
                ' then gives 0 passwords and no encryption.
                SecurityOptions.outputFiles.numPasswords = SecurityOptions.inputFiles.numPasswords

                If SecurityOptions.inputFiles.ownerPassword.Length > 0 Then
                    ' The encryption logic assumes encryption should go on given the owner
                    ' password is something.  If it is, turn the encryption on in the output
                    ' file.  Otherwise, the output is not encrypted.

                    SecurityOptions.outputFiles.encrypt = True
                Else
                    SecurityOptions.outputFiles.encrypt = False
                End If
            Else
                ' Define new passwords by administering the output fields

                SecurityOptions.outputFiles.ownerPassword = Trim(txtOwnerPasswd.Text)
                ' A blank owner password turns encryption off even though chkEncrypt is checked.
                ' The flags below are still computed.
                If Len(SecurityOptions.outputFiles.ownerPassword) > 0 Then
                    SecurityOptions.outputFiles.encrypt = True
                    SecurityOptions.outputFiles.numPasswords = 1

                    ' If the user password option is not checked, blank the password out.
                    If chkUserPasswd.CheckState = System.Windows.Forms.CheckState.Checked Then

                        SecurityOptions.outputFiles.userPassword = Trim(txtUserPasswd.Text)

                        ' If no user password is provided, only use one slot for the same owner
                        ' password
                        If Len(SecurityOptions.outputFiles.userPassword) > 0 Then
                            SecurityOptions.outputFiles.numPasswords = 2
                        End If
                    Else
                        ' Set to empty string if there is no user password, since the
                        ' password list will be only one password anyway.
                        SecurityOptions.outputFiles.userPassword = ""
                    End If
                Else
                    SecurityOptions.outputFiles.encrypt = False
                End If
            End If

            ' Combine the various permission flags with OR operators
            SecurityOptions.outputFiles.flags = 0
            ' Example for revision 2: printing allowed gives 1, limited extraction gives 4 * 1 =
            ' 4, and full modification adds 2 and 8, so flags = 15.
            If SecurityOptions.outputFiles.revision = 2 Then
                ' The printing settings
                SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or cbPrinting.SelectedIndex
                ' The extraction settings
                SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.COPY_EXTRACT * cbExtraction.SelectedIndex
                ' The content modification settings
                If cbModification.SelectedIndex = 2 Then
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.MODIFY_CONTENTS
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY
                ElseIf cbModification.SelectedIndex = 1 And optFormsEtc_2.Checked Then
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY
                End If
            Else
                ' The printing settings
                If cbPrinting.SelectedIndex = 1 Then        ' Printing is allowed
                    ' Example for revision 3 with every top entry: 1 + 128 for printing, 32 + 4
                    ' for extraction, and 2 + 8 + 16 + 64 for modification, so flags = 255.
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ALLOW_PRINT
                ElseIf cbPrinting.SelectedIndex = 2 Then    ' High quality printing is allowed
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ALLOW_PRINT
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.PRINT_GOOD
                End If

                ' The data extraction settings
                If cbExtraction.SelectedIndex = 1 Then      ' Limited extraction
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.EXTRACT
                ElseIf cbExtraction.SelectedIndex = 2 Then  ' All copying and extraction allowed
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.EXTRACT
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.COPY_EXTRACT
                End If

                ' The content modification settings
                If cbModification.SelectedIndex = 2 Then
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.MODIFY_CONTENTS
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.FILL_FORMS
                    SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ASSEMBLE
                ElseIf cbModification.SelectedIndex = 1 Then
                    ' optFormsEtc_0 adds no bits. Document assembly (64) is added separately from
                    ' the checkbox.
                    If optFormsEtc_1.Checked Then
                        SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.FILL_FORMS
                    ElseIf optFormsEtc_2.Checked Then
                        SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.FILL_FORMS
                        SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ADD_MODIFY
                    End If
                    If chkDocAssembly.CheckState = System.Windows.Forms.CheckState.Checked Then
                        SecurityOptions.outputFiles.flags = SecurityOptions.outputFiles.flags Or PdfGUIConstants.PdfSecurityFeature.ASSEMBLE
                    End If
                End If

            End If
        Else
            ' Revision and flags keep their previous values here, and Initialize decodes them next
            ' time.
            SecurityOptions.outputFiles.encrypt = False
            SecurityOptions.outputFiles.ownerPassword = ""
            SecurityOptions.outputFiles.userPassword = ""
        End If

    End Sub
    Public Overloads Overrides Function CheckForm() As Boolean
        ' No checks are made here. Blank passwords are handled in ApplyOptions by turning
        ' decryption or encryption off.
        Return True
    End Function
End Class
