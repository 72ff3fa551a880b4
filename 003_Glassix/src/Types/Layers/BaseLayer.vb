' Abstract base for document layers, holding the name, image key, owning document, settings, an
' optional layer bitmap and a ListView row. Subclasses pick a draw mode and implement Draw. For
' Local mode the base allocates a bitmap at the document size in Initialize, and again on every
' LayerChanged with a parent, so Initialize needs a parent first. Settings changes reach the
' document through OnLayerSettingPropertyChanged, which raises this layer's event and forwards it
' only when a parent is set.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Xml.Serialization
Imports VellaZa.Suite.Core.ExtensionMethods
Imports Newtonsoft.Json

Namespace Types.Layers

    <XmlType("Types.Layers.BaseLayer")>
    Public MustInherit Class BaseLayer

        Public Event LayerSettingPropertyChanged(settings As LayerSettings, type As LayerSettings.PropertyChangedTypes)

        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)>
        Public Enum DrawModes
            ''' <summary>
            ''' Local layers get their own bitmap from Initialize and LayerChanged. Global layers
            ''' get none from this class.
            ''' </summary>
            [Local]
            [Global]
        End Enum

        <Flags>
        <EditorBrowsable(ComponentModel.EditorBrowsableState.Advanced)>
        Public Enum LayerChangedEvents
            ''' <summary>
            ''' LayerChanged compares All by equality, so passing it refreshes every list cell. A
            ''' combination such as Opacity Or Filters (24) refreshes just those two cells through
            ''' the bit tests.
            ''' </summary>
            All = 9
            Dimensions = 1
            Visibility = 2
            Quality = 4
            Opacity = 8
            Filters = 16
        End Enum

        Protected Friend _name As String = "Untitled"
        Protected Friend _imageKey As String
        ''' <summary>
        ''' Set by the parameterized constructor. Initialize, LayerChanged, IsModified and the event
        ''' forwarding all depend on it.
        ''' </summary>
        Protected Friend _parent As Document
        Protected Friend _settings As LayerSettings
        Private _isModified As Boolean
        Protected Friend _isUserVisible As Boolean = True

        Private _bitmap As Bitmap

        ''' <summary>
        ''' Created once by InitializeListViewItem. LayerChanged refreshes its cells only when it
        ''' already exists.
        ''' </summary>
        Private _listViewItem As ListViewItem

        Public MustOverride Function DrawMode() As DrawModes
        Public MustOverride Sub Draw(e As DrawData)

        Public Sub New(parent As Document)
            _parent = parent
        End Sub

        Public Sub New()
        End Sub

        <JsonIgnore>
        <XmlIgnore>
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        <JsonIgnore>
        <XmlIgnore>
        Public ReadOnly Property ImageKey As String
            Get
                Return _imageKey
            End Get
        End Property

        <JsonIgnore>
        <XmlIgnore>
        Friend ReadOnly Property Parent As Document
            Get
                Return _parent
            End Get
        End Property

        <Category("")>
        <Description("")>
        <Browsable(True)>
        <DefaultValue(GetType(LayerSettings), Nothing)>
        Public Property Settings As LayerSettings
            Get
                Return _settings
            End Get
            Set(value As LayerSettings)
                _settings = value
            End Set
        End Property

        <Category("")>
        <Description("")>
        <Browsable(True)>
        <DefaultValue(False)>
        Public Property IsModified As Boolean
            Get
                Return _isModified
            End Get
            Set(value As Boolean)
                _isModified = value
                ' Only setting the flag to True asks the parent document to redraw. Clearing it
                ' has no other effect.
                If Not Parent Is Nothing AndAlso _isModified Then _parent.Draw()
            End Set
        End Property

        <JsonIgnore>
        <XmlIgnore>
        Public ReadOnly Property IsUserVisible As Boolean
            Get
                Return _isUserVisible
            End Get
        End Property

        <JsonIgnore>
        <XmlIgnore>
        Public ReadOnly Property Bitmap As Bitmap
            Get
                Return _bitmap
            End Get
        End Property

        <Category("")>
        <Description("")>
        <Browsable(True)>
        <DefaultValue(GetType(ListViewItem), Nothing)>
        <JsonIgnore>
        <XmlIgnore>
        Public ReadOnly Property ListViewItem As ListViewItem
            Get
                Return _listViewItem
            End Get
        End Property

        Public Overridable Sub OnLayerSettingPropertyChanged(settings As LayerSettings, type As LayerSettings.PropertyChangedTypes)

            ' Without a parent, neither this layer's event nor the document hears the change, so
            ' edits made before attachment go unreported.
            If Not Me.Parent Is Nothing Then
                RaiseEvent LayerSettingPropertyChanged(settings, type)
                ' Passing Me rather than the settings tells the document which layer changed.
                _parent.OnLayerSettingPropertyChanged(Me, type)
            End If

        End Sub

        Public Overridable Sub CreateDefaultSettings()

        End Sub

        ''' <summary>
        ''' Must run after the parent is set, since the size is read from Parent.Metadata. Global
        ''' layers get no bitmap.
        ''' </summary>
        Friend Sub Initialize()

            If DrawMode() = DrawModes.Local Then _
                _bitmap = New Bitmap(Parent.Metadata.Size.Width, Parent.Metadata.Size.Height, PixelFormat.Format32bppPArgb)

        End Sub

        ''' <summary>
        ''' The first call creates the row with name, opacity, quality and filters columns and adds
        ''' it to listView. Later calls only rewrite the text that differs and do not use listView.
        ''' </summary>
        Public Sub InitializeListViewItem(listView As ListView)

            If _listViewItem Is Nothing Then
                _listViewItem = New ListViewItem(Name) With {
                    .Checked = Settings.IsVisible,
                    .ImageKey = _imageKey,
                    .Tag = Me
                }
                _listViewItem.SubItems.Add(Settings.Opacity.ToPercentageString())
                _listViewItem.SubItems.Add(Settings.Quality.ToString())
                _listViewItem.SubItems.Add(Settings.ToFiltersString())
                listView.Items.Add(_listViewItem)
            Else
                If _listViewItem.Text <> Name Then _listViewItem.Text = Name
                ' SubItems(0) holds the item's own text, so the three added cells sit at indexes 1
                ' to 3.
                If _listViewItem.SubItems(1).Text <> Settings.Opacity.ToPercentageString Then _listViewItem.SubItems(1).Text = Settings.Opacity.ToPercentageString
                If _listViewItem.SubItems(2).Text <> Settings.Quality.ToString Then _listViewItem.SubItems(2).Text = Settings.Quality.ToString
                If _listViewItem.SubItems(3).Text <> Settings.ToFiltersString() Then _listViewItem.SubItems(3).Text = Settings.ToFiltersString()
            End If

        End Sub

        ''' <summary>
        ''' Every call on a Local layer with a parent replaces the bitmap at the current document
        ''' size and disposes the old one. List cells refresh only if the item already exists.
        ''' </summary>
        Public Overridable Sub LayerChanged(changeType As LayerChangedEvents)

            If DrawMode() = DrawModes.Local AndAlso Not Parent Is Nothing Then

                _bitmap?.Dispose()
                _bitmap = New Bitmap(_parent.Metadata.Size.Width, _parent.Metadata.Size.Height, PixelFormat.Format32bppPArgb)

                If Not (_listViewItem Is Nothing) Then
                    If changeType = LayerChangedEvents.All OrElse (changeType And LayerChangedEvents.Opacity) = LayerChangedEvents.Opacity _
                    Then _listViewItem.SubItems(1).Text = _settings.Opacity.ToPercentageString
                    If changeType = LayerChangedEvents.All OrElse (changeType And LayerChangedEvents.Quality) = LayerChangedEvents.Quality _
                    Then _listViewItem.SubItems(2).Text = _settings.Quality.ToString
                    If changeType = LayerChangedEvents.All OrElse (changeType And LayerChangedEvents.Filters) = LayerChangedEvents.Filters _
                    Then _listViewItem.SubItems(3).Text = _settings.ToFiltersString()
                End If
            End If

        End Sub

    End Class

End Namespace
