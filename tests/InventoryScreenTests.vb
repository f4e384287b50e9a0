''' <summary>
''' Drives InventoryForm and ManageCategoriesDialog through their controls, then checks both what
''' the lists show and what InventoryData holds. Each test calls Ui.Start, seeds records with Rec,
''' and acts inside the callback passed to Ui.OnInventory, keeping values that are asserted only
''' after that call returns. Expected dialog answers are set before the click that opens the dialog.
''' Texts and Records turn lists and records into string arrays, so whole contents compare in one
''' assertion.
''' </summary>
Public Class InventoryScreenTests

    ''' <summary>
    ''' The default location is StringStore.clu, which a new InventoryData always lists, so seeded
    ''' records need no extra location.
    ''' </summary>
    Private Shared Function Rec(ByVal item As String, ByVal category As String, Optional ByVal location As String = StringStore.clu) As ItemRecordType
        Return New ItemRecordType With {.Item = item, .Category = category, .Location = location, .Quantity = 1}
    End Function

    ''' <summary>
    ''' Items is late-bound, so one helper serves both combo boxes and list boxes; an ItemRecordType
    ''' shows its Item unless setObjString picked another field.
    ''' </summary>
    Private Shared Function Texts(ByVal list As Object) As String()
        Return CType(list.Items, IEnumerable).Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    Private Shared Function Records() As String()
        Return Ui.Data.ItemRecords.Select(Function(r) r.Item & "/" & r.Category & "/" & r.Location).ToArray()
    End Function

    ''' <summary>
    ''' "Attic" is expected first and selected, so the screen opens on the first location in sorted
    ''' order. Electronics' catalog fills the item list, and the inventory list holds only the
    ''' chosen location's records: Saw at Attic, then Bed at StringStore.clu.
    ''' </summary>
    <Fact>
    Public Sub ScreenOpensOnTheFirstLocationAlphabeticallyAndShowsTheRecordsOfTheChosenLocation()
        Ui.Start()
        Ui.Data.Location.Add("Attic")
        Ui.Data.ItemRecords.Add(Rec("Saw", "Tools", "Attic"))
        Ui.Data.ItemRecords.Add(Rec("Bed", "Furniture"))
        Dim locations As String() = Nothing, categories As String() = Nothing, items As String() = Nothing
        Dim atFirst As String() = Nothing, atOther As String() = Nothing, selected As String = Nothing
        Ui.OnInventory(
            Sub(form)
                locations = Texts(form.LocationCombo)
                selected = form.LocationCombo.SelectedItem
                categories = Texts(form.CategoryList)
                items = Texts(form.ItemList)
                atFirst = Texts(form.InventoryList)
                form.LocationCombo.SelectedItem = StringStore.clu
                atOther = Texts(form.InventoryList)
            End Sub)

        Assert.Equal({"Attic", StringStore.clu}, locations)
        Assert.Equal("Attic", selected)
        Assert.Equal({"Electronics", "Furniture", "Kitchen", "Tools"}, categories)
        Assert.Equal({"Camera", "Laptop", "Television"}, items)
        Assert.Equal({"Saw"}, atFirst)
        Assert.Equal({"Bed"}, atOther)
    End Sub

    ''' <summary>
    ''' "la" is matched as "La": Electronics has Laptop and Tools has Ladder, while Furniture and
    ''' Kitchen have no item with that start; the item list then shows the matches of the first
    ''' category left.
    ''' </summary>
    <Fact>
    Public Sub SearchFiltersCategoriesAndItemsByProperCasePrefix()
        Ui.Start()
        Dim categories As String() = Nothing, items As String() = Nothing
        Ui.OnInventory(
            Sub(form)
                form.SearchBox.Text = "la"
                categories = Texts(form.CategoryList)
                items = Texts(form.ItemList)
            End Sub)

        Assert.Equal({"Electronics", "Tools"}, categories)
        Assert.Equal({"Laptop"}, items)
    End Sub

    ''' <summary>
    ''' After the move to Tools, "La" still applies, so of Drill, Hammer, Ladder and Saw only Ladder
    ''' remains.
    ''' </summary>
    <Fact>
    Public Sub ChoosingAnotherCategoryKeepsTheProperCaseSearchFilter()
        Ui.Start()
        Dim items As String() = Nothing
        Ui.OnInventory(
            Sub(form)
                form.SearchBox.Text = "la"
                form.CategoryList.SelectedItem = "Tools"
                items = Texts(form.ItemList)
            End Sub)

        Assert.Equal({"Ladder"}, items)
    End Sub

    ''' <summary>
    ''' The handler keeps any exception sent to Application.ThreadException while the form is shown,
    ''' and it is removed afterwards so later tests see no leftover handler.
    ''' </summary>
    <Fact>
    Public Sub ScreenOpensWhenNoCategoryIsLeft()
        Ui.Start()
        Ui.Data.CategoryItems.Clear()
        Dim failure As Exception = Nothing
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(s, e) failure = e.Exception
        AddHandler Application.ThreadException, handler
        Using screen As New InventoryForm
            screen.Show()
        End Using
        RemoveHandler Application.ThreadException, handler

        Assert.Null(failure)
    End Sub

    ''' <summary>
    ''' Two selected items give two records per action, so Add and the double-click make 4 records,
    ''' and 24 at "Elsewhere" make 28. The next Add reaches 30, and the single-item double-click
    ''' would make 31, so the count must stay 30. Because the "Elsewhere" records count too, the
    ''' limit covers every record, not just those at the shown location.
    ''' </summary>
    <Fact>
    Public Sub AddAndDoubleClickAddOneRecordPerSelectedItemUpTo30InAll()
        Ui.Start()
        Dim shown As String() = Nothing
        Dim title As String = Nothing
        Dim atLimit As Integer
        Ui.OnInventory(
            Sub(form)
                form.ItemList.ClearSelected()
                form.ItemList.SetSelected(0, True)
                form.ItemList.SetSelected(1, True)
                form.AddItemButton.PerformClick()
                Ui.DoubleClick(form.ItemList)
                shown = Texts(form.InventoryList)
                For i As Integer = 1 To 24
                    Ui.Data.ItemRecords.Add(Rec("Bed", "Furniture", "Elsewhere"))
                Next
                ' The limit message may come from this Add or only from the later double-click;
                ' either way its title must be StringStore.cfm.
                Ui.Answer(Of MessageDialog)(DialogResult.OK, Sub(d) title = d.TitleLabel.Text)
                form.AddItemButton.PerformClick()
                atLimit = Ui.Data.ItemRecords.Count
                form.ItemList.SetSelected(1, False)
                If title IsNot Nothing Then Ui.Answer(Of MessageDialog)(DialogResult.OK)
                Ui.DoubleClick(form.ItemList)
            End Sub)

        Assert.Equal({"Camera", "Camera", "Laptop", "Laptop"}, shown)
        ' Records keep selection order and take the screen's location, StringStore.clu.
        Assert.Equal({"Camera/Electronics/" & StringStore.clu, "Laptop/Electronics/" & StringStore.clu}, Records().Take(2))
        Assert.Equal(30, atLimit)
        Assert.Equal(30, Ui.Data.ItemRecords.Count)
        Assert.Equal(StringStore.cfm, title)
    End Sub

    ''' <summary>
    ''' The inventory list is expected in name order (Bed, Drill, Saw), so selecting the first and
    ''' third entries deletes Bed and Saw.
    ''' </summary>
    <Fact>
    Public Sub DeleteRemovesTheSelectedRecords()
        Ui.Start()
        For Each name As String In {"Saw", "Bed", "Drill"}
            Ui.Data.ItemRecords.Add(Rec(name, "Tools"))
        Next
        Dim shown As String() = Nothing
        Ui.OnInventory(
            Sub(form)
                form.InventoryList.ClearSelected()
                form.InventoryList.SetSelected(0, True)
                form.InventoryList.SetSelected(2, True)
                form.DeleteItemButton.PerformClick()
                shown = Texts(form.InventoryList)
            End Sub)

        Assert.Equal({"Drill"}, shown)
        Assert.Equal({"Drill/Tools/" & StringStore.clu}, Records())
    End Sub

    ''' <summary>
    ''' The prompt must offer the current name, and " Hand Saw " is trimmed before it replaces Item.
    ''' </summary>
    <Fact>
    Public Sub DoubleClickOnARecordRenamesIt()
        Ui.Start()
        Ui.Data.ItemRecords.Add(Rec("Saw", "Tools"))
        Dim offered As String = Nothing
        Dim shown As String() = Nothing
        Ui.OnInventory(
            Sub(form)
                form.InventoryList.SelectedIndex = 0
                Ui.Answer(Of InputDialog)(DialogResult.OK,
                    Sub(d)
                        offered = d.InputTextBox.Text
                        d.InputTextBox.Text = " Hand Saw "
                    End Sub)
                Ui.DoubleClick(form.InventoryList)
                shown = Texts(form.InventoryList)
            End Sub)

        Assert.Equal("Saw", offered)
        Assert.Equal({"Hand Saw"}, shown)
        Assert.Equal({"Hand Saw/Tools/" & StringStore.clu}, Records())
    End Sub

    ''' <summary>
    ''' " Rake " is trimmed, recorded and appended to the Tools catalog. "Saw" is already there, so
    ''' only a record is added, and a blank name adds nothing. The catalog keeps insertion order
    ''' while the item list is sorted.
    ''' </summary>
    <Fact>
    Public Sub NewAddsARecordAndANewNameJoinsTheCategoryButABlankNameAddsNothing()
        Ui.Start()
        Dim items As String() = Nothing
        Ui.OnInventory(
            Sub(form)
                form.CategoryList.SelectedItem = "Tools"
                For Each name As String In {" Rake ", "Saw", "  "}
                    Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(d) d.InputTextBox.Text = name)
                    ' NewItemLabel is a label, so its protected OnClick is reached through
                    ' reflection.
                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.NewItemLabel, {EventArgs.Empty})
                Next
                items = Texts(form.ItemList)
            End Sub)

        Assert.Equal({"Rake/Tools/" & StringStore.clu, "Saw/Tools/" & StringStore.clu}, Records())
        Assert.Equal({"Drill", "Hammer", "Ladder", "Saw", "Rake"}, Ui.Data.CategoryItems("Tools"))
        Assert.Equal({"Drill", "Hammer", "Ladder", "Rake", "Saw"}, items)
    End Sub

    ''' <summary>
    ''' "  micro " becomes "Micro", and only Kitchen has an item with that start, so Kitchen is
    ''' offered. Cancel adds nothing; OK adds the record, appends Micro to the catalog and clears
    ''' the search; a blank search then adds nothing.
    ''' </summary>
    <Fact>
    Public Sub QuickAddOffersTheSelectedCategoryAndOkAddsTheRecordAndCatalogItem()
        Ui.Start()
        Dim offered As String = Nothing
        Dim afterCancel As Integer = -1
        Dim search As String = Nothing
        Ui.OnInventory(
            Sub(form)
                form.SearchBox.Text = "  micro "
                Ui.Answer(Of NewItemDialog)(DialogResult.Cancel)
                form.QuickAddButton.PerformClick()
                afterCancel = Ui.Data.ItemRecords.Count
                Ui.Answer(Of NewItemDialog)(DialogResult.OK, Sub(d) offered = d.SelectedCategory)
                form.QuickAddButton.PerformClick()
                search = form.SearchBox.Text
                form.SearchBox.Text = "  "
                form.QuickAddButton.PerformClick()
            End Sub)

        Assert.Equal(0, afterCancel)
        Assert.Equal("Kitchen", offered)
        Assert.Equal({"Micro/Kitchen/" & StringStore.clu}, Records())
        Assert.Equal({"Blender", "Microwave", "Toaster", "Micro"}, Ui.Data.CategoryItems("Kitchen"))
        Assert.Equal("", search)
    End Sub

    ''' <summary>
    ''' " " is blank and "Tools" exists, so only Garden is added. Kitchen becomes Cooking along with
    ''' its items and the Toaster record. Tools holds Saw, so removing it asks first: Cancel keeps
    ''' it, and OK removes the category and Saw. The inventory screen must then reflect every
    ''' change.
    ''' </summary>
    <Fact>
    Public Sub ManageAddsRenamesAndRemovesCategoriesAndRedrawsTheInventory()
        Ui.Start()
        For Each record As ItemRecordType In {Rec("Saw", "Tools"), Rec("Toaster", "Kitchen"), Rec("Bed", "Furniture")}
            Ui.Data.ItemRecords.Add(record)
        Next
        Dim keptOnCancel As Boolean
        Dim shown As String() = Nothing, categories As String() = Nothing, items As String() = Nothing
        Ui.OnInventory(
            Sub(form)
                Ui.Answer(Of ManageCategoriesDialog)(DialogResult.OK,
                    Sub(d)
                        For Each name As String In {"Garden", " ", "Tools"}
                            Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(i) i.InputTextBox.Text = name)
                            d.AddButton.PerformClick()
                        Next
                        d.CategoryBox.SelectedItem = "Kitchen"
                        Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(i) i.InputTextBox.Text = "Cooking")
                        d.RenameButton.PerformClick()
                        d.CategoryBox.SelectedItem = "Tools"
                        Ui.Answer(Of MessageDialog)(DialogResult.Cancel)
                        d.RemoveButton.PerformClick()
                        keptOnCancel = Ui.Data.CategoryItems.ContainsKey("Tools")
                        Ui.Answer(Of MessageDialog)(DialogResult.OK)
                        d.RemoveButton.PerformClick()
                    End Sub)
                form.ManageButton.PerformClick()
                shown = Texts(form.InventoryList)
                categories = Texts(form.CategoryList)
                items = Texts(form.ItemList)
            End Sub)

        Assert.True(keptOnCancel)
        ' Rename adds the new key after the others, so the keys are sorted before they are
        ' compared.
        Assert.Equal({"Cooking", "Electronics", "Furniture", "Garden"}, Ui.Data.CategoryItems.Keys.OrderBy(Function(k) k))
        Assert.Empty(Ui.Data.CategoryItems("Garden"))
        Assert.Equal({"Toaster", "Microwave", "Blender"}.OrderBy(Function(k) k), Ui.Data.CategoryItems("Cooking"))
        Assert.Equal({"Toaster/Cooking/" & StringStore.clu, "Bed/Furniture/" & StringStore.clu}, Records())
        Assert.Equal({"Bed", "Toaster"}, shown)
        Assert.Equal({"Cooking", "Electronics", "Furniture", "Garden"}, categories)
        Assert.Equal({"Blender", "Microwave", "Toaster"}, items)
    End Sub

    <Fact>
    Public Sub BackClosesTheScreenWithOk()
        Ui.Start()
        Dim screen As InventoryForm = Nothing
        ' The form is kept so its DialogResult can be read after Ui.OnInventory returns.
        Ui.OnInventory(Sub(form) screen = form)

        Assert.Equal(DialogResult.OK, screen.DialogResult)
    End Sub
End Class
