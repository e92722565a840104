''' <summary>
''' Serializable settings record: source and destination units, a category, a value, a tips switch,
''' and save switches.
''' </summary>
<Serializable()> Public Class Configuration
    Public SaveSourceUnit As Boolean
    Public SourceUnit As Unit
    Public SaveDestinationUnit As Boolean
    Public DestinationUnit As Unit
    Public SelectedCategoryLeft As UnitCategory
    Public SaveValue As Boolean
    Public Value As Double
    Public ShowTips As Boolean
End Class
