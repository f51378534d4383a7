' Stand-in for the commercial ComponentOwl Better ListView control: a WinForms ListView with just
' the members this project uses, and drag-and-drop item reordering.
Namespace ComponentOwl.BetterListView
    Public Enum BetterListViewHideSelectionMode : KeepSelection : End Enum
    Public Enum BetterListViewScrollBarDisplayMode : AlwaysShowing : End Enum
    Public Enum BetterListViewItemReorderMode : Disabled : Enabled : End Enum

    Public Class BetterListViewColumnHeader : Inherits ColumnHeader : End Class

    Public Class BetterListViewItemReorderEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As ListViewItem
        Public ReadOnly Property NewIndex As Integer
        Public Sub New(item As ListViewItem, newIndex As Integer)
            Me.Item = item
            Me.NewIndex = newIndex
        End Sub
    End Class

    Public Class BetterListView
        Inherits ListView
        Implements ComponentModel.ISupportInitialize ' the designer brackets its setup with these
        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property AllowDrag As Boolean
        Public Property ItemReorderMode As BetterListViewItemReorderMode
        Public Property BackgroundImageAlignment As ContentAlignment
        Public Property BackgroundImageOpacity As Byte
        Public Property GridColor As Color
        Public Property HideSelectionMode As BetterListViewHideSelectionMode
        Public Property ScrollBarDisplayMode As BetterListViewScrollBarDisplayMode
        ' Raised after a dragged item was moved.
        Public Event ItemReorder As EventHandler(Of BetterListViewItemReorderEventArgs)

        Public Sub New()
            View = System.Windows.Forms.View.Details
            FullRowSelect = True
            HideSelection = False
            AllowDrop = True
        End Sub

        ' A Details view without columns shows no text: give it one column and no header.
        Protected Overrides Sub CreateHandle()
            If Columns.Count = 0 Then
                Columns.Add("", Math.Max(60, ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 4))
                HeaderStyle = ColumnHeaderStyle.None
            End If
            MyBase.CreateHandle()
        End Sub

        Private Function DraggedItem(e As DragEventArgs) As ListViewItem
            If Not AllowDrag OrElse ItemReorderMode <> BetterListViewItemReorderMode.Enabled OrElse e.Data Is Nothing Then Return Nothing
            Dim item As ListViewItem = TryCast(e.Data.GetData(GetType(ListViewItem)), ListViewItem)
            Return If(item IsNot Nothing AndAlso item.ListView Is Me, item, Nothing)
        End Function

        Protected Overrides Sub OnItemDrag(e As ItemDragEventArgs)
            MyBase.OnItemDrag(e)
            If AllowDrag AndAlso ItemReorderMode = BetterListViewItemReorderMode.Enabled Then DoDragDrop(e.Item, DragDropEffects.Move)
        End Sub

        Protected Overrides Sub OnDragOver(drgevent As DragEventArgs)
            MyBase.OnDragOver(drgevent)
            If DraggedItem(drgevent) IsNot Nothing Then drgevent.Effect = DragDropEffects.Move
        End Sub

        ' The item takes the index of the item under the drop point (given in screen coordinates);
        ' a drop below the last item moves it to the end.
        Protected Overrides Sub OnDragDrop(drgevent As DragEventArgs)
            MyBase.OnDragDrop(drgevent)
            Dim item As ListViewItem = DraggedItem(drgevent)
            If item Is Nothing Then Return
            Dim p As Point = PointToClient(New Point(drgevent.X, drgevent.Y))
            Dim target As ListViewItem = GetItemAt(p.X, p.Y)
            Dim index As Integer = If(target Is Nothing, Items.Count - 1, target.Index)
            If index = item.Index Then Return
            item.Remove()
            Items.Insert(index, item)
            item.Selected = True
            item.Focused = True
            RaiseEvent ItemReorder(Me, New BetterListViewItemReorderEventArgs(item, index))
        End Sub
    End Class
End Namespace
