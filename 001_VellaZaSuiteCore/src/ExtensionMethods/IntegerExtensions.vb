Option Explicit On
Option Strict On

Namespace ExtensionMethods

    Public Module IntegerExtensions

        Public Function ToBoolean(ByVal aInteger As Boolean) As Boolean
            ' True becomes -1, then True again, so the result always equals the input.
            Return CBool(CInt(aInteger))
        End Function

    End Module

End Namespace
