''' <summary>
''' Converter is the main window: it converts a number typed on the left from one unit into another
''' shown on the right, and it remembers the user's choices between runs. Picking units through
''' UnitSelectorDialog, editing the left value, swapping sides and clearing units all end in
''' CalculateConversion. CalculateConversion sets which prompts, values and buttons are shown, calls
''' Unit.Convert and sends the result to the right box through FormatNumberBox. Most handlers then
''' copy units and value into ConfigurationDetails.ActiveConfiguration and call SaveConfiguration.
''' The shared SuspendConversion flag stops a text rewrite from triggering its own edit handler.
''' Load must read the conversion data before restoring units, because stored units are matched
''' against the loaded ones.
''' </summary>
Public Class Converter
    Public SelectedUnitLeft As Unit
    Public SelectedUnitRight As Unit
    Public SelectedCategoryLeft As UnitCategory
    ''' <summary>
    ''' Numeric values are kept apart from the box text, which is rounded and grouped for display.
    ''' Conversions and clipboard copies use these numbers, not the text.
    ''' </summary>
    Public ActualValueLeft As Double
    Public ActualValueRight As Double

    ''' <summary>
    ''' While True, CalculateConversion returns at once and ValueLeft_TextChanged ignores edits.
    ''' This lets code rewrite ValueLeft.Text without starting a new conversion.
    ''' </summary>
    Public SuspendConversion As Boolean

    ''' <summary>
    ''' Force is only needed while the form is hidden, as during Load. Any exception is caught and
    ''' dropped, so a failing Convert leaves the right value unchanged.
    ''' </summary>
    Public Sub CalculateConversion(Optional ByVal Force As Boolean = False)
        Dim NoUnitsSelected As Boolean
        Try
            ' Set by SetSourceValue and SwitchUnits_Click while they write into the boxes.
            If SuspendConversion Then Exit Sub
            ' Both operands are evaluated because of And, but the result is the same as a
            ' short-circuit test.
            If Me.Visible = False And Force = False Then Exit Sub

            'Check for non-selected units
            If SelectedUnitLeft Is Nothing Then
                NoUnitsSelected = True
                SwitchUnits.Enabled = False
                UnitLeft.Text = "Click to Select Unit"
                UnitLeft.Enabled = True
                LeftHelp.Visible = True
                LeftHelp.ForeColor = Color.Red
                ValueLeft.Visible = False
            End If
            ' With no right unit, the right side is hidden entirely if the left is also missing.
            ' Otherwise the left value is shown and the user is prompted to pick a right unit.
            If SelectedUnitRight Is Nothing Then
                NoUnitsSelected = True
                SwitchUnits.Enabled = False
                If SelectedUnitLeft Is Nothing Then
                    UnitRight.Text = ""
                    UnitRight.Enabled = False
                    RightHelp.Visible = False
                    RightHelp.ForeColor = Color.DarkGray
                    ValueRight.Visible = False
                Else
                    UnitRight.Text = "Click to Select Unit"
                    UnitRight.Enabled = True
                    RightHelp.Visible = True
                    RightHelp.ForeColor = Color.Red
                    ValueRight.Visible = False
                    LeftHelp.Visible = False
                    ValueLeft.Visible = True
                End If
            ElseIf Not SelectedUnitLeft Is Nothing Then
                ' Both units are set, so the normal layout comes back. If only the right unit is
                ' set, neither branch runs and the right side keeps its previous state.
                UnitRight.Enabled = True
                ValueRight.Visible = True
                RightHelp.Visible = False
                SwitchUnits.Enabled = True
                LeftHelp.Visible = False
                ValueLeft.Visible = True
            End If


            ' Only runs when both units are set. The result is written to ActualValueRight and
            ' shown formatted on the right.
            If Not NoUnitsSelected Then
                Dim NewValue As Double = SelectedUnitLeft.Convert(SelectedUnitRight, GetSourceValue())
                SetDestinationValue(NewValue)
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Opens the unit picker with no category limit. The current right unit is passed only as a
    ''' visual hint.
    ''' </summary>
    Private Sub UnitLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitLeft.Click
        Try
            UnitSelectorDialog.Reset()
            UnitSelectorDialog.DefaultImage = UnitSelectorDialog.ImageList1.Images(0)

            If Not SelectedUnitRight Is Nothing Then
                UnitSelectorDialog.VisualLimitConversionUnit = SelectedUnitRight
            End If

            UnitSelectorDialog.LimitToCategory(Nothing)
            UnitSelectorDialog.ShowDialog()
            UnitSelectorDialog.SearchBox.Focus()

            ' A Nothing SelectedUnit means the picker closed without a choice, and both units stay
            ' as they were.
            If Not UnitSelectorDialog.SelectedUnit Is Nothing Then
                If Not SelectedUnitRight Is Nothing Then
                    ' A new left unit that cannot convert to the current right unit clears the
                    ' right unit, so CalculateConversion will prompt for a new one.
                    If UnitSelectorDialog.SelectedUnit.ConversionPossible(SelectedUnitRight) Then
                        SelectedUnitLeft = UnitSelectorDialog.SelectedUnit
                        SelectedCategoryLeft = UnitSelectorDialog.SelectedCategory
                        UnitLeft.Text = SelectedUnitLeft.Name
                    Else
                        SelectedUnitLeft = UnitSelectorDialog.SelectedUnit
                        SelectedCategoryLeft = UnitSelectorDialog.SelectedCategory
                        UnitLeft.Text = SelectedUnitLeft.Name

                        SelectedUnitRight = Nothing
                        UnitRight.Text = ""
                    End If
                Else
                    SelectedUnitLeft = UnitSelectorDialog.SelectedUnit
                    SelectedCategoryLeft = UnitSelectorDialog.SelectedCategory
                    UnitLeft.Text = SelectedUnitLeft.Name
                    UnitRight.Focus()

                End If
            End If

            ' Runs after a cancelled dialog too, so the stored source unit, category and value are
            ' rewritten with unchanged data.
            CalculateConversion()
            ConfigurationDetails.ActiveConfiguration.SourceUnit = SelectedUnitLeft
            ConfigurationDetails.ActiveConfiguration.SelectedCategoryLeft = SelectedCategoryLeft
            ConfigurationDetails.ActiveConfiguration.Value = GetSourceValue()
            ConfigurationDetails.SaveConfiguration()


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a web address from the fixed site text plus sCat and hands it to the shell.
    ''' UseShellExecute = True means the system's default handler for web addresses opens it.
    ''' Failures such as no handler are caught and ignored.
    ''' </summary>
    Public Sub LaunchZRCat(ByVal sCat As String)

        Try
            Dim MyInfo As ProcessStartInfo

            ' Set the required info
            MyInfo = New ProcessStartInfo()
            MyInfo.Verb = "open"
            ' I usually don't want to launch the process in a hidden window
            MyInfo.WindowStyle = ProcessWindowStyle.Normal
            MyInfo.FileName = "http://www.evtevio.example/" & sCat & "/"
            MyInfo.UseShellExecute = True
            MyInfo.WorkingDirectory = "C:\"

            Process.Start(MyInfo)
        Catch ex As Exception
        End Try

    End Sub

    Public Sub LaunchZR()

        Try
            Dim MyInfo As ProcessStartInfo

            ' Set the required info
            MyInfo = New ProcessStartInfo()
            MyInfo.Verb = "open"
            ' I usually don't want to launch the process in a hidden window
            MyInfo.WindowStyle = ProcessWindowStyle.Normal
            MyInfo.FileName = "http://www.evtevio.example"
            MyInfo.UseShellExecute = True
            Process.Start(MyInfo)
        Catch ex As Exception
        End Try

    End Sub



    ''' <summary>
    ''' Stored configuration holds its own Unit objects. This maps one back to the instance in the
    ''' loaded conversion data by matching Name and Symbol. Categories and units are scanned in load
    ''' order and the first match wins. Nothing comes back when there is no match or the input is
    ''' Nothing.
    ''' </summary>
    Public Function ReturnActualUnit(ByVal SavedRepresentation As Unit) As Unit
        If SavedRepresentation Is Nothing Then Return Nothing

        For Each LoadedCategory As UnitCategory In ConversionDataEtc.ConversionData.Categories
            For Each LoadedUnit As Unit In LoadedCategory.Units
                If LoadedUnit.Name = SavedRepresentation.Name AndAlso LoadedUnit.Symbol = SavedRepresentation.Symbol Then
                    Return LoadedUnit
                End If
            Next
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' Same lookup for categories, matched on Name and Description. This lets the restored left
    ''' category be passed to LimitToCategory as a loaded instance.
    ''' </summary>
    Public Function ReturnActualCategory(ByVal SavedRepresentation As UnitCategory) As UnitCategory

        If SavedRepresentation Is Nothing Then Return Nothing

        For Each LoadedCategory As UnitCategory In ConversionDataEtc.ConversionData.Categories
            If SavedRepresentation.Name = LoadedCategory.Name AndAlso SavedRepresentation.Description = LoadedCategory.Description Then
                Return LoadedCategory
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Saving is skipped until ConfigurationDetails reports the configuration as loaded, so edits
    ''' before then only update memory.
    ''' </summary>
    Public Sub EvaluateSourceChanges()
        CalculateConversion(False)
        ConfigurationDetails.ActiveConfiguration.Value = GetSourceValue()
        If ConfigurationDetails.ConfigurationLoaded Then ConfigurationDetails.SaveConfiguration()

    End Sub

    Public Function GetSourceValue() As Double
        Return ActualValueLeft
    End Function

    Public Function SetSourceValue(ByVal TargetValue As Double, Optional ByVal SwapFlag As Boolean = False) As Boolean
        ' Writing ValueLeft.Text below raises ValueLeft_TextChanged again. The flag makes that
        ' nested call do nothing instead of reformatting in a loop.
        SuspendConversion = True
        ActualValueLeft = TargetValue

        ' Writing Text moves the caret to the start, so it is put back at the same distance from
        ' the end, where typing goes on after a grouping separator is added.
        Dim CaretFromEnd As Integer = ValueLeft.TextLength - ValueLeft.SelectionStart
        ' For example, text "1234" with the caret at the end gives CaretFromEnd = 0. After
        ' formatting to "1,234" the caret goes to 5, still at the end. Math.Max keeps the position
        ' at 0 or above when the new text is shorter.
        ValueLeft.Text = FormatNumberBox(TargetValue, SwapFlag, ValueLeft.Text)
        ValueLeft.SelectionStart = Math.Max(0, ValueLeft.TextLength - CaretFromEnd)
        SuspendConversion = False
        Return True

    End Function

    ''' <summary>
    ''' Formats a value for one of the number boxes in a limited width. Values whose whole digits
    ''' plus fraction length fit within 7 are shown in full with grouping. Longer values are rounded
    ''' or switched to scientific notation. With SwapFlag False, SourceEdit is the text the user is
    ''' typing, and it is kept when it ends in a decimal separator.
    ''' </summary>
    Public Function FormatNumberBox(ByVal RawValue As Double, Optional ByVal SwapFlag As Boolean = False, Optional ByVal SourceEdit As String = "") As String
        Dim PossibleDecimalSep As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
        Dim Length As Long
        Dim FractionText As String
        Dim WholeLength As Long
        Try
            ' The fraction is turned into text and parsed as Decimal, so exponent text such as
            ' 1E-05 becomes plain digits. If that parse fails, the Double's own text is used.
            FractionText = Decimal.Parse(RawValue - Math.Truncate(RawValue), Globalization.NumberStyles.AllowExponent)
        Catch
            FractionText = RawValue - Math.Truncate(RawValue)
        End Try

        ' Counts the fraction text minus one. For 1234.5 the text is "0.5", giving 2, which is one
        ' more than the number of fraction digits. A zero fraction gives "0", so Length is 0.
        Length = FractionText.Replace(" ", "").Length - 1

        Const AllowedAtMostDigits As Long = 7

        Dim FormattedValue As String

        Dim WholeValue As Double = Math.Truncate(RawValue)

        ' Digits before the fraction. For 1234.5, WholeValue is 1234, so WholeLength is 4.
        WholeLength = WholeValue.ToString.Replace(PossibleDecimalSep, "").Length

        ' For 1234.5, 4 + 2 = 6 fits, so it is formatted with N2 as "1,234.50" in a culture using
        ' comma grouping, and trimmed to "1,234.5".
        If WholeLength + Length <= AllowedAtMostDigits Then
            'still fits well
            If Length = 0 Then
                If Not SwapFlag Then
                    ' A whole value typed as "12" plus the separator would otherwise be rewritten
                    ' to "12" on every keystroke. Keeping the user's text lets them go on typing
                    ' the fraction.
                    If SourceEdit.Length > 0 Then
                        If SourceEdit.Contains(PossibleDecimalSep) = True Then
                            FormattedValue = SourceEdit
                        Else
                            FormattedValue = RawValue.ToString("N0")
                        End If
                    Else
                        FormattedValue = RawValue.ToString("N0")
                    End If


                Else
                    FormattedValue = RawValue.ToString("N0")
                End If

            Else
                ' N with Length decimals can add a trailing zero, as with N2 giving "1,234.50", so
                ' zeros are trimmed.
                FormattedValue = RawValue.ToString("N" & Length)
                FormattedValue = FormattedValue.TrimEnd("0")
                ' If rounding left only zeros after the point, trimming leaves a bare "."; a 0 is
                ' put back so the text reads like "2.0".
                If FormattedValue.Last = "." Then FormattedValue = FormattedValue & "0"
            End If

            Return FormattedValue
        Else
            ' Positive values between 0.0001 and 400 that have a fraction keep up to 9 −
            ' WholeLength decimals. For example, 3.14159265358979 has a fraction longer than 8 and
            ' is shown as "3.14159265".
            If RawValue > 0.0001 And RawValue < 400 And Length > 0 Then
                Dim MaximumPrecision As Long
                MaximumPrecision = AllowedAtMostDigits + 2 - WholeLength
                If Length < MaximumPrecision Then
                    MaximumPrecision = Length
                End If
                FormattedValue = RawValue.ToString("N" & MaximumPrecision)

                FormattedValue = FormattedValue.TrimEnd("0")
                If FormattedValue.Last = PossibleDecimalSep Then FormattedValue = FormattedValue & "0"
                Return FormattedValue
            Else

                'Doesn't Fit!
                If WholeLength <= 5 Then
                    ' Reached by values that did not fit and failed the range test above, for
                    ' example 1234.56789, which becomes "1,234.57" through the default two
                    ' decimals of N.
                    If WholeLength >= 2 Then
                        'I don't need that much precision on those numbers
                        Return Math.Round(RawValue, 2).ToString("N")

                    ElseIf RawValue > 1 Then
                        'I only need 6 total For anything -> 99.999
                        Return Math.Round(RawValue, 6).ToString("N6")
                    Else
                        ' Small values with a single whole digit, such as 0.00001234, become
                        ' "1.23E-005".
                        Return RawValue.ToString("0.00E+000")

                    End If
                ElseIf Length = 0 And WholeLength < 8 Then
                    ' Reached only when the value has no fraction and fewer than 8 whole digits.
                    Return RawValue.ToString("N0")
                ElseIf Length = 1 And WholeLength = 6 Then
                    Return RawValue.ToString("N1")
                Else
                    ' Rounded text of exactly 7 characters gets one decimal. Anything else goes
                    ' scientific, for example 12345678 gives "12345678" (8 characters) and so
                    ' "1.23E+007".
                    If Math.Round(RawValue, 1).ToString.Length = 7 Then
                        Return Math.Round(RawValue, 1).ToString("N1")
                    Else
                        Return RawValue.ToString("0.00E+000")

                    End If

                End If


            End If
        End If
    End Function

    ''' <summary>
    ''' SwapFlag True makes FormatNumberBox ignore edit text, so the right box is always fully
    ''' reformatted from the number.
    ''' </summary>
    Public Function SetDestinationValue(ByVal TargetValue As Double) As Boolean
        ActualValueRight = TargetValue

        ValueRight.Text = FormatNumberBox(TargetValue, True)
        Return True

    End Function
    Public Function GetDestinationValue() As Double
        Return ActualValueRight
    End Function

    ''' <summary>
    ''' The order matters: the unit data must be read before ReturnActualUnit and
    ''' ReturnActualCategory scan it, and the configuration loaded before ActiveConfiguration is
    ''' read.
    ''' </summary>
    Private Sub Converter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ConversionDataEtc.Read()
        CustomConversions.InitializeCustomConversions()
        ConfigurationDetails.LoadConfiguration()
        ' Mono's TextBox shows its own edit menu unless ContextMenu is set, even to Nothing.
        ValueRight.ContextMenu = Nothing


        'Configuration options
        If ConfigurationDetails.ActiveConfiguration.ShowTips Then
            ShowTipsToolStripMenuItem.Checked = True
        Else
            ShowTipsToolStripMenuItem.Checked = False
        End If
        'Save Value
        If ConfigurationDetails.ActiveConfiguration.SaveValue Then
            SaveInputValueToolStripMenuItem.Checked = True
            ' SwapFlag True formats the saved value from scratch instead of keeping the current
            ' box text. When the value is not saved, the box starts at 1.
            SetSourceValue(ConfigurationDetails.ActiveConfiguration.Value, True)
        Else
            SetSourceValue(1, False)
            SaveInputValueToolStripMenuItem.Checked = False
        End If
        'Save Source Unit
        If ConfigurationDetails.ActiveConfiguration.SaveSourceUnit Then
            SourceUnitToolStripMenuItem.Checked = True
            SelectedUnitLeft = ReturnActualUnit(ConfigurationDetails.ActiveConfiguration.SourceUnit)
            If Not SelectedUnitLeft Is Nothing Then UnitLeft.Text = SelectedUnitLeft.Name
            SelectedCategoryLeft = ReturnActualCategory(ConfigurationDetails.ActiveConfiguration.SelectedCategoryLeft)

            ' The left value is shown even if the saved unit was not found. The forced
            ' CalculateConversion at the end lays the controls out again from the actual units.
            LeftHelp.Visible = False
            ValueLeft.Visible = True
        End If
        'Save Destination Unit
        If ConfigurationDetails.ActiveConfiguration.SaveDestinationUnit Then
            DestinationUnitToolStripMenuItem.Checked = True
            SelectedUnitRight = ReturnActualUnit(ConfigurationDetails.ActiveConfiguration.DestinationUnit)
            If Not SelectedUnitRight Is Nothing Then UnitRight.Text = SelectedUnitRight.Name
        End If

        ' Reads the menu check set just above, writes it back to the configuration and saves.
        EvaluateTips()

        ' Forced because the form is not visible yet during Load, so an unforced call would return
        ' without doing anything.
        CalculateConversion(True)
        If My.Application.CommandLineArgs.Contains("/editor") Then Editor.Show()

    End Sub

    ''' <summary>
    ''' Limits the picker to the left unit's category and passes the left unit as FromUnit. A
    ''' cancelled dialog keeps the current right unit.
    ''' </summary>
    Private Sub UnitRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitRight.Click
        Try
            UnitSelectorDialog.Reset()
            UnitSelectorDialog.DefaultImage = UnitSelectorDialog.ImageList1.Images(1)
            UnitSelectorDialog.LimitToCategory(SelectedCategoryLeft)
            UnitSelectorDialog.FromUnit = SelectedUnitLeft
            UnitSelectorDialog.ShowDialog()
            UnitSelectorDialog.SearchBox.Focus()

            If Not UnitSelectorDialog.SelectedUnit Is Nothing Then
                SelectedUnitRight = UnitSelectorDialog.SelectedUnit
                UnitRight.Text = SelectedUnitRight.Name

            End If
            CalculateConversion()
            ConfigurationDetails.ActiveConfiguration.DestinationUnit = SelectedUnitRight

            ConfigurationDetails.ActiveConfiguration.Value = GetSourceValue()
            ConfigurationDetails.SaveConfiguration()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses Checked as it stands when called, so a menu click must already have toggled it. Both
    ''' the main form's and the selector's tooltips follow it, and the configuration is saved either
    ''' way.
    ''' </summary>
    Sub EvaluateTips()
        If ShowTipsToolStripMenuItem.Checked Then
            ConfigurationDetails.ActiveConfiguration.ShowTips = True
            ControlToolTip.Active = True
            UnitSelectorDialog.SelectorToolTip.Active = True
            ConfigurationDetails.SaveConfiguration()

        Else
            ConfigurationDetails.ActiveConfiguration.ShowTips = False
            ControlToolTip.Active = False
            UnitSelectorDialog.SelectorToolTip.Active = False
            ConfigurationDetails.SaveConfiguration()

        End If

    End Sub

    ''' <summary>
    ''' The old right value becomes the new left value. CalculateConversion then recomputes the
    ''' right side from it instead of keeping the copied old left value. The button is disabled by
    ''' CalculateConversion unless both units are set, and reading .Name needs both.
    ''' </summary>
    Private Sub SwitchUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchUnits.Click
        Try
            'Maintain original values
            Dim OriginalSourceUnit As Unit = SelectedUnitLeft
            Dim OriginalDestinationUnit As Unit = SelectedUnitRight
            Dim OriginalSourceValue As Double = GetSourceValue()
            Dim OriginalDestinationValue As Double = GetDestinationValue()

            ' Keeps the box writes from starting a conversion. SetSourceValue also clears the flag
            ' on return. The Catch resets it so a failure cannot leave conversions stopped.
            SuspendConversion = True
            'Switch
            SelectedUnitLeft = OriginalDestinationUnit
            SelectedUnitRight = OriginalSourceUnit
            UnitLeft.Text = SelectedUnitLeft.Name
            UnitRight.Text = SelectedUnitRight.Name
            SetSourceValue(OriginalDestinationValue, True)
            SetDestinationValue(OriginalSourceValue)

            SuspendConversion = False
            CalculateConversion()
            ConfigurationDetails.ActiveConfiguration.SourceUnit = SelectedUnitLeft
            ConfigurationDetails.ActiveConfiguration.DestinationUnit = SelectedUnitRight
            ConfigurationDetails.ActiveConfiguration.Value = GetSourceValue()
            ConfigurationDetails.SaveConfiguration()
        Catch ex As Exception
            SuspendConversion = False
        End Try

    End Sub

    ''' <summary>
    ''' End stops the process at once, without the form's normal closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Clears the left unit and category. CalculateConversion then turns the left side back into
    ''' the "Click to Select Unit" prompt and hides the right side.
    ''' </summary>
    Private Sub SourceUnitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceUnitToolStripMenuItem1.Click
        SelectedUnitLeft = Nothing
        SelectedCategoryLeft = Nothing
        CalculateConversion()
        ConfigurationDetails.ActiveConfiguration.SourceUnit = Nothing
        ConfigurationDetails.SaveConfiguration()
    End Sub

    ''' <summary>
    ''' Clears only the right unit, so CalculateConversion prompts for a new right unit while the
    ''' left value stays visible.
    ''' </summary>
    Private Sub DestinationUnitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DestinationUnitToolStripMenuItem1.Click
        SelectedUnitRight = Nothing
        CalculateConversion()
        ConfigurationDetails.ActiveConfiguration.DestinationUnit = Nothing
        ConfigurationDetails.SaveConfiguration()
    End Sub

    ''' <summary>
    ''' Resets the input to 1 and saves it as the current value.
    ''' </summary>
    Private Sub InputValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputValueToolStripMenuItem.Click
        SetSourceValue(1, True)
        CalculateConversion()
        ConfigurationDetails.ActiveConfiguration.Value = GetSourceValue()
        ConfigurationDetails.SaveConfiguration()
    End Sub

    Private Sub ShowTipsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTipsToolStripMenuItem.Click
        EvaluateTips()
    End Sub

    ''' <summary>
    ''' Turning the option on stores the current left unit and category right away, so they are
    ''' saved even if the user never picks again.
    ''' </summary>
    Private Sub SourceUnitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceUnitToolStripMenuItem.Click
        If SourceUnitToolStripMenuItem.Checked Then
            ConfigurationDetails.ActiveConfiguration.SaveSourceUnit = True
            ConfigurationDetails.ActiveConfiguration.SourceUnit = SelectedUnitLeft
            ConfigurationDetails.ActiveConfiguration.SelectedCategoryLeft = SelectedCategoryLeft

        Else
            ConfigurationDetails.ActiveConfiguration.SaveSourceUnit = False
        End If
        ConfigurationDetails.SaveConfiguration()
    End Sub

    Private Sub DestinationUnitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DestinationUnitToolStripMenuItem.Click
        If DestinationUnitToolStripMenuItem.Checked Then
            ConfigurationDetails.ActiveConfiguration.SaveDestinationUnit = True
            ConfigurationDetails.ActiveConfiguration.DestinationUnit = SelectedUnitRight
        Else
            ConfigurationDetails.ActiveConfiguration.SaveDestinationUnit = False
        End If
        ConfigurationDetails.SaveConfiguration()
    End Sub

    ''' <summary>
    ''' Turning the option off also stores 0, but Load then starts from 1 because SaveValue is
    ''' False.
    ''' </summary>
    Private Sub SaveInputValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveInputValueToolStripMenuItem.Click
        If SaveInputValueToolStripMenuItem.Checked Then
            ConfigurationDetails.ActiveConfiguration.SaveValue = True
            ConfigurationDetails.ActiveConfiguration.Value = GetSourceValue()
        Else
            ConfigurationDetails.ActiveConfiguration.SaveValue = False
            ConfigurationDetails.ActiveConfiguration.Value = 0
        End If
        ConfigurationDetails.SaveConfiguration()
    End Sub

    ''' <summary>
    ''' Each of these menu items opens the same site with a fixed path segment, through LaunchZRCat.
    ''' </summary>
    Private Sub ComputersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComputersToolStripMenuItem.Click
        LaunchZRCat("computing")
    End Sub

    Private Sub MoneyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoneyToolStripMenuItem.Click
        LaunchZRCat("money")
    End Sub

    Private Sub MarketingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarketingToolStripMenuItem.Click
        LaunchZRCat("marketing")
    End Sub

    Private Sub HomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeToolStripMenuItem.Click
        LaunchZRCat("home")
    End Sub

    Private Sub HealthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HealthToolStripMenuItem.Click
        LaunchZRCat("health")
    End Sub

    Private Sub EntertainmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntertainmentToolStripMenuItem.Click
        LaunchZRCat("fun")
    End Sub

    Private Sub SportsAndRecreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SportsAndRecreationToolStripMenuItem.Click
        LaunchZRCat("sports")
    End Sub

    Private Sub SocietyAndCultureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocietyAndCultureToolStripMenuItem.Click
        LaunchZRCat("society")
    End Sub

    Private Sub BusinessToBusinessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusinessToBusinessToolStripMenuItem.Click
        LaunchZRCat("businesstobusiness")
    End Sub

    Private Sub Copyright2008EvteViocomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copyright2008EvteViocomToolStripMenuItem.Click
        LaunchZR()
    End Sub

    Private Sub LeftHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Valid text updates the stored value and converts. Invalid text turns the box red and hides
    ''' the right side until the text parses again.
    ''' </summary>
    Private Sub ValueLeft_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueLeft.TextChanged
        If Not SuspendConversion Then
            If IsNumeric(ValueLeft.Text) Then
                ValueLeft.BackColor = Color.FromArgb(210, 214, 218)
                If Not SelectedUnitRight Is Nothing Then
                    ValueRight.Visible = True
                    RightHelp.Visible = False
                    UnitRight.Text = SelectedUnitRight.Name
                    UnitRight.Enabled = True

                End If
                ' The text is converted to Double by the call, which IsNumeric has already
                ' checked. SetSourceValue then reformats the box under SuspendConversion.
                SetSourceValue(ValueLeft.Text)
                EvaluateSourceChanges()
            Else

                ValueLeft.BackColor = Color.Red
                ValueRight.Visible = False
                RightHelp.Visible = False
                UnitRight.Enabled = False
                UnitRight.Text = ""

            End If
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click


    End Sub

    Private Sub ValueRight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueRight.TextChanged

    End Sub

    Private Sub Background1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Background1.Click

    End Sub

    ''' <summary>
    ''' Does the same as DestinationUnitToolStripMenuItem1_Click.
    ''' </summary>
    Private Sub ResetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem1.Click
        SelectedUnitRight = Nothing
        CalculateConversion()
        ConfigurationDetails.ActiveConfiguration.DestinationUnit = Nothing
        ConfigurationDetails.SaveConfiguration()
    End Sub

    ''' <summary>
    ''' Copies one decimal only when it differs from the whole-number rounding. For example, 2.04
    ''' gives "2.0" and "2", both parsing to 2, so "2" is copied, while 2.46 gives "2.5". The copied
    ''' text includes group separators.
    ''' </summary>
    Private Sub RoundedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoundedToolStripMenuItem.Click
        If Not Double.Parse(ActualValueRight.ToString("N1")) = Double.Parse(ActualValueRight.ToString("N0")) Then
            Clipboard.SetText(ActualValueRight.ToString("N1"))
        Else
            Clipboard.SetText(ActualValueRight.ToString("N0"))
        End If

    End Sub

    Private Sub PreciseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreciseToolStripMenuItem.Click

        Dim GoodValue As String
        Try
            ' Parsing the Double's text as Decimal turns exponent text such as 1.5E-05 into
            ' "0.000015". Values outside Decimal's range fail to parse and fall back to the
            ' Double's own text.
            GoodValue = Decimal.Parse(ActualValueRight, Globalization.NumberStyles.Float)
        Catch
            GoodValue = ActualValueRight
        End Try

        Clipboard.SetText(GoodValue)
    End Sub

    Private Sub ScientificPreciseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScientificPreciseToolStripMenuItem.Click
        ' The standard E format gives six decimals and a three-digit exponent, for example
        ' "1.234500E+003" for 1234.5.
        Clipboard.SetText(ActualValueRight.ToString("E"))
    End Sub

    ''' <summary>
    ''' Same rounding rule as RoundedToolStripMenuItem_Click with the unit name added. This handler
    ''' and the two that follow read SelectedUnitRight.Name without a check, so a right unit has to
    ''' be selected.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Not Double.Parse(ActualValueRight.ToString("N1")) = Double.Parse(ActualValueRight.ToString("N0")) Then
            Clipboard.SetText(ActualValueRight.ToString("N1") & " " & SelectedUnitRight.Name)
        Else
            Clipboard.SetText(ActualValueRight.ToString("N0") & " " & SelectedUnitRight.Name)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim GoodValue As String
        Try
            ' Same Decimal expansion and fallback as PreciseToolStripMenuItem_Click, before the
            ' unit name is appended.
            GoodValue = Decimal.Parse(ActualValueRight, Globalization.NumberStyles.Float)
        Catch
            GoodValue = ActualValueRight
        End Try

        Clipboard.SetText(GoodValue & " " & SelectedUnitRight.Name)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Clipboard.SetText(ActualValueRight.ToString("E") & " " & SelectedUnitRight.Name)

    End Sub


End Class
