' Wraps Microsoft.Win32 registry access behind older-style integer hive constants, so callers get
' back values or success flags instead of key handles. QueryValue and SetKeyValue each map the
' hive constant to a Registry root, open the subkey, act on it and close it before returning.
' ERROR_NONE is also used by HelperFunctions as the engine's no-error code.
Option Explicit On

Imports Microsoft.Win32

Module RegAccess
    'registry access module
    'in .NET we do not use KeyHandles anymore
    Public Const REG_SZ As Integer = 1
    ''' <summary>
    ''' The codes 1, 3 and 4 match the .NET RegistryValueKind values String, Binary and DWord.
    ''' SetKeyValue depends on this when it passes a type code straight to SetValue.
    ''' </summary>
    Public Const REG_BINARY As Integer = 3
    Public Const REG_DWORD As Integer = 4

    ''' <summary>
    ''' Used only as selectors in the Select Case blocks. As Integer they hold negative values, and
    ''' any other value leaves no key opened.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_USERS As Integer = &H80000003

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

    Public Const KEY_QUERY_VALUE As Short = &H1s
    Public Const KEY_SET_VALUE As Short = &H2s
    Public Const KEY_ALL_ACCESS As Short = &H3Fs

    Public Const REG_OPTION_NON_VOLATILE As Short = 0

    ''' <summary>
    ''' Opens the subkey read-only and returns the named value. It returns an empty string when the
    ''' hive constant is unknown, the subkey is missing or the value is absent. The result is an
    ''' Object, so callers that compare it with "" rely on late-bound conversion.
    ''' </summary>
    Public Function QueryValue(ByVal lhMainKey As Integer, ByRef sSubkeyName As String, ByRef sValueName As String) As Object

        Dim lngKeyHandle As RegistryKey = Nothing

        Select Case lhMainKey
            Case HKEY_CLASSES_ROOT
                lngKeyHandle = Registry.ClassesRoot.OpenSubKey(sSubkeyName, False)
            Case HKEY_LOCAL_MACHINE
                lngKeyHandle = Registry.LocalMachine.OpenSubKey(sSubkeyName, False)
            Case HKEY_CURRENT_USER
                lngKeyHandle = Registry.CurrentUser.OpenSubKey(sSubkeyName, False)
            Case HKEY_USERS
                lngKeyHandle = Registry.Users.OpenSubKey(sSubkeyName, False)
        End Select

        If lngKeyHandle Is Nothing Then
            QueryValue = ""
        Else
            QueryValue = lngKeyHandle.GetValue(sValueName, "")
            lngKeyHandle.Close()
        End If

    End Function

    ''' <summary>
    ''' Opens the subkey for writing and stores the value. It returns False if the subkey cannot be
    ''' opened or SetValue throws, and closes the key on both the failure and success paths. REG_SZ
    ''' values are written as text through ToString. Other type codes are passed to SetValue as the
    ''' value kind.
    ''' </summary>
    Public Function SetKeyValue(ByVal lhKey As Integer, ByRef sSubkeyName As String, ByRef sValueName As String, ByRef vValueSetting As Object, ByRef lValueType As Integer) As Boolean
        Dim lngKeyHandle As RegistryKey = Nothing

        Select Case lhKey
            Case HKEY_CLASSES_ROOT
                lngKeyHandle = Registry.ClassesRoot.OpenSubKey(sSubkeyName, True)
            Case HKEY_LOCAL_MACHINE
                lngKeyHandle = Registry.LocalMachine.OpenSubKey(sSubkeyName, True)
            Case HKEY_CURRENT_USER
                lngKeyHandle = Registry.CurrentUser.OpenSubKey(sSubkeyName, True)
            Case HKEY_USERS
                lngKeyHandle = Registry.Users.OpenSubKey(sSubkeyName, True)
        End Select

        If lngKeyHandle Is Nothing Then
            SetKeyValue = False
            Exit Function
        End If

        Try
            Select Case lValueType
                Case REG_SZ
                    lngKeyHandle.SetValue(sValueName, vValueSetting.ToString, RegistryValueKind.String)
                Case Else
                    lngKeyHandle.SetValue(sValueName, vValueSetting, lValueType)
            End Select
        Catch
            SetKeyValue = False
            lngKeyHandle.Close()
            Exit Function
        End Try

        SetKeyValue = True
        lngKeyHandle.Close()
        Exit Function

    End Function

End Module
