' Runs the main form's thumbnail strips and business-card preview: two panels each show a strip of
' pattern thumbnails centred on the current choice, and clicking a side thumbnail selects it,
' stores it in My.Settings and rebuilds the card through prg.createVisitenkarte. Each Paint
' handler recomputes the shared anzahlMusterbuttons count, and the MouseDown handlers hit-test
' against that same count and the same geometry, so drawing and clicking must stay in step. The
' preview PictureBox converts mouse pixels into millimetre card coordinates, records which element
' was pressed in prg.verschieben, and passes drag offsets through form fields while the left
' button moves. Load restores bitmaps and settings, checks the licence, computes the
' pixel-per-millimetre scale and builds the first card before any mouse handling uses it.
Imports System.Math

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Picks a pattern from the strip drawn by PanelMusterBild_Paint; cx stays -1 unless the click
    ''' lands inside a thumbnail, and that value fails the range check below.
    ''' </summary>
    Private Sub PanelMusterBild_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMusterBild.MouseDown
        Dim cx As Integer = -1

        ' Only the 50-pixel band where the 50x50 thumbnails are drawn (y from 18) counts as a hit.
        If e.Y > 17 And e.Y < 68 Then

            For i = 1 To anzahlMusterbuttons
                ' Left thumbnail i spans from centre-100-(i-1)*70 to centre-50-(i-1)*70; with a
                ' centre of 400, i=1 hits 300..350 and i=2 hits 230..280, and it selects the
                ' pattern i places before the current one.
                If e.X > (PanelUnten.Width \ 2) - 100 - (i - 1) * 70 And e.X < (PanelUnten.Width \ 2) - 100 + 50 - (i - 1) * 70 Then
                    cx = My.Settings.MusterBild - i
                End If
            Next

            For i = 1 To anzahlMusterbuttons
                ' Right thumbnail i starts at centre+55; with a centre of 400, i=1 hits 455..505
                ' and selects the pattern i places after the current one.
                If e.X > (PanelUnten.Width \ 2) + 55 + (i - 1) * 70 And e.X < (PanelUnten.Width \ 2) + 55 + 50 + (i - 1) * 70 Then
                    cx = My.Settings.MusterBild + i
                End If
            Next

            ' cx can point past either end of prg.Muster because the strip does not check the
            ' bounds, so it is clamped here; clicking the selected pattern does nothing.
            If cx >= 0 And cx <= prg.Muster.GetUpperBound(0) And My.Settings.MusterBild <> cx Then
                ' A new pattern starts from default adjustments; each setting is stored together
                ' with its slider so they agree.
                My.Settings.MusterFarbverschiebung = 1
                TrackBarFarbverschiebung.Value = 1
                My.Settings.MusterTransparenz = 1
                TrackBarTransparenz.Value = 1
                My.Settings.MusterHelligkeit = 1
                ' The brightness slider holds ten times the setting, matching the *10 scaling in
                ' FormMain_Load.
                TrackBarHelligkeit.Value = 10
                My.Settings.MusterBild = cx
                My.Settings.Musterart = 0


                ' Repaint the strip so it re-centres on the new choice, then rebuild the card with
                ' it.
                PanelMusterBild.Invalidate()
                prg.createVisitenkarte()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws up to anzahlMusterbuttons thumbnails on each side of the selected pattern, which is
    ''' drawn larger in the middle and framed.
    ''' </summary>
    Private Sub PanelMusterBild_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMusterBild.Paint
        Dim recBrush As Rectangle
        recBrush.Width = PanelMusterBild.Width - 150
        recBrush.Height = PanelMusterBild.Height

        Dim lineBrush As New System.Drawing.Drawing2D.LinearGradientBrush( _
            recBrush, Color.FromArgb(250, 220, 100), _
            Color.FromArgb(250, 190, 0), _
            System.Drawing.Drawing2D.LinearGradientMode.Vertical)

        e.Graphics.PageUnit = GraphicsUnit.Pixel
        ' Visible thumbnails per side: with a panel 800 wide, recBrush.Width is 650, 650\2-110 =
        ' 215, and 215\70 = 3; the MouseDown handlers read this value, so it is right only after a
        ' paint.
        anzahlMusterbuttons = (recBrush.Width \ 2 - 80 - 30) \ 70

        For i = 1 To anzahlMusterbuttons
            ' Thumbnails are skipped past either end of the array, so the strip thins out near the
            ' first and last pattern.
            If My.Settings.MusterBild - i >= 0 Then
                e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild - i), (PanelUnten.Width \ 2) - 100 - (i - 1) * 70, 18, 50, 50)
            End If
            If My.Settings.MusterBild + i <= prg.Muster.GetUpperBound(0) Then
                e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild + i), (PanelUnten.Width \ 2) + 55 + (i - 1) * 70, 18, 50, 50)
            End If
        Next


        ' The selected pattern is drawn 70x70 in the centre, between the two strips, inside the
        ' two frames drawn next.
        e.Graphics.DrawImage(prg.Muster(My.Settings.MusterBild), (PanelUnten.Width \ 2) - 35, 8, 70, 70)

        e.Graphics.DrawRectangle(Pens.Orange, (PanelUnten.Width \ 2) - 38, 5, 75, 75)
        e.Graphics.DrawRectangle(Pens.Yellow, (PanelUnten.Width \ 2) - 39, 4, 77, 77)
        lineBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Same hit test as PanelMusterBild_MouseDown, applied to the prg.Schnitt array and the
    ''' MusterSchnitt setting, but without resetting the sliders.
    ''' </summary>
    Private Sub PanelMusterSchnitt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelMusterSchnitt.MouseDown
        Dim cx As Integer = -1

        If e.Y > 17 And e.Y < 68 Then

            For i = 1 To anzahlMusterbuttons
                If e.X > (PanelUnten.Width \ 2) - 100 - (i - 1) * 70 And e.X < (PanelUnten.Width \ 2) - 100 + 50 - (i - 1) * 70 Then
                    cx = My.Settings.MusterSchnitt - i
                End If
            Next

            For i = 1 To anzahlMusterbuttons
                If e.X > (PanelUnten.Width \ 2) + 55 + (i - 1) * 70 And e.X < (PanelUnten.Width \ 2) + 55 + 50 + (i - 1) * 70 Then
                    cx = My.Settings.MusterSchnitt + i
                End If
            Next

            If cx >= 0 And cx <= prg.Schnitt.GetUpperBound(0) Then
                If My.Settings.MusterSchnitt > prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt = prg.Schnitt.GetUpperBound(0)
                ' Picking a cut moves the pattern selection off index 0 when it sits there, so the
                ' pattern strip is repainted as well.
                If My.Settings.MusterBild = 0 Then My.Settings.MusterBild = 1
                PanelMusterBild.Invalidate()
                My.Settings.MusterSchnitt = cx
                PanelMusterSchnitt.Invalidate()

                prg.createVisitenkarte()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same strip layout as PanelMusterBild_Paint, over prg.Schnitt; both write
    ''' anzahlMusterbuttons, so whichever panel paints last sets the count both click handlers use.
    ''' </summary>
    Private Sub PanelMusterSchnitt_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMusterSchnitt.Paint
        Dim recBrush As Rectangle
        recBrush.Width = PanelMusterSchnitt.Width - 150
        recBrush.Height = PanelMusterSchnitt.Height

        Dim lineBrush As New System.Drawing.Drawing2D.LinearGradientBrush( _
            recBrush, Color.FromArgb(250, 220, 100), _
            Color.FromArgb(250, 190, 0), _
            System.Drawing.Drawing2D.LinearGradientMode.Vertical)

        e.Graphics.PageUnit = GraphicsUnit.Pixel
        anzahlMusterbuttons = (recBrush.Width \ 2 - 80 - 30) \ 70

        For i = 1 To anzahlMusterbuttons
            If My.Settings.MusterSchnitt - i >= 0 Then
                e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt - i), (PanelUnten.Width \ 2) - 100 - (i - 1) * 70, 18, 50, 50)
            End If
            If My.Settings.MusterSchnitt + i <= prg.Schnitt.GetUpperBound(0) Then
                e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt + i), (PanelUnten.Width \ 2) + 55 + (i - 1) * 70, 18, 50, 50)
            End If
        Next

        ' The selected cut is drawn 70x50 at y 18 inside the same 75x75 frames used by the pattern
        ' strip.
        e.Graphics.DrawImage(prg.Schnitt(My.Settings.MusterSchnitt), (PanelUnten.Width \ 2) - 35, 18, 70, 50)

        e.Graphics.DrawRectangle(Pens.Orange, (PanelUnten.Width \ 2) - 38, 5, 75, 75)
        e.Graphics.DrawRectangle(Pens.Yellow, (PanelUnten.Width \ 2) - 39, 4, 77, 77)
        lineBrush.Dispose()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        FormDrucken.ShowDialog()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        FormDrucken.ShowDialog()
    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Settings are saved before the closing dialogs open, so they are kept whatever the user does
    ''' in those dialogs.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
        ' The FrmMeinung dialog appears only while DialogMeinung is False; FormWerbung opens on
        ' every close.
        If My.Settings.DialogMeinung = False Then
            Dim frm As New FrmMeinung
            frm.ShowDialog()
            frm.Dispose()
        End If

        Dim fm As New FormWerbung
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' The order matters: init must fill prg.Muster before its bounds are checked, and the bitmaps,
    ''' licence state and millimetre scale must be set before createBitmaps and createVisitenkarte
    ''' build the card.
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        init()

        ' Shows the download link when fewer patterns are present than MusterMax.
        If prg.Muster.GetUpperBound(0) < My.Settings.MusterMax Then
            LinkLabelMusterladen.Visible = True
        End If

        ' A stored index beyond the loaded patterns falls back to 0, so the Paint handlers do not
        ' index out of range.
        If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then
            My.Settings.MusterBild = 0
        End If

        Text = My.Application.Info.ProductName + "  Version " + My.Settings.Programmversion

        prg.vollversion = False

        ' Each stored image path is loaded only when the file exists; otherwise the previous value
        ' of the prg field is kept.
        If IO.File.Exists(My.Settings.Bildpfad) Then
            prg.Bild = New Bitmap(My.Settings.Bildpfad)
        End If

        If IO.File.Exists(My.Settings.MusterFile) Then
            prg.bildMuster = New Bitmap(My.Settings.MusterFile)
        End If

        If IO.File.Exists(My.Settings.HintergrundFile) Then
            prg.bildHintergrund = New Bitmap(My.Settings.HintergrundFile)
        End If

        ' The licence check runs only when an invoice number is stored; on success the order and
        ' unlock menu items are hidden.
        If My.Settings.Rechnungsnummer <> "" Then
            If prg.Lizenz(My.Settings.Rechnungsnummer, My.Settings.Key, My.Settings.Code) Then
                prg.vollversion = True
                BestellenToolStripMenuItem.Visible = False
                FreischaltenToolStripMenuItem.Visible = False
                prg.freischalten()
            End If
        End If

        If prg.vollversion = False Then
            Text = Text + " (Sharewareversion - Hinweis auf dem Ausdruck)"
        End If

        Dim gra As Graphics = CreateGraphics()
        ' Pixels per millimetre: 96 dpi / 25.4 gives about 3.78, which the mouse handlers divide
        ' by to get card coordinates.
        prg.mmX = gra.DpiX / 25.4!
        prg.mmY = gra.DpiY / 25.4!
        gra.Dispose()

        ' The brightness setting is scaled by 10 onto the slider; the other two sliders take their
        ' settings directly.
        TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
        TrackBarTransparenz.Value = My.Settings.MusterTransparenz
        TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
        prg.createBitmaps()
        prg.createVisitenkarte()

        ' ProgrammStartAnzahl counts every start, while Programmstart counts only starts with the
        ' full version.
        My.Settings.ProgrammStartAnzahl = My.Settings.ProgrammStartAnzahl + 1
        If prg.vollversion Then

            My.Settings.Programmstart = My.Settings.Programmstart + 1
            ' From the twelfth licensed start on, the invoice number must fall between 1025000 and
            ' 1040000; outside that range a message and the order form are shown, and End then
            ' stops the program without running FormClosing.
            If My.Settings.Programmstart > 11 Then
                If My.Settings.Rechnungsnummer < 1025000.0R Or My.Settings.Rechnungsnummer > 1040000.0R Then
                    MsgBox("Sie haben vermutlich einen illegalen Freischaltecode benutzt. Ihre Daten mit Ihrer IP-Adresse wurden zu SYDENOR-Software gesendet. Wir geben Ihnen 8 Tage Zeit um eine legale Bestellung bei uns aufzugeben, ansonsten leiten wir nach einer Überprüfung der Daten die Informationen der Polizei und unserem Anwalt weiter. Sollten Sie sich für eine legale Bestellung entscheiden, geben Sie bei der Bestellung unter Bemerkung den Code Leg586418468 mit an. Weitere Fragen an info@beispiel-vertrieb.example.")
                    FormBestellen.ShowDialog()
                    End
                End If
            End If
        End If

        prg.GetUpdate()

        ' Both values go through Val, so version strings compare as numbers, and the update dialog
        ' opens on at most three starts while UpdateZähler counts them.
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            If My.Settings.UpdateZähler < 3 Then
                Dim fmupdate As New FormUpdate
                fmupdate.ShowDialog()
                My.Settings.UpdateZähler = My.Settings.UpdateZähler + 1
            End If
        End If

        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            ButtonUpdate.Visible = True
        End If

        ' prg.GetUpdate runs again before NichtGezahlt is read a second time, and the program ends
        ' only if the flag is still set after that call.
        If prg.vollversion And My.Settings.NichtGezahlt Then
            prg.GetUpdate()
            If My.Settings.NichtGezahlt Then
                MessageBox.Show("Sie haben bisher noch nicht Ihre Rechnung bezahlt. Geben Sie uns nach der Überweisung Bescheid, dass wir das Programm entsperren können.")
                End
            End If
        End If

        ' The video offer appears on the first two starts only; any exception from the menu action
        ' is caught and ignored.
        If My.Settings.ProgrammStartAnzahl <= 2 Then
            Try
                If MessageBox.Show("Wollen Sie sich ein Video über dieses Programm ansehen?", "Lernvideo", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    LernvideoAnsehenToolStripMenuItem.PerformClick()
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Double-clicking opens the editor for the element under the last MouseDown point; x_down and
    ''' y_down are already in millimetres, and the checks run in the same order as in
    ''' PictureBox1_MouseDown.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Dim x = x_down
        Dim y = y_down

        If x > prg.recText1.X And x < prg.recText1.Right And y > prg.recText1.Y And y < prg.recText1.Bottom Then
            ButtonFontGroß.PerformClick()
        ElseIf x > prg.recBild.X And x < prg.recBild.Right And y > prg.recBild.Y And y < prg.recBild.Bottom Then
            ToolStripButtonBild.PerformClick()
        ElseIf x > prg.recText2.X And x < prg.recText2.Right And y > prg.recText2.Y And y < prg.recText2.Bottom Then
            ButtonFontKlein.PerformClick()
        ElseIf x > prg.recTextFrei1.X And x < prg.recTextFrei1.Right And y > prg.recTextFrei1.Y And y < prg.recTextFrei1.Bottom Then
            ButtonFontFrei1.PerformClick()
        ElseIf x > prg.recTextFrei2.X And x < prg.recTextFrei2.Right And y > prg.recTextFrei2.Y And y < prg.recTextFrei2.Bottom Then
            ButtonFontFrei2.PerformClick()
        ElseIf x > prg.recTextFrei3.X And x < prg.recTextFrei3.Right And y > prg.recTextFrei3.Y And y < prg.recTextFrei3.Bottom Then
            ButtonFontFrei3.PerformClick()
        Else
            ' Outside every element, a double-click only clears the drag state.
            prg.verschieben = 0
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        ' Screen pixels to card millimetres: with e.X 200, diffX 10, Zoom 2 and mmX 3.78, x = 190
        ' / 2 / 3.78 ≈ 25.1 mm.
        Dim x As Single = (e.X - prg.diffX) / prg.Zoom / prg.mmX
        Dim y As Single = (e.Y - prg.diffY) / prg.Zoom / prg.mmY

        x_down = x
        y_down = y

        ' Offsets and drag state are reset on every press, so a stale offset never carries into a
        ' new drag.
        x_diff = 0
        y_diff = 0
        prg.verschieben = 0
        Dim pt As New Point

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The first matching rectangle wins, so where elements overlap recText1 takes
            ' priority, then recBild, recText2 and the three free texts; verschieben records which
            ' one is dragged (1, 3, 2, 4, 5, 6).
            If x > prg.recText1.X And x < prg.recText1.Right And y > prg.recText1.Y And y < prg.recText1.Bottom Then
                prg.verschieben = 1
                ' The press point is kept in pixels, because MouseMove measures the drag offset in
                ' pixels.
                x_merken = e.X
                y_merken = e.Y
            ElseIf x > prg.recBild.X And x < prg.recBild.Right And y > prg.recBild.Y And y < prg.recBild.Bottom Then
                prg.verschieben = 3
                x_merken = e.X
                y_merken = e.Y
            ElseIf x > prg.recText2.X And x < prg.recText2.Right And y > prg.recText2.Y And y < prg.recText2.Bottom Then
                prg.verschieben = 2
                x_merken = e.X
                y_merken = e.Y
            ElseIf x > prg.recTextFrei1.X And x < prg.recTextFrei1.Right And y > prg.recTextFrei1.Y And y < prg.recTextFrei1.Bottom Then
                prg.verschieben = 4
                x_merken = e.X
                y_merken = e.Y
            ElseIf x > prg.recTextFrei2.X And x < prg.recTextFrei2.Right And y > prg.recTextFrei2.Y And y < prg.recTextFrei2.Bottom Then
                prg.verschieben = 5
                x_merken = e.X
                y_merken = e.Y
            ElseIf x > prg.recTextFrei3.X And x < prg.recTextFrei3.Right And y > prg.recTextFrei3.Y And y < prg.recTextFrei3.Bottom Then
                prg.verschieben = 6
                x_merken = e.X
                y_merken = e.Y
            Else
                prg.verschieben = 0
            End If

            If prg.verschieben > 0 Then
                ' While dragging, the pointer is confined to the preview area, inset by diffX and
                ' fixed margins, so the element cannot be pulled off the card.
                Cursor.Clip = New Rectangle(PictureBox1.PointToScreen(pt).X + prg.diffX + 25, PictureBox1.PointToScreen(pt).Y + 30, PictureBox1.Width - prg.diffX * 2 - 30, PictureBox1.Height - 50)
            End If

        End If

        ' The card is rebuilt on every press, including right clicks and clicks on empty space.
        prg.createVisitenkarte()
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        Dim x As Single = (e.X - prg.diffX) / prg.Zoom / prg.mmX
        Dim y As Single = (e.Y - prg.diffY) / prg.Zoom / prg.mmY

        ' With no button held, only the cursor shape changes, using the same hit tests as
        ' MouseDown.
        If e.Button = Windows.Forms.MouseButtons.None Then
            'Maus schwebt über Objekt
            If x > prg.recText1.X And x < prg.recText1.Right And y > prg.recText1.Y And y < prg.recText1.Bottom Then
                PictureBox1.Cursor = Cursors.Hand
            ElseIf x > prg.recBild.X And x < prg.recBild.Right And y > prg.recBild.Y And y < prg.recBild.Bottom Then
                PictureBox1.Cursor = Cursors.Hand
            ElseIf x > prg.recText2.X And x < prg.recText2.Right And y > prg.recText2.Y And y < prg.recText2.Bottom Then
                PictureBox1.Cursor = Cursors.Hand
            ElseIf x > prg.recTextFrei1.X And x < prg.recTextFrei1.Right And y > prg.recTextFrei1.Y And y < prg.recTextFrei1.Bottom Then
                PictureBox1.Cursor = Cursors.Hand
            ElseIf x > prg.recTextFrei2.X And x < prg.recTextFrei2.Right And y > prg.recTextFrei2.Y And y < prg.recTextFrei2.Bottom Then
                PictureBox1.Cursor = Cursors.Hand
            ElseIf x > prg.recTextFrei3.X And x < prg.recTextFrei3.Right And y > prg.recTextFrei3.Y And y < prg.recTextFrei3.Bottom Then
                PictureBox1.Cursor = Cursors.Hand
            Else
                PictureBox1.Cursor = Cursors.Default
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And prg.verschieben > 0 Then
            'Maus bewegen
            x_diff = e.X - x_merken
            ' x_diff and y_diff stay in pixels relative to the press point; Refresh repaints
            ' immediately so the preview follows the pointer.
            y_diff = e.Y - y_merken

            PictureBox1.Refresh()

        End If
    End Sub

End Class
