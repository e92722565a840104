''' <summary>
''' Drives the main conversion window through its buttons, menu items and text boxes, as a user
''' would, and checks what each step leaves on screen, on the clipboard and in the saved
''' configuration. Every unit choice goes through the selector dialog. A handler is queued with
''' WhenSelectorShows before the click that opens the dialog, because that click returns only after
''' the modal dialog closes. The Length category holds metre, kilometre, centimetre and millimetre,
''' and the Temperature category holds Celsius, Fahrenheit and Kelvin.
''' </summary>
Public Class ConverterTests
    Inherits FormTest

    ''' <summary>
    ''' Each search picks the first unit it finds, so tests that start here convert with a factor of
    ''' 100,000.
    ''' </summary>
    Private Function StartKilometreToCentimetre() As Converter
        Dim Main As Converter = StartConverter()
        Pick(Main.UnitLeft, "kilo")
        Pick(Main.UnitRight, "centi")
        Return Main
    End Function

    <Fact>
    Public Sub StartShowsNoSourceUnitAndWritesConfig()
        Dim Main As Converter = StartConverter()

        Assert.True(Main.LeftHelp.Visible)
        Assert.Equal("No Source" & vbCrLf & "Unit Selected", Main.LeftHelp.Text)
        Assert.True(File.Exists(Path.Combine(Folder, "config.dat")))
    End Sub

    <Fact>
    Public Sub ChooseSourceUnitBySearchAndKeepItOnCancel()
        Dim Main As Converter = StartConverter()
        Dim Listed As String() = Nothing
        ' The handler is queued before the click because the click runs the selector modally and
        ' returns only once it has closed.
        WhenSelectorShows(Sub(Dialog)
                              Dialog.SearchBox.Text = "kilo"
                              Listed = GridNames(Dialog)
                              Dialog.SelectUnit.PerformClick()
                          End Sub)
        Main.UnitLeft.PerformClick()

        Assert.Equal({"kilometre"}, Listed)
        Assert.Equal("kilometre", Main.UnitLeft.Text)
        Assert.True(Main.Enabled) ' the window can be used again once the selector is gone
        Dim CancelReached As Boolean
        WhenSelectorShows(Sub(Dialog)
                              Dialog.SearchBox.Text = "zzz"
                              Dialog.SelectUnit.PerformClick() ' nothing is listed, so nothing is chosen
                              Dialog.Cancel.PerformClick()
                              CancelReached = True
                          End Sub)
        Main.UnitLeft.PerformClick()
        Assert.True(CancelReached)
        Assert.Equal("kilometre", Main.UnitLeft.Text)
        Assert.Same(FindUnit("km"), Main.SelectedUnitLeft)
    End Sub

    <Fact>
    Public Sub SourceSelectorHighlightsConvertibleUnitsAndAnUnconvertibleSourceClearsTheDestination()
        Dim Main As Converter = StartKilometreToCentimetre()
        Dim Highlighted As String() = Nothing
        WhenSelectorShows(Sub(Dialog)
                              ' Column 2 holds the unit name, and rows painted light blue are the
                              ' ones the current source, kilometre, can convert to.
                              Highlighted = Dialog.UnitGrid.Rows.Cast(Of DataGridViewRow).Where(Function(R) R.DefaultCellStyle.BackColor = Color.LightBlue).Select(Function(R) R.Cells(2).Value.ToString).ToArray()
                              Dialog.SearchBox.Text = "Celsius"
                              Dialog.SelectUnit.PerformClick()
                          End Sub)
        Main.UnitLeft.PerformClick()

        ' Highlighting follows kilometre's category, so all four length units are marked and
        ' Celsius is not.
        Assert.Equal({"metre", "kilometre", "centimetre", "millimetre"}, Highlighted)
        Assert.Equal("Celsius", Main.UnitLeft.Text)
        ' Celsius cannot convert to centimetre, so the destination is dropped and its help label
        ' shows again.
        Assert.Null(Main.SelectedUnitRight)
        Assert.True(Main.RightHelp.Visible)
    End Sub

    <Fact>
    Public Sub DestinationSelectorListsOnlyUnitsOfTheSourceCategory()
        Dim Main As Converter = StartConverter()
        Pick(Main.UnitLeft, "Celsius")
        Dim Listed As String() = Nothing
        WhenSelectorShows(Sub(Dialog)
                              Listed = GridNames(Dialog)
                              Dialog.SearchBox.Text = "Fahr"
                              Dialog.SelectUnit.PerformClick()
                          End Sub)
        Main.UnitRight.PerformClick()

        ' The destination list holds only the source's own category, and the source itself is
        ' included.
        Assert.Equal({"Celsius", "Fahrenheit", "Kelvin"}, Listed)
        Assert.Equal("Fahrenheit", Main.UnitRight.Text)
    End Sub

    <Fact>
    Public Sub TypedNumberConvertsAndOtherTextTurnsTheBoxRed()
        Dim Main As Converter = StartKilometreToCentimetre()

        Main.ValueLeft.Text = "2"
        ' 2 kilometres times 100,000 gives 200,000, shown with a thousands separator.
        Assert.Equal("200,000", Main.ValueRight.Text)
        Main.ValueLeft.Text = ""
        For Each Key As Char In "1234.5" ' key by key, as typed; the box regroups after the fourth digit
            Main.ValueLeft.SelectedText = Key
        Next
        Assert.Equal("1,234.5", Main.ValueLeft.Text)
        ' The stored value is unformatted: 1,234.5 km × 100,000 = 123,450,000 cm.
        Assert.Equal(123450000, Main.ActualValueRight)
        Main.ValueLeft.Text = "2x"
        ' Text that does not parse as a number paints the box red and hides the result box.
        Assert.Equal(Color.Red, Main.ValueLeft.BackColor)
        Assert.False(Main.ValueRight.Visible)
    End Sub

    <Fact>
    Public Sub SwapExchangesUnitsAndValues()
        Dim Main As Converter = StartKilometreToCentimetre()
        Main.ValueLeft.Text = "2"

        Main.SwitchUnits.PerformClick()
        Assert.Equal("centimetre", Main.UnitLeft.Text)
        Assert.Equal("kilometre", Main.UnitRight.Text)
        ' Swapping also moves the result into the source box and converts it back, so 200,000 cm
        ' gives 2 km.
        Assert.Equal("200,000", Main.ValueLeft.Text)
        Assert.Equal("2", Main.ValueRight.Text)
    End Sub

    <Fact>
    Public Sub ResetClearsValueAndUnits()
        Dim Main As Converter = StartKilometreToCentimetre()
        Main.ValueLeft.Text = "2"

        ' This menu item sets the input to 1, so the result becomes 100,000.
        Main.InputValueToolStripMenuItem.PerformClick()
        Assert.Equal("1", Main.ValueLeft.Text)
        Assert.Equal("100,000", Main.ValueRight.Text)
        ' Clearing the destination leaves the source in place, so a destination can be picked
        ' again at once.
        Main.ResetToolStripMenuItem1.PerformClick()
        Assert.Null(Main.SelectedUnitRight)
        Assert.True(Main.RightHelp.Visible)
        Pick(Main.UnitRight, "centi")
        Main.SourceUnitToolStripMenuItem1.PerformClick()
        Assert.Null(Main.SelectedUnitLeft)
        Assert.True(Main.LeftHelp.Visible)
        ' Clearing the source resets the button caption as well as the selection.
        Assert.Equal("Click to Select Unit", Main.UnitLeft.Text)
        Pick(Main.UnitLeft, "milli") ' a new source beside the kept destination
        Assert.True(Main.ValueLeft.Visible)
        Assert.False(Main.LeftHelp.Visible)
        Main.DestinationUnitToolStripMenuItem1.PerformClick()
        Assert.Null(Main.SelectedUnitRight)
    End Sub

    <Fact>
    Public Sub CopyPutsTheResultOnTheClipboard()
        Dim Main As Converter = StartConverter()
        Pick(Main.UnitLeft, "milli")
        Pick(Main.UnitRight, "centi")
        Main.ValueLeft.Text = "2.5"
        Dim Copied = Function(Item As ToolStripMenuItem)
                         Item.PerformClick()
                         Return Clipboard.GetText()
                     End Function

        ' 2.5 mm is 0.25 cm. The rounded form shows 0.3, the precise form 0.25, and the scientific
        ' form six decimals with a three-digit exponent.
        Assert.Equal("0.3", Copied(Main.RoundedToolStripMenuItem))
        Assert.Equal("0.25", Copied(Main.PreciseToolStripMenuItem))
        Assert.Equal("2.500000E-001", Copied(Main.ScientificPreciseToolStripMenuItem))
        ' ToolStripMenuItem2 to ToolStripMenuItem4 copy the same three forms, followed by the
        ' destination unit's name.
        Assert.Equal("0.3 centimetre", Copied(Main.ToolStripMenuItem2))
        Assert.Equal("0.25 centimetre", Copied(Main.ToolStripMenuItem3))
        Assert.Equal("2.500000E-001 centimetre", Copied(Main.ToolStripMenuItem4))
    End Sub

    <Fact>
    Public Sub PreferencesAreRestoredAtTheNextStart()
        Dim Main As Converter = StartKilometreToCentimetre()
        ' These four items are checked so that the source, the destination, the typed value and
        ' the tips setting are kept for the next start.
        Main.SourceUnitToolStripMenuItem.PerformClick()
        Main.DestinationUnitToolStripMenuItem.PerformClick()
        Main.SaveInputValueToolStripMenuItem.PerformClick()
        Main.ShowTipsToolStripMenuItem.PerformClick()
        Main.ValueLeft.Text = "8"

        ' Restarting drops the form instances but keeps the folder, so only what was written to
        ' disk comes back: 8 km reloads and again converts to 800,000 cm.
        Main = RestartConverter()
        Assert.Equal("kilometre", Main.UnitLeft.Text)
        Assert.Equal("centimetre", Main.UnitRight.Text)
        Assert.Equal("8", Main.ValueLeft.Text)
        Assert.Equal("800,000", Main.ValueRight.Text)
        Assert.True(Main.SaveInputValueToolStripMenuItem.Checked)
        Assert.True(Main.ShowTipsToolStripMenuItem.Checked)

        ' Clearing both units and unchecking tips is also written out, so the next start shows no
        ' units.
        Main.ResetToolStripMenuItem1.PerformClick()
        Main.SourceUnitToolStripMenuItem1.PerformClick()
        Main.ShowTipsToolStripMenuItem.PerformClick()
        Main = RestartConverter()
        Assert.Null(Main.SelectedUnitLeft)
        Assert.Null(Main.SelectedUnitRight)
        Assert.False(Main.ShowTipsToolStripMenuItem.Checked)
    End Sub
End Class
