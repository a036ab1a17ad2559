Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Friend Class AboutForm
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		InitializeVersionComponent()
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As AboutForm
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the cached form and builds a new one when none exists or the last one was disposed,
	''' so a closed about box can be opened again; the setter lets callers replace or clear the
	''' cache.
	''' </summary>
	Public Shared Property DefInstance() As AboutForm
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is True only while the constructor runs for the shared instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New AboutForm()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSupport.Click
        ' The Then branch is empty, so a stored browser path that exists is used as is; otherwise
        ' two fixed install locations are tried in order, and if neither exists an error box is
        ' shown and nothing is launched.
        If FileIO.FileSystem.FileExists(WebBrowser) = True Then
        Else
            WebBrowser = SystemDrive & "\Progra~1\Intern~1\Iexplore.exe"
            If FileIO.FileSystem.FileExists(WebBrowser) = False Then
                WebBrowser = SystemDrive & "\Progra~1\Plus!\Micros~1\Iexplore.exe"
                If FileIO.FileSystem.FileExists(WebBrowser) = False Then
                    MsgBox(My.Resources.S_BROWSER_NOT_FOUND, MsgBoxStyle.Critical, My.Resources.S_ERROR)
                    Exit Sub
                End If
            End If
        End If

        ' Shell is called with Wait set to False, so the flag is set once the process has been
        ' started, without waiting for the browser.
        Shell(WebBrowser & " http://www.solnelintech.com/support.html", AppWinStyle.NormalFocus, False)
        bWebSiteVisited = True
    End Sub

    Private Sub AboutForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim majorver As String
        Dim lcount As Short
        Dim buildNumber As String
        Dim YearOfVersion As String

        ' Centers the form; for example, a 1024-wide screen and a 400-wide form give Left = 312.
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

        majorver = currver
        ' An empty version global falls back to the default constant.
        If majorver = "" Then majorver = PdfGUIConstants.DEFAULT_VERSION
        buildNumber = RegAccess.QueryValue(HKEY_LOCAL_MACHINE, szMainRegKey, "BuildNumber")
        If buildNumber <> "" Then
            ' A trailing non-digit is treated as a suffix: the digits before it are padded to
            ' three places and the suffix is appended again, so "7a" gives major.007a while "12"
            ' gives major.012; without a build number only the version is shown.
            If Not IsNumeric(Microsoft.VisualBasic.Right(buildNumber, 1)) Then
                lcount = Len(buildNumber)
                'last char is not a number, needs to be handled differently by checking for positioning on left string
                VersionLabel.Text = My.Resources.S_EDITION & " - " & My.Resources.S_VERSION & " " & majorver & "." & VB6.Format(Microsoft.VisualBasic.Left(buildNumber, lcount - 1), "000") & Microsoft.VisualBasic.Right(buildNumber, 1)
            Else
                VersionLabel.Text = My.Resources.S_EDITION & " - " & My.Resources.S_VERSION & " " & majorver & "." & VB6.Format(buildNumber, "000")
            End If
        Else
            VersionLabel.Text = My.Resources.S_VERSION & " " & majorver
        End If

        YearOfVersion = "2009"

        lblSolneLinCopyright.Text = String.Format(My.Resources.S_COPYRIGHT, " © 1999-" & YearOfVersion, "  SOLNELIN® Technologies, Inc.")
        lblScanSoftCopyright.Text = String.Format(My.Resources.S_PORTIONS_COPYRIGHT, " © 1998-" & YearOfVersion, " ScanSoft, Inc.")
        ' The doubled ampersand is shown as a single one, because a label treats a lone ampersand
        ' as a mnemonic marker.
        lblXPDFCopyright.Text = String.Format(My.Resources.S_PORTIONS_COPYRIGHT, " © 1996-" & YearOfVersion, " Glyph && Cog, LLC")

        EvalLabel.Visible = bEvalCopy
    End Sub

    Private Sub imgLogo_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If FileIO.FileSystem.FileExists(WebBrowser) = True Then
        Else
            WebBrowser = SystemDrive & "\Progra~1\Intern~1\Iexplore.exe"
            If FileIO.FileSystem.FileExists(WebBrowser) = False Then
                WebBrowser = SystemDrive & "\Progra~1\Plus!\Micros~1\Iexplore.exe"
                If FileIO.FileSystem.FileExists(WebBrowser) = False Then
                    MsgBox(My.Resources.S_BROWSER_NOT_FOUND, MsgBoxStyle.Critical, My.Resources.S_ERROR)
                    Exit Sub
                End If
            End If
        End If

        Shell(WebBrowser & " http://www.solnelintech.com", AppWinStyle.NormalFocus, False)
        bWebSiteVisited = True
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
