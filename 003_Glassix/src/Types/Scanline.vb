Imports VellaZa.Suite.FileSystem.IO

Namespace Types

	''' <summary>
	''' A scanline overlay image whose group and name come from its file item's name.
	''' </summary>
	Public Class Scanline

		Friend Const GROUP_NAME_SEPARATOR As Char = ":"c

#Region "  Constructors  "
		''' <summary>
		''' Initialises a new instance of the <see cref="Scanline"/> class.
		''' </summary>
		''' <param name="item">The <see cref="Directory.FileItems.FileItem"/> containing the scanline data.</param>
		Public Sub New(ByVal item As Directory.FileItems.FileItem)
			_item = item
			If _bitmap IsNot Nothing Then _bitmap.Dispose()
			' If this yields Nothing, group, name and GroupName keep their empty defaults.
			_bitmap = VellaZa.Suite.Core.Utility.Image.LoadImage(_item.PathAndFilename, 0, 0, Nothing, VellaZa.Suite.Core.Utility.Image.QualityModes.Original)
			If _bitmap IsNot Nothing Then
				' For example, "classic_thin" gives group "classic", name "thin" and GroupName
				' "classic:thin". Parts after the second underscore are ignored, so "a_b_c" gives
				' name "b".
				Dim splits() As String = _item.Name.Split("_"c)
				If splits.Length > 1 Then
					_groupName = $"{splits(0)}{GROUP_NAME_SEPARATOR}{splits(1)}"
					_group = splits(0)
					_name = splits(1)

				Else
					' With no underscore the group stays empty and GroupName equals Name.
					_groupName = _item.Name
					_name = _item.Name
				End If
			End If
		End Sub

		''' <summary>
		''' Initialises a new instance of the <see cref="Scanline"/> class.
		''' </summary>
		''' <param name="isBlank">Specify a value indicating if this instance is the blank scanline.</param>
		Public Sub New(ByVal isBlank As Boolean)
			' The blank scanline has no file item or bitmap, only its display name.
			_isBlank = isBlank
			If _isBlank Then
				_name = "<none>"
			End If
		End Sub

		Public Sub New()
		End Sub
#End Region

		Private _isBlank As Boolean
		''' <summary>
		''' Get a value indicating whether this instance represents the blank scanline.
		''' </summary>
		Public ReadOnly Property IsBlank() As Boolean
			Get
				Return _isBlank
			End Get
		End Property

		Private _groupName As String = ""
		''' <summary>
		''' Get the group and the name, joined by <see cref="GROUP_NAME_SEPARATOR"/>.
		''' </summary>
		Public ReadOnly Property GroupName() As String
			Get
				Return _groupName
			End Get
		End Property

		Private _group As String = ""
		''' <summary>
		''' Get the group name.
		''' </summary>
		Public ReadOnly Property [Group]() As String
			Get
				Return _group
			End Get
		End Property

		Private _name As String = ""
		''' <summary>
		''' Get the name.
		''' </summary>
		Public ReadOnly Property Name() As String
			Get
				Return _name
			End Get
		End Property

		Private _item As Directory.FileItems.FileItem
		''' <summary>
		''' Gets the <see cref="Directory.FileItems.FileItem"/> containing the scanline data.
		''' </summary>
		Public ReadOnly Property Item() As Directory.FileItems.FileItem
			Get
				Return _item
			End Get
		End Property

		Private _bitmap As System.Drawing.Image
		''' <summary>
		''' Gets a image containing the scanline data. The image is not disposed when this instance is disposed.
		''' </summary>
		Public ReadOnly Property Bitmap() As System.Drawing.Image
			Get
				Return _bitmap
			End Get
		End Property

		Public Overrides Function ToString() As String
			If _name?.Length > 0 Then
				Return Name
			Else
				Return MyBase.ToString()
			End If
		End Function

	End Class

End Namespace
