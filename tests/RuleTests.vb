''' <summary>
''' Checks number formatting, unit lookup and conversion rules by calling them directly on forms
''' that are never shown. Each test instance re-reads the unit data and the custom conversions in
''' its constructor. This lets FindUnit and the conversion calls work without a Converter load.
''' </summary>
Public Class RuleTests
    Inherits FormTest

    Public Sub New()
        ConversionDataEtc.Read()
        CustomConversions.InitializeCustomConversions()
    End Sub

    <Fact>
    Public Sub FormatNumberBoxAimsAtSevenDigits()
        ' Made with New and never shown, so its Load handler does not run.
        Dim Main As New Converter
        Assert.Equal("1,234", Main.FormatNumberBox(1234))
        Assert.Equal("3.", Main.FormatNumberBox(3, False, "3.")) ' a separator just typed stays
        ' With True, the trailing separator is dropped.
        Assert.Equal("3", Main.FormatNumberBox(3, True, "3."))
        Assert.Equal("12.25", Main.FormatNumberBox(12.25))
        Assert.Equal("123.456789", Main.FormatNumberBox(123.456789012))
        Assert.Equal("12,345.68", Main.FormatNumberBox(12345.678))
        ' Very small and very large values switch to exponent form with two decimals.
        Assert.Equal("1.23E-005", Main.FormatNumberBox(0.00001234))
        Assert.Equal("1,234,567.0", Main.FormatNumberBox(1234567.04))
        Assert.Equal("1.23E+008", Main.FormatNumberBox(123456789))
    End Sub

    <Fact>
    Public Sub ConversionGoesUpToTheCommonUnitAndDownAgain()
        ' millimetre and kilometre meet at metre, where a conversion goes up from the source and
        ' down to the target.
        Assert.Same(FindUnit("m"), FindUnit("mm").Definition.CommonUnit(FindUnit("km")))
        Assert.Equal(2000.0, FindUnit("m").Convert(FindUnit("mm"), 2), 9)
        Assert.Equal(3.0, FindUnit("km").Convert(FindUnit("km"), 3))
        ' Units with no common unit convert to 0.
        Assert.Equal(0.0, FindUnit("km").Convert(FindUnit("C"), 3))
    End Sub

    <Fact>
    Public Sub CustomConversionIsFoundByItsTargetThenSourceSymbol()
        Assert.Equal(100.0, CustomConversions.MatchingConversion("C", "F").ConversionFunction(212), 9)
    End Sub

    <Fact>
    Public Sub DepthToCountsTheLinksUpToTheTarget()
        Assert.Equal(-1L, FindUnit("km").Definition.DepthTo(FindUnit("C"))) ' the chain ends in Nothing
        Dim Root As New Unit With {.Name = "root", .Symbol = "r"}
        Root.Definition.RelativeUnit = Root
        Dim Child As New Unit With {.Name = "child", .Symbol = "c"}
        Child.Definition.RelativeUnit = Root
        Assert.Equal(1L, Child.Definition.DepthTo(Root))
    End Sub

    <Fact>
    Public Sub SavedUnitsAndCategoriesMapToTheLoadedOnes()
        Dim Main As New Converter
        Dim Length As UnitCategory = ConversionDataEtc.ConversionData.Categories(0)

        ' A loaded unit is found only when both name and symbol match, and the case of the symbol
        ' counts.
        Assert.Same(FindUnit("km"), Main.ReturnActualUnit(New Unit With {.Name = "kilometre", .Symbol = "km"}))
        Assert.Null(Main.ReturnActualUnit(New Unit With {.Name = "kilometre", .Symbol = "KM"}))
        Assert.Null(Main.ReturnActualUnit(Nothing))
        Assert.Same(Length, Main.ReturnActualCategory(New UnitCategory With {.Name = Length.Name, .Description = Length.Description}))
        Assert.Null(Main.ReturnActualCategory(New UnitCategory With {.Name = Length.Name, .Description = "other"}))
    End Sub

    <Fact>
    Public Sub UnitSearchMatchesNameOrSymbolWithCase()
        Dim Dialog As New UnitSelectorDialog
        ' A search hits when it is part of the name or the symbol, and case counts: "metre" lies
        ' in "kilometre", but "Kilo" is not found.
        Assert.True(Dialog.UnitMatch("metre", FindUnit("km")))
        Assert.True(Dialog.UnitMatch("km", FindUnit("km")))
        Assert.False(Dialog.UnitMatch("Kilo", FindUnit("km")))
    End Sub
End Class
