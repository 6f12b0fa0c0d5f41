Imports System.Data.OracleClient

''' <summary>
''' The Oracle editor in the dialog form. There is no Oracle client library here, so Test
''' Connection takes its failure path.
''' </summary>
Public Class OracleConnectionEditorTests

    <Fact>
    Public Sub FieldsAndStringRoundTrip()
        Using form = ShownForm(ConnectionType.Oracle, "Data Source=orcl;User ID=scott;Password=tiger")
            Dim editor = EditorOf(Of OracleConnectionEditor)(form)
            Assert.Equal({"orcl", "scott", "tiger"}, {editor.DataSourceTextBox.Text, editor.UserTextBox.Text, editor.PasswordTextBox.Text})
            editor.DataSourceTextBox.Text = "xe"
            editor.PasswordTextBox.Text = "lion"
            ' Mono's builder leaves the password out of its string, so it is read from the builder.
            Dim back As OracleConnectionStringBuilder = editor.ConnectionProperties
            Assert.Equal({"xe", "scott", "lion"}, {back.DataSource, back.UserID, back.Password})
            Assert.Equal("xe", New OracleConnectionStringBuilder(form.ConnectionString).DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub TestConnectionFailsAndShowsTheError()
        Using form = ShownForm(ConnectionType.Oracle, "Data Source=orcl;User ID=scott;Password=tiger")
            Dim opened As Boolean = True
            Assert.Equal({"Connection Test"}, Captions(Function() EditorOf(Of OracleConnectionEditor)(form).TestConnection(), opened))
            Assert.False(opened)
        End Using
    End Sub
End Class
