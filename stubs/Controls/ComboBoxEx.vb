' Stand-in for the maker's VellaZa.Suite.Controls library (not in this repository): ComboBoxEx, an
' owner-drawn combo box whose items carry an image, a subtitle, a key and data, with separator rows.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Namespace VellaZa.Suite.Controls

    Public Class ComboBoxEx
        Inherits ComboBox

#Region " Item types "

        ''' <summary>What every row holds: its text, image, text colour and the caller's data.</summary>
        Public MustInherit Class ComboBoxExBaseItem
            Public Property Text As String
            Public Property Image As Image
            ''' <summary>The text colour; Color.Empty for the combo box's own.</summary>
            Public Property ForeColor As Color = Color.Empty
            Public Property Data As Object

            Public Overrides Function ToString() As String
                Return Me.Text
            End Function
        End Class

        ''' <summary>A selectable row; TextSubtitle is drawn at its right.</summary>
        Public Class ComboBoxExItem
            Inherits ComboBoxExBaseItem

            Public Property TextSubtitle As String
            Public Property Key As String

            Public Sub New(ByVal text As String)
                Me.Text = text
            End Sub

            Public Sub New(ByVal text As String, ByVal image As Image, ByVal key As String)
                Me.Text = text
                Me.Image = image
                Me.Key = key
            End Sub
        End Class

        ''' <summary>A header row that cannot be selected, drawn with a line unless SuppressLine is set.</summary>
        Public Class ComboBoxExItemSeparator
            Inherits ComboBoxExBaseItem

            Public Property SuppressLine As Boolean

            Public Sub New(ByVal header As String)
                Me.Text = header
            End Sub

            Public Sub New(ByVal header As String, ByVal image As Image)
                Me.Text = header
                Me.Image = image
            End Sub
        End Class

        Public Class SelectedItemChangedEventArgs
            Inherits EventArgs

            Public ReadOnly Property NewItem As ComboBoxExBaseItem

            Public Sub New(ByVal newItem As ComboBoxExBaseItem)
                Me.NewItem = newItem
            End Sub
        End Class

        ''' <summary>The rows of a ComboBoxEx.</summary>
        Public Class ItemCollection
            Implements IEnumerable

            Private ReadOnly _owner As ComboBoxEx

            Friend Sub New(ByVal owner As ComboBoxEx)
                _owner = owner
            End Sub

            ''' <summary>Adds a row showing text whose Key is key.</summary>
            Public Function Add(ByVal text As String, ByVal key As String, ByVal image As Image) As ComboBoxExItem
                Dim item As New ComboBoxExItem(text, image, key)
                Me.Add(item)
                Return item
            End Function

            ''' <summary>Adds a row showing text whose Data is data.</summary>
            Public Function Add(ByVal data As Object, ByVal text As String, ByVal image As Image) As ComboBoxExItem
                Dim item As New ComboBoxExItem(text, image, Nothing) With {.Data = data}
                Me.Add(item)
                Return item
            End Function

            Public Function Add(ByVal item As ComboBoxExBaseItem) As Integer
                Return _owner.BaseItems.Add(item)
            End Function

            Public Sub Clear()
                _owner.BaseItems.Clear()
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return _owner.BaseItems.Count
                End Get
            End Property

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return _owner.BaseItems.GetEnumerator()
            End Function
        End Class

#End Region

        Public Enum ComboBoxStyles
            DropDown
            DropDownList
        End Enum

        Public Event SelectedItemChanged(ByVal sender As Object, ByVal e As SelectedItemChangedEventArgs)

        Private ReadOnly _items As ItemCollection
        Private _dropDownBackStartColor As Color = SystemColors.Window
        Private _dropDownBackEndColor As Color = SystemColors.Window
        Private _highlightOverrideColor As Color = Color.Empty
        Private _lastIndex As Integer = -1

        Public Sub New()
            MyBase.New()
            _items = New ItemCollection(Me)
            Me.DrawMode = DrawMode.OwnerDrawVariable
            Me.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        End Sub

        ''' <summary>A transparent image of the given size, to keep rows without an image aligned.</summary>
        Public Shared Function GetTransparentImageBySize(ByVal width As Integer, ByVal height As Integer) As Image
            Return New Bitmap(width, height, PixelFormat.Format32bppArgb)
        End Function

