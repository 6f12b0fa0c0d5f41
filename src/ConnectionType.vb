''' <summary>
''' Chooses which connection editor the dialog builds; Custom uses a caller-supplied editor.
''' </summary>
Public Enum ConnectionType
    MicrosoftSQLServer = 0
    MicrosoftAccess = 1
    Oracle = 2
    OleDB = 3
    ODBC = 4
    Custom = -1
End Enum
