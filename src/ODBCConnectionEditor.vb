' Provides a Windows Forms editor for ODBC connection strings with two tabs: one builds the string
' from a data source name plus user and password, the other from a driver name. The text boxes on
' the visible tab are the source of truth. UpdateCSB re-parses them into the shared builder _csb
' before every read, test or advanced edit. Incoming strings go through UpdateControls, which
' picks the tab and fills the controls. Driver and data source lists are loaded lazily from
' ConnectionStringHelper.
Imports System.Data.Common

Public Class ODBCConnectionEditor
	Inherits ConnectionEditorBase

	''' <summary>
	''' Shared builder, replaced by UpdateCSB on each read, so it holds no state between calls.
	''' </summary>
	Private _csb As New Odbc.OdbcConnectionStringBuilder

	Public Overrides ReadOnly Property DefaultTitle() As String
		Get
			Return "ODBC Connection Editor"
		End Get
	End Property


	Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Public Overrides ReadOnly Property ConnectionProperties() As DbConnectionStringBuilder
		Get
			UpdateCSB()
			Return _csb
		End Get
	End Property

	Public Overrides ReadOnly Property PreferedSize() As System.Drawing.Size
		Get
			Return New System.Drawing.Size(345, 239)
		End Get
	End Property

	Public Overrides Property ConnectionString() As String
		Get
			UpdateCSB()
			Return _csb.ConnectionString
		End Get
		Set(ByVal value As String)
			_csb.ConnectionString = value
			UpdateControls()
		End Set
	End Property

	Public Overrides Function TestConnection() As Boolean
		UpdateCSB()
		' The string comes from the freshly parsed builder, so whatever is typed in the visible
		' tab's text box is tested.
		Dim cnn As New Odbc.OdbcConnection(_csb.ConnectionString)
		Me.Cursor = Cursors.WaitCursor

		Try
			cnn.Open()
			cnn.Close()
			MessageBox.Show("Test connection succeeded.", "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			Return True
		Catch ex As Exception
			MessageBox.Show("Test connection failed because of an error in initializing provider." + ControlChars.NewLine + ex.Message, "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		Finally
			' Runs on both success and failure, so the wait cursor never stays set after the
			' message box.
			Me.Cursor = Cursors.Default
		End Try
	End Function

	Public Overrides Sub ShowAdvancedProperties()
		Using frmADV As AdvancedPropertiesDialog = New AdvancedPropertiesDialog
			UpdateCSB()
			' The dialog gets a separate builder, so its edits reach _csb only when the user
			' confirms with OK.
			frmADV.ConnectionProperties = New Odbc.OdbcConnectionStringBuilder(_csb.ConnectionString)
			If frmADV.ShowDialog(Me) = DialogResult.OK Then
				Me._csb.ConnectionString = frmADV.ConnectionProperties.ConnectionString
				UpdateControls()
			End If
		End Using
	End Sub

	Private Sub UpdateCSB()
		' The builder is reset before parsing, so a string that fails to parse leaves _csb empty
		' after the error message.
		_csb = New Odbc.OdbcConnectionStringBuilder

		Try
			If MainTabControl.SelectedIndex = 0 Then
				_csb.ConnectionString = CnnStrDSNTextBox.Text
			Else
				_csb.ConnectionString = CnnStrTextBox.Text
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' The lists are loaded here because the ConnectionString setter can run before Load. A DSN
	''' takes precedence over a driver, and with neither the string goes into the visible tab's text
	''' box, where UpdateCSB reads it back.
	''' </summary>
	Private Sub UpdateControls()
		If DSNCombo.Items.Count = 0 Then
			LoadDSN()
		End If

		If DriversCombo.Items.Count = 0 Then
			LoadDrivers()
		End If

		With _csb
			If .Dsn <> "" Then
				MainTabControl.SelectedTab = DSNTabPage
				DSNCombo.SelectedValue = _csb.Dsn
				' VB writes the ByRef result back into the Text property, so a missing UID key
				' leaves the box empty.
				.TryGetValue("UID", UserNameTextBox.Text)
				.TryGetValue("PWD", PasswordTextBox.Text)
				CnnStrDSNTextBox.Text = PrettyFormat(_csb.ConnectionString)
			ElseIf .Driver <> "" Then
				MainTabControl.SelectedTab = DSNLessTabPage
				DriversCombo.SelectedValue = UnEmbracket(.Driver)
				CnnStrTextBox.Text = PrettyFormat(_csb.ConnectionString)
			ElseIf MainTabControl.SelectedIndex = 0 Then
				CnnStrDSNTextBox.Text = PrettyFormat(_csb.ConnectionString)
			Else
				CnnStrTextBox.Text = PrettyFormat(_csb.ConnectionString)
			End If
		End With

	End Sub

	Private Sub ODBCConnectionFrame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		LoadDSN()
		LoadDrivers()
	End Sub

	Private Sub LoadDSN()
		' The current selection is saved because rebinding the data source resets it; it is
		' restored after the sorted view is bound.
		Dim sel As String = DSNCombo.SelectedValue
		Dim dt As DataTable = ConnectionStringHelper.GetODBCDataSources()
		dt.DefaultView.Sort = "Name"
		DSNCombo.DisplayMember = "Name"
		DSNCombo.ValueMember = "Name"
		DSNCombo.DataSource = dt.DefaultView
		If sel IsNot Nothing Then
			DSNCombo.SelectedValue = sel
		End If
	End Sub

	Private Sub LoadDrivers()
		Dim sel As String = DriversCombo.SelectedValue
		Dim dt As DataTable = ConnectionStringHelper.GetODBCDrivers()
		dt.DefaultView.Sort = "DriverName"
		DriversCombo.DisplayMember = "DriverName"
		DriversCombo.ValueMember = "DriverName"
		DriversCombo.DataSource = dt.DefaultView
		If sel IsNot Nothing Then
			DriversCombo.SelectedValue = sel
		End If
	End Sub

	Private Sub DSN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DSNCombo.Validated, PasswordTextBox.Validated, UserNameTextBox.Validated
		' The text box is regenerated from the combo and credential boxes alone, so only DSN, UID
		' and PWD appear in it.
		Dim csb As New Odbc.OdbcConnectionStringBuilder
		csb.Dsn = DSNCombo.Text
		csb.Add("UID", UserNameTextBox.Text)
		csb.Add("PWD", PasswordTextBox.Text)
		CnnStrDSNTextBox.Text = PrettyFormat(csb.ConnectionString)
	End Sub


	Private Sub EditCnnStr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildDSNButton.Click
		Dim csb As New Odbc.OdbcConnectionStringBuilder
		csb.ConnectionString = ConnectionStringHelper.EditODBCConnection(CnnStrDSNTextBox.Text, Me.Handle)
		' An empty result from the helper leaves every control unchanged.
		If csb.ConnectionString <> "" Then
			DSNCombo.SelectedValue = csb.Dsn
			' A negative index means the returned data source is not in the list, such as one just
			' created, so the list is reloaded and the selection retried.
			If DSNCombo.SelectedIndex < 0 Then
				LoadDSN()
				DSNCombo.SelectedValue = csb.Dsn
			End If
			csb.TryGetValue("UID", UserNameTextBox.Text)
			csb.TryGetValue("PWD", PasswordTextBox.Text)
			CnnStrDSNTextBox.Text = PrettyFormat(csb.ConnectionString)
		End If
	End Sub

	Private Sub BuildButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildButton.Click
		Dim csb As New Odbc.OdbcConnectionStringBuilder
		csb.ConnectionString = ConnectionStringHelper.EditODBCConnection(CnnStrTextBox.Text, Me.Handle)
		If csb.ConnectionString <> "" Then
			' The builder returns the driver in braces while the combo lists bare names, e.g.
			' "{SQL Server}" becomes "SQL Server".
			DriversCombo.SelectedValue = UnEmbracket(csb.Driver)
			CnnStrTextBox.Text = PrettyFormat(csb.ConnectionString)
		End If
	End Sub

	Private Sub DriversCombo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DriversCombo.Validated
		Dim csb As New Odbc.OdbcConnectionStringBuilder
		' Turns a bare combo name such as "SQL Server" into "{SQL Server}" before storing it as
		' the driver.
		csb.Driver = Embracket(DriversCombo.Text)
		CnnStrTextBox.Text = PrettyFormat(csb.ConnectionString)
	End Sub

	Private Function Embracket(ByVal sDriver As String) As String
		'check if sDriver already embracketed
		If sDriver = "" OrElse sDriver(0) = "{" Then
			Return sDriver
		Else
			Return "{" + sDriver + "}"
		End If
	End Function

	Private Function UnEmbracket(ByVal sDriver As String) As String
		If sDriver <> "" AndAlso sDriver(0) = "{" Then
			' Strips the first and last character, assuming that a value starting with "{" also
			' ends with "}".
			Return sDriver.Substring(1, sDriver.Length - 2)
		Else
			Return sDriver
		End If
	End Function


	Private Function PrettyFormat(ByVal sConnectionString As String)
		' Breaks the string after each semicolon, e.g. "Dsn=A;UID=b" becomes two lines; UpdateCSB
		' parses this text back.
		Return sConnectionString.Replace(";", ";" + ControlChars.NewLine)
	End Function

	Private Sub RefreshDSNButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshDSNButton.Click
		LoadDSN()
	End Sub


	Private Sub CnnStrLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CnnStrLinkLabel.LinkClicked
		CnnStrDSNTextBox.Visible = Not CnnStrDSNTextBox.Visible
		If CnnStrDSNTextBox.Visible Then
			' Image index 1 marks the expanded state and 0 the collapsed one, kept in step with
			' the text box's visibility.
			CnnStrLinkLabel.ImageIndex = 1
		Else
			CnnStrLinkLabel.ImageIndex = 0
		End If
	End Sub

End Class
