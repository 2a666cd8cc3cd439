''' <summary>
''' Settings kept as plain "[Section]" and "key=value" lines.
''' </summary>
Public Class IniFile

    Private sections As New Dictionary(Of String, Dictionary(Of String, String))

    ''' <summary>
    ''' Reads the file; unless append is True, the values held before are dropped first.
    ''' </summary>
    Public Sub Load(path As String, append As Boolean)
        If Not append Then sections.Clear()
        Dim section As String = ""
        For Each line In IO.File.ReadAllLines(path)
            line = line.Trim
            If line.StartsWith("[") And line.EndsWith("]") Then
                section = line.Substring(1, line.Length - 2)
            ElseIf line.Contains("=") Then
                SetKeyValue(section, line.Substring(0, line.IndexOf("=")).Trim, line.Substring(line.IndexOf("=") + 1).Trim)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The value, or "" when the section or the key is absent.
    ''' </summary>
    Public Function GetKeyValue(section As String, key As String) As String
        If sections.ContainsKey(section) AndAlso sections(section).ContainsKey(key) Then
            Return sections(section)(key)
        End If
        Return ""
    End Function

    Public Sub SetKeyValue(section As String, key As String, value As String)
        If Not sections.ContainsKey(section) Then
            sections.Add(section, New Dictionary(Of String, String))
        End If
        sections(section)(key) = value
    End Sub

    Public Sub Save(path As String)
        Dim text As New Text.StringBuilder
        For Each section In sections
            text.AppendLine("[" & section.Key & "]")
            For Each pair In section.Value
                text.AppendLine(pair.Key & "=" & pair.Value)
            Next
        Next
        IO.File.WriteAllText(path, text.ToString)
    End Sub

End Class
