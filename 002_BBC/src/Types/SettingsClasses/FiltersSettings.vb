' Holds three filter texts, each initialized so that a new instance never starts with Nothing.
Imports System.ComponentModel

Namespace Types.SettingsClasses
Public Class FiltersSettings
    <Browsable(True), Category(""), Description("")>
    <DefaultValue("")>
    Public Property [Exclude] As String = ""
    <Browsable(True), Category(""), Description("")>
    <DefaultValue("")>
    Public Property Highlight As String = ""
    <Browsable(True), Category(""), Description("")>
    <DefaultValue("")>
    Public Property Alert As String = ""
End Class
End Namespace
