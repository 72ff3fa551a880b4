' Groups the feed options as auto-properties. Each initializer sets the value a new instance
' starts with, and the DefaultValue attributes repeat those values for designers and serializers.
' The nested enums list the choices for read items and for newest items.
Imports System.ComponentModel

Namespace Types.SettingsClasses
Public Class FeedsSettings
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(0)>
    Property LastActiveFeed As Integer
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(5)>
    Public Property RefreshRate As Integer = 5
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(True)>
    Public Property AutomaticallyRefresh As Boolean = True
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(GetType(ReadFeedFlags), "Fade")>
    Public Property ReadFeed As ReadFeedFlags = BBC.Types.SettingsClasses.FeedsSettings.ReadFeedFlags.Fade
    <EditorBrowsable(EditorBrowsableState.Advanced)>
    Enum ReadFeedFlags
        Fade
        Highlight
        Backlight
        Remove
    End Enum
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(GetType(NewestLocations), "Top")>
    Public Property NewestLocation As NewestLocations = BBC.Types.SettingsClasses.FeedsSettings.NewestLocations.Top
    <EditorBrowsable(EditorBrowsableState.Advanced)>
    Enum NewestLocations
        Top
        Bottom
    End Enum
End Class
End Namespace
