' Holds one startup flag that starts False, the Boolean default.
Imports System.ComponentModel

Namespace Types.SettingsClasses
Public Class StartupSettings
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property StartWithWindows As Boolean
End Class
End Namespace
