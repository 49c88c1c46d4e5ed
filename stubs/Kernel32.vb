' Stand-in for the kernel32 calls the program declares (Sleep, GetPrivateProfileString,
' WritePrivateProfileString), which Mono cannot load. It reads and writes real INI files in UTF-8.
Module Kernel32

    Public Sub Sleep(ByVal dwMilliseconds As Long)
        Threading.Thread.Sleep(CInt(dwMilliseconds))
    End Sub

    ''' <summary>
    ''' Fills lpReturnedString as the API does: the value (or lpDefault), cut to nSize - 1
    ''' characters, then Chr(0) over the buffer's start. Returns the value's length.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadIni(lpFileName)
        Dim index As Integer = FindKey(lines, lpApplicationName, lpKeyName)
        Dim value As String = If(lpDefault, "")
        If index >= 0 Then value = lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
        value = Left(value, nSize - 1)
        lpReturnedString = value & Chr(0) & Mid(lpReturnedString, value.Length + 2)
        Return value.Length
    End Function

    ''' <summary>
    ''' Sets key=value in the section, adding the key at the end of the section, or the section
    ''' at the end of the file, when missing. Returns 1 on success, 0 when the file cannot be written.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = ReadIni(lpFileName)
        Dim index As Integer = FindKey(lines, lpApplicationName, lpKeyName)
        If index >= 0 Then
            lines(index) = lines(index).Substring(0, lines(index).IndexOf("="c) + 1) & lpString
        Else
            index = FindSection(lines, lpApplicationName)
            If index < 0 Then
                lines.Add("[" & lpApplicationName & "]")
                index = lines.Count - 1
            End If
            Do While index + 1 < lines.Count AndAlso Not lines(index + 1).Trim().StartsWith("[")
                index += 1
            Loop
            lines.Insert(index + 1, lpKeyName & "=" & lpString)
        End If
        Try
            IO.File.WriteAllLines(lpFileName, lines, New Text.UTF8Encoding(False))
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Function ReadIni(ByVal fileName As String) As List(Of String)
        If Not IO.File.Exists(fileName) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(fileName, Text.Encoding.UTF8))
    End Function

    Private Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim i As Integer = FindSection(lines, section)
        If i < 0 OrElse key Is Nothing Then Return -1
        For i = i + 1 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then Exit For
            If line.Contains("=") AndAlso String.Equals(line.Substring(0, line.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Module
