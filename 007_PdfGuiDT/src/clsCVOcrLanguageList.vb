Option Strict On
Option Explicit On 

Imports System.IO


Public Class clsCVOcrLanguageList
    ''' <summary>
    ''' Each entry is added with its acronym as key, so every Item(code) lookup depends on that key
    ''' matching the entry's acronym.
    ''' </summary>
    Private langItems As Collection

    Public Sub New()
        Initialize()
    End Sub

    ''' <summary>
    ''' Replaces the collection and reloads it. If either data file is missing, the default
    ''' languages are listed.
    ''' </summary>
    Public Sub Initialize()
        ' Clearing before replacing also empties the old collection for any caller still holding
        ' it from GetLanguageList.
        If langItems IsNot Nothing Then langItems.Clear()
        langItems = New Collection
        LoadAvailableLanguages()
    End Sub

    Public Function NumSelectedLanguages() As Integer
        Dim numSelected As Integer = 0
        For Each lang As DataStructures.cvOCRLanguage In langItems
            If lang.selected Then
                numSelected += 1
            End If
        Next
        Return numSelected
    End Function

    Public Sub SelectLanguage(ByVal strLangCode As String)
        Dim lang As DataStructures.cvOCRLanguage = CType(langItems.Item(strLangCode), DataStructures.cvOCRLanguage)
        ' An unknown code makes Collection.Item raise an error. The entry is removed and re-added
        ' under the same key so the stored entry carries the new flag; the re-add puts it last, so
        ' selecting FREN in an ENGL, FREN, GERM list reorders it to ENGL, GERM, FREN.
        If Not lang.selected Then
            langItems.Remove(strLangCode)
            lang.selected = True
            langItems.Add(lang, strLangCode)
        End If
    End Sub

    ''' <summary>
    ''' Each of the five codes must already be a key; a missing one raises an error after the
    ''' earlier codes are selected and after DeselectAll has cleared the rest.
    ''' </summary>
    Public Sub SelectAllBasicLanguagesOnly()
        DeselectAll()
        SelectLanguage("ENGL")
        SelectLanguage("FREN")
        SelectLanguage("GERM")
        SelectLanguage("ITAL")
        SelectLanguage("SPAN")
    End Sub

    Public Sub SelectLanguageByName(ByVal strLangName As String)
        Dim lang As DataStructures.cvOCRLanguage
        Dim strCode As String
        ' The name must equal a naturalName exactly; the first match's code becomes the key.
        strCode = LookupAcronymByName(strLangName)
        lang = CType(langItems.Item(strCode), DataStructures.cvOCRLanguage)
        If Not lang.selected Then
            langItems.Remove(strCode)
            lang.selected = True
            langItems.Add(lang, strCode)
        End If
    End Sub

    Public Sub DeselectLanguage(ByVal strLangCode As String)
        Dim lang As DataStructures.cvOCRLanguage
        lang = CType(langItems.Item(strLangCode), DataStructures.cvOCRLanguage)
        If lang.selected = True Then
            ' Same remove-and-re-add step as SelectLanguage, which also moves the entry to the
            ' end.
            langItems.Remove(strLangCode)
            lang.selected = False
            langItems.Add(lang, strLangCode)
        End If
    End Sub

    Public Sub DeselectLanguageByName(ByVal strLangName As String)
        Dim lang As DataStructures.cvOCRLanguage
        Dim strCode As String
        strCode = LookupAcronymByName(strLangName)
        lang = CType(langItems.Item(strCode), DataStructures.cvOCRLanguage)
        If lang.selected = True Then
            langItems.Remove(strCode)
            lang.selected = False
            langItems.Add(lang, strCode)
        End If
    End Sub

    Public Sub DeselectAll()
        ' Uses each entry's own acronym as the key, relying on it being the key it was added
        ' under.
        For Each lang As DataStructures.cvOCRLanguage In langItems
            If lang.selected Then
                langItems.Remove(lang.acronym)
                lang.selected = False
                langItems.Add(lang, lang.acronym)
            End If
        Next
    End Sub

    Public Function IsSelected(ByVal strLangCode As String) As Boolean
        Dim lang As DataStructures.cvOCRLanguage
        lang = CType(langItems.Item(strLangCode), DataStructures.cvOCRLanguage)
        ' An unknown code raises an error from Item rather than giving False.
        IsSelected = lang.selected
    End Function

    ''' <summary>
    ''' Reads name and code pairs from ocrlang.dat until a name of "#". Only the presence of
    ''' languages.inf is checked. When either file is missing, the default languages are listed.
    ''' </summary>
    Public Function LoadAvailableLanguages() As Boolean
        On Error GoTo labelLoadError
        Dim strMultiName As String
        Dim strMultiCode As String

        langItems.Clear()
        ' A jump from here passes the FreeFile call, so filenum keeps its default of 0 and the
        ' handler skips FileClose.
        If Not File.Exists(Path.Combine(ProgramDir, "languages.inf")) Then GoTo labelLoadError

        Dim strLangFileName As String = Path.Combine(ProgramDir, "ocrlang.dat")
        If Not File.Exists(strLangFileName) Then GoTo labelLoadError

        Dim filenum As Integer = FreeFile()
        Dim lang As DataStructures.cvOCRLanguage

        FileOpen(filenum, strLangFileName, OpenMode.Input)

        ' Input reads one comma- or line-delimited field per call, so each record is a name then a
        ' code; both are read before the test, so the # record needs a code field too.
        Input(filenum, strMultiName)
        Input(filenum, strMultiCode)
        ' If the file ends before a # name, or a repeated code makes Add fail, the error jumps to
        ' the handler with the entries read so far kept; being non-empty, they are not replaced by
        ' defaults.
        Do While strMultiName <> "#"
            lang = New DataStructures.cvOCRLanguage
            lang.selected = False
            lang.acronym = strMultiCode
            lang.naturalName = strMultiName
            langItems.Add(lang, lang.acronym)
            Input(filenum, strMultiName)
            Input(filenum, strMultiCode)
        Loop
        FileClose(filenum)
        ' Zeroing marks the file closed so the handler does not close it a second time.
        filenum = 0

