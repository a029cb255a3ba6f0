' Stand-in for the two profile-string functions of Windows' kernel32 (GetPrivateProfileStringW and
' WritePrivateProfileStringW) that INI_file calls; there is no kernel32 here. Reading and writing
' the .ini file is handed on to the ini-parser package. Section and key names match whatever their
' case.
Imports IniParser
Imports IniParser.Model

Module Kernel32

    Private ReadOnly Codering As New Text.UTF8Encoding(False)

    Private Function Parser() As FileIniDataParser
        Dim iniParser As New FileIniDataParser()
        With iniParser.Parser.Configuration
            .CaseInsensitive = True
            .AllowDuplicateKeys = True
            .AllowDuplicateSections = True
            .SkipInvalidLines = True
            .AssigmentSpacer = ""
        End With
        Return iniParser
    End Function

    Private Function IniLezen(ByVal lpFileName As String) As IniData
        If IO.File.Exists(lpFileName) Then Return Parser().ReadFile(lpFileName, Codering)
        Return New IniDataCaseInsensitive()
    End Function

    ''' <summary>
    ''' The value of the key, else lpDefault; with no key name every key name of the section, with
    ''' no section name every section name, each ended by a null character. The result is cut to
    ''' nSize - 1 characters and its length returned.
    ''' </summary>
    Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String,
                                     ByVal lpDefault As String, ByRef lpReturnedString As String,
                                     ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim data As IniData = IniLezen(lpFileName)
        Dim resultaat As String = lpDefault
        If lpApplicationName Is Nothing Then
            resultaat = String.Concat(data.Sections.Select(Function(sectie) sectie.SectionName & vbNullChar))
        ElseIf data.Sections.ContainsSection(lpApplicationName) Then
            Dim sleutels As KeyDataCollection = data(lpApplicationName)
            If lpKeyName Is Nothing Then
                resultaat = String.Concat(sleutels.Select(Function(sleutel) sleutel.KeyName & vbNullChar))
            ElseIf sleutels.ContainsKey(lpKeyName) Then
                resultaat = sleutels(lpKeyName)
            End If
        ElseIf lpKeyName Is Nothing Then
            resultaat = ""
        End If
        resultaat = If(resultaat, "")
        If resultaat.Length > nSize - 1 Then resultaat = resultaat.Substring(0, nSize - 1)
        lpReturnedString = resultaat
        Return resultaat.Length
    End Function

    ''' <summary>
    ''' Creates the file, section and key or replaces the value; a value of Nothing removes the
    ''' key, a key of Nothing the whole section.
    ''' </summary>
    Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String,
                                       ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim data As IniData = IniLezen(lpFileName)
        If lpKeyName Is Nothing Then
            data.Sections.RemoveSection(lpApplicationName)
        ElseIf lpString Is Nothing Then
            If data.Sections.ContainsSection(lpApplicationName) Then data(lpApplicationName).RemoveKey(lpKeyName)
        Else
            data.Sections.AddSection(lpApplicationName)
            data(lpApplicationName)(lpKeyName) = lpString
        End If
        data.Configuration.AssigmentSpacer = ""
        Parser().WriteFile(lpFileName, data, Codering)
        Return 1
    End Function

End Module
