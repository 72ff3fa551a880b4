' Copies strings between a String array, a List(Of String) and an ArrayList, keeping the element
' order and any Nothing entries. Each conversion throws ArgumentException when its argument is
' Nothing instead of returning an empty result.
Option Explicit On
Option Strict On

Namespace Convert

    Public Class Array

        Public Shared Function StringArrayToListArray(ByVal stringArray As String()) As List(Of String)

            If stringArray Is Nothing Then
                Throw New ArgumentException("StringArray is null (Nothing in Visual Basic).", "stringArray")
            End If

            ' A new list is built on each call, so adding to or removing from it later leaves the
            ' input array unchanged.
            Dim stringList As New List(Of String)
            For Each line As String In stringArray
                stringList.Add(line)
            Next

            Return stringList

        End Function

        Public Shared Function ArrayListToStringArray(ByVal arrayList As ArrayList) As String()

            If arrayList Is Nothing Then
                Throw New ArgumentException("ArrayList is null (Nothing in Visual Basic).", "arrayList")
            End If

            ' The bounds 0 To Count - 1 give an empty array when Count is 0 (0 To -1), and slots 0
            ' to 2 for three items.
            Dim stringArray(0 To arrayList.Count - 1) As String
            Dim currentNumber As Integer
            For Each line As String In arrayList
                ' currentNumber starts at 0 and advances after each copy, so element i of the
                ' source lands in slot i.
                stringArray(currentNumber) = line
                currentNumber += 1
            Next
            Return stringArray

        End Function

        Public Shared Function ListToStringArray(ByVal stringList As List(Of String)) As String()

            If stringList Is Nothing Then
                Throw New ArgumentException("StringList is null (Nothing in Visual Basic).", "stringList")
            End If

            Dim stringArray(0 To stringList.Count - 1) As String
            Dim currentNumber As Integer
            For Each line As String In stringList
                stringArray(currentNumber) = line
                currentNumber += 1
            Next
            Return stringArray

        End Function

    End Class

End Namespace
