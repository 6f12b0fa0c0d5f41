Imports System.Data.OleDb
Imports System.Text

''' <summary>
''' Lists what the ODBC driver manager and OLE DB know, for the ODBC and OLE DB editors. The ODBC
''' members call the driver manager in odbc32.dll.
''' </summary>
Friend NotInheritable Class ConnectionStringHelper

    Private Const SQL_HANDLE_ENV As Short = 1
    Private Const SQL_HANDLE_DBC As Short = 2
    Private Const SQL_ATTR_ODBC_VERSION As Integer = 200
    Private Const SQL_OV_ODBC3 As Integer = 3
    Private Const SQL_FETCH_NEXT As Short = 1
    Private Const SQL_DRIVER_COMPLETE As Short = 1
    Private Const SQL_SUCCESS As Short = 0
    Private Const SQL_SUCCESS_WITH_INFO As Short = 1

    Private Declare Ansi Function SQLAllocHandle Lib "odbc32.dll" (ByVal HandleType As Short, ByVal InputHandle As IntPtr, ByRef OutputHandle As IntPtr) As Short
    Private Declare Ansi Function SQLFreeHandle Lib "odbc32.dll" (ByVal HandleType As Short, ByVal Handle As IntPtr) As Short
    Private Declare Ansi Function SQLSetEnvAttr Lib "odbc32.dll" (ByVal EnvironmentHandle As IntPtr, ByVal Attribute As Integer, ByVal Value As IntPtr, ByVal StringLength As Integer) As Short
    Private Declare Ansi Function SQLDataSources Lib "odbc32.dll" (ByVal EnvironmentHandle As IntPtr, ByVal Direction As Short, ByVal ServerName As StringBuilder, ByVal BufferLength1 As Short, ByRef NameLength1 As Short, ByVal Description As StringBuilder, ByVal BufferLength2 As Short, ByRef NameLength2 As Short) As Short
    Private Declare Ansi Function SQLDrivers Lib "odbc32.dll" (ByVal EnvironmentHandle As IntPtr, ByVal Direction As Short, ByVal DriverDescription As StringBuilder, ByVal BufferLength1 As Short, ByRef DescriptionLength As Short, ByVal DriverAttributes As StringBuilder, ByVal BufferLength2 As Short, ByRef AttributesLength As Short) As Short
    Private Declare Ansi Function SQLDriverConnect Lib "odbc32.dll" (ByVal ConnectionHandle As IntPtr, ByVal WindowHandle As IntPtr, ByVal InConnectionString As String, ByVal StringLength1 As Short, ByVal OutConnectionString As StringBuilder, ByVal BufferLength As Short, ByRef StringLength2 As Short, ByVal DriverCompletion As Short) As Short
    Private Declare Ansi Function SQLDisconnect Lib "odbc32.dll" (ByVal ConnectionHandle As IntPtr) As Short

    Private Delegate Function ODBCList(ByVal EnvironmentHandle As IntPtr, ByVal Direction As Short, ByVal Name As StringBuilder, ByVal BufferLength1 As Short, ByRef NameLength1 As Short, ByVal Attributes As StringBuilder, ByVal BufferLength2 As Short, ByRef AttributesLength As Short) As Short

    Private Sub New()
    End Sub

    Public Shared Function GetODBCDataSources() As DataTable
        Return ListODBC(AddressOf SQLDataSources, "Name")
    End Function

    Public Shared Function GetODBCDrivers() As DataTable
        Return ListODBC(AddressOf SQLDrivers, "DriverName")
    End Function

    ''' <summary>
    ''' Returns the string that the driver manager completes from the one given, or "" where it
    ''' cannot connect. unixODBC reads the window argument as a structure of its own and crashes
    ''' on a real window handle, so the handle is passed on Windows only. The line breaks that the
    ''' ODBC editor puts after each ";" are removed first, as a driver reads each key as written.
    ''' </summary>
    Public Shared Function EditODBCConnection(ByVal connectionString As String, ByVal hWnd As IntPtr) As String
        connectionString = connectionString.Replace(ControlChars.NewLine, "")
        Dim env As IntPtr = AllocEnv()
        Dim dbc As IntPtr
        Dim result As String = ""

        SQLAllocHandle(SQL_HANDLE_DBC, env, dbc)
        Try
            Dim window As IntPtr = IIf(Environment.OSVersion.Platform = PlatformID.Win32NT, hWnd, IntPtr.Zero)
            Dim out As New StringBuilder(1024)
            Dim outLength As Short
            Dim ret As Short = SQLDriverConnect(dbc, window, connectionString, connectionString.Length, out, out.Capacity, outLength, SQL_DRIVER_COMPLETE)
            If Succeeded(ret) Then
                result = out.ToString()
                SQLDisconnect(dbc)
            End If
        Finally
            SQLFreeHandle(SQL_HANDLE_DBC, dbc)
            SQLFreeHandle(SQL_HANDLE_ENV, env)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Name is the provider's description and ProgID its SOURCES_NAME.
    ''' </summary>
    Public Shared Function GetOleDbProviders() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Name")
        dt.Columns.Add("ProgID")
        For Each row As DataRow In New OleDbEnumerator().GetElements().Rows
            dt.Rows.Add(row("SOURCES_DESCRIPTION"), row("SOURCES_NAME"))
        Next
        Return dt
    End Function

    Private Shared Function AllocEnv() As IntPtr
        Dim env As IntPtr
        SQLAllocHandle(SQL_HANDLE_ENV, IntPtr.Zero, env)
        SQLSetEnvAttr(env, SQL_ATTR_ODBC_VERSION, New IntPtr(SQL_OV_ODBC3), 0)
        Return env
    End Function

    Private Shared Function Succeeded(ByVal ret As Short) As Boolean
        Return ret = SQL_SUCCESS Or ret = SQL_SUCCESS_WITH_INFO
    End Function

    ' Fetches one name per call until the driver manager has no more.
    Private Shared Function ListODBC(ByVal fetch As ODBCList, ByVal column As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(column)
        Dim env As IntPtr = AllocEnv()
        Try
            Dim name As New StringBuilder(256)
            Dim attributes As New StringBuilder(1024)
            Dim nameLength, attributesLength As Short
            Do While Succeeded(fetch(env, SQL_FETCH_NEXT, name, name.Capacity, nameLength, attributes, attributes.Capacity, attributesLength))
                dt.Rows.Add(name.ToString())
            Loop
        Finally
            SQLFreeHandle(SQL_HANDLE_ENV, env)
        End Try
        Return dt
    End Function
End Class
