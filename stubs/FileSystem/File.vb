' Stand-in for the maker's VellaZa.Suite.FileSystem library (not in this repository): IO.File with
' Exists, FileSize and INI, which reads and writes INI files ("[section]" lines and "key=value"
' lines; names match without regard to case) in managed code.
Namespace VellaZa.Suite.FileSystem.IO

    Partial Public Class File

        Public Shared Function Exists(ByVal fileName As String) As Boolean
            Return Not String.IsNullOrEmpty(fileName) AndAlso System.IO.File.Exists(fileName)
        End Function

        ''' <summary>
        ''' The file's size in bytes; 0 for a missing file.
        ''' </summary>
        Public Shared Function FileSize(ByVal fileName As String) As Long
            If Not Exists(fileName) Then Return 0
            Return New System.IO.FileInfo(fileName).Length
        End Function

        Public Class INI

            ''' <summary>
            ''' The key's value in the section as an integer; defaultValue when the file, section
            ''' or key is missing or the value is not a whole number.
            ''' </summary>
            Public Shared Function ReadInteger(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer, ByVal fileName As String) As Integer
                Dim value = ReadString(section, key, fileName)
                Dim result As Integer
                If value IsNot Nothing AndAlso Integer.TryParse(value, result) Then Return result
                Return defaultValue
            End Function

            ''' <summary>
            ''' Sets the key in the section to the value, adding the section or the key when missing
            ''' and keeping every other line of the file.
            ''' </summary>
            Public Shared Sub Write(ByVal section As String, ByVal key As String, ByVal value As String, ByVal fileName As String)
                Dim lines As New List(Of String)
                If System.IO.File.Exists(fileName) Then lines.AddRange(System.IO.File.ReadAllLines(fileName))
                Dim newLine = key & "=" & value
                Dim inSection = False
                Dim sectionEnd = -1
                For i = 0 To lines.Count - 1
                    Dim name As String = SectionName(lines(i))
                    If name IsNot Nothing Then
                        If inSection Then Exit For
                        inSection = String.Equals(name, section, StringComparison.OrdinalIgnoreCase)
                        If inSection Then sectionEnd = i + 1
                    ElseIf inSection Then
                        If String.Equals(KeyName(lines(i)), key, StringComparison.OrdinalIgnoreCase) Then
                            lines(i) = newLine
                            System.IO.File.WriteAllLines(fileName, lines)
                            Return
                        End If
                        If lines(i).Trim().Length > 0 Then sectionEnd = i + 1
                    End If
                Next
                If sectionEnd < 0 Then
                    lines.Add("[" & section & "]")
                    sectionEnd = lines.Count
                End If
                lines.Insert(sectionEnd, newLine)
                System.IO.File.WriteAllLines(fileName, lines)
            End Sub

            Private Shared Function ReadString(ByVal section As String, ByVal key As String, ByVal fileName As String) As String
                If Not System.IO.File.Exists(fileName) Then Return Nothing
                Dim inSection = False
                For Each line In System.IO.File.ReadLines(fileName)
                    Dim name As String = SectionName(line)
                    If name IsNot Nothing Then
                        inSection = String.Equals(name, section, StringComparison.OrdinalIgnoreCase)
                    ElseIf inSection AndAlso String.Equals(KeyName(line), key, StringComparison.OrdinalIgnoreCase) Then
                        Return line.Substring(line.IndexOf("="c) + 1).Trim()
                    End If
                Next
                Return Nothing
            End Function

            ''' <summary>The name of a "[section]" line, else Nothing.</summary>
            Private Shared Function SectionName(ByVal line As String) As String
                Dim text = line.Trim()
                If text.StartsWith("[") AndAlso text.EndsWith("]") Then Return text.Substring(1, text.Length - 2).Trim()
                Return Nothing
            End Function

            ''' <summary>The key of a "key=value" line, else Nothing.</summary>
            Private Shared Function KeyName(ByVal line As String) As String
                Dim index = line.IndexOf("="c)
                If index < 0 OrElse line.TrimStart().StartsWith(";") Then Return Nothing
                Return line.Substring(0, index).Trim()
            End Function

        End Class

    End Class

End Namespace
