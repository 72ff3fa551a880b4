' Stand-in for the maker's VellaZa.Suite.Controls library (not in this repository): ListView, a Windows
' Forms ListView with groups by name, moving the selected item up and down, and selection by tag.
Imports System.Drawing
Imports System.Windows.Forms

Namespace VellaZa.Suite.Controls

    Public Class ListView
        Inherits System.Windows.Forms.ListView

        ''' <summary>The state asked of the groups' headers (the Windows list-view group state values).</summary>
        <Flags()>
        Public Enum ListViewGroupState
            HeaderExpanded = 0
            Collapsible = 8
        End Enum

        ''' <summary>The item that was moved and the index it now has.</summary>
        Public Class MoveItemData
            Public ReadOnly Property ListViewItem As ListViewItem
            Public ReadOnly Property NewIndex As Integer

            Public Sub New(ByVal listViewItem As ListViewItem, ByVal newIndex As Integer)
                Me.ListViewItem = listViewItem
                Me.NewIndex = newIndex
            End Sub
        End Class

        Private _alternateLineColor As Color = Color.Empty

        ''' <summary>Back colour given to every second row when set (applied to the rows present).</summary>
        Public Property AlternateLineColor As Color
            Get
                Return _alternateLineColor
            End Get
            Set(ByVal value As Color)
                _alternateLineColor = value
                If value.IsEmpty Then Return
                For Each item As ListViewItem In Me.Items
                    If item.Index Mod 2 = 1 Then item.BackColor = value
                Next
            End Set
        End Property

        ''' <summary>
        ''' Windows Forms on .NET Framework and Mono draw group headers without a collapse button, so the
        ''' state asked of the group headers is not used.
        ''' </summary>
        Public Sub SetGroupState(ByVal state As ListViewGroupState)
        End Sub

        ''' <summary>The group whose header is name, added first if there is none.</summary>
        Public Function GetOrCreateGroup(ByVal name As String) As ListViewGroup
            For Each group As ListViewGroup In Me.Groups
                If group.Header = name Then Return group
            Next
            Return Me.Groups.Add(name, name)
        End Function

        ''' <summary>Moves the selected item one row up; Nothing when nothing is selected or it is first.</summary>
        Public Function MoveItemUp() As MoveItemData
            Return Me.MoveSelectedItem(-1)
        End Function

        ''' <summary>Moves the selected item one row down; Nothing when nothing is selected or it is last.</summary>
        Public Function MoveItemDown() As MoveItemData
            Return Me.MoveSelectedItem(1)
        End Function

        Private Function MoveSelectedItem(ByVal offset As Integer) As MoveItemData
            If Me.SelectedItems.Count = 0 Then Return Nothing
            Dim item As ListViewItem = Me.SelectedItems(0)
            Dim index As Integer = item.Index
            Dim newIndex As Integer = index + offset
            If newIndex < 0 OrElse newIndex >= Me.Items.Count Then Return Nothing
            Dim group As ListViewGroup = item.Group
            Me.BeginUpdate()
            Me.Items.RemoveAt(index)
            Me.Items.Insert(newIndex, item)
            If group IsNot Nothing Then item.Group = group
            Me.EndUpdate()
            item.Selected = True
            item.Focused = True
            If Not Me.ClientRectangle.Contains(item.Bounds) Then item.EnsureVisible()
            Return New MoveItemData(item, newIndex)
        End Function

        ''' <summary>
        ''' Enables the up (and top) button when the selected item can move up and the down (and bottom)
        ''' button when it can move down; any button may be Nothing.
        ''' </summary>
        Public Sub MoveItemArrowsUpdate(ByVal upButton As Control, ByVal downButton As Control, ByVal topButton As Control, ByVal bottomButton As Control)
            Dim index As Integer = If(Me.SelectedItems.Count > 0, Me.SelectedItems(0).Index, -1)
            Dim canUp As Boolean = index > 0
            Dim canDown As Boolean = index >= 0 AndAlso index < Me.Items.Count - 1
            If upButton IsNot Nothing Then upButton.Enabled = canUp
            If topButton IsNot Nothing Then topButton.Enabled = canUp
            If downButton IsNot Nothing Then downButton.Enabled = canDown
            If bottomButton IsNot Nothing Then bottomButton.Enabled = canDown
        End Sub

        ''' <summary>
        ''' Selects the first item whose Tag equals tag, or else the item at defaultIndex (if there is one),
        ''' and scrolls it into view when ensureVisible is set.
        ''' </summary>
        Public Sub SelectItemByTag(ByVal tag As Object, ByVal defaultIndex As Integer, ByVal ensureVisible As Boolean)
            Dim found As ListViewItem = Nothing
            For Each item As ListViewItem In Me.Items
                If Object.Equals(item.Tag, tag) Then
                    found = item
                    Exit For
                End If
            Next
            If found Is Nothing AndAlso defaultIndex >= 0 AndAlso defaultIndex < Me.Items.Count Then found = Me.Items(defaultIndex)
            If found Is Nothing Then Return
            Me.SelectedItems.Clear()
            found.Selected = True
            found.Focused = True
            If ensureVisible Then found.EnsureVisible()
        End Sub

    End Class

End Namespace
