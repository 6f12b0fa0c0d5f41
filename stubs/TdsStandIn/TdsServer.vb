' STAND-IN: not SQL Server. A small TDS listener for trying MSSQLConnectionEditor's Test Connection
' where no SQL Server can be had. It answers the pre-login and login exchange only, accepting a
' login whose user, password and database match those it was started with; nothing beyond login
' and close is served.

''' <summary>
''' Listens on 127.0.0.1 at the given port. Each client is served on a thread of its own, since a
''' pooled connection stays open after SqlConnection.Close.
''' </summary>
Public Class TdsServer

    Private Const PreLogin As Byte = &H12
    Private Const Login7 As Byte = &H10
    Private Const TabularResult As Byte = &H4
    Private Const ServerName As String = "TdsStandIn"

    Private ReadOnly _Listener As TcpListener
    Private ReadOnly _User, _Password, _Database As String

    Public Sub New(ByVal port As Integer, ByVal user As String, ByVal password As String, ByVal database As String)
        _Listener = New TcpListener(IPAddress.Loopback, port)
        _User = user
        _Password = password
        _Database = database
    End Sub

    ' Arguments: port user password database.
    Public Shared Sub Main(ByVal args As String())
        Dim server As New TdsServer(CInt(args(0)), args(1), args(2), args(3))
        server.Start()
        Console.WriteLine("TDS stand-in listening on 127.0.0.1," & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Start()
        _Listener.Start()
        Dim t As New Thread(AddressOf AcceptClients)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        _Listener.Stop()
    End Sub

    Private Sub AcceptClients()
        Try
            Do
                Dim t As New Thread(AddressOf Serve)
                t.IsBackground = True
                t.Start(_Listener.AcceptTcpClient())
            Loop
        Catch ex As SocketException
            ' The listener was stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(ByVal client As Object)
        Using tcp As TcpClient = client
            Dim stream As NetworkStream = tcp.GetStream()
            Dim type As Byte
            Dim message As Byte() = ReadMessage(stream, type)
            Do While message IsNot Nothing
                Select Case type
                    Case PreLogin
                        WritePacket(stream, PreLoginResponse())
                    Case Login7
                        WritePacket(stream, LoginResponse(message))
                End Select
                message = ReadMessage(stream, type)
            Loop
        End Using
    End Sub

    ' Reads the packets of one message and returns their payloads joined, or Nothing at the end
    ' of the stream.
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Byte) As Byte()
        Dim payload As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadExactly(stream, header) Then Return Nothing
            type = header(0)
            Dim body((header(2) * 256 + header(3)) - 9) As Byte
            If Not ReadExactly(stream, body) Then Return Nothing
            payload.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        Return payload.ToArray()
    End Function

    Private Function ReadExactly(ByVal stream As Stream, ByVal buffer As Byte()) As Boolean
        Dim done As Integer = 0
        Do While done < buffer.Length
            Dim n As Integer = stream.Read(buffer, done, buffer.Length - done)
            If n = 0 Then Return False
            done += n
        Loop
        Return True
    End Function

    Private Sub WritePacket(ByVal stream As Stream, ByVal payload As Byte())
        Dim length As Integer = payload.Length + 8
        Dim header As Byte() = {TabularResult, 1, CByte(length >> 8), CByte(length And &HFF), 0, 0, 1, 0}
        stream.Write(header, 0, 8)
        stream.Write(payload, 0, payload.Length)
    End Sub

    ' Options: VERSION, ENCRYPTION (not supported, so the login is not encrypted), INSTOPT and
    ' MARS, each as token, offset and length, then their data.
    Private Function PreLoginResponse() As Byte()
        Return {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                15, 0, 7, &HD0, 0, 0, 2, 0, 0}
    End Function

    Private Function LoginResponse(ByVal login As Byte()) As Byte()
        Dim user As String = LoginString(login, 40, False)
        Dim password As String = LoginString(login, 44, True)
        Dim database As String = LoginString(login, 68, False)
        Dim tokens As New BinaryWriter(New MemoryStream)

        If user = _User AndAlso password = _Password AndAlso database = _Database Then
            ' LOGINACK: interface, TDS 7.4, program name and version.
            tokens.Write(CByte(&HAD))
            tokens.Write(CShort(1 + 4 + 1 + 2 * ServerName.Length + 4))
            tokens.Write(New Byte() {1, &H74, 0, 0, 4})
            WriteBVarChar(tokens, ServerName)
            tokens.Write(New Byte() {15, 0, 7, &HD0})
            WriteDone(tokens, 0)
        Else
            ' ERROR 18456, class 14: login failed.
            Dim text As String = "Login failed for user '" & user & "'."
            tokens.Write(CByte(&HAA))
            tokens.Write(CShort(4 + 1 + 1 + 2 + 2 * text.Length + 1 + 2 * ServerName.Length + 1 + 4))
            tokens.Write(18456)
            tokens.Write(New Byte() {1, 14})
            tokens.Write(CShort(text.Length))
            tokens.Write(Encoding.Unicode.GetBytes(text))
            WriteBVarChar(tokens, ServerName)
            tokens.Write(CByte(0))
            tokens.Write(1)
            WriteDone(tokens, 2)
        End If
        Return DirectCast(tokens.BaseStream, MemoryStream).ToArray()
    End Function

    ' Reads the UCS-2 string whose offset and length in characters stand at the given place in
    ' the LOGIN7 record. The password is stored with each byte's nibbles swapped and then XORed
    ' with A5.
    Private Function LoginString(ByVal login As Byte(), ByVal place As Integer, ByVal scrambled As Boolean) As String
        Dim offset As Integer = BitConverter.ToUInt16(login, place)
        Dim bytes(2 * BitConverter.ToUInt16(login, place + 2) - 1) As Byte
        Array.Copy(login, offset, bytes, 0, bytes.Length)
        If scrambled Then
            For i As Integer = 0 To bytes.Length - 1
                Dim b As Integer = bytes(i) Xor &HA5
                bytes(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
            Next
        End If
        Return Encoding.Unicode.GetString(bytes)
    End Function

    Private Sub WriteBVarChar(ByVal tokens As BinaryWriter, ByVal text As String)
        tokens.Write(CByte(text.Length))
        tokens.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    ' DONE: status, current command and an eight-byte row count.
    Private Sub WriteDone(ByVal tokens As BinaryWriter, ByVal status As Short)
        tokens.Write(CByte(&HFD))
        tokens.Write(status)
        tokens.Write(CShort(0))
        tokens.Write(0L)
    End Sub
End Class
