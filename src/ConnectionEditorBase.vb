Imports System.ComponentModel

''' <summary>
''' Base panel for one provider's settings. The empty members below let the dialog host any editor;
''' derived classes override only what they support.
''' </summary>
Public Class ConnectionEditorBase

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    '==============================
    '  Default provider-specific control construction parameters (override in derived classes)
    '==============================

    ' Returns the default title for this editor.
    <Browsable(False)>
    Public Overridable ReadOnly Property DefaultTitle() As String
        Get
            Return ""
        End Get
    End Property

    ' Returns the default size for this editor.
    Public Overridable ReadOnly Property PreferedSize() As Size
        Get
            Return DefaultSize
        End Get
    End Property


    '==============================
    '  Connection string handling
    '==============================

    Public Overridable Property ConnectionString() As String
        Get
            Return ""
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Overridable Sub ShowAdvancedProperties()
    End Sub

    ''' <summary>
    ''' The edited string is written back into CSB only when the user picks OK. Any other result
    ''' returns Cancel.
    ''' </summary>
    Protected Function ShowAdvancedPropertiesDialog(ByRef CSB As DbConnectionStringBuilder) As DialogResult
        Using apd As New AdvancedPropertiesDialog

            apd.ConnectionProperties = CSB
            If apd.ShowDialog(Me) = DialogResult.OK Then
                CSB.ConnectionString = apd.ConnectionProperties.ConnectionString
                Return DialogResult.OK
            End If
            Return DialogResult.Cancel
        End Using
    End Function


    ''' <summary>
    ''' An editor that does not override this always reports failure.
    ''' </summary>
    Public Overridable Function TestConnection() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' This is Nothing unless overridden, so callers must check it before use.
    ''' </summary>
    Public Overridable ReadOnly Property ConnectionProperties() As DbConnectionStringBuilder
        Get
            Return Nothing
        End Get
    End Property
End Class
