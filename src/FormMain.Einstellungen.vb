' Event handlers for the settings area of the main window: toolbar and panel buttons that copy
' appearance settings between My.Settings and modal dialogs and then rerun prg.createVisitenkarte.
' Each of the four font slots round-trips through the shared default FormSchrift instance: its
' controls are loaded from that slot's settings, the dialog is shown, and the values are written
' back only on OK. Alignment and pattern buttons write numbers straight into My.Settings before
' the rerun. The Sonstiges text boxes restart TimerRefresh while they are edited, and the
' remaining handlers paint panel titles or forward to menu items.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


#Region "Einstellungen Toolstrip"

    ''' <summary>
    ''' Opens the font dialog for slot 1, which uses the settings without a Klein or Frei suffix.
    ''' FormSchrift is the default form instance, so its controls keep whatever the last slot left
    ''' in them; every field is loaded again here before showing. ComboBox.SelectedIndex and
    ''' NumericUpDown.Value throw if the stored value lies outside the control's items or its
    ''' Minimum to Maximum range, so stored values must stay inside those ranges.
    ''' </summary>
    Private Sub ToolStripButtonSchriftGross_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonSchriftGross.Click
        ' FontWelcher tells the shared dialog which slot is open: 1 here, 2 for Klein, 3 and 4 for
        ' Frei1 and Frei2.
        FormSchrift.FontWelcher = 1
        FormSchrift.fnt = My.Settings.Font
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontSchatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontFarbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontFarbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontFarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontSchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontFarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontSchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontSchattenStärke
        ' Settings change only when the dialog returns OK. On cancel, the edits stay in the
        ' dialog's controls, but the next open loads over them.
        If FormSchrift.ShowDialog = DialogResult.OK Then
            My.Settings.Font = FormSchrift.fnt
            My.Settings.FontSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFarbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFarbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontFarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontSchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontFarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontSchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontSchattenStärke = FormSchrift.NumericUpDownSchatten.Value
            ' Runs only after every field has been written back, so the rerun sees the whole new
            ' font slot at once.
            prg.createVisitenkarte()
        End If
    End Sub

    ''' <summary>
    ''' Same round trip as slot 1 but on the FontKlein settings, with FontWelcher set to 2. A new
    ''' per-font field has to be added to both the load block and the OK block, and in the matching
    ''' button handler below.
    ''' </summary>
    Private Sub ToolStripButtonSchriftKlein_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonSchriftKlein.Click
        FormSchrift.FontWelcher = 2
        FormSchrift.fnt = My.Settings.FontKlein
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontKleinSchatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontKleinFarbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontKleinFarbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontKleinFarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontKleinSchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontKleinFarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontKleinSchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontKleinSchattenStärke
        If FormSchrift.ShowDialog = DialogResult.OK Then
            My.Settings.FontKlein = FormSchrift.fnt
            My.Settings.FontKleinSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontKleinFarbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontKleinSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontKleinFarbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontKleinFarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontKleinSchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontKleinFarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontKleinSchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontKleinSchattenStärke = FormSchrift.NumericUpDownSchatten.Value
            prg.createVisitenkarte()
        End If
    End Sub

    ''' <summary>
    ''' Reuses FormHintergrund in background mode. The auswahl string must be set before ShowDialog
    ''' because the default instance keeps the value from its last use, such as "Muster" from
    ''' ButtonMusterFarbe.
    ''' </summary>
    Private Sub ToolStripButtonHintergrund_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonHintergrund.Click
        FormHintergrund.auswahl = "Hintergrund"
        ' The dialog result is ignored, so the two prg calls after it run whether the user
        ' confirmed or cancelled.
        FormHintergrund.ShowDialog()
        ' createBitmaps runs before createVisitenkarte here and in every other handler that goes
        ' through FormHintergrund or FormBild.
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Shows the picture dialog and then repeats the same two-step rerun, again without checking
    ''' the dialog result.
    ''' </summary>
    Private Sub ToolStripButtonBild_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonBild.Click
        FormBild.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' The six alignment buttons each store a fixed Textausrichtung code and set Autoausrichtung to
    ''' True. The first group uses left 1, right 2 and centered 3; the second group uses left 4,
    ''' right 5 and centered 6. The order is left, right, centered, not the order the buttons appear
    ''' in the code.
    ''' </summary>
    Private Sub ToolStripButtonLinks1_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonLinks1.Click
        My.Settings.Textausrichtung = 1
        My.Settings.Autoausrichtung = True
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonZentriert1_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonZentriert1.Click
        My.Settings.Textausrichtung = 3
        My.Settings.Autoausrichtung = True
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonRechts1_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonRechts1.Click
        My.Settings.Textausrichtung = 2
        My.Settings.Autoausrichtung = True
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' First button of the second alignment group: left maps to 4, which is 3 above the first
    ''' group's left code of 1.
    ''' </summary>
    Private Sub ToolStripButtonLinks2_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonLinks2.Click
        My.Settings.Textausrichtung = 4
        My.Settings.Autoausrichtung = True
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonZentriert2_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonZentriert2.Click
        My.Settings.Textausrichtung = 6
        My.Settings.Autoausrichtung = True
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonRechts2_Click(sender As Object, e As EventArgs) _
    Handles ToolStripButtonRechts2.Click
        My.Settings.Textausrichtung = 5
        My.Settings.Autoausrichtung = True
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Clears the whole pattern by zeroing MusterBild, MusterSchnitt and Musterart. Both preview
    ''' panels are invalidated so their Paint handlers redraw from the zeroed settings.
    ''' </summary>
    Private Sub ButtonMusterLöschen_Click(sender As Object, e As EventArgs) _
    Handles ButtonMusterLöschen.Click
        My.Settings.MusterBild = 0
        My.Settings.MusterSchnitt = 0
        My.Settings.Musterart = 0
        PanelMusterBild.Invalidate()
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Resets only the picture part of the pattern, MusterBild and Musterart. MusterSchnitt is
    ''' kept, so only PanelMusterBild needs a repaint.
    ''' </summary>
    Private Sub ButtonMusterBildStart_Click(sender As Object, e As EventArgs) _
    Handles ButtonMusterBildStart.Click
        My.Settings.MusterBild = 0
        My.Settings.Musterart = 0
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Counterpart to ButtonMusterBildStart: it zeroes only MusterSchnitt and repaints only
    ''' PanelMusterSchnitt.
    ''' </summary>
    Private Sub ButtonDesignStart_Click(sender As Object, e As EventArgs) _
    Handles ButtonDesignStart.Click
        My.Settings.MusterSchnitt = 0
        PanelMusterSchnitt.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ButtonMusterFarbe_Click(sender As Object, e As EventArgs) _
    Handles ButtonMusterFarbe.Click
        ' Same dialog as the background button but in "Muster" mode, followed by the same
        ' createBitmaps then createVisitenkarte order.
        FormHintergrund.auswahl = "Muster"
        FormHintergrund.ShowDialog()
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Sets transparency, colour shift and brightness back to 1 and moves the three track bars to
    ''' match, so the sliders and settings agree before the rerun.
    ''' </summary>
    Private Sub ButtonMusterZurücksetzen_Click(sender As Object, e As EventArgs) _
    Handles ButtonMusterZurücksetzen.Click
        My.Settings.MusterTransparenz = 1
        My.Settings.MusterFarbverschiebung = 1
        My.Settings.MusterHelligkeit = 1
        ' Brightness is stored on a scale ten times smaller than its track bar: a setting of 1
        ' puts the slider at 1 * 10 = 10. The other two sliders take the setting unscaled.
        ' TrackBar.Value throws if the number lies outside the bar's Minimum to Maximum, so those
        ' ranges must include 10 and 1.
        TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
        TrackBarTransparenz.Value = My.Settings.MusterTransparenz
        TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
        prg.createVisitenkarte()
    End Sub

#End Region

#Region "Einstellungen Textboxen ein Name ein Vorname"

    ''' <summary>
    ''' Restarting TimerRefresh on each keystroke (Stop, then Start) resets its interval, so its
    ''' Tick fires only once typing pauses for a full interval. A text change while the box lacks
    ''' focus does not touch the timer.
    ''' </summary>
    Private Sub TextBoxSonstiges_TextChanged(sender As Object, e As EventArgs) _
    Handles TextBoxSonstiges.TextChanged
        If TextBoxSonstiges.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same restart pattern as TextBoxSonstiges, so all four boxes share one pending refresh;
    ''' typing in any of them delays it.
    ''' </summary>
    Private Sub TextBoxSonstiges2_TextChanged(sender As Object, e As EventArgs) _
    Handles TextBoxSonstiges2.TextChanged
        If TextBoxSonstiges2.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxSonstiges3_TextChanged(sender As Object, e As EventArgs) _
    Handles TextBoxSonstiges3.TextChanged
        If TextBoxSonstiges3.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxSonstiges4_TextChanged(sender As Object, e As EventArgs) _
    Handles TextBoxSonstiges4.TextChanged
        If TextBoxSonstiges4.Focused Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    ''' <summary>
    ''' Creates a fresh FormUpdate each time instead of using a default instance. A form shown with
    ''' ShowDialog is not disposed when it closes, so Dispose releases it explicitly after the
    ''' dialog returns.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) _
    Handles ButtonUpdate.Click
        Dim u As New FormUpdate
        u.ShowDialog()
        u.Dispose()
    End Sub

