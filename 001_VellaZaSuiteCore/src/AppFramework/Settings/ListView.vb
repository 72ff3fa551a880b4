Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Namespace AppFramework.Settings

    ''' <summary>
    ''' Holds stored display settings for a Windows Forms list view.
    ''' </summary>
    Public Class ListView

        ''' <summary>
        ''' Holds the list view most recently read by Update. Apply takes its target as an argument
        ''' and does not read this field.
        ''' </summary>
        Private _targetListView As System.Windows.Forms.ListView

        ''' <summary>
        ''' Keeps the live control out of JSON, XML and data-contract serialization, so only
        ''' settings get written.
        ''' </summary>
        <JsonIgnore, XmlIgnore, IgnoreDataMember>
        Friend Property TargetListView As System.Windows.Forms.ListView
            Get
                Return _targetListView
            End Get
            Set(value As System.Windows.Forms.ListView)
                _targetListView = value
            End Set
        End Property

        ''' <summary>
        ''' The first constructor sets this, and the one-argument Apply passes it on. StoreFlags
        ''' defines a single member, All, whose value is zero.
        ''' </summary>
        Private _storeOptions As StoreFlags = StoreFlags.All
        Private _view As System.Windows.Forms.View = System.Windows.Forms.View.Details
        ''' <summary>
        ''' Both lists are indexed by column position: entry i holds column i's width or display
        ''' index. Update grows them together, so they stay the same length.
        ''' </summary>
        Private _columnWidths As New List(Of Integer)
        Private _columnDisplayIndexes As New List(Of Integer)

        Public Property StoreOptions As StoreFlags
            Get
                Return _storeOptions
            End Get
            Set(value As StoreFlags)
                _storeOptions = value
            End Set
        End Property

        Public Property View As System.Windows.Forms.View
            Get
                Return _view
            End Get
            Set(value As System.Windows.Forms.View)
                _view = value
            End Set
        End Property

        Public Property ColumnWidths As List(Of Integer)
            Get
                Return _columnWidths
            End Get
            Set(value As List(Of Integer))
                _columnWidths = value
            End Set
        End Property

        Public Property ColumnDisplayIndexes As List(Of Integer)
            Get
                Return _columnDisplayIndexes
            End Get
            Set(value As List(Of Integer))
                _columnDisplayIndexes = value
            End Set
        End Property

#Region "Constructors"

        ''' <summary>
        ''' Reads the list view's current state at once, so a new instance already holds its
        ''' settings.
        ''' </summary>
        Public Sub New(listView As System.Windows.Forms.ListView, storeOptions As StoreFlags)
            _storeOptions = storeOptions
            Update(listView)
        End Sub

        ''' <summary>
        ''' Stores the first list view found on the form.
        ''' </summary>
        Public Sub New(form As System.Windows.Forms.Form)
            ' FindListViews searches depth first, and Exit For stops at the first match. If the
            ' form has no list view, both lists stay empty and View stays Details.
            For Each control As System.Windows.Forms.Control In FindListViews(form)
                Update(DirectCast(control, System.Windows.Forms.ListView))
                Exit For
            Next
        End Sub

        ''' <summary>
        ''' Keeps the defaults: Details view and empty lists. With empty lists, Apply sets only the
        ''' view and leaves the columns alone.
        ''' </summary>
        Public Sub New()

        End Sub

#End Region

        ''' <summary>
        ''' A recursive iterator that yields each control before searching its children. A list view
        ''' is therefore found before any list view nested inside it, and siblings come in Controls
        ''' order.
        ''' </summary>
        Private Shared Iterator Function FindListViews(ByVal parent As System.Windows.Forms.Control) As IEnumerable(Of System.Windows.Forms.Control)
            For Each control As System.Windows.Forms.Control In parent.Controls
                If TypeOf control Is System.Windows.Forms.ListView Then Yield control
                For Each child In FindListViews(control)
                    Yield child
                Next
            Next
        End Function

        ''' <summary>
        ''' Stores the list view's view, column widths and column order. purgeDefaultMetrics drops
        ''' what was stored before; otherwise values of columns the list view no longer has stay.
        ''' </summary>
        Public Sub Update(ByVal listView As System.Windows.Forms.ListView, Optional ByVal purgeDefaultMetrics As Boolean = True)
            TargetListView = listView
            If purgeDefaultMetrics Then
                _columnWidths.Clear()
                _columnDisplayIndexes.Clear()
            End If
            _view = listView.View
            ' Example: 5 columns are stored, the list view now has 3, and purgeDefaultMetrics is
            ' False. Entries 0 to 2 are overwritten and entries 3 and 4 are kept.
            For i As Integer = 0 To listView.Columns.Count - 1
                ' Display indexes are written under the same bound, so this relies on both lists
                ' having the same length.
                If i < _columnWidths.Count Then
                    _columnWidths(i) = listView.Columns(i).Width
                    _columnDisplayIndexes(i) = listView.Columns(i).DisplayIndex
                Else
                    _columnWidths.Add(listView.Columns(i).Width)
                    _columnDisplayIndexes.Add(listView.Columns(i).DisplayIndex)
                End If
            Next
        End Sub

        Public Sub Apply(ByVal listView As System.Windows.Forms.ListView, ByVal options As StoreFlags)
            listView.View = _view
            ' Only columns present both in the control and in the stored list are set. With 4
            ' columns and 6 stored widths, 4 are set. With 6 columns and 2 stored widths, only the
            ' first 2 are set.
            Dim count = Math.Min(listView.Columns.Count, _columnWidths.Count)
            For i As Integer = 0 To count - 1
                listView.Columns(i).Width = _columnWidths(i)
            Next
            ' All widths are set before any display index. This loop is also bounded by the length
            ' of the display index list.
            For i As Integer = 0 To Math.Min(count, _columnDisplayIndexes.Count) - 1
                listView.Columns(i).DisplayIndex = _columnDisplayIndexes(i)
            Next
        End Sub

        Public Sub Apply(ByVal listView As System.Windows.Forms.ListView)
            Apply(listView, _storeOptions)
        End Sub

        ''' <summary>
        ''' A Flags enum whose only member is All, with value zero.
        ''' </summary>
        <Flags(), EditorBrowsable(EditorBrowsableState.Advanced)> _
        Public Enum StoreFlags
            All = 0
        End Enum

    End Class

End Namespace
