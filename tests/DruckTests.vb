Imports WelnoVio

''' <summary>
''' The print dialog's jobs. The default printer is cups-pdf: each job becomes a PDF in ~/PDF,
''' whose pages pdftoppm renders to pictures; the preview's pages are read from its control.
''' </summary>
Public Class DruckTests

    Private Shared ReadOnly PdfOrdner As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    ''' <summary>
    ''' Checks that choosing templates 1 to 5 in the print dialog fills the page fields, and that
    ''' cancelling keeps edited fields. Each row of vorlagen is the expected result for combo index
    ''' row+1, in the order named in the comment inside the test.
    ''' </summary>
    <Fact>
    Public Sub VorlagenFüllenSeitenwerteUndAbbruchBehältEingaben()
        Ui.Run(Sub()
                   ' Rand links, Rand oben, Abstand rechts, Abstand unten, Überdruck, Breite, Höhe, Schnittmarken
                   Dim vorlagen As Decimal()() = {New Decimal() {15, 9, 10, 2, 0.9D, 85, 54, 1}, New Decimal() {15, 13.5D, 10, 0, 0, 85, 54, 0},
                                                  New Decimal() {22.5D, 34.3D, 4.8D, 8.4D, 0, 80.4D, 50.8D, 0}, New Decimal() {15, 13.5D, 10, 0, 0, 85, 54, 0},
                                                  New Decimal() {15, 10, 10, 0, 0, 85, 55, 0}}
                   ' Card width and height are read from the settings rather than from the dialog,
                   ' so a template has to write them there as soon as it is selected.
                   Dim s = WelnoVio.My.MySettings.Default
                   Dim form = Starte()
                   Dim gelesen As New List(Of String)
                   ImDialog(form, Sub(d)
                                      ' Walking down from 5 to 1 makes every assignment a change
                                      ' from the index before. The list is reversed afterwards, so
                                      ' entry k lines up with vorlagen(k), which is index k+1.
                                      For i As Integer = 5 To 1 Step -1
                                          d.ComboBox1.SelectedIndex = i
                                          ' Both sides become text through the same
                                          ' Decimal-to-string conversion. The values therefore
                                          ' have to match in scale as well as in size: 15 and 15.0
                                          ' would not compare equal.
                                          gelesen.Add(String.Join(" ", New Decimal() {d.NumericUpDownRandLinks.Value, d.NumericUpDownRandOben.Value, d.NumericUpDownAbstandRechts.Value,
                                                                        d.NumericUpDownAbstandUnten.Value, d.NumericUpDownÜberdruckY.Value, CDec(s.Breite), CDec(s.Höhe), If(d.CheckBoxSchnittmarken.Checked, 1, 0)}))
                                      Next
                                      ' Typing into the Text of the field, not setting Value, is
                                      ' the path the cancel button has to keep.
                                      d.NumericUpDownRandLinks.Text = "20"
                                      d.CheckBoxSchnittmarken.Checked = False
                                      d.ButtonAbbruch.PerformClick()
                                  End Sub)
                   gelesen.Reverse()
                   Assert.Equal(Array.ConvertAll(vorlagen, Function(v) String.Join(" ", v)), gelesen.ToArray())
                   ' 20.0! is a Single literal, so it compares with the Single setting without
                   ' conversion.
                   Assert.Equal(20.0!, s.SeiteRandLinks)
                   Assert.False(s.Schnittmarken)
               End Sub)
    End Sub

    ''' <summary>
    ''' Template 1 on a full page should print ten cards in one PDF page, each with a top-left cut
    ''' mark and the faint shareware mark.
    ''' </summary>
    <Fact>
    Public Sub GanzeSeiteDrucktZehnKartenMitSchnittmarkenUndHinweis()
        Ui.Run(Sub()
                   Dim form = Starte()
                   ' Taking a snapshot before the job lets NeuesPdf tell the job's file apart from
                   ' PDFs left by earlier runs.
                   Dim vorher = Pdfs()
                   ImDialog(form, Sub(d)
                                      d.ComboBox1.SelectedIndex = 1
                                      Drucke(d)
                                  End Sub)
                   Dim seiten = NeuesPdf(vorher)
                   Assert.Equal(1, seiten.Length)
                   Assert.Equal("XXXXXXXXXX", Belegung(seiten(0)))
                   Assert.Equal("XXXXXXXXXX", Schnittmarken(seiten(0)))
                   Assert.Equal("XXXXXXXXXX", Hinweise(seiten(0)))
               End Sub)
    End Sub

    ''' <summary>
    ''' RadioButton2 switches to printing a count of cards from a start position. Cells are numbered
    ''' 1 to 10 row by row, as in Zellen. Ten cards from position 3 fill cells 3 to 10 on page 1,
    ''' which is 8 cards, and the remaining 2 go to cells 1 and 2 of page 2.
    ''' </summary>
    <Fact>
    Public Sub KartenAbPositionLassenZellenFreiUndFolgenAufZweiterSeite()
        Ui.Run(Sub()
                   Dim form = Starte()
                   Dim vorher = Pdfs()
                   ImDialog(form, Sub(d)
                                      d.RadioButton2.Checked = True
                                      d.NumericUpDownKarten.Value = 10
                                      d.NumericUpDownPositioin.Value = 3
                                      d.CheckBoxSchnittmarken.Checked = False
                                      Drucke(d)
                                  End Sub)
                   Dim seiten = NeuesPdf(vorher)
                   Assert.Equal(2, seiten.Length)
                   Assert.Equal("..XXXXXXXX", Belegung(seiten(0)))
                   Assert.Equal("XX........", Belegung(seiten(1)))
                   ' With cut marks unchecked, no cell of the first page may show the arm of a
                   ' mark.
                   Assert.Equal("..........", Schnittmarken(seiten(0)))
               End Sub)
    End Sub

    <Fact>
    Public Sub TestkarteDrucktEineKarteOhneDruckdialog()
        Ui.Run(Sub()
                   Dim form = Starte()
                   Dim vorher = Pdfs()
                   Dim dialog As Boolean = False, fertig As Boolean = False, beendet As Boolean = False
                   ' The answer for a print dialog that should not come ends on the main window once the job is done.
                   ImDialog(form, Sub(d)
                                      ' Before fertig, only a window titled "Print" matches, and
                                      ' it is noted and closed. Once fertig is true, any window
                                      ' matches, and the handler only records that the pending
                                      ' answer has fired.
                                      Ui.Antworte(Function(p) fertig OrElse p.Text = "Print", Sub(p)
                                                                                                  If fertig Then beendet = True : Return
                                                                                                  dialog = True
                                                                                                  p.Close()
                                                                                              End Sub)
                                      d.ButtonTestkarte.PerformClick()
                                  End Sub)
                   Dim seiten = NeuesPdf(vorher)
                   fertig = True
                   ' The loop ends once the answer fires, either on a print dialog or, after
                   ' fertig, on any other window. A print dialog that opened during the job has
                   ' already set dialog by this point.
                   Do Until beendet OrElse dialog
                       Application.DoEvents()
                   Loop
                   Assert.False(dialog)
                   Assert.Equal(1, seiten.Length)
                   ' A test card occupies only the first cell.
                   Assert.Equal("X.........", Belegung(seiten(0)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Three previews are taken: one before and one after a test card inside the dialog, and one
    ''' from the main window. Each has to show the same full sheet, so printing a test card leaves
    ''' the preview's settings untouched.
    ''' </summary>
    <Fact>
    Public Sub VorschauDruckUndVorschauInEinerSitzung()
        Ui.Run(Sub()
                   Dim form = Starte()
                   Dim vorher = Pdfs()
                   Dim bilder As New List(Of Bitmap)
                   ' Mono's preview draws the page at the screen's resolution into a picture of 100 pixels per inch.
                   Dim dpi As Single
                   Dim merke As Action(Of Form) = Sub(p)
                                                      ' The rendered pages are read from the control's
                                                      ' non-public page_infos field, because the preview
                                                      ' exposes no public access to them.
                                                      Dim seiten = CType(GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(CType(p, PrintPreviewDialog).PrintPreviewControl), Printing.PreviewPageInfo())
                                                      For Each seite In seiten
                                                          ' Each page is copied before the dialog closes, so
                                                          ' the picture stays usable afterwards.
                                                          bilder.Add(New Bitmap(seite.Image))
                                                          ' dpi is overwritten on every page, and the last
                                                          ' value is used to measure all pictures.
                                                          dpi = Graphics.FromImage(seite.Image).DpiX
                                                      Next
                                                      p.Close()
                                                  End Sub
                   ImDialog(form, Sub(d)
                                      Ui.Antworte(Function(p) TypeOf p Is PrintPreviewDialog, merke)
                                      d.ButtonVorschau.PerformClick()
                                      d.ButtonTestkarte.PerformClick()
                                      Ui.Antworte(Function(p) TypeOf p Is PrintPreviewDialog, merke)
                                      d.ButtonVorschau.PerformClick()
                                      d.Close()
                                  End Sub)
                   ' This PDF comes from the test card printed between the two previews in the
                   ' dialog.
                   Dim testkarte = NeuesPdf(vorher)
                   Ui.Antworte(Function(p) TypeOf p Is PrintPreviewDialog, merke)
                   form.ButtonVorschau.PerformClick()
                   Assert.Equal("X.........", Belegung(testkarte(0)))
                   Assert.Equal(3, bilder.Count)
                   For Each bild In bilder
                       Assert.Equal("XXXXXXXXXX", Belegung(bild, dpi))
                       Assert.Equal("XXXXXXXXXX", Schnittmarken(bild, dpi))
                   Next
               End Sub)
    End Sub

    ''' <summary>A fresh start, with a new print dialog as well.</summary>
    Private Function Starte() As FormMain
        ' Setting the default instance to Nothing makes My.Forms build a new FormDrucken on its
        ' next use, so no field values carry over from an earlier test.
        WelnoVio.My.MyProject.Forms.FormDrucken = Nothing
        Return Ui.Starte()
    End Function

    ''' <summary>Opens the print dialog from the main window and hands it to the job.</summary>
    Private Sub ImDialog(ByVal form As FormMain, ByVal job As Action(Of FormDrucken))
        ' The answer is registered before the click, because the job must run while the dialog
        ' opened by that click is showing.
        Ui.Antworte(Function(f) TypeOf f Is FormDrucken, Sub(f) job(CType(f, FormDrucken)))
        form.ButtonDrucken.PerformClick()
    End Sub

    ''' <summary>Drucken, and OK in Mono's print dialog.</summary>
    Private Sub Drucke(ByVal d As FormDrucken)
        Ui.Antworte(Function(p) p.Text = "Print", Sub(p) Ui.Klicke(p, "OK"))
        d.ButtonDrucken.PerformClick()
    End Sub

    Private Function Pdfs() As String()
        ' Creating the folder first keeps GetFiles from failing before any job has ever written to
        ' it. The call does nothing if the folder already exists.
        IO.Directory.CreateDirectory(PdfOrdner)
        Return IO.Directory.GetFiles(PdfOrdner, "*.pdf")
    End Function

    ''' <summary>Waits (bounded) for the PDF the job writes, and renders its pages at 50 dpi.</summary>
    Private Function NeuesPdf(ByVal vorher As String()) As Bitmap()
        Dim ziel = IO.Path.Combine(IO.Path.GetTempPath(), "drucktest")
        ' Polling runs for at most 60 seconds, with a 300 ms pause before each look.
        Dim bis = Now.AddSeconds(60)
        Do
            Threading.Thread.Sleep(300)
            For Each pdf In Pdfs()
                ' Files from the snapshot are skipped. The first new PDF that renders to at least
                ' one page is the one returned.
                If Array.IndexOf(vorher, pdf) >= 0 Then Continue For
                ' The work folder is emptied on each attempt, so pages from an earlier or
                ' half-written PDF cannot mix in.
                If IO.Directory.Exists(ziel) Then IO.Directory.Delete(ziel, True)
                IO.Directory.CreateDirectory(ziel)
                ' pdftoppm writes every page as ziel/s-N.png at 50 dpi, which matches the default
                ' dpi of Belegung, Schnittmarken and Hinweise.
                Dim p = Process.Start(New ProcessStartInfo("pdftoppm", "-r 50 -png """ & pdf & """ """ & ziel & "/s""") With {.UseShellExecute = False, .RedirectStandardError = True})
                p.WaitForExit()
                Dim dateien = IO.Directory.GetFiles(ziel, "*.png")
                ' A failed render or a render with no pages, for example while the PDF is still
                ' being written, is retried on the next round.
                If p.ExitCode = 0 AndAlso dateien.Length > 0 Then
                    ' Sorting by file name puts the pages in their order before they are loaded.
                    Array.Sort(dateien)
                    Return Array.ConvertAll(dateien, Function(n) New Bitmap(n))
                End If
            Next
        Loop While Now < bis
        Throw New Exception("no new PDF in " & PdfOrdner)
    End Function

    ''' <summary>Brightness 0..255 of a pixel laid on white paper.</summary>
    Private Function Hell(ByVal bild As Bitmap, ByVal x As Double, ByVal y As Double) As Integer
        Dim c = bild.GetPixel(CInt(x), CInt(y))
        ' The pixel's grey average is mixed with white by its alpha. Opaque black gives 255 -
        ' 255*255\255 = 0, fully transparent gives 255, and black at alpha 128 gives 255 -
        ' 128*255\255 = 127. The * binds tighter than \, so the product is divided only once.
        Return 255 - c.A * (255 - (CInt(c.R) + c.G + c.B) \ 3) \ 255
    End Function

    ''' <summary>
    ''' One character per cell of the sheet (row by row, 2 x 5 for the current settings): X where
    ''' the test finds what it asks for, a dot where not.
    ''' </summary>
    Private Function Zellen(ByVal bild As Bitmap, ByVal dpi As Single, ByVal test As Func(Of Double, Double, Double, Boolean)) As String
        Dim s = WelnoVio.My.MySettings.Default
        ' mm is pixels per millimetre. At 50 dpi it is 50 / 25.4 ≈ 1.969.
        Dim mm As Double = dpi / 25.4
        Dim ergebnis As String = ""
        ' The grid is always 5 rows by 2 columns. The outer loop runs over rows, so the character
        ' for row i and column j sits at index 2*i + j.
        For i As Integer = 0 To 4
            For j As Integer = 0 To 1
                ' x0 and y0 are the card's top-left corner in pixels. With template 1 (left 15,
                ' top 9, gaps 10 and 2, card 85 x 54), row 4 and column 1 give x = 15 + 95 = 110
                ' mm ≈ 216.5 px and y = 9 + 4*56 = 233 mm ≈ 458.7 px at 50 dpi.
                ergebnis &= If(test((s.SeiteRandLinks + j * (s.Breite + s.SeiteAbstandRechts)) * mm, (s.SeiteRandOben + i * (s.Höhe + s.SeiteAbstandUnten)) * mm, mm), "X", ".")
            Next
        Next
        Return ergebnis
    End Function

    ''' <summary>A card in a cell: dark ink inside it, away from the cut marks at its corners.</summary>
    Private Function Belegung(ByVal bild As Bitmap, Optional ByVal dpi As Single = 50) As String
        Dim s = WelnoVio.My.MySettings.Default
        Return Zellen(bild, dpi, Function(x0, y0, mm)
                                Dim dunkel As Integer = 0
                                ' Staying 2.5 mm inside every edge keeps the cut marks at the
                                ' corners out of the count. The loops step one pixel at a time.
                                For x = x0 + 2.5 * mm To x0 + (s.Breite - 2.5) * mm
                                    For y = y0 + 2.5 * mm To y0 + (s.Höhe - 2.5) * mm
                                        If Hell(bild, x, y) < 100 Then dunkel += 1
                                    Next
                                Next
                                ' A cell counts as printed only with more than 20 pixels darker
                                ' than 100, so stray specks are ignored.
                                Return dunkel > 20
                            End Function)
    End Function

    ''' <summary>The cut mark at a card's top left corner: its arm that reaches left of the card.</summary>
    Private Function Schnittmarken(ByVal bild As Bitmap, Optional ByVal dpi As Single = 50) As String
        Return Zellen(bild, dpi, Function(x0, y0, mm)
                                Dim hellste As Integer = 255
                                ' Three pixel rows around the card's top edge are sampled 1.5 mm
                                ' left of the card, where only the arm of a cut mark reaches. The
                                ' darkest of the three has to be below 160.
                                For y = y0 - 1 To y0 + 1
                                    hellste = Math.Min(hellste, Hell(bild, x0 - 1.5 * mm, y))
                                Next
                                Return hellste < 160
                            End Function)
    End Function

    ''' <summary>The shareware mark: light grey ink (a faint black) on the card.</summary>
    Private Function Hinweise(ByVal bild As Bitmap, Optional ByVal dpi As Single = 50) As String
        Dim s = WelnoVio.My.MySettings.Default
        Return Zellen(bild, dpi, Function(x0, y0, mm)
                                Dim grau As Integer = 0
                                ' The border kept clear here is only 0.5 mm, so the mark is
                                ' searched across almost the whole card.
                                For x = x0 + 0.5 * mm To x0 + (s.Breite - 0.5) * mm
                                    For y = y0 + 0.5 * mm To y0 + (s.Höhe - 0.5) * mm
                                        Dim h = Hell(bild, x, y)
                                        ' Only very light grey between 230 and 249 counts. This
                                        ' excludes white paper at 250 and above and the darker
                                        ' card print below 230. More than 100 such pixels are
                                        ' needed.
                                        If h >= 230 AndAlso h < 250 Then grau += 1
                                    Next
                                Next
                                Return grau > 100
                            End Function)
    End Function
End Class
