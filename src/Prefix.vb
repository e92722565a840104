''' <summary>
''' Plain holder for a code, a written unit string and a multiplier, filled in by its constructor.
''' </summary>
Class Prefix
    Public Code As String
    Public WrittenUnit As String
    Public Multiplier As Double
    Sub New(ByVal inCode As String, ByVal inWrittenUnit As String, ByVal inMultiplier As Double)
        Code = inCode
        WrittenUnit = inWrittenUnit
        Multiplier = inMultiplier
    End Sub
End Class
