Imports System.IO

Namespace workIni

    ''' <summary>
    ''' Reads and writes an ini file as Windows' profile functions do: the file is read afresh on
    ''' each call and written back on each change. A missing file reads as empty; section and key
    ''' names are compared without regard to case.
    ''' </summary>
    Public Class IniReader
        ''' <summary>
        ''' Read on every call and written on every change; nothing is cached, so a change made to
        ''' the file between calls is seen by the next call.
        ''' </summary>
        Private ReadOnly path As String

        ''' <summary>
        ''' Entries holds two-element arrays, key then value, in file order; duplicate names read
        ''' from the file are kept, and lookups take the first match.
        ''' </summary>
        Private Class Section
            Public Name As String
            Public ReadOnly Entries As New List(Of String())
        End Class

        Public Sub New(path As String)
            Me.path = path
        End Sub

        ''' <summary>
        ''' Loads the whole file, then changes the first key matching case-insensitively or appends
        ''' the key (a new section goes last), and rewrites the whole file. With [general] holding
        ''' opac=30, Write("General", "Opac", 50) leaves opac=50, keeping the stored spelling.
        ''' </summary>
        Public Sub Write(section As String, key As String, value As Object)
            Dim sections = Load()
            Dim target = Find(sections, section)
            If target Is Nothing Then
                target = New Section With {.Name = section}
                sections.Add(target)
            End If
            Dim entry = target.Entries.Find(Function(e) String.Equals(e(0), key, StringComparison.OrdinalIgnoreCase))
            If entry Is Nothing Then
                target.Entries.Add({key, CStr(value)})
            Else
                entry(1) = CStr(value)
            End If
            Save(sections)
        End Sub

        Public Function ReadString(section As String, key As String, defaultValue As Object) As String
            Dim target = Find(Load(), section)
            Dim entry = target?.Entries.Find(Function(e) String.Equals(e(0), key, StringComparison.OrdinalIgnoreCase))
            ' A key present with an empty value, as in Key=, gives "" and not the default.
            Return If(entry Is Nothing, CStr(defaultValue), entry(1))
        End Function

        ''' <summary>A missing key, or a value that is no whole number, gives the default.</summary>
        Public Function ReadInteger(section As String, key As String, defaultValue As Integer) As Integer
            Dim value As Integer
            ' The empty default makes a missing key fail to parse as well; Opac=50 gives 50,
            ' Opac=0.5 gives defaultValue.
            Return If(Integer.TryParse(ReadString(section, key, ""), value), value, defaultValue)
        End Function

        Public Sub DeleteSection(section As String)
            Dim sections = Load()
            ' Removes every section of that name, duplicates included; the file is left untouched
            ' when none matched.
            If sections.RemoveAll(Function(s) String.Equals(s.Name, section, StringComparison.OrdinalIgnoreCase)) > 0 Then Save(sections)
        End Sub

        Public Function GetSectionNames() As String()
            Return Load().Select(Function(s) s.Name).ToArray()
        End Function

        Private Shared Function Find(sections As List(Of Section), name As String) As Section
            Return sections.Find(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function Load() As List(Of Section)
            Dim sections As New List(Of Section)
            If Not File.Exists(path) Then Return sections
            For Each line In File.ReadAllLines(path)
                line = line.Trim()
                ' Lines are trimmed first, so "  [General]  " is a header. Key lines before the
                ' first header, and any line that is neither header nor key, are not kept, so the
                ' next Save drops them.
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    sections.Add(New Section With {.Name = line.Substring(1, line.Length - 2)})
                ElseIf line.Contains("=") AndAlso sections.Count > 0 Then
                    ' Splits at the first =, so a=b=c gives key a and value b=c; both sides are
                    ' trimmed, so a value written as " x " reads back as "x".
                    Dim equals = line.IndexOf("=")
                    sections(sections.Count - 1).Entries.Add({line.Substring(0, equals).Trim(), line.Substring(equals + 1).Trim()})
                End If
            Next
            Return sections
        End Function

        Private Sub Save(sections As List(Of Section))
            Dim lines As New List(Of String)
            For Each section In sections
                lines.Add("[" & section.Name & "]")
                lines.AddRange(section.Entries.Select(Function(e) e(0) & "=" & e(1)))
            Next
            File.WriteAllLines(path, lines)
        End Sub
    End Class

End Namespace
