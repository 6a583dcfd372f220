''' <summary>
''' Shows the results of a scan as a checkable list, lets the user move entries to an ignore list,
''' and starts removal of the checked entries. Init fills DetectedSpywareList from
''' ProgramStartup.Detections, and the other handlers read each row back by fixed subitem index: 1
''' type, 2 spy, 3 value, 4 threat, 5 desc, 6 catdesc, 7 threatdesc. The context menu is rebuilt on
''' every popup to match the current selection. Removing copies the checked rows into a Remover,
''' shows FormRemove modally, records statistics and switches to the report view. Clicking the link
''' labels opens a balloon tooltip that is held in the shared balloon field and destroyed when the
''' mouse leaves the label.
''' </summary>
Public Class UserControlResults

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Methods"

    ''' <summary>
    ''' Resets the panels and the ignore list, loads one row per detection, checks every row,
    ''' selects the first row and shows the restore point option only on Windows XP.
    ''' </summary>
    Public Sub Init(ByRef ucDetected As System.Windows.Forms.UserControl)

        PanelInitializer.Init()
        ' Assigns a fresh Ignore on each call, so MainForm no longer refers to the entries ignored
        ' before this call.
        ProgramStartup.MainForm.ignoreList = New Ignore

        'Load the detected items
        If ProgramStartup.Detections IsNot Nothing Then
            DetectedSpywareList.Items.Clear()
            Dim c As ICollection = ProgramStartup.Detections.GetKeys()
            For Each key As Integer In c
                Dim spyoObject As SpyObject = ProgramStartup.Detections.GetItem(key)
                ' The detection id becomes the row's ImageIndex, which picks the icon; the ignore
                ' handlers read it back from ImageIndex to rebuild the id.
                Dim item As New ListViewItem(spyoObject.item, CInt(spyoObject.id))
                'insert spyo name at position 0 and add row
                DetectedSpywareList.Items.Add(item)
                ' The order of these Add calls defines the subitem indexes 1 to 7 that every other
                ' handler uses, so reordering them would break those lookups.
                item.SubItems.Add(spyoObject.type)
                item.SubItems.Add(spyoObject.spy)
                item.SubItems.Add(spyoObject.value)
                item.SubItems.Add(spyoObject.threat)
                item.SubItems.Add(spyoObject.desc)
                item.SubItems.Add(spyoObject.catdesc)
                item.SubItems.Add(spyoObject.threatdesc)
            Next
        End If

        DetectedSpywareList.ContextMenu = Me.DetectedSpywareMenu
        ' Runs after the rows are loaded so that the count label shows the new number of rows.
        updateUI()

        'Check all items by default
        For Each item As ListViewItem In DetectedSpywareList.Items
            ' Every row starts checked, so pressing remove acts on all detections unless the user
            ' unchecks some.
            item.Checked = True
        Next
        'Deselect all items
        For Each item As ListViewItem In DetectedSpywareList.Items
            item.Selected = False
        Next
        'select first item
        If DetectedSpywareList.Items.Count <> 0 Then
            ' Selecting the row raises SelectedIndexChanged, which fills the three link labels;
            ' the Else branch covers the empty list, where no event would fill them.
            DetectedSpywareList.Items.Item(0).Selected = True
            DetectedSpywareList.Focus()

        Else
            NameLink.Text = "n/a"
            CategoryLink.Text = "n/a"
            ThreatLink.Text = "n/a"
        End If

        'Determine Operating System
        If OSVersion.GetPlatformName() = OSVersion.WindowsXP Then
            RestorePointCheckBox.CheckState = CheckState.Checked
            RestorePointCheckBox.Enabled = True
            RestorePointCheckBox.Visible = True
        Else
            RestorePointCheckBox.CheckState = CheckState.Unchecked
            RestorePointCheckBox.Enabled = False
            RestorePointCheckBox.Visible = False
        End If

    End Sub

    Private Sub updateUI()
        TitleLabel.Text = "Scan Result:"

        ' The zero case is handled on its own because the "###,###" format turns 0 into an empty
        ' string; for example 1234 rows give "1,234 Spy Objects Detected" and 1 row gives the
        ' singular text.
        If DetectedSpywareList.Items.Count = 1 Then
            TitleDetectedLabel.Text = "1 Spy Object Detected"
        ElseIf DetectedSpywareList.Items.Count <> 0 Then
            TitleDetectedLabel.Text = String.Format("{0:###,###}", DetectedSpywareList.Items.Count) & " Spy Objects Detected"
        Else
            TitleDetectedLabel.Text = "0 Spy Objects Detected"
        End If

        ' Places the count label directly to the right of the title, overlapping it by 8 pixels,
        ' so the position follows the title's width.
        TitleDetectedLabel.Location = New Point(TitleLabel.Location.X + TitleLabel.Width - 8, TitleLabel.Location.Y)

    End Sub

