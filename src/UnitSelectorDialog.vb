''' <summary>
''' Setting DialogResult ends the modal run and hides the dialog without disposing it (under Mono,
''' Hide alone would leave the caller's window disabled), so the caller reads SelectedUnit and
''' SelectedCategory afterwards and calls Reset before reuse. SelectedUnit left as Nothing means the
''' user cancelled.
''' </summary>
Public Class UnitSelectorDialog
    ''' <summary>
    ''' Every highlighted row references this one style object, so a change to it recolours all of
    ''' them at once.
    ''' </summary>
    Private ColorStyle As New System.Windows.Forms.DataGridViewCellStyle
    Public LimitCategory As UnitCategory
    Public SelectedUnit As Unit
    Public FromUnit As Unit
    Public SelectedCategory As UnitCategory
    Public VisualLimitConversionUnit As Unit
    Public DefaultImage As System.Drawing.Image

    Public Sub Reset()
        ' LimitCategory is not cleared here, so a limit set earlier still applies to the refreshed
        ' list.
        VisualLimitConversionUnit = Nothing ' Clear unit
        DefaultImage = ImageList1.Images(2) ' Copy icon
        SelectedUnit = Nothing
        SelectedCategory = Nothing
        FromUnit = Nothing
        SearchBox.Text = ""
        ShowAllUnits()
    End Sub

    Public Sub LimitToCategory(ByRef TargetCategory As UnitCategory)
        LimitCategory = TargetCategory
        ShowAllRelevantUnits()
    End Sub

    Private Sub UnitSelectorDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SearchBox.Focus()
        ShowAllUnits() ' Initially populate the grid when the window is loaded
        ' Highlighted rows hold a reference to ColorStyle, so setting the colour after the first
        ' fill still reaches them.
        ColorStyle.BackColor = Color.LightBlue
    End Sub

    Public Sub ShowAllRelevantUnits()
        ShowAllUnits()
    End Sub

    Public Sub ShowAllUnits()
        Me.UnitGrid.Rows.Clear() ' Clear any previously displayed results
        ' Under a category limit, only units that FromUnit can convert to are listed, and none are
        ' highlighted. If FromUnit is Nothing the grid stays empty.
        If LimitCategory Is Nothing Then
            For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories ' Loop through all categories
                For Each Unit In Category.Units ' Loop through all units in category
                    ' Highlighting applies only to the unrestricted list. Rows that
                    ' VisualLimitConversionUnit can convert to get ColorStyle.
                    If VisualLimitConversionUnit IsNot Nothing Then
                        If VisualLimitConversionUnit.ConversionPossible(Unit) Then
                            AddHighlightedRow(Unit.Name, Unit.Symbol, Category.Name) ' Show unit (pre-selected)
                        Else
                            AddRow(Unit.Name, Unit.Symbol, Category.Name) ' Show unit
                        End If
                    Else
                        AddRow(Unit.Name, Unit.Symbol, Category.Name) ' Show unit
                    End If
                Next
            Next
        Else
            For Each Unit In LimitCategory.Units ' Loop through all units in category
                If FromUnit IsNot Nothing Then
                    If FromUnit.ConversionPossible(Unit) Then
                        AddRow(Unit.Name, Unit.Symbol, LimitCategory.Name) ' Show unit
                    End If
                End If
            Next
        End If
    End Sub

    Public Sub ShowAllRelevantMatches(ByVal SearchString As String)
        ShowAllMatches(SearchString)
    End Sub

    Public Sub ShowAllMatches(ByVal SearchString As String)
        Me.UnitGrid.Rows.Clear() ' Clear any previously displayed results
        If LimitCategory Is Nothing Then
            For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories ' Loop through all categories
                For Each Unit In Category.Units ' Loop through all units in category
                    If UnitMatch(SearchString, Unit) Then ' If the unit matches
                        If VisualLimitConversionUnit IsNot Nothing Then
                            If VisualLimitConversionUnit.ConversionPossible(Unit) Then
                                AddHighlightedRow(Unit.Name, Unit.Symbol, Category.Name) ' Show unit (pre-selected)
                            Else
                                AddRow(Unit.Name, Unit.Symbol, Category.Name) ' Show unit
                            End If
                        Else
                            AddRow(Unit.Name, Unit.Symbol, Category.Name) ' Show unit
                        End If
                    End If
                Next
            Next
        Else
            For Each Unit In LimitCategory.Units ' Loop through all units in category
                If UnitMatch(SearchString, Unit) Then ' If the unit matches
                    If FromUnit IsNot Nothing Then
                        If FromUnit.ConversionPossible(Unit) Then
                            AddRow(Unit.Name, Unit.Symbol, LimitCategory.Name) ' Show unit
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' String.IndexOf is case-sensitive and culture-aware, so a search for "m" finds a name or
    ''' symbol containing a lower-case m but not one with only "M". An empty search string matches
    ''' every unit.
    ''' </summary>
    Public Function UnitMatch(ByVal SearchString As String, ByRef Unit As Unit)
        If (Unit.Name.IndexOf(SearchString)) <> -1 Then ' If the unit name contains the search string
            Return True ' It's a match
        Else
            If Unit.Symbol.IndexOf(SearchString) > -1 Then ' Check whether the unit symbol is a match
                Return True ' It's a match
            Else
                Return False ' It's not a match
            End If
        End If
    End Function

    Public Sub AddRow(ByVal Name As String, ByVal Symbol As String, ByVal Category As String, Optional ByRef Image As System.Drawing.Image = Nothing)
        ' Every row shows DefaultImage in the image column. Cell 2 holds the unit name that the
        ' selection handlers look up.
        Me.UnitGrid.Rows.Add(DefaultImage, Symbol, Name, Category)
    End Sub

    Public Sub AddHighlightedRow(ByVal Name As String, ByVal Symbol As String, ByVal Category As String, Optional ByRef Image As System.Drawing.Image = Nothing)
        ' Rows.Add returns the new row's index, which is used to restyle only that row.
        Dim RowIndex As Integer = Me.UnitGrid.Rows.Add(DefaultImage, Symbol, Name, Category)
        Me.UnitGrid.Rows(RowIndex).DefaultCellStyle = ColorStyle
    End Sub

    Private Sub SearchBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchBox.KeyDown
        ' This guards the SelectedRows(0) reads below. With an empty list, every key but Escape
        ' falls through to the text box.
        If (Me.UnitGrid.Rows.Count > 0) Then ' If there are any items in the list
            If e.KeyCode = Keys.Enter Then
                If LimitCategory Is Nothing Then
                    For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories ' Find the unit corresponding to the selected unit
                        For Each Unit In Category.Units
                            ' Cells(2) is the Name column. The loops do not stop at the first hit,
                            ' so if two units share a name, the last one in category order is
                            ' chosen.
                            If Unit.Name = Me.UnitGrid.SelectedRows(0).Cells(2).Value.ToString Then
                                Me.SelectedUnit = Unit
                                Me.SelectedCategory = Category
                            End If
                        Next
                    Next
                Else
                    For Each Unit In LimitCategory.Units
                        If Unit.Name = Me.UnitGrid.SelectedRows(0).Cells(2).Value.ToString Then
                            Me.SelectedUnit = Unit
                        End If
                    Next
                End If
                ' Enter leaves the dialog open when no unit name matched.
                If SelectedUnit IsNot Nothing Then ' If a selection has been made
                    Me.DialogResult = DialogResult.OK ' Hide the selector form
                    Converter.Show() ' Show the main form
                End If
            End If
            If e.KeyCode = Keys.Down Then
                If Not Me.UnitGrid.SelectedRows(0).Index >= Me.UnitGrid.RowCount - 1 Then ' If not already at bottom of list
                    ' With FullRowSelect, moving the current cell also moves the selected row.
                    ' Cells(0) is the image column.
                    Me.UnitGrid.CurrentCell = Me.UnitGrid.Rows(Me.UnitGrid.SelectedRows(0).Index + 1).Cells(0) ' Move down a row
                End If
                ' Marking the key handled stops the text box from also moving its caret.
                e.Handled = True
            End If
            If e.KeyCode = Keys.Up Then
                If Not Me.UnitGrid.SelectedRows(0).Index = 0 Then ' If not already at top of list
                    Me.UnitGrid.CurrentCell = Me.UnitGrid.Rows(Me.UnitGrid.SelectedRows(0).Index - 1).Cells(0) ' Move up a row
                End If
                e.Handled = True
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            ' Nothing tells the caller that the dialog was cancelled.
            Me.SelectedUnit = Nothing ' Reset the selected unit to nothing
            Me.DialogResult = DialogResult.Cancel ' Hide the selector form
            Converter.Show() ' Show the main form
            e.Handled = True
        End If
    End Sub

    Private Sub SearchBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchBox.TextChanged
        ' An empty box shows the unfiltered list instead of matching every unit against "".
        If Me.SearchBox.Text = "" Then
            ShowAllRelevantUnits()
        Else
            ShowAllRelevantMatches(Me.SearchBox.Text)
        End If
    End Sub


    Private Sub SelectUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectUnit.Click
        ' With no row selected, as when a search matched nothing, the dialog stays open.
        If Me.UnitGrid.SelectedRows.Count = 0 Then Exit Sub
        If LimitCategory Is Nothing Then
            For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories ' Find the unit corresponding to the selected unit
                For Each Unit In Category.Units
                    If Unit.Name = Me.UnitGrid.SelectedRows(0).Cells(2).Value.ToString Then
                        Me.SelectedUnit = Unit
                        Me.SelectedCategory = Category
                    End If
                Next
            Next
        Else
            For Each Unit In LimitCategory.Units
                If Unit.Name = Me.UnitGrid.SelectedRows(0).Cells(2).Value.ToString Then
                    Me.SelectedUnit = Unit
                End If
            Next
        End If
        Me.DialogResult = DialogResult.OK
        Converter.Show()
    End Sub

    Private Sub UnitGrid_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UnitGrid.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub ' Ignore the column header
        ' SelectedCategory is set only when no category limit is active. Under a limit it keeps
        ' its previous value.
        If LimitCategory Is Nothing Then
            For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories
                For Each Unit In Category.Units
                    If Unit.Name = Me.UnitGrid.Rows(e.RowIndex).Cells(2).Value.ToString Then
                        Me.SelectedUnit = Unit
                        Me.SelectedCategory = Category
                    End If
                Next
            Next
        Else
            For Each Unit In LimitCategory.Units
                If Unit.Name = Me.UnitGrid.Rows(e.RowIndex).Cells(2).Value.ToString Then
                    Me.SelectedUnit = Unit
                End If
            Next
        End If
        Me.DialogResult = DialogResult.OK
        Converter.Show()
    End Sub

    Private Sub UnitGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UnitGrid.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking cell text raises both this event and CellContentDoubleClick, so both
    ''' handlers run for the same row. This one hides the dialog without showing the converter.
    ''' </summary>
    Private Sub UnitGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UnitGrid.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub ' Ignore the column header
        If LimitCategory Is Nothing Then
            For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories
                For Each Unit In Category.Units
                    If Unit.Name = Me.UnitGrid.Rows(e.RowIndex).Cells(2).Value.ToString Then
                        Me.SelectedUnit = Unit
                        Me.SelectedCategory = Category
                    End If
                Next
            Next
        Else
            For Each Unit In LimitCategory.Units
                If Unit.Name = Me.UnitGrid.Rows(e.RowIndex).Cells(2).Value.ToString Then
                    Me.SelectedUnit = Unit
                End If
            Next
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub UnitGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UnitGrid.KeyDown
        If e.KeyCode = Keys.Enter And Me.UnitGrid.SelectedRows.Count > 0 Then
            If LimitCategory Is Nothing Then
                For Each Category As UnitCategory In ConversionDataEtc.ConversionData.Categories ' Find the unit corresponding to the selected unit
                    For Each Unit In Category.Units
                        If Unit.Name = Me.UnitGrid.SelectedRows(0).Cells(2).Value.ToString Then
                            Me.SelectedUnit = Unit
                            Me.SelectedCategory = Category
                        End If
                    Next
                Next
            Else
                For Each Unit In LimitCategory.Units
                    If Unit.Name = Me.UnitGrid.SelectedRows(0).Cells(2).Value.ToString Then
                        Me.SelectedUnit = Unit
                    End If
                Next
            End If
            Me.DialogResult = DialogResult.OK
            Converter.Show()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.SelectedUnit = Nothing
        Me.DialogResult = DialogResult.Cancel
        Converter.Show()
    End Sub
End Class
