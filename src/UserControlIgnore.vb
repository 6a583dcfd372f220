''' <summary>
''' Shows the entries of an Ignore store in a checkable list view and lets the user remove the
''' checked ones from that store. Init must run first: it creates the store and fills the list with
''' one row per key, using the entry's item as row text, its id as image index and six sub-items in
''' a fixed column order. Remove rebuilds a SpyObject from that same column order, so LoadList and
''' Remove must keep it in step. The context menu is rebuilt on every popup, and its name and
''' category entries act on the first selected row.
''' </summary>
Public Class UserControlIgnore

#Region "Member Variables"

    ''' <summary>
    ''' Created in Init; LoadList and Remove both use it, so calling them before Init would
    ''' dereference Nothing.
    ''' </summary>
    Dim ig As Ignore

#End Region

    Public Sub Init()
        PanelInitializer.Init()
        ig = New Ignore()
        LoadList()
    End Sub

    Private Sub LoadList()
        Dim key As Integer
        Dim lvi As ListViewItem
        Dim i As Integer = 1
        Dim so As SpyObject

        ' Clearing first lets LoadList be called again without duplicating rows.
        IgnoreListView.Items.Clear()

        For Each key In ig.GetKeys()
            so = ig.GetItem(key)
            ' The id is stored only as the image index, and Remove reads it back from there.
            lvi = New ListViewItem(so.item, CInt(so.id))
            IgnoreListView.Items.Add(lvi)
            lvi.SubItems.Add(so.type)
            lvi.SubItems.Add(so.spy)
            lvi.SubItems.Add(so.value)
            lvi.SubItems.Add(so.threat)
            lvi.SubItems.Add(so.desc)
            lvi.SubItems.Add(so.catdesc)
        Next
    End Sub

    Private Sub Remove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveLabel.Click

        ' The early exit keeps the store from being asked to remove anything when no row is
        ' checked.
        If IgnoreListView.CheckedItems.Count < 1 Then
            MsgBox("No Spy Objects Selected")
            Exit Sub
        End If

        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.CheckedItems

            Dim so As New SpyObject
            so.id = lvi.ImageIndex
            so.item = lvi.Text
            ' Sub-item 0 is the row text, so the columns LoadList added start at index 1 and run
            ' in its order.
            so.type = lvi.SubItems(1).Text
            so.spy = lvi.SubItems(2).Text
            so.value = lvi.SubItems(3).Text
            so.threat = lvi.SubItems(4).Text
            so.desc = lvi.SubItems(5).Text
            so.catdesc = lvi.SubItems(6).Text
            ig.Remove(so)

            IgnoreListView.Items.Remove(lvi)

        Next
    End Sub

#Region "Context Menu"

    Private Sub miSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub miDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.Items
            lvi.Checked = False
        Next
    End Sub

    Private Sub miSelectName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.Items
            ' Matches on row text. The handler is reachable only after the popup check that at
            ' least one row is selected.
            If lvi.Text = IgnoreListView.SelectedItems.Item(0).Text Then
                lvi.Checked = True
            End If
        Next
    End Sub

    Private Sub miDeselectName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.Items
            If lvi.Text = IgnoreListView.SelectedItems.Item(0).Text Then
                lvi.Checked = False
            End If
        Next
    End Sub

    Private Sub miSelectCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.Items
            ' Column 1 holds the type, which serves as the category for grouping.
            If lvi.SubItems(1).Text = IgnoreListView.SelectedItems.Item(0).SubItems(1).Text Then
                lvi.Checked = True
            End If
        Next
    End Sub

    Private Sub miDeselectCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lvi As ListViewItem
        For Each lvi In IgnoreListView.Items
            If lvi.SubItems(1).Text = IgnoreListView.SelectedItems.Item(0).SubItems(1).Text Then
                lvi.Checked = False
            End If
        Next
    End Sub

    Private Sub cmIgnore_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IgnoreContextMenu.Popup
        ' The count is taken before the loop because each RemoveAt(0) shrinks the collection;
        ' removing index 0 that many times empties it.
        Dim count As Integer = IgnoreContextMenu.MenuItems.Count
        Dim i As Integer
        'clear our context menu
        For i = 0 To count - 1
            IgnoreContextMenu.MenuItems.RemoveAt(0)
        Next
        With IgnoreContextMenu.MenuItems
            .Add(New MenuItem("Select all spyware objects", New EventHandler(AddressOf Me.miSelectAll_Click)))
            .Add(New MenuItem("Deselect all spyware objects", New EventHandler(AddressOf Me.miDeselectAll_Click)))
        End With
        ' Name and category entries need a selected row, since their captions and handlers read
        ' SelectedItems(0).
        If IgnoreListView.SelectedIndices.Count > 0 Then
            With IgnoreContextMenu.MenuItems()
                .Add(New MenuItem("-"))
                .Add(New MenuItem("Select all """ & IgnoreListView.SelectedItems.Item(0).Text & """ spyware objects", New EventHandler(AddressOf Me.miSelectName_Click)))
                .Add(New MenuItem("Deselect all """ & IgnoreListView.SelectedItems.Item(0).Text & """ spyware objects", New EventHandler(AddressOf Me.miDeselectName_Click)))
                .Add(New MenuItem("-"))
                .Add(New MenuItem("Select all """ & IgnoreListView.SelectedItems.Item(0).SubItems(1).Text & """ spyware objects", New EventHandler(AddressOf Me.miSelectCategory_Click)))
                .Add(New MenuItem("Deselect all """ & IgnoreListView.SelectedItems.Item(0).SubItems(1).Text & """ spyware objects", New EventHandler(AddressOf Me.miDeselectCategory_Click)))
            End With
        End If
    End Sub

#End Region

End Class
