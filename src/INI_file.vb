Class INI_file

    'Note:
    'ByVal lpApplicationName As String" -  Your section name, within brackets
    'ByVal lpKeyname as string"         -  The item within the section
    'ByVal lpString as string"          -  The value that is written to the item
    'ByVal lpFileName as string         -  The full path (you can just use "test.ini" instead just make sure it is in the Application path) to your ini

    Public Shared Function Lezen(ByVal INIPath As String,ByVal SectionName As String, _
                              ByVal KeyName As String, ByVal DefaultValue As String) As String
        Dim RetStr As String
        Dim RetVal As Integer
        ' GetPrivateProfileString fills this 1024-character buffer, so longer values come back cut
        ' short.
        RetStr = Space(1024)
        RetVal = GetPrivateProfileString(SectionName, KeyName, DefaultValue, RetStr, RetStr.Length, INIPath)
            If RetVal > 0 Then
            ' RetVal counts the characters copied without the closing null, so the padding spaces
            ' are dropped.
            Return RetStr.Substring(0, RetVal)
            Else
            Return ""
        End If
    End Function

    Public Shared Function Lezen(ByVal INIPath As String,ByVal SectionName As String, ByVal KeyName As String) As String
        Return Lezen(INIPath, SectionName, KeyName, "")
    End Function

    Public Shared Function Lezen(ByVal INIPath As String,ByVal SectionName As String) As String
        ' With no key name the call returns every key name in the section, each ended by a null
        ' character, so the result holds nulls between the names.
        Return Lezen(INIPath, SectionName, Nothing, "")
    End Function

    Public Shared Function Lezen(ByVal INIPath As String) As String
        ' With no section name the result lists every section name, separated by null characters
        ' in the same way.
        Return Lezen(INIPath, Nothing, Nothing, "")
    End Function

    Public Shared Sub Schrijven(ByVal INIPath As String,ByVal SectionName As String, _
    ByVal KeyName As String, ByVal TheValue As String)
        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
    End Sub

    Public Shared Sub Verwijderen(ByVal INIPath As String,ByVal SectionName As String, _
    ByVal KeyName As String)
        ' Passing Nothing as the value removes the key.
        WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
    End Sub


    Public Shared Sub Verwijderen(ByVal INIPath As String,ByVal SectionName As String)
        ' Passing Nothing as the key removes the whole section.
        WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
    End Sub

End Class
