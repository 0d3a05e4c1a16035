' Stand-in for the vendor's servers (updates.example, downloads.example,
' www.vendor-downloads.example), which cannot be had here. It listens on 127.0.0.1 as an HTTP
' proxy: with http_proxy=http://127.0.0.1:PORT the program's requests come to it carrying the
' whole address, and it answers each with the file ORDNER/<host>/<path>, 404 when there is none.
' An https request comes as CONNECT host:port; with a certificate (a .pfx without password) it
' answers it over TLS from the same folder.
' Start: mono VendorServer.exe ORDNER [PORT [PFX]], PORT 18080 unless given.
Module VendorServer

    Sub Main(ByVal args As String())
        Dim ordner As String = IO.Path.GetFullPath(args(0))
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 18080)
        Dim zertifikat As Security.Cryptography.X509Certificates.X509Certificate2 = Nothing
        If args.Length > 2 Then zertifikat = New Security.Cryptography.X509Certificates.X509Certificate2(args(2), "")
        Dim lauscher As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, port)
        lauscher.Start()
        Do
            Dim verbindung As Net.Sockets.TcpClient = lauscher.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Beantworte(verbindung, ordner, zertifikat))
        Loop
    End Sub

    ''' <summary>
    ''' Reads the request line and the headers, then sends the file or 404 and closes. Behind a
    ''' CONNECT it first takes up TLS and reads the request that comes through it.
    ''' </summary>
    Private Sub Beantworte(ByVal verbindung As Net.Sockets.TcpClient, ByVal ordner As String, ByVal zertifikat As Security.Cryptography.X509Certificates.X509Certificate2)
        Try
            Using verbindung
                Dim strom As IO.Stream = verbindung.GetStream()
                Dim leser As New IO.StreamReader(strom, Text.Encoding.ASCII)
                Dim zeile As String = leser.ReadLine()
                If zeile Is Nothing Then Return
                Dim teile As String() = zeile.Split(" "c)
                Do While leser.ReadLine() <> ""
                Loop
                If teile.Length = 3 AndAlso teile(0) = "CONNECT" AndAlso zertifikat IsNot Nothing Then
                    Dim bereit As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    strom.Write(bereit, 0, bereit.Length)
                    Dim tls As New Net.Security.SslStream(strom)
                    tls.AuthenticateAsServer(zertifikat, False, Security.Authentication.SslProtocols.Tls12, False)
                    strom = tls
                    leser = New IO.StreamReader(strom, Text.Encoding.ASCII)
                    Dim host As String = teile(1).Split(":"c)(0)
                    teile = leser.ReadLine().Split(" "c)
                    If teile.Length = 3 Then teile(1) = "https://" & host & teile(1)
                    Do While leser.ReadLine() <> ""
                    Loop
                End If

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
                strom.Close()
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

End Module
