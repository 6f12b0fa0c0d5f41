''' <summary>
''' Shows the dialog for the ConnectionType named by the first argument, starting from the
''' connection string given as the optional second, then prints what the user chose.
''' </summary>
Module Program

    <STAThread()>
    Sub Main(ByVal args As String())
        Using dialog As New DBConnectionDialog
            dialog.ConnectionType = [Enum].Parse(GetType(ConnectionType), args(0))
            If args.Length > 1 Then
                dialog.ConnectionString = args(1)
            End If
            Console.WriteLine(dialog.ShowDialog().ToString())
            Console.WriteLine(dialog.ConnectionString)
        End Using
    End Sub

End Module
