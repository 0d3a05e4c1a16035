Imports WelnoVio

Public Class StartTests

    <Fact>
    Public Sub StartZeigtKarteLeistenUndShareware()
        Ui.Run(Sub()
                   WelnoVio.My.MySettings.Default.Reset()
                   Dim frage As String = ""
                   ' The answer is registered before the form exists because the "Lernvideo"
                   ' question is modal and would block Show; the timer records its text and clicks
                   ' No.
                   Ui.Antworte(Function(f) f.Text = "Lernvideo", Sub(f)
                                                                      frage = f.Text
                                                                      Ui.Klicke(f, "No")
                                                                  End Sub)
                   ' Clearing the default instance makes the next read of My.Forms.FormMain build
                   ' a new form instead of reusing one from an earlier test.
                   WelnoVio.My.MyProject.Forms.FormMain = Nothing
                   Dim form = WelnoVio.My.MyProject.Forms.FormMain
                   form.Show()
                   Application.DoEvents()
                   Assert.Equal("Lernvideo", frage)
                   Assert.EndsWith("(Sharewareversion - Hinweis auf dem Ausdruck)", form.Text)
                   Assert.True(prg.Muster.Length >= 2)
                   Assert.Equal(101, prg.Schnitt.Length)
                   Assert.NotNull(prg.BmpText)
                   Dim dunkel As Integer = 0
                   ' Every third pixel is sampled in both directions; one sample below brightness
                   ' 0.5 proves the text bitmap holds drawn content.
                   For x As Integer = 0 To prg.BmpText.Width - 1 Step 3
                       For y As Integer = 0 To prg.BmpText.Height - 1 Step 3
                           If prg.BmpText.GetPixel(x, y).GetBrightness() < 0.5 Then dunkel += 1
                       Next
                   Next
                   Assert.True(dunkel > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub ZweiterStartBehältDieVorgabenDerNieGeändertenEinstellungen()
        ' Each start in an AppDomain of its own, which reads the settings anew from a folder that starts empty.
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "welnovio-einstellungen")
        ' With the folder deleted, the first start finds no stored settings.
        If IO.Directory.Exists(ordner) Then IO.Directory.Delete(ordner, True)
        ' The old value is kept so Finally restores it for later tests even when an assert fails.
        Dim vorher = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", ordner)
        Try
            Starte(AddressOf ErsterStart)
            ' Firma must come back as saved, while Name and FontFarbe, never set, keep their
            ' defaults.
            Assert.Equal({"Neue Firma", "Vorname Nachname", "False"}, CType(Starte(AddressOf ZweiterStart), String()))
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", vorher)
        End Try
    End Sub

    ''' <summary>
    ''' GetData is read before Unload, since the domain's data goes with it.
    ''' </summary>
    Private Shared Function Starte(ByVal start As CrossAppDomainDelegate) As Object
        Dim bereich = AppDomain.CreateDomain("Start", Nothing, AppDomain.CurrentDomain.SetupInformation)
        bereich.DoCallBack(start)
        Dim werte = bereich.GetData("Werte")
        AppDomain.Unload(bereich)
        Return werte
    End Function

    ''' <summary>
    ''' Only Firma is changed and saved.
    ''' </summary>
    Private Shared Sub ErsterStart()
        Dim einst As New WelnoVio.My.MySettings
        einst.Firma = "Neue Firma"
        einst.Save()
    End Sub

    Private Shared Sub ZweiterStart()
        Dim einst As New WelnoVio.My.MySettings
        ' The values come back as strings, and the colour check is turned into "True" or "False".
        AppDomain.CurrentDomain.SetData("Werte", New String() {einst.Firma, einst.Name, (einst.FontFarbe = Color.Empty).ToString()})
    End Sub

End Class
