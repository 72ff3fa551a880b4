' Formats a date as the day with an English ordinal suffix, then the full month name, a comma and
' the year, ending with a full stop. For example, day 2 gives "2nd " followed by the month name,
' ", ", the year and ".".
Option Explicit On
Option Strict On

Namespace Convert

    Public Class [DateTime]

        Public Shared Function ReadableDateFormatToUK(ByVal [date] As System.DateTime) As String

            Dim dateString As String
            ' strLast holds the day's last digit as text, for example "3" for day 23.
            Dim strLast = ([date].Day.ToString).Substring(([date].Day.ToString).Length - 1, 1)

            If [date].Day < 10 AndAlso [date].Day > 20 Then
                Select Case strLast
                    Case "1"
                        dateString = [date].Day.ToString & "st "
                    Case "2"
                        dateString = [date].Day.ToString & "nd "
                    Case "3"
                        dateString = [date].Day.ToString & "rd "
                    Case Else
                        dateString = [date].Day.ToString & "th "
                End Select
            Else
                ' The suffix is chosen from the whole day number: 1, 21 and 31 take "st", 2 and 22
                ' take "nd", 3 and 23 take "rd", and every other day takes "th", including 11 to
                ' 13.
                Select Case [date].Day
                    Case 1
                        dateString = [date].Day.ToString & "st "
                    Case 2
                        dateString = [date].Day.ToString & "nd "
                    Case 3
                        dateString = [date].Day.ToString & "rd "
                    Case 21
                        dateString = [date].Day.ToString & "st "
                    Case 22
                        dateString = [date].Day.ToString & "nd "
                    Case 23
                        dateString = [date].Day.ToString & "rd "
                    Case 31
                        dateString = [date].Day.ToString & "st "
                    Case Else
                        dateString = [date].Day.ToString & "th "
                End Select
            End If

            ' The "MMMM" format gives the full month name in the current culture.
            dateString = dateString & [date].ToString("MMMM") & ", " & [date].Year & "."

            Return dateString

        End Function

    End Class

End Namespace
