' Fills the whole document area with a tiled demo image, on a layer hidden from the user and set
' to 0.4 opacity. The watermark bitmap is rebuilt whenever the layer changes and a parent document
' exists. It is also built lazily on the first Draw, which covers instances constructed without a
' document.
Imports System.Drawing.Imaging
Imports Newtonsoft.Json

Namespace Types.Layers

	<Xml.Serialization.XmlType("Types.Layers.WatermarkLayer")>
	<JsonObject(MemberSerialization.OptIn)>
	Public Class WatermarkLayer : Inherits BaseLayer

#Region "  Watermark Settings  "

		<Xml.Serialization.XmlType("Types.Layers.WatermarkLayerSettings")>
		<JsonObject(MemberSerialization.OptIn)>
		Public Class WatermarkLayerSettings
			Inherits LayerSettings

			Public Sub New(parent As WatermarkLayer)
				MyBase.New(parent)
			End Sub

			Public Sub New()

			End Sub

		End Class

#End Region

		Private watermarkImage As Bitmap
		''' <summary>
		''' The bitmap is made |offset| pixels larger in each direction and drawn at this offset.
		''' For a 200x30 document, a 202x32 bitmap drawn at (-2,-2) covers exactly 0–199 by 0–29.
		''' </summary>
		Private watermarkOffset As Integer = -2

		Public Sub New(ByVal parent As Document)
			MyBase.New(parent)

			_name = "Watermark"
			_imageKey = "background:watermark"

			_isUserVisible = False
			_settings = New WatermarkLayerSettings(Me)
			_settings.Opacity = 0.4F

			Call CreateWatermark()
		End Sub

		Public Sub New()
			_name = "Watermark"
			_imageKey = "background:watermark"

			_isUserVisible = False
			_settings = New WatermarkLayerSettings(Me)
			_settings.Opacity = 0.4F

			' Without a document yet (a project loading), Draw builds the watermark later.
			If Not Parent Is Nothing Then CreateWatermark()
		End Sub

		Public Overrides Sub LayerChanged(changeType As LayerChangedEvents)
			MyBase.LayerChanged(changeType)

			' Rebuilding here lets the bitmap follow changes to the document's size.
			If Not Parent Is Nothing Then CreateWatermark()
		End Sub

		Public Overrides Function DrawMode() As DrawModes
			Return DrawModes.Local
		End Function

		Public Overrides Sub Draw(e As DrawData)
			If watermarkImage Is Nothing Then CreateWatermark()
			e.Graphics.DrawImage(watermarkImage, watermarkOffset, watermarkOffset, watermarkImage.Width, watermarkImage.Height)
		End Sub

		''' <summary>
		''' Reads Parent.Metadata.Size, so Parent must be set before this runs. The previous image is
		''' disposed.
		''' </summary>
		Private Sub CreateWatermark()
			watermarkImage?.Dispose()
			watermarkImage = New Bitmap(Parent.Metadata.Size.Width + Math.Abs(watermarkOffset), Parent.Metadata.Size.Height + Math.Abs(watermarkOffset), PixelFormat.Format32bppPArgb)

			' Each tile is 80x14. The resource is drawn at its own size, so any part beyond the
			' tile is clipped.
			Dim watermarkDemo As New Bitmap(80, 14, PixelFormat.Format32bppPArgb)

			Using g As Graphics = Graphics.FromImage(watermarkDemo), demo As Bitmap = My.Resources.watermark_demo
				g.DrawImage(demo, 0, 0, demo.Width, demo.Height)
			End Using
			Using g As Graphics = Graphics.FromImage(watermarkImage)
				' WrapMode.Tile repeats the 80x14 tile across the whole rectangle.
				Using b As New TextureBrush(watermarkDemo, Drawing2D.WrapMode.Tile)
					g.FillRectangle(b, 0, 0, Parent.Metadata.Size.Width + Math.Abs(watermarkOffset), Parent.Metadata.Size.Height + Math.Abs(watermarkOffset))
					watermarkDemo.Dispose()
					Return
				End Using
			End Using
		End Sub

	End Class

End Namespace
