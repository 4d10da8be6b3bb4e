' Stand-in for the collection server that Form2.Send_Login and Form4.Send_Data post to, which
' can't be had here. The program reaches it through http_proxy, so requests arrive with the full
' URL in the request line.
' Usage: CollectionServer.exe <port> <factories file> <received records file>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module CollectionServer

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("Collection server stand-in on 127.0.0.1:" & args(0))
        While True
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client, args(1), args(2)))
        End While
    End Sub

    Private ReadOnly storeLock As New Object

    Private Sub Serve(ByVal client As TcpClient, ByVal factoriesFile As String, ByVal recordsFile As String)
        Using client
            Try
                client.ReceiveTimeout = 10000
                Handle(client.GetStream(), factoriesFile, recordsFile)
            Catch ex As Exception
                Console.WriteLine("Request failed: " & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub Handle(ByVal stream As NetworkStream, ByVal factoriesFile As String, ByVal recordsFile As String)
        Dim requestLine As String = ReadLine(stream)
        Dim length As Integer = 0
        Dim header As String = ReadLine(stream)
        While header <> ""
            If header.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then length = Integer.Parse(header.Substring(15).Trim())
            If header.StartsWith("Expect:", StringComparison.OrdinalIgnoreCase) Then Send(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
            header = ReadLine(stream)
        End While
        For i As Integer = 1 To length
            stream.ReadByte()
        Next

        Dim url As String = requestLine.Split(" "c)(1)
        Dim reply As String
        If Not url.Contains("/process/p_pool_data.php?") Then
            reply = "error: unknown page"
        ElseIf Query(url, "sgn") IsNot Nothing Then
            reply = Login(Decode(Query(url, "sgn")), factoriesFile)
        ElseIf Query(url, "xyz") IsNot Nothing Then
            reply = Store(Decode(Query(url, "xyz")), recordsFile)
        Else
            reply = "error: no sgn or xyz"
        End If
        Dim body As Byte() = Encoding.ASCII.GetBytes(reply)
        Send(stream, "HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(body, 0, body.Length)
    End Sub

    ' Answers the factory id of the username|password pair, or "fail".
    Private Function Login(ByVal pair As String, ByVal factoriesFile As String) As String
        For Each line As String In File.ReadAllLines(factoriesFile)
            Dim fields As String() = line.Split("|"c)
            If fields.Length = 3 AndAlso pair = fields(0) & "|" & fields(1) Then
                Console.WriteLine("Login " & fields(0) & ": " & fields(2))
                Return fields(2)
            End If
        Next
        Console.WriteLine("Login failed: " & pair.Split("|"c)(0))
        Return "fail"
    End Function

    ' Stores a 15-field record and answers with its reading id.
    Private Function Store(ByVal record As String, ByVal recordsFile As String) As String
        Dim fields As String() = record.Split("|"c)
        If fields.Length <> 15 Then
            Console.WriteLine("Rejected (" & fields.Length & " fields): " & record)
            Return "error: " & fields.Length & " fields, 15 expected"
        End If
        SyncLock storeLock
            File.AppendAllText(recordsFile, record & Environment.NewLine)
            Console.WriteLine("Stored: " & record)
        End SyncLock
        Return "stored reading " & fields(0)
    End Function

    ' The value of a query parameter, decoded as a web server decodes it: a "+" becomes a space.
    Private Function Query(ByVal url As String, ByVal name As String) As String
        For Each pair As String In url.Substring(url.IndexOf("?") + 1).Split("&"c)
            If pair.StartsWith(name & "=") Then Return WebUtility.UrlDecode(pair.Substring(name.Length + 1))
        Next
        Return Nothing
    End Function

    Private Function Decode(ByVal value As String) As String
        Try
            Return Encoding.ASCII.GetString(Convert.FromBase64String(value))
        Catch ex As FormatException
            Return ""
        End Try
    End Function

    Private Function ReadLine(ByVal stream As NetworkStream) As String
        Dim line As New StringBuilder
        Dim b As Integer = stream.ReadByte()
        While b <> -1 AndAlso b <> 10
            If b <> 13 Then line.Append(ChrW(b))
            b = stream.ReadByte()
        End While
        Return line.ToString()
    End Function

    Private Sub Send(ByVal stream As NetworkStream, ByVal text As String)
        Dim bytes As Byte() = Encoding.ASCII.GetBytes(text)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

End Module
