Option Explicit On
Option Strict On

Namespace ExtensionMethods

    Public Module IntegerExtensions

        ''' <summary>
        ''' The Extension attribute lets callers write n.ToBoolean(); zero gives False, while -1 or
        ''' 7 gives True.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function ToBoolean(ByVal value As Integer) As Boolean
            ' Any nonzero integer is True.
            Return CBool(value)
        End Function

    End Module

End Namespace
