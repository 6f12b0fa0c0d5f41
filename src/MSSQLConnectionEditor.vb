Imports System.Data.SqlClient

''' <summary>
''' Edits a SQL Server connection string. The fields and _CSB are kept in step by UpdateCSB and
''' UpdateControls.
''' </summary>
Public Class MSSQLConnectionEditor

    ''' <summary>
    ''' Holds every key of the current string, not only the five that have fields. UpdateCSB
    ''' overwrites just those five, so other keys, such as a Connect Timeout, come back out of
    ''' ConnectionString unchanged.
    ''' </summary>
    Private _CSB As New SqlConnectionStringBuilder

    ' Returns the default title for this editor.
    Public Overrides ReadOnly Property DefaultTitle() As String
        Get
            Return "Microsoft SQL Server Connection Editor"
        End Get
    End Property

    ' Returns the default size for this editor.
    Public Overrides ReadOnly Property PreferedSize() As Size
        Get
            Return New Size(360, 175)
        End Get
    End Property

    '==============================
    '  Connection string handling
    '==============================

    Public Overrides ReadOnly Property ConnectionProperties() As DbConnectionStringBuilder
        Get
            ' The fields are copied in first so the caller sees what is typed. The live builder is
            ' returned, not a copy.
            UpdateCSB()
            Return _CSB
        End Get
    End Property

    Public Overrides Property ConnectionString() As String
        Get
            UpdateCSB()
            Return _CSB.ConnectionString
        End Get
        Set(ByVal Value As String)
            ' Assigning the whole string replaces all keys, and then the fields are reloaded. For
            ' example, "Data Source=other;Integrated Security=True" gives a server of "other",
            ' Windows authentication and an empty user name.
            _CSB.ConnectionString = Value
            UpdateControls()
        End Set
    End Property

    ''' <summary>
    ''' Opens and closes a real connection built from the current fields. Any exception, including a
    ''' login refusal or a timeout, shows the error text and returns False.
    ''' </summary>
    Public Overrides Function TestConnection() As Boolean
        UpdateCSB()
        Dim cnn As New SqlConnection(_CSB.ConnectionString)
        Me.Cursor = Cursors.WaitCursor

        Try
            cnn.Open()
            cnn.Close()
            MessageBox.Show("Test connection succeeded.", "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            MessageBox.Show("Test connection failed because of an error in initializing provider." + ControlChars.NewLine + ex.Message, "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Runs on both paths, so the wait cursor never outlives the test.
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Public Overrides Sub ShowAdvancedProperties()
        UpdateCSB()
        ' The dialog edits a copy, so _CSB changes only on OK.
        Dim copy As DbConnectionStringBuilder = New SqlConnectionStringBuilder(_CSB.ConnectionString)
        If ShowAdvancedPropertiesDialog(copy) = DialogResult.OK Then
            ' The copy's whole string replaces _CSB, so keys cleared in the grid disappear too.
            ' The fields are then reloaded from it.
            _CSB.ConnectionString = copy.ConnectionString
            UpdateControls()
        End If
    End Sub

    ''' <summary>
    ''' Each call writes all five fields, so an empty box becomes an empty value.
    ''' </summary>
    Private Sub UpdateCSB()
        With _CSB
            .DataSource = ServerTextBox.Text
            .IntegratedSecurity = WindowsSecRadioButton.Checked
            ' No credentials are written while Windows authentication is chosen.
            If .IntegratedSecurity Then
                .Remove("User ID")
                .Remove("Password")
            Else
                .UserID = UserTextBox.Text
                .Password = PasswordTextBox.Text
            End If
            .InitialCatalog = DatabaseTextBox.Text
        End With
    End Sub

    Private Sub UpdateControls()
        With _CSB
            ServerTextBox.Text = .DataSource
            If .IntegratedSecurity Then
                WindowsSecRadioButton.Checked = True
            Else
                SqlSecRadioButton.Checked = True
            End If
            ' Credentials are loaded even under Windows authentication. When the string is read
            ' again, UpdateCSB drops them.
            UserTextBox.Text = .UserID
            PasswordTextBox.Text = .Password
            DatabaseTextBox.Text = .InitialCatalog
        End With
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when the button turns on and when it turns off. That keeps the
    ''' credential boxes disabled exactly while Windows authentication is chosen.
    ''' </summary>
    Private Sub WindowsSecRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsSecRadioButton.CheckedChanged
        UserTextBox.Enabled = Not WindowsSecRadioButton.Checked
        PasswordTextBox.Enabled = Not WindowsSecRadioButton.Checked
    End Sub

End Class
