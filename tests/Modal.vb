' No test runs beside another: the forms share one display.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the dialog form as DBConnectionDialog makes it, and answers the modal windows that an
''' action opens.
''' </summary>
Friend Module Modal

    ''' <summary>
    ''' The dialog form for a type, with a string set, shown without a modal loop.
    ''' </summary>
    Function ShownForm(ByVal type As ConnectionType, Optional ByVal connectionString As String = "") As DBConnectionDialogForm
        Dim form As New DBConnectionDialogForm
        form.ConnectionType = type
        form.ConnectionString = connectionString
        form.Show()
        Return form
    End Function

    Function EditorOf(Of T As ConnectionEditorBase)(ByVal form As DBConnectionDialogForm) As T
        Return DirectCast(form.BodyPanel.Controls(0), T)
    End Function

    ''' <summary>
    ''' Runs show while a timer hands each modal window that opens to answer, once.
    ''' </summary>
    Function Answering(Of T)(ByVal show As Func(Of T), ByVal answer As Action(Of Form)) As T
        Dim answered As New List(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If f.Visible AndAlso f.Modal AndAlso Not answered.Contains(f) Then
                            answered.Add(f)
                            answer(f)
                        End If
                    Next
                End Sub
            timer.Start()
            Return show()
        End Using
    End Function

    ''' <summary>
    ''' Shows the dialog and hands its form to look, then presses the button that look returns.
    ''' </summary>
    Function Show(ByVal dialog As DBConnectionDialog, ByVal look As Func(Of DBConnectionDialogForm, Button)) As DialogResult
        Return Answering(Function() dialog.ShowDialog(), Sub(f) look(DirectCast(f, DBConnectionDialogForm)).PerformClick())
    End Function

    ''' <summary>
    ''' Presses the form's Properties... button, sets key to value in the grid's object, presses the
    ''' button that press picks and returns what read finds in the editor afterwards.
    ''' </summary>
    Function AfterProperties(ByVal form As DBConnectionDialogForm, ByVal key As String, ByVal value As String, ByVal press As Func(Of AdvancedPropertiesDialog, Button), ByVal read As Func(Of String)) As String
        Return Answering(Function()
                             form.PropertiesButton.PerformClick()
                             Return read()
                         End Function,
                         Sub(f)
                             Dim dialog = DirectCast(f, AdvancedPropertiesDialog)
                             dialog.ConnectionProperties(key) = value
                             press(dialog).PerformClick()
                         End Sub)
    End Function

    ''' <summary>
    ''' Runs show, closing each message box that it opens, and returns the boxes' captions. The
    ''' dialog form is left to close itself.
    ''' </summary>
    Function Captions(Of T)(ByVal show As Func(Of T), ByRef result As T) As List(Of String)
        Dim shown As New List(Of String)
        result = Answering(show, Sub(f)
                                     If TypeOf f Is DBConnectionDialogForm Then Return
                                     shown.Add(f.Text)
                                     f.Close()
                                 End Sub)
        Return shown
    End Function
End Module
