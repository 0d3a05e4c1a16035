Imports WelnoVio

Public Class StartTests

    <Fact>
    Public Sub StartZeigtKarteLeistenUndShareware()
        Ui.Run(Sub()
                   WelnoVio.My.MySettings.Default.Reset()
                   Dim frage As String = ""
                   Ui.Antworte(Function(f) f.Text = "Lernvideo", Sub(f)
                                                                      frage = f.Text
                                                                      Ui.Klicke(f, "No")
                                                                  End Sub)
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
                   For x As Integer = 0 To prg.BmpText.Width - 1 Step 3
                       For y As Integer = 0 To prg.BmpText.Height - 1 Step 3
                           If prg.BmpText.GetPixel(x, y).GetBrightness() < 0.5 Then dunkel += 1
                       Next
                   Next
                   Assert.True(dunkel > 0)
               End Sub)
    End Sub

End Class
