Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports TdsStandIn

''' <summary>
''' The SQL Server editor in the dialog form; Test Connection runs against the TDS stand-in.
''' </summary>
Public Class MSSQLConnectionEditorTests

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    <Fact>
    Public Sub FieldsAndStringRoundTripInBothAuthenticationModes()
        ' The string has no Integrated Security, so SQL authentication must be selected.
        Using form = ShownForm(ConnectionType.MicrosoftSQLServer, "Data Source=dbhost;Initial Catalog=sales;User ID=sa;Password=pw")
            Dim editor = EditorOf(Of MSSQLConnectionEditor)(form)
            Assert.Equal({"dbhost", "sales", "sa", "pw"}, {editor.ServerTextBox.Text, editor.DatabaseTextBox.Text, editor.UserTextBox.Text, editor.PasswordTextBox.Text})
            Assert.True(editor.SqlSecRadioButton.Checked)
            ' Reading form.ConnectionString pulls the fields in through the editor's UpdateCSB.
            Dim back As New SqlConnectionStringBuilder(form.ConnectionString)
            Assert.Equal({"dbhost", "sales", "sa", "pw"}, {back.DataSource, back.InitialCatalog, back.UserID, back.Password})
            Assert.False(back.IntegratedSecurity)

            ' Choosing Windows authentication turns the user fields off and drops the credentials.
            editor.WindowsSecRadioButton.Checked = True
            Assert.False(editor.UserTextBox.Enabled)
            back = New SqlConnectionStringBuilder(form.ConnectionString)
            Assert.True(back.IntegratedSecurity)
            Assert.Equal({"", ""}, {back.UserID, back.Password})

            ' Setting a new string reloads every field. User ID is absent here, so the user box
            ' empties.
            form.ConnectionString = "Data Source=other;Integrated Security=True"
            Assert.True(editor.WindowsSecRadioButton.Checked)
            Assert.Equal({"other", ""}, {editor.ServerTextBox.Text, editor.UserTextBox.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TestConnectionLogsInOnlyWithTheRightPasswordAndAServer()
        Dim port As Integer = FreePort()
        Dim server As New TdsServer(port, "sa", "pw", "sales")
        server.Start()
        Dim test = Function(password As String)
                       Using form = ShownForm(ConnectionType.MicrosoftSQLServer, "Data Source=127.0.0.1," & port & ";Connect Timeout=2;Initial Catalog=sales;User ID=sa;Password=" & password)
                           Dim opened As Boolean
                           ' TestConnection opens exactly one box, captioned "Connection Test".
                           ' Its Boolean result lands in opened.
                           Assert.Equal({"Connection Test"}, Captions(Function() EditorOf(Of MSSQLConnectionEditor)(form).TestConnection(), opened))
                           Return opened
                       End Using
                   End Function
        Try
            Assert.True(test("pw"))
            Assert.False(test("wrong"))
        Finally
            server.Stop()
        End Try
        ' The lambda captures port itself, so the next call uses this new port, where nothing
        ' listens.
        port = FreePort()
        Assert.False(test("pw"))
    End Sub

    <Fact>
    Public Sub PropertiesWritesTheGridsEditBackOnOKAndNotOnCancel()
        Using form = ShownForm(ConnectionType.MicrosoftSQLServer, "Data Source=dbhost")
            Dim editor = EditorOf(Of MSSQLConnectionEditor)(form)
            Dim read = Function() editor.ServerTextBox.Text
            ' OK writes "edited" back into the server field.
            Assert.Equal("edited", AfterProperties(form, "Data Source", "edited", Function(dialog) dialog.OK_Button, read))
            ' On Cancel the grid's "dropped" stays in the copy only, so the field still shows
            ' "edited".
            Assert.Equal("edited", AfterProperties(form, "Data Source", "dropped", Function(dialog) dialog.Cancel_Button, read))
        End Using
    End Sub
End Class
