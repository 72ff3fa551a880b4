' Composites a list of bitmap items onto the target as a layer, each at its own position and size
' with optional rotation and opacity. ImageLayerSettings holds the ImageItem list. Each item holds
' its bitmap and placement, reports most edits to its owning layer through
' OnLayerSettingPropertyChanged when it has one, and can create a single ListViewItem to stand for
' it in a list. Draw walks the items in list order, so later items paint over earlier ones. It
' works on temporary copies of each bitmap, so an item's own image is never altered.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports VellaZa.Suite.Core.ExtensionMethods.BitmapExtensions
Imports VellaZa.Suite.Media.Drawing
Imports Newtonsoft.Json

Namespace Types.Layers

    <XmlType("Types.Layers.ImageLayer")>
    <JsonObject(MemberSerialization.OptIn)>
    Public Class ImageLayer
        Inherits BaseLayer


        <JsonProperty>
        Private _imageSettings As ImageLayerSettings


        ''' <summary>
        ''' Keeps a typed reference to the same settings object held in the inherited _settings.
        ''' </summary>
        Public Sub New(ByVal parent As Document)
            MyBase.New(parent)

            _name = "Image"
            _imageKey = "images:items"
            _settings = New ImageLayerSettings(Me)
            _imageSettings = _settings
        End Sub

        ''' <summary>
        ''' Parameterless form that gives the base class no document.
        ''' </summary>
        Public Sub New()
            _name = "Image"
            _imageKey = "images:items"
            _settings = New ImageLayerSettings(Me)
            _imageSettings = _settings
        End Sub


        Public ReadOnly Property ImageSettings As ImageLayerSettings
            Get
                Return _imageSettings
            End Get
        End Property


        ''' <summary>
        ''' Adds nothing to the base handling. Items are re-read on every Draw, so there is no cache
        ''' to rebuild.
        ''' </summary>
        Public Overrides Sub LayerChanged(ByVal changeType As LayerChangedEvents)
            MyBase.LayerChanged(changeType)
        End Sub

        Public Overrides Function DrawMode() As DrawModes
            Return DrawModes.Local
        End Function

        Public Overrides Sub Draw(ByVal e As DrawData)
            ' Items are drawn in list order, so where two items overlap, the later one covers the
            ' earlier one.
            For Each image As ImageItem In ImageSettings.Items
                ' Disabled items, items with no bitmap and items at opacity 0 are skipped before
                ' any copy is made.
                If image.IsEnabled AndAlso (image.Image IsNot Nothing) AndAlso (Not image.Opacity = 0) Then
                    Dim imageBmp As Bitmap = image.Image

                    ' Rotating produces a new bitmap and leaves the item's own image untouched.
                    If image.Rotation > 0 Then
                        imageBmp = Drawing2D.RotateBitmap(imageBmp, image.Rotation, CompositingQuality.HighQuality, InterpolationMode.HighQualityBicubic, SmoothingMode.HighQuality)
                    End If

                    ' Opacity is read as a percentage: 40 becomes a factor of 0.4, and a value of
                    ' 100 or more skips this step.
                    If image.Opacity < 100 Then
                        Dim rotated As Bitmap = imageBmp
                        imageBmp = imageBmp.Opacity(image.Opacity / 100)
                        ' The intermediate rotated copy is released once the faded copy exists.
                        ' When no rotation happened, the source is the item's own image, and it is
                        ' kept.
                        If rotated IsNot image.Image Then rotated.Dispose()
                    End If
                    ' Whatever size the processed copy has, it is drawn scaled into the item's
                    ' Width by Height box at X, Y.
                    e.Graphics.DrawImage(imageBmp, image.X, image.Y, image.Width, image.Height)
                    ' Only the copies made above are released; the item keeps its own image.
                    If imageBmp IsNot image.Image Then imageBmp.Dispose()
                End If
            Next
        End Sub


        <XmlType("Types.Layers.ImageLayerSettings")>
        Public Class ImageLayerSettings
            Inherits LayerSettings


            ''' <summary>
            ''' Starts empty, so Draw can loop over a new layer's items straight away.
            ''' </summary>
            Private _items As List(Of ImageItem) = New List(Of ImageItem)


            Public Sub New(ByVal parent As ImageLayer)
                MyBase.New(parent)
            End Sub

            Public Sub New()
            End Sub


            ''' <summary>
            ''' Replacing the list raises no change notification, unlike edits to an item's
            ''' position, size, opacity, rotation or enabled state.
            ''' </summary>
            Public Property Items As List(Of ImageItem)
                Get
                    Return _items
                End Get
                Set(value As List(Of ImageItem))
                    _items = value
                End Set
            End Property

        End Class

        ''' <summary>
        ''' Holds one picture's bitmap and placement. The parent-taking constructor links the item
        ''' to its layer so that edits can be reported.
        ''' </summary>
        Public Class ImageItem
            Implements ICloneable


            Protected Friend _parent As ImageLayer

            Private _isEnabled As Boolean = True
            Private _name As String = ""
            Private _image As Bitmap
            Private _x As Integer
            Private _y As Integer
            ''' <summary>
            ''' Stays 16 by 16 until an Image is assigned, which replaces both the width and the
            ''' height with the bitmap's size.
            ''' </summary>
            Private _width As Integer = 16
            Private _height As Integer = 16
            Private _opacity As Integer = 100
            Private _rotation As Single
            ''' <summary>
            ''' Created once by Initialise and kept so the item and its list entry stay paired.
            ''' </summary>
            Private _listViewItem As ListViewItem


            Public Sub New(ByVal parent As ImageLayer)
                _parent = parent
            End Sub

            Public Sub New()
            End Sub


            <JsonIgnore>
            <XmlIgnore>
            Friend ReadOnly Property Parent As ImageLayer
                Get
                    Return _parent
                End Get
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(True)>
            Public Property IsEnabled() As Boolean
                Get
                    Return _isEnabled
                End Get
                Set(ByVal value As Boolean)
                    ' An item without a parent only stores the value. With a parent, the layer is
                    ' told its image settings changed, with an Unknown change type.
                    _isEnabled = value
                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue("")>
            Public Property Name() As String
                Get
                    Return _name
                End Get
                Set(ByVal value As String)
                    ' Only stored: renaming after Initialise does not update the list entry's
                    ' text, and the layer is not notified.
                    _name = value
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(GetType(Bitmap), Nothing)>
            Public Property Image As Bitmap
                Get
                    Return _image
                End Get
                Set(value As Bitmap)
                    ' Resets Width and Height to the bitmap's size without notifying the layer. A
                    ' 64x32 bitmap gives 64 and 32, and Nothing gives 0 and 0.
                    _image = value

                    _width = If(_image IsNot Nothing, _image.Width, 0)
                    _height = If(_image IsNot Nothing, _image.Height, 0)
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(0)>
            Public Property X() As Integer
                Get
                    Return _x
                End Get
                Set(ByVal value As Integer)
                    _x = value

                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(0)>
            Public Property Y() As Integer
                Get
                    Return _y
                End Get
                Set(ByVal value As Integer)
                    _y = value

                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            ''' <summary>
            ''' Excluded from JSON and XML, so its value comes from the Image setter or a later
            ''' assignment rather than from saved data; the same holds for Height.
            ''' </summary>
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(16)>
            <JsonIgnore>
            <XmlIgnore>
            Public Property Width() As Integer
                Get
                    Return _width
                End Get
                Set(ByVal value As Integer)
                    _width = value

                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(16)>
            <JsonIgnore>
            <XmlIgnore>
            Public Property Height() As Integer
                Get
                    Return _height
                End Get
                Set(ByVal value As Integer)
                    _height = value

                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            ''' <summary>
            ''' Draw reads this as a percentage, where 0 hides the item and 100 draws it unchanged.
            ''' </summary>
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(100)>
            Public Property Opacity() As Integer
                Get
                    Return _opacity
                End Get
                Set(ByVal value As Integer)
                    _opacity = value

                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            ''' <summary>
            ''' Only values above zero make Draw rotate a copy of the image.
            ''' </summary>
            <Category("")>
            <Description("")>
            <Browsable(True)>
            <DefaultValue(0.0F)>
            Public Property Rotation As Single
                Get
                    Return _rotation
                End Get
                Set(ByVal value As Single)
                    _rotation = value

                    If Parent IsNot Nothing Then
                        Parent.OnLayerSettingPropertyChanged(Parent.ImageSettings, LayerSettings.PropertyChangedTypes.Unknown)
                    End If
                End Set
            End Property

            <JsonIgnore>
            <XmlIgnore>
            Friend ReadOnly Property ListViewItem As ListViewItem
                Get
                    Return _listViewItem
                End Get
            End Property


            ''' <summary>
            ''' Creates the list entry on the first call only, showing Name, checked when IsEnabled
            ''' is set, and tagged with this item so handlers can get back to it. Later calls return
            ''' the same entry and add nothing, whichever list view is passed.
            ''' </summary>
            Friend Function Initialise(ByVal listView As VellaZa.Suite.Controls.ListView) As ListViewItem
                If _listViewItem Is Nothing Then
                    _listViewItem = New ListViewItem(Name) With {
                        .Checked = IsEnabled,
                        .UseItemStyleForSubItems = False,
                        .Tag = Me
                    }
                    listView.Items.Add(_listViewItem)
                End If

                Return _listViewItem
            End Function

            ''' <summary>
            ''' A shallow copy: the clone copies the value fields and shares this item's Bitmap,
            ''' parent and ListViewItem references.
            ''' </summary>
            Public Function Clone() As Object Implements ICloneable.Clone
                Return MemberwiseClone()
            End Function
        End Class

    End Class

End Namespace
