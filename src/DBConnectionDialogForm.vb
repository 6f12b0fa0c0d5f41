''' <summary>
''' A dialog that hosts one connection editor inside its body panel, chosen by the ConnectionType
''' property. Setting the type builds the editor at once through UpdateCurrentFrame.
''' ConnectionString passes straight to that editor, and is held in _TempCnnStr while no editor
''' exists. Load then does the remaining setup: it builds an editor if none exists, copies any held
''' string into it, takes the editor's default title and can size the form to fit the editor. The
''' test and properties buttons act on whichever editor is loaded.
''' </summary>
Friend Class DBConnectionDialogForm

    Private _CurrentEditor As ConnectionEditorBase
    ''' <summary>
    ''' Holds a string set before any editor exists. Load copies it into the editor once one is
    ''' present.
    ''' </summary>
    Private _TempCnnStr As String = ""
    ''' <summary>
    ''' Starts at 0 (MicrosoftSQLServer), so a dialog shown without setting a type gets the SQL
    ''' Server editor at Load.
    ''' </summary>
    Private _CnnType As ConnectionType
    Private _CustomConnectionEditor As ConnectionEditorBase
    Private _DialogTitle As String
    Private _UsePreferedsize As Boolean

    Public Property DialogTitle() As String
        Get
            Return _DialogTitle
        End Get
        Set(ByVal Value As String)
            _DialogTitle = Value
        End Set
    End Property

    Public Property CustomConnectionEditor() As ConnectionEditorBase
        Get
            Return _CustomConnectionEditor
        End Get
        Set(ByVal Value As ConnectionEditorBase)
            _CustomConnectionEditor = Value
            ' The editor is rebuilt only while Custom is active, so the new editor replaces the
            ' one on screen. Under any other type the editor is just stored for later.
            If _CnnType = ConnectionType.Custom Then
                Me.UpdateCurrentFrame()
            End If
        End Set
    End Property

    Public Property UsePreferedsize() As Boolean
        Get
            Return _UsePreferedsize
        End Get
        Set(ByVal Value As Boolean)
            _UsePreferedsize = Value
        End Set
    End Property

    Public Property ConnectionType() As ConnectionType
        Get
            Return _CnnType
        End Get
        Set(ByVal Value As ConnectionType)
            ' Setting the same type again keeps the loaded editor and what was typed into it.
            ' Without an editor the frame is built anyway, so the first assignment of the default
            ' type still creates one.
            If _CnnType = Value Then
                If _CurrentEditor IsNot Nothing Then
                    Exit Property
                End If
            End If
            _CnnType = Value
            UpdateCurrentFrame()

        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            ' Once an editor exists, its string is returned and any value still held in
            ' _TempCnnStr is ignored.
            If _CurrentEditor Is Nothing Then
                Return _TempCnnStr
            End If
            Return _CurrentEditor.ConnectionString
        End Get
        Set(ByVal value As String)
            If _CurrentEditor Is Nothing Then
                _TempCnnStr = value
            Else
                _CurrentEditor.ConnectionString = value
            End If
        End Set
    End Property

    Private Sub TestConnectionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestConnectionButton.Click
        ' With no editor loaded (Custom with none set) there is nothing to act on.
        If _CurrentEditor IsNot Nothing Then _CurrentEditor.TestConnection()
    End Sub

    Private Sub PropertiesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesButton.Click
        If _CurrentEditor IsNot Nothing Then _CurrentEditor.ShowAdvancedProperties()
    End Sub

    Private Sub AdjustSize()
        If _CurrentEditor IsNot Nothing Then
            ' The top and bottom panel heights are added so the body panel gets exactly the
            ' editor's preferred size.
            Me.ClientSize = New Size(_CurrentEditor.PreferedSize.Width, _CurrentEditor.PreferedSize.Height + TopPanel.Height + BottomPanel.Height)
        End If
    End Sub
    Private Sub UpdateCurrentFrame()
        ' The old editor is removed before its replacement is added, and disposed unless it is the
        ' caller's own, which may be set again.
        If _CurrentEditor IsNot Nothing Then
            BodyPanel.Controls.Remove(_CurrentEditor)
            If _CurrentEditor IsNot _CustomConnectionEditor Then _CurrentEditor.Dispose()
            _CurrentEditor = Nothing
        End If
        Select Case _CnnType
            Case ConnectionType.MicrosoftSQLServer
                _CurrentEditor = New MSSQLConnectionEditor
            Case ConnectionType.MicrosoftAccess
                _CurrentEditor = New MSAccessConnectionEditor
            Case ConnectionType.Oracle
                _CurrentEditor = New OracleConnectionEditor
            Case ConnectionType.OleDB
                _CurrentEditor = New OleDBConnectionEditor
            Case ConnectionType.ODBC
                _CurrentEditor = New ODBCConnectionEditor
            Case ConnectionType.Custom
                ' This can be Nothing when no custom editor has been set, which leaves the body
                ' panel empty.
                _CurrentEditor = CustomConnectionEditor
        End Select
        If _CurrentEditor IsNot Nothing Then
            _CurrentEditor.Location = New System.Drawing.Point(0, 0)
            _CurrentEditor.Dock = DockStyle.Fill
            BodyPanel.Controls.Add(_CurrentEditor)
        End If

    End Sub

    Private Sub DBConnectionDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting a type creates its editor immediately. Reaching this point with a string
        ' therefore means a string was given but no type was ever set.
        If _CurrentEditor Is Nothing AndAlso _TempCnnStr <> "" Then
            MessageBox.Show("You must specify the Connection Type", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If
        ' Neither a type nor a string was given, so an editor is built for the current type, which
        ' is SQL Server unless changed.
        If _CurrentEditor Is Nothing And _TempCnnStr = "" Then
            UpdateCurrentFrame()
        End If
        ' Example: the string was set first and the type second. The type setter built the editor
        ' while the string was still held, so it is applied here.
        If _CurrentEditor IsNot Nothing And _TempCnnStr <> "" Then
            _CurrentEditor.ConnectionString = _TempCnnStr
        End If
        ' A title set by the caller takes precedence over the editor's default.
        If _DialogTitle = "" And _CurrentEditor IsNot Nothing Then
            _DialogTitle = _CurrentEditor.DefaultTitle
        End If

        If _UsePreferedsize Then
            AdjustSize()
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult closes the modal form. Close() would first validate every field under
        ' Mono, and the ODBC editor's Validated handlers would rebuild its string.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TopPanel_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint
        With e.Graphics
            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            Using titleFont As New Font("Trebuchet MS", 12, FontStyle.Bold)
                ' Drawing the text in black one pixel lower and to the right, then in white over
                ' it, gives the title a shadow.
                .DrawString(_DialogTitle, titleFont, Brushes.Black, New PointF(10, 10))
                .DrawString(_DialogTitle, titleFont, Brushes.White, New PointF(9, 9))
            End Using
        End With
    End Sub

End Class
