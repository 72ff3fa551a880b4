Option Explicit On
Option Strict On

Imports System.Security.Cryptography
Imports System.Text

Namespace Cryptography

    Partial Public Class Hashing

        ''' <summary>
        ''' The SHA-1 hash of the text's UTF-8 bytes as 40 lower-case hexadecimal digits, e.g. "abc"
        ''' gives "a9993e364706816aba3e25717850c26c9cd0d89d".
        ''' </summary>
        Public Shared Function Sha1HashString(ByVal text As String) As String
            Using sha As SHA1 = SHA1.Create()
                Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(If(text, "")))
                Dim result As New StringBuilder(hash.Length * 2)
                For Each b As Byte In hash
                    result.Append(b.ToString("x2"))
                Next
                Return result.ToString()
            End Using
        End Function

    End Class

End Namespace
