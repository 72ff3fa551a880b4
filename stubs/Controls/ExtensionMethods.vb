' Stand-in for the maker's VellaZa.Suite.Controls library (not in this repository): the extension
' methods the programs call on text boxes, list-view items, track bars and forms.
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Namespace VellaZa.Suite.Controls.ExtensionMethods

    Public Module TextBoxExtensions

        Private Const CueBannerName As String = "cueBanner"

        ''' <summary>
        ''' Shows cueText in grey inside the text box while it is empty and has no focus (drawn by a label
        ''' inside the box, so it needs no native edit control).
        ''' </summary>
        <Extension()>
        Public Sub SetCueBanner(ByVal textBox As TextBox, ByVal cueText As String)
            Dim cue As Label = TryCast(textBox.Controls(CueBannerName), Label)
            If cue Is Nothing Then
                cue = New Label() With {
                    .Name = CueBannerName,
                    .AutoSize = False,
                    .Location = New Point(1, 1),
                    .Size = New Size(Math.Max(0, textBox.ClientSize.Width - 2), Math.Max(0, textBox.ClientSize.Height - 2)),
                    .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right,
                    .ForeColor = SystemColors.GrayText,
                    .BackColor = textBox.BackColor,
                    .Font = textBox.Font,
                    .Cursor = Cursors.IBeam
                }
                Dim update As EventHandler = Sub(s, e) cue.Visible = textBox.TextLength = 0 AndAlso Not textBox.Focused
                AddHandler cue.Click, Sub(s, e) textBox.Focus()
                AddHandler textBox.TextChanged, update
                AddHandler textBox.GotFocus, update
                AddHandler textBox.LostFocus, update
                textBox.Controls.Add(cue)
            End If
            cue.Text = cueText
            cue.Visible = textBox.TextLength = 0 AndAlso Not textBox.Focused
        End Sub

    End Module

    Public Module ListViewItemExtensions

        ''' <summary>
        ''' Selects and focuses the item and scrolls it into view; unless keepOtherSelections is set the
        ''' list's other items are deselected first.
        ''' </summary>
        <Extension()>
        Public Sub [Select](ByVal item As ListViewItem, ByVal keepOtherSelections As Boolean)
            If Not keepOtherSelections AndAlso item.ListView IsNot Nothing Then
                For Each other As ListViewItem In item.ListView.SelectedItems.Cast(Of ListViewItem)().ToArray()
                    If other IsNot item Then other.Selected = False
                Next
            End If
            item.Selected = True
            item.Focused = True
            If item.ListView IsNot Nothing Then item.EnsureVisible()
        End Sub

    End Module

    Public Module TrackBarExtensions

        ''' <summary>
        ''' Gives the track bar, and the number box paired with it (if any), the range minimum to maximum
        ''' and the value (kept inside the range).
        ''' </summary>
        <Extension()>
        Public Sub Reset(ByVal trackBar As TrackBar, ByVal minimum As Integer, ByVal maximum As Integer, ByVal value As Integer, ByVal numericUpDown As NumericUpDown)
            Dim clamped As Integer = Math.Min(Math.Max(value, minimum), maximum)
            trackBar.SetRange(minimum, maximum)
            trackBar.Value = clamped
            If numericUpDown IsNot Nothing Then
                numericUpDown.Minimum = minimum
                numericUpDown.Maximum = maximum
                numericUpDown.Value = clamped
            End If
        End Sub

    End Module

    Public Module FormExtensions

        ''' <summary>
        ''' Keeps the window at the bottom of the window stack, behind other windows: it is sent back now
        ''' and again whenever it is activated, until UnpinFromDesktop.
        ''' </summary>
        <Extension()>
        Public Sub PinToDesktop(ByVal form As Form)
            RemoveHandler form.Activated, AddressOf PinnedForm_Activated
            AddHandler form.Activated, AddressOf PinnedForm_Activated
            form.TopMost = False
            form.SendToBack()
        End Sub

        ''' <summary>Releases a window kept at the bottom by PinToDesktop.</summary>
        <Extension()>
        Public Sub UnpinFromDesktop(ByVal form As Form)
            RemoveHandler form.Activated, AddressOf PinnedForm_Activated
        End Sub

        Private Sub PinnedForm_Activated(ByVal sender As Object, ByVal e As EventArgs)
            DirectCast(sender, Form).SendToBack()
        End Sub

    End Module

End Namespace
