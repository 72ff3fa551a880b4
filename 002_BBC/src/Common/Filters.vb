' Decides whether a title matches any keyword pattern in the Exclude, Highlight or Alert setting,
' each a semicolon-separated list. Each function lowercases both sides and uses the Like operator,
' so * and ? wildcards work and a pattern must match the whole title. For example, "*election*"
' matches "Election results due", but "election" alone matches only the title "election". The
' first match returns True.
Option Compare Text

Imports System.Globalization
Namespace Common
Class Filters

    Friend Shared Function IsExcluded(ByVal title As String) As Boolean
        For Each keyword As String In Startup.AppSettings.Filters.Exclude.Split(";"c)
            If title.ToLower(CultureInfo.CurrentCulture) Like keyword.ToLower(CultureInfo.CurrentCulture) Then
                Return True
            End If
        Next
        Return False
    End Function

    Friend Shared Function IsHighlighted(ByVal title As String) As Boolean
        For Each keyword As String In Startup.AppSettings.Filters.Highlight.Split(";"c)
            If title.ToLower(CultureInfo.CurrentCulture) Like keyword.ToLower(CultureInfo.CurrentCulture) Then
                Return True
            End If
        Next
        Return False
    End Function

    Friend Shared Function IsAlerted(ByVal title As String) As Boolean
        For Each keyword As String In Startup.AppSettings.Filters.Alert.Split(";"c)
            If title.ToLower(CultureInfo.CurrentCulture) Like keyword.ToLower(CultureInfo.CurrentCulture) Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
End Namespace
