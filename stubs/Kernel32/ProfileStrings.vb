' Stand-in for the Windows kernel32 profile functions (GetPrivateProfileStringW,
' WritePrivateProfileStringW), not available under Mono: reads and writes the INI file itself.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Public Module ProfileStrings

    ''' <summary>
    ''' Copies the value of key in section, or defaultValue when there is none, into the start of
    ''' returnedString, cut to size - 1 characters; the rest of returnedString stays as it was.
    ''' Returns the number of characters copied.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByRef returnedString As String, ByVal size As Integer, ByVal fileName As String) As Integer
        Dim value As String = Nothing
        If File.Exists(fileName) Then
            Dim lines As List(Of String) = ReadLines(fileName, Nothing)
            Dim sectionStart As Integer = FindSection(lines, section)
            If sectionStart >= 0 Then
                Dim keyLine As Integer = FindKey(lines, sectionStart, key)
                If keyLine >= 0 Then
                    Dim line As String = lines(keyLine)
                    value = line.Substring(line.IndexOf("="c) + 1).Trim()
                End If
            End If
        End If
        If value Is Nothing Then value = If(defaultValue, "").TrimEnd()
        If size <= 0 Then Return 0
        Dim count As Integer = Math.Min(value.Length, size - 1)
        If returnedString Is Nothing Then returnedString = ""
        count = Math.Min(count, returnedString.Length)
        returnedString = value.Substring(0, count) & returnedString.Substring(count)
        Return count
    End Function

    ''' <summary>
    ''' Sets key in section to value, adding the file, the section or the key as needed. A key of
    ''' Nothing removes the section, a value of Nothing removes the key. Returns 0 when the file
    ''' cannot be written.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal section As String, ByVal key As String, ByVal value As String, ByVal fileName As String) As Integer
        If section Is Nothing Then Return 0
        Try
            Dim fileEncoding As Encoding = New UTF8Encoding(False)
            Dim lines As New List(Of String)
            If File.Exists(fileName) Then lines = ReadLines(fileName, fileEncoding)
            Dim sectionStart As Integer = FindSection(lines, section)
            If key Is Nothing Then
                If sectionStart >= 0 Then lines.RemoveRange(sectionStart, SectionEnd(lines, sectionStart) - sectionStart)
            ElseIf sectionStart < 0 Then
                If value IsNot Nothing Then
                    lines.Add("[" & section & "]")
                    lines.Add(key & "=" & value)
                End If
            Else
                Dim keyLine As Integer = FindKey(lines, sectionStart, key)
                If value Is Nothing Then
                    If keyLine >= 0 Then lines.RemoveAt(keyLine)
                ElseIf keyLine >= 0 Then
                    lines(keyLine) = key & "=" & value
                Else
                    ' A new key goes after the section's last non-blank line.
                    Dim insertAt As Integer = SectionEnd(lines, sectionStart)
                    Do While insertAt - 1 > sectionStart AndAlso lines(insertAt - 1).Trim() = ""
                        insertAt -= 1
                    Loop
                    lines.Insert(insertAt, key & "=" & value)
                End If
            End If
            Dim text As New StringBuilder()
            For Each line As String In lines
                text.Append(line).Append(vbCrLf)
            Next
            File.WriteAllText(fileName, text.ToString(), fileEncoding)
            Return 1
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        Catch ex As ArgumentException
            Return 0
        Catch ex As NotSupportedException
            Return 0
        End Try
    End Function

    Private Function ReadLines(fileName As String, ByRef fileEncoding As Encoding) As List(Of String)
        Dim lines As New List(Of String)
        Using reader As New StreamReader(fileName, New UTF8Encoding(False), True)
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
                lines.Add(line)
                line = reader.ReadLine()
            Loop
            fileEncoding = reader.CurrentEncoding
        End Using
        Return lines
    End Function

    ''' <summary>
    ''' Index of the [section] header line, matched without regard to case, or -1.
    ''' </summary>
    Private Function FindSection(lines As List(Of String), section As String) As Integer
        If section Is Nothing Then Return -1
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") AndAlso line.IndexOf("]"c) > 0 AndAlso
                String.Equals(line.Substring(1, line.IndexOf("]"c) - 1).Trim(), section.Trim(), StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Index of the line after the section's last line: the next header or the end of the file.
    ''' </summary>
    Private Function SectionEnd(lines As List(Of String), sectionStart As Integer) As Integer
        Dim i As Integer = sectionStart + 1
        Do While i < lines.Count AndAlso Not lines(i).TrimStart().StartsWith("[")
            i += 1
        Loop
        Return i
    End Function

    ''' <summary>
    ''' Index of the key=value line for key in the section, matched without regard to case, or -1.
    ''' </summary>
    Private Function FindKey(lines As List(Of String), sectionStart As Integer, key As String) As Integer
        If key Is Nothing Then Return -1
        For i As Integer = sectionStart + 1 To SectionEnd(lines, sectionStart) - 1
            Dim equals As Integer = lines(i).IndexOf("="c)
            If equals >= 0 AndAlso String.Equals(lines(i).Substring(0, equals).Trim(), key.Trim(), StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

End Module
