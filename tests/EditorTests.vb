''' <summary>
''' Drives the Editor on top of a running Converter, adding, renaming, deleting and relinking
''' categories and units. It checks each edit in three places: the Editor's own lists, the
''' Converter's selector and conversions, and the data read back from disk. The selector dialog and
''' the derivative dialog are handled with queued actions before the click that opens them.
''' SavedCategories re-reads the file, so any FindUnit call after it looks at the saved data and not
''' at the in-memory edits.
''' </summary>
Public Class EditorTests
    Inherits FormTest

    ''' <summary>Starts as the program does with /editor: the Editor edits the data the Converter read.</summary>
    Private Function StartEditor() As Editor
        ' The Converter is shown first so that it reads the data and gets a new configuration, and
        ' the Editor then works on that same loaded data.
        StartConverter()
        Forms.Editor.Show()
        Return Forms.Editor
    End Function

    Private Sub SelectItem(ByVal List As ListBox, ByVal Name As String)
        ' A name that is not in the list gives index -1, which leaves nothing selected.
        List.SelectedIndex = List.Items.IndexOf(Name)
    End Sub

    Private Function SavedCategories() As String()
        ' Reading again replaces the loaded data with what is on disk, so checks after this call
        ' see only edits that were saved.
        ConversionDataEtc.Read()
        Return ConversionDataEtc.ConversionData.Categories.Select(Function(C) C.Name).ToArray()
    End Function

    <Fact>
    Public Sub EditorListsTheCategoriesAndEditsThem()
        Dim Edit As Editor = StartEditor()
        Assert.Equal({"Length", "Temperature"}, Edit.CategoryList.Items.Cast(Of String))

        Edit.CategoryName.Text = "Mass"
        Edit.CategoryDescription.Text = "Weight"
        Edit.AddCategory.PerformClick()
        SelectItem(Edit.CategoryList, "Length")
        Assert.Equal("Distance", Edit.CategoryDescription.Text)
        Assert.Equal({"metre", "kilometre", "centimetre", "millimetre"}, Edit.UnitList.Items.Cast(Of String))
        Edit.CategoryName.Text = "Lengths"
        ' After Button3 with the changed name, the list shows Lengths in place of Length.
        Edit.Button3.PerformClick()
        SelectItem(Edit.CategoryList, "Temperature")
        Edit.DeleteCategory.PerformClick()
        Assert.Equal({"Lengths", "Mass"}, Edit.CategoryList.Items.Cast(Of String))

        Dim Listed As String() = Nothing
        WhenSelectorShows(Sub(Dialog)
                              ' Column 3 holds each row's category. Mass has no units, so only
                              ' Lengths appears.
                              Listed = Dialog.UnitGrid.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(3).Value.ToString).Distinct().ToArray()
                              Dialog.Cancel.PerformClick()
                          End Sub)
        Forms.Converter.UnitLeft.PerformClick()
        Assert.Equal({"Lengths"}, Listed)
        Assert.Equal({"Lengths", "Mass"}, SavedCategories())
    End Sub

    <Fact>
    Public Sub AddedUnitConvertsInTheConverter()
        Dim Edit As Editor = StartEditor()
        SelectItem(Edit.CategoryList, "Length")
        SelectItem(Edit.UnitLinkList, "metre")
        ' metre is chosen in the link list before the new unit is added.
        Edit.Button2.PerformClick()
        Edit.UnitName.Text = "foot"
        Edit.UnitSymbol.Text = "ft"
        Edit.ConversionFactor.Text = ""
        Edit.AddUnit.PerformClick() ' no factor: nothing is added
        Edit.ConversionFactor.Text = "0.3048"
        Edit.AddUnit.PerformClick()
        ' The four length units plus foot.
        Assert.Equal(5, Edit.UnitList.Items.Count)

        Dim Main As Converter = Forms.Converter
        Pick(Main.UnitLeft, "foot")
        Pick(Main.UnitRight, "metre")
        Main.ValueLeft.Text = "10"
        ' 10 ft × 0.3048 = 3.048 m, so the Converter sees the new unit at once.
        Assert.Equal("3.048", Main.ValueRight.Text)
        SavedCategories()
        ' The same conversion holds after re-reading, so foot and its link were saved.
        Assert.Equal(3.048, FindUnit("ft").Convert(FindUnit("m"), 10), 9)
    End Sub

    <Fact>
    Public Sub SelectedUnitIsShownUpdatedRelinkedDeletedAndCleared()
        Dim Edit As Editor = StartEditor()
        SelectItem(Edit.CategoryList, "Length")
        SelectItem(Edit.UnitList, "metre")
        ' metre is linked to nothing, so N/A is shown, while kilometre shows its link and its
        ' factor.
        Assert.Equal("N/A", Edit.LinkedUnit.Text)
        SelectItem(Edit.UnitList, "kilometre")
        Assert.Equal("metre", Edit.LinkedUnit.Text)
        Assert.Equal("1000", Edit.ConversionFactor.Text)

        Edit.UnitSymbol.Text = "KM"
        Edit.ConversionFactor.Text = "x"
        Edit.Button4.PerformClick() ' not a number: nothing is updated
        Assert.Equal("km", FindUnit("km").Symbol)
        Edit.ConversionFactor.Text = "1000"
        Edit.Button4.PerformClick() ' Update keeps the unit's link
        ' The symbol change took effect, and 2 KM still gives 2000 m through metre.
        Assert.Equal(2000.0, FindUnit("KM").Convert(FindUnit("m"), 2), 9)
        SelectItem(Edit.UnitList, "millimetre")
        SelectItem(Edit.UnitLinkList, "metre")
        Edit.Button2.PerformClick()
        ' Button2 relinks the selected millimetre to metre.
        Assert.Same(FindUnit("m"), FindUnit("mm").Definition.RelativeUnit)
        SelectItem(Edit.UnitList, "centimetre")
        ' Button1 deletes the selected centimetre.
        Edit.Button1.PerformClick()
        Assert.Equal({"metre", "kilometre", "millimetre"}, Edit.UnitList.Items.Cast(Of String))
        Edit.Button5.PerformClick()
        ' Button5 empties the fields and sets the factor back to 1.0.
        Assert.Equal("", Edit.UnitName.Text)
        Assert.Equal("1.0", Edit.ConversionFactor.Text)

        SavedCategories()
        ' The saved order keeps each unit in its place, with the new symbol.
        Assert.Equal({"m", "KM", "mm"}, ConversionDataEtc.ConversionData.Categories(0).Units.Select(Function(U) U.Symbol))
        Assert.Equal(200.0, FindUnit("mm").Convert(FindUnit("m"), 2000), 9) ' relinked: 0.1 of a metre
    End Sub

    <Fact>
    Public Sub DerivativesListTwentyPrefixesAndAcceptAddsTheRemaining()
        Dim Edit As Editor = StartEditor()
        SelectItem(Edit.CategoryList, "Length")
        Edit.Button6.PerformClick() ' no unit selected: nothing to derive from
        SelectItem(Edit.UnitList, "metre")
        Dim Derive As DerivativeUnitSet = Forms.DerivativeUnitSet
        Dim Offered As Integer
        WhenShown(Derive, Sub()
                              ' Counts the offered prefixed units before Button1 closes the
                              ' dialog.
                              Offered = Derive.UnitGrid.Rows.Count
                              Derive.Button1.PerformClick()
                          End Sub)
        Edit.Button6.PerformClick()
        Assert.Equal(20, Offered)
        Assert.Equal(4, Edit.UnitList.Items.Count) ' Cancel adds none

        Dim Remaining As String() = Nothing
        WhenShown(Derive, Sub()
                              ' The Delete button of the third row, kilometre, as a click raises it.
                              GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Derive.UnitGrid, {New DataGridViewCellEventArgs(0, 2)})
                              Remaining = Derive.UnitGrid.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(2).Value.ToString).ToArray()
                              Derive.Accept.PerformClick()
                          End Sub)
        Edit.Button6.PerformClick()
        ' One of the twenty rows is deleted, which leaves nineteen.
        Assert.Equal(19, Remaining.Length)
        Assert.DoesNotContain("kilometre", Remaining)
        ' All nineteen are added to the four existing units: 4 + 19 = 23.
        Assert.Equal(23, Edit.UnitList.Items.Count)

        SavedCategories()
        Dim Hectometre As Unit = ConversionDataEtc.ConversionData.Categories(0).Units.First(Function(U) U.Name = "hectometre")
        ' hectometre was saved with a factor that turns 1 of it into 100 metres.
        Assert.Equal(100.0, Hectometre.Convert(FindUnit("m"), 1), 9)
    End Sub
End Class
