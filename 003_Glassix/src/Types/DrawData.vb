Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization

Namespace Types

	''' <summary>
	''' Object that helps contain drawing data for BaseLayer objects.
	''' </summary>
	<XmlType("Types.DrawData")>
	Public Class DrawData

		''' <summary>
		''' Initialises a new instance of Glassix.Types.DrawData.
		''' </summary>
		Public Sub New(bitmap As Bitmap, graphics As Graphics, displayRectangle As Rectangle)
			' Document.Draw disposes the Graphics when the layer's Draw returns, so a layer must
			' not keep it.
			_bitmap = bitmap
			_graphics = graphics
			_displayRectangle = displayRectangle
		End Sub

		Private _bitmap As Bitmap
		''' <summary>
		''' Gets the main Bitmap for drawing into.
		''' </summary>
		Public ReadOnly Property Bitmap As Bitmap
			Get
				Return _bitmap
			End Get
		End Property

		Private _graphics As Graphics
		''' <summary>
		''' Gets the Graphics object for drawing into Glassix.Types.DrawData.Bitmap.
		''' </summary>
		Public ReadOnly Property Graphics As Graphics
			Get
				Return _graphics
			End Get
		End Property

		''' <summary>
		''' From Document.Draw this is the whole bitmap at the origin, with no margin.
		''' </summary>
		Private _displayRectangle As Rectangle
		''' <summary>
		''' Gets the size of the image with some margins.
		''' </summary>
		Public ReadOnly Property DisplayRectangle As Rectangle
			Get
				Return _displayRectangle
			End Get
		End Property

	End Class

End Namespace
