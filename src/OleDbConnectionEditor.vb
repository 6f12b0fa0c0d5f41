' Edits an OLE DB connection string held in one OleDbConnectionStringBuilder, _csb, on a form
' derived from ConnectionEditorBase. Two tabs feed that builder: the simple tab maps the provider
' list and text fields to keys, and the other tab parses the raw text in CnnStrTextBox. UpdateCSB
' copies control values into _csb and runs before every read of it, which is why the getters, the
' test, the advanced dialog and the Data Link prompt call it first. UpdateControls copies _csb
' back to both tabs after each assignment. Choosing a provider runs CheckProperties, which sets
' the Has* flags that decide which keys UpdateCSB writes.
Imports System.ComponentModel
Imports System.Data.OleDb
Public Class OleDBConnectionEditor
    Inherits ConnectionEditorBase
    Private _csb As New OleDbConnectionStringBuilder
    ''' <summary>
    ''' The Has* flags are set by CheckProperties for the selected provider and read by UpdateCSB;
    ''' they start False, so no optional key is written until a provider has been selected.
    ''' </summary>
    Private HasLocation As Boolean
    Private HasIntegratedSec As Boolean
    Private HasUserAndPassword As Boolean
    Private HasInitialCatalog As Boolean
    Private HasPersistSecInfo As Boolean

    Public Overrides ReadOnly Property DefaultTitle() As String
        Get
            Return "OleDb Connection Editor"
        End Get
    End Property

    ''' <summary>
    ''' The returned object is _csb itself, but UpdateCSB on the raw-text tab replaces _csb with a
    ''' new instance, so a reference taken earlier can fall out of step with later edits.
    ''' </summary>
    Public Overrides ReadOnly Property ConnectionProperties() As System.Data.Common.DbConnectionStringBuilder
        Get
            UpdateCSB()
            Return _csb
        End Get
    End Property

    Public Overrides ReadOnly Property PreferedSize() As Size
        Get
            Return New Size(310, 252)
        End Get
    End Property

    Public Overrides Property ConnectionString() As String
        Get
            UpdateCSB()
            Return _csb.ConnectionString
        End Get
        Set(ByVal Value As String)
            ' Assigning the string makes the builder parse it, and UpdateControls then refreshes
            ' both tabs from the parsed keys.
            _csb.ConnectionString = Value
            UpdateControls()
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when Open and Close both succeed; an exception from either is caught,
    ''' shown with its message, and gives False.
    ''' </summary>
    Public Overrides Function TestConnection() As Boolean
        UpdateCSB()


        Dim cnn As OleDb.OleDbConnection
        Dim bRet As Boolean

        cnn = New OleDb.OleDbConnection(_csb.ConnectionString)
        Me.Cursor = Cursors.WaitCursor
        Try
            cnn.Open()
            cnn.Close()
            MessageBox.Show("Test connection succeeded.", "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
            bRet = True
        Catch ex As Exception
            MessageBox.Show("Test connection failed because of an error in initializing provider." & ControlChars.NewLine & ex.Message, "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bRet = False
        Finally
            ' Resetting the cursor in Finally restores it on failure as well as on success.
            Me.Cursor = Cursors.Default
        End Try
        Return bRet
    End Function

    Public Overrides Sub ShowAdvancedProperties()
        Using dlg As New AdvancedPropertiesDialog
            UpdateCSB()
            ' The dialog works on a separate builder, so Cancel leaves _csb untouched; only OK
            ' copies the edited string back.
            dlg.ConnectionProperties = New OleDbConnectionStringBuilder(_csb.ConnectionString)
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                _csb.ConnectionString = dlg.ConnectionProperties.ConnectionString
                UpdateControls()
            End If
        End Using

    End Sub

    Private Sub UpdateCSB()
        ' Tab 0 is Simple Mode. It writes the visible fields into _csb through the builder, which
        ' quotes a value that holds ";" or "=". Keys with no field there (for example ones set in
        ' the advanced dialog) are kept, and a field's key that is not written is removed.
        If MainOleDBTab.SelectedIndex = 0 Then
            ' Removing these keys first means a key the current provider has no field for, or
            ' whose flag is False, does not survive from an earlier provider or string.
            For Each sKey As String In New String() {"Location", "Integrated Security", "User ID", "Password", "Initial Catalog"}
                _csb.Remove(sKey)
            Next

            _csb("Provider") = OleDbProvidersCombo.SelectedValue
            _csb("Data Source") = DataSourceTextBox.Text

            If Me.HasLocation Then
                _csb("Location") = LocationTextBox.Text
            End If

            If Me.HasIntegratedSec Then
                ' Example: with Windows authentication checked this writes Integrated
                ' Security=SSPI; otherwise the key is set to an empty string.
                _csb("Integrated Security") = IIf(WindowsSecRadioButton.Checked, "SSPI", "")
            End If

            ' WindowsSecRadioButton_CheckedChanged disables the user field while Windows
            ' authentication is checked, so credentials are left out in that case.
            If HasUserAndPassword AndAlso UserNameTextBox.Enabled Then
                _csb("User ID") = UserNameTextBox.Text
                _csb("Password") = PasswordTextBox.Text
            End If

            If HasPersistSecInfo Then
                _csb("Persist security Info") = "true"
            End If

            If HasInitialCatalog Then
                _csb("Initial Catalog") = InitialCatalogTextBox.Text
            End If
        Else
            ' On the raw tab the text replaces the whole builder, so any key not in the text is
            ' dropped.
            _csb = New OleDbConnectionStringBuilder
            _csb.ConnectionString = CnnStrTextBox.Text


        End If
    End Sub
    Private Sub UpdateControls()
        Dim s As String = ""

        With Me._csb
            ' Selecting by value needs an exact ProgID match; if that leaves the index at -1,
            ' SetProvider tries a prefix match instead.
            OleDbProvidersCombo.SelectedValue = Me._csb.Provider
            If OleDbProvidersCombo.SelectedIndex < 0 Then
                Call SetProvider(_csb.Provider)
            End If
            DataSourceTextBox.Text = Me._csb.DataSource

            ' Passing Text ByRef copies the result back into the property, so a missing key clears
            ' the box instead of leaving old text.
            .TryGetValue("Location", LocationTextBox.Text)
            If .TryGetValue("Integrated Security", s) Then
                WindowsSecRadioButton.Checked = (s = "SSPI")
            Else
                WindowsSecRadioButton.Checked = False
            End If
            .TryGetValue("User ID", UserNameTextBox.Text)
            .TryGetValue("Password", PasswordTextBox.Text)
            .TryGetValue("Initial Catalog", InitialCatalogTextBox.Text)
            ' PrettyFormat puts each key on its own line for the raw tab.
            CnnStrTextBox.Text = PrettyFormat(_csb.ConnectionString)

        End With
     
    End Sub
    ''' <summary>
    ''' Example: "Provider=P;Data Source=D" becomes "Provider=P;" and "Data Source=D" on the next
    ''' line.
    ''' </summary>
    Private Function PrettyFormat(ByVal sConnectionString As String)
        Return sConnectionString.Replace(";", ";" & ControlChars.NewLine)
    End Function

    Private Sub OleDBProvidersCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OleDbProvidersCombo.SelectedIndexChanged
        ' SetProvider can set the index to -1, which also raises this event; the guard skips that
        ' case and leaves the flags from the previous provider.
        If OleDbProvidersCombo.SelectedIndex >= 0 Then
            CheckProperties()
        End If
    End Sub

    ''' <summary>
    ''' Builds a throwaway builder with only the provider set and lists its properties through
    ''' TypeDescriptor; each key found makes its fields visible and sets the matching Has* flag, and
    ''' a missing key hides them.
    ''' </summary>
    Private Sub CheckProperties()
        Dim cnstr As New OleDbConnectionStringBuilder
        cnstr.Provider = OleDbProvidersCombo.SelectedValue

        With cnstr
            If Not HasProperty(cnstr, "Location") Then
                Me.LocationTextBox.Visible = False
                Me.LocationLabel.Visible = False
                Me.HasLocation = False
            Else
                Me.LocationTextBox.Visible = True
                Me.LocationLabel.Visible = True
                Me.HasLocation = True
            End If


            If Not HasProperty(cnstr, "Initial Catalog") Then
                Me.InitialCatalogTextBox.Visible = False
                Me.InitialCatalogLabel.Visible = False
                Me.HasInitialCatalog = False
            Else
                Me.InitialCatalogTextBox.Visible = True
                Me.InitialCatalogLabel.Visible = True
                Me.HasInitialCatalog = True
            End If

            If Not HasProperty(cnstr, "User ID") Then
                Me.UserNameTextBox.Visible = False
                Me.UserNameLabel.Visible = False
                Me.PasswordLabel.Visible = False
                Me.PasswordTextBox.Visible = False
                Me.HasUserAndPassword = False
            Else
                Me.UserNameTextBox.Visible = True
                Me.UserNameLabel.Visible = True
                Me.PasswordLabel.Visible = True
                Me.PasswordTextBox.Visible = True
                Me.HasUserAndPassword = True
            End If

            If Not HasProperty(cnstr, "Integrated Security") Then
                Me.IntegratedSecurityPanel.Visible = False
                ' When the provider lacks integrated security, the provider option is checked so
                ' the hidden panel does not leave Windows authentication selected.
                Me.ProviderSecRadioButton.Checked = True
                Me.HasIntegratedSec = False
            Else
                Me.IntegratedSecurityPanel.Visible = True
                Me.HasIntegratedSec = True
            End If

            Me.HasPersistSecInfo = HasProperty(cnstr, "Persists Security Info")

        End With
    End Sub
    ''' <summary>
    ''' Matches the descriptor name exactly, with case, against the given key.
    ''' </summary>
    Private Function HasProperty(ByVal Obj As Object, ByVal PropertyName As String)
        ' Uses Refelection to determine if the bject has a particular property
        Dim pdc As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Obj)

        For Each pd As PropertyDescriptor In pdc
            If pd.Name = PropertyName Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub LoadProviders()
        ' Get the list of OleDb providers available to the system
        Dim dt As DataTable

        ' Returns early once the list is filled, so a later Load does not query the providers
        ' again.
        If OleDbProvidersCombo.Items.Count > 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        dt = ConnectionStringHelper.GetOleDbProviders()
        ' The filter drops providers whose ProgID starts with MSDASQL, and the rest are sorted by
        ' display name.
        dt.DefaultView.RowFilter = "ProgID Not Like 'MSDASQL*'"
        dt.DefaultView.Sort = "Name"

        OleDbProvidersCombo.Items.Clear()
        OleDbProvidersCombo.DisplayMember = "Name"
        OleDbProvidersCombo.ValueMember = "ProgID"
        OleDbProvidersCombo.DataSource = dt.DefaultView
        ' Selecting index 0 raises SelectedIndexChanged, so CheckProperties runs for the first
        ' provider before any string is loaded.
        If OleDbProvidersCombo.Items.Count > 0 Then
            OleDbProvidersCombo.SelectedIndex = 0
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OleDbConnectionFrame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadProviders()
        ' Controls are filled only when a string was assigned before Load; otherwise they keep the
        ' defaults for the first provider.
        If Me._csb.ConnectionString <> "" Then
            UpdateControls()
        End If


    End Sub

    Private Sub WindowsSecRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsSecRadioButton.CheckedChanged
        UserNameTextBox.Enabled = Not WindowsSecRadioButton.Checked
        PasswordTextBox.Enabled = Not WindowsSecRadioButton.Checked
    End Sub

    ''' <summary>
    ''' Uses late-bound COM objects, so a missing component surfaces as an exception and is shown in
    ''' the Catch. Only a non-Nothing result from PromptNew or a True from PromptEdit is copied back
    ''' into _csb.
    ''' </summary>
    Private Sub UpdateByDatalink()

        UpdateCSB()
        Try
            Dim oDL As Object
            Dim oADODBCnn As Object



            oDL = CreateObject("DataLinks")
            oADODBCnn = CreateObject("ADODB.Connection")
            ' Passing this form's handle makes it the owner window of the Data Link prompt.
            oDL.hWnd = Me.Handle

            If _csb.ConnectionString = "" Then
                oADODBCnn = oDL.PromptNew()
                If Not oADODBCnn Is Nothing Then
                    _csb.ConnectionString = oADODBCnn.ConnectionString
                    UpdateControls()
                End If
            Else
                oADODBCnn.ConnectionString = _csb.ConnectionString
                If oDL.PromptEdit(oADODBCnn) Then
                    _csb.ConnectionString = oADODBCnn.ConnectionString
                    UpdateControls()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub SetProvider(ByVal Provider As String)
        Dim oVals As DataRowView

        For Each oVals In OleDbProvidersCombo.Items
            ' IndexOf = 0 is a prefix test: an item with ProgID "X.Y" matches a stored provider
            ' "X.Y.2", and the first match in list order wins.
            If Provider.IndexOf(oVals.Row("ProgID").ToString) = 0 Then
                OleDbProvidersCombo.SelectedItem = oVals
                Exit Sub
            End If
        Next
        ' With no match, no provider stays selected.
        OleDbProvidersCombo.SelectedIndex = -1
    End Sub
    Private Sub DLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DLButton.Click
        UpdateByDatalink()
    End Sub

    ''' <summary>
    ''' Deselecting fires while SelectedIndex still names the tab being left, so UpdateCSB reads
    ''' that tab's values; SelectedIndexChanged then shows the result on the new tab.
    ''' </summary>
    Private Sub MainOleDBTab_Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles MainOleDBTab.Deselecting
        UpdateCSB()
    End Sub


    Private Sub MainOleDBTab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainOleDBTab.SelectedIndexChanged
        UpdateControls()
    End Sub


End Class
