' Adds an extension that copies a SecureString's characters into an ordinary managed String by way
' of a temporary unmanaged buffer.
Imports System.Security
Imports System.Runtime.InteropServices

Namespace ExtensionMethods

    Public Module SecureString

        <System.Runtime.CompilerServices.Extension>
        Public Function ToUnsecureString(secureString As System.Security.SecureString) As String
            ' A Nothing input gives Nothing back instead of throwing.
            If secureString Is Nothing Then
                Return Nothing
            End If

            Dim unmanagedString As String

            Dim stringPtr As IntPtr = IntPtr.Zero
            Try
                stringPtr = Marshal.SecureStringToGlobalAllocUnicode(secureString)
                unmanagedString = Marshal.PtrToStringUni(stringPtr)
            Finally
                ' The Finally block wipes and frees the unmanaged copy even when PtrToStringUni
                ' throws. The returned String still lives in managed memory.
                Marshal.ZeroFreeGlobalAllocUnicode(stringPtr)
            End Try

            Return unmanagedString
        End Function

    End Module
End Namespace
