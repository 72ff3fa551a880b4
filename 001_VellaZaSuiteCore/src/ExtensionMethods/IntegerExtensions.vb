Option Explicit On
Option Strict On

Namespace ExtensionMethods

    Public Module IntegerExtensions

        <System.Runtime.CompilerServices.Extension>
        Public Function ToBoolean(ByVal aInteger As Integer) As Boolean
            ' Any nonzero integer is True.
            Return CBool(aInteger)
        End Function

    End Module

End Namespace
