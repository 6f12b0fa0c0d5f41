Imports System.IO
Imports System.Data.Odbc

''' <summary>
''' The ODBC editor in the dialog form, against a SQLite3 DSN that the tests define through ODBCINI.
''' </summary>
Public Class ODBCConnectionEditorTests

    ''' <summary>
    ''' Temp-folder path of the SQLite file, shared by the DSN written to the ini and by the
    ''' DSN-less strings, so a Database value that the editor or driver reports can be compared to
    ''' it exactly.
    ''' </summary>
    Private Shared ReadOnly Database As String = Path.Combine(Path.GetTempPath(), "odbc-editor-test.db")

    ''' <summary>
    ''' Runs before any test here touches a shared member and points ODBCINI at an ini file holding
    ''' one DSN, TestLite, so the driver manager lists it. The environment variable is process-wide,
    ''' so it stays set for any later test in the same process.
    ''' </summary>
    Shared Sub New()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "odbc-editor-test.ini")
        File.WriteAllText(ini, "[TestLite]" & vbLf & "Driver=SQLite3" & vbLf & "Database=" & Database & vbLf)
        Environment.SetEnvironmentVariable("ODBCINI", ini)
    End Sub

    Private Shared Function Values(ByVal combo As ComboBox) As String()
        ' Reads the column named by ValueMember from each bound row as a string. The combo must be
        ' bound to DataRowView items, or Cast throws InvalidCastException.
        Return combo.Items.Cast(Of DataRowView)().Select(Function(row) CStr(row(combo.ValueMember))).ToArray()
    End Function

    <Fact>
    Public Sub TheListsHoldTheDsnAndTheDriver()
        Using form = ShownForm(ConnectionType.ODBC)
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            ' TestLite can only come from the ini that the shared constructor wrote, so this shows
            ' the DSN list is read through ODBCINI.
            Assert.Contains("TestLite", Values(editor.DSNCombo))
            Assert.Contains("SQLite3", Values(editor.DriversCombo))
        End Using
    End Sub

    <Fact>
    Public Sub ADsnStringSelectsTheDsnTabFillsTheFieldsAndComesBack()
        Using form = ShownForm(ConnectionType.ODBC, "Dsn=TestLite;UID=joe;PWD=secret")
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            Assert.Same(editor.DSNTabPage, editor.MainTabControl.SelectedTab)
            Assert.Equal("TestLite", editor.DSNCombo.SelectedValue)
            Assert.Equal("joe", editor.UserNameTextBox.Text)
            Assert.Equal("secret", editor.PasswordTextBox.Text)
            ' The form's string is parsed back through the builder rather than compared as text,
            ' so key order and spacing do not matter.
            Dim back As New OdbcConnectionStringBuilder(form.ConnectionString)
            Assert.Equal({"TestLite", "joe", "secret"}, {back.Dsn, back("UID"), back("PWD")})
        End Using
    End Sub

    <Fact>
    Public Sub ADriverStringSelectsTheDsnLessTabAndTheDriver()
        ' The driver is given in braces, yet the combo is expected to hold the bare name SQLite3.
        Using form = ShownForm(ConnectionType.ODBC, "Driver={SQLite3};Database=" & Database)
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            Assert.Same(editor.DSNLessTabPage, editor.MainTabControl.SelectedTab)
            Assert.Equal("SQLite3", editor.DriversCombo.SelectedValue)
        End Using
    End Sub

    <Fact>
    Public Sub BuildCompletesTheDsnStringThroughTheDriverManagerAndLeavesAnEmptyOneAlone()
        Using form = ShownForm(ConnectionType.ODBC, "Dsn=TestLite;UID=joe")
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            ' The input has no Database key, so one can only appear in the result if Build asked
            ' the driver manager to complete the string from the TestLite entry.
            editor.BuildDSNButton.PerformClick()
            Dim built As New OdbcConnectionStringBuilder(editor.CnnStrDSNTextBox.Text)
            Assert.Equal(Database, built("Database"))
            Assert.Equal("TestLite", editor.DSNCombo.SelectedValue)
        End Using
        ' With no string, Build has nothing to complete. The user name typed beforehand must
        ' survive, and the DSN string must stay empty.
        Using form = ShownForm(ConnectionType.ODBC)
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            editor.UserNameTextBox.Text = "kept"
            editor.BuildDSNButton.PerformClick()
            Assert.Equal("kept", editor.UserNameTextBox.Text)
            Assert.Equal("", editor.CnnStrDSNTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OKReturnsTheDriverStringAsTheEditorShowsIt()
        Using dialog As New DBConnectionDialog
            dialog.ConnectionType = ConnectionType.ODBC
            dialog.ConnectionString = "Driver={SQLite3};Database=" & Database
            ' After the OK button is used, the returned string must still carry the Database path
            ' given to the DSN-less editor.
            Show(dialog, Function(form) form.OK_Button)
            Dim returned As New OdbcConnectionStringBuilder(dialog.ConnectionString)
            Assert.Equal(Database, returned("Database"))
        End Using
    End Sub

    <Fact>
    Public Sub BuildCompletesTheDriverStringThatTheEditorFormatted()
        Using form = ShownForm(ConnectionType.ODBC, "Driver={SQLite3};Database=" & Database)
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            ' The text is kept so the assertion can prove that Build replaced it, not just that
            ' the Database key was already there.
            Dim formatted As String = editor.CnnStrTextBox.Text
            editor.BuildButton.PerformClick()
            ' A string that the driver cannot complete leaves the box as it was.
            Assert.NotEqual(formatted, editor.CnnStrTextBox.Text)
            Dim built As New OdbcConnectionStringBuilder(editor.CnnStrTextBox.Text)
            Assert.Equal(Database, built("Database"))
        End Using
    End Sub

    <Fact>
    Public Sub LeavingTheFieldsWithNoDsnOrDriverChosenRebuildsTheStrings()
        Using form = ShownForm(ConnectionType.ODBC)
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            ' An index of -1 clears each selection, which is the no-DSN, no-driver case under
            ' test.
            editor.DSNCombo.SelectedIndex = -1
            editor.DriversCombo.SelectedIndex = -1
            editor.UserNameTextBox.Text = "joe"
            ' Validating the children fires the editor's leave-field handling, which must rebuild
            ' the DSN string with UID even though no DSN is chosen.
            form.ValidateChildren()
            Dim rebuilt As New OdbcConnectionStringBuilder(editor.CnnStrDSNTextBox.Text)
            Assert.Equal("joe", rebuilt("UID"))
            editor.MainTabControl.SelectedTab = editor.DSNLessTabPage
            form.ValidateChildren()
            ' With no Driver key, the builder's Driver property yields an empty string, so this
            ' checks that no driver was written.
            Assert.Equal("", New OdbcConnectionStringBuilder(editor.CnnStrTextBox.Text).Driver)
        End Using
    End Sub

    ''' <summary>
    ''' Both cases expect exactly one message with the "Connection Test" caption, and only the
    ''' existing DSN opens.
    ''' </summary>
    <Theory>
    <InlineData("Dsn=TestLite", True)>
    <InlineData("Dsn=NoSuchDsn", False)>
    Public Sub TestConnectionOpensTheDsn(ByVal connectionString As String, ByVal expected As Boolean)
        Using form = ShownForm(ConnectionType.ODBC, connectionString)
            Dim opened As Boolean
            Assert.Equal({"Connection Test"}, Captions(Function() EditorOf(Of ODBCConnectionEditor)(form).TestConnection(), opened))
            Assert.Equal(expected, opened)
        End Using
    End Sub

    <Fact>
    Public Sub TheConnectionStringLinkShowsAndHidesTheDsnStringBox()
        Using form = ShownForm(ConnectionType.ODBC)
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            Dim link As LinkLabel = editor.CnnStrLinkLabel
            ' OnLinkClicked is protected, so it is invoked by reflection with the first link to
            ' raise LinkClicked as a real click would.
            Dim click = Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            Assert.False(editor.CnnStrDSNTextBox.Visible)
            click()
            Assert.True(editor.CnnStrDSNTextBox.Visible)
            ' Image 1 marks the box as shown and image 0 as hidden.
            Assert.Equal(1, link.ImageIndex)
            click()
            Assert.False(editor.CnnStrDSNTextBox.Visible)
            Assert.Equal(0, link.ImageIndex)
        End Using
    End Sub

    <Fact>
    Public Sub PropertiesWritesTheGridsEditBackOnOKAndNotOnCancel()
        Using form = ShownForm(ConnectionType.ODBC, "Dsn=TestLite;UID=joe")
            Dim editor = EditorOf(Of ODBCConnectionEditor)(form)
            Dim read = Function() editor.UserNameTextBox.Text
            ' The order matters: the Cancel check expects "ann" because the OK call before it
            ' wrote that value, so "bob" must be discarded.
            Assert.Equal("ann", AfterProperties(form, "UID", "ann", Function(dialog) dialog.OK_Button, read))
            Assert.Equal("ann", AfterProperties(form, "UID", "bob", Function(dialog) dialog.Cancel_Button, read))
        End Using
    End Sub
End Class
