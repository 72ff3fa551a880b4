Option Compare Text
Option Strict On
Option Explicit On

Imports System.Security.Cryptography

Namespace Cryptography

Partial Public Class Hashing
    Partial Public Class Crc32
        Inherits HashAlgorithm

        ''' <summary>
        ''' The table is built bit-reflected: bits shift right, and the low bit decides whether
        ''' Polynomial is XORed in.
        ''' </summary>
        Private Const Polynomial As UInteger = &HEDB88320UI
        ''' <summary>
        ''' Shared, so the table is built once, before any instance hashes.
        ''' </summary>
        Private Shared ReadOnly Table As UInteger() = CreateTable()
        Private _crc As UInteger

        Public Sub New()
            HashSizeValue = 32
            Initialize()
        End Sub

        Public Overrides Sub Initialize()
            ' The register starts at all ones, and HashFinal complements it. The constructor calls
            ' Initialize so the first message starts from this value.
            _crc = &HFFFFFFFFUI
        End Sub

        Protected Overrides Sub HashCore(ByVal array As Byte(), ByVal ibStart As Integer, ByVal cbSize As Integer)
            For i As Integer = ibStart To ibStart + cbSize - 1
                ' The low byte of the register XOR the input byte picks a table entry. The
                ' register, shifted right 8, is XORed with it. Example: starting at all ones with
                ' input byte 0, the index is &HFF.
                _crc = (_crc >> 8) Xor Table(CInt((_crc Xor array(i)) And &HFFUI))
            Next
        End Sub

        Protected Overrides Function HashFinal() As Byte()
            Dim value As UInteger = Not _crc
            ' Big-endian, so the hash reads as the usual hexadecimal CRC-32 value.
            Return New Byte() {CByte(value >> 24), CByte((value >> 16) And &HFFUI), CByte((value >> 8) And &HFFUI), CByte(value And &HFFUI)}
        End Function

        Private Shared Function CreateTable() As UInteger()
            Dim result(255) As UInteger
            ' For n = 0 the value stays 0 through all eight steps, so Table(0) is 0.
            For n As UInteger = 0 To 255
                Dim c As UInteger = n
                For k As Integer = 0 To 7
                    c = If((c And 1UI) = 1UI, Polynomial Xor (c >> 1), c >> 1)
                Next
                result(CInt(n)) = c
            Next
            Return result
        End Function

    End Class
End Class
End Namespace
