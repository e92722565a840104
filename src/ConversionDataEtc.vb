' Holds the unit catalogue as categories of units, each unit defined as a factor of another unit,
' and reads or writes it whole with BinaryFormatter. A unit's relative links form a chain that
' ends at a unit with no relative or one that is its own relative. Convert finds the first unit
' both chains share, moves the value up the source chain to it with ConversionTo, then down the
' target chain with ConversionFrom. Units are matched by reference, so the chains depend on the
' object graph that serialization keeps intact.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Module ConversionDataEtc
    ''' <summary>
    ''' Shared catalogue; Read swaps in a new instance, so units taken from the old one no longer
    ''' belong to it.
    ''' </summary>
    Public ConversionData As New ConversionDataStore()
    Public Sub Save()
        Dim SavingLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/ZenUnit/conversion_data.dat"
        ' FileMode.Create overwrites an existing file; BinaryFormatter writes the whole graph,
        ' including every RelativeUnit and ParentUnit link.
        Dim SavingFileStream As New FileStream(SavingLocation, FileMode.Create)
        Dim SavingFormatter As New BinaryFormatter()
        SavingFormatter.Serialize(SavingFileStream, ConversionData)
        SavingFileStream.Close()
    End Sub
    Public Sub Read()
        Dim LoadingLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/ZenUnit/conversion_data.dat"
        ' FileMode.Open throws when the file is missing; units that were one shared object before
        ' saving come back as one object.
        Using LoadingFileStream As New FileStream(LoadingLocation, FileMode.Open)
            Dim LoadingFormatter As New BinaryFormatter()
            ConversionData = DirectCast(LoadingFormatter.Deserialize(LoadingFileStream), ConversionDataStore)
        End Using
    End Sub
End Module
<Serializable()> Public Class ConversionDataStore
    Public Categories As New List(Of UnitCategory)
    ''' <summary>
    ''' The result is True every time; the new category starts with no units, and duplicate names
    ''' are accepted.
    ''' </summary>
    Public Function AddCategory(ByVal CategoryName As String, ByVal CategoryDescription As String) As Boolean
        Dim TheNewCategory As New UnitCategory
        TheNewCategory.Name = CategoryName
        TheNewCategory.Description = CategoryDescription
        Categories.Add(TheNewCategory)
        Return True
    End Function
    ''' <summary>
    ''' List.Remove drops the first entry matching the argument, by reference since UnitCategory
    ''' does not override Equals, and does nothing when it is absent; the result is True either way.
    ''' </summary>
    Public Function RemoveCategory(ByRef TargetUnitCategory As UnitCategory) As Boolean
        Categories.Remove(TargetUnitCategory)
        Return True
    End Function
