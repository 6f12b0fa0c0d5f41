' Lets a user edit an OLE DB connection string for an Access database file through a database path
' box, a user box and a password box, with the string builder _CSB as the one shared state. Every
' read of the string, connection test or advanced edit first calls UpdateCSB to copy the boxes
' into the builder. Every write of the string, accepted advanced edit or form load calls
' UpdateControls to copy the builder back into the boxes. The provider is chosen from the file
' extension only when UpdateCSB runs.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.OleDb

Public Class MSAccessConnectionEditor

    Private Const DefaultConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Password=;"
    ''' <summary>
    ''' Starts from the default string, so a usable builder exists before the form loads or any
    ''' string is set.
    ''' </summary>
    Private _CSB As New OleDbConnectionStringBuilder(DefaultConnection)


    ' Returns the default title for this editor.
    Public Overrides ReadOnly Property DefaultTitle() As String
        Get
            Return "Microsoft Access Connection Editor"
        End Get
    End Property

    ' Returns the default size for this editor.
    Public Overrides ReadOnly Property PreferedSize() As Size
        Get
            Return New Size(411, 111)
        End Get
    End Property

    '==============================
    '  Connection string handling
    '==============================

    Public Overrides ReadOnly Property ConnectionProperties() As DbConnectionStringBuilder
        Get
            ' Copies the boxes in first, so callers see edits not yet pushed to the builder; the
            ' object returned is the live builder itself.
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
            ' An empty string resets to the default provider and Admin user rather than clearing
            ' every key.
            If Value = "" Then
                _CSB.ConnectionString = DefaultConnection
            Else
                _CSB.ConnectionString = Value
            End If
            UpdateControls()
        End Set
    End Property

    Public Overrides Function TestConnection() As Boolean
        UpdateCSB()

        Dim cn As New OleDbConnection(_CSB.ConnectionString)
        Try
            ' Opening and then closing at once is the whole test; any exception, including one
            ' from a missing provider, ends in the catch and gives False.
            cn.Open()
            cn.Close()
            MessageBox.Show("Test connection succeeded.", "Connection Test", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch exp As Exception
            MessageBox.Show("Test connection failed because of an error in initializing provider." + _
            vbCrLf + exp.Message, "Connection Test", MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Overrides Sub ShowAdvancedProperties()
        Using apd As New AdvancedPropertiesDialog
            UpdateCSB()
            ' The dialog works on a new builder, so Cancel leaves _CSB and the boxes as they were.
            apd.ConnectionProperties = New OleDbConnectionStringBuilder(_CSB.ConnectionString)
            If apd.ShowDialog(Me) = DialogResult.OK Then
                _CSB.ConnectionString = apd.ConnectionProperties.ConnectionString
                UpdateControls()
            End If
        End Using
    End Sub

    Private Sub UpdateCSB()
        With _CSB
            .DataSource = DatabaseTextBox.Text
            .Item("User ID") = UserTextBox.Text
            .Item("Password") = PasswordTextBox.Text
            ' ".accdb", in any case, gets the ACE provider, and every other extension, .mdb
            ' included, gets Jet. With no file, the provider is left as it was.
            If .DataSource <> "" Then
                Select Case System.IO.Path.GetExtension(.DataSource).ToLowerInvariant()
                    Case ".accdb" : .Provider = "Microsoft.ACE.OLEDB.12.0"
                    Case Else : .Provider = "Microsoft.Jet.OLEDB.4.0"
                End Select
            End If
        End With
    End Sub

    Private Sub UpdateControls()
        With _CSB
            DatabaseTextBox.Text = .DataSource
            ' Text is passed ByRef, so VB writes the looked-up value back into the box; a missing
            ' key yields Nothing, which shows as an empty box.
            .TryGetValue("User ID", UserTextBox.Text)
            .TryGetValue("Password", PasswordTextBox.Text)
        End With
    End Sub

    Private Sub MSAccessConnectionFrame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows whatever the builder holds at load, either the default or a string set before the
        ' form was shown.
        UpdateControls()
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        Dim openfd As New OpenFileDialog
        With openfd
            .Filter = "Microsoft Access Database (*.mdb;*.accdb)|*.mdb;*.accdb"
            .FilterIndex = 1
            If .ShowDialog(Me) = DialogResult.OK Then
                ' Only fills the box; the builder and provider change at the next UpdateCSB.
                DatabaseTextBox.Text = .FileName
            End If
        End With
    End Sub


End Class
