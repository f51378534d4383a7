' Stand-in for the commercial ComponentOwl Better ListView control: a WinForms ListView with just
' the members this project uses, and drag-and-drop item reordering.
Imports System.ComponentModel

Namespace ComponentOwl.BetterListView
    Public Enum BetterListViewHideSelectionMode : KeepSelection : End Enum
    Public Enum BetterListViewScrollBarDisplayMode : AlwaysShowing : End Enum
    Public Enum BetterListViewItemReorderMode : Disabled : Enabled : End Enum
    Public Class BetterListViewColumnHeader : Inherits ColumnHeader : End Class

    Public Class BetterListViewItemReorderEventArgs
        Inherits EventArgs
        Public ReadOnly Item As ListViewItem, NewIndex As Integer
        Public Sub New(item As ListViewItem, newIndex As Integer)
            Me.Item = item
            Me.NewIndex = newIndex
        End Sub
    End Class

    Public Class BetterListView
        Inherits ListView
        Implements ISupportInitialize
        Public Property AllowDrag As Boolean
        Public Property ItemReorderMode As BetterListViewItemReorderMode
        Public BackgroundImageAlignment As ContentAlignment, BackgroundImageOpacity As Byte, GridColor As Color
        Public HideSelectionMode As BetterListViewHideSelectionMode, ScrollBarDisplayMode As BetterListViewScrollBarDisplayMode
        Public Event ItemReorder As EventHandler(Of BetterListViewItemReorderEventArgs)

        Public Sub New()
            View = System.Windows.Forms.View.Details
            FullRowSelect = True
            HideSelection = False
            AllowDrop = True
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Without columns a Details view shows no text: give it one column and no header.
        Protected Overrides Sub CreateHandle()
            If Columns.Count = 0 Then
                Columns.Add("", Math.Max(60, Width - 25))
                HeaderStyle = ColumnHeaderStyle.None
            End If
            MyBase.CreateHandle()
        End Sub

        Protected Overrides Sub OnItemDrag(e As ItemDragEventArgs)
            MyBase.OnItemDrag(e)
            If AllowDrag AndAlso ItemReorderMode = BetterListViewItemReorderMode.Enabled Then DoDragDrop(e.Item, DragDropEffects.Move)
        End Sub

        ' The item of this list that is dragged, if reordering is on.
        Private Function Dragged(e As DragEventArgs) As ListViewItem
            Dim item As ListViewItem = TryCast(e.Data?.GetData(GetType(ListViewItem)), ListViewItem)
            Return If(AllowDrag AndAlso ItemReorderMode = BetterListViewItemReorderMode.Enabled AndAlso item?.ListView Is Me, item, Nothing)
        End Function

        Protected Overrides Sub OnDragOver(drgevent As DragEventArgs)
            MyBase.OnDragOver(drgevent)
            If Dragged(drgevent) IsNot Nothing Then drgevent.Effect = DragDropEffects.Move
        End Sub

        ' The item takes the index of the item at the drop point (X/Y are screen coordinates);
        ' below the last item means the end.
        Protected Overrides Sub OnDragDrop(drgevent As DragEventArgs)
            MyBase.OnDragDrop(drgevent)
            Dim item As ListViewItem = Dragged(drgevent)
            If item Is Nothing Then Return
            Dim p As Point = PointToClient(New Point(drgevent.X, drgevent.Y))
            Dim target As ListViewItem = GetItemAt(p.X, p.Y)
            Dim index As Integer = If(target Is Nothing, Items.Count - 1, target.Index)
            If index = item.Index Then Return
            item.Remove()
            Items.Insert(index, item)
            RaiseEvent ItemReorder(Me, New BetterListViewItemReorderEventArgs(item, index))
        End Sub
    End Class
End Namespace
