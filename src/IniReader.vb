Imports System.IO
Imports System.Text

Namespace workIni

    ''' <summary>
    ''' Reads and writes an INI file ([section], key=value) as UTF-8 text. A missing file reads as
    ''' empty; Write creates it. Section and key names are compared without regard to case.
    ''' </summary>
    Public Class IniReader

        ''' <summary>
        ''' The file is reread on every call and never cached, so each read sees any change written
        ''' since the last call, even changes made outside this class.
        ''' </summary>
        Private ReadOnly path As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        Public Function ReadString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
            Dim lines As List(Of String) = Load()
            Dim index As Integer = FindKey(lines, section, key)
            If index < 0 Then Return defaultValue
            ' The value is everything after the first "=" with the ends trimmed, so the line "Url
            ' = a=b " gives "a=b". If the section name appears twice, only the first one is
            ' searched.
            Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
        End Function

        Public Function ReadInteger(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer) As Integer
            Dim value As Integer
            ' A missing key passes Nothing to TryParse, which fails and gives the default. Text
            ' such as "12px" also gives the default.
            If Integer.TryParse(ReadString(section, key, Nothing), value) Then Return value
            Return defaultValue
        End Function

        Public Function ReadBoolean(ByVal section As String, ByVal key As String, ByVal defaultValue As Boolean) As Boolean
            Dim value As Boolean
            ' TryParse accepts only "True" or "False" in any letter case, so values like "1" or
            ' "yes" give the default.
            If Boolean.TryParse(ReadString(section, key, Nothing), value) Then Return value
            Return defaultValue
        End Function

        Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As Object)
            Dim lines As List(Of String) = Load()
            ' For a Boolean, CStr writes "True" or "False", which ReadBoolean can parse back.
            Dim text As String = key & "=" & CStr(value)
            Dim index As Integer = FindKey(lines, section, key)
            If index >= 0 Then
                lines(index) = text
            Else
                ' When the section is missing, it is appended at the end of the file with this key
                ' as its first line. Otherwise the key goes just before the next header, after any
                ' blank lines that close the section.
                Dim start As Integer = FindSection(lines, section)
                If start < 0 Then
                    lines.Add("[" & section & "]")
                    lines.Add(text)
                Else
                    lines.Insert(SectionEnd(lines, start), text)
                End If
            End If
            Save(lines)
        End Sub

        Public Function GetSectionNames() As List(Of String)
            Dim names As New List(Of String)
            For Each line As String In Load()
                ' Trim removes every leading and trailing bracket, so "[[a]]" also gives "a".
                If IsSection(line) Then names.Add(line.Trim().Trim("["c, "]"c))
            Next
            Return names
        End Function

        Public Sub DeleteSection(ByVal section As String)
            Dim lines As List(Of String) = Load()
            Dim start As Integer = FindSection(lines, section)
            If start < 0 Then Exit Sub
            ' The header and every line up to the next header are removed. Only the first section
            ' with a matching name goes.
            lines.RemoveRange(start, SectionEnd(lines, start) - start)
            Save(lines)
        End Sub

        Private Function Load() As List(Of String)
            If Not File.Exists(path) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(path, Encoding.UTF8))
        End Function

        Private Sub Save(ByVal lines As List(Of String))
            File.WriteAllLines(path, lines, New UTF8Encoding(False))
        End Sub

        Private Shared Function IsSection(ByVal line As String) As Boolean
            Return line.Trim().StartsWith("[") AndAlso line.Trim().EndsWith("]")
        End Function

        ''' <summary>The index of the section's header line, or -1.</summary>
        Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
            For i As Integer = 0 To lines.Count - 1
                If IsSection(lines(i)) AndAlso String.Equals(lines(i).Trim().Trim("["c, "]"c), section, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>The index just past the last line of the section that starts at start.</summary>
        Private Shared Function SectionEnd(ByVal lines As List(Of String), ByVal start As Integer) As Integer
            Dim i As Integer = start + 1
            While i < lines.Count AndAlso Not IsSection(lines(i))
                i += 1
            End While
            Return i
        End Function

        Private Shared Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
            Dim start As Integer = FindSection(lines, section)
            If start < 0 Then Return -1
            For i As Integer = start + 1 To SectionEnd(lines, start) - 1
                Dim equals As Integer = lines(i).IndexOf("="c)
                ' An index greater than 0 skips lines with no "=" and lines that start with "=".
                ' The key is trimmed before it is compared, so "Opac = 80" matches "Opac".
                If equals > 0 AndAlso String.Equals(lines(i).Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

    End Class

End Namespace
