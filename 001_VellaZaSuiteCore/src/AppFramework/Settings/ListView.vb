Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Namespace AppFramework.Settings

    ''' <summary>
    ''' Holds stored display settings for a Windows Forms list view.
    ''' </summary>
    Public Class ListView

        Private _ListView As System.Windows.Forms.ListView

        ''' <summary>
        ''' Keeps the live control out of JSON, XML and data-contract serialization, so only
        ''' settings get written.
        ''' </summary>
        <JsonIgnore, XmlIgnore, IgnoreDataMember>
        Friend Property TargetListView As System.Windows.Forms.ListView
            Get
                Return _ListView
            End Get
            Set(value As System.Windows.Forms.ListView)
                _ListView = value
            End Set
        End Property

#Region "Constructors"

        Public Sub New(listView As System.Windows.Forms.ListView, storeOptions As StoreFlags)

        End Sub

        Public Sub New(form As System.Windows.Forms.Form)

        End Sub

        Public Sub New()

        End Sub

#End Region

        Public Sub Update(ByVal listView As System.Windows.Forms.ListView, Optional ByVal purgeDefaultMetrics As Boolean = True)

        End Sub

        Public Sub Apply(ByVal listView As System.Windows.Forms.ListView, ByVal options As StoreFlags)

        End Sub

        Public Sub Apply(ByVal listView As System.Windows.Forms.ListView)

        End Sub

        <Flags(), EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public Enum StoreFlags
            All = 0
        End Enum

    End Class

End Namespace
