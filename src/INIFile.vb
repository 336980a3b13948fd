''' <summary>
''' An INI file as sections of keys. Names are found without regard to case; a section or key that
''' is asked for and not there is added, and SaveINI writes back every section and key it holds.
''' </summary>
Public Class INIFile

    ''' <summary>
    ''' The name keeps the spelling it had when it was first added, even when later lookups use
    ''' other case.
    ''' </summary>
    Public Class INIKey
        Public name As String
        Public value As String
    End Class

    Public Class INISection
        Public name As String
        ''' <summary>
        ''' Keys stay in the order they were added, which is the order ToText writes them in.
        ''' </summary>
        Private lstKeys As New Collections.Generic.List(Of INIKey)

        ''' <summary>
        ''' When no key matches, an empty key with this spelling is added, so reading a missing key
        ''' also changes what SaveINI writes.
        ''' </summary>
        Public Function GetKey(ByVal strName As String) As INIKey
            For Each objKey As INIKey In lstKeys
                If String.Compare(objKey.name, strName, True) = 0 Then Return objKey
            Next
            GetKey = New INIKey With {.name = strName, .value = ""}
            lstKeys.Add(GetKey)
        End Function

        Friend Function ToText() As String
            ToText = "[" & name & "]" & vbCrLf
            For Each objKey As INIKey In lstKeys
                ToText &= objKey.name & "=" & objKey.value & vbCrLf
            Next
        End Function
    End Class

    Private lstSections As New Collections.Generic.List(Of INISection)

    Public Sub LoadINI(ByVal strPath As String)
        Dim objSection As INISection = Nothing
        ' The list is emptied first, so a second load replaces the sections instead of merging
        ' them in.
        lstSections.Clear()
        For Each strLine As String In IO.File.ReadAllLines(strPath)
            strLine = strLine.Trim()
            If strLine.StartsWith("[") And strLine.EndsWith("]") Then
                ' A repeated header lands in the existing section through GetSection, so its keys
                ' merge with the earlier ones.
                objSection = GetSection(strLine.Substring(1, strLine.Length - 2).Trim())
            ElseIf strLine.Contains("=") And objSection IsNot Nothing Then
                ' The line is split at the first "=", so "a=1=2" gives key "a" and value "1=2"; a
                ' repeated key keeps the last value, and lines before any header are skipped.
                objSection.GetKey(strLine.Substring(0, strLine.IndexOf("=")).Trim()).value = strLine.Substring(strLine.IndexOf("=") + 1).Trim()
            End If
        Next
    End Sub

    Public Function GetSection(ByVal strName As String) As INISection
        For Each objSection As INISection In lstSections
            If String.Compare(objSection.name, strName, True) = 0 Then Return objSection
        Next
        GetSection = New INISection With {.name = strName}
        lstSections.Add(GetSection)
    End Function

    Public Sub SaveINI(ByVal strPath As String)
        Dim strText As String = ""
        For Each objSection As INISection In lstSections
            ' Each section is followed by a blank line.
            strText &= objSection.ToText() & vbCrLf
        Next
        IO.File.WriteAllText(strPath, strText)
    End Sub

End Class
