''' <summary>
''' Writes values into an INI file, keeping its other lines.
''' </summary>
Public Class IniFile
    ''' <summary>
    ''' Path of the INI file, read and rewritten whole on every WriteString call.
    ''' </summary>
    Private ReadOnly _path As String

    Public Sub New(ByVal path As String)
        _path = path
    End Sub

    ''' <summary>Sets key=value in [section], adding the section or the key where they are missing.</summary>
    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)
        Dim inSection As Boolean = False
        Dim insertAt As Integer = -1
        Dim line As String

        If IO.File.Exists(_path) Then lines.AddRange(IO.File.ReadAllLines(_path))

        ' The scan finds the section header, then either the key line to replace or the index
        ' after the section's last key line.
        For i As Integer = 0 To lines.Count - 1
            line = lines(i).Trim()
            If line.StartsWith("[") Then
                ' A header after the target section ends the scan, so only keys in the first
                ' matching section are looked at.
                If inSection Then Exit For
                ' Headers are compared trimmed and case-insensitively, so "[Main]" matches section
                ' "main".
                inSection = String.Equals(line, "[" & section & "]", StringComparison.OrdinalIgnoreCase)
                If inSection Then insertAt = i + 1
            ElseIf inSection AndAlso line <> "" AndAlso Not line.StartsWith(";") Then
                ' The key is the text before the first "="; a line without "=" is compared whole.
                If String.Equals(Split(line, "=")(0).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    ' The replaced line loses its original spacing and the key takes the caller's
                    ' casing.
                    lines(i) = key & "=" & value
                    IO.File.WriteAllLines(_path, lines)
                    Return
                End If
                ' Blank and ";" lines do not move insertAt, so in "[a]", "x=1", "", "[b]" a new
                ' key in section a lands at index 2, after x=1 and before the blank line.
                insertAt = i + 1
            End If
        Next

        ' With no matching section, the header and the key are appended at the end of the file.
        If insertAt < 0 Then
            lines.Add("[" & section & "]")
            insertAt = lines.Count
        End If
        lines.Insert(insertAt, key & "=" & value)
        IO.File.WriteAllLines(_path, lines)
    End Sub
End Class
