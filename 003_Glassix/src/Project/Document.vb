' Keeps the active document, layer and image item as shared state and copies their settings into
' the main form's controls whenever one changes. Setting Document.Active moves the layer-change
' subscription to the new document, then refills each editor section in turn: project settings,
' backdrop, scanlines, layers, highlight, border, text and images. After that it draws the
' document. userFired is held False while controls are filled and set back to True afterwards. The
' Layers lookups find the first layer of a given type in Document.Active, and most of the section
' fillers depend on them.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports VellaZa.Suite.Controls.ExtensionMethods
Imports VellaZa.Suite.Core.ExtensionMethodsStringEmpty
Imports Glassix.Project
Imports Glassix.Types.Layers
Imports Glassix.Types.Layers.BackgroundBackdropLayer
Imports Glassix.Types.Layers.ImageLayer

Namespace Project

	<XmlType("Project.Document")>
	Friend Class Document

		''' <summary>
		''' Backing field for Active, which reads and writes it. Layer_LayerChangedEvent draws
		''' whatever document it holds.
		''' </summary>
		Private Shared _active As Types.Document

		Friend Shared Property Active As Types.Document
			Get
				Return _active
			End Get
			Set(value As Types.Document)
				' The old document must be unhooked first, or its layer changes would redraw the
				' new document. Re-assigning the same document removes and then re-adds the
				' handler, so it is subscribed once.
				If _active IsNot Nothing Then RemoveHandler _active.LayerChangedEvent, AddressOf Layer_LayerChangedEvent

				_active = value
				Common.Forms.Main.userFired = False

				If _active IsNot Nothing Then
					With Common.Forms.Main
						AddHandler _active.LayerChangedEvent, AddressOf Layer_LayerChangedEvent
						' The Layers lookups below read Document.Active, which now returns the new
						' document because _active was assigned above.
						SetSection_ProjectSettings()

						' The backdrop, highlight and border lookups are used without a Nothing
						' check, so a document must contain those layers before it is made active.
						Select Case CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientType
				Case BackgroundBackdropLayerSettings.GradientTypes.Simple : .BackgroundBackdrop_ActivePanel = Types.SettingsClasses.Session.BackgroundBackdropPanels.Simple
				Case BackgroundBackdropLayerSettings.GradientTypes.Advanced : .BackgroundBackdrop_ActivePanel = Types.SettingsClasses.Session.BackgroundBackdropPanels.Advanced
				Case BackgroundBackdropLayerSettings.GradientTypes.Controls : .BackgroundBackdrop_ActivePanel = Types.SettingsClasses.Session.BackgroundBackdropPanels.Controls
						End Select

						' PerformClick raises each radio button's Click event, so the direction is
						' applied through the same handlers a user click would run. A direction
						' with no matching case leaves the buttons as they were.
						Select Case CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings).GradientDirection
				Case LinearGradientMode.Horizontal : .radBackground_Backdrop_Simple_GradientDirection_Horizontal.PerformClick()
				Case LinearGradientMode.Vertical : .radBackground_Backdrop_Simple_GradientDirection_Vertical.PerformClick()
				Case LinearGradientMode.ForwardDiagonal : .radBackground_Backdrop_Simple_GradientDirection_ForwardDiagonal.PerformClick()
				Case LinearGradientMode.BackwardDiagonal : .radBackground_Backdrop_Simple_GradientDirection_BackwardDiagonal.PerformClick()

						End Select

						.labBackground_Backdrop_Simple_GradientProperties_StartColour.SwatchColor = CType(Layers.GetBackgroundBackdropLayer.Settings, BackgroundBackdropLayerSettings).GradientStartColor
						.labBackground_Backdrop_Simple_GradientProperties_EndColour.SwatchColor = CType(Layers.GetBackgroundBackdropLayer.Settings, BackgroundBackdropLayerSettings).GradientEndColor

						Dim backdropSettings = CType(Layers.GetBackgroundBackdropLayer().Settings, BackgroundBackdropLayerSettings)

						.lvwBackground_Backdrop_Advanced_List.BeginUpdate()
						.lvwBackground_Backdrop_Advanced_List.Items.Clear()

						' The advanced list is rebuilt from scratch. Each row shows the entry's
						' position, its checkbox mirrors IsEnabled, and Tag keeps the
						' GradientEntry object itself.
						For Each advancedGradient As BackgroundBackdropLayerSettings.GradientEntry In backdropSettings.AdvancedGradients

							Dim lvi = New ListViewItem(advancedGradient.Position.ToString()) With {
									.Checked = advancedGradient.IsEnabled,
									.Tag = advancedGradient
							}

							lvi.SubItems.Add(advancedGradient.Color.ToString())
							' Without this the item's own style is applied to every subitem, and
							' the colour cell's BackColor would not show.
							lvi.UseItemStyleForSubItems = False
							' The third column has no text and only shows the entry's colour as a
							' swatch.
							lvi.SubItems.Add("").BackColor = advancedGradient.Color

							.lvwBackground_Backdrop_Advanced_List.Items.Add(lvi)
						Next

						.lvwBackground_Backdrop_Advanced_List.EndUpdate()

						Dim scanlineLayer = Layers.GetBackgroundScanlineLayer
						' A scanline is selected only when the document has a scanline layer and a
						' group name is set. Otherwise the list selection is left alone.
						If scanlineLayer IsNot Nothing AndAlso Not scanlineLayer.ScanlineSettings.ActiveScanlineGroupName.IsEmpty Then .lvwBackground_Scanlines_List.SelectItemByTag(scanlineLayer.ScanlineSettings.ActiveScanline, 0, True)

						.lvwProject_Layers_List.BeginUpdate()
						.lvwProject_Layers_List.Items.Clear()

						' Initialize runs on every layer, including hidden ones. Only layers with
						' IsUserVisible set get a row in the layers list.
						For Each layerItem As Types.Layers.BaseLayer In _active.Layers
							layerItem.Initialize()
							If layerItem.IsUserVisible Then
								layerItem.InitializeListViewItem(.lvwProject_Layers_List)
							End If
						Next

						.lvwProject_Layers_List.EndUpdate()

						' The first row is selected when at least one visible layer exists.
						If .lvwProject_Layers_List.Items.Count > 0 Then .lvwProject_Layers_List.Items(0).Select(False)

						SetSection_ForegroundHighlight()

						' Border styles are applied by setting Checked directly instead of through
						' PerformClick. A style with no matching case leaves the radios unchanged.
						Select Case CType(Layers.GetForegroundBorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderStyle
				Case VellaZa.Suite.Controls.GradientPanel.BorderFlags.None : .radForeground_Border_Styles_None.Checked = True
				Case VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleSolid : .radForeground_Border_Styles_SingleSolid.Checked = True
				Case VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleDotted : .radForeground_Border_Styles_SingleDotted.Checked = True
				Case VellaZa.Suite.Controls.GradientPanel.BorderFlags.SingleDash : .radForeground_Border_Styles_SingleDash.Checked = True
				Case VellaZa.Suite.Controls.GradientPanel.BorderFlags.Single3D : .radForeground_Border_Styles_Single3D.Checked = True
				Case VellaZa.Suite.Controls.GradientPanel.BorderFlags.DoubleSolid : .radForeground_Border_Styles_DoubleSolid.Checked = True

						End Select

						.labForeground_Border_Properties_StartColour.SwatchColor = CType(Layers.GetForegroundBorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderColor1
						.labForeground_Border_Properties_EndColour.SwatchColor = CType(Layers.GetForegroundBorderLayer.Settings, ForegroundBorderLayer.ForegroundBorderLayerSettings).BorderColor2

						Dim textLayer = Layers.GetTextLayer()

						' The list is cleared even when the document has no text layer, so the
						' previous document's items never carry over.
						.lvwText_Items_List.BeginUpdate()
						.lvwText_Items_List.Items.Clear()
						If textLayer IsNot Nothing Then
							For Each item In textLayer.TextSettings.TextItems
								item.Initialise(.lvwText_Items_List)
							Next

						End If
						.lvwText_Items_List.EndUpdate()

						SetSection_Images()
						' The section last selected in the document's session is reopened, and the
						' controls' borders, gradients and highlights are then refreshed from the
						' layers just loaded.
						Common.Gui.SelectSection(_active.Session.LastSelected_Section)
						Common.Gui.SetBordersWithinControls()
						Common.Gui.SetGradientsWithinControls()
						Common.Gui.SetHighlightsWithinControls()

					End With
				Else
					' With no document, the active layer is cleared. The Layers.Active setter then
					' disables the layer controls.
					Layers.Active = Nothing
				End If

				Common.Forms.Main.userFired = True

				' Drawing and thumbnail updates need a document, so a Nothing assignment stops
				' here with the controls already reset.
				If _active Is Nothing Then Exit Property
				_active.Draw()

				Scanlines.UpdateThumbnails()

			End Set
		End Property

		''' <summary>
		''' Copies size and information fields into their controls. NumericUpDown.Value throws if
		''' the width or height falls outside that control's Minimum and Maximum.
		''' </summary>
		Private Shared Sub SetSection_ProjectSettings()
			With Common.Forms.Main
				.numProject_Settings_Width.Value = _active.Metadata.Size.Width
				.numProject_Settings_Height.Value = _active.Metadata.Size.Height
				.txtProject_Settings_Information_Name.Text = _active.Information.Name
				.txtProject_Settings_Information_Website.Text = _active.Information.Website
				.txtProject_Settings_Information_Author.Text = _active.Information.Author
				.txtProject_Settings_Information_Email.Text = _active.Information.Email
				.txtProject_Settings_Information_Description.Text = _active.Information.Description

			End With
		End Sub

		Private Shared Sub SetSection_ForegroundHighlight()
			Dim highlightLayer As ForegroundHighlightLayer = Layers.GetForegroundHighlightLayer

			With Common.Forms.Main
				' Only the Half and HalfCurved styles have a button. Any other style leaves the
				' style radios as they were.
				Select Case highlightLayer.HighlightSettings.Style
				Case Types.Layers.ForegroundHighlightLayer.HighlightStyles.Half : .radForeground_Highlight_Styles_01.PerformClick()
				Case Types.Layers.ForegroundHighlightLayer.HighlightStyles.HalfCurved : .radForeground_Highlight_Styles_02.PerformClick()

				End Select

				Select Case highlightLayer.HighlightSettings.Direction
				Case Types.Layers.ForegroundHighlightLayer.HighlightDirection.Top : .radForeground_Highlight_Direction_Top.PerformClick()
				Case Types.Layers.ForegroundHighlightLayer.HighlightDirection.Bottom : .radForeground_Highlight_Direction_Bottom.PerformClick()
				Case Types.Layers.ForegroundHighlightLayer.HighlightDirection.Left : .radForeground_Highlight_Direction_Left.PerformClick()
				Case Types.Layers.ForegroundHighlightLayer.HighlightDirection.Right : .radForeground_Highlight_Direction_Right.PerformClick()

				End Select

				.labForeground_Highlight_Properties_StartColour.SwatchColor = highlightLayer.HighlightSettings.StartColor
				.labForeground_Highlight_Properties_EndColour.SwatchColor = highlightLayer.HighlightSettings.EndColor
				' Only the vertical component of the highlight's position offset is shown and
				' edited here.
				.numForeground_Highlight_Properties_Position.Value = highlightLayer.HighlightSettings.PositionOffset.Y
				.trkForeground_Highlight_Properties_StartAlpha.Value = highlightLayer.HighlightSettings.StartAlpha
				.trkForeground_Highlight_Properties_EndAlpha.Value = highlightLayer.HighlightSettings.EndAlpha
				.cboForeground_Highlight_Properties_GradientDirection.SelectItemByData(highlightLayer.HighlightSettings.GradientDirection, 0)
				' The lock icon shows whether the start and end alpha values are locked together.
				.picForeground_Highlight_Properties_StartEndAlpha_Lock.Image = If(highlightLayer.HighlightSettings.AlphaLocked, My.Resources.lock, My.Resources.lock_open)

			End With
		End Sub

		Private Shared Sub SetSection_Images()
			With Common.Forms.Main
				.lvwImages_Items_List.BeginUpdate()
				.lvwImages_Items_List.Items.Clear()

				Dim imagesLayer = Layers.GetImageLayer
				If imagesLayer IsNot Nothing Then
					' Each item is pointed back at its containing layer before Initialise adds it
					' to the images list.
					For Each i As ImageItem In imagesLayer.ImageSettings.Items
						i._parent = imagesLayer
						i.Initialise(.lvwImages_Items_List)
					Next
				End If

				.lvwImages_Items_List.EndUpdate()
			End With
		End Sub

		''' <summary>
		''' type is tested as bit flags, so one event can trigger several refreshes. For example,
		''' Color Or Border refreshes both gradients and borders. The document is redrawn whatever
		''' flags are set.
		''' </summary>
		Private Shared Sub Layer_LayerChangedEvent(layer As Types.Layers.BaseLayer, type As Types.LayerSettings.PropertyChangedTypes)
			If (type And Types.LayerSettings.PropertyChangedTypes.Color) = Types.LayerSettings.PropertyChangedTypes.Color Then Common.Gui.SetGradientsWithinControls()
			If (type And Types.LayerSettings.PropertyChangedTypes.Border) = Types.LayerSettings.PropertyChangedTypes.Border Then Common.Gui.SetBordersWithinControls()

			_active.Draw()
		End Sub

		''' <summary>
		''' Default settings are applied before assignment, because the Active setter immediately
		''' reads the layers to fill the form and then draws.
		''' </summary>
		Friend Shared Sub Create()
			Dim newDocument = Types.Document.Create
			newDocument.InitialiseDefaultSettings()
			Active = newDocument
		End Sub

		''' <summary>
		''' The caller's extension is always replaced to match the format. For example, "out.png"
		''' saved as Jpeg becomes "out.jpg" with good JPEG quality. The result is FreeImage's
		''' success flag for the bitmap of the active document, which must not be Nothing.
		''' </summary>
		Friend Shared Function SaveImageToFile(fileName As String, format As Types.Document.ImageFormats) As Boolean
			Dim flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.PNG_Z_BEST_COMPRESSION
			Dim extension As String = ""

			Select Case format

				Case Types.Document.ImageFormats.Png : flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.PNG_Z_BEST_COMPRESSION : extension = "png"
				Case Types.Document.ImageFormats.Jpeg : flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.JPEG_QUALITYGOOD : extension = "jpg"
				Case Types.Document.ImageFormats.Bitmap : flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.BMP_SAVE_RLE : extension = "bmp"

				Case Types.Document.ImageFormats.Tiff : flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.TIFF_DEFLATE : extension = "tif"
				Case Types.Document.ImageFormats.Exr : flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.EXR_PIZ : extension = "exr"
				Case Types.Document.ImageFormats.Pnm : flags = FreeImageAPI.FREE_IMAGE_SAVE_FLAGS.PNM_SAVE_ASCII : extension = "pnm"

			End Select

			fileName = IO.Path.ChangeExtension(fileName, extension)
			Return FreeImageAPI.FreeImage.SaveBitmap(Active.ImageData.Bitmap, fileName, flags)
		End Function

		Friend Shared Function SaveImageToClipboard() As Boolean
			' Copies the active document's rendered bitmap to the clipboard and returns the
			' clipboard helper's result.
			Return VellaZa.Suite.FileSystem.Clipboard.SetImage(Active.ImageData.Bitmap, 4)
		End Function

	End Class

	Class Highlights

	End Class

	Class Images
		''' <summary>
		''' Backing field for ActiveItem. The setter also refreshes the image item controls.
		''' </summary>
		Private Shared _activeItem As ImageItem

		Friend Shared Property ActiveItem As ImageItem
			Get
				Return _activeItem
			End Get
			Set(value As ImageItem)
				_activeItem = value
				With Common.Forms.Main
					.userFired = False
					' Every label, numeric box, trackbar and the Remove button follow one flag:
					' enabled only while an item is selected.
					Dim enableState = _activeItem IsNot Nothing

					.labImages_Items_PositionX.Enabled = enableState
					.labImages_Items_PositionY.Enabled = enableState
					.labImages_Items_Width.Enabled = enableState
					.labImages_Items_Height.Enabled = enableState
					.labImages_Items_Rotation.Enabled = enableState
					.labImages_Items_Opacity.Enabled = enableState
					.numImages_Items_PositionX.Enabled = enableState
					.numImages_Items_PositionY.Enabled = enableState
					.numImages_Items_Width.Enabled = enableState
					.numImages_Items_Height.Enabled = enableState
					.numImages_Items_Rotation.Enabled = enableState
					.numImages_Items_Opacity.Enabled = enableState
					.trkImages_Items_PositionX.Enabled = enableState
					.trkImages_Items_PositionY.Enabled = enableState
					.trkImages_Items_Width.Enabled = enableState
					.trkImages_Items_Height.Enabled = enableState
					.trkImages_Items_Rotation.Enabled = enableState
					.trkImages_Items_Opacity.Enabled = enableState
					.cmdImages_Items_List_Remove.Enabled = enableState

					If enableState Then
						' Position bounds span the document size plus two item sizes on each side.
						' A 400-wide document and a 50-wide item give -500 to 500. Bounds are
						' fixed when the item is selected and are not recomputed while it is
						' edited.
						.trkImages_Items_PositionX.Reset(-(Document.Active.Metadata.Size.Width + _activeItem.Width * 2), _
													 Document.Active.Metadata.Size.Width + _activeItem.Width * 2, _
													 _activeItem.X, .numImages_Items_PositionX)
						.trkImages_Items_PositionY.Reset(-(Document.Active.Metadata.Size.Height + _activeItem.Height * 2), _
													 Document.Active.Metadata.Size.Height + _activeItem.Height * 2, _
													 _activeItem.Y, .numImages_Items_PositionY)
						' Size bounds are four times the current size either way. A width of 50
						' gives -200 to 200, and a zero width collapses both bounds to 0.
						.trkImages_Items_Width.Reset(-_activeItem.Width * 4, _
													 _activeItem.Width * 4, _
													 _activeItem.Width, .numImages_Items_Width)
						.trkImages_Items_Height.Reset(-_activeItem.Height * 4, _
													 _activeItem.Height * 4, _
													 _activeItem.Height, .numImages_Items_Height)
						' Opacity is ranged 0 to 100, and rotation 0 to 360 after conversion to an
						' integer.
						.trkImages_Items_Opacity.Reset(0, 100, _activeItem.Opacity, .numImages_Items_Opacity)
						.trkImages_Items_Rotation.Reset(0, 360, CInt(_activeItem.Rotation), .numImages_Items_Rotation)
					End If

					.userFired = True
				End With
			End Set
		End Property
	End Class

	<XmlType("Project.Layers")>
	Friend Class Layers
		''' <summary>
		''' Backing field for Layers.Active. Document.Active sets it to Nothing when no document is
		''' open.
		''' </summary>
		Private Shared _active As Types.Layers.BaseLayer

		Friend Shared Property Active As Types.Layers.BaseLayer
			Get
				Return _active
			End Get
			Set(value As Types.Layers.BaseLayer)
				' Every layer control is enabled only while a layer is selected, and userFired
				' stays False while their values are written.
				_active = value
				With Common.Forms.Main
					.userFired = False

					.labProject_Layers_Opacity.Enabled = _active IsNot Nothing
					.trkProject_Layers_Opacity.Enabled = _active IsNot Nothing
					.labProject_Layers_Quality.Enabled = _active IsNot Nothing
					.cboProject_Layers_Quality.Enabled = _active IsNot Nothing
					.trkProject_Layers_Opacity.Enabled = _active IsNot Nothing
					.chkProject_Layers_FiltersAndEffects_Greyscale.Enabled = _active IsNot Nothing
					.chkProject_Layers_FiltersAndEffects_Blur.Enabled = _active IsNot Nothing

					' Opacity is stored as a fraction and shown as a percentage, so 0.75 becomes
					' 75. With no layer selected the trackbar is set to 1.
					.trkProject_Layers_Opacity.Value = CInt(If(_active IsNot Nothing, _active.Settings.Opacity * 100, 1))
					.chkProject_Layers_FiltersAndEffects_Greyscale.Checked = If(_active IsNot Nothing, _active.Settings.GreyscaleEnabled, False)
					.chkProject_Layers_FiltersAndEffects_Blur.Checked = If(_active IsNot Nothing, _active.Settings.BlurEnabled, False)

					' Quality is selected only when a layer exists. Otherwise the combo box keeps
					' its last selection, disabled.
					If _active IsNot Nothing Then
						.cboProject_Layers_Quality.SelectItemByData(_active.Settings.Quality, -1)
					End If

					.userFired = True
				End With
			End Set
		End Property

		''' <summary>
		''' Each lookup scans the active document's layers in order and returns the first one of the
		''' requested type, TypeOf matching subclasses too. It returns Nothing when there is no
		''' document or no such layer.
		''' </summary>
		Friend Shared Function GetBackgroundBackdropLayer() As BackgroundBackdropLayer
			If Document.Active IsNot Nothing Then
				For Each layer As Types.Layers.BaseLayer In Document.Active.Layers
					If TypeOf layer Is BackgroundBackdropLayer Then Return CType(layer, BackgroundBackdropLayer)
				Next
			End If

			Return Nothing
		End Function

		''' <summary>
		''' Document.Active checks this result for Nothing before use, so a document may omit its
		''' scanline layer.
		''' </summary>
		Friend Shared Function GetBackgroundScanlineLayer() As BackgroundScanlineLayer
			If Document.Active IsNot Nothing Then
				For Each layer As Types.Layers.BaseLayer In Document.Active.Layers
					If TypeOf layer Is BackgroundScanlineLayer Then Return CType(layer, BackgroundScanlineLayer)
				Next
			End If

			Return Nothing
		End Function


		''' <summary>
		''' SetSection_ForegroundHighlight reads this result's settings without a Nothing check.
		''' </summary>
		Friend Shared Function GetForegroundHighlightLayer() As ForegroundHighlightLayer
			If Document.Active IsNot Nothing Then
				For Each layer As Types.Layers.BaseLayer In Document.Active.Layers
					If TypeOf layer Is ForegroundHighlightLayer Then Return CType(layer, ForegroundHighlightLayer)
				Next
			End If

			Return Nothing
		End Function

		Friend Shared Function GetForegroundBorderLayer() As ForegroundBorderLayer
			If Document.Active IsNot Nothing Then
				For Each layer As Types.Layers.BaseLayer In Document.Active.Layers
					If TypeOf layer Is ForegroundBorderLayer Then Return CType(layer, ForegroundBorderLayer)
				Next
			End If

			Return Nothing
		End Function

		''' <summary>
		''' Both SetSection_Images and ActiveItem handling expect image items to live in the first
		''' ImageLayer found here.
		''' </summary>
		Friend Shared Function GetImageLayer() As ImageLayer
			If Document.Active IsNot Nothing Then
				For Each layer As Types.Layers.BaseLayer In Document.Active.Layers
					If TypeOf layer Is ImageLayer Then Return CType(layer, ImageLayer)
				Next
			End If

			Return Nothing
		End Function

		''' <summary>
		''' Document.Active checks this result for Nothing and leaves the text list empty when no
		''' text layer exists.
		''' </summary>
		Friend Shared Function GetTextLayer() As TextLayer
			If Document.Active IsNot Nothing Then
				For Each layer As Types.Layers.BaseLayer In Document.Active.Layers
					If TypeOf layer Is TextLayer Then Return CType(layer, TextLayer)
				Next
			End If

			Return Nothing
		End Function

	End Class

End Namespace
