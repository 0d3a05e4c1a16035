Imports WelnoVio

''' <summary>
''' Die eigenen Aufgaben des Hauptfensters, so bedient wie von einem Anwender: Tippen, Maus auf
''' der Karte, Muster- und Schnittleiste, Regler, Kartengröße, Speichern, Laden und Info.
''' </summary>
Public Class HauptfensterTests
    Implements IDisposable

    ''' <summary>Die Bilder und das Ziehen hängen an prg, nicht an den Einstellungen: nach jedem Test wieder leer.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after each test on its own instance, so every test starts without
        ' images and with no drag in progress left behind by the test before.
        Ui.Run(Sub()
                   prg.Bild = Nothing : prg.bildMuster = Nothing : prg.bildHintergrund = Nothing
                   prg.verschieben = 0
               End Sub)
    End Sub

    ''' <summary>
    ''' A shorthand for the one default settings object, which the program and every test share. A
    ''' value set in one test stays until something sets it again.
    ''' </summary>
    Private Shared ReadOnly Property Einst As WelnoVio.My.MySettings
        Get
            Return WelnoVio.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Löst ein geschütztes On...-Ereignis eines Steuerelements aus, wie es die Maus täte.</summary>
    Private Shared Sub Löse(ByVal c As Control, ByVal ereignis As String, ByVal e As EventArgs)
        ' Invoking the protected On... method raises the event the way the control would, so the
        ' form's handlers run without real input. The parameter type is looked up from the
        ' argument's runtime type, and a name that does not match leaves m as Nothing, so the
        ' Invoke then fails.
        Dim m = c.GetType().GetMethod(ereignis, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing)
        m.Invoke(c, New Object() {e})
    End Sub

    Private Shared Function Maus(ByVal taste As MouseButtons, ByVal x As Single, ByVal y As Single) As MouseEventArgs
        ' A single click with no wheel movement. Coordinates are rounded to whole pixels by CInt.
        Return New MouseEventArgs(taste, 1, CInt(x), CInt(y), 0)
    End Function

    ''' <summary>Pixel der Karte in der PictureBox zu einem Punkt in Millimetern.</summary>
    Private Shared Function PixelX(ByVal mm As Single) As Single
        ' Offset of the card in the box plus millimetres times zoom times pixels per millimetre.
        ' With diffX 10, Zoom 2 and mmX 4, a point at 5 mm lands at 10 + 5*2*4 = 50 px.
        Return prg.diffX + mm * prg.Zoom * prg.mmX
    End Function

    Private Shared Function PixelY(ByVal mm As Single) As Single
        Return prg.diffY + mm * prg.Zoom * prg.mmY
    End Function

    ''' <summary>Stichproben der gezeichneten Karte, um zu sehen, ob sie neu gezeichnet wurde.</summary>
    Private Shared Function Abbild() As String
        ' Every fifth pixel in both directions is enough to see a redraw without comparing the
        ' whole picture. The ARGB values are joined into one string, so two snapshots compare with
        ' a single equality check.
        Dim sb As New Text.StringBuilder
        For x As Integer = 0 To prg.BmpText.Width - 1 Step 5
            For y As Integer = 0 To prg.BmpText.Height - 1 Step 5
                sb.Append(prg.BmpText.GetPixel(x, y).ToArgb()).Append(" "c)
            Next
        Next
        Return sb.ToString()
    End Function

    Private Shared Sub Warte(ByVal bis As Func(Of Boolean), Optional ByVal ms As Integer = 3000)
        Dim ende = Now.AddMilliseconds(ms)
        ' Windows messages are pumped so that timers can tick. The wait ends when the condition
        ' holds or the time is up, and it does not report a timeout: the callers' asserts that
        ' follow decide.
        While Not bis() And Now < ende
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Shared Function Farbbild(ByVal breite As Integer, ByVal höhe As Integer, ByVal farbe As Color) As Bitmap
        Dim b As New Bitmap(breite, höhe)
        Using g = Graphics.FromImage(b)
            g.Clear(farbe)
        End Using
        Return b
    End Function

    Private Shared Function Ordner() As String
        ' One temp folder shared by all file tests. It is created on every call, which does
        ' nothing if it already exists.
        Dim o = IO.Path.Combine(IO.Path.GetTempPath(), "WelnoVioTests")
        IO.Directory.CreateDirectory(o)
        Return o
    End Function

    ''' <summary>
    ''' Typing into any text field should only restart the refresh timer, and the card should be
    ''' redrawn once the timer has run.
    ''' </summary>
    <Fact>
    Public Sub TippenZeichnetKarteNachDerPause()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim vorher = Abbild()
                   For Each feld In {form.TextBoxName, form.TextBoxZusatz, form.TextBoxStraße, form.TextBoxOrt, form.TextBoxTelefon, form.TextBoxMobil,
                                     form.TextBoxFax, form.TextBoxMail, form.TextBoxHomepage, form.TextBoxSonstiges, form.TextBoxSonstiges2, form.TextBoxSonstiges3,
                                     form.TextBoxSonstiges4, form.TextBoxFreierText1, form.TextBoxFreierText2, form.TextBoxFreierText3, form.TextBoxFirma}
                       ' The timer is stopped before each edit, so the Enabled check afterwards
                       ' proves that this particular edit started it.
                       form.TimerRefresh.Stop()
                       feld.Focus()
                       feld.Text &= "x"
                       Assert.True(form.TimerRefresh.Enabled, feld.Name)
                   Next
                   ' The settings follow the field at once, while the drawn card does not.
                   ' FreierText3 is "x" because the loop appended "x" to a field that started
                   ' empty.
                   form.TextBoxFirma.Text = "Kranich & Söhne"
                   Assert.Equal("Kranich & Söhne", Einst.Firma)
                   Assert.Equal("x", Einst.FreierText3)
                   Assert.Equal(vorher, Abbild())
                   ' The picture is checked only after the timer has switched itself off, which
                   ' the test expects to happen after it redraws.
                   Warte(Function() Not form.TimerRefresh.Enabled)
                   Assert.NotEqual(vorher, Abbild())
               End Sub)
    End Sub

    ''' <summary>
    ''' Each alignment button has to turn automatic alignment on and set its code.
    ''' </summary>
    <Fact>
    Public Sub AusrichtungsknöpfeSetzenAusrichtungUndAutoausrichtung()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim gesetzt As New List(Of Integer)
                   For Each knopf In {form.ToolStripButtonLinks1, form.ToolStripButtonZentriert1, form.ToolStripButtonRechts1,
                                      form.ToolStripButtonLinks2, form.ToolStripButtonZentriert2, form.ToolStripButtonRechts2}
                       ' Clearing the flag before each click shows that this particular button
                       ' sets it again.
                       Einst.Autoausrichtung = False
                       knopf.PerformClick()
                       Assert.True(Einst.Autoausrichtung)
                       gesetzt.Add(Einst.Textausrichtung)
                   Next
                   ' Left, centred and right map to 1, 3 and 2 in the first group and to 4, 6 and
                   ' 5 in the second, which is the same pattern shifted by 3.
                   Assert.Equal({1, 3, 2, 4, 6, 5}, gesetzt.ToArray())
               End Sub)
    End Sub

    ''' <summary>Eine Karte ohne Namenszeile (die vor allem anderen getroffen wird), mit Bild und freiem Text 1.</summary>
    Private Shared Function KarteMitBild() As FormMain
        Dim form = Ui.Starte()
        ' With company and name both empty, the card has no name line to catch a click ahead of
        ' the picture or the free text.
        form.TextBoxFirma.Text = "" : form.TextBoxName.Text = ""
        form.TextBoxFreierText1.Text = "Frei"
        prg.verschieben = 0
        prg.Bild = Farbbild(40, 40, Color.Red)
        ' The card is rebuilt and painted once so that the picture's position and the box's pixel
        ' mapping belong to this card before any hit test.
        prg.createVisitenkarte()
        form.PictureBox1.Refresh()
        Return form
    End Function

    <Fact>
    Public Sub ZiehenVerschiebtDasBildUmDieStreckeInMillimetern()
        Ui.Run(Sub()
                   Dim form = KarteMitBild()
                   Dim x0 = Einst.BildPositionX, y0 = Einst.BildPositionY
                   ' This point lies 10 mm inside the picture's top-left corner, well within a
                   ' 40-pixel picture.
                   Dim px = PixelX(x0 + 10), py = PixelY(y0 + 10)

                   Löse(form.PictureBox1, "OnMouseMove", Maus(MouseButtons.None, px, py))
                   Assert.Equal(Cursors.Hand, form.PictureBox1.Cursor)
                   Löse(form.PictureBox1, "OnMouseMove", Maus(MouseButtons.None, 1, 1))
                   Assert.Equal(Cursors.Default, form.PictureBox1.Cursor)

                   ' Pressing on the picture starts drag mode 3. Releasing ends it with mode 0.
                   Löse(form.PictureBox1, "OnMouseDown", Maus(MouseButtons.Left, px, py))
                   Assert.Equal(3, prg.verschieben)
                   ' A move of 30 px right and 20 px up, with the button released at the same
                   ' spot.
                   Löse(form.PictureBox1, "OnMouseMove", Maus(MouseButtons.Left, px + 30, py - 20))
                   Löse(form.PictureBox1, "OnMouseUp", Maus(MouseButtons.Left, px + 30, py - 20))
                   Assert.Equal(0, prg.verschieben)
                   Assert.False(Einst.Autoausrichtung)
                   ' The new position is the start plus pixels divided by zoom and pixels per
                   ' millimetre. With Zoom 2 and mmX 4, 30 px becomes 3.75 mm. The check allows
                   ' two decimal places.
                   Assert.Equal(x0 + 30 / prg.Zoom / prg.mmX, Einst.BildPositionX, 2)
                   Assert.Equal(y0 - 20 / prg.Zoom / prg.mmY, Einst.BildPositionY, 2)
               End Sub)
    End Sub

    <Fact>
    Public Sub ZiehenBegrenztBildUndFreieTexteAufDieKarte()
        Ui.Run(Sub()
                   Dim form = KarteMitBild()
                   ' Press and release without a move in between, so the result depends only on
                   ' the two points.
                   Dim ziehe = Sub(x As Single, y As Single, nachX As Single, nachY As Single)
                                   Löse(form.PictureBox1, "OnMouseDown", Maus(MouseButtons.Left, PixelX(x), PixelY(y)))
                                   Löse(form.PictureBox1, "OnMouseUp", Maus(MouseButtons.Left, PixelX(nachX), PixelY(nachY)))
                               End Sub
                   ' Dragging far past the top-left corner clamps the picture to 0, 0.
                   ziehe(Einst.BildPositionX + 1, Einst.BildPositionY + 1, -50, -50)
                   Assert.Equal({0.0F, 0.0F}, {Einst.BildPositionX, Einst.BildPositionY})
                   ' The picture now sits at 0, 0, so 1, 1 grabs it again. Dragging far past the
                   ' bottom-right stops it at 81, 50.
                   ziehe(1, 1, 200, 200)
                   Assert.Equal({81.0F, 50.0F}, {Einst.BildPositionX, Einst.BildPositionY})

                   ' With the picture moved away, 0.5, 0.5 is expected to hit free text 1, whose
                   ' clamp has the same upper bounds.
                   ziehe(0.5, 0.5, 300, 300)
                   Assert.Equal({81.0F, 50.0F}, {Einst.FontFrei1PositionX, Einst.FontFrei1PositionY})
                   Einst.FontFrei1PositionX = 0 : Einst.FontFrei1PositionY = 0
                   ' After the text is moved back to the origin, the card has to be rebuilt so
                   ' that the next hit test sees it there.
                   prg.createVisitenkarte()
                   ziehe(0.5, 0.5, -300, -300)
                   Assert.Equal({0.0F, 0.0F}, {Einst.FontFrei1PositionX, Einst.FontFrei1PositionY})
               End Sub)
    End Sub

    ''' <summary>
    ''' A double click opens the dialog of the element under the last press: the picture's dialog,
    ''' then the free text's dialog.
    ''' </summary>
    <Fact>
    Public Sub DoppelklickÖffnetDenDialogDesElements()
        Ui.Run(Sub()
                   Dim form = KarteMitBild()
                   Dim geöffnet As New List(Of String)
                   Dim doppelklick = Sub(x As Single, y As Single)
                                         ' The answer records each dialog's title and closes it
                                         ' with Abbruch. It is registered anew for every double
                                         ' click.
                                         Ui.Antworte(Function(f) TypeOf f Is FormBild OrElse TypeOf f Is FormSchrift, Sub(f)
                                                                                                                       geöffnet.Add(f.Text)
                                                                                                                       Ui.Klicke(f, "Abbruch")
                                                                                                                   End Sub)
                                         ' The press picks the element and the double click opens
                                         ' its dialog, in the order the control would send them.
                                         Löse(form.PictureBox1, "OnMouseDown", Maus(MouseButtons.Left, PixelX(x), PixelY(y)))
                                         Löse(form.PictureBox1, "OnDoubleClick", EventArgs.Empty)
                                         Löse(form.PictureBox1, "OnMouseUp", Maus(MouseButtons.Left, PixelX(x), PixelY(y)))
                                     End Sub
                   doppelklick(Einst.BildPositionX + 1, Einst.BildPositionY + 1)
                   doppelklick(0.5, 0.5)
                   Assert.Equal({"Bild", "Schrift: Freier Text 1"}, geöffnet.ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub MusterleisteWähltMusterUndSetztDieRegler()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   ' An upper bound of 1 means there are exactly two patterns, with indices 0 and
                   ' 1.
                   Assert.Equal(1, prg.Muster.GetUpperBound(0))
                   Einst.MusterBild = 0
                   Einst.Musterart = 2
                   ' The brightness slider is ten times the setting, so 15 stands for 1.5. Both
                   ' are set away from their defaults so the reset after picking can be seen.
                   form.TrackBarHelligkeit.Value = 15 : Einst.MusterHelligkeit = 1.5
                   form.TrackBarTransparenz.Value = 80 : Einst.MusterTransparenz = 80
                   form.TrackBarFarbverschiebung.Value = 90 : Einst.MusterFarbverschiebung = 90
                   form.PanelMusterBild.Refresh()
                   ' The point is chosen to fall on the tile of pattern 1 in the strip.
                   Löse(form.PanelMusterBild, "OnMouseDown", Maus(MouseButtons.Left, form.PanelUnten.Width \ 2 + 55 + 25, 40))
                   Assert.Equal(1, Einst.MusterBild)
                   Assert.Equal(0, Einst.Musterart)
                   ' Picking a pattern resets the kind to 0 and all three sliders to 1, which puts
                   ' the brightness slider at 10.
                   Assert.Equal({1.0F, 1.0F, 1.0F}, {Einst.MusterHelligkeit, Einst.MusterTransparenz, Einst.MusterFarbverschiebung})
                   Assert.Equal({10, 1, 1}, {form.TrackBarHelligkeit.Value, form.TrackBarTransparenz.Value, form.TrackBarFarbverschiebung.Value})

                   Einst.Musterart = 2
                   ' Vor at the last pattern stays at 1 but still resets the kind to 0.
                   form.ButtonMusterVor.PerformClick()
                   Assert.Equal({1, 0}, {Einst.MusterBild, Einst.Musterart})
                   form.ButtonMusterZurück.PerformClick()
                   ' The second Zurück proves the lower end stays at 0.
                   form.ButtonMusterZurück.PerformClick()
                   Assert.Equal(0, Einst.MusterBild)

                   form.ButtonMusterVor.Focus()
                   ' Holding the button down starts TimerMuster, which repeats Vor until the mouse
                   ' is released and the timer stops.
                   Löse(form.ButtonMusterVor, "OnMouseDown", Maus(MouseButtons.Left, 5, 5))
                   Assert.True(form.TimerMuster.Enabled)
                   Warte(Function() Einst.MusterBild = 1)
                   Löse(form.ButtonMusterVor, "OnMouseUp", Maus(MouseButtons.Left, 5, 5))
                   Assert.Equal(1, Einst.MusterBild)
                   Assert.False(form.TimerMuster.Enabled)

                   Einst.MusterSchnitt = 7 : Einst.Musterart = 2
                   ' BildStart returns to pattern 0 and kind 0 but leaves the cut at 7. Löschen
                   ' clears the cut too.
                   form.ButtonMusterBildStart.PerformClick()
                   Assert.Equal({0, 7, 0}, {Einst.MusterBild, Einst.MusterSchnitt, Einst.Musterart})
                   Einst.MusterBild = 1 : Einst.Musterart = 2
                   form.ButtonMusterLöschen.PerformClick()
                   Assert.Equal({0, 0, 0}, {Einst.MusterBild, Einst.MusterSchnitt, Einst.Musterart})
               End Sub)
    End Sub

    <Fact>
    Public Sub SchnittleisteWähltSchnittUndHebtMuster0Auf1()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Einst.MusterBild = 0
                   Einst.MusterSchnitt = 3
                   form.PanelMusterSchnitt.Refresh()
                   ' The point is chosen so that it selects cut 2.
                   Löse(form.PanelMusterSchnitt, "OnMouseDown", Maus(MouseButtons.Left, form.PanelUnten.Width \ 2 - 100 + 25, 40))
                   Assert.Equal(2, Einst.MusterSchnitt)
                   ' Choosing a cut while pattern 0 is set raises the pattern to 1.
                   Assert.Equal(1, Einst.MusterBild)

                   form.ButtonSchnittVor.PerformClick()
                   Assert.Equal(3, Einst.MusterSchnitt)
                   form.ButtonSchnittZurück.Focus()
                   ' Holding Zurück repeats through the timer, and leaving the button stops the
                   ' timer as well.
                   Löse(form.ButtonSchnittZurück, "OnMouseDown", Maus(MouseButtons.Left, 5, 5))
                   Warte(Function() Einst.MusterSchnitt <= 1)
                   Löse(form.ButtonSchnittZurück, "OnMouseLeave", EventArgs.Empty)
                   Assert.False(form.TimerMuster.Enabled)
                   Assert.True(Einst.MusterSchnitt <= 1)

                   ' Cut 100 is the upper end: Vor does not go past it.
                   Einst.MusterSchnitt = 100
                   form.ButtonSchnittVor.PerformClick()
                   Assert.Equal(100, Einst.MusterSchnitt)
                   Einst.MusterSchnitt = 0 : Einst.MusterBild = 0
                   ' At cut 0, Zurück stays at 0 but still raises pattern 0 to 1.
                   form.ButtonSchnittZurück.PerformClick()
                   Assert.Equal({0, 1}, {Einst.MusterSchnitt, Einst.MusterBild})

                   Einst.MusterSchnitt = 9
                   ' DesignStart goes back to cut 0 and keeps pattern 1.
                   form.ButtonDesignStart.PerformClick()
                   Assert.Equal({0, 1}, {Einst.MusterSchnitt, Einst.MusterBild})
               End Sub)
    End Sub

    <Fact>
    Public Sub ReglerSpeichernIhreWerteUndZurücksetzenStelltAlleAuf1()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   ' Setting Value does not raise Scroll, so Scroll is raised by hand. The sliders
                   ' store their values only in that handler.
                   Dim schiebe = Sub(regler As TrackBar, wert As Integer)
                                     regler.Value = wert
                                     Löse(regler, "OnScroll", EventArgs.Empty)
                                 End Sub
                   schiebe(form.TrackBarHelligkeit, 5)
                   schiebe(form.TrackBarTransparenz, 120)
                   schiebe(form.TrackBarFarbverschiebung, 100)
                   ' Brightness is stored as the slider value divided by 10, so 5 becomes 0.5. The
                   ' other two are stored unchanged.
                   Assert.Equal({0.5F, 120.0F, 100.0F}, {Einst.MusterHelligkeit, Einst.MusterTransparenz, Einst.MusterFarbverschiebung})
                   form.ButtonMusterZurücksetzen.PerformClick()
                   Assert.Equal({1.0F, 1.0F, 1.0F}, {Einst.MusterHelligkeit, Einst.MusterTransparenz, Einst.MusterFarbverschiebung})
                   Assert.Equal({10, 1, 1}, {form.TrackBarHelligkeit.Value, form.TrackBarTransparenz.Value, form.TrackBarFarbverschiebung.Value})
               End Sub)
    End Sub

    ''' <summary>
    ''' OK in the size dialog stores all four values and rebuilds the card, whose picture then has a
    ''' 100:50 width-to-height ratio.
    ''' </summary>
    <Fact>
    Public Sub KartengrößeMitOkBautDieKarteNeu()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Ui.Antworte(Function(f) TypeOf f Is FormGröße, Sub(f)
                                                                      Dim g = CType(f, FormGröße)
                                                                      g.NumericUpDownBreite.Value = 100
                                                                      g.NumericUpDownHöhe.Value = 50
                                                                      g.NumericUpDownRand.Value = 3
                                                                      g.NumericUpDownBildgröße.Value = 25
                                                                      g.ButtonOk.PerformClick()
                                                                  End Sub)
                   form.ToolStripButtonKartengröße.PerformClick()
                   Assert.Equal({100.0F, 50.0F, 3.0F, 25.0F}, {Einst.Breite, Einst.Höhe, Einst.Textrand, Einst.Bildgröße})
                   Assert.Equal(2.0, prg.BmpText.Width / prg.BmpText.Height, 1)
               End Sub)
    End Sub

    ''' <summary>
    ''' Template 3 shows 80.4 x 50.8. Switching to template 5 and pressing reset brings back 85 x 54
    ''' with margin 4 and picture size 20. Abbruch does not undo this: the reset size stays, and so
    ''' do the page values 15, 10, 10, 0 without cut marks.
    ''' </summary>
    <Fact>
    Public Sub KartengrößeVorlagenUndZurücksetzen()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim gezeigt As New List(Of Decimal)
                   Ui.Antworte(Function(f) TypeOf f Is FormGröße, Sub(f)
                                                                      Dim g = CType(f, FormGröße)
                                                                      g.ComboBox1.SelectedIndex = 3
                                                                      gezeigt.Add(g.NumericUpDownBreite.Value)
                                                                      gezeigt.Add(g.NumericUpDownHöhe.Value)
                                                                      g.ComboBox1.SelectedIndex = 5
                                                                      g.NumericUpDownRand.Value = 9
                                                                      g.NumericUpDownBildgröße.Value = 40
                                                                      g.ButtonMusterZurücksetzen.PerformClick()
                                                                      gezeigt.Add(g.NumericUpDownBreite.Value)
                                                                      gezeigt.Add(g.NumericUpDownHöhe.Value)
                                                                      gezeigt.Add(g.NumericUpDownRand.Value)
                                                                      gezeigt.Add(g.NumericUpDownBildgröße.Value)
                                                                      g.ButtonAbbruch.PerformClick()
                                                                  End Sub)
                   form.ToolStripButtonKartengröße.PerformClick()
                   Assert.Equal({80.4D, 50.8D, 85D, 54D, 4D, 20D}, gezeigt.ToArray())
                   Assert.Equal({85.0F, 54.0F, 4.0F, 20.0F}, {Einst.Breite, Einst.Höhe, Einst.Textrand, Einst.Bildgröße})
                   Assert.Equal({15.0F, 10.0F, 10.0F, 0.0F}, {Einst.SeiteRandLinks, Einst.SeiteRandOben, Einst.SeiteAbstandRechts, Einst.SeiteAbstandUnten})
                   Assert.False(Einst.Schnittmarken)
               End Sub)
    End Sub

    ''' <summary>
    ''' Even when the dialog is cancelled, the selected template's size reaches the card, so the
    ''' picture's ratio becomes 80.4 / 50.8 ≈ 1.58.
    ''' </summary>
    <Fact>
    Public Sub KartengrößeVorlageMitAbbruchBautDieKarteNeu()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Ui.Antworte(Function(f) TypeOf f Is FormGröße, Sub(f)
                                                                      Dim g = CType(f, FormGröße)
                                                                      g.ComboBox1.SelectedIndex = 3
                                                                      g.ButtonAbbruch.PerformClick()
                                                                  End Sub)
                   form.ToolStripButtonKartengröße.PerformClick()
                   Assert.Equal(80.4 / 50.8, prg.BmpText.Width / prg.BmpText.Height, 2)
               End Sub)
    End Sub

    ''' <summary>Einstellungen, die nicht in der Entwurfsdatei stehen.</summary>
    Private Shared ReadOnly NichtInDerDatei As String() = {"Code", "DialogMeinung", "DruckStart", "Key", "NichtGezahlt", "ProgrammStartAnzahl",
        "Programmstart", "Rechnungsnummer", "UpdatePfad", "UpdateVorhanden", "UpdateZähler", "Verzeichnis"}

    ''' <summary>
    ''' Colours compare by ARGB, and fonts by name, size and style. Everything else goes through
    ''' invariant text, so decimal separators do not depend on the culture.
    ''' </summary>
    Private Shared Function Wert(ByVal v As Object) As String
        If TypeOf v Is Color Then Return CType(v, Color).ToArgb().ToString()
        If TypeOf v Is Font Then Return CType(v, Font).Name & "|" & CType(v, Font).Size & "|" & CType(v, Font).Style.ToString()
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Takes a snapshot of every writable, non-indexed property declared on MySettings itself and
    ''' not in NichtInDerDatei. Properties inherited from the base class are left out. The result
    ''' maps each name to text from Wert.
    ''' </summary>
    Private Shared Function Entwurf() As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For Each p In GetType(WelnoVio.My.MySettings).GetProperties()
            If p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso p.DeclaringType Is GetType(WelnoVio.My.MySettings) AndAlso Array.IndexOf(NichtInDerDatei, p.Name) < 0 Then
                d(p.Name) = Wert(p.GetValue(Einst))
            End If
        Next
        Return d
    End Function

    <Fact>
    Public Sub SpeichernUndLadenBringenDenEntwurfFeldFürFeldZurück()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   'jedes Feld der Datei bekommt einen eigenen Wert, der nicht sein Standard ist
                   Dim n As Integer = 0
                   ' The running count n gives every field its own value. Singles become n/4 +
                   ' 0.25 (n = 3 gives 1.0), integers n Mod 4, booleans are flipped, colours vary
                   ' by n, and fonts get size 5 + n/8 with style n Mod 16.
                   For Each name In Entwurf().Keys
                       Dim p = GetType(WelnoVio.My.MySettings).GetProperty(name)
                       n += 1
                       Dim v As Object = p.GetValue(Einst)
                       If TypeOf v Is String Then v = name & n
                       If TypeOf v Is Single Then v = n / 4.0F + 0.25F
                       If TypeOf v Is Integer Then v = n Mod 4
                       If TypeOf v Is Boolean Then v = Not CBool(v)
                       If TypeOf v Is Color Then v = Color.FromArgb(200, n, 255 - n, n * 7 Mod 256)
                       If TypeOf v Is Font Then v = New Font(FontFamily.GenericSansSerif, 5 + n / 8.0F, CType(n Mod 16, FontStyle))
                       p.SetValue(Einst, v)
                   Next
                   ' Card size, pattern, alignment and slider fields are then given explicit
                   ' values in place of the generic ones. These are the values saved and compared.
                   Einst.Breite = 90 : Einst.Höhe = 50 : Einst.Textrand = 3 : Einst.Bildgröße = 15
                   Einst.MusterBild = 1 : Einst.MusterSchnitt = 17 : Einst.Textausrichtung = 5 : Einst.HintergrundArt = 3 : Einst.Musterart = 3
                   Einst.MusterHelligkeit = 0.7 : Einst.MusterTransparenz = 30 : Einst.MusterFarbverschiebung = 40
                   prg.Bild = Farbbild(30, 20, Color.Red)
                   prg.bildMuster = Farbbild(24, 24, Color.Lime)
                   prg.bildHintergrund = Farbbild(40, 10, Color.Blue)
                   ' The snapshot is taken after every change, so it holds exactly what the file
                   ' should bring back.
                   Dim gespeichert = Entwurf()
                   ' Old test files are deleted so that exactly one file matches afterwards, which
                   ' Single requires.
                   For Each alt In IO.Directory.GetFiles(Ordner(), "rund*")
                       IO.File.Delete(alt)
                   Next
                   Ui.WähleDatei("Save", IO.Path.Combine(Ordner(), "rund"))
                   form.SpeichernToolStripMenuItem.PerformClick()
                   'der Speicherdialog hängt die Endung seines Filters an: geladen wird die geschriebene Datei
                   Dim datei = IO.Directory.GetFiles(Ordner(), "rund*").Single()
                   Assert.Equal(Ordner(), Einst.Verzeichnis)
                   'über eine längere Datei gespeichert, bleibt von ihr kein Rest am Ende stehen
                   Dim länge = FileLen(datei)
                   ' The file is made longer, and the same name is saved over it after confirming
                   ' the overwrite prompt. The length must be back to the first save's, so nothing
                   ' of the longer file may remain at the end.
                   IO.File.AppendAllText(datei, New String("x"c, 5000))
                   Ui.WähleDatei("Save", datei)
                   Ui.Antworte(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f) Ui.Klicke(f, "OK"))
                   form.SpeichernToolStripMenuItem.PerformClick()
                   Assert.Equal(länge, FileLen(datei))

                   ' The defaults and empty images before loading prove that every value and
                   ' picture then comes from the file.
                   Einst.Reset()
                   Einst.MusterBild = 0
                   prg.Bild = Nothing : prg.bildMuster = Nothing : prg.bildHintergrund = Nothing
                   Ui.WähleDatei("Open", datei)
                   form.LadenToolStripMenuItem.PerformClick()

                   Dim geladen = Entwurf()
                   Dim anders As New List(Of String)
                   ' Differences are gathered with both values, so a failure names every field
                   ' that did not survive.
                   For Each name In gespeichert.Keys
                       If gespeichert(name) <> geladen(name) Then anders.Add(name & ": " & gespeichert(name) & " / " & geladen(name))
                   Next
                   Assert.Empty(anders)
                   Assert.Equal({Einst.Firma, Einst.Ort, Einst.FreierText2}, {form.TextBoxFirma.Text, form.TextBoxOrt.Text, form.TextBoxFreierText2.Text})
                   ' Brightness 0.7 shows as slider 7, and the other two sliders match the stored
                   ' numbers.
                   Assert.Equal({7, 30, 40}, {form.TrackBarHelligkeit.Value, form.TrackBarTransparenz.Value, form.TrackBarFarbverschiebung.Value})
                   ' Each picture is checked by its size and by its centre colour. The summed
                   ' channel difference may be up to 59, so colour changes from storing it do not
                   ' fail the test.
                   For Each bild In {New Object() {prg.Bild, 30, 20, Color.Red}, New Object() {prg.bildMuster, 24, 24, Color.Lime}, New Object() {prg.bildHintergrund, 40, 10, Color.Blue}}
                       Dim b As New Bitmap(CType(bild(0), Image))
                       Assert.Equal({bild(1), bild(2)}, {b.Width, b.Height})
                       Dim mitte = b.GetPixel(b.Width \ 2, b.Height \ 2), soll = CType(bild(3), Color)
                       Assert.True(Math.Abs(CInt(mitte.R) - soll.R) + Math.Abs(CInt(mitte.G) - soll.G) + Math.Abs(CInt(mitte.B) - soll.B) < 60, mitte.ToString())
                   Next
               End Sub)
    End Sub

    ''' <summary>Schreibt den Teil einer Entwurfsdatei, den alle Fassungen gemeinsam haben, bis zur Versionsangabe.</summary>
    Private Shared Sub AlterEntwurf(ByVal datei As String, ByVal bildpfad As String, ByVal musterBild As Integer, ByVal version As String)
        ' BinaryWriter writes Singles and Integers as four bytes each, Booleans as one byte and
        ' strings with a length prefix. The loader reading this file therefore depends on the
        ' order of writes as well as their types.
        Using w As New IO.BinaryWriter(IO.File.Create(datei))
            w.Write(22.0F) : w.Write(bildpfad) : w.Write(80.0F) : w.Write(0.0F) : w.Write(0.0F)
            w.Write("Fax alt") : w.Write("Alte Firma")
            For Each schrift In {"Alte Schrift", "Kleine alte Schrift"}
                w.Write(FontFamily.GenericSerif.Name) : w.Write(12.0F) : w.Write(True) : w.Write(False) : w.Write(False) : w.Write(False)
            Next
            w.Write(Color.Gold.ToArgb()) : w.Write(52.0F) : w.Write("www.alt.example") : w.Write("alt@alt.example") : w.Write("Mobil alt")
            w.Write(musterBild) : w.Write(1.2F) : w.Write(5) : w.Write(9.0F) : w.Write("Name alt") : w.Write("Ort alt") : w.Write(False)
            w.Write(11.0F) : w.Write(3.0F) : w.Write(14.0F) : w.Write(8.0F) : w.Write("Straße alt") : w.Write("Telefon alt") : w.Write(3)
            w.Write(Color.Navy.ToArgb()) : w.Write(Color.Maroon.ToArgb()) : w.Write(5.0F) : w.Write(0.5F) : w.Write(0.5F) : w.Write("Zusatz alt")
            w.Write(version)
        End Using
    End Sub

    ''' <summary>
    ''' An old design file, version 2.1, loads with defaults for the fields it lacks and with its
    ''' picture loaded from the path written into it.
    ''' </summary>
    <Fact>
    Public Sub AlterEntwurfLädtMitDenVorgabenUndSeinemBild()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim bildpfad = IO.Path.Combine(Ordner(), "altbild.png")
                   Farbbild(16, 12, Color.Red).Save(bildpfad, Imaging.ImageFormat.Png)
                   Dim datei = IO.Path.Combine(Ordner(), "alt.entwurf")
                   ' Pattern 99 does not exist and is expected to load as pattern 0.
                   AlterEntwurf(datei, bildpfad, 99, "2.1")
                   ' These options are set away from their defaults before loading, to show that
                   ' loading the old file puts them back and empties free text 1.
                   Einst.HintergrundArt = 2 : Einst.FontFarbverlauf = True : Einst.FontKleinFarbverlauf = True : Einst.FontSchatten = True
                   Einst.FontKleinSchatten = True : Einst.Autoausrichtung = False : Einst.BildTransparent = True : Einst.BildAutogröße = False
                   Einst.FreierText1 = "bleibt nicht"
                   Ui.WähleDatei("Open", datei)
                   form.ButtonLaden.PerformClick()
                   Assert.Equal({"Alte Firma", "Zusatz alt", "www.alt.example"}, {Einst.Firma, Einst.Zusatz, Einst.Homepage})
                   Assert.Equal({80.0F, 52.0F, 5.0F, 22.0F}, {Einst.Breite, Einst.Höhe, Einst.Textrand, Einst.Bildgröße})
                   Assert.Equal({0, 5, 3}, {Einst.MusterBild, Einst.MusterSchnitt, Einst.Textausrichtung})
                   Assert.Equal(0, Einst.HintergrundArt)
                   Assert.Equal({False, False, False, False, True, False, True},
                                {Einst.FontFarbverlauf, Einst.FontKleinFarbverlauf, Einst.FontSchatten, Einst.FontKleinSchatten, Einst.Autoausrichtung, Einst.BildTransparent, Einst.BildAutogröße})
                   Assert.Equal("", Einst.FreierText1)
                   ' The slider at 12 follows from the 1.2 written in the file, at ten times the
                   ' setting.
                   Assert.Equal(12, form.TrackBarHelligkeit.Value)
                   Assert.Equal({16, 12}, {prg.Bild.Width, prg.Bild.Height})
                   Assert.Null(prg.bildHintergrund)
               End Sub)
    End Sub

    ''' <summary>
    ''' A 5.03 file cut off right after the background file name: loading has to report the error
    ''' and keep everything read up to that point.
    ''' </summary>
    <Fact>
    Public Sub AbgeschnittenerEntwurfMeldetSichUndBehältDasGelesene()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim datei = IO.Path.Combine(Ordner(), "kurz.entwurf")
                   AlterEntwurf(datei, "", 1, "5.03")
                   ' Appending one string after the version leaves the file ending just after it,
                   ' so the next read runs past the end.
                   Using w As New IO.BinaryWriter(IO.File.Open(datei, IO.FileMode.Append))
                       w.Write("Hinter")
                   End Using
                   Einst.HintergrundFile = "vorher"
                   ' A field the loader would only reach after the break. Pink remaining shows
                   ' that nothing past that point is touched.
                   Einst.FontFarbverlaufFarbe = Color.Pink
                   Dim meldung As String = ""
                   Ui.Antworte(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f)
                                                                                    ' The message text is read from the message box's
                                                                                    ' non-public msgbox_text field, because the box form
                                                                                    ' offers no public access to it.
                                                                                    meldung = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                                                                                    Ui.Klicke(f, "OK")
                                                                                End Sub)
                   Ui.WähleDatei("Open", datei)
                   form.ButtonLaden.PerformClick()
                   Assert.StartsWith("Fehler beim Laden: ", meldung)
                   Assert.Equal({"Alte Firma", "Zusatz alt", "Hinter"}, {Einst.Firma, Einst.Zusatz, Einst.HintergrundFile})
                   Assert.Equal(Color.Pink.ToArgb(), Einst.FontFarbverlaufFarbe.ToArgb())
                   Assert.Equal(1, Einst.MusterBild)
                   Assert.Equal(12, form.TrackBarHelligkeit.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub InfoZeigtProgrammVersionSharewareUndHistorie()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   ' The history file is written next to the program before the dialog opens and
                   ' is deleted in Finally, even if the dialog step throws.
                   Dim historie = IO.Path.Combine(Application.StartupPath, "Historie.txt")
                   IO.File.WriteAllText(historie, "5.03 neue Muster")
                   Dim texte As String() = Nothing
                   Try
                       Ui.Antworte(Function(f) TypeOf f Is FormInfo, Sub(f)
                                                                         Dim i = CType(f, FormInfo)
                                                                         texte = {i.LabelProgramm.Text, i.LabelVersion.Text, i.LabelRegister.Text, i.TextBoxHistorie.Text}
                                                                         i.Button1.PerformClick()
                                                                     End Sub)
                       form.InfoToolStripMenuItem.PerformClick()
                   Finally
                       IO.File.Delete(historie)
                   End Try
                   ' The dialog shows the program name and version from the settings, the
                   ' shareware label and the history file's text.
                   Assert.Equal({Einst.Programmname, Einst.Programmversion, "Sharewareversion - das Programm ist nicht freigeschalten", "5.03 neue Muster"}, texte)
               End Sub)
    End Sub

End Class
