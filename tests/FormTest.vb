''' <summary>
''' Base of the tests that drive the program's forms: each test gets a fresh ApplicationData
''' folder, and its default form instances are disposed afterwards.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Folder As String = TestFolder.UseFresh()

    ''' <summary>The program's default form instances, which its code reaches by class name.</summary>
    Friend Shared ReadOnly Property Forms As ZenUnitConverter.My.MyProject.MyForms
        Get
            Return ZenUnitConverter.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Shows the main window as the program's start does, which runs Converter_Load.</summary>
    Protected Function StartConverter() As Converter
        ConfigurationDetails.ActiveConfiguration = New Configuration
        Forms.Converter.Show()
        Return Forms.Converter
    End Function

    ''' <summary>
    ''' Acts on a dialog once its modal run has begun, as a user would; the click that opens it
    ''' returns afterwards.
    ''' </summary>
    Protected Sub WhenShown(ByVal Dialog As Form, ByVal Act As Action)
        Dim Waiter As New Timer With {.Interval = 20}
        AddHandler Waiter.Tick, Sub()
                                    If Not Dialog.Visible Then Exit Sub
                                    Waiter.Stop()
                                    Act()
                                End Sub
        Waiter.Start()
    End Sub

    Protected Sub WhenSelectorShows(ByVal Act As Action(Of UnitSelectorDialog))
        WhenShown(Forms.UnitSelectorDialog, Sub() Act(Forms.UnitSelectorDialog))
    End Sub

    ''' <summary>Picks the unit that a search finds first, with the Select button.</summary>
    Protected Sub Pick(ByVal Button As Button, ByVal Search As String)
        WhenSelectorShows(Sub(Dialog)
                              Dialog.SearchBox.Text = Search
                              Dialog.SelectUnit.PerformClick()
                          End Sub)
        Button.PerformClick()
    End Sub

    Protected Function GridNames(ByVal Dialog As UnitSelectorDialog) As String()
        Return Dialog.UnitGrid.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(2).Value.ToString).ToArray()
    End Function

    ''' <summary>Closes the program's windows and starts it again on the same folder.</summary>
    Protected Function RestartConverter() As Converter
        Dispose()
        Return StartConverter()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Converter = Nothing
        Forms.UnitSelectorDialog = Nothing
        Forms.Editor = Nothing
        Forms.DerivativeUnitSet = Nothing
    End Sub
End Class
