''' <summary>
''' The dialog through its public entry, DBConnectionDialog.
''' </summary>
Public Class DialogTests

    ' A caller's own editor, for the Custom type.
    Public Class NameEditor
        Inherits ConnectionEditorBase

        Public Overrides ReadOnly Property DefaultTitle() As String
            Get
                Return "Name Editor"
            End Get
        End Property

        Public Overrides ReadOnly Property PreferedSize() As Size
            Get
                ' The size test expects exactly these numbers in the client area.
                Return New Size(450, 250)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Every row sets the custom editor, so the three built-in types must ignore it and show their
    ''' own editor. Only the Custom row should show it.
    ''' </summary>
    <Theory>
    <InlineData(ConnectionType.MicrosoftSQLServer, GetType(MSSQLConnectionEditor))>
    <InlineData(ConnectionType.Oracle, GetType(OracleConnectionEditor))>
    <InlineData(ConnectionType.ODBC, GetType(ODBCConnectionEditor))>
    <InlineData(ConnectionType.Custom, GetType(NameEditor))>
    Public Sub EachTypePutsItsEditorInTheBodyAndTakesItsTitle(ByVal type As ConnectionType, ByVal editorType As Type)
        Dim editor As ConnectionEditorBase = Nothing
        Dim title As String = Nothing
        Using dialog As New DBConnectionDialog
            ' Set before the type, so the Custom row already has an editor when the type is
            ' chosen.
            dialog.CustomConnectionEditor = New NameEditor
            dialog.ConnectionType = type
            Show(dialog, Function(form)
                             ' The active editor is the first control in BodyPanel.
                             editor = form.BodyPanel.Controls(0)
                             title = form.DialogTitle
                             ' Pressing Cancel ends the modal loop so ShowDialog returns.
                             Return form.Cancel_Button
                         End Function)
        End Using
        Assert.IsType(editorType, editor)
        ' No DialogTitle was set, so the form must show the editor's own DefaultTitle.
        Assert.Equal(editor.DefaultTitle, title)
    End Sub

    <Fact>
    Public Sub TheCallersEditorOutlivesBeingSetAgainAndAnotherType()
        Dim editor As New NameEditor
        Using dialog As New DBConnectionDialog
            dialog.ConnectionType = ConnectionType.Custom
            dialog.CustomConnectionEditor = editor
            ' Assigning the same editor again must not dispose it.
            dialog.CustomConnectionEditor = editor
            Assert.False(editor.IsDisposed)
            ' Switching to a built-in type removes the custom editor from the body but leaves the
            ' caller's object alive.
            dialog.ConnectionType = ConnectionType.MicrosoftSQLServer
            Assert.False(editor.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub TestAndPropertiesWithNoCustomEditorLeaveTheEmptyBodyAlone()
        ' ShownForm opens the form without a modal loop, so the buttons can be clicked directly.
        Using form = ShownForm(ConnectionType.Custom)
            form.TestConnectionButton.PerformClick()
            form.PropertiesButton.PerformClick()
            ' With Custom and no editor, both buttons must do nothing and add no control.
            Assert.Empty(form.BodyPanel.Controls)
        End Using
    End Sub

    <Fact>
    Public Sub ACallersTitleWinsOverTheEditors()
        Dim title As String = Nothing
        Using dialog As New DBConnectionDialog
            dialog.ConnectionType = ConnectionType.Oracle
            dialog.DialogTitle = "Pick a database"
            Show(dialog, Function(form)
                             title = form.DialogTitle
                             Return form.Cancel_Button
                         End Function)
        End Using
        ' The explicit title is kept instead of the Oracle editor's DefaultTitle.
        Assert.Equal("Pick a database", title)
    End Sub

    <Fact>
    Public Sub UsePreferedsizeSizesTheClientAreaFromTheEditorAndBothPanels()
        Dim size, panels As Size
        Using dialog As New DBConnectionDialog
            dialog.CustomConnectionEditor = New NameEditor
            dialog.ConnectionType = ConnectionType.Custom
            dialog.UsePreferedsize = True
            Show(dialog, Function(form)
                             size = form.ClientSize
                             panels = New Size(0, form.TopPanel.Height + form.BottomPanel.Height)
                             Return form.Cancel_Button
                         End Function)
        End Using
        ' Only the height grows by the two panels. Here the client area is 450 wide and 250 plus
        ' both panel heights tall.
        Assert.Equal(New Size(450, 250) + panels, size)
    End Sub

    <Fact>
    Public Sub AStringSetBeforeTheTypeReachesTheEditorWhenTheDialogShows()
        Dim server As String = Nothing
        Dim user As String = Nothing
        Using dialog As New DBConnectionDialog
            dialog.ConnectionString = "Data Source=dbhost;User ID=sa;Password=pw"
            ' The string comes before the type, so it must reach the SQL Server editor when the
            ' form shows it.
            dialog.ConnectionType = ConnectionType.MicrosoftSQLServer
            Show(dialog, Function(form)
                             server = EditorOf(Of MSSQLConnectionEditor)(form).ServerTextBox.Text
                             user = EditorOf(Of MSSQLConnectionEditor)(form).UserTextBox.Text
                             Return form.Cancel_Button
                         End Function)
        End Using
        Assert.Equal("dbhost", server)
        Assert.Equal("sa", user)
    End Sub

    <Fact>
    Public Sub AStringWithNoTypeGivesTheErrorAndCloses()
        Dim result As DialogResult
        Using dialog As New DBConnectionDialog
            dialog.ConnectionString = "Data Source=dbhost"
            ' With no type, one message box captioned "Error" appears. Captions closes it, and the
            ' form then closes itself with Cancel.
            Assert.Equal({"Error"}, Captions(Function() dialog.ShowDialog(), result))
        End Using
        Assert.Equal(DialogResult.Cancel, result)
    End Sub

    <Fact>
    Public Sub OKReturnsTheEditorsStringAndCancelReturnsCancel()
        Using dialog As New DBConnectionDialog
            dialog.ConnectionType = ConnectionType.MicrosoftSQLServer
            Dim result As DialogResult = Show(dialog, Function(form)
                                                          ' Text typed straight into the field must reach
                                                          ' ConnectionString through the editor when OK is
                                                          ' pressed.
                                                          EditorOf(Of MSSQLConnectionEditor)(form).ServerTextBox.Text = "typed"
                                                          Return form.OK_Button
                                                      End Function)
            Assert.Equal(DialogResult.OK, result)
            Assert.Equal("typed", New SqlClient.SqlConnectionStringBuilder(dialog.ConnectionString).DataSource)
        End Using
        ' A fresh dialog, so nothing typed above carries over.
        Using dialog As New DBConnectionDialog
            dialog.ConnectionType = ConnectionType.MicrosoftSQLServer
            Assert.Equal(DialogResult.Cancel, Show(dialog, Function(form) form.Cancel_Button))
        End Using
    End Sub
End Class
