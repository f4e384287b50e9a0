''' <summary>
''' Lets the user build an inventory of item records at storage locations by picking names from a
''' shared category catalog and editing the resulting records. Everything reads and writes
''' My.Forms.FormState.Session.Storage.InventoryData: CategoryItems maps each category to its item
''' names, Location lists the places, and ItemRecords holds the records, capped at 30 in total.
''' Search text narrows the category list to categories holding an item that starts with it, and
''' then narrows that category's items the same way. Each add, delete or rename changes the shared
''' data first and then redraws the affected lists from it.
''' </summary>
Public Class InventoryForm

    Private Sub InventoryForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Messages.fei

        ' Locations come first so the location combo has a selection, and categories before items
        ' because DisplayItems reads the selected category from CategoryList.
        PopulateLocations()
        PopulateCategories()
        PopulateItems()
        PopulateMemberVariables()

        ' Choosing the first category raises CategoryList_SelectedIndexChanged, which fills the
        ' item list and moves focus to it, so SearchBox is given focus again afterwards.
        If CategoryList.Items.Count > 0 Then
            CategoryList.SelectedItem = CategoryList.Items(0)
        End If

        PopulateAutocompleteList()

        SearchBox.Focus()

    End Sub

    Private Sub PopulateLocations()
        DisplayLocations()
    End Sub

    Private Sub PopulateCategories()
        DisplayCategories("")
    End Sub

    Private Sub PopulateItems()
        DisplayItems("")
    End Sub

    Private Sub PopulateMemberVariables()
    End Sub

    Private Sub PopulateAutocompleteList()
        ' Every item of every category is added, including those under keys the category list
        ' leaves out, and a name found in two categories is added twice.
        SearchBox.AutoCompleteCustomSource.Clear()
        For Each key As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.Keys
            For Each item As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(key)
                SearchBox.AutoCompleteCustomSource.Add(item)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Items.Clear resets the selection to -1, so setting index 0 always raises
    ''' LocationCombo_SelectedIndexChanged, which redraws the inventory; with no locations at all,
    ''' index 0 is out of range and throws.
    ''' </summary>
    Private Sub DisplayLocations()
        LocationCombo.Items.Clear()
        For i As Integer = 0 To My.Forms.FormState.Session.Storage.InventoryData.Location.Count - 1
            LocationCombo.Items.Add(My.Forms.FormState.Session.Storage.InventoryData.Location(i))
        Next
        LocationCombo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns True when at least one category was listed; an empty search lists every category
    ''' except the cfa key.
    ''' </summary>
    Private Function DisplayCategories(categoryToSearchFor As String) As Boolean
        Dim categoryCount As Integer = 0
        Dim lengthOfSearchString As Integer = categoryToSearchFor.Length

        CategoryList.Items.Clear() 'Clear the category listbox

        If categoryToSearchFor = "" Then 'If the search string is empty, display all categories
            For Each key As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.Keys
                ' The empty-search branch leaves out the key equal to StringStore.cfa, while the
                ' search branch leaves out StringStore.cfc.
                If key.ToString() <> StringStore.cfa Then
                    CategoryList.Items.Add(key.ToString())
                    categoryCount += 1
                End If
            Next
        Else 'Search if the search string is a substring of a category and display the category
            For Each key As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.Keys
                If key.ToString <> StringStore.cfc Then
                    Dim matchFound As Boolean = False
                    For Each item As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(key.ToString)
                        Dim itemLength As Integer = item.Length
                        ' Prefix match, case-sensitive: the callers pass proper-cased text, so
                        ' typing "ham" searches for "Ham", which matches "Hammer" but not "Claw
                        ' Hammer"; items shorter than the search are skipped.
                        If (itemLength >= lengthOfSearchString) And (Mid(item, 1, lengthOfSearchString) = categoryToSearchFor) Then
                            matchFound = True
                        End If
                    Next
                    If matchFound = True Then
                        CategoryList.Items.Add(key.ToString())
                        categoryCount += 1
                    End If
                End If
            Next
        End If

        If categoryCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Shows the selected category's items whose names start with filter, or all of them when
    ''' filter is empty, then selects the first one shown.
    ''' </summary>
    Private Sub DisplayItems(filter As String)
        If CategoryList.Items.Count = 0 Then 'If no categories, then no items, so clear items list and exit sub
            ItemList.Items.Clear()
            Exit Sub
        End If

        ' Setting SelectedItem here raises CategoryList_SelectedIndexChanged, which calls
        ' DisplayItems again with the search text before this call continues.
        If CategoryList.SelectedItem Is Nothing Then 'If no category is selected, select the first one
            CategoryList.SelectedItem = CategoryList.Items(0)
        End If

        Dim categoryToDisplay As String
        categoryToDisplay = CategoryList.SelectedItem.ToString()

        Dim lengthOfFilterString As Integer = filter.Length

        ItemList.Items.Clear()

        If filter = "" Then
            Dim categoryItems As List(Of String) = New List(Of String)
            ' Any exception from the lookup or the loop is caught and ignored, leaving the item
            ' list with whatever was added before it.
            Try
                categoryItems = My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(categoryToDisplay)

                For i As Integer = 0 To categoryItems.Count - 1
                    Me.ItemList.Items.Add(categoryItems(i))
                Next
            Catch ex As Exception
            End Try
        Else
            Dim categoryItems As List(Of String) = New List(Of String)
            Try
                categoryItems = My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(categoryToDisplay)

                For i As Integer = 0 To categoryItems.Count - 1
                    Dim itemLength As Integer = categoryItems(i).Length
                    If (itemLength >= lengthOfFilterString) And (Mid(categoryItems(i), 1, lengthOfFilterString) = filter) Then
                        Me.ItemList.Items.Add(categoryItems(i))
                    End If
                Next
            Catch ex As Exception
            End Try
        End If

        If ItemList.Items.Count > 0 Then
            ItemList.SelectedItem = ItemList.Items(0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds InventoryList with the record objects themselves, not copies of their text, whose
    ''' Location equals the selected location's text; setObjString("Item") is called on every
    ''' record, matching or not, before the test.
    ''' </summary>
    Private Sub DisplayStuffInventory()
        Dim selectedLocation As String
        selectedLocation = LocationCombo.SelectedItem.ToString()

        Dim numberOfItems As Integer
        numberOfItems = My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Count

        InventoryList.Items.Clear()
        For i As Integer = 0 To numberOfItems - 1
            My.Forms.FormState.Session.Storage.InventoryData.ItemRecords(i).setObjString("Item")
            If My.Forms.FormState.Session.Storage.InventoryData.ItemRecords(i).Location = selectedLocation Then
                InventoryList.Items.Add(My.Forms.FormState.Session.Storage.InventoryData.ItemRecords(i))
            End If
        Next
    End Sub

    '----------------------------------------------------------------------
    '-- begin event handlers --
    '----------------------------------------------------------------------

    Private Sub LocationCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LocationCombo.SelectedIndexChanged
        ' The header shows the location text followed by StringStore.cfe.
        InventoryHeaderLink.Text = LocationCombo.SelectedItem.ToString() + StringStore.cfe
        DisplayStuffInventory()
        SearchBox.Focus()
    End Sub

    Private Sub CategoryList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CategoryList.SelectedIndexChanged
        ' The search text is trimmed and proper-cased exactly as in SearchBox_TextChanged, so the
        ' item filter agrees with the category filter.
        DisplayItems(Trim(StrConv(SearchBox.Text, VbStrConv.ProperCase)))
        If ItemList.Items.Count > 0 Then
            ItemList.SelectedItem = ItemList.Items(0)
            ItemList.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Also handles AddItemButton.Click; each selected catalog name becomes a new record in the
    ''' selected category and location, with quantity 1 and price 0.
    ''' </summary>
    Private Sub ItemList_DoubleClick(sender As Object, e As EventArgs) Handles ItemList.DoubleClick, AddItemButton.Click
        If ItemList.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' The limit is checked for the whole selection at once, so either every selected item is
        ' added or none: with 28 records, 2 selected pass (30) and 3 fail (31).
        If MaxItemCheck(ItemList.SelectedItems.Count) Then
            Dim itemText As String
            For Each itemText In ItemList.SelectedItems
                Dim itemToAdd As EasyInventory.ItemRecordType
                itemToAdd = New EasyInventory.ItemRecordType
                itemToAdd.Item = itemText
                itemToAdd.Category = CategoryList.SelectedItem.ToString()
                itemToAdd.Location = LocationCombo.SelectedItem.ToString()
                itemToAdd.Heir = StringStore.cfg
                itemToAdd.Condition = StringStore.cfi
                itemToAdd.Owner = StringStore.cfk
                itemToAdd.Quantity = 1
                itemToAdd.PricePerItem = 0

                My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Add(itemToAdd)
            Next
            DisplayStuffInventory()
        Else
            MaxNumberReachedMessage()
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the new total would exceed 30; reaching exactly 30 is allowed.
    ''' </summary>
    Private Function MaxItemCheck(itemsToAdd As Integer) As Boolean
        If itemsToAdd + My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Count > 30 Then
            Return False
        End If

        Return True
    End Function

    Private Sub MaxNumberReachedMessage()
        ' Modal error dialog; it is disposed once the user closes it.
        Dim limitMessage As MessageDialog = New MessageDialog(MessageIcon.ErrorCross, StringStore.cfm, StringStore.cfo, ButtonSet.OK_only)
        limitMessage.ShowDialog()
        limitMessage.Dispose()
    End Sub

    Private Sub DeleteItemButton_Click(sender As Object, e As EventArgs) Handles DeleteItemButton.Click
        If InventoryList.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim itemToRemove As EasyInventory.ItemRecordType

        ' Records are removed from ItemRecords, not from the list box, so iterating
        ' InventoryList.SelectedItems stays valid until the list is redrawn after the loop.
        For Each itemToRemove In InventoryList.SelectedItems
            My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Remove(itemToRemove)
        Next
        DisplayStuffInventory()
    End Sub

    Private Sub InventoryList_DoubleClick(sender As Object, e As EventArgs) Handles InventoryList.DoubleClick
        ' Renaming only works on a single selected record.
        If InventoryList.SelectedItems.Count <> 1 Then
            Exit Sub
        End If

        Dim currentItemName As String
        currentItemName = InventoryList.SelectedItem.ToString()

        Dim index As Integer
        index = InventoryList.Items.IndexOf(InventoryList.SelectedItem)

        If index = -1 Then
            Exit Sub
        Else
            ' The prompt and the input box both start with the text the list shows for the record.
            Dim renameItemForm As InputDialog = New InputDialog(MessageIcon.Question, StringStore.cfq, StringStore.BG1AA + currentItemName + StringStore.CG1AA, ButtonSet.OK_and_Cancel)

            renameItemForm.InputTextBox.Text = currentItemName
            renameItemForm.ShowDialog()

            If renameItemForm.DialogResult = DialogResult.OK Then
                ' The record is taken again by its saved index; the trimmed new name is stored as
                ' typed, without proper-casing, and the list is redrawn to show it.
                Dim itemToChange As EasyInventory.ItemRecordType = InventoryList.Items(index)
                itemToChange.Item = Trim(renameItemForm.InputTextBox.Text)

                DisplayStuffInventory()
            End If
            renameItemForm.Dispose()
        End If

    End Sub

    Private Sub LocationLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LocationLink.LinkClicked
        Dim currentSelectedLocation As String
        ' The current location is remembered because DisplayLocations below reselects the first
        ' entry.
        currentSelectedLocation = LocationCombo.SelectedItem.ToString()

        Dim locationsForm As ListLocationsForm = New ListLocationsForm()

        locationsForm.ShowDialog()
        If locationsForm.DialogResult = DialogResult.OK Then

        End If

        locationsForm.Dispose()

        ' The locations are reloaded whatever the dialog returned, and the earlier choice is
        ' restored only if it still exists; otherwise the first location stays selected.
        DisplayLocations()
        If LocationCombo.Items.Contains(currentSelectedLocation) Then
            LocationCombo.SelectedItem = currentSelectedLocation
        End If
    End Sub

    Private Sub BackButton_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        ' Returning OK tells the form that opened this one that the user left normally.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ManageButton_Click(sender As Object, e As EventArgs) Handles ManageButton.Click
        Dim manageForm As ManageCategoriesDialog = New ManageCategoriesDialog()
        manageForm.ShowDialog()
        manageForm.Dispose()
        ' The category and item lists are drawn again from the catalog as Manage left it, with the
        ' search filter, and then the inventory list.
        DisplayCategories(Trim(StrConv(SearchBox.Text, VbStrConv.ProperCase)))
        ' DisplayCategories cleared the category list, so no category is selected here and
        ' DisplayItems picks the first one shown.
        DisplayItems(Trim(StrConv(SearchBox.Text, VbStrConv.ProperCase)))
        DisplayStuffInventory()
    End Sub

    Private Sub NewItemLabel_Click(sender As Object, e As EventArgs) Handles NewItemLabel.Click
        ' A new catalog item needs exactly one target category.
        If CategoryList.SelectedItems.Count <> 1 Then
            Exit Sub
        End If

        Dim selectedCategory As String
        selectedCategory = CategoryList.SelectedItem.ToString()

        ' Only one record is added, so the limit is checked for one.
        If MaxItemCheck(1) Then
            Dim AddItem As InputDialog = New InputDialog()

            AddItem.TitleLabel.Text = StringStore.cfs
            AddItem.MessageLabel.Text = StringStore.cfu + selectedCategory + StringStore.cfw

            AddItem.ShowDialog()
            If AddItem.DialogResult = DialogResult.OK Then
                ' A blank name cancels the add; the dialog is disposed before leaving, since the
                ' Dispose below would be skipped.
                If Trim(AddItem.InputTextBox.Text) = "" Then
                    AddItem.Dispose()
                    Exit Sub
                End If
                Dim itemToAdd As EasyInventory.ItemRecordType
                itemToAdd = New EasyInventory.ItemRecordType
                ' The name is trimmed but keeps its typed case, unlike QuickAddButton_Click which
                ' proper-cases it.
                itemToAdd.Item = Trim(AddItem.InputTextBox.Text)
                itemToAdd.Category = CategoryList.SelectedItem.ToString()
                itemToAdd.Location = LocationCombo.SelectedItem.ToString()
                itemToAdd.Heir = StringStore.cfy
                itemToAdd.Condition = StringStore.cga
                itemToAdd.Owner = StringStore.cgc
                itemToAdd.Quantity = 1
                itemToAdd.PricePerItem = 0
                My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Add(itemToAdd)


                DisplayStuffInventory()

                ' The name joins the category's catalog only if the exact string is not there yet;
                ' the test is case-sensitive, so "hammer" and "Hammer" both go in.
                If My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(selectedCategory).Contains(Trim(AddItem.InputTextBox.Text)) = False Then
                    My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(selectedCategory).Add(Trim(AddItem.InputTextBox.Text))
                    DisplayItems(Trim(StrConv(SearchBox.Text, VbStrConv.ProperCase)))
                    If ItemList.Items.Count > 0 Then
                        ItemList.SelectedItem = ItemList.Items(0)
                    End If
                End If
            End If

            AddItem.Dispose()
        Else
            MaxNumberReachedMessage()
        End If

    End Sub

    Private Sub SearchBox_TextChanged(sender As Object, e As EventArgs) Handles SearchBox.TextChanged
        ' Categories are filtered before items so that DisplayItems works on the narrowed category
        ' list; for example "  claw HAMMER " becomes "Claw Hammer".
        DisplayCategories(Trim(StrConv(SearchBox.Text, VbStrConv.ProperCase)))
        DisplayItems(Trim(StrConv(SearchBox.Text, VbStrConv.ProperCase)))
        SearchBox.Focus()
    End Sub

    ''' <summary>
    ''' Adds the search text as a new item: the user picks its category in a dialog, and on OK the
    ''' name joins that category's catalog and a record is made at the current location.
    ''' </summary>
    Private Sub QuickAddButton_Click(sender As Object, e As EventArgs) Handles QuickAddButton.Click
        If Trim(SearchBox.Text) = "" Then
            Exit Sub
        End If

        Dim itemNameTemp As String

        ' Proper-casing makes the name agree with what the search filters compare against, e.g.
        ' "torque wrench" becomes "Torque Wrench".
        itemNameTemp = StrConv((Trim(SearchBox.Text)), VbStrConv.ProperCase)

        If MaxItemCheck(1) Then

            Dim itemToAdd As EasyInventory.ItemRecordType
            itemToAdd = New EasyInventory.ItemRecordType
            itemToAdd.Item = itemNameTemp
            itemToAdd.Location = LocationCombo.SelectedItem.ToString()
            itemToAdd.Heir = StringStore.cge
            itemToAdd.Condition = StringStore.cgg
            itemToAdd.Owner = StringStore.cgi
            itemToAdd.Quantity = 1
            itemToAdd.PricePerItem = 0

            Dim AddItem As NewItemDialog = New NewItemDialog
            AddItem.TitleLabel.Text = StringStore.cgk + UCase(itemNameTemp)

            'Add all the categories to a combobox
            For Each key As String In My.Forms.FormState.Session.Storage.InventoryData.CategoryItems.Keys
                ' Every category is offered except the BH1AA key.
                If key.ToString() <> StringStore.BH1AA Then
                    AddItem.CategoryCombo.Items.Add(key.ToString())
                End If
            Next

            If CategoryList.SelectedItem IsNot Nothing Then
                AddItem.CategoryCombo.SelectedItem = CategoryList.SelectedItem
            Else
                ' With no category selected, the first combo entry is preselected; this needs at
                ' least one category.
                AddItem.CategoryCombo.SelectedItem = AddItem.CategoryCombo.Items(0)
            End If

            AddItem.ShowDialog()

            ' The category is copied even if the dialog was cancelled, but the record is only
            ' stored when the result is OK.
            itemToAdd.Category = AddItem.SelectedCategory

            If AddItem.DialogResult = DialogResult.OK Then
                If Not My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(AddItem.SelectedCategory).Contains(itemNameTemp) Then
                    My.Forms.FormState.Session.Storage.InventoryData.CategoryItems(AddItem.SelectedCategory).Add(itemNameTemp)
                End If
                My.Forms.FormState.Session.Storage.InventoryData.ItemRecords.Add(itemToAdd)
                SearchBox.AutoCompleteCustomSource.Add(itemNameTemp)

                DisplayStuffInventory()

                ' Clearing the search raises SearchBox_TextChanged, which lists all categories and
                ' items again.
                SearchBox.Text = "" 'Clear search query

            End If
            AddItem.Dispose()
        Else
            MaxNumberReachedMessage()
        End If


    End Sub
End Class
