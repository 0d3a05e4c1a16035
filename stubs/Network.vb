' Stand-in for one member of Mono's Visual Basic runtime: My.Computer.Network.DownloadFile with
' the eight arguments the program passes. Mono's throws NullReferenceException when showUI is
' True (its progress dialog never builds its label). Compiled into the program (see
' src/WelnoVio.vbproj): this part of My.MyComputer, which the compiler's My template makes with
' MyType WindowsForms, gives a Network that shadows the runtime's, so the calls stay as they are.
' It downloads with WebClient (so through http_proxy) and shows no progress dialog.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly netzwerk As New Netzwerk

        Public Shadows ReadOnly Property Network() As Netzwerk
            Get
                Return netzwerk
            End Get
        End Property
    End Class

    Friend Class Netzwerk
        Inherits Microsoft.VisualBasic.Devices.Network

        ''' <summary>
        ''' As the runtime's: an existing file is kept unless overwrite, the target folder is made
        ''' when missing, connectionTimeout is the request's timeout in milliseconds, and a failed
        ''' download throws the WebException.
        ''' </summary>
        Public Overloads Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean, ByVal onUserCancel As FileIO.UICancelOption)
            If connectionTimeout <= 0 Then Throw New ArgumentException("connectionTimeout")
            Dim ziel As String = IO.Path.GetFullPath(destinationFileName)
            If IO.File.Exists(ziel) And Not overwrite Then Throw New IO.IOException("The file '" & destinationFileName & "' already exists.")
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ziel))
            Using client As New WebClientMitZeitlimit With {.Zeitlimit = connectionTimeout}
                If userName <> "" Or password <> "" Then client.Credentials = New Net.NetworkCredential(userName, password)
                client.DownloadFile(address, ziel)
            End Using
        End Sub

        Private Class WebClientMitZeitlimit
            Inherits Net.WebClient
            Public Zeitlimit As Integer

            Protected Overrides Function GetWebRequest(ByVal address As Uri) As Net.WebRequest
                Dim anfrage As Net.WebRequest = MyBase.GetWebRequest(address)
                anfrage.Timeout = Zeitlimit
                Return anfrage
            End Function
        End Class
    End Class

End Namespace
