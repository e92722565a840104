''' <summary>
''' Form for editing the shared ConversionData categories and the units in each category. Each list
''' box holds plain name strings. Handlers find the matching object by comparing the selected text
''' with Name, and keep it in SelectedCategory or SelectedUnit. TempLinkedUnit holds the base unit
''' chosen for the unit being entered, until AddUnit_Click or Button4_Click writes it. Each edit
''' calls Save and then rebuilds the affected list with SyncCategoryView or SyncUnitList. The unit
''' handlers read SelectedCategory, so a category must be selected first.
''' </summary>
Public Class Editor

    ''' <summary>
    ''' Rebuilds the category list from scratch, so any earlier selection in the list is dropped. If
    ''' two categories share a name, lookups by the selected text always resolve to the first one.
    ''' </summary>
    Public Sub SyncCategoryView()
        CategoryList.Items.Clear()

        For Each C As UnitCategory In ConversionData.Categories
            CategoryList.Items.Add(C.Name)
        Next
    End Sub
    Public SelectedCategory As UnitCategory
    Public SelectedUnit As Unit
    ''' <summary>
    ''' Pending base unit for the unit fields. It is set from a selected unit's own link or by
    ''' Button2_Click, and cleared by ResetUnitEntry.
    ''' </summary>
    Public TempLinkedUnit As Unit

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Editor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SyncCategoryView()
    End Sub

    Private Sub CategoryListGroup_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryListGroup.Enter

    End Sub

    Private Sub DeleteCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCategory.Click
        If CategoryList.SelectedIndex = -1 Then Exit Sub


        ' Removes only the first category whose name equals the selected text; Exit For stops the
        ' search there.
        For Each cat As UnitCategory In ConversionData.Categories
            If cat.Name = CategoryList.SelectedItem.ToString Then
                Call ConversionData.RemoveCategory(cat)
                Exit For
            End If
        Next

        ' The data is saved before the list is rebuilt, so the list shows what was stored.
        Call Save()
        Call SyncCategoryView()

        If CategoryList.SelectedIndex <> -1 Then
            UnitGroup.Visible = True
            For Each C As UnitCategory In ConversionData.Categories
                If C.Name = CategoryList.SelectedItem.ToString Then
                    SelectedCategory = C
                    Call SyncUnitList()
                    Exit For
                End If
            Next
        Else
            UnitGroup.Visible = False
            SelectedCategory = Nothing

        End If

    End Sub


    Private Sub AddCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddCategory.Click
        ' The category is built from the two text boxes as typed; no check is made here on an
        ' empty or repeated name.
        Call ConversionData.AddCategory(CategoryName.Text, CategoryDescription.Text)

        Call Save()
        Call SyncCategoryView()

    End Sub

    Private Sub CategoryList_DisplayMemberChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CategoryList.DisplayMemberChanged

    End Sub

    Private Sub CategoryList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryList.SelectedIndexChanged
        ' Filling the name and description boxes lets Button3_Click edit this category in place.
        ' SyncUnitList runs after the loop, once SelectedCategory points at the match.
        If CategoryList.SelectedIndex <> -1 Then
            UnitGroup.Visible = True
            For Each C As UnitCategory In ConversionData.Categories
                If C.Name = CategoryList.SelectedItem.ToString Then
                    SelectedCategory = C
                    CategoryName.Text = SelectedCategory.Name
                    CategoryDescription.Text = SelectedCategory.Description
                    Exit For
                End If
            Next
            Call SyncUnitList()
        Else
            UnitGroup.Visible = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If UnitList.SelectedIndex = -1 Then Exit Sub


        ' As with categories, only the first unit whose name matches is removed.
        For Each unit As Unit In SelectedCategory.Units
            If unit.Name = UnitList.SelectedItem.ToString Then
                Call SelectedCategory.RemoveUnit(unit)
                Exit For
            End If
        Next

        If UnitList.SelectedIndex <> -1 Then
            For Each u As Unit In SelectedCategory.Units
                If u.Name = UnitList.SelectedItem.ToString Then
                    SelectedUnit = u
                End If
            Next
        Else
            SelectedUnit = Nothing
        End If
        Call Save()
        Call SyncUnitList()
    End Sub

    Private Sub UnitList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitList.SelectedIndexChanged
        If UnitList.SelectedIndex <> -1 Then
            For Each unit As Unit In SelectedCategory.Units
                If unit.Name = UnitList.SelectedItem.ToString Then
                    SelectedUnit = unit
                    ' Starting TempLinkedUnit at the unit's current link means Button4_Click keeps
                    ' that link unless Button2_Click picks another.
                    TempLinkedUnit = SelectedUnit.Definition.RelativeUnit
                    UnitName.Text = SelectedUnit.Name
                    UnitSymbol.Text = SelectedUnit.Symbol

                    ' A unit with no base unit is shown as "N/A" instead of a name.
                    If SelectedUnit.Definition.RelativeUnit Is Nothing Then
                        LinkedUnit.Text = "N/A"
                    Else
                        LinkedUnit.Text = SelectedUnit.Definition.RelativeUnit.Name
                    End If
                    ' The numeric factor is converted to text for display; Button4_Click converts
                    ' it back on save.
                    ConversionFactor.Text = SelectedUnit.Definition.ConversionFactor
                End If
            Next
        Else
            SelectedUnit = Nothing
        End If
    End Sub

    Private Sub UnitGroup_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitGroup.Enter

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If UnitLinkList.SelectedIndex = -1 Then Exit Sub
        ' Picks the unit whose name matches the link list's selection. With a unit selected, the
        ' link is applied and saved at once; with none, it is only staged for AddUnit_Click.
        For Each u As Unit In SelectedCategory.Units
            If u.Name = UnitLinkList.SelectedItem.ToString Then
                TempLinkedUnit = u
            End If
        Next
        If TempLinkedUnit Is Nothing Then
            LinkedUnit.Text = "N/A"

        Else
            LinkedUnit.Text = TempLinkedUnit.Name
            If SelectedUnit Is Nothing Then
            Else
                SelectedUnit.Definition.RelativeUnit = TempLinkedUnit
            End If
            Call Save()
        End If
    End Sub

    Private Sub AddUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddUnit.Click
        ' Non-numeric input such as "abc" ends the handler with no change, while "2.54" passes and
        ' is handed on as text.
        If Not IsNumeric(ConversionFactor.Text) Then Exit Sub
        ' The base unit comes from TempLinkedUnit, set by Link Conversion or to a selected unit's
        ' own link and cleared by ResetUnitEntry, not from the LinkedUnit text box.
        SelectedCategory.AddUnit(UnitName.Text, UnitSymbol.Text, TempLinkedUnit, ConversionFactor.Text)
        Call Save()
        Call SyncUnitList()
        ' Clearing the fields afterwards stops the next new unit from taking this one's link or
        ' factor.
        Call ResetUnitEntry()
    End Sub

    ''' <summary>
    ''' Both lists are filled from the same units in the same order, so they show the same names at
    ''' the same positions.
    ''' </summary>
    Public Sub SyncUnitList()
        UnitList.Items.Clear()
        UnitLinkList.Items.Clear()
        For Each unit As Unit In SelectedCategory.Units
            UnitList.Items.Add(unit.Name)
            UnitLinkList.Items.Add(unit.Name)
        Next
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Renames the selected category from the text boxes. The list is rebuilt afterwards
        ' because its items are name strings.
        If SelectedCategory Is Nothing Then Exit Sub

        SelectedCategory.Name = CategoryName.Text
        SelectedCategory.Description = CategoryDescription.Text
        Call Save()
        Call SyncCategoryView()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Updating needs both a selected unit and a numeric factor; otherwise nothing is written.
        If SelectedUnit Is Nothing Then Exit Sub
        If Not IsNumeric(ConversionFactor.Text) Then Exit Sub

        SelectedUnit.Name = UnitName.Text
        SelectedUnit.Symbol = UnitSymbol.Text
        SelectedUnit.Definition.ConversionFactor = ConversionFactor.Text
        ' The link is set from TempLinkedUnit: the unit's own link, unless Link Conversion chose
        ' another since it was selected.
        SelectedUnit.Definition.RelativeUnit = TempLinkedUnit
        Call Save()
        Call SyncUnitList()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Call ResetUnitEntry()

    End Sub

    ''' <summary>
    ''' Returns the unit fields to a blank new-unit state, with a default factor of "1.0", and puts
    ''' focus on the name box for typing.
    ''' </summary>
    Public Sub ResetUnitEntry()
        SelectedUnit = Nothing
        TempLinkedUnit = Nothing
        UnitName.Text = ""
        UnitSymbol.Text = ""
        LinkedUnit.Text = ""
        ConversionFactor.Text = "1.0"
        UnitName.Focus()

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If SelectedUnit Is Nothing Then Exit Sub
        ' The dialog builds its units from SelectedUnit before it opens; when it closes with
        ' Cancel set, nothing is added.
        Call DerivativeUnitSet.BuildDerivativeUnits(SelectedUnit)
        DerivativeUnitSet.ShowDialog()
        If DerivativeUnitSet.Cancel Then Exit Sub

        For Each unit As Unit In DerivativeUnitSet.DerivedUnits
            ' Derived units go straight into the Units collection, not through AddUnit.
            SelectedCategory.Units.Add(unit)
        Next

        Call SyncUnitList()

        Call Save()

    End Sub
End Class
