Option Explicit On
Option Strict On

Namespace ExtensionMethodsStringEmpty

    Public Module StringEmptyExtensions

        ''' <summary>
        ''' True for Nothing and for "". A string of spaces is not empty.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function IsEmpty(ByVal value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function IsNotEmpty(ByVal value As String) As Boolean
            Return Not String.IsNullOrEmpty(value)
        End Function

        ''' <summary>
        ''' False only for Color.Empty, so a transparent or black colour is not empty.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function IsNotEmpty(ByVal value As System.Drawing.Color) As Boolean
            Return Not value.IsEmpty
        End Function

    End Module

End Namespace