#Region " Properties "

        Public Shadows ReadOnly Property Items As ItemCollection
            Get
                Return _items
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        ''' <summary>DropDownStyle under another name.</summary>
        Public Property ComboBoxStyle As ComboBoxStyles
            Get
                Return If(Me.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, ComboBoxStyles.DropDownList, ComboBoxStyles.DropDown)
            End Get
            Set(ByVal value As ComboBoxStyles)
                Me.DropDownStyle = If(value = ComboBoxStyles.DropDownList, System.Windows.Forms.ComboBoxStyle.DropDownList, System.Windows.Forms.ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>Left colour of the gradient behind the rows of the open list.</summary>
        Public Property DropDownBackStartColor As Color
            Get
                Return _dropDownBackStartColor
            End Get
            Set(ByVal value As Color)
                _dropDownBackStartColor = value
            End Set
        End Property

        ''' <summary>Right colour of the gradient behind the rows of the open list.</summary>
        Public Property DropDownBackEndColor As Color
            Get
                Return _dropDownBackEndColor
            End Get
            Set(ByVal value As Color)
                _dropDownBackEndColor = value
            End Set
        End Property

        ''' <summary>The selected row's colour; Color.Empty for the system highlight colour.</summary>
        Public Property HighlightOverrideColor As Color
            Get
                Return _highlightOverrideColor
            End Get
            Set(ByVal value As Color)
                _highlightOverrideColor = value
                Me.Invalidate()
            End Set
        End Property

#End Region

        ''' <summary>Selects the first row whose Data equals data, or else the row at defaultIndex (-1: none).</summary>
        Public Sub SelectItemByData(ByVal data As Object, ByVal defaultIndex As Integer)
            For i As Integer = 0 To MyBase.Items.Count - 1
                Dim item As ComboBoxExBaseItem = TryCast(MyBase.Items(i), ComboBoxExBaseItem)
                If item IsNot Nothing AndAlso Object.Equals(item.Data, data) Then
                    Me.SelectedIndex = i
                    Return
                End If
            Next
            Me.SelectedIndex = If(defaultIndex < MyBase.Items.Count, defaultIndex, -1)
        End Sub

        ''' <summary>
        ''' A separator row is never left selected: the selection moves on to the nearest item in the
        ''' direction it was moving. Each change to an item raises SelectedItemChanged with the new item.
        ''' </summary>
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            Dim index As Integer = Me.SelectedIndex
            If index >= 0 AndAlso TypeOf MyBase.Items(index) Is ComboBoxExItemSeparator Then
                Dim stepBy As Integer = If(index >= _lastIndex, 1, -1)
                Dim target As Integer = Me.FindSelectable(index, stepBy)
                If target < 0 Then target = Me.FindSelectable(index, -stepBy)
                Me.SelectedIndex = target
                Return
            End If
            _lastIndex = index
            MyBase.OnSelectedIndexChanged(e)
            If index >= 0 Then RaiseEvent SelectedItemChanged(Me, New SelectedItemChangedEventArgs(TryCast(Me.SelectedItem, ComboBoxExBaseItem)))
        End Sub

        Private Function FindSelectable(ByVal from As Integer, ByVal stepBy As Integer) As Integer
            Dim i As Integer = from + stepBy
            While i >= 0 AndAlso i < MyBase.Items.Count
                If Not TypeOf MyBase.Items(i) Is ComboBoxExItemSeparator Then Return i
                i += stepBy
            End While
            Return -1
        End Function

