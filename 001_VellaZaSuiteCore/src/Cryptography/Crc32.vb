Option Compare Text
Option Strict On
Option Explicit On

Imports System.Security.Cryptography

Imports VellaZa.Suite.Core.Extensions.Arrays
Imports VellaZa.Suite.Core.Extensions.Streams

Namespace Cryptography

Partial Public Class Hashing
    Partial Public Class Crc32
        Inherits HashAlgorithm
    End Class
End Class
End Namespace
