''' <summary>
''' Tests the location manager, which is reached through the inventory screen's link. It lists
''' preset and stored locations, adds locations from presets or by typed name, renames them, removes
''' them and refreshes the inventory screen's location combo. Seed builds a known store, and Manage
''' runs each scenario inside the open manager. Pick and Rows select and read its two list views.
''' Every dialog answer is registered before the click that opens the dialog, and the outcome is
''' checked both on screen and in Ui.Data.
''' </summary>
Public Class LocationManagerTests

    ' Opens the location manager from the inventory screen's link (from the main window when no
    ' screen is given), runs act inside it and presses Back.
    Private Shared Sub Manage(ByVal act As Action(Of ListLocationsForm), Optional ByVal form As InventoryForm = Nothing)
        ' With no screen given, the method calls itself from inside the inventory screen. This way
        ' the manager always opens over a live inventory screen, and the two Back presses close
        ' the screens in turn.
        If form Is Nothing Then
            Ui.OnInventory(Sub(f) Manage(act, f))
            Return
        End If
        ' The handler is registered before the link is clicked, so it is already polling when the
        ' manager appears and act runs while the manager is open.
        Ui.OnShown(Of ListLocationsForm)(
            Sub(m)
                Try
                    act(m)
                Finally
                    ' Back is pressed in Finally so the manager closes even when act throws;
                    ' otherwise the caller would keep waiting on an open screen.
                    m.BackButton.PerformClick()
                End Try
            End Sub)
        Ui.Click(form.LocationLink)
    End Sub

    ' A fresh program with Shed holding two records, Den one and Attic none.
    Private Shared Sub Seed()
        Ui.Start()
        ' Ui.Start leaves StringStore.clu as the first entry of Location, so the list now reads
        ' clu, Shed, Den, Attic, as later assertions on Ui.Data.Location show.
        Ui.Data.Location.AddRange({"Shed", "Den", "Attic"})
        For Each place As String In {"Shed", "Shed", "Den"}
            Ui.Data.ItemRecords.Add(New ItemRecordType With {.Item = "Saw", .Location = place})
        Next
    End Sub

    Private Shared Function Rows(ByVal m As ListLocationsForm) As String()
        ' Each row reads as name=count, taken from the first subitem. Rows come out sorted by name
        ' (Attic, Den, Shed), not in storage order (Shed, Den, Attic).
        Return m.TargetList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text).ToArray()
    End Function

    Private Shared Sub Pick(ByVal list As ListView, ByVal ParamArray names As String())
        For Each item As ListViewItem In list.Items
            ' Every item is set, so items not named are deselected and a call with no names clears
            ' the selection.
            item.Selected = names.Contains(item.Text)
        Next
    End Sub

    <Fact>
    Public Sub ListsPresetsAndLocationsWithCountsButNotTheHiddenOne()
        Seed()
        Dim presets As String() = Nothing, locations As String() = Nothing
        Manage(Sub(m)
                   presets = m.SourceList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                   locations = Rows(m)
               End Sub)
        ' Distinct makes this a check that 50 different preset names appear.
        Assert.Equal(50, presets.Distinct().Count())
        Assert.Contains("Yard", presets)
        ' StringStore.clu is in Ui.Data.Location but gets no row.
        Assert.Equal({"Attic=0", "Den=1", "Shed=2"}, locations)
    End Sub

    <Fact>
    Public Sub AddsSelectedPresetsWithSuffixesForTakenNames()
        Seed()
        Dim first As String() = Nothing, second As String() = Nothing, picked As Integer
        Manage(Sub(m)
                   ' Den is taken, so this add stores it as Den_2 and the double-click below gives
                   ' Den_3; Bank is free and keeps its name.
                   Pick(m.SourceList, "Den", "Bank")
                   m.AddButton.PerformClick()
                   first = m.TargetList.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                   Pick(m.SourceList, "Den")
                   Ui.DoubleClick(m.SourceList)
                   ' The double-click adds like the Add button and then clears the source
                   ' selection, which picked checks.
                   picked = m.SourceList.SelectedItems.Count
                   second = Rows(m)
               End Sub)
        ' After the add only Bank is selected in the target list, not Den_2.
        Assert.Equal({"Bank"}, first)
        Assert.Equal(0, picked)
        Assert.Equal({"Attic=0", "Bank=0", "Den=1", "Den_2=0", "Den_3=0", "Shed=2"}, second)
        ' New names are appended after the seeded ones, in the order they were added.
        Assert.Equal({StringStore.clu, "Shed", "Den", "Attic", "Bank", "Den_2", "Den_3"}, Ui.Data.Location)
    End Sub

    <Fact>
    Public Sub AddMenuItemAsksForTheNameOfTheNewLocation()
        Seed()
        Dim shown As String() = Nothing
        Manage(Sub(m)
                   ' The cancelled Loft adds nothing; Shed, being taken, is stored as Shed_2 with
                   ' no records.
                   Ui.Answer(Of InputDialog)(DialogResult.Cancel, Sub(d) d.InputTextBox.Text = "Loft")
                   m.AddMenuItem.PerformClick()
                   Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(d) d.InputTextBox.Text = "Shed")
                   m.AddMenuItem.PerformClick()
                   shown = Rows(m)
               End Sub)
        Assert.Equal({"Attic=0", "Den=1", "Shed=2", "Shed_2=0"}, shown)
        Assert.Equal({StringStore.clu, "Shed", "Den", "Attic", "Shed_2"}, Ui.Data.Location)
    End Sub

    <Fact>
    Public Sub HiddenLocationNameIsTreatedAsTaken()
        Seed()
        Dim shown As String() = Nothing
        Manage(Sub(m)
                   Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(d) d.InputTextBox.Text = StringStore.clu)
                   m.AddMenuItem.PerformClick()
                   shown = Rows(m)
               End Sub)
        ' Entering clu itself gives clu_2 although clu has no row, and Location still holds clu
        ' only once.
        Assert.Equal({"Attic=0", StringStore.clu & "_2=0", "Den=1", "Shed=2"}, shown)
        Assert.Equal(1, Ui.Data.Location.Where(Function(l) l = StringStore.clu).Count())
    End Sub

    <Fact>
    Public Sub RenamingKeepsTheCountAndMovesTheRecords()
        Seed()
        Dim shown As String() = Nothing
        Manage(Sub(m)
                   Pick(m.TargetList, "Shed")
                   Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(d) d.InputTextBox.Text = "Barn")
                   ' Double-clicking the target list renames the selected Shed to Barn.
                   Ui.DoubleClick(m.TargetList)
                   Pick(m.TargetList, "Barn")
                   ' Renaming Barn to the taken Den gives Den_2; selection is renewed by the
                   ' current name before each edit.
                   Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(d) d.InputTextBox.Text = "Den")
                   m.EditMenuItem.PerformClick()
                   Pick(m.TargetList, "Den")
                   ' Accepting with no text typed leaves Den unchanged, and the cancelled Loft
                   ' below, aimed at the still-selected Den, changes nothing.
                   Ui.Answer(Of InputDialog)(DialogResult.OK)
                   m.EditMenuItem.PerformClick()
                   Ui.Answer(Of InputDialog)(DialogResult.Cancel, Sub(d) d.InputTextBox.Text = "Loft")
                   m.EditMenuItem.PerformClick()
                   shown = Rows(m)
               End Sub)
        Assert.Equal({"Attic=0", "Den=1", "Den_2=2"}, shown)
        ' The renamed entry keeps Shed's place in Location, and both Shed records now read Den_2,
        ' so the count of 2 moves with the name.
        Assert.Equal({StringStore.clu, "Den_2", "Den", "Attic"}, Ui.Data.Location)
        Assert.Equal({"Den_2", "Den_2", "Den"}, Ui.Data.ItemRecords.Select(Function(r) r.Location))
    End Sub

    <Fact>
    Public Sub RemovingWarnsOnlyForLocationsWithRecords()
        Seed()
        Dim titles As New List(Of String), shown As String() = Nothing
        Manage(Sub(m)
                   Pick(m.TargetList, "Attic")
                   ' Attic has no records and goes at once; no answer is waiting yet, so this
                   ' click must not open a warning.
                   m.RemoveButton.PerformClick()
                   ' Cancel answers the warning for Shed, which keeps the location and its
                   ' records.
                   Ui.Answer(Of MessageDialog)(DialogResult.Cancel, Sub(d) titles.Add(d.TitleLabel.Text))
                   Pick(m.TargetList, "Shed")
                   m.RemoveButton.PerformClick()
                   ' OK answers the warning for Den: the location is removed along with its
                   ' record, leaving the two Shed records.
                   Ui.Answer(Of MessageDialog)(DialogResult.OK, Sub(d) titles.Add(d.TitleLabel.Text))
                   Pick(m.TargetList, "Den")
                   m.RemoveMenuItem.PerformClick()
                   shown = Rows(m)
               End Sub)
        ' For two records the title starts with the count and StringStore.cme; for one record it
        ' starts with StringStore.cmc.
        Assert.Equal({"2" & StringStore.cme & " in Shed" & StringStore.cmg, StringStore.cmc & " in Den" & StringStore.cmg}, titles)
        Assert.Equal({"Shed=2"}, shown)
        Assert.Equal({StringStore.clu, "Shed"}, Ui.Data.Location)
        Assert.Equal({"Shed", "Shed"}, Ui.Data.ItemRecords.Select(Function(r) r.Location))
    End Sub

    <Fact>
    Public Sub BackRefreshesTheLocationComboKeepingTheSelectionWhileItExists()
        Seed()
        Dim afterAdd As Object() = Nothing, afterRename As Object() = Nothing
        Dim keptSelection As Object = Nothing, newSelection As Object = Nothing, records As Integer
        ' OnInventory is called directly so both manager visits share one inventory screen, and
        ' its combo can be read between them.
        Ui.OnInventory(
            Sub(form)
                form.LocationCombo.SelectedItem = "Shed"
                Manage(Sub(m)
                           Pick(m.SourceList, "Bank")
                           m.AddButton.PerformClick()
                       End Sub, form)
                ' Back from the manager refreshes the combo; its items come out sorted and now
                ' include Bank.
                afterAdd = form.LocationCombo.Items.Cast(Of Object).ToArray()
                keptSelection = form.LocationCombo.SelectedItem
                records = form.InventoryList.Items.Count
                Manage(Sub(m)
                           Pick(m.TargetList, "Shed")
                           Ui.Answer(Of InputDialog)(DialogResult.OK, Sub(d) d.InputTextBox.Text = "Yard")
                           m.EditMenuItem.PerformClick()
                       End Sub, form)
                afterRename = form.LocationCombo.Items.Cast(Of Object).ToArray()
                newSelection = form.LocationCombo.SelectedItem
            End Sub)
        ' Every manager visit ended with Back, so none is still open.
        Assert.Empty(Application.OpenForms.OfType(Of ListLocationsForm))
        Assert.Equal({"Attic", "Bank", StringStore.clu, "Den", "Shed"}, afterAdd)
        Assert.Equal("Shed", keptSelection)
        ' Shed stays selected while it exists, and the list shows its two records.
        Assert.Equal(2, records)
        Assert.Equal({"Attic", "Bank", StringStore.clu, "Den", "Yard"}, afterRename)
        ' Once Shed becomes Yard, the selection does not follow the new name but falls to Attic,
        ' the first item.
        Assert.Equal("Attic", newSelection)
    End Sub
End Class