labelLoadError:
        ' A read that fails partway still closes the file.
        If filenum <> 0 Then FileClose(filenum)
        ' Defaults are added only when nothing was loaded, and unlike file entries they start
        ' selected.
        If langItems.Count = 0 Then
            Dim newlang As DataStructures.cvOCRLanguage


            ' The default entry always goes in; each of the five below is skipped only when its
            ' resource name equals the default name, e.g. a default name equal to S_LANG_ENGLISH
            ' leaves five entries instead of six.
            newlang = New DataStructures.cvOCRLanguage
            newlang.naturalName = My.Resources.S_LANG_DEFAULT_NAME
            newlang.acronym = My.Resources.S_LANG_DEFAULT_CODE
            newlang.selected = True
            langItems.Add(newlang, newlang.acronym)

            If Not My.Resources.S_LANG_DEFAULT_NAME.Equals(My.Resources.S_LANG_ENGLISH) Then
                newlang = New DataStructures.cvOCRLanguage
                newlang.naturalName = My.Resources.S_LANG_ENGLISH
                newlang.acronym = "ENGL"
                newlang.selected = True
                langItems.Add(newlang, newlang.acronym)
            End If

            If Not My.Resources.S_LANG_DEFAULT_NAME.Equals(My.Resources.S_LANG_FRENCH) Then
                newlang = New DataStructures.cvOCRLanguage
                newlang.naturalName = My.Resources.S_LANG_FRENCH
                newlang.acronym = "FREN"
                newlang.selected = True
                langItems.Add(newlang, newlang.acronym)
            End If

            If Not My.Resources.S_LANG_DEFAULT_NAME.Equals(My.Resources.S_LANG_GERMAN) Then
                newlang = New DataStructures.cvOCRLanguage
                newlang.naturalName = My.Resources.S_LANG_GERMAN
                newlang.acronym = "GERM"
                newlang.selected = True
                langItems.Add(newlang, newlang.acronym)
            End If

            If Not My.Resources.S_LANG_DEFAULT_NAME.Equals(My.Resources.S_LANG_ITALIAN) Then
                newlang = New DataStructures.cvOCRLanguage
                newlang.naturalName = My.Resources.S_LANG_ITALIAN
                newlang.acronym = "ITAL"
                newlang.selected = True
                langItems.Add(newlang, newlang.acronym)
            End If

            If Not My.Resources.S_LANG_DEFAULT_NAME.Equals(My.Resources.S_LANG_SPANISH) Then
                newlang = New DataStructures.cvOCRLanguage
                newlang.naturalName = My.Resources.S_LANG_SPANISH
                newlang.acronym = "SPAN"
                newlang.selected = True
                langItems.Add(newlang, newlang.acronym)
            End If
        End If
        ' True is returned after a missing file or a read error as well as after a full read.
        Return True

    End Function

    ''' <summary>
    ''' Joins selected names with commas and no spaces, in collection order; with none selected the
    ''' result stays empty.
    ''' </summary>
    Public Function GetSelectedNames() As String
        Dim strRetString As String
        Dim lang As DataStructures.cvOCRLanguage

        strRetString = ""
        For Each lang In langItems
            If lang.selected Then
                If strRetString.Length > 0 Then
                    strRetString = strRetString & "," & lang.naturalName
                Else
                    strRetString = lang.naturalName
                End If
            End If
        Next lang

        GetSelectedNames = strRetString
    End Function

    ''' <summary>
    ''' Same join over codes, e.g. ENGL,FREN when those two are selected in that order.
    ''' </summary>
    Public Function GetSelectedAcronyms() As String
        Dim strRetString As String
        Dim lang As DataStructures.cvOCRLanguage

        strRetString = ""
        For Each lang In langItems
            If lang.selected Then
                If strRetString.Length > 0 Then
                    strRetString = strRetString & "," & lang.acronym
                Else
                    strRetString = lang.acronym
                End If
            End If
        Next lang

        GetSelectedAcronyms = strRetString
    End Function

    ''' <summary>
    ''' The first entry in collection order whose naturalName equals name wins; with no match the
    ''' initial result is returned.
    ''' </summary>
    Public Function LookupAcronymByName(ByVal name As String) As String
        Dim lang As DataStructures.cvOCRLanguage
        Dim strRetString As String

        strRetString = ""
        For Each lang In langItems
            If lang.naturalName = name Then
                strRetString = lang.acronym
                Exit For
            End If
        Next lang

        LookupAcronymByName = strRetString

    End Function

    ''' <summary>
    ''' An unknown code raises an error from Collection.Item instead of returning a value.
    ''' </summary>
    Public Function LookupNameByAcronym(ByVal code As String) As String
        Dim lang As DataStructures.cvOCRLanguage

        lang = CType(langItems.Item(code), DataStructures.cvOCRLanguage)
        LookupNameByAcronym = lang.naturalName
    End Function

    ''' <summary>
    ''' Returns the live collection, so callers see and change the same entries, and Initialize
    ''' clears it under them.
    ''' </summary>
    Public Function GetLanguageList() As Collection
        GetLanguageList = langItems
    End Function

End Class
