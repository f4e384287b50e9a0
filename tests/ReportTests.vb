''' <summary>
''' Tests the main window's report, which is drawn as one PictureBox image with a block per group of
''' the chosen field, a coloured swatch and a row per record. It checks that the report is redrawn
''' when the inventory screen closes or the field changes, along with filtering and the empty case.
''' StartWithRecords fixes the client size and seeds four records. Report, Swatch, Colour and
''' ValueTotal read back the image, a swatch pixel, the colour map and the totalled column. Heights
''' are checked as 40 plus 10 margin pixels, 73 per group and 18 per record row.
''' </summary>
Public Class ReportTests

    ' Electronics: Camera 2 x 3.25 (Attic), Laptop 1 x 100 (Basement);
    ' Furniture: Chair 4 x 12.50, Sofa 1 x 0.75 (both Attic).
    Private Shared Function StartWithRecords() As FormState
        Dim main As FormState = Ui.Start()
        ' A 300×150 client area is fixed so heights can be compared: two groups and four records
        ' need 40 + 10 + 146 + 72 = 268 pixels, more than the 150 available.
        main.ClientSize = New Size(300, 150)
        For Each r In {({"Camera", "Electronics", "Attic", 2, 3.25D}), ({"Laptop", "Electronics", "Basement", 1, 100D}),
                       ({"Chair", "Furniture", "Attic", 4, 12.5D}), ({"Sofa", "Furniture", "Attic", 1, 0.75D})}
            Ui.Data.ItemRecords.Add(New ItemRecordType With {.Item = r(0), .Category = r(1), .Location = r(2), .Quantity = r(3), .PricePerItem = r(4)})
        Next
        Return main
    End Function

    Private Shared Function Report(ByVal main As FormState) As Bitmap
        ' Single fails the test unless the view holds exactly one PictureBox.
        Return main.ReportView.Controls.OfType(Of PictureBox)().Single().Image
    End Function

    ''' <summary>The inside of the 10x10 swatch of the group whose block starts at top.</summary>
    Private Shared Function Swatch(ByVal main As FormState, ByVal top As Integer) As Integer
        Return Report(main).GetPixel(25, top + 8).ToArgb()
    End Function

    Private Shared Function ValueTotal() As Double
        ' Single demands exactly one column flagged ColTotalUp.
        Return Ui.Data.CurrentUserSettings.DataColumnsView.DataCols.Single(Function(c) c.ColTotalUp).ColTotal
    End Function

    Private Shared Function Colour(ByVal main As FormState, ByVal field As ReportField, ByVal group As String) As Integer
        Return main.ReportView.ColorMap.getColor(field, group).ToArgb()
    End Function

    <Fact>
    Public Sub MainWindowShowsABlockPerCategoryWithARowPerRecordAndTheValueTotal()
        Dim main As FormState = StartWithRecords()
        ' Opening and closing the inventory screen with nothing done is what redraws the report
        ' here.
        Ui.OnInventory(Sub(form) Return)

        ' 40 + 10 margins, 73 per group, 18 per record row
        Assert.Equal(40 + 10 + 2 * 73 + 4 * 18, Report(main).Height)
        Assert.Equal(Colour(main, ReportField.Category, "Electronics"), Swatch(main, 40))
        ' Furniture's block starts after Electronics' 73 pixels and its two rows: 40 + 73 + 36 =
        ' 149.
        Assert.Equal(Colour(main, ReportField.Category, "Furniture"), Swatch(main, 40 + 73 + 2 * 18))
        Assert.NotEqual(Colour(main, ReportField.Category, "Electronics"), Colour(main, ReportField.Category, "Furniture"))
        ' ColTotal matches the last group drawn, Furniture: 4 × 12.50 + 1 × 0.75 = 50.75, not the
        ' 157.25 of all four records.
        Assert.Equal(50.75, ValueTotal(), 6)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherFieldGroupsTheSameRecordsByIt()
        Dim main As FormState = StartWithRecords()
        ' Setting the combo redraws the report without any visit to the inventory screen.
        main.FieldCombo.SelectedItem = ReportField.Location

        Assert.Equal(ReportField.Location, main.ReportView.SelectedField)
        Assert.Equal(40 + 10 + 2 * 73 + 4 * 18, Report(main).Height)
        Assert.Equal(Colour(main, ReportField.Location, "Attic"), Swatch(main, 40))
        ' Attic holds three records, so y = 149 is inside its white third row, and Basement's
        ' block starts at 40 + 73 + 54 = 167.
        Assert.Equal(Color.White.ToArgb(), Swatch(main, 40 + 73 + 2 * 18))
        Assert.Equal(Colour(main, ReportField.Location, "Basement"), Swatch(main, 40 + 73 + 3 * 18))
        ' The total again matches the last group, Basement's one Laptop at 100.
        Assert.Equal(100.0, ValueTotal(), 6)
    End Sub

    <Fact>
    Public Sub WithNoRecordsTheReportShowsOnlyTheMessage()
        Dim main As FormState = Ui.Start()
        Ui.OnInventory(Sub(form) Return)
        Dim img As Bitmap = Report(main)
        Dim pixels = From x In Enumerable.Range(0, img.Width) From y In Enumerable.Range(0, 80) Select img.GetPixel(x, y)

        Assert.Empty(Ui.Data.ItemRecords)
        Assert.Equal(main.ReportView.ClientSize, img.Size)
        ' The message is checked only by colour in the top 80 rows: some strongly red pixels and
        ' no near-black ones.
        Assert.Contains(pixels, Function(p) p.R > 200 AndAlso p.G < 80 AndAlso p.B < 80)
        Assert.DoesNotContain(pixels, Function(p) p.R < 60 AndAlso p.G < 60 AndAlso p.B < 60)
    End Sub

    <Fact>
    Public Sub ReportShowsRecordsAddedOrRemovedOnTheInventoryScreenWhenItCloses()
        Dim main As FormState = Ui.Start()
        main.ClientSize = New Size(300, 150)
        Ui.OnInventory(
            Sub(form)
                form.AddItemButton.PerformClick()
                form.AddItemButton.PerformClick()
            End Sub)

        ' The two added records form one group with the Electronics colour: 40 + 10 + 73 + 36 =
        ' 159.
        Assert.Equal(40 + 10 + 73 + 2 * 18, Report(main).Height)
        Assert.Equal(Colour(main, ReportField.Category, "Electronics"), Swatch(main, 40))

        Ui.OnInventory(
            Sub(form)
                form.InventoryList.SelectedIndex = 0
                form.DeleteItemButton.PerformClick()
            End Sub)

        ' Deleting one record leaves one row, so the height drops by 18 to 141.
        Assert.Equal(40 + 10 + 73 + 18, Report(main).Height)
    End Sub

    <Fact>
    Public Sub FilterCriteriaLeaveOnlyMatchingGroupsAndRecords()
        Dim main As FormState = StartWithRecords()
        Dim filter As ItemFilter = main.ReportView.Filter
        ' With no criteria set, the text is empty and every record matches.
        Assert.Equal("", filter.GetCriteriaText(ReportField.Category))
        Assert.True(Ui.Data.ItemRecords.All(Function(r) filter.Matches(r)))

        filter.Criteria(ReportField.Category) = New List(Of String) From {"Electronics"}
        ' A record must match both fields: only Laptop is Electronics in Basement, Camera fails on
        ' Attic, and Cellar matches nothing but still shows in the criteria text.
        filter.Criteria(ReportField.Location) = New List(Of String) From {"Basement", "Cellar"}
        Ui.OnInventory(Sub(form) Return)

        Assert.Equal("Basement, Cellar", filter.GetCriteriaText(ReportField.Location))
        Assert.Equal(40 + 10 + 73 + 18, Report(main).Height)
        Assert.Equal(Colour(main, ReportField.Category, "Electronics"), Swatch(main, 40))
        Assert.Equal(100.0, ValueTotal(), 6)
    End Sub

    ''' <summary>A group that the drawing leaves out is left out of the height too.</summary>
    <Fact>
    Public Sub GroupLeftOutOfTheDrawingIsNotCounted()
        Dim main As FormState = Ui.Start()
        main.ClientSize = New Size(300, 150)
        Ui.Data.ItemRecords.Add(New ItemRecordType With {.Item = "Saw", .Category = StringStore.bui, .Quantity = 1})
        Ui.OnInventory(Sub(form) Return)

        Assert.NotEqual(Colour(main, ReportField.Category, StringStore.bui), Swatch(main, 40))
        ' No block is drawn for the StringStore.bui group, and the height falls back to the client
        ' height instead of counting it.
        Assert.Equal(main.ReportView.ClientSize.Height, Report(main).Height)
    End Sub

    <Fact>
    Public Sub CurrencyFormatShowsSymbolAndTwoDecimals()
        ' Format applies the pattern built from Messages' symbol and format, so the expected text
        ' holds only for what those two return.
        Assert.Equal("$7.50", Format(7.5, Messages.CurrencySymbol() & Messages.CurrencyFormat()))
    End Sub
End Class