#Region " Owner drawing "

        Protected Overrides Sub OnMeasureItem(ByVal e As MeasureItemEventArgs)
            MyBase.OnMeasureItem(e)
            Dim item As ComboBoxExBaseItem = If(e.Index >= 0 AndAlso e.Index < MyBase.Items.Count, TryCast(MyBase.Items(e.Index), ComboBoxExBaseItem), Nothing)
            Dim imageHeight As Integer = If(item IsNot Nothing AndAlso item.Image IsNot Nothing, item.Image.Height, 0)
            e.ItemHeight = Math.Max(imageHeight, Me.Font.Height) + If(TypeOf item Is ComboBoxExItemSeparator, 8, 4)
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            Dim g As Graphics = e.Graphics
            Dim bounds As Rectangle = e.Bounds
            Dim item As ComboBoxExBaseItem = If(e.Index >= 0 AndAlso e.Index < MyBase.Items.Count, TryCast(MyBase.Items(e.Index), ComboBoxExBaseItem), Nothing)
            Dim separator As ComboBoxExItemSeparator = TryCast(item, ComboBoxExItemSeparator)
            Dim inEdit As Boolean = (e.State And DrawItemState.ComboBoxEdit) <> 0
            Dim selected As Boolean = (e.State And DrawItemState.Selected) <> 0 AndAlso separator Is Nothing

            ' Background: highlight, the edit box's own colour, or the list gradient.
            If selected Then
                Using b As New SolidBrush(If(_highlightOverrideColor.IsEmpty, SystemColors.Highlight, _highlightOverrideColor))
                    g.FillRectangle(b, bounds)
                End Using
            ElseIf inEdit OrElse bounds.Width <= 0 OrElse bounds.Height <= 0 Then
                Using b As New SolidBrush(Me.BackColor)
                    g.FillRectangle(b, bounds)
                End Using
            Else
                Using b As New LinearGradientBrush(bounds, _dropDownBackStartColor, _dropDownBackEndColor, LinearGradientMode.Horizontal)
                    g.FillRectangle(b, bounds)
                End Using
            End If
            If item Is Nothing Then Return

            Dim left As Integer = bounds.Left + 2
            If item.Image IsNot Nothing Then
                g.DrawImage(item.Image, left, bounds.Top + (bounds.Height - item.Image.Height) \ 2, item.Image.Width, item.Image.Height)
                left += item.Image.Width + 4
            End If

            Dim textColor As Color = If(selected, SystemColors.HighlightText, If(item.ForeColor.IsEmpty, If(separator IsNot Nothing, SystemColors.GrayText, Me.ForeColor), item.ForeColor))
            Dim text As String = If(item.Text, "").Replace("&&", "&")
            Dim flags As TextFormatFlags = TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            Dim textRect As New Rectangle(left, bounds.Top, Math.Max(0, bounds.Right - left - 2), bounds.Height)

            If separator IsNot Nothing Then
                Using headerFont As New Font(Me.Font, FontStyle.Bold)
                    TextRenderer.DrawText(g, text, headerFont, textRect, textColor, flags)
                    If Not separator.SuppressLine Then
                        Dim lineLeft As Integer = left + TextRenderer.MeasureText(g, text, headerFont, textRect.Size, flags).Width + 4
                        Dim y As Integer = bounds.Top + bounds.Height \ 2
                        Using pen As New Pen(SystemColors.ControlDark)
                            If lineLeft < bounds.Right - 2 Then g.DrawLine(pen, lineLeft, y, bounds.Right - 2, y)
                        End Using
                    End If
                End Using
                Return
            End If

            TextRenderer.DrawText(g, text, Me.Font, textRect, textColor, flags)
            Dim subtitle As String = If(TryCast(item, ComboBoxExItem)?.TextSubtitle, "")
            If subtitle.Length > 0 AndAlso Not inEdit Then
                TextRenderer.DrawText(g, subtitle, Me.Font, textRect, If(selected, SystemColors.HighlightText, SystemColors.GrayText), flags Or TextFormatFlags.Right)
            End If
        End Sub

#End Region

    End Class

End Namespace
