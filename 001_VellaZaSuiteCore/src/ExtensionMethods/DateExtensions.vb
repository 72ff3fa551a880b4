Option Explicit On
Option Strict On

Namespace ExtensionMethods

    Public Module DateExtensions

        ''' <summary>
        ''' The date as Convert.DateTime.ReadableDateFormatToUK writes it, e.g. "21st March, 2024.".
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function ToReadableDate(ByVal [date] As Date) As String
            Return Convert.DateTime.ReadableDateFormatToUK([date])
        End Function

    End Module

    Public Module SingleExtensions

        ''' <summary>
        ''' A fraction as a whole percentage, e.g. 0.65 gives "65%".
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function ToPercentageString(ByVal value As Single) As String
            Return CInt(Math.Round(value * 100)).ToString() & "%"
        End Function

    End Module

    Public Module ObjectExtensions

        ''' <summary>
        ''' Writes the object to the file as JSON. Returns "" when it worked, else the error text.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function SaveAsJson(ByVal value As Object, ByVal fileName As String, ByVal options As Global.VellaZa.Suite.FileSystem.IO.File.Serializer.SerializerOptions) As String
            Return Global.VellaZa.Suite.FileSystem.IO.File.Serializer.SaveJson(value, fileName, options)
        End Function

    End Module

End Namespace
