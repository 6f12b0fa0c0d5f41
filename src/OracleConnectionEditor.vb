Imports System.Data.OracleClient

''' <summary>
''' Edits an Oracle connection string. The text boxes and _CSB are kept in step by UpdateCSB and
''' UpdateControls.
''' </summary>
Public Class OracleConnectionEditor

    ''' <summary>
    ''' Holds every key of the current string. UpdateCSB overwrites only data source, user and
    ''' password, so any other key survives a round trip through the fields.
    ''' </summary>
    Private _CSB As New OracleConnectionStringBuilder

    ' Returns the default title for this editor.
    Public Overrides ReadOnly Property DefaultTitle() As String
        Get
            Return "Oracle Connection Editor"
        End Get
    End Property

    ' Returns the default size for this editor.
    Public Overrides ReadOnly Property PreferedSize() As Size
        Get
            Return New Size(360, 111)
        End Get
    End Property

    '==============================
    '  Connection string handling
    '==============================

    Public Overrides ReadOnly Property ConnectionProperties() As DbConnectionStringBuilder
        Get
            ' The text boxes are copied in first. The live builder is returned, so changes to it
            ' show in the next ConnectionString.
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
            ' Assigning the string replaces all keys, and then the three boxes are reloaded. Keys
            ' without a box stay only in _CSB.
            _CSB.ConnectionString = Value
            UpdateControls()
        End Set
    End Property

    ''' <summary>
    ''' Opens and closes a real connection from the current boxes. Any exception reports its message
    ''' and returns False, and the cursor is restored in Finally.
    ''' </summary>
    Public Overrides Function TestConnection() As Boolean
        UpdateCSB()
        Dim cnn As New OracleConnection(_CSB.ConnectionString)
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
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Public Overrides Sub ShowAdvancedProperties()
        UpdateCSB()
        ' The dialog edits a copy, so _CSB changes only on OK.
        Dim copy As DbConnectionStringBuilder = New OracleConnectionStringBuilder(_CSB.ConnectionString)
        ' The grid works on a copy. On OK its whole string replaces _CSB and the boxes are
        ' reloaded; on Cancel nothing changes.
        If ShowAdvancedPropertiesDialog(copy) = DialogResult.OK Then
            _CSB.ConnectionString = copy.ConnectionString
            UpdateControls()
        End If
    End Sub

    ''' <summary>
    ''' With no authentication choice, user and password are always written, even when empty.
    ''' </summary>
    Private Sub UpdateCSB()
        With _CSB
            .DataSource = DataSourceTextBox.Text
            .UserID = UserTextBox.Text
            .Password = PasswordTextBox.Text
        End With
    End Sub

    Private Sub UpdateControls()
        With _CSB
            DataSourceTextBox.Text = .DataSource
            UserTextBox.Text = .UserID
            PasswordTextBox.Text = .Password
        End With
    End Sub

End Class
