' Stand-in for the licence server that RegisterFrm.CheckRegister asks for a licence code; not the real server.
' Start it with a port, and the program with http_proxy=http://127.0.0.1:PORT: it takes the program's requests
' as its HTTP proxy, prints the CODE and TO of each and, as a licence server stand-in, always refuses (ALREADY).
Module LicenseServer

   Sub Main(ByVal args As String())
      Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, CInt(args(0)))
      listener.Start()
      Console.WriteLine("Licentieserver (stand-in) luistert op 127.0.0.1:" & args(0))
      Do
         Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient(), reader As New IO.StreamReader(client.GetStream())
            Dim query = Web.HttpUtility.ParseQueryString(New Uri(reader.ReadLine().Split(" "c)(1)).Query)
            Do While reader.ReadLine() <> String.Empty
            Loop
            Console.WriteLine("CODE=" & query("CODE") & " TO=" & query("TO"))
            Dim answer As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & "ALREADY")
            client.GetStream().Write(answer, 0, answer.Length)
         End Using
      Loop
   End Sub

End Module
