''' <summary>
''' Keeps a shared list of temperature conversions, each pairing a target symbol and a source symbol
''' with a function that maps one Double to another. InitializeCustomConversions fills the list with
''' four Celsius-based pairs, and MatchingConversion finds a pair by its symbols. Until the list is
''' filled, every lookup returns Nothing.
''' </summary>
Module CustomConversions

    Delegate Function AdvancedConversion(StartingValue As Double) As Double
    Public Class CustomConversion
        Public SymbolTo As String
        Public SymbolFrom As String
        Public ConversionFunction As AdvancedConversion
        Sub New(inSymbolTo As String, inSymbolFrom As String, inConversionFunction As AdvancedConversion)
            SymbolTo = inSymbolTo
            SymbolFrom = inSymbolFrom
            ConversionFunction = inConversionFunction
        End Sub
    End Class

    Public AdvancedConversions As New List(Of CustomConversion)
    ''' <summary>
    ''' Each call appends all four entries again. Lookups still return the first match.
    ''' </summary>
    Public Function InitializeCustomConversions() As Boolean

        AdvancedConversions.Add(New CustomConversion("F", "C", AddressOf CelsiusToFahrenheit))
        AdvancedConversions.Add(New CustomConversion("C", "F", AddressOf FahrenheitToCelsius))
        AdvancedConversions.Add(New CustomConversion("K", "C", AddressOf CelsiusToKelvin))
        AdvancedConversions.Add(New CustomConversion("C", "K", AddressOf KelvinToCelsius))

    End Function

    ''' <summary>
    ''' The target symbol comes first, so ("F", "C") finds Celsius-to-Fahrenheit. Fahrenheit and
    ''' Kelvin have no direct pair, so ("K", "F") returns Nothing.
    ''' </summary>
    Public Function MatchingConversion(SymbolTo As String, SymbolFrom As String) As CustomConversion

        For Each Con As CustomConversion In AdvancedConversions
            If Con.SymbolFrom = SymbolFrom And Con.SymbolTo = SymbolTo Then
                Return Con
            End If
        Next

        Return Nothing

    End Function

    Public Function KelvinToCelsius(StartingValue As Double) As Double
        Return StartingValue - 273.15
    End Function
    Public Function CelsiusToKelvin(StartingValue As Double) As Double
        Return StartingValue + 273.15
    End Function
    Public Function CelsiusToFahrenheit(StartingValue As Double) As Double
        ' 9 / 5 is floating division in Visual Basic, so 100 C gives 1.8 * 100 + 32 = 212 F.
        Return (9 / 5) * StartingValue + 32
    End Function
    Public Function FahrenheitToCelsius(StartingValue As Double) As Double
        ' 212 F gives (5 / 9) * 180 = 100 C.
        Return (5 / 9) * (StartingValue - 32)
    End Function

End Module
