''' <summary>
''' Dialog listing prefixed variants of one unit. DialogResult ends it without disposing it, so the
''' caller can still read DerivedUnits and Cancel afterwards.
''' </summary>
Public Class DerivativeUnitSet

    ''' <summary>
    ''' Refilled by LoadPrefixes on every BuildDerivativeUnits call, so entries never accumulate.
    ''' </summary>
    Private Prefixes As New List(Of Prefix)
    ''' <summary>
    ''' UnitGrid rows mirror this list in the same order. Removing a row removes the unit here.
    ''' </summary>
    Public DerivedUnits As New List(Of Unit)
    Private OriginalUnitGiven As Unit
    ''' <summary>
    ''' Set True when a build starts and by the cancel button. It is set False only by Accept.
    ''' </summary>
    Public Cancel As Boolean

    Private Sub Accept_Click(sender As Object, e As EventArgs) Handles Accept.Click

        Cancel = False
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Column 0 holds the Delete text. Columns 1 and 2 hold the symbol and name, which the click
    ''' handler uses to find the unit again.
    ''' </summary>
    Public Sub RefreshDerivedView()

        UnitGrid.Rows.Clear()

        For Each UnitEntry As Unit In DerivedUnits
            UnitGrid.Rows.Add("Delete", UnitEntry.Symbol, UnitEntry.Name, UnitEntry.Definition.ConversionFactor)
        Next

    End Sub

    ''' <summary>
    ''' Call this before showing the dialog. It resets Cancel, replaces any earlier units and yields
    ''' one unit per prefix, twenty in all.
    ''' </summary>
    Public Sub BuildDerivativeUnits(ByRef OriginalUnit As Unit)

        LoadPrefixes()

        Cancel = True
        TopLabel.Text = "Derive From " & OriginalUnit.Name & " Unit"
        OriginalUnitGiven = OriginalUnit
        DerivedUnits.Clear()

        For Each PrefixEntry As Prefix In Prefixes
            DerivedUnits.Add(BuildDerivativeUnit(OriginalUnit, PrefixEntry))
        Next

        RefreshDerivedView()

    End Sub

    Public Sub LoadPrefixes()

        Prefixes.Clear()
        Prefixes.Add(New Prefix("da", "deka", 10.0))
        Prefixes.Add(New Prefix("h", "hecto", 100.0))
        Prefixes.Add(New Prefix("k", "kilo", 1000.0))
        Prefixes.Add(New Prefix("M", "mega", 1000000.0))
        Prefixes.Add(New Prefix("G", "giga", 1000000000.0))
        Prefixes.Add(New Prefix("T", "tera", 1000000000000.0))
        Prefixes.Add(New Prefix("P", "peta", 1000000000000000.0))
        Prefixes.Add(New Prefix("E", "exa", 1000000000000000000.0))
        Prefixes.Add(New Prefix("Z", "zeta", 1000000000000000000000.0))
        Prefixes.Add(New Prefix("Y", "yotta", 1000000000000000000000000.0))
        Prefixes.Add(New Prefix("d", "deci", 0.1))
        Prefixes.Add(New Prefix("c", "centi", 0.01))
        Prefixes.Add(New Prefix("m", "milli", 0.001))
        Prefixes.Add(New Prefix("mu", "micro", 0.000001))
        Prefixes.Add(New Prefix("n", "nano", 0.000000001))
        Prefixes.Add(New Prefix("p", "pico", 0.000000000001))
        Prefixes.Add(New Prefix("f", "femto", 0.000000000000001))
        Prefixes.Add(New Prefix("a", "atto", 0.000000000000000001))
        Prefixes.Add(New Prefix("z", "zepto", 0.000000000000000000001))
        Prefixes.Add(New Prefix("y", "yocto", 0.000000000000000000000001))

    End Sub

    ''' <summary>
    ''' For prefix k/kilo and a unit named meter with symbol m, this gives kilometer, km, with
    ''' factor 1000 relative to meter.
    ''' </summary>
    Private Function BuildDerivativeUnit(ByRef OriginalUnit As Unit, ApplyPrefix As Prefix) As Unit
        Dim DerivedUnit As New Unit

        DerivedUnit.Name = ApplyPrefix.WrittenUnit & OriginalUnit.Name
        DerivedUnit.Symbol = ApplyPrefix.Code & OriginalUnit.Symbol
        DerivedUnit.Definition.RelativeUnit = OriginalUnit
        DerivedUnit.Definition.ConversionFactor = ApplyPrefix.Multiplier
        ' ParentUnit points back at the new unit itself. RelativeUnit points at the unit it was
        ' derived from.
        DerivedUnit.Definition.ParentUnit = DerivedUnit

        Return DerivedUnit

    End Function

    Private Sub DerivativeUnitSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub UnitGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles UnitGrid.CellContentClick

        Dim SelectedDerivedUnit As Unit = Nothing
        ' Only clicks in the Delete column can remove a unit.
        If e.ColumnIndex = 0 Then
            For Each DerivedUnit As Unit In DerivedUnits
                ' Both symbol and name must match the clicked row. If several units match, the
                ' last one found is removed.
                If DerivedUnit.Symbol = UnitGrid.Rows(e.RowIndex).Cells(1).Value.ToString AndAlso DerivedUnit.Name = UnitGrid.Rows(e.RowIndex).Cells(2).Value.ToString Then
                    SelectedDerivedUnit = DerivedUnit
                End If
            Next
        End If
        If Not SelectedDerivedUnit Is Nothing Then
            DerivedUnits.Remove(SelectedDerivedUnit)
            RefreshDerivedView()
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Cancel = True
        Me.DialogResult = DialogResult.Cancel

    End Sub

End Class
