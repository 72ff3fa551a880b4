' Searches a list from the start and returns the zero-based position of the first element that
' equals item under Object.Equals, or -1 if none matches. A Nothing list or item throws
' ArgumentException.
Option Explicit On
Option Strict On

Public Class List

    Public Shared Function GetIndexOfItem(Of T)(ByVal array As List(Of T), ByVal item As Object) As Integer

        If array Is Nothing Then
            Throw New ArgumentException("Array is null (Nothing in Visual Basic).", "array")
        End If

        If item Is Nothing Then
            Throw New ArgumentException("Item is null (Nothing in Visual Basic) or empty.", "item")
        End If

        Dim currentNumber As Integer
        For Each currentItem As Object In array
            If Object.Equals(currentItem, item) Then
                Return currentNumber
            End If
            currentNumber += 1
        Next
        Return -1

    End Function

End Class
