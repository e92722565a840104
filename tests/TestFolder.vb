''' <summary>
''' Points ApplicationData (XDG_CONFIG_HOME under Mono) at a new temporary folder whose ZenUnit
''' folder holds the shipped unit data, as the start command leaves it.
''' </summary>
Module TestFolder
    Public Function UseFresh() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim ZenUnit As String = Path.Combine(Folder, "ZenUnit")
        Directory.CreateDirectory(ZenUnit)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "conversion_data.dat"), Path.Combine(ZenUnit, "conversion_data.dat"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Folder)
        Return ZenUnit
    End Function

    Public Function FindUnit(ByVal Symbol As String) As Unit
        Return ConversionDataEtc.ConversionData.Categories.SelectMany(Function(C) C.Units).First(Function(U) U.Symbol = Symbol)
    End Function
End Module
