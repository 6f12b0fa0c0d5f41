''' <summary>
''' Shows the DbConnectionStringBuilder that it is handed in a PropertyGrid. The grid edits that
''' object itself; OK and Cancel only set the DialogResult.
''' </summary>
Friend Class AdvancedPropertiesDialog

    Public Property ConnectionProperties() As DbConnectionStringBuilder
        Get
            Return PropertiesGrid.SelectedObject
        End Get
        Set(ByVal Value As DbConnectionStringBuilder)
            PropertiesGrid.SelectedObject = Value
        End Set
    End Property

End Class
