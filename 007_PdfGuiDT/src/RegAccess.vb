Option Strict On
Option Explicit On 
Imports Microsoft.Win32
Imports CommonCode
Imports System.IO

Module RegAccess
    ''' <summary>
    ''' These values equal RegistryValueKind.String, Binary and DWord, which lets SetKeyValue cast
    ''' lValueType directly.
    ''' </summary>
    Public Const REG_SZ As Integer = 1
    Public Const REG_BINARY As Integer = 3
    Public Const REG_DWORD As Integer = 4
    'hive codes
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_USERS As Integer = &H80000003
    'Errors
    Public Const ERROR_NONE As Short = 0
    Public Const ERROR_BADDB As Short = 1
    Public Const ERROR_BADKEY As Short = 2
    Public Const ERROR_CANTOPEN As Short = 3
    Public Const ERROR_CANTREAD As Short = 4
    Public Const ERROR_CANTWRITE As Short = 5
    Public Const ERROR_OUTOFMEMORY As Short = 6
    Public Const ERROR_ARENA_TRASHED As Short = 7
    Public Const ERROR_ACCESS_DENIED As Short = 8
    Public Const ERROR_INVALID_PARAMETERS As Short = 87
    Public Const ERROR_NO_MORE_ITEMS As Short = 259
    'Access
    Public Const KEY_QUERY_VALUE As Short = &H1S
    Public Const KEY_SET_VALUE As Short = &H2S
    Public Const KEY_ALL_ACCESS As Short = &H3FS
    'Storage
    Public Const REG_OPTION_NON_VOLATILE As Short = 0

    '************************************************************************
    ' Reads a single registry value
    '                                
    ' Parameters in:
    '   lhMainKey: HKEY_xyz constants
    '   sSubkeyName: full registry path under main key
    '   sValueName: name of value to be read
    ' Parameters out:
    '   Function value: value text
    ' Dependent routines:
    '   None
    '************************************************************************
    Public Function QueryValue(ByVal lhMainKey As Integer, ByRef sSubkeyName As String, ByRef sValueName As String) As Object
        Dim key As RegistryKey
        Dim sRetVal As String = ""

        ' The version test compares strings character by character. And/Or do not short-circuit,
        ' so the currver tests run even when IsUACBasedOS is False.
        If IsUACBasedOS() And (currver = "" Or currver >= "4.1") Then
            'if on Vista or Windows 7, read the text from a file stored in appdata
            'in all versions 4.1 and up
            sRetVal = ProgramSettings.GetProgramSetting(sValueName)
            ' With currver empty, an empty setting falls through to the registry; with currver
            ' set, the settings result is returned even when empty.
            If sRetVal <> "" Or currver <> "" Then
                Return sRetVal
            End If
        End If
        key = Nothing

        ' An unrecognised hive code leaves key as Nothing, and the function returns "".
        Select Case lhMainKey
            Case HKEY_CLASSES_ROOT
                key = Registry.ClassesRoot.OpenSubKey(sSubkeyName, False)
            Case HKEY_LOCAL_MACHINE
                key = Registry.LocalMachine.OpenSubKey(sSubkeyName, False)
            Case HKEY_CURRENT_USER
                key = Registry.CurrentUser.OpenSubKey(sSubkeyName, False)
            Case HKEY_USERS
                key = Registry.Users.OpenSubKey(sSubkeyName, False)
        End Select

        If Not key Is Nothing Then
            ' A missing value yields the "" default; DWORD values come back as their decimal text.
            sRetVal = CStr(key.GetValue(sValueName, ""))
            key.Close()
        End If

        Return (sRetVal)
    End Function
    '************************************************************************
    ' Writes a single registry value
    '                                
    ' Parameters in:
    '   lhKey: HKEY_xyz constants
    '   sSubkeyName: full registry path under main key 
    '   sValueName: name of value to be written
    '   vValueSetting: new value for variable
    '   lValueType: one of REG_xyz value type constants
    ' Parameters out:
    '   none
    ' Dependent routines:
    '   None
    '************************************************************************
    Public Function SetKeyValue(ByVal lhKey As Integer, ByRef sSubkeyName As String, ByRef sValueName As String, ByRef vValueSetting As Object, ByRef lValueType As Integer) As Boolean
        ' This writes only to the registry, while QueryValue may return per-user program settings
        ' instead on UAC systems.
        Dim key As RegistryKey = Nothing
        Select Case lhKey
            Case HKEY_CLASSES_ROOT
                ' OpenSubKey never creates the key. A missing key, or an unrecognised hive,
                ' returns False.
                key = Registry.ClassesRoot.OpenSubKey(sSubkeyName, True)
            Case HKEY_LOCAL_MACHINE
                key = Registry.LocalMachine.OpenSubKey(sSubkeyName, True)
            Case HKEY_CURRENT_USER
                key = Registry.CurrentUser.OpenSubKey(sSubkeyName, True)
            Case HKEY_USERS
                key = Registry.Users.OpenSubKey(sSubkeyName, True)
        End Select

        If key Is Nothing Then
            SetKeyValue = False
        Else
            Try
                Select Case lValueType
                    Case REG_SZ
                        ' ToString lets any object be stored as a string value.
                        key.SetValue(sValueName, vValueSetting.ToString(), RegistryValueKind.String)
                    Case Else
                        ' A setting that does not fit the kind throws ArgumentException, for
                        ' example non-integer data for a DWORD. Access errors are handled the same
                        ' way: the catch below closes the key and returns False.
                        key.SetValue(sValueName, vValueSetting, CType(lValueType, RegistryValueKind))
                End Select
            Catch
                SetKeyValue = False
                key.Close()
                Exit Function
            End Try

            SetKeyValue = True
            key.Close()
        End If
    End Function
End Module
