' Holds process-wide licensing state: the current edition, which starts as Demo, and its
' description, both exposed read-only while the backing fields stay writable within the assembly
' and its subclasses. It also holds the identifier and minimum version expected of a registered
' plugin.
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Common
    Friend Class Features

#Region " Editions "

        Public Shared ReadOnly Property EditionDescription() As String
            Get
                Return Features._editionDescription
            End Get
        End Property

        Protected Friend Shared _edition As Features.Editions = Editions.Demo
        Protected Friend Shared _editionDescription As String

        ''' <summary>
        ''' These attributes keep the edition out of property grids and out of JSON and XML output,
        ''' and the declared default of Demo matches the field initializer.
        ''' </summary>
        <Category("")>
        <Description("")>
        <Browsable(False)>
        <JsonIgnore()>
        <XmlIgnore>
        <DefaultValue(GetType(Editions), "Demo")>
        Friend Shared ReadOnly Property Edition As Editions
            Get
                Return _edition
            End Get
        End Property

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Enum Editions
            Demo
            Home
            Enterprise
        End Enum

#End Region

#Region " Plugin "

        Friend Const REGISTERED_PLUGIN_GUID As String = "A395F770-F053-41BD-BECE-D7ABB7389FF8"

        Friend Shared ReadOnly REGISTERED_PLUGIN_MINIMUM_VERSION As New Version(1, 0, 0, 0)

#End Region

    End Class
End Namespace
