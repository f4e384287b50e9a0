''' <summary>
''' Checks that the main window's session holds the data Ui.Data reads, and that the inventory
''' screen opened from it lists the starter locations, categories and items.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensTheInventoryScreenOnTheStarterData()
        Dim main As FormState = Ui.Start()
        Dim locations, categories, items As New List(Of String)
        Ui.OnInventory(
            Sub(form)
                locations.AddRange(form.LocationCombo.Items.Cast(Of String))
                categories.AddRange(form.CategoryList.Items.Cast(Of String))
                items.AddRange(form.ItemList.Items.Cast(Of String))
            End Sub)

        Assert.Same(main.Session.Storage.InventoryData, Ui.Data)
        Assert.Equal({StringStore.clu}, locations)
        ' Categories are listed in ordinal order, and the item list shows the items of the first
        ' category.
        Assert.Equal(Ui.Data.CategoryItems.Keys.OrderBy(Function(k) k, StringComparer.Ordinal), categories)
        Assert.Equal(Ui.Data.CategoryItems(categories(0)), items)
    End Sub
End Class