End Class
<Serializable()> Public Class UnitCategory
    Public Name As String
    Public Description As String
    Public Units As New List(Of Unit)
    ''' <summary>
    ''' RelativeUnit may be Nothing for a base unit; the factor says how many RelativeUnit one new
    ''' unit equals, e.g. kilometre with metre and 1000. A unit cannot name itself here because it
    ''' does not exist until this call.
    ''' </summary>
    Public Function AddUnit(ByVal Name As String, ByVal Symbol As String, ByVal RelativeUnit As Unit, ByVal ConversionFactor As Double) As Boolean
        Dim NewUnit As New Unit
        NewUnit.Name = Name
        NewUnit.Symbol = Symbol
        NewUnit.Definition.RelativeUnit = RelativeUnit
        NewUnit.Definition.ConversionFactor = ConversionFactor
        Units.Add(NewUnit)
        Return True
    End Function
    ''' <summary>
    ''' Only this object is removed; units whose definitions point at it keep that reference, so
    ''' their conversions still pass through it.
    ''' </summary>
    Public Function RemoveUnit(ByRef TargetUnit As Unit) As Boolean
        Units.Remove(TargetUnit)
        Return True
    End Function
End Class
<Serializable()> Public Class Unit
    Public Name As String
    Public Symbol As String
    ''' <summary>
    ''' The definition gets a back-reference to this unit, which the conversion helpers use as the
    ''' chain's start and for its symbol.
    ''' </summary>
    Public Definition As New UnitDefinition(Me)
    ''' <summary>
    ''' With no common unit the function reaches its end and returns False.
    ''' </summary>
    Public Function ConversionPossible(ByVal ToUnit As Unit) As Boolean
        If Definition.CommonUnit(ToUnit) IsNot Nothing Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns 0, the Double default, when no common unit exists. With km (1000 of m) and cm (0.01
    ''' of m), 2 km to cm finds m, goes up to 2 * 1000 = 2000 m, then down to 2000 / 0.01 = 200000
    ''' cm.
    ''' </summary>
    Public Function Convert(ByVal ToUnit As Unit, ByVal StartingValue As Double) As Double
        If ConversionPossible(ToUnit) = True Then
            Dim CommonUnit As Unit = Definition.CommonUnit(ToUnit)
            Dim FinalValue As Double = Definition.ConversionTo(CommonUnit, StartingValue)
            FinalValue = ToUnit.Definition.ConversionFrom(CommonUnit, FinalValue)
            Return FinalValue
        End If
    End Function
End Class
<Serializable> Public Class UnitDefinition
    Public RelativeUnit As Unit
    Public ConversionFactor As Double
    Public ParentUnit As Unit
    Sub New(Optional ByRef Parent As Unit = Nothing)
        If Parent Is Nothing = False Then
            ParentUnit = Parent
        End If
    End Sub
    ''' <summary>
    ''' A custom conversion to the RelativeUnit symbol from the own symbol replaces the factor.
    ''' RelativeUnit must not be Nothing.
    ''' </summary>
    Private Function ProcessConversionTo(ByVal StartingValue As Double, ByRef Definition As UnitDefinition) As Double
        Dim MatchingConversion As CustomConversions.CustomConversion = CustomConversions.MatchingConversion(Definition.RelativeUnit.Symbol, Definition.ParentUnit.Symbol)
        If MatchingConversion Is Nothing Then
            Return StartingValue * Definition.ConversionFactor
        Else
            Return MatchingConversion.ConversionFunction.Invoke(StartingValue)
        End If
    End Function
    ''' <summary>
    ''' Reverse of ProcessConversionTo: the symbols go to MatchingConversion in swapped order, and
    ''' without a match the value is divided by the factor, so 2000 m over 1000 gives 2 km.
    ''' </summary>
    Private Function ProcessConversionFrom(ByVal StartingValue As Double, ByRef Definition As UnitDefinition) As Double
        Dim MatchingConversion As CustomConversions.CustomConversion = CustomConversions.MatchingConversion(Definition.ParentUnit.Symbol, Definition.RelativeUnit.Symbol)
        If MatchingConversion Is Nothing Then
            Return StartingValue / Definition.ConversionFactor
        Else
            Return MatchingConversion.ConversionFunction.Invoke(StartingValue)
        End If
    End Function
    ''' <summary>
    ''' Returns the unit nearest this one on its own chain (itself first) that also lies on the
    ''' target's chain, or Nothing when they never meet. For km and cm both defined from m, the
    ''' chains [km, m] and [cm, m, ...] meet at m.
    ''' </summary>
    Public Function CommonUnit(ByVal TargetUnit As Unit) As Unit
        Dim ParentChain As New List(Of Unit) ' Contains the parent units of the current unit
        Dim TargetChain As New List(Of Unit) ' Contains the parent units of the target unit
        Dim TargetCursor As Unit = TargetUnit
        TargetChain.Add(TargetCursor)
        While (TargetCursor Is Nothing Or TargetCursor Is TargetCursor.Definition.RelativeUnit) = False
            TargetCursor = TargetCursor.Definition.RelativeUnit
            TargetChain.Add(TargetCursor)
            ' This exit is needed because the loop condition uses Or, which does not short-circuit
            ' and would dereference a Nothing cursor; the Nothing entry stays in TargetChain.
            If TargetCursor Is Nothing Then Exit While
        End While
        Dim ParentCursor As Unit = Me.ParentUnit
        ParentChain.Add(ParentCursor)
        While (ParentCursor Is ParentCursor.Definition.RelativeUnit Or ParentCursor Is Nothing) = False
            ' Stops before adding Nothing, so ParentChain holds only real units and a trailing
            ' Nothing in TargetChain cannot match.
            If ParentCursor.Definition.RelativeUnit Is Nothing Then Exit While
            ParentCursor = ParentCursor.Definition.RelativeUnit
            ParentChain.Add(ParentCursor)
        End While

        For Each UnitInChain As Unit In ParentChain
            If TargetChain.Contains(UnitInChain) = True Then Return UnitInChain
        Next

        For Each UnitInChain As Unit In TargetChain
            If ParentChain.Contains(UnitInChain) = True Then Return UnitInChain
        Next
        Return Nothing
    End Function
    Public Function CommonUnit_Legacy_Broken(ByVal TargetUnit As Unit) As Unit
        ' Checking obvious matches
        If RelativeUnit Is TargetUnit Then Return RelativeUnit
        If TargetUnit.Definition.RelativeUnit Is RelativeUnit Then Return RelativeUnit
        If RelativeUnit.Definition.RelativeUnit Is TargetUnit Then Return TargetUnit
        ' For TargetUnit against Unit.RelativeUnit
        Dim TargetUnitCursor As Unit = RelativeUnit
        Dim RelativeUnitCursor As Unit = TargetUnit
        Do Until TargetUnitCursor Is Nothing Or TargetUnitCursor Is TargetUnitCursor.Definition.RelativeUnit
            If TargetUnitCursor Is TargetUnit Then Return TargetUnitCursor
            RelativeUnitCursor = TargetUnit.Definition.RelativeUnit
            Do Until RelativeUnitCursor Is Nothing Or RelativeUnitCursor Is RelativeUnitCursor.Definition.RelativeUnit
                If TargetUnitCursor Is RelativeUnitCursor Then Return TargetUnitCursor
                RelativeUnitCursor = RelativeUnitCursor.Definition.RelativeUnit
            Loop
            TargetUnitCursor = TargetUnitCursor.Definition.RelativeUnit
        Loop
        ' For Unit.RelativeUnit against Target.Units
        Dim ParentUnitCursor As Unit = RelativeUnit
        RelativeUnitCursor = TargetUnit
        Do Until RelativeUnitCursor Is Nothing Or RelativeUnitCursor Is RelativeUnitCursor.Definition.RelativeUnit
            If ParentUnitCursor Is TargetUnit Then Return RelativeUnitCursor
            ParentUnitCursor = TargetUnit.Definition.RelativeUnit
            If ParentUnitCursor Is TargetUnit Then Return RelativeUnitCursor
            Do Until ParentUnitCursor Is Nothing Or ParentUnitCursor Is ParentUnitCursor.Definition.RelativeUnit ' Go through the parents of the TargetUnit
                If RelativeUnitCursor Is ParentUnitCursor Then Return RelativeUnitCursor
                ParentUnitCursor = ParentUnitCursor.Definition.RelativeUnit
            Loop
            RelativeUnitCursor = RelativeUnitCursor.Definition.RelativeUnit
        Loop
        Return Nothing ' No common unit found
    End Function
    ''' <summary>
    ''' Converts a value given in TargetUnit, which must lie on this unit's chain, down to this
    ''' unit. It is returned unchanged when TargetUnit is this unit, as 0 for Nothing, and as -1
    ''' when the chain ends first.
    ''' </summary>
    Public Function ConversionFrom(ByVal TargetUnit As Unit, ByVal StartingValue As Double) As Double
        If TargetUnit Is Nothing = True Then Exit Function
        If TargetUnit Is ParentUnit = True Then Return StartingValue
        ' Definitions are stacked while walking up, so they are undone from the top down: the one
        ' nearest TargetUnit first, this unit's own last.
        Dim Chain As New Stack(Of UnitDefinition)
        Dim BreakFlag As Boolean = False
        Dim RecursionCursor As Unit = RelativeUnit
        Chain.Push(Me)
        ' When the relative unit is its own relative the chain stops there, so one division by
        ' this unit's factor is returned without checking TargetUnit again.
        If RecursionCursor Is RecursionCursor.Definition.RelativeUnit = True Then
            Dim TargetDefinition As UnitDefinition = Chain.Pop
            Dim FinalValue As Double = StartingValue
            FinalValue = ProcessConversionFrom(FinalValue, TargetDefinition)
            Return FinalValue
        End If
        If TargetUnit Is RelativeUnit = True Then
            Dim TargetDefinition As UnitDefinition = Chain.Pop
            Dim FinalValue As Double = StartingValue
            FinalValue = ProcessConversionFrom(FinalValue, TargetDefinition)
            Return FinalValue
        End If
        ' With mm (0.1 of cm), cm (0.01 of m) and m as its own relative, converting 0.05 m pushes
        ' cm's definition and then meets m. Popping gives 0.05 / 0.01 = 5 cm, then 5 / 0.1 = 50
        ' mm.
        While RecursionCursor Is Nothing = False
            If RecursionCursor Is RecursionCursor.Definition.RelativeUnit = True Then BreakFlag = True
            If RecursionCursor Is TargetUnit = True Then
                Dim TargetDefinition As UnitDefinition = Chain.Pop
                Dim FinalValue As Double = StartingValue
                While TargetDefinition Is Nothing = False
                    Dim LastDefinition As Boolean
                    ' LastDefinition is only ever set to True, so it marks the pop that emptied
                    ' the stack, which is this unit's own definition, and no Pop is tried on an
                    ' empty stack.
                    If Chain.Count = 0 Then
                        LastDefinition = True
                    End If
                    FinalValue = ProcessConversionFrom(FinalValue, TargetDefinition)
                    If LastDefinition = True Then Exit While
                    TargetDefinition = Chain.Pop
                End While
                Return FinalValue
            Else
                Chain.Push(RecursionCursor.Definition)
            End If
            RecursionCursor = RecursionCursor.Definition.RelativeUnit
            If BreakFlag = True Then Exit While
        End While
        Return -1
    End Function
    ''' <summary>
    ''' Converts a value in this unit up its chain to TargetUnit, applying this unit's factor first
    ''' and then each intermediate unit's, and stops when the cursor is TargetUnit. Returns the
    ''' value unchanged for this unit itself, 0 for Nothing, and -1 if the chain ends first. For
    ''' example, 50 mm to m gives 50 * 0.1 = 5 cm, then 5 * 0.01 = 0.05 m.
    ''' </summary>
    Public Function ConversionTo(ByVal TargetUnit As Unit, ByVal StartingValue As Double) As Double
        If TargetUnit Is Nothing = True Then Exit Function
        If TargetUnit Is ParentUnit = True Then Return StartingValue
        Dim RecursionCursor As Unit = RelativeUnit
        Dim BreakFlag As Boolean = False
        Dim FinalValue As Double = StartingValue
        FinalValue = Me.ProcessConversionTo(FinalValue, Me)
        If RecursionCursor Is TargetUnit Then Return FinalValue
        BreakFlag = False
        While RecursionCursor Is Nothing = False
            ' A self-referencing root is still compared with TargetUnit before the break, and its
            ' own factor is never applied.
            If RecursionCursor Is RecursionCursor.Definition.RelativeUnit = True Then BreakFlag = True
            If RecursionCursor Is TargetUnit = True Then Return FinalValue
            If BreakFlag = True Then Exit While
            FinalValue = ProcessConversionTo(FinalValue, RecursionCursor.Definition)
            RecursionCursor = RecursionCursor.Definition.RelativeUnit
        End While
        Return -1
    End Function
    ''' <summary>
    ''' Counts relative links from this unit to TargetUnit, with its direct RelativeUnit at depth 1.
    ''' Returns 0 when either side is Nothing and -1 when TargetUnit is not on the chain; for mm
    ''' under cm under m, the depth to m is 2.
    ''' </summary>
    Public Function DepthTo(ByVal TargetUnit As Unit) As Int64
        If RelativeUnit Is Nothing Or TargetUnit Is Nothing Then Exit Function
        Dim RecursionCursor As Unit = RelativeUnit
        Dim Depth As Long
        ' OrElse keeps a Nothing cursor from being dereferenced.
        While (RecursionCursor Is Nothing OrElse RecursionCursor Is RecursionCursor.Definition.RelativeUnit) = False
            Depth += 1
            If RecursionCursor Is TargetUnit Then
                Return Depth
            End If
            RecursionCursor = RecursionCursor.Definition.RelativeUnit
        End While
        ' A self-referencing root ends the loop before its own check.
        If RecursionCursor Is TargetUnit Then Return Depth + 1
        Return -1
    End Function
End Class
