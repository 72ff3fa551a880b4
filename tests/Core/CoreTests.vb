Imports System.Text
Imports VellaZa.Suite.Core.Cryptography

Namespace Core

    Public Class CoreTests

        <Fact>
        Public Sub Crc32OfTheCheckInputIsCbf43926()
            Dim hash = New Hashing.Crc32().ComputeHash(Encoding.ASCII.GetBytes("123456789"))
            Assert.Equal("CBF43926", BitConverter.ToString(hash).Replace("-", ""))
        End Sub

    End Class

End Namespace