#End Region

#Region "Context Menu Events"

    Private Sub miSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each lvw As ListViewItem In DetectedSpywareList.Items
            lvw.Checked = True
        Next
    End Sub

    Private Sub miDeselectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each lvw As ListViewItem In DetectedSpywareList.Items
            lvw.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Checks every row whose name equals the selected row's name; it reads SelectedItems(0), so
    ''' the popup adds this entry only while a row is selected.
    ''' </summary>
    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each lvw As ListViewItem In DetectedSpywareList.Items
            If lvw.Text = DetectedSpywareList.SelectedItems(0).Text Then
                lvw.Checked = True
            End If
        Next
    End Sub

    Private Sub miDeselect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each lvw As ListViewItem In DetectedSpywareList.Items
            If lvw.Text = DetectedSpywareList.SelectedItems(0).Text Then
                lvw.Checked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches on subitem 1, the type column, so all rows of the selected row's type are checked.
    ''' </summary>
    Private Sub miSelectGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each lvw As ListViewItem In DetectedSpywareList.Items
            If lvw.SubItems(1).Text = DetectedSpywareList.SelectedItems(0).SubItems(1).Text Then
                lvw.Checked = True
            End If
        Next
    End Sub

    Private Sub miDeselectGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each lvw As ListViewItem In DetectedSpywareList.Items
            If lvw.SubItems(1).Text = DetectedSpywareList.SelectedItems(0).SubItems(1).Text Then
                lvw.Checked = False
            End If
        Next
    End Sub

#End Region

#Region "Removal Events"

    Private Sub btnRemoveSelectedItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveSpywareButton.Click
        ' Statistics are recorded before the checked count is tested, so this happens even when
        ' nothing is removed.
        ProgramStartup.Detections.recordStats()
        If DetectedSpywareList.CheckedItems.Count <> 0 Then

            'Create restore point if applicable
            If RestorePointCheckBox.CheckState = CheckState.Checked Then
                ' The restore point dialog is modal, so it finishes before the Remover is built.
                Dim frRestore As New FormRestore
                frRestore.ShowDialog()
            End If

            Dim spyRemover As New Remover()
            For Each selected As ListViewItem In DetectedSpywareList.CheckedItems
                ' Rebuilds each detection from the row's text columns; only the fields item
                ' through catdesc are set here.
                Dim spyoObject As New SpyObject
                spyoObject.item = selected.Text
                spyoObject.type = selected.SubItems(1).Text
                spyoObject.spy = selected.SubItems(2).Text
                spyoObject.value = selected.SubItems(3).Text
                spyoObject.threat = selected.SubItems(4).Text
                spyoObject.desc = selected.SubItems(5).Text
                spyoObject.catdesc = selected.SubItems(6).Text
                spyRemover.Add(spyoObject)
            Next

            Dim removeForm As New FormRemove()
            removeForm.setRemove(spyRemover)

            'prevents new thread from reaccessing the same objects
            ProgramStartup.Detections.Clear()
            ' ShowDialog blocks until the removal form closes, so the counts read below come from
            ' the finished removal.
            removeForm.ShowDialog()

            'update statistics
            Registration.setRemoved(spyRemover.getRemoveCount())
            ' The same removal count is passed both as the latest result and as the addition to
            ' the running total.
            Registration.setRemovedTotal(spyRemover.getRemoveCount())
            ' Stores the date as the full month name, a two-digit day and a four-digit year,
            ' followed by the time; the backslash makes the "t" in "at" a literal character
            ' instead of the AM/PM designator.
            Registration.setLastScan(String.Format("{0:MMMM dd, yyyy}", Now) & " " & String.Format("{0:a\t hh:mm tt}", Now))

            'View report after remove
            ProgramStartup.MainForm.ucReport.Init()
            ' The report is re-initialised before it is brought forward so that it reflects the
            ' removal just made.
            ProgramStartup.MainForm.ucReport.BringToFront()
        Else
            ' Shown whenever no row is checked, even if the list still holds rows.
            MsgBox("No Spy Objects Detected.")
        End If

    End Sub

#End Region

    Private Sub cmDetectedSpyware_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetectedSpywareMenu.Popup

        Dim nCount As Int32
        Dim nCtr As Int32

        ' Removes the first entry once per existing entry, which empties the menu before it is
        ' rebuilt.
        For nCount = DetectedSpywareMenu.MenuItems.Count To 1 Step -1
            DetectedSpywareMenu.MenuItems.RemoveAt(0)
        Next

        'If there is an item currently selected, add the selected item menus
        If Me.DetectedSpywareList.SelectedIndices.Count > 0 Then
            ' The ignore entries are added only when a row is selected, because their handlers
            ' read SelectedItems(0).
            With DetectedSpywareMenu.MenuItems
                .Add(New MenuItem("Add spyware object to ignore list", New EventHandler(AddressOf miAddIgnore_Click)))
                .Add(New MenuItem("Add all """ & DetectedSpywareList.SelectedItems(0).Text & """ spyware objects to ignore list", New EventHandler(AddressOf miAddIgnoreAll_Click)))
                .Add(New MenuItem("-"))
            End With
        End If

        'Adds all the items
        With DetectedSpywareMenu.MenuItems
            .Add(New MenuItem("Select all spyware objects", New EventHandler(AddressOf miSelectAll_Click)))
            .Add(New MenuItem("Deselect all spyware objects", New EventHandler(AddressOf miDeselectAll_Click)))
        End With

        If Me.DetectedSpywareList.SelectedIndices.Count > 0 Then
            With DetectedSpywareMenu.MenuItems
                .Add(New MenuItem("-"))
                ' The captions embed the selected row's name for the name entries and its type
                ' (subitem 1) for the group entries, matching the columns the handlers compare.
                .Add(New MenuItem("Select all """ & DetectedSpywareList.SelectedItems(0).Text & """ spyware objects", New EventHandler(AddressOf miSelect_Click)))
                .Add(New MenuItem("Deselect all """ & DetectedSpywareList.SelectedItems(0).Text & """ spyware objects", New EventHandler(AddressOf miDeselect_Click)))
                .Add(New MenuItem("-"))
                .Add(New MenuItem("Select all """ & DetectedSpywareList.SelectedItems(0).SubItems(1).Text & """ spyware objects", New EventHandler(AddressOf miSelectGroup_Click)))
                .Add(New MenuItem("Deselect all """ & DetectedSpywareList.SelectedItems(0).SubItems(1).Text & """ spyware objects", New EventHandler(AddressOf miDeselectGroup_Click)))
            End With
        End If

    End Sub

    Private Sub lvDetectedSpyware_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetectedSpywareList.SelectedIndexChanged
        ' This event also fires when the selection is cleared, which resets the labels to "n/a";
        ' otherwise the labels show columns 0, 2 and 4 of the selected row.
        If DetectedSpywareList.SelectedItems.Count <> 0 Then
            Dim lvwItem As ListViewItem
            lvwItem = DetectedSpywareList.SelectedItems(0)
            NameLink.Text = lvwItem.Text
            CategoryLink.Text = lvwItem.SubItems(2).Text
            ThreatLink.Text = lvwItem.SubItems(4).Text
        Else
            'assign n/a if no item selected
            NameLink.Text = "n/a"
            CategoryLink.Text = "n/a"
            ThreatLink.Text = "n/a"
        End If
    End Sub

    ''' <summary>
    ''' Requires a selected row; it rebuilds the detection from that row, adds it to MainForm's
    ''' ignore list, and drops it from both the list view and Detections.
    ''' </summary>
    Private Sub miAddIgnore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddToIgnoreMenuItem.Click

        Dim selected As ListViewItem = DetectedSpywareList.SelectedItems(0)

        Dim spy As New SpyObject
        spy.id = selected.ImageIndex
        spy.item = selected.Text
        spy.type = selected.SubItems(1).Text
        spy.spy = selected.SubItems(2).Text
        spy.value = selected.SubItems(3).Text
        spy.threat = selected.SubItems(4).Text
        spy.desc = selected.SubItems(5).Text
        spy.catdesc = selected.SubItems(6).Text

        'add to ignore list
        ProgramStartup.MainForm.ignoreList.Add(spy)

        'remove from list view and arraylist
        DetectedSpywareList.Items.Remove(DetectedSpywareList.SelectedItems(0))
        ' Detections receives the rebuilt SpyObject rather than the instance that Init read from
        ' it.
        ProgramStartup.Detections.Remove(spy)

        updateUI()

    End Sub

    Private Sub miAddIgnoreAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item, selected As ListViewItem
        selected = DetectedSpywareList.SelectedItems(0)

        ' Loops over a copy of the items, because removing rows from the live collection during
        ' For Each would break the enumeration.
        For Each item In New ArrayList(DetectedSpywareList.Items)
            If item.Text = selected.Text Then

                Dim spy As New SpyObject
                spy.id = item.ImageIndex
                spy.item = item.Text
                spy.type = item.SubItems(1).Text
                spy.spy = item.SubItems(2).Text
                spy.value = item.SubItems(3).Text
                spy.threat = item.SubItems(4).Text
                spy.desc = item.SubItems(5).Text
                spy.catdesc = item.SubItems(6).Text

                'add to ignore list
                ProgramStartup.MainForm.ignoreList.Add(spy)

                'remove form view and hash table
                DetectedSpywareList.Items.Remove(item)
                ProgramStartup.Detections.Remove(spy)

                ' Runs once per removed row, so the count label is refreshed after each removal.
                updateUI()

            End If
        Next

    End Sub

    ''' <summary>
    ''' Does nothing unless a row is selected; the tooltip is kept in the balloon field so that
    ''' destroyTooltip can close it when the mouse leaves.
    ''' </summary>
    Private Function ShowToolTip(ByRef ctl As Control, ByVal balloonTitle As String, ByVal tip As String) As Object

        If DetectedSpywareList.SelectedItems.Count <> 0 Then
            'Create an instance of the balloon tooltip class
            balloon = New BalloonToolTip()
            With balloon
                .Style = BalloonToolTip.ttStyleEnum.TTBalloon
                .Icon = BalloonToolTip.ttIconType.TTIconInfo
                .Title = balloonTitle
                ' Long descriptions are wrapped by divIntoLines so the balloon stays narrow.
                .TipText = divIntoLines(tip)
                .PopupOnDemand = True

                'This gets rid of the delay in showing the balloon.
                .DelayTime = 0

                'The ForeColor property will set the tooltip text color
                .ForeColor = ColorTranslator.ToOle(Color.DimGray)
                'The BackColor property sets the tooltip color
                .BackColor = ColorTranslator.ToOle(Color.White)

                'Create the tooltip
                .CreateToolTip(ctl.Handle.ToInt32())

                'The Coodinates of the tooltip and associated toolbar button
                .Show(ctl.Width - 3, ctl.Height / 2, ctl.Handle.ToInt32())
            End With
        End If
    End Function

    ''' <summary>
    ''' Does nothing when no tooltip has been shown yet.
    ''' </summary>
    Private Sub destroyTooltip()
        If Not balloon Is Nothing Then
            balloon.Destroy()
        End If
    End Sub

    ''' <summary>
    ''' Text of 75 characters or fewer is returned as is; longer text is split at spaces, and the
    ''' words are rejoined each with a trailing space. Once a running chunk passes 70 characters it
    ''' is emitted followed by a newline. Example: ten 9-letter words (99 characters) give an
    ''' 80-character first line, a newline, and then the 20-character remainder.
    ''' </summary>
    Private Function divIntoLines(ByVal txt As String) As String

        Dim delms As String = " "
        Dim delm2 As String = vbNewLine

        If txt.Length > 75 Then

            Dim set1 As String
            Dim arr As String()

            'cut the text at specified length, do array, rejoin by delimeter
            arr = txt.Split(delms)

            For Each s As String In arr
                set1 = set1 & s & delms
                If Len(set1) > 70 Then
                    divIntoLines = divIntoLines & set1 & delm2
                    set1 = ""
                End If
            Next

            ' Text over 75 characters always pushes a chunk past 70, so at least one line has been
            ' emitted here. A leftover shorter than 8 characters has the trailing two-character
            ' newline removed, which joins the short tail onto the last line.
            If Len(set1) < 8 Then
                divIntoLines = divIntoLines.Substring(0, divIntoLines.Length - 2)
            End If

            divIntoLines = divIntoLines & set1

        Else
            Return txt

        End If
    End Function

    ''' <summary>
    ''' Shared between ShowToolTip and destroyTooltip, and replaced on each new tooltip.
    ''' </summary>
    Private balloon As BalloonToolTip

#Region " Tool Tip Events "

    Private Sub lnkName_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles NameLink.LinkClicked
        If DetectedSpywareList.SelectedItems.Count <> 0 Then
            ' Uses the row name as the title and the description column 5 as the text.
            ShowToolTip(NameLink, DetectedSpywareList.SelectedItems(0).Text, DetectedSpywareList.SelectedItems(0).SubItems(5).Text)
        End If
    End Sub

    Private Sub lnkName_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameLink.MouseLeave
        destroyTooltip()
    End Sub

    Private Sub lnkCategory_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CategoryLink.LinkClicked
        If DetectedSpywareList.SelectedItems.Count <> 0 Then
            ' Uses the spy column 2 as the title and the category description column 6 as the
            ' text.
            ShowToolTip(CategoryLink, DetectedSpywareList.SelectedItems(0).SubItems(2).Text, DetectedSpywareList.SelectedItems(0).SubItems(6).Text)
        End If
    End Sub

    Private Sub lnkCategory_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryLink.MouseLeave
        destroyTooltip()
    End Sub

    Private Sub lnkThreat_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ThreatLink.LinkClicked
        If DetectedSpywareList.SelectedItems.Count <> 0 Then
            ' Uses the threat column 4 as the title and the threat description column 7 as the
            ' text; only Init adds column 7 to a row.
            ShowToolTip(ThreatLink, DetectedSpywareList.SelectedItems(0).SubItems(4).Text, DetectedSpywareList.SelectedItems(0).SubItems(7).Text)
        End If
    End Sub

    Private Sub lnkThreat_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThreatLink.MouseLeave
        destroyTooltip()
    End Sub

#End Region

End Class
