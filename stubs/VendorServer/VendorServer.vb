' Stand-in for the vendor's servers (updates.example, downloads.example,
' www.vendor-downloads.example), which cannot be had here. It listens on 127.0.0.1 as an HTTP
' proxy: with http_proxy=http://127.0.0.1:PORT the program's requests come to it carrying the
' whole address, and it answers each with the file ORDNER/<host>/<path>, 404 when there is none.
' Start: mono VendorServer.exe ORDNER [PORT], PORT 18080 unless given.
Module VendorServer

    Sub Main(ByVal args As String())
        Dim ordner As String = IO.Path.GetFullPath(args(0))
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 18080)
        Dim lauscher As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, port)
        lauscher.Start()
        Do
            Dim verbindung As Net.Sockets.TcpClient = lauscher.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Beantworte(verbindung, ordner))
        Loop
    End Sub

    ''' <summary>
    ''' Reads the request line and the headers, then sends the file or 404 and closes.
    ''' </summary>
    Private Sub Beantworte(ByVal verbindung As Net.Sockets.TcpClient, ByVal ordner As String)
        Try
            Using verbindung
                Dim strom As Net.Sockets.NetworkStream = verbindung.GetStream()
                Dim leser As New IO.StreamReader(strom, Text.Encoding.ASCII)
                Dim zeile As String = leser.ReadLine()
                If zeile Is Nothing Then Return
                Dim teile As String() = zeile.Split(" "c)
                Do While leser.ReadLine() <> ""
                Loop

                Dim adresse As Uri = Nothing
                Dim datei As String = ""
                If teile.Length = 3 AndAlso teile(0) = "GET" AndAlso Uri.TryCreate(teile(1), UriKind.Absolute, adresse) Then
                    datei = IO.Path.Combine(ordner, adresse.Host & Uri.UnescapeDataString(adresse.AbsolutePath))
                End If

                Dim inhalt As Byte() = New Byte() {}
                Dim status As String = "404 Not Found"
                If IO.File.Exists(datei) Then
                    inhalt = IO.File.ReadAllBytes(datei)
                    status = "200 OK"
                End If
                Dim kopf As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & inhalt.Length & vbCrLf & "Connection: close" & vbCrLf & "Proxy-Connection: close" & vbCrLf & vbCrLf)
                strom.Write(kopf, 0, kopf.Length)
                strom.Write(inhalt, 0, inhalt.Length)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

End Module
