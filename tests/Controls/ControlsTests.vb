Imports System.Drawing.Drawing2D
Imports VellaZa.Suite.Controls
Imports VzListView = VellaZa.Suite.Controls.ListView

Namespace Controls

    ''' <summary>The rules of the Controls stand-ins that the programs' list, picker and swatch jobs rest on.</summary>
    Public Class ControlsTests

        <Fact>
        Public Sub ListViewMovesTheSelectedItemAndRefusesAtTheEnds()
            Using form As New Form(), list As New VzListView() With {.View = View.Details, .MultiSelect = False}
                list.Columns.Add("Name", 80)
                form.Controls.Add(list)
                form.Show()
                list.Items.AddRange({New ListViewItem("A"), New ListViewItem("B"), New ListViewItem("C")})
                Assert.Null(list.MoveItemUp())
                list.Items(0).Selected = True
                Assert.Null(list.MoveItemUp())
                Dim moved = list.MoveItemDown()
                Assert.Equal(1, moved.NewIndex)
                Assert.Same(moved.ListViewItem, list.Items(1))
                Assert.Equal(2, list.MoveItemDown().NewIndex)
                Assert.Null(list.MoveItemDown())
                Assert.Equal(1, list.MoveItemUp().NewIndex)
                Assert.Equal({"B", "A", "C"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                Assert.True(list.Items(1).Selected)
            End Using
        End Sub

        <Fact>
        Public Sub ComboBoxExKeysDataSeparatorsAndSelectedItemChanged()
            Using form As New Form(), combo As New ComboBoxEx()
                form.Controls.Add(combo)
                form.Show()
                combo.Items.Add("<built-in viewer>", "BUILTIN", Nothing)
                combo.Items.Add(New ComboBoxEx.ComboBoxExItemSeparator("Directions"))
                combo.Items.Add(LinearGradientMode.Vertical, "Vertical", Nothing)
                Dim raised As ComboBoxEx.ComboBoxExBaseItem = Nothing
                AddHandler combo.SelectedItemChanged, Sub(s, e) raised = e.NewItem

                combo.SelectedIndex = 0
                Assert.Equal("BUILTIN", DirectCast(combo.SelectedItem, ComboBoxEx.ComboBoxExItem).Key)
                Assert.Same(combo.Items(0), raised)
                combo.SelectedIndex = 1
                Assert.Equal(2, combo.SelectedIndex)
                combo.SelectItemByData(LinearGradientMode.Horizontal, 0)
                Assert.Equal(0, combo.SelectedIndex)
                combo.SelectItemByData(LinearGradientMode.Vertical, 0)
                Assert.Equal(LinearGradientMode.Vertical, raised.Data)
            End Using
        End Sub

        <Fact>
        Public Sub SimpleLabelSwapsColours()
            Using first As New SimpleLabel() With {.SwatchColor = Color.Red}, second As New SimpleLabel() With {.SwatchColor = Color.Blue}
                first.SwapColorsWith(second)
                Assert.Equal(Color.Blue, first.SwatchColor)
                Assert.Equal(Color.Red, second.SwatchColor)
            End Using
        End Sub

        <Fact>
        Public Sub GradientPanelPaintsFromStartToEndColour()
            Using panel As New GradientPanel() With {.Size = New Size(100, 20), .StartColor = Color.Red, .EndColor = Color.Blue, .GradientDirection = LinearGradientMode.Horizontal},
                  bitmap As New Bitmap(100, 20)
                panel.DrawToBitmap(bitmap, New Rectangle(0, 0, 100, 20))
                Dim left = bitmap.GetPixel(1, 10), right = bitmap.GetPixel(98, 10)
                Assert.True(left.R > 230 AndAlso left.B < 25, left.ToString())
                Assert.True(right.B > 230 AndAlso right.R < 25, right.ToString())
            End Using
        End Sub

    End Class

End Namespace
