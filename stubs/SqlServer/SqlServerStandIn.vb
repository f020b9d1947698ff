' Stand-in for a SQL Server, which is not on these machines: it answers the instance look-up on
' UDP 1434 (loopback) and a login (PRELOGIN, LOGIN7) on its TCP port, accepting only the user,
' password and database it was started with, so that the wizard's connection test and settings
' save (Frm420107Z02P04V02Setting0) have a server. Nothing after the login is answered.
' Usage: SqlServerStandIn.exe INSTANCE PORT USER PASSWORD CATALOG
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module SqlServerStandIn

    Private Instance, User, Password, Catalog As String
    Private Port As Integer

    Sub Main(args As String())
        If args.Length <> 5 Then
            Console.Error.WriteLine("usage: SqlServerStandIn.exe INSTANCE PORT USER PASSWORD CATALOG")
            Environment.Exit(2)
        End If
        Instance = args(0) : Port = CInt(args(1)) : User = args(2) : Password = args(3) : Catalog = args(4)
        Dim browser As New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Call New Thread(Sub() Browse(browser)) With {.IsBackground = True}.Start()
        Console.WriteLine("SQL Server stand-in: instance " & Instance & " on UDP 1434, TCP port " & Port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Call New Thread(Sub() Serve(client)) With {.IsBackground = True}.Start()
        Loop
    End Sub

    ''' <summary>Answers a look-up of this instance (0x04, name) with its TCP port.</summary>
    Private Sub Browse(browser As UdpClient)
        Do
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Dim request As Byte() = browser.Receive(from)
            If request.Length < 2 OrElse request(0) <> 4 OrElse Not String.Equals(
                Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0)), Instance, StringComparison.OrdinalIgnoreCase) Then Continue Do
            Dim text As Byte() = Encoding.ASCII.GetBytes("ServerName;" & Environment.MachineName & ";InstanceName;" & Instance &
                                                         ";IsClustered;No;Version;15.0.2000.5;tcp;" & Port & ";;")
            Dim answer As New List(Of Byte) From {5, CByte(text.Length And &HFF), CByte(text.Length >> 8)}
            answer.AddRange(text)
            browser.Send(answer.ToArray(), answer.Count, from)
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim type As Byte
            Dim message As Byte() = Nothing
            Do While ReadMessage(stream, type, message)
                If type = &H12 Then
                    ' PRELOGIN: VERSION (offset 11, 6 bytes) and ENCRYPTION (offset 17, 1 byte: not supported)
                    Send(stream, New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 15, 0, 7, &HD0, 0, 0, 2})
                ElseIf type = &H10 Then
                    Send(stream, LoginAnswer(message))
                End If
            Loop
        End Using
    End Sub

    ''' <summary>Reads the payloads of one message's packets, up to the last; False at the end of the stream.</summary>
    Private Function ReadMessage(stream As Stream, ByRef type As Byte, ByRef message As Byte()) As Boolean
        Dim payload As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return False
            Dim body((CInt(header(2)) << 8 Or header(3)) - 9) As Byte
            If Not ReadFully(stream, body) Then Return False
            payload.Write(body, 0, body.Length)
            type = header(0)
        Loop Until (header(1) And 1) = 1
        message = payload.ToArray()
        Return True
    End Function

    Private Function ReadFully(stream As Stream, buffer As Byte()) As Boolean
        Dim done As Integer = 0
        Do While done < buffer.Length
            Dim n As Integer = stream.Read(buffer, done, buffer.Length - done)
            If n = 0 Then Return False
            done += n
        Loop
        Return True
    End Function

    ''' <summary>Sends the payload as one packet of type 0x04 (answer), marked last.</summary>
    Private Sub Send(stream As Stream, payload As Byte())
        Dim length As Integer = payload.Length + 8
        stream.Write(New Byte() {4, 1, CByte(length >> 8), CByte(length And &HFF), 0, 0, 1, 0}, 0, 8)
        stream.Write(payload, 0, payload.Length)
    End Sub

    ''' <summary>Checks LOGIN7's user, password and database, and answers with the tokens of SQL Server.</summary>
    Private Function LoginAnswer(login As Byte()) As Byte()
        Dim userName As String = Field(login, 40, False)
        Dim database As String = Field(login, 68, False)
        Dim answer As New MemoryStream
        Dim w As New BinaryWriter(answer)
        Dim failed As Boolean = True
        If Not String.Equals(userName, User, StringComparison.OrdinalIgnoreCase) OrElse Field(login, 44, True) <> Password Then
            WriteError(w, 18456, 14, "Login failed for user '" & userName & "'.")
        ElseIf Not String.Equals(database, Catalog, StringComparison.OrdinalIgnoreCase) Then
            WriteError(w, 4060, 11, "Cannot open database """ & database & """ requested by the login. The login failed.")
        Else
            failed = False
            WriteToken(w, &HE3, Sub(b)
                                    b.Write(CByte(1))
                                    WriteText(b, Catalog, False)
                                    WriteText(b, "master", False)
                                End Sub)
            WriteToken(w, &HAD, Sub(b)
                                    b.Write(CByte(1))
                                    b.Write(New Byte() {&H74, 0, 0, 4})
                                    WriteText(b, "SQL Server stand-in", False)
                                    b.Write(New Byte() {15, 0, 7, &HD0})
                                End Sub)
        End If
        ' DONE: status (2 = error), current command, row count
        w.Write(CByte(&HFD)) : w.Write(CUShort(If(failed, 2, 0))) : w.Write(CUShort(0)) : w.Write(0L)
        Return answer.ToArray()
    End Function

    ''' <summary>A text of LOGIN7 by its offset and length (in characters) at that place; the password is unscrambled.</summary>
    Private Function Field(login As Byte(), at As Integer, scrambled As Boolean) As String
        Dim bytes(BitConverter.ToUInt16(login, at + 2) * 2 - 1) As Byte
        Array.Copy(login, BitConverter.ToUInt16(login, at), bytes, 0, bytes.Length)
        If scrambled Then
            For i As Integer = 0 To bytes.Length - 1
                Dim b As Integer = bytes(i) Xor &HA5
                bytes(i) = CByte((b << 4 Or b >> 4) And &HFF)
            Next
        End If
        Return Encoding.Unicode.GetString(bytes)
    End Function

    Private Sub WriteError(w As BinaryWriter, number As Integer, severity As Byte, message As String)
        WriteToken(w, &HAA, Sub(b)
                                b.Write(number)
                                b.Write(CByte(1))
                                b.Write(severity)
                                WriteText(b, message, True)
                                WriteText(b, Environment.MachineName & "\" & Instance, False)
                                WriteText(b, "", False)
                                b.Write(0)
                            End Sub)
    End Sub

    ''' <summary>A token with a 2-byte length before its body.</summary>
    Private Sub WriteToken(w As BinaryWriter, token As Byte, fill As Action(Of BinaryWriter))
        Dim body As New MemoryStream
        fill(New BinaryWriter(body))
        w.Write(token) : w.Write(CUShort(body.Length)) : w.Write(body.ToArray())
    End Sub

    ''' <summary>A text in UTF-16LE after its length in characters, in 2 bytes (wide) or 1.</summary>
    Private Sub WriteText(w As BinaryWriter, text As String, wide As Boolean)
        If wide Then w.Write(CUShort(text.Length)) Else w.Write(CByte(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

End Module
