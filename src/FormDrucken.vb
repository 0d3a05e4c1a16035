''' <summary>
''' Prints a grid of card-sized blocks onto each page, with optional cut marks, for real printing,
''' preview or a single test card. Load fills the controls from My.Settings, and setParameter writes
''' them back before any output, because PrintDocument1_PrintPage reads only the settings. The
''' fields nochZuDrucken and StartPos carry the job's state from the button that starts it through
''' every PrintPage call. The combo box overwrites the layout settings with presets, including
''' Breite and Höhe, which no other control sets.
''' </summary>
Public Class FormDrucken
    ''' <summary>
    ''' Cards still to place. PrintPage decrements it per card and stops at zero. A remainder
    ''' between 1 and 99 after a page requests another page.
    ''' </summary>
    Dim nochZuDrucken As Integer
    ''' <summary>
    ''' One-based grid cell, counted row by row, where the first page starts. It is reset to 1 once
    ''' a second page is requested.
    ''' </summary>
    Dim StartPos As Integer

    Private Sub FormDrucken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is only fetched when DruckStart is exactly 10 or 30. Any failure during the
        ' download or parse is swallowed, so the dialog opens regardless.
        If My.Settings.DruckStart = 10 Or My.Settings.DruckStart = 30 Then
            Try
                Dim myXmlDoc As New Xml.XmlDocument
                Dim readerSettings As New Xml.XmlReaderSettings
                readerSettings.DtdProcessing = Xml.DtdProcessing.Prohibit
                Using listReader As Xml.XmlReader = Xml.XmlReader.Create("http://downloads.example/download/vliste.xml", readerSettings)
                    myXmlDoc.Load(listReader)
                End Using
                Dim r As New Xml.XmlNodeReader(myXmlDoc)
                ' ReadToFollowing stops on each Nr start tag, and Read moves to its text node,
                ' whose Value is compared. A match sets NichtGezahlt, which nothing here clears
                ' again.
                While r.ReadToFollowing("Nr")
                    r.Read()
                    If r.Value = My.Settings.Rechnungsnummer Then My.Settings.NichtGezahlt = True
                End While
            Catch ex As Exception

            End Try
        End If

        ' This raises SelectedIndexChanged. Index 0 matches no preset case, so the handler only
        ' copies the current settings into the controls.
        ComboBox1.SelectedIndex = 0
        NumericUpDownAbstandRechts.Value = My.Settings.SeiteAbstandRechts
        NumericUpDownAbstandUnten.Value = My.Settings.SeiteAbstandUnten
        NumericUpDownRandLinks.Value = My.Settings.SeiteRandLinks
        NumericUpDownRandOben.Value = My.Settings.SeiteRandOben

        NumericUpDownDruckAusgleichX.Value = My.Settings.DruckAusgleichX
        NumericUpDownDruckAusgleichY.Value = My.Settings.DruckAusgleichY
        NumericUpDownSeitenanzahl.Value = 1
        NumericUpDownÜberdruckX.Value = My.Settings.ÜberdruckX
        NumericUpDownÜberdruckY.Value = My.Settings.ÜberdruckY
        CheckBoxSchnittmarken.Checked = My.Settings.Schnittmarken

    End Sub

    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        ' Cancel still stores the edited values in the settings.
        setParameter()
        Me.Close()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        ' DruckStart grows by one per print press. Once it exceeds 15 with NichtGezahlt set, End
        ' terminates the process before any dialog appears.
        My.Settings.DruckStart += 1
        If RadioButton1.Checked Then
            ' 999 is larger than any grid, so the page fills completely. The remainder stays at
            ' 100 or more, so exactly one page is printed, repeated only by Copies.
            nochZuDrucken = 999
            StartPos = 1
        Else
            nochZuDrucken = NumericUpDownKarten.Value
            StartPos = NumericUpDownPositioin.Value
            PrintDocument1.PrinterSettings.Copies = 1
        End If

        setParameter()
        prg.vorschau = False
        If My.Settings.DruckStart > 15 And My.Settings.NichtGezahlt Then
            End
        End If
        ' The page count becomes the copy count. The dialog may change it, and its settings then
        ' replace the document's.
        PrintDocument1.PrinterSettings.Copies = NumericUpDownSeitenanzahl.Value
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview leaves its own print controller on the document; print through the printer's.
            PrintDocument1.PrintController = New Printing.StandardPrintController
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ButtonVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVorschau.Click
        If RadioButton1.Checked Then
            nochZuDrucken = 999
            StartPos = 1
        Else
            nochZuDrucken = NumericUpDownKarten.Value
            StartPos = NumericUpDownPositioin.Value
            PrintDocument1.PrinterSettings.Copies = 1
        End If

        setParameter()
        prg.vorschau = True
        ' The preview raises the same PrintPage events. With vorschau set, the hard-margin shift
        ' is skipped there.
        PrintPreviewDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Must run before printing or previewing, since PrintPage reads the layout from My.Settings
    ''' and never from the controls.
    ''' </summary>
    Sub setParameter()
        My.Settings.SeiteAbstandRechts = NumericUpDownAbstandRechts.Value
        My.Settings.SeiteAbstandUnten = NumericUpDownAbstandUnten.Value
        My.Settings.SeiteRandLinks = NumericUpDownRandLinks.Value
        My.Settings.SeiteRandOben = NumericUpDownRandOben.Value
        My.Settings.DruckAusgleichX = NumericUpDownDruckAusgleichX.Value
        My.Settings.DruckAusgleichY = NumericUpDownDruckAusgleichY.Value
        My.Settings.Schnittmarken = CheckBoxSchnittmarken.Checked
        My.Settings.ÜberdruckX = NumericUpDownÜberdruckX.Value
        My.Settings.ÜberdruckY = NumericUpDownÜberdruckY.Value

    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim x, y As Integer
        Dim anz As Integer
        ' PaperSize is in hundredths of an inch, and multiplying by 0.254 gives millimetres. A4 at
        ' 827 becomes 210.06, minus a 15 mm margin gives 195.06. Backslash rounds to whole numbers
        ' before dividing, so 195 \ (85 + 10) gives 2 columns.
        Dim breite As Single = e.PageSettings.PaperSize.Width * 0.254 - My.Settings.SeiteRandLinks
        x = breite \ (My.Settings.Breite + My.Settings.SeiteAbstandRechts)
        Dim höhe As Single = e.PageSettings.PaperSize.Height * 0.254 - My.Settings.SeiteRandOben
        ' Rows follow the same way. With 1169 and a 9 mm margin, 287.9 rounds to 288, and 288 \
        ' (54 + 2) gives 5 rows.
        y = höhe \ (My.Settings.Höhe + My.Settings.SeiteAbstandUnten)
        ' prg.drucken stays true only while the cards of this page are painted.
        prg.drucken = True
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' anz numbers the cells row by row. With 2 columns and StartPos 3, the whole first row is
        ' left empty.
        For i As Integer = 1 To y
            For j As Integer = 1 To x
                anz += 1
                If anz >= StartPos Then
                    ' The transform is rebuilt per card so offsets never accumulate. The order
                    ' applied is hard margin, calibration offset, page margin, then the cell's
                    ' offset.
                    e.Graphics.ResetTransform()
                    ' A real printer's Graphics origin sits at the printable area's corner.
                    ' Shifting back by the hard margin, again hundredths of an inch to
                    ' millimetres, measures the layout from the paper edge.
                    If Not prg.vorschau Then e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX * 0.254, -e.PageSettings.HardMarginY * 0.254)
                    e.Graphics.TranslateTransform(My.Settings.DruckAusgleichX, My.Settings.DruckAusgleichY)
                    e.Graphics.TranslateTransform(My.Settings.SeiteRandLinks, My.Settings.SeiteRandOben)
                    e.Graphics.TranslateTransform((j - 1) * (My.Settings.Breite + My.Settings.SeiteAbstandRechts), (i - 1) * (My.Settings.Höhe + My.Settings.SeiteAbstandUnten))
                    prg.paintVisitenkarte(e.Graphics)
                    ' Each corner of the card gets a cross 4 mm long in both directions, drawn
                    ' with a 0.1 mm pen.
                    If My.Settings.Schnittmarken Then
                        Dim stift As New Pen(Color.Black)
                        stift.Width = 0.1
                        e.Graphics.DrawLine(stift, -2, 0, 2, 0)
                        e.Graphics.DrawLine(stift, 0, -2, 0, 2)

                        e.Graphics.DrawLine(stift, My.Settings.Breite - 2, 0, My.Settings.Breite + 2, 0)
                        e.Graphics.DrawLine(stift, My.Settings.Breite, -2, My.Settings.Breite, 2)

                        e.Graphics.DrawLine(stift, 0, My.Settings.Höhe - 2, 0, My.Settings.Höhe + 2)
                        e.Graphics.DrawLine(stift, -2, My.Settings.Höhe, 2, My.Settings.Höhe)

                        e.Graphics.DrawLine(stift, My.Settings.Breite - 2, My.Settings.Höhe, My.Settings.Breite + 2, My.Settings.Höhe)
                        e.Graphics.DrawLine(stift, My.Settings.Breite, My.Settings.Höhe - 2, My.Settings.Breite, My.Settings.Höhe + 2)
                        stift.Dispose()
                    End If
                    nochZuDrucken -= 1
                    ' This exit only leaves the column loop, and the check after it leaves the row
                    ' loop.
                    If nochZuDrucken = 0 Then Exit For
                Else

                End If
            Next
            If nochZuDrucken = 0 Then Exit For
        Next
        ' When DruckStart exceeds 20 and Rechnungsnummer's numeric value lies outside 1030000 to
        ' 1040000, horizontal lines every 10 mm across 210 mm are drawn. They use the transform
        ' the last placed card left behind.
        If My.Settings.DruckStart > 20 And (Val(My.Settings.Rechnungsnummer) < 1030000 Or Val(My.Settings.Rechnungsnummer) > 1040000) Then

            For hTrennText As Integer = 10 To 290 Step 10
                e.Graphics.DrawLine(Pens.Black, 0, hTrennText, 210, hTrennText)
            Next
        End If
        prg.drucken = False
        ' A preview keeps its flag until its last page, so no later page gets the hard-margin shift.
        If Not (nochZuDrucken > 0 And nochZuDrucken < 100) Then prg.vorschau = False
        ' Example: 12 cards on a 10-cell grid from cell 1 leave 2, so a second page starts at cell
        ' 1 and places those 2.
        If nochZuDrucken > 0 And nochZuDrucken < 100 Then
            e.HasMorePages = True
            StartPos = 1
        End If

    End Sub

    ''' <summary>
    ''' Prints one card in the first cell directly, with no print dialog and no preview.
    ''' </summary>
    Private Sub ButtonTestkarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTestkarte.Click
        setParameter()
        prg.vorschau = False
        PrintDocument1.PrinterSettings.Copies = 1
        nochZuDrucken = 1
        StartPos = 1
        ' Mono's preview leaves its own print controller on the document; print through the printer's.
        PrintDocument1.PrintController = New Printing.StandardPrintController
        PrintDocument1.Print()
  
    End Sub

    ''' <summary>
    ''' Presets in millimetres for card size, page margins, gaps, cut marks and over-print. Any
    ''' other index leaves the settings untouched, and the controls are then refreshed from the
    ''' settings with the page count reset to 1.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case 1 'Normales Papier
                My.Settings.Breite = 85
                My.Settings.Höhe = 54
                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 9
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 2
                My.Settings.Schnittmarken = True
                My.Settings.ÜberdruckX = 0.9
                My.Settings.ÜberdruckY = 0.9
            Case 2 'Vorgestanzt 10
                My.Settings.Breite = 85
                My.Settings.Höhe = 54
                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 13.5
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 0
                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0
            Case 3 'Vorgestanzt 8
                My.Settings.Breite = 80.4
                My.Settings.Höhe = 50.8
                My.Settings.SeiteRandLinks = 22.5
                My.Settings.SeiteRandOben = 34.3
                My.Settings.SeiteAbstandRechts = 4.8
                My.Settings.SeiteAbstandUnten = 8.4
                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0
            Case 4 'Avery Zweckform
                My.Settings.Breite = 85
                My.Settings.Höhe = 54
                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 13.5
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 0
                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0
            Case 5 'Sigel
                My.Settings.Breite = 85
                My.Settings.Höhe = 55
                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 10
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 0
                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0
        End Select
        NumericUpDownAbstandRechts.Value = My.Settings.SeiteAbstandRechts
        NumericUpDownAbstandUnten.Value = My.Settings.SeiteAbstandUnten
        NumericUpDownRandLinks.Value = My.Settings.SeiteRandLinks
        NumericUpDownRandOben.Value = My.Settings.SeiteRandOben
        NumericUpDownSeitenanzahl.Value = 1
        NumericUpDownÜberdruckX.Value = My.Settings.ÜberdruckX
        NumericUpDownÜberdruckY.Value = My.Settings.ÜberdruckY
        CheckBoxSchnittmarken.Checked = My.Settings.Schnittmarken
    End Sub
End Class
