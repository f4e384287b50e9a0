''' <summary>
''' Lets the user manage the locations held in the session's storage. The left list offers a fixed
''' set of preset names, and the right list shows the stored locations with their item counts. Each
''' add, rename or removal changes the right list first and then makes the same change in
''' My.Forms.FormState.Session.Storage, using the final name that AddLocation returns. Every add and
''' rename the user makes goes through AddLocation, so each one gets the same uniqueness check. The
''' Edit and Remove menu entries follow the right list's selection, so UpdateContextMenu runs again
''' after each selection change and each edit.
''' </summary>
Public Class ListLocationsForm


#Region "Declarations"

#End Region

#Region "Designer"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Looks only at the right list. A selection in the left list alone leaves Edit and Remove
    ''' hidden.
    ''' </summary>
    Private Sub UpdateContextMenu()
        ' Allows editing and removing locations if one is selected
        If TargetList.SelectedItems.Count = 0 Then
            RemoveMenuItem.Visible = False
            EditMenuItem.Visible = False
        Else
            RemoveMenuItem.Visible = True
            EditMenuItem.Visible = True
        End If
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' The lists are filled before UpdateContextMenu runs. The right list starts with no selection,
    ''' so the menu opens with Edit and Remove hidden.
    ''' </summary>
    Private Sub ListLocationsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set form text
        Me.Text = Messages.fei

        ' Add location names to left listview
        FillSourceList()

        ' Add locations to right listview
        FillTargetList()

        ' Set context menu visible state off
        UpdateContextMenu()
    End Sub

    Private Sub AddSelectedLocations(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click, SourceList.DoubleClick
        Dim name As String
        If SourceList.SelectedIndices.Count <> 0 Then
            ' AddLocation selects a new item only when nothing is selected. Clearing first means
            ' only the first location added in this batch ends up selected.
            TargetList.SelectedItems.Clear()
            For Each item As ListViewItem In SourceList.SelectedItems
                name = item.Text
                ' A preset name that already exists on the right comes back with a suffix, such as
                ' "Bank_2". Storage receives that suffixed name, not the preset text.
                name = AddLocation(name)
                My.Forms.FormState.Session.Storage.AddLocation(name)
            Next
            ClearSourceSelection()
            UpdateContextMenu()
            TargetList.Focus()
        End If
    End Sub

    Private Sub AddMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddMenuItem.Click
        ' The Cancel path adds nothing and only disposes the dialog.
        Dim dialog As New InputDialog(MessageIcon.Question, StringStore.C52AA, StringStore.clw, ButtonSet.OK_and_Cancel)
        dialog.ShowDialog()
        If dialog.DialogResult = DialogResult.OK Then
            TargetList.SelectedItems.Clear()
            ' The typed text goes through AddLocation unchanged, so a name that is already taken
            ' gets a suffix before it reaches storage.
            Dim name As String = AddLocation(dialog.InputTextBox.Text)
            My.Forms.FormState.Session.Storage.AddLocation(name)
        End If
        ' ShowDialog does not dispose a modal form when it closes, so the dialog is released here.
        dialog.Dispose()
        UpdateContextMenu()
    End Sub

    Private Sub EditSelectedLocations(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click, TargetList.DoubleClick
        Dim dialog As InputDialog
        Dim oldName, itemCount, newName As String
        If TargetList.SelectedItems.Count <> 0 Then
            For Each item As ListViewItem In TargetList.SelectedItems
                oldName = item.Text
                ' The old name is shown in the prompt and placed in the text box, so pressing OK
                ' without editing keeps the same name.
                dialog = New InputDialog(MessageIcon.Question, StringStore.cly, StringStore.cma & oldName & "]", ButtonSet.OK_and_Cancel)
                dialog.InputTextBox.Text = oldName
                dialog.ShowDialog()
                If dialog.DialogResult = DialogResult.OK Then
                    ' The count is saved before the item is removed, because AddLocation adds the
                    ' new item with a count of "0".
                    itemCount = item.SubItems(1).Text
                    ' Removing the item first means its own old name no longer counts as a clash.
                    ' An unchanged name therefore comes back without a suffix.
                    item.Remove()
                    newName = AddLocation(dialog.InputTextBox.Text)
                    ' Finds the item that AddLocation just added under newName and gives it back
                    ' the saved count.
                    For Each other As ListViewItem In TargetList.Items
                        If other.Text = newName Then other.SubItems(1).Text = itemCount
                    Next
                    ' Storage is renamed with the final name, which may carry a suffix such as
                    ' "_2".
                    My.Forms.FormState.Session.Storage.RenameLocation(oldName, newName)
                End If
                dialog.Dispose()
            Next
            UpdateContextMenu()
        End If
    End Sub

    Private Sub RemoveSelectedLocations(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveMenuItem.Click, RemoveButton.Click
        Dim dialog As MessageDialog
        Dim message, location As String
        If TargetList.SelectedItems.Count <> 0 Then
            For Each item As ListViewItem In TargetList.SelectedItems
                ' A location holding no items is removed at once. Any other location needs the
                ' user to confirm first.
                If item.SubItems(1).Text <> "0" Then
                    location = item.Text
                    ' A count of "1" uses the singular text. Any other count puts the number in
                    ' front of the plural text.
                    If item.SubItems(1).Text = "1" Then
                        message = StringStore.cmc
                    Else
                        message = item.SubItems(1).Text & StringStore.cme
                    End If
                    ' The same message is used twice: once as it is in the first text, and once
                    ' lower-cased inside the second.
                    dialog = New MessageDialog(MessageIcon.Warning, message & " in " & location & StringStore.cmg, StringStore.cmi & LCase(message) & StringStore.cmk, ButtonSet.OK_and_Cancel)
                    dialog.ShowDialog()
                    If dialog.DialogResult = DialogResult.OK Then
                        item.Remove()
                        ' item.Text can still be read after Remove, so storage receives the name
                        ' of the row that was just dropped.
                        My.Forms.FormState.Session.Storage.RemoveLocation(item.Text)
                    End If
                    dialog.Dispose()
                Else
                    item.Remove()
                    My.Forms.FormState.Session.Storage.RemoveLocation(item.Text)
                End If
            Next
            UpdateContextMenu()
        End If
    End Sub

    Private Sub TargetList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TargetList.MouseUp
        ' Refreshes the menu on a right-click, so Edit and Remove match the current selection when
        ' the context menu opens.
        If e.Button = MouseButtons.Right Then UpdateContextMenu()
    End Sub

    Private Sub SourceList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SourceList.SelectedIndexChanged
        UpdateContextMenu()
    End Sub

    Private Sub TargetList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TargetList.SelectedIndexChanged
        UpdateContextMenu()
    End Sub

    Private Sub BackButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackButton.Click
        ' The form always closes with OK. Each change has already been written to storage as it
        ' was made.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region

#Region "Subs"

    ''' <summary>
    ''' The presets are a fixed set. Some are literals and the rest come from StringStore.
    ''' </summary>
    Private Sub FillSourceList()
        ' Add location names to left listview
        With SourceList
            ' Add first column
            .Columns.Add(StringStore.B12AA, .Width - 25, HorizontalAlignment.Left)
            With .Items
                .Add(New ListViewItem(StringStore.C12AA))
                .Add(New ListViewItem(StringStore.ciu))
                .Add(New ListViewItem(StringStore.ciw))
                .Add(New ListViewItem("Bank"))
                .Add(New ListViewItem("Barn"))
                .Add(New ListViewItem(StringStore.ciy))
                .Add(New ListViewItem(StringStore.cja))
                .Add(New ListViewItem(StringStore.cjc))
                .Add(New ListViewItem(StringStore.cje))
                .Add(New ListViewItem(StringStore.cjg))
                .Add(New ListViewItem(StringStore.cji))
                .Add(New ListViewItem(StringStore.cjk))
                .Add(New ListViewItem(StringStore.cjm))

                .Add(New ListViewItem(StringStore.B22AA))
                .Add(New ListViewItem(StringStore.C22AA))
                .Add(New ListViewItem("Den"))
                .Add(New ListViewItem(StringStore.cjo))
                .Add(New ListViewItem(StringStore.cjq))
                .Add(New ListViewItem(StringStore.cjs))
                .Add(New ListViewItem(StringStore.cju))
                .Add(New ListViewItem(StringStore.cjw))
                .Add(New ListViewItem(StringStore.cjy))
                .Add(New ListViewItem(StringStore.cka))
                .Add(New ListViewItem(StringStore.ckc))
                .Add(New ListViewItem(StringStore.cke))
                .Add(New ListViewItem(StringStore.ckg))

                .Add(New ListViewItem(StringStore.B32AA))
                .Add(New ListViewItem(StringStore.C32AA))
                .Add(New ListViewItem(StringStore.cki))
                .Add(New ListViewItem(StringStore.ckk))
                .Add(New ListViewItem(StringStore.ckm))
                .Add(New ListViewItem("Loft"))
                .Add(New ListViewItem(StringStore.cko))
                .Add(New ListViewItem(StringStore.ckq))
                .Add(New ListViewItem(StringStore.cks))
                .Add(New ListViewItem(StringStore.cku))
                .Add(New ListViewItem(StringStore.ckw))
                .Add(New ListViewItem(StringStore.cky))
                .Add(New ListViewItem(StringStore.cla))

                .Add(New ListViewItem(StringStore.B42AA))
                .Add(New ListViewItem(StringStore.C42AA))
                .Add(New ListViewItem(StringStore.clc))
                .Add(New ListViewItem(StringStore.cle))
                .Add(New ListViewItem("Shed"))
                .Add(New ListViewItem(StringStore.clg))
                .Add(New ListViewItem(StringStore.cli))
                .Add(New ListViewItem(StringStore.clk))
                .Add(New ListViewItem(StringStore.clm))
                .Add(New ListViewItem(StringStore.clo))
                .Add(New ListViewItem("Yard"))
            End With
        End With
    End Sub
    ''' <summary>
    ''' Each location listed, apart from the hidden StringStore.clu one, must be a key in
    ''' itemCounts. The indexer on the count line throws if a key is missing.
    ''' </summary>
    Private Sub FillTargetList()
        ' Add locations with their item counts to right listview
        Dim itemCounts As Dictionary(Of String, Integer)
        ' The count column is 60 pixels wide. The name column gets the rest of the width minus 5
        ' more pixels.
        Dim countWidth As Integer = 60
        itemCounts = My.Forms.FormState.Session.Storage.InventoryData.itemsPerLocation()
        With TargetList
            .Columns.Add(StringStore.clq, .Width - countWidth - 5, HorizontalAlignment.Left)
            .Columns.Add(StringStore.cls, countWidth, HorizontalAlignment.Center)
        End With
        Dim location As String
        Dim item As ListViewItem
        For index As Integer = 0 To My.Forms.FormState.Session.Storage.InventoryData.Location.Count - 1
            location = My.Forms.FormState.Session.Storage.InventoryData.Location(index)
            ' The StringStore.clu location is kept out of the right list. AddLocation still treats
            ' its name as taken.
            If location <> StringStore.clu Then
                item = New ListViewItem()
                item.Text = location
                ' The count is stored as text. The remove and edit handlers read it back as text,
                ' for example comparing it with "0" and "1".
                item.SubItems.Add(itemCounts(location).ToString())
                TargetList.Items.Add(item)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Deselects each item one by one instead of clearing the SelectedItems collection.
    ''' </summary>
    Private Sub ClearSourceSelection()
        For Each item As ListViewItem In SourceList.Items
            item.Selected = False
        Next
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Returns a name that is unique in the right list and adds it with a count of "0". The
    ''' hidden StringStore.clu location is treated as taken. A clash appends "_2", "_3" and so on to
    ''' the original name. For example, if "Shed" and "Shed_2" already exist, this adds "Shed_3".
    ''' </summary>
    Private Function AddLocation(ByVal name As String) As String
        Dim exists As Boolean
        Dim newName As String = name
        exists = False
        Dim number As Integer
        Dim newItem As ListViewItem
        ' The hidden location is not in the right list, so this check is its only protection
        ' against being duplicated.
        If newName = StringStore.clu Then exists = True
        For Each item As ListViewItem In TargetList.Items
            If item.Text = newName Then exists = True
        Next
        ' Suffixes start at 2. The bare name stands for the first copy.
        number = 2
        Do While exists
            ' The suffix is always added to the original name. So when "Shed_2" is taken the next
            ' try is "Shed_3", not "Shed_2_2".
            newName = name & "_" & CStr(number)
            number += 1
            ' Each try rescans the whole right list. The loop ends at the first suffix that no
            ' item uses.
            exists = False
            For Each item As ListViewItem In TargetList.Items
                If item.Text = newName Then exists = True
            Next
        Loop
        newItem = New ListViewItem()
        newItem.Text = newName
        newItem.SubItems.Add("0")
        TargetList.Items.Add(newItem)
        ' The callers clear the selection beforehand, so in a batch only the first item added here
        ' gets selected.
        If TargetList.SelectedItems.Count = 0 Then newItem.Selected = True
        Return newName
    End Function

#End Region

End Class
