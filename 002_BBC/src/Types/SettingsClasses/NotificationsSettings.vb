' Tracks two one-time flags that have no initializers and so rely on the Boolean default False,
' which the attributes match.
Imports System.ComponentModel

Namespace Types.SettingsClasses
Public Class NotificationsSettings
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property ShownFirstTimeDownloadFeed As Boolean
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property ShownFirstTimeHeaderHidden As Boolean
End Class
End Namespace
