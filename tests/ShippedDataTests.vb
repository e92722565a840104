<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ShippedDataTests
    <Fact>
    Public Sub ShippedDataConvertsWithinACategoryOnly()
        ' Not a FormTest, so it sets up its own fresh folder before reading the data.
        TestFolder.UseFresh()
        ConversionDataEtc.Read()
        CustomConversions.InitializeCustomConversions()

        Assert.Equal(200000.0, FindUnit("km").Convert(FindUnit("cm"), 2), 6)
        Assert.Equal(1.0, FindUnit("mm").Convert(FindUnit("m"), 1000), 9)
        ' 100 °C is 212 °F, and 212 °F is 373.15 K.
        Assert.Equal(212.0, FindUnit("C").Convert(FindUnit("F"), 100), 9)
        Assert.Equal(373.15, FindUnit("F").Convert(FindUnit("K"), 212), 9)
        Assert.False(FindUnit("m").ConversionPossible(FindUnit("C")))
    End Sub
End Class
