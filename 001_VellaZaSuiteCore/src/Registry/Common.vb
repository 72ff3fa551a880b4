Option Explicit On
Option Strict On

Namespace Registry

    ''' <summary>
    ''' Start-up entries in the current user's Run key. Under Mono the key lives in Mono's own
    ''' registry store, not in Windows'.
    ''' </summary>
    Public Class Common

        Private Const RUN_KEY As String = "Software\Microsoft\Windows\CurrentVersion\Run"

        ''' <summary>
        ''' With enable set, writes the entry name as the quoted program path followed by the
        ''' arguments; otherwise removes the entry. False when the registry could not be changed.
        ''' </summary>
        Public Shared Function StartWithWindows(ByVal name As String, ByVal applicationPath As String, ByVal arguments As String, ByVal enable As Boolean) As Boolean
            Try
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RUN_KEY)
                    If enable Then
                        key.SetValue(name, ("""" & applicationPath & """ " & arguments).TrimEnd())
                    Else
                        key.DeleteValue(name, False)
                    End If
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True when the Run key holds an entry of that name.
        ''' </summary>
        Public Shared Function DoesStartWithWindows(ByVal name As String) As Boolean
            Try
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RUN_KEY, False)
                    Return key IsNot Nothing AndAlso key.GetValue(name) IsNot Nothing
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