#End Region


#Region "Überschrift Absender"

    ''' <summary>
    ''' Redraws the title on every Paint with the panel's current Size, so the heading follows
    ''' resizes; the caption is a fixed string.
    ''' </summary>
    Private Sub PanelTitelAbsender_Paint(sender As Object, e As PaintEventArgs) _
    Handles PanelTitelAbsender.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelAbsender.Size, "Meine Adresse")
    End Sub

    Private Sub PanelTitelEinstellungen_Paint(sender As Object, e As PaintEventArgs) _
    Handles PanelTitelEinstellungen.Paint
        prg.paintGlastitel(e.Graphics, PanelTitelEinstellungen.Size, "Einstellungen")
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' PerformClick raises the menu item's Click event, so loading from this button and from the
    ''' menu runs the same handler.
    ''' </summary>
    Private Sub ButtonLaden_Click(sender As Object, e As EventArgs) _
    Handles ButtonLaden.Click
        LadenToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to the save menu item the same way, so both entry points share one handler.
    ''' </summary>
    Private Sub ButtonSpeichernBrief_Click(sender As Object, e As EventArgs) _
    Handles ButtonSpeichernBrief.Click
        SpeichernToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripButtonSchriftGross for slot 1 (FontWelcher 1). A change to how that
    ''' slot maps to the dialog has to be made in both handlers.
    ''' </summary>
    Private Sub ButtonFontGroß_Click(sender As Object, e As EventArgs) _
    Handles ButtonFontGroß.Click

        FormSchrift.FontWelcher = 1
        FormSchrift.fnt = My.Settings.Font
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontSchatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontFarbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontFarbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontFarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontSchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontFarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontSchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontSchattenStärke
        If FormSchrift.ShowDialog = DialogResult.OK Then
            My.Settings.Font = FormSchrift.fnt
            My.Settings.FontSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFarbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFarbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontFarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontSchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontFarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontSchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontSchattenStärke = FormSchrift.NumericUpDownSchatten.Value
            prg.createVisitenkarte()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripButtonSchriftKlein for slot 2 (FontWelcher 2).
    ''' </summary>
    Private Sub ButtonFontKlein_Click(sender As Object, e As EventArgs) _
    Handles ButtonFontKlein.Click
        FormSchrift.FontWelcher = 2
        FormSchrift.fnt = My.Settings.FontKlein
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontKleinSchatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontKleinFarbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontKleinFarbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontKleinFarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontKleinSchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontKleinFarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontKleinSchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontKleinSchattenStärke
        If FormSchrift.ShowDialog = DialogResult.OK Then
            My.Settings.FontKlein = FormSchrift.fnt
            My.Settings.FontKleinSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontKleinFarbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontKleinSchatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontKleinFarbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontKleinFarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontKleinSchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontKleinFarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontKleinSchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontKleinSchattenStärke = FormSchrift.NumericUpDownSchatten.Value
            prg.createVisitenkarte()
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 of the shared dialog, on the FontFrei1 settings. It has no toolbar counterpart; only
    ''' this button opens it.
    ''' </summary>
    Private Sub ButtonFontFrei1_Click(sender As Object, e As EventArgs) _
    Handles ButtonFontFrei1.Click
        FormSchrift.FontWelcher = 3
        FormSchrift.fnt = My.Settings.FontFrei1
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontFrei1Schatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontFrei1Farbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontFrei1Farbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontFrei1FarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontFrei1SchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontFrei1FarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontFrei1SchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontFrei1SchattenStärke
        ' As with the other slots, a cancelled dialog leaves the FontFrei1 settings as they were
        ' and skips the rerun.
        If FormSchrift.ShowDialog = DialogResult.OK Then
            My.Settings.FontFrei1 = FormSchrift.fnt
            My.Settings.FontFrei1Schatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFrei1Farbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontFrei1Schatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFrei1Farbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontFrei1FarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontFrei1SchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontFrei1FarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontFrei1SchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontFrei1SchattenStärke = FormSchrift.NumericUpDownSchatten.Value
            prg.createVisitenkarte()
        End If
    End Sub

    ''' <summary>
    ''' Slot 4, on the FontFrei2 settings, with the same load, show and write-back-on-OK sequence as
    ''' slot 3.
    ''' </summary>
    Private Sub ButtonFontFrei2_Click(sender As Object, e As EventArgs) _
    Handles ButtonFontFrei2.Click
        FormSchrift.FontWelcher = 4
        FormSchrift.fnt = My.Settings.FontFrei2
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontFrei2Schatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontFrei2Farbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontFrei2Farbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontFrei2FarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontFrei2SchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontFrei2FarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontFrei2SchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontFrei2SchattenStärke
        If FormSchrift.ShowDialog = DialogResult.OK Then
            My.Settings.FontFrei2 = FormSchrift.fnt
            My.Settings.FontFrei2Schatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFrei2Farbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontFrei2Schatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFrei2Farbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontFrei2FarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontFrei2SchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontFrei2FarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontFrei2SchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontFrei2SchattenStärke = FormSchrift.NumericUpDownSchatten.Value
            ' The rerun happens only after all ten FontFrei2 settings have been written, as in the
            ' other three slots.
            prg.createVisitenkarte()
        End If
    End Sub

#End Region

End Class
