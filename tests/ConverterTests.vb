Public Class ConverterTests
    Inherits FormTest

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
        WhenSelectorShows(Sub(Dialog)
                              Dialog.SearchBox.Text = "kilo"
                              Listed = GridNames(Dialog)
                              Dialog.SelectUnit.PerformClick()
                          End Sub)
        Main.UnitLeft.PerformClick()

        Assert.Equal({"kilometre"}, Listed)
        Assert.Equal("kilometre", Main.UnitLeft.Text)
        Assert.True(Main.Enabled) ' the window can be used again once the selector is gone
        WhenSelectorShows(Sub(Dialog) Dialog.Cancel.PerformClick())
        Main.UnitLeft.PerformClick()
        Assert.Equal("kilometre", Main.UnitLeft.Text)
        Assert.Same(FindUnit("km"), Main.SelectedUnitLeft)
    End Sub
End Class
