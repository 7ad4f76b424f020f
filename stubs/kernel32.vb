''' <summary>
''' Stand-in for the INI file functions of the Windows DLL kernel32, which can't be had here. It does
''' the real work on the file: sections and keys are matched case-insensitively, as on Windows.
''' </summary>
Module kernel32

    ''' <summary>
    ''' Copies the key's value, or lpDefault when the file, section or key is missing, cut to nSize - 1
    ''' characters, into lpReturnedString and returns its length.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, _
                                            ByVal lpKeyName As String, _
                                            ByVal lpDefault As String, _
                                            ByRef lpReturnedString As String, _
                                            ByVal nSize As Int32, _
                                            ByVal lpFileName As String) As Int32
        Dim ltValue As String = If(lpDefault, "")
        If IO.File.Exists(lpFileName) Then
            Dim ltLines() As String = IO.File.ReadAllLines(lpFileName)
            Dim liKey As Integer = INI_Find_Key(ltLines, INI_Find_Section(ltLines, lpApplicationName), lpKeyName)
            If liKey >= 0 Then ltValue = ltLines(liKey).Substring(ltLines(liKey).IndexOf("="c) + 1).Trim()
        End If
        If ltValue.Length > nSize - 1 Then ltValue = ltValue.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString = ltValue
        Return ltValue.Length
    End Function

    ''' <summary>
    ''' Replaces the key's value, or adds the key (and its section, and the file). Returns non-zero on
    ''' success and 0 on failure.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, _
                                              ByVal lpKeyName As String, _
                                              ByVal lpString As String, _
                                              ByVal lpFileName As String) As Int32
        Try
            Dim loLines As New List(Of String)
            If IO.File.Exists(lpFileName) Then loLines.AddRange(IO.File.ReadAllLines(lpFileName))
            Dim ltEntry As String = lpKeyName & "=" & lpString
            Dim liSection As Integer = INI_Find_Section(loLines, lpApplicationName)
            Dim liKey As Integer = INI_Find_Key(loLines, liSection, lpKeyName)
            If liKey >= 0 Then
                loLines(liKey) = ltEntry
            ElseIf liSection >= 0 Then
                ' The key goes after the last non-blank line of its section.
                Dim liInsert As Integer = liSection + 1
                For liLine As Integer = liSection + 1 To loLines.Count - 1
                    If INI_Is_Section(loLines(liLine)) Then Exit For
                    If loLines(liLine).Trim().Length > 0 Then liInsert = liLine + 1
                Next
                loLines.Insert(liInsert, ltEntry)
            Else
                loLines.Add("[" & lpApplicationName & "]")
                loLines.Add(ltEntry)
            End If
            IO.File.WriteAllLines(lpFileName, loLines)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Function INI_Is_Section(ByVal ltLine As String) As Boolean
        ltLine = ltLine.Trim()
        Return ltLine.StartsWith("[") AndAlso ltLine.EndsWith("]")
    End Function

    Private Function INI_Find_Section(ByVal ltLines As IList(Of String), ByVal ltSection As String) As Integer
        For liLine As Integer = 0 To ltLines.Count - 1
            If INI_Is_Section(ltLines(liLine)) AndAlso _
               String.Equals(ltLines(liLine).Trim().Trim("["c, "]"c).Trim(), ltSection, StringComparison.OrdinalIgnoreCase) Then Return liLine
        Next
        Return -1
    End Function

    Private Function INI_Find_Key(ByVal ltLines As IList(Of String), ByVal liSection As Integer, ByVal ltKey As String) As Integer
        If liSection < 0 Then Return -1
        For liLine As Integer = liSection + 1 To ltLines.Count - 1
            If INI_Is_Section(ltLines(liLine)) Then Exit For
            Dim liEquals As Integer = ltLines(liLine).IndexOf("="c)
            If liEquals > 0 AndAlso _
               String.Equals(ltLines(liLine).Substring(0, liEquals).Trim(), ltKey, StringComparison.OrdinalIgnoreCase) Then Return liLine
        Next
        Return -1
    End Function

End Module
