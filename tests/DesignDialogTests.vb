Imports WelnoVio

Public Class DesignDialogTests

    ''' <summary>
    ''' Converts a position in millimetres on the card to a pixel of prg.BmpText by scaling x with
    ''' prg.mmX and y with prg.mmY, each times prg.Zoom. For example, at 4 pixels per mm after zoom,
    ''' (80, 50) reads pixel (320, 200). CInt rounds half values to the even integer, so positions
    ''' that fall between pixels can shift by one.
    ''' </summary>
    Private Shared Function Pixel(ByVal xmm As Single, ByVal ymm As Single) As Color
        Return prg.BmpText.GetPixel(CInt(xmm * prg.mmX * prg.Zoom), CInt(ymm * prg.mmY * prg.Zoom))
    End Function

    ''' <summary>
    ''' Counts pixels of prg.BmpText for which the predicate holds, testing only every second column
    ''' and row. A 400 × 300 bitmap therefore gets 200 × 150 = 30000 tests. Callers only compare the
    ''' result with zero, and any coloured area wider than two pixels passes that.
    ''' </summary>
    Private Shared Function Anzahl(ByVal passt As Func(Of Color, Boolean)) As Integer
        Dim n As Integer = 0
        For x As Integer = 0 To prg.BmpText.Width - 1 Step 2
            For y As Integer = 0 To prg.BmpText.Height - 1 Step 2
                If passt(prg.BmpText.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' Checks that the font dialog stores colour and shadow settings only when closed with Ok, and
    ''' that Abbruch leaves them as they were.
    ''' </summary>
    <Fact>
    Public Sub SchriftdialogSpeichertNurMitOk()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim settings = WelnoVio.My.MySettings.Default
                   Dim titel As String = ""
                   ' The answer is set up before the click because the dialog opens inside
                   ' PerformClick, which returns only after the dialog closes. The title is
                   ' captured inside to check which text the dialog was opened for.
                   Ui.Antworte(Function(f) TypeOf f Is FormSchrift, Sub(f)
                                                                        Dim s = CType(f, FormSchrift)
                                                                        titel = s.Text
                                                                        s.PictureBoxFarbe.BackColor = Color.Blue
                                                                        s.CheckBoxSchatten.Checked = True
                                                                        s.PictureBoxSchatten.BackColor = Color.Red
                                                                        s.ComboBoxSchatten.SelectedIndex = 4
                                                                        s.NumericUpDownSchatten.Value = 0.5D
                                                                        Ui.Klicke(s, "Ok")
                                                                    End Sub)
                   form.ButtonFontGroß.PerformClick()
                   Assert.Equal("Schrift: Name bzw. Firma", titel)
                   Assert.True(settings.FontSchatten)
                   Assert.Equal(Color.Red.ToArgb, settings.FontSchattenFarbe.ToArgb)
                   Assert.Equal(Color.Blue.ToArgb, settings.FontFarbe.ToArgb)
                   Assert.Equal(4, settings.FontSchattenRichtung)
                   Assert.Equal(0.5F, settings.FontSchattenStärke)
                   ' Red pixels stand for the shadow colour and blue for the font colour, so two
                   ' counts above zero show that the card was redrawn with both new settings.
                   Assert.True(Anzahl(Function(c) c.R > 200 And c.G < 80 And c.B < 80) > 0)
                   Assert.True(Anzahl(Function(c) c.B > 200 And c.R < 80 And c.G < 80) > 0)

                   ' Unticking the shadow and choosing green would both change the settings if
                   ' stored. The asserts after the cancelled dialog expect the values from the
                   ' first round.
                   Ui.Antworte(Function(f) TypeOf f Is FormSchrift, Sub(f)
                                                                        Dim s = CType(f, FormSchrift)
                                                                        s.CheckBoxSchatten.Checked = False
                                                                        s.PictureBoxFarbe.BackColor = Color.Green
                                                                        Ui.Klicke(s, "Abbruch")
                                                                    End Sub)
                   form.ButtonFontGroß.PerformClick()
                   Assert.True(settings.FontSchatten)
                   Assert.Equal(Color.Blue.ToArgb, settings.FontFarbe.ToArgb)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that a plain colour, then a gradient, chosen in the background dialog reach
    ''' HintergrundArt and the drawn card.
    ''' </summary>
    <Fact>
    Public Sub HintergrundFarbeUndVerlaufErreichenDieKarte()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Ui.Antworte(Function(f) TypeOf f Is FormHintergrund, Sub(f)
                                                                            Dim h = CType(f, FormHintergrund)
                                                                            h.RadioButtonFarbe.Checked = True
                                                                            h.PictureBoxFarbe.BackColor = Color.Blue
                                                                            Ui.Klicke(h, "Ok")
                                                                        End Sub)
                   form.ToolStripButtonHintergrund.PerformClick()
                   ' HintergrundArt 1 follows from the plain colour choice, and the card centre at
                   ' (80, 50) mm must then be exactly the chosen blue.
                   Assert.Equal(1, WelnoVio.My.MySettings.Default.HintergrundArt)
                   Assert.Equal(Color.Blue.ToArgb, Pixel(80, 50).ToArgb)

                   Ui.Antworte(Function(f) TypeOf f Is FormHintergrund, Sub(f)
                                                                            Dim h = CType(f, FormHintergrund)
                                                                            ' The reopened dialog must show the plain colour
                                                                            ' choice stored in the first round.
                                                                            Assert.True(h.RadioButtonFarbe.Checked)
                                                                            h.RadioButtonFarbverlauf.Checked = True
                                                                            h.PictureBoxFarbe.BackColor = Color.Red
                                                                            h.PictureBoxFarbverlauf.BackColor = Color.Blue
                                                                            ' The asserts below expect direction index 1 to put
                                                                            ' the first colour, red, at the top edge: the pixel
                                                                            ' 0.2 mm down is mostly red, while blue pixels exist
                                                                            ' elsewhere on the card.
                                                                            h.ComboBoxRichtung.SelectedIndex = 1
                                                                            Ui.Klicke(h, "Ok")
                                                                        End Sub)
                   form.ToolStripButtonHintergrund.PerformClick()
                   Assert.Equal(2, WelnoVio.My.MySettings.Default.HintergrundArt)
                   Dim oben = Pixel(60, 0.2)
                   Assert.True(oben.R > 200 And oben.B < 50)
                   Assert.True(Anzahl(Function(c) c.B > 200 And c.R < 50) > 0)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that the same FormHintergrund dialog, opened from the pattern colour button under the
    ''' title Musterfarbe, sets Musterart instead of the background kind.
    ''' </summary>
    <Fact>
    Public Sub MusterfarbeSetztMusterart()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim titel As String = ""
                   Ui.Antworte(Function(f) TypeOf f Is FormHintergrund, Sub(f)
                                                                            Dim h = CType(f, FormHintergrund)
                                                                            titel = h.Text
                                                                            h.RadioButtonFarbe.Checked = True
                                                                            h.PictureBoxFarbe.BackColor = Color.Lime
                                                                            Ui.Klicke(h, "Ok")
                                                                        End Sub)
                   form.ButtonMusterFarbe.PerformClick()
                   Assert.Equal("Musterfarbe", titel)
                   Assert.Equal(1, WelnoVio.My.MySettings.Default.Musterart)
                   ' HintergrundArt stays 0, so the fill comes from the pattern alone and the card
                   ' outside it stays white at (80, 50).
                   Assert.Equal(0, WelnoVio.My.MySettings.Default.HintergrundArt)
                   'Schnitt 3 füllt das linke Viertel der Karte
                   Assert.Equal(Color.Lime.ToArgb, Pixel(10, 50).ToArgb)
                   Assert.Equal(Color.White.ToArgb, Pixel(80, 50).ToArgb)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks choosing a picture file, drawing it transparent and removing it again, all through
    ''' FormBild.
    ''' </summary>
    <Fact>
    Public Sub BildWählenTransparentUndEntfernen()
        Ui.Run(Sub()
                   ' A 40 × 40 lime PNG in the temp folder gives a picture whose colour is easy to
                   ' find on the card.
                   Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "welnovio-bild.png")
                   Dim bmp As New Bitmap(40, 40)
                   Graphics.FromImage(bmp).Clear(Color.Lime)
                   bmp.Save(datei, Imaging.ImageFormat.Png)
                   Dim form = Ui.Starte()
                   ' Each round sets up the answer for FormBild and then opens the dialog from the
                   ' toolbar. The given step therefore changes the dialog while it is shown, and
                   ' Ok follows right after it.
                   Dim dialog = Sub(schritt As Action(Of FormBild))
                                    Ui.Antworte(Function(f) TypeOf f Is FormBild, Sub(f)
                                                                                      schritt(CType(f, FormBild))
                                                                                      Ui.Klicke(f, "Ok")
                                                                                  End Sub)
                                    form.ToolStripButtonBild.PerformClick()
                                End Sub
                   dialog(Sub(b)
                              Ui.WähleDatei("Open", datei)
                              b.ButtonWählen.PerformClick()
                          End Sub)
                   Assert.Equal(datei, WelnoVio.My.MySettings.Default.Bildpfad)
                   'Autoausrichtung: 20 mm groß, links unten im Rand von 4 mm
                   Assert.Equal(Color.Lime.ToArgb, Pixel(14, 40).ToArgb)

                   ' After ticking transparent, the spot at (14, 40) mm no longer shows lime. This
                   ' proves the picture is drawn differently, not only that the setting was
                   ' stored.
                   dialog(Sub(b) b.CheckBoxTransparent.Checked = True)
                   Assert.True(WelnoVio.My.MySettings.Default.BildTransparent)
                   Assert.NotEqual(Color.Lime.ToArgb, Pixel(14, 40).ToArgb)

                   dialog(Sub(b)
                              b.CheckBoxTransparent.Checked = False
                              ' Transparency is switched off before removing, so the final pixel
                              ' check can only pass because the picture is gone, not because it is
                              ' drawn transparent.
                              b.ButtonEntfernen.PerformClick()
                          End Sub)
                   ' Removing clears both the loaded picture and the stored path, which becomes an
                   ' empty string.
                   Assert.Null(prg.Bild)
                   Assert.Equal("", WelnoVio.My.MySettings.Default.Bildpfad)
                   Assert.NotEqual(Color.Lime.ToArgb, Pixel(14, 40).ToArgb)
               End Sub)
    End Sub

End Class
