Imports System.ComponentModel

''' <summary>
''' The public entry to the dialog. It holds one DBConnectionDialogForm and forwards its properties
''' to it unchanged, so the form decides what each one does.
''' </summary>
Public Class DBConnectionDialog
    Inherits Component

    ''' <summary>
    ''' Created with the component and kept until Dispose, so values set before ShowDialog are
    ''' already on the form when it opens. Because ShowDialog only hides the form on close,
    ''' ConnectionString can still be read from it afterwards, as the example program does.
    ''' </summary>
    Private _Form As New DBConnectionDialogForm

    Public Property ConnectionType() As ConnectionType
        Get
            Return _Form.ConnectionType
        End Get
        Set(ByVal Value As ConnectionType)
            _Form.ConnectionType = Value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _Form.ConnectionString
        End Get
        Set(ByVal Value As String)
            _Form.ConnectionString = Value
        End Set
    End Property

    Public Property DialogTitle() As String
        Get
            Return _Form.DialogTitle
        End Get
        Set(ByVal Value As String)
            _Form.DialogTitle = Value
        End Set
    End Property

    Public Property CustomConnectionEditor() As ConnectionEditorBase
        Get
            Return _Form.CustomConnectionEditor
        End Get
        Set(ByVal Value As ConnectionEditorBase)
            _Form.CustomConnectionEditor = Value
        End Set
    End Property

    Public Property UsePreferedsize() As Boolean
        Get
            Return _Form.UsePreferedsize
        End Get
        Set(ByVal Value As Boolean)
            _Form.UsePreferedsize = Value
        End Set
    End Property

    ''' <summary>
    ''' The result is whatever button closed the form; the tests see OK from OK_Button and Cancel
    ''' from Cancel_Button or from a missing connection type. A Nothing owner acts as the
    ''' parameterless ShowDialog.
    ''' </summary>
    Public Function ShowDialog(Optional ByVal owner As IWin32Window = Nothing) As DialogResult
        Return _Form.ShowDialog(owner)
    End Function

    ''' <summary>
    ''' The form is disposed only on an explicit Dispose, never from a finalizer.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            _Form.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
