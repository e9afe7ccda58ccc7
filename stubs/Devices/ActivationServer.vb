' Stand-in for the activation server, a licence server that is not here. It listens on 127.0.0.1
' (the program reaches it through http_proxy) and refuses every request: it issues no key.
Module ActivationServer
    Sub Run(ByVal Port As Integer)
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, Port)
        Listener.Start()
        Do
            Using Client As Net.Sockets.TcpClient = Listener.AcceptTcpClient
                Try
                    Dim Stream As Net.Sockets.NetworkStream = Client.GetStream
                    Dim Reader As New IO.StreamReader(Stream, Encoding.ASCII)
                    Dim Length As Integer = 0
                    Dim Header As String = Reader.ReadLine
                    Do Until String.IsNullOrEmpty(Header)
                        If Header.ToLower.StartsWith("content-length:") Then Length = CInt(Header.Substring(15))
                        Header = Reader.ReadLine
                    Loop
                    Reader.ReadBlock(New Char(Length) {}, 0, Length)
                    Dim Answer As String = "Error=Activation refused|"
                    Dim Reply() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & Answer.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & Answer)
                    Stream.Write(Reply, 0, Reply.Length)
                Catch ex As IO.IOException
                    ' A client that went away gets no answer.
                End Try
            End Using
        Loop
    End Sub
End Module
