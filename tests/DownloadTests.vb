Imports WelnoVio

''' <summary>
''' Starts the stand-in for the vendor's servers (stubs/VendorServer) on a free port with an empty
''' folder and points http_proxy at it; the tests lay their files into that folder. For https it
''' shows a certificate made here, the one the tests trust.
''' </summary>
Public Class Anbieter
    Implements IDisposable

    ''' <summary>
    ''' The folder name includes the process id, so simultaneous test runs get separate folders. The
    ''' certificate file lies beside the folder, as this path plus ".pfx".
    ''' </summary>
    Public ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "WelnoVioServer" & Process.GetCurrentProcess().Id)
    Private ReadOnly server As Process
    ''' <summary>How often a TLS connection showed the stand-in's certificate.</summary>
    Public Geprüft As Integer

    Public Sub New()
        IO.Directory.CreateDirectory(Ordner)
        ' Binding to port 0 lets the system pick an unused port. The listener is stopped at once
        ' so the server process can bind that number.
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port As Integer = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        ' openssl makes a self-signed key and certificate for the update host, valid for two days,
        ' and packs them into a PKCS#12 file with an empty password, which X509Certificate2 then
        ' loads.
        Process.Start("sh", "-c 'openssl req -x509 -newkey rsa:2048 -nodes -keyout - -days 2 -subj /CN=updates.example 2>/dev/null | openssl pkcs12 -export -out """ &
                      Ordner & ".pfx"" -passout pass: -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1'").WaitForExit()
        Dim zertifikat As New Security.Cryptography.X509Certificates.X509Certificate2(Ordner & ".pfx", "")
        ' Accepts a TLS peer only when its certificate hash equals the one just made, whatever
        ' other errors are reported. Interlocked is used because the callback may run on a
        ' different thread from the one the tests read Geprüft on.
        Net.ServicePointManager.ServerCertificateValidationCallback = Function(absender, gezeigt, kette, fehler)
                                                                          Threading.Interlocked.Increment(Geprüft)
                                                                          Return gezeigt.GetCertHashString() = zertifikat.GetCertHashString()
                                                                      End Function
        ' The server gets the folder to serve, the port and the certificate file, each path quoted
        ' so spaces survive.
        server = Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VendorServer.exe") & """ """ & Ordner & """ " & port & " """ & Ordner & ".pfx""")
        ' Polls the port up to 100 times, 100 ms apart (about ten seconds), until a connection
        ' succeeds. If none does, the loop simply ends and later requests fail.
        For versuch As Integer = 1 To 100
            Try
                Using probe As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' Mono reads http_proxy once, at the first request of the process; this reads it anew.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Net.WebRequest.DefaultWebProxy = Net.WebRequest.GetSystemWebProxy()
    End Sub

    ''' <summary>Puts a file where the server answers for http://pfad.</summary>
    Public Sub Lege(ByVal pfad As String, ByVal inhalt As Byte())
        ' pfad starts with a host name, so the file ends up in a subfolder named after that host,
        ' which is created first if needed.
        Dim datei As String = IO.Path.Combine(Ordner, pfad)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(datei))
        IO.File.WriteAllBytes(datei, inhalt)
    End Sub

    Public Sub Entferne(ByVal pfad As String)
        ' File.Delete does nothing when the file is already gone, so tests call this in Finally
        ' without checking.
        IO.File.Delete(IO.Path.Combine(Ordner, pfad))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server is killed and waited for before its folder is deleted. Proxy, callback and
        ' certificate are then undone, so later code sees the system proxy and the default
        ' certificate checks.
        server.Kill()
        server.WaitForExit()
        Environment.SetEnvironmentVariable("http_proxy", Nothing)
        Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
        IO.File.Delete(Ordner & ".pfx")
        Net.WebRequest.DefaultWebProxy = Net.WebRequest.GetSystemWebProxy()
        IO.Directory.Delete(Ordner, True)
    End Sub
End Class

''' <summary>
''' xUnit creates one Anbieter for all tests of this class and passes it to the constructor. Each
''' test lays out its files and removes them in Finally.
''' </summary>
Public Class DownloadTests
    Implements IClassFixture(Of Anbieter)

    ''' <summary>
    ''' Path of the version list relative to the server folder, host name included.
    ''' </summary>
    Private Const Versionsdatei As String = "updates.example/download/version.xml"
    ''' <summary>
    ''' Read once when the class is first used, so it holds the installed version before any test
    ''' changes settings.
    ''' </summary>
    Private Shared ReadOnly Installiert As String = WelnoVio.My.MySettings.Default.Programmversion
    Private ReadOnly anbieter As Anbieter

    Public Sub New(ByVal anbieter As Anbieter)
        Me.anbieter = anbieter
    End Sub

    ''' <summary>version.xml as GetUpdate reads it.</summary>
    Private Shared Function Versionen(ByVal aktuell As String, ByVal upgrade As String) As Byte()
        Dim einstellungen = WelnoVio.My.MySettings.Default
        ' For example, if Programmversion is "5.3", the element is Programmname & "5". aktuell
        ' fills that element and upgrade fills Upgrade, each with a "Neu in" News line that the
        ' tests look for.
        Dim element As String = einstellungen.Programmname & Split(einstellungen.Programmversion, ".")(0)
        Return Text.Encoding.UTF8.GetBytes("<Versionen><" & element & ">" & aktuell & "</" & element & "><Link>http://updates.example/voll</Link>" &
            "<News>Neu in " & aktuell & "</News><Upgrade>" & upgrade & "</Upgrade><UpgradeLink>http://updates.example/upgrade</UpgradeLink>" &
            "<UpgradeNews>Neu in " & upgrade & "</UpgradeNews><Preis>19</Preis></Versionen>")
    End Function

    ''' <summary>
    ''' A 50 × 50 green JPEG in memory, laid out on the server as a pattern file.
    ''' </summary>
    Private Shared Function Jpeg() As Byte()
        Using bild As New Bitmap(50, 50), strom As New IO.MemoryStream
            Graphics.FromImage(bild).Clear(Color.Green)
            bild.Save(strom, Imaging.ImageFormat.Jpeg)
            Return strom.ToArray()
        End Using
    End Function

    ''' <summary>Unlike Ui.Antworte, keeps answering: notes and closes every form of type T until stopped.</summary>
    Private Shared Function Schließe(Of T As Form)(ByVal gesehen As List(Of String)) As Timer
        ' geschlossen remembers forms already handled, so a form still Visible while closing is
        ' not noted twice.
        Dim geschlossen As New List(Of Form)
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 ' Only one form is closed per tick, and the loop is left at once,
                                 ' since Close can change Application.OpenForms while it is being
                                 ' enumerated.
                                 For Each f As Form In Application.OpenForms
                                     If f.Visible AndAlso TypeOf f Is T AndAlso Not geschlossen.Contains(f) Then
                                         geschlossen.Add(f)
                                         gesehen.Add(String.Join(" ", Ui.Alle(f).ConvertAll(Function(c) c.Text)))
                                         f.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        ' This Windows Forms timer ticks on the UI thread, so it also fires inside a modal
        ' dialog's message loop. The caller must stop it.
        uhr.Start()
        Return uhr
    End Function

    ''' <summary>
    ''' Checks that a newer upgrade version in the list is reported by the update dialog on at most
    ''' three starts, while the update button is visible on every start.
    ''' </summary>
    <Fact>
    Public Sub StartMeldetNeuereVersionHöchstensDreimal()
        Ui.Run(Sub()
                   Dim gesehen As New List(Of String)
                   Dim uhr As Timer = Schließe(Of FormUpdate)(gesehen)
                   Try
                       ' Upgrade 6.1 against the installed version as the current full version
                       ' makes only the upgrade newer.
                       anbieter.Lege(Versionsdatei, Versionen(Installiert, "6.1"))
                       Dim geprüft As Integer = anbieter.Geprüft
                       Dim form As FormMain = Nothing
                       For start As Integer = 1 To 4
                           ' Only the first of the four starts passes True to Starte, yet the
                           ' dialog is expected three times over the four.
                           form = Ui.Starte(start = 1)
                           Assert.True(form.ButtonUpdate.Visible)
                       Next
                       Assert.Equal(3, gesehen.Count)
                       'die Versionsdatei kommt über TLS
                       Assert.True(anbieter.Geprüft > geprüft)
                       ' The first dialog seen carries both the version and the News line built by
                       ' Versionen.
                       Assert.Contains("Es gibt eine neue Version: 6.1", gesehen(0))
                       Assert.Contains("Neu in 6.1", gesehen(0))

                       ' Shareware compares the upgrade version: a newer full version alone is no update.
                       ' Seen only when this fifth fetch of the run comes through as the first did.
                       anbieter.Lege(Versionsdatei, Versionen("9.0", Installiert))
                       form = Ui.Starte(False)
                       Assert.Equal(3, gesehen.Count)
                       Assert.False(form.ButtonUpdate.Visible)
                   Finally
                       ' Stopping the timer and removing the list in Finally keeps both from
                       ' reaching the next test.
                       uhr.Stop()
                       anbieter.Entferne(Versionsdatei)
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that searching for updates shows the update dialog only when the version list can be
    ''' fetched.
    ''' </summary>
    <Fact>
    Public Sub NachUpdatesSuchenZeigtUpdateDialogNurMitVersionsliste()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim text As String = ""
                   Ui.Antworte(Function(f) TypeOf f Is FormUpdate, Sub(f)
                                                                       text = CType(f, FormUpdate).LabelUpdate.Text
                                                                       f.Close()
                                                                   End Sub)
                   ' Without the list GetUpdate fails and the update page is opened instead of the dialog.
                   form.NachUpdatesSuchenToolStripMenuItem.PerformClick()
                   ' text stays empty, so no FormUpdate was opened on the failed fetch.
                   Assert.Equal("", text)
                   anbieter.Lege(Versionsdatei, Versionen(Installiert, "6.1"))
                   ' The list is removed in Finally even if the click throws, so later tests start
                   ' without it.
                   Try
                       form.NachUpdatesSuchenToolStripMenuItem.PerformClick()
                   Finally
                       anbieter.Entferne(Versionsdatei)
                   End Try
                   Assert.StartsWith("Es gibt eine neue Version: 6.1", text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks the info form's update section in two cases. A newer upgrade shows the button and the
    ''' "aktuellere Version" text; an unchanged upgrade with only a newer full version shows
    ''' neither.
    ''' </summary>
    <Fact>
    Public Sub InfoZeigtNeuereVersion()
        Ui.Run(Sub()
                   Dim gesehen As New List(Of String)
                   ' The closing timer handles update dialogs that a start may open, so the loop
                   ' reaches the info form.
                   Dim uhr As Timer = Schließe(Of FormUpdate)(gesehen)
                   Try
                       ' Each row holds the current version, the upgrade version and whether the
                       ' info form should offer an update. For example, the installed version with
                       ' upgrade 6.1 expects "True".
                       For Each fall As String() In {New String() {Installiert, "6.1", "True"}, New String() {"9.0", Installiert, "False"}}
                           anbieter.Lege(Versionsdatei, Versionen(fall(0), fall(1)))
                           Dim form = Ui.Starte()
                           ' Clearing the default instance makes the menu item create a fresh
                           ' FormInfo that reads the newly laid list instead of reusing the last
                           ' one.
                           WelnoVio.My.MyProject.Forms.FormInfo = Nothing
                           Dim gruppe As Boolean, knopf As Boolean, meldung As String = ""
                           Ui.Antworte(Function(f) TypeOf f Is FormInfo, Sub(f)
                                                                             Dim info = CType(f, FormInfo)
                                                                             gruppe = info.GroupBox1.Visible
                                                                             knopf = info.ButtonUpdate.Visible
                                                                             meldung = info.LabelUpdate.Text
                                                                             f.Close()
                                                                         End Sub)
                           form.InfoToolStripMenuItem.PerformClick()
                           ' The group box shows in both cases; only the button and the message
                           ' depend on the row.
                           Assert.True(gruppe)
                           Assert.Equal(CBool(fall(2)), knopf)
                           Assert.Equal(CBool(fall(2)), meldung.StartsWith("Es gibt eine aktuellere Version."))
                       Next
                   Finally
                       uhr.Stop()
                       anbieter.Entferne(Versionsdatei)
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that printing reads the list of unpaid invoices and sets NichtGezahlt only for a
    ''' listed number at DruckStart 10.
    ''' </summary>
    <Fact>
    Public Sub DruckenLiestListeDerUnbezahltenRechnungen()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim einstellungen = WelnoVio.My.MySettings.Default
                   anbieter.Lege("downloads.example/download/vliste.xml", Text.Encoding.UTF8.GetBytes("<Liste><Nr>1025001</Nr><Nr>1030001</Nr></Liste>"))
                   Try
                       ' Rows hold invoice number, DruckStart and the expected NichtGezahlt.
                       ' 1030001 at 10 expects True, the same number at 11 expects False, and
                       ' 1030002, not on the list, expects False at 30.
                       For Each fall As Object() In {New Object() {"1030001", 10, True}, New Object() {"1030001", 11, False}, New Object() {"1030002", 30, False}}
                           einstellungen.Rechnungsnummer = fall(0)
                           einstellungen.DruckStart = fall(1)
                           ' NichtGezahlt is cleared before each round, so a True can only come
                           ' from this print click.
                           einstellungen.NichtGezahlt = False
                           Ui.Antworte(Function(f) TypeOf f Is FormDrucken, Sub(f) Ui.Klicke(f, "Abbruch"))
                           form.ButtonDrucken.PerformClick()
                           Assert.Equal(fall(2), einstellungen.NichtGezahlt)
                       Next
                       ' Being on the unpaid list leaves the program in shareware state.
                       Assert.False(prg.vollversion)
                   Finally
                       anbieter.Entferne("downloads.example/download/vliste.xml")
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that loading patterns fetches a large and a small file for each missing number up to
    ''' MusterMax, and keeps the state consistent after a failed download.
    ''' </summary>
    <Fact>
    Public Sub MusterLadenHoltFehlendeMusterBisMusterMax()
        Ui.Run(Sub()
                   Const quelle As String = "www.vendor-downloads.example/download/Grafikpaket/Muster2/"
                   Dim einstellungen = WelnoVio.My.MySettings.Default
                   Dim neu As String() = {"SF_Muster0002.jpg", "SF_MusterKlein0002.jpg", "SF_Muster0003.jpg", "SF_MusterKlein0003.jpg"}
                   ' Only the first three files are laid out, so pattern 3 lacks its small file on
                   ' the first click.
                   For Each datei As String In neu.Take(3)
                       anbieter.Lege(quelle & datei, Jpeg())
                   Next
                   Dim form = Ui.Starte()
                   ' MusterMax is set to 3 through the settings indexer and set back to 379 in
                   ' Finally.
                   einstellungen("MusterMax") = 3
                   Try
                       Dim link As LinkLabel = form.LinkLabelMusterladen
                       ' LinkLabel has no PerformClick, so the protected OnLinkClicked is called
                       ' through reflection with the first link, raising LinkClicked as a real
                       ' click would.
                       Dim klicke As Action = Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                       ' An upper bound of 1 means patterns 0 and 1 exist before loading.
                       Assert.Equal(1, prg.Muster.GetUpperBound(0))
                       Assert.True(link.Visible)

                       ' The server lacks the small file of 3: its large file goes again, 2 stays chosen.
                       Dim fehler As String = ""
                       Ui.Antworte(Function(f) f.Text = "Fehler beim Download", Sub(f)
                                                                                    fehler = f.Text
                                                                                    Ui.Klicke(f, "OK")
                                                                                End Sub)
                       klicke()
                       Assert.Equal("Fehler beim Download", fehler)
                       ' After the failed round the bound is 2: pattern 2 is added and chosen,
                       ' pattern 3's large file is not kept, and the link stays because MusterMax
                       ' is not yet reached.
                       Assert.Equal(2, prg.Muster.GetUpperBound(0))
                       Assert.Equal(2, einstellungen.MusterBild)
                       Assert.True(IO.File.Exists(prg.PfadMuster & "SF_Muster0002.jpg"))
                       Assert.False(IO.File.Exists(prg.PfadMuster & "SF_Muster0003.jpg"))
                       Assert.True(link.Visible)

                       anbieter.Lege(quelle & neu(3), Jpeg())
                       klicke()
                       ' With the small file now on the server, pattern 3 loads and becomes the
                       ' chosen one. The link hides because the bound equals MusterMax, 3.
                       Assert.Equal(3, prg.Muster.GetUpperBound(0))
                       Assert.Equal(3, einstellungen.MusterBild)
                       Assert.False(link.Visible)
                   Finally
                       einstellungen("MusterMax") = 379
                       ' Deletes all four files locally and on the server. File.Delete ignores
                       ' files that do not exist.
                       For Each datei As String In neu
                           IO.File.Delete(prg.PfadMuster & datei)
                           anbieter.Entferne(quelle & datei)
                       Next
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that the tutorial video is fetched after a Yes and is removed again once its start
    ''' fails.
    ''' </summary>
    <Fact>
    Public Sub LernvideoWirdGeladenUndGestartet()
        Ui.Run(Sub()
                   Dim name As String = WelnoVio.My.MySettings.Default.Programmname & ".wmv"
                   Dim quelle As String = "www.vendor-downloads.example/download/Cast/" & name
                   ' The program lays the video two folders deep in CommonApplicationData: found there by its name.
                   Dim daten As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                   ' Snapshot of the existing folders, so Finally deletes only folders created
                   ' during the test.
                   Dim vorher As String() = IO.Directory.GetDirectories(daten)
                   Dim video As String = Nothing
                   Dim form = Ui.Starte()
                   anbieter.Lege(quelle, Text.Encoding.ASCII.GetBytes("Video"))
                   Try
                       ' The first round, with the file on the server, expects its text "Video" to
                       ' have arrived. The second, after it is removed, expects nothing.
                       For Each daGewesen As String In {"Video", Nothing}
                           Dim geladen As String = Nothing
                           Ui.Antworte(Function(f) f.Text = "Lernvideo laden",
                                       Sub(f)
                                           ' Mono cannot start a .wmv here, so the start fails as the download does and
                                           ' the video is removed: the message shows whether it had come.
                                           Ui.Antworte(Function(m) m.Text = "Fehler beim Download", Sub(m)
                                                                                                        ' The search runs inside the error answer, while the
                                                                                                        ' file may still exist, before OK lets the program
                                                                                                        ' go on.
                                                                                                        For Each d As String In IO.Directory.GetDirectories(daten)
                                                                                                            For Each unter As String In IO.Directory.GetDirectories(d)
                                                                                                                Dim pfad As String = IO.Path.Combine(unter, name)
                                                                                                                If IO.File.Exists(pfad) Then video = pfad : geladen = IO.File.ReadAllText(pfad)
                                                                                                            Next
                                                                                                        Next
                                                                                                        Ui.Klicke(m, "OK")
                                                                                                    End Sub)
                                           Ui.Klicke(f, "Yes")
                                       End Sub)
                           form.LernvideoAnsehenToolStripMenuItem.PerformClick()
                           Assert.Equal(daGewesen, geladen)
                           ' Whether or not a file was found, none may remain after the click.
                           Assert.False(video IsNot Nothing AndAlso IO.File.Exists(video))
                           ' Removing the file inside the loop makes the second round run against
                           ' a server without the video.
                           anbieter.Entferne(quelle)
                       Next
                   Finally
                       For Each neu As String In IO.Directory.GetDirectories(daten)
                           If Array.IndexOf(vorher, neu) < 0 Then IO.Directory.Delete(neu, True)
                       Next
                   End Try
               End Sub)
    End Sub

End Class
