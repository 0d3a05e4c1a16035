' Handles the card editor's mouse, paint, text-box, pattern-button and menu events on the main
' form. A drag on PictureBox1 is shared state: prg.verschieben holds the element code,
' x_merken/y_merken the start point and x_diff/y_diff the current offset. While that code is
' nonzero, Paint draws prg.bmpverschieben at the offset; MouseUp then turns the pixel delta into
' My.Settings positions, clamps them, clears the code and calls prg.createVisitenkarte. Typing
' only restarts TimerRefresh, and the pattern and cut buttons step indexes within array bounds,
' with TimerMuster repeating the step while a button is held.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D


Partial Public Class FormMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Ends a drag; nothing happens unless prg.verschieben is nonzero. Codes 1 to 6 choose which
  ''' saved X/Y pair receives the move, and any other nonzero code only clears the drag and
  ''' rebuilds.
  ''' </summary>
  Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp

    If prg.verschieben > 0 Then

      My.Settings.Autoausrichtung = False

      Select Case prg.verschieben

        Case 1 ' Text normal
          ' The pixel delta is divided by the zoom and the per-axis mmX/mmY factor to get settings
          ' units, e.g. a 60-pixel move with Zoom 2 and mmX 3 adds 60 / 2 / 3 = 10.
          My.Settings.FontPositionX += (e.X - x_merken) / prg.Zoom / prg.mmX
          My.Settings.FontPositionY += (e.Y - y_merken) / prg.Zoom / prg.mmY

        Case 2 ' klein
          My.Settings.FontKleinPositionX += (e.X - x_merken) / prg.Zoom / prg.mmX
          My.Settings.FontKleinPositionY += (e.Y - y_merken) / prg.Zoom / prg.mmY

        Case 3 ' Bild
          My.Settings.BildPositionX += (e.X - x_merken) / prg.Zoom / prg.mmX
          My.Settings.BildPositionY += (e.Y - y_merken) / prg.Zoom / prg.mmY

        Case 4
          My.Settings.FontFrei1PositionX += (e.X - x_merken) / prg.Zoom / prg.mmX
          My.Settings.FontFrei1PositionY += (e.Y - y_merken) / prg.Zoom / prg.mmY

        Case 5
          My.Settings.FontFrei2PositionX += (e.X - x_merken) / prg.Zoom / prg.mmX
          My.Settings.FontFrei2PositionY += (e.Y - y_merken) / prg.Zoom / prg.mmY

        Case 6
          My.Settings.FontFrei3PositionX += (e.X - x_merken) / prg.Zoom / prg.mmX
          My.Settings.FontFrei3PositionY += (e.Y - y_merken) / prg.Zoom / prg.mmY


      End Select

      ' Cleared before the rebuild so that the next Paint no longer draws the floating drag image.
      prg.verschieben = 0

      ' Releases any cursor clipping rectangle, giving the mouse the whole screen again.
      Cursor.Clip = Nothing

      ' Only the three free text positions and the image position are clamped here, to 0..Breite-4
      ' and 0..Höhe-4, e.g. with Breite 85 an X of 90 becomes 81 and -5 becomes 0; the normal and
      ' small font positions keep whatever the drag produced.
      My.Settings.FontFrei1PositionX = Math.Max(0, My.Settings.FontFrei1PositionX)
      My.Settings.FontFrei1PositionX = Math.Min(My.Settings.Breite - 4, My.Settings.FontFrei1PositionX)
      My.Settings.FontFrei1PositionY = Math.Max(0, My.Settings.FontFrei1PositionY)
      My.Settings.FontFrei1PositionY = Math.Min(My.Settings.Höhe - 4, My.Settings.FontFrei1PositionY)

      My.Settings.FontFrei2PositionX = Math.Max(0, My.Settings.FontFrei2PositionX)
      My.Settings.FontFrei2PositionX = Math.Min(My.Settings.Breite - 4, My.Settings.FontFrei2PositionX)
      My.Settings.FontFrei2PositionY = Math.Max(0, My.Settings.FontFrei2PositionY)
      My.Settings.FontFrei2PositionY = Math.Min(My.Settings.Höhe - 4, My.Settings.FontFrei2PositionY)

      My.Settings.FontFrei3PositionX = Math.Max(0, My.Settings.FontFrei3PositionX)
      My.Settings.FontFrei3PositionX = Math.Min(My.Settings.Breite - 4, My.Settings.FontFrei3PositionX)
      My.Settings.FontFrei3PositionY = Math.Max(0, My.Settings.FontFrei3PositionY)
      My.Settings.FontFrei3PositionY = Math.Min(My.Settings.Höhe - 4, My.Settings.FontFrei3PositionY)

      My.Settings.BildPositionX = Math.Max(0, My.Settings.BildPositionX)
      My.Settings.BildPositionX = Math.Min(My.Settings.Breite - 4, My.Settings.BildPositionX)
      My.Settings.BildPositionY = Math.Max(0, My.Settings.BildPositionY)
      My.Settings.BildPositionY = Math.Min(My.Settings.Höhe - 4, My.Settings.BildPositionY)

      ' Rebuilds the card from the updated settings so the dropped element is drawn at its new
      ' place.
      prg.createVisitenkarte()

    End If
  End Sub

  ''' <summary>
  ''' Draws the card bitmap centred in the box, shifted 2 pixels up and left, with a black frame
  ''' whose height comes from BmpBack rather than BmpText. Nothing is drawn until BmpText exists.
  ''' </summary>
  Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

    If Not IsNothing(prg.BmpText) Then
      e.Graphics.DrawImage(prg.BmpText, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2)
      e.Graphics.DrawRectangle(Pens.Black, PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2, PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2, prg.BmpText.Width, prg.BmpBack.Height)
      ' The card's top-left corner is stored as the drag origin, e.g. box width 400 and bitmap
      ' width 300 give 200 - 150 - 2 = 48.
      prg.diffX = PictureBox1.Width \ 2 - prg.BmpText.Width \ 2 - 2
      prg.diffY = PictureBox1.Height \ 2 - prg.BmpText.Height \ 2 - 2

      ' From here the coordinates are in millimetres, which is why the pixel values diffX and
      ' x_diff are divided by mmX/mmY below.
      e.Graphics.PageUnit = GraphicsUnit.Millimeter

      ' Every moved element except the image is drawn at card origin plus drag offset. For code 3
      ' the saved image position, scaled by Zoom, is added as well.
      If prg.verschieben <> 3 And prg.verschieben > 0 Then
        e.Graphics.DrawImage(prg.bmpverschieben, prg.diffX / prg.mmX + x_diff / prg.mmX, prg.diffY / prg.mmY + y_diff / prg.mmY)
      ElseIf prg.verschieben = 3 Then
        e.Graphics.DrawImage(prg.bmpverschieben, prg.diffX / prg.mmX + x_diff / prg.mmX + My.Settings.BildPositionX * prg.Zoom, prg.diffY / prg.mmY + y_diff / prg.mmY + My.Settings.BildPositionY * prg.Zoom)
      End If

    End If
  End Sub

  ''' <summary>
  ''' Each focused edit restarts TimerRefresh, so the card is rebuilt once typing pauses rather than
  ''' on every key. The Focused check keeps text set from code, while the box lacks focus, from
  ''' starting a refresh. The same pattern repeats for every address field below.
  ''' </summary>
  Private Sub TextBoxFirma_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFirma.TextChanged
    If TextBoxFirma.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If
  End Sub

  Private Sub TextBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxName.TextChanged
    If TextBoxName.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If
  End Sub

  Private Sub TextBoxZusatz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxZusatz.TextChanged
    If TextBoxZusatz.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If
  End Sub

  Private Sub TextBoxStraße_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxStraße.TextChanged
    If TextBoxStraße.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If
  End Sub

  Private Sub TextBoxOrt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxOrt.TextChanged
    If TextBoxOrt.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If
  End Sub

  Private Sub TextBoxTelefon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTelefon.TextChanged
    If TextBoxTelefon.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If
  End Sub

  Private Sub TextBoxMobil_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMobil.TextChanged
    If TextBoxMobil.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If

  End Sub

  Private Sub TextBoxFax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFax.TextChanged
    If TextBoxFax.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If

  End Sub

  Private Sub TextBoxMail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMail.TextChanged
    If TextBoxMail.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If

  End Sub

  Private Sub TextBoxHomepage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxHomepage.TextChanged
    If TextBoxHomepage.Focused = True Then
      TimerRefresh.Stop()
      TimerRefresh.Start()
    End If

  End Sub

  ''' <summary>
  ''' The preview flag is set before ShowDialog, so it is already true while the preview dialog is
  ''' shown.
  ''' </summary>
  Private Sub ButtonVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVorschau.Click
    prg.vorschau = True
    FormDrucken.PrintPreviewDialog1.ShowDialog()
  End Sub

  Private Sub ButtonMusterVor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterVor.Click
    ' Steps forward only below the upper bound of prg.Muster. The second line pulls an index that
    ' is already too high back to the last entry. Picking a pattern this way also resets Musterart
    ' to 0.
    If My.Settings.MusterBild < prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild += 1
    If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = prg.Muster.GetUpperBound(0)

    My.Settings.Musterart = 0
    PanelMusterBild.Invalidate()
    prg.createVisitenkarte()
  End Sub

  Private Sub ButtonMusterZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterZurück.Click
    ' Mirror of the forward step, clamped at index 0.
    If My.Settings.MusterBild > 0 Then My.Settings.MusterBild -= 1
    If My.Settings.MusterBild < 0 Then My.Settings.MusterBild = 0

    My.Settings.Musterart = 0
    PanelMusterBild.Invalidate()
    prg.createVisitenkarte()
  End Sub

  ''' <summary>
  ''' Pressing a step button starts TimerMuster for auto-repeat, while Click still performs the
  ''' first step. MouseUp and MouseLeave on each of the four buttons stop it again.
  ''' </summary>
  Private Sub ButtonMusterVor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterVor.MouseDown
    TimerMuster.Start()
  End Sub

  ''' <summary>
  ''' Each tick repeats the step of whichever of the four buttons has focus, since pressing a button
  ''' gives it focus. Unlike the Click handlers, a tick neither resets Musterart nor raises
  ''' MusterBild from 0 when a cut is stepped.
  ''' </summary>
  Private Sub TimerMuster_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMuster.Tick
    If ButtonMusterVor.Focused Then
      If My.Settings.MusterBild < prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild += 1
      PanelMusterBild.Invalidate()

      prg.createVisitenkarte()
    ElseIf ButtonMusterZurück.Focused Then
      If My.Settings.MusterBild > 0 Then My.Settings.MusterBild -= 1
      PanelMusterBild.Invalidate()

      prg.createVisitenkarte()
    ElseIf ButtonSchnittVor.Focused Then
      If My.Settings.MusterSchnitt < prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt += 1
      PanelMusterSchnitt.Invalidate()

      prg.createVisitenkarte()
    ElseIf ButtonSchnittZurück.Focused Then
      If My.Settings.MusterSchnitt > 0 Then My.Settings.MusterSchnitt -= 1
      PanelMusterSchnitt.Invalidate()

      prg.createVisitenkarte()
    End If
  End Sub

  Private Sub ButtonMusterVor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMusterVor.MouseLeave
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonMusterVor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterVor.MouseUp
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonMusterZurück_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterZurück.MouseDown
    TimerMuster.Start()
  End Sub

  Private Sub ButtonMusterZurück_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMusterZurück.MouseLeave
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonMusterZurück_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonMusterZurück.MouseUp
    TimerMuster.Stop()
  End Sub

  Private Sub PanelUnten_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelUnten.Paint
    prg.paintGlastitel(e.Graphics, PanelUnten.Size, "")
  End Sub

  ''' <summary>
  ''' Has no Handles clause, so it runs only if wired up elsewhere.
  ''' </summary>
  Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    PanelMusterBild.Invalidate()
    prg.createVisitenkarte()
  End Sub

  Private Sub TrackBarHelligkeit_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarHelligkeit.Scroll
    ' The track bar value is scaled by a tenth, e.g. position 7 stores 0.7.
    My.Settings.MusterHelligkeit = TrackBarHelligkeit.Value / 10
    PanelMusterBild.Invalidate()
    prg.createVisitenkarte()

  End Sub

  Private Sub ButtonSchnittZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchnittZurück.Click
    If My.Settings.MusterSchnitt > 0 Then My.Settings.MusterSchnitt -= 1
    If My.Settings.MusterSchnitt < 0 Then My.Settings.MusterSchnitt = 0
    ' Also pulls an index above the array bound back to the last cut, even when stepping
    ' backwards.
    If My.Settings.MusterSchnitt > prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt = prg.Schnitt.GetUpperBound(0)

    ' Choosing a cut raises MusterBild from 0 to 1, so a cut is never combined with pattern index
    ' 0.
    If My.Settings.MusterBild = 0 Then My.Settings.MusterBild = 1

    PanelMusterBild.Invalidate()
    PanelMusterSchnitt.Invalidate()
    prg.createVisitenkarte()
  End Sub

  Private Sub ButtonSchnittVor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchnittVor.Click
    If My.Settings.MusterSchnitt < prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt += 1
    If My.Settings.MusterSchnitt > prg.Schnitt.GetUpperBound(0) Then My.Settings.MusterSchnitt = prg.Schnitt.GetUpperBound(0)

    If My.Settings.MusterBild = 0 Then My.Settings.MusterBild = 1

    PanelMusterBild.Invalidate()
    PanelMusterSchnitt.Invalidate()
    prg.createVisitenkarte()
  End Sub

  Private Sub ButtonSchnittZurück_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittZurück.MouseDown
    TimerMuster.Start()
  End Sub

  Private Sub ButtonSchnittVor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittVor.MouseDown
    TimerMuster.Start()
  End Sub


  Private Sub ButtonSchnittVor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSchnittVor.MouseLeave
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonSchnittVor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittVor.MouseUp
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonSchnittZurück_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSchnittZurück.MouseLeave
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonSchnittZurück_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSchnittZurück.MouseUp
    TimerMuster.Stop()
  End Sub

  Private Sub ButtonBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBestellen.Click
    FormBestellen.ShowDialog()
  End Sub

  Private Sub TrackBarTransparenz_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarTransparenz.Scroll
    ' The track bar value is stored unscaled, unlike brightness.
    My.Settings.MusterTransparenz = TrackBarTransparenz.Value
    PanelMusterBild.Invalidate()
    prg.createVisitenkarte()

  End Sub

  Private Sub TrackBarFarbe_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)



  End Sub


  Private Sub HomepageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageToolStripMenuItem.Click
    ' Any failure to launch the page is swallowed, so the menu item then does nothing.
    Try
      System.Diagnostics.Process.Start("www.vendor.example")
    Catch ex As Exception

    End Try

  End Sub

  Private Sub HilfeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem1.Click
    ' Opens the help file named in HelpProvider1's HelpNamespace, with this form as parent.
    Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
  End Sub

  Private Sub NachUpdatesSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NachUpdatesSuchenToolStripMenuItem.Click
    ' When prg.GetUpdate returns True, the update form is shown modally. Otherwise a web page is
    ' opened with the product name and the stored Programmversion as query values, and launch
    ' errors are ignored.
    If prg.GetUpdate = True Then
      Dim fmupdate As New FormUpdate
      fmupdate.ShowDialog()
      ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
      fmupdate.Dispose()
    Else
      Try
        System.Diagnostics.Process.Start("http://www.vendor.example/steuerung.aspx?seite=update&programm=" & My.Application.Info.ProductName & "&version=" & My.Settings.Programmversion)
      Catch

      End Try

    End If
  End Sub


End Class
