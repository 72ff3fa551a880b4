' Converts Booleans with Visual Basic conversions, where True gives -1 and False gives 0, and any
' nonzero integer gives True.
Option Explicit On
Option Strict On

Namespace Convert

    Public Class Numeric

        Public Shared Function BooleanToValue(ByVal value As Boolean) As Integer
            Return CInt(value)
        End Function

        Public Shared Function ValueToBoolean(ByVal value As Integer) As Boolean
            Return CBool(value)
        End Function

    End Class

End Namespace
