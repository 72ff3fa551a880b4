' Collects window and display options as auto-properties. Each initializer sets the value a new
' instance starts with, and the matching DefaultValue attribute repeats it so property grids and
' serializers can tell changed values from defaults. The nested WindowPositions enum lists the
' three placement choices.
Imports System.ComponentModel

Namespace Types.SettingsClasses
Public Class GuiSettings
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(GetType(WindowPositions), "FreeFloating")>
    Public Property WindowPosition As WindowPositions = BBC.Types.SettingsClasses.GuiSettings.WindowPositions.FreeFloating
    ''' <summary>
    ''' To change a default, update both the initializer and the DefaultValue attribute, or the
    ''' reported default will differ from what a new instance actually holds.
    ''' </summary>
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property PreventPinnedDragging As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property PreventDragging As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property ForceToBack As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property MoveToBackUponDeactivation As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(True)>
    Public Property EnableOpacity As Boolean = True
    ''' <summary>
    ''' Any Integer is accepted here; the class enforces no range on Opacity or ColumnWidth.
    ''' </summary>
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(75)>
    Public Property Opacity As Integer = 75
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(True)>
    Public Property MakeOpaqueOnFocus As Boolean = True
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(234)>
    Public Property ColumnWidth As Integer = 234
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property ShowInTaskBar As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(True)>
    Public Property ShowItemToolTips As Boolean = True
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(True)>
    Public Property UseBuiltInViewer As Boolean = True
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property HideWindowHeader As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property DisableBBCSiteLink As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue(False)>
    Public Property SkipSummary As Boolean = False
    <Browsable(True), Category(""), Description("")>
    <DefaultValue("")>
    Public Property FeedViewerId As String = ""
    <Browsable(True), Category(""), Description("")>
    <DefaultValue("")>
    Public Property FeedViewerPath As String = ""
    ''' <summary>
    ''' Members take the implicit values 0, 1 and 2 in declaration order, so inserting or reordering
    ''' them changes any stored numeric values.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Advanced)>
    Enum WindowPositions
        AlwaysOnTop
        FreeFloating
        PinToDesktop
    End Enum
End Class
End Namespace
