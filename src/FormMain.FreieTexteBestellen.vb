' Handles main-window events for three free-text fields, the font button for the third field, and
' the order menu items. The font button copies the stored FontFrei3 settings into the shared
' FormSchrift dialog and shows it modally. On OK it writes the control values back to My.Settings
' and then calls prg.createVisitenkarte so the output is rebuilt with them. Typing in any of the
' three text boxes restarts TimerRefresh, so refresh work waits until input pauses. Dispose
' releases the designer component container before the base form.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Buttonclick Font Frei"


    Private Sub ButtonFontFrei3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFontFrei3.Click

        ' The dialog is loaded from the stored settings before it opens, so it starts from the
        ' current values rather than from whatever the previous caller left in it.
        FormSchrift.FontWelcher = 5
        FormSchrift.fnt = My.Settings.FontFrei3
        FormSchrift.CheckBoxSchatten.Checked = My.Settings.FontFrei3Schatten
        FormSchrift.CheckBoxFarbverlauf.Checked = My.Settings.FontFrei3Farbverlauf
        FormSchrift.PictureBoxFarbe.BackColor = My.Settings.FontFrei3Farbe
        FormSchrift.PictureBoxFarbverlauf.BackColor = My.Settings.FontFrei3FarbverlaufFarbe
        FormSchrift.PictureBoxSchatten.BackColor = My.Settings.FontFrei3SchattenFarbe
        FormSchrift.ComboBoxFarbverlauf.SelectedIndex = My.Settings.FontFrei3FarbverlaufRichtung
        FormSchrift.ComboBoxSchatten.SelectedIndex = My.Settings.FontFrei3SchattenRichtung
        FormSchrift.NumericUpDownSchatten.Value = My.Settings.FontFrei3SchattenStärke

        ' Settings change only on OK. Cancelling leaves My.Settings untouched and skips the
        ' rebuild.
        If FormSchrift.ShowDialog = Windows.Forms.DialogResult.OK Then

            My.Settings.FontFrei3 = FormSchrift.fnt
            My.Settings.FontFrei3Schatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFrei3Farbverlauf = FormSchrift.CheckBoxFarbverlauf.Checked
            My.Settings.FontFrei3Schatten = FormSchrift.CheckBoxSchatten.Checked
            My.Settings.FontFrei3Farbe = FormSchrift.PictureBoxFarbe.BackColor
            My.Settings.FontFrei3FarbverlaufFarbe = FormSchrift.PictureBoxFarbverlauf.BackColor
            My.Settings.FontFrei3SchattenFarbe = FormSchrift.PictureBoxSchatten.BackColor
            My.Settings.FontFrei3FarbverlaufRichtung = FormSchrift.ComboBoxFarbverlauf.SelectedIndex
            My.Settings.FontFrei3SchattenRichtung = FormSchrift.ComboBoxSchatten.SelectedIndex
            My.Settings.FontFrei3SchattenStärke = FormSchrift.NumericUpDownSchatten.Value

            ' Runs after every setting has been written, so the rebuild reads the new values.
            prg.createVisitenkarte()


        End If

    End Sub


    Private Sub TextBoxFreierText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFreierText1.TextChanged
        ' Only edits made while the box has focus count, so text set from code without focus does
        ' not trigger a refresh.
        If TextBoxFreierText1.Focused = True Then
            ' Stopping before starting resets the countdown, so the timer only ticks once its full
            ' interval passes without another keystroke.
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxFreierText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFreierText2.TextChanged
        If TextBoxFreierText2.Focused = True Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

    Private Sub TextBoxFreierText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFreierText3.TextChanged
        If TextBoxFreierText3.Focused = True Then
            TimerRefresh.Stop()
            TimerRefresh.Start()
        End If
    End Sub

#End Region

#Region "Bestellvorgang"
    Private Sub BestellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestellenToolStripMenuItem.Click
        ' Both this item and the unlock item below open the same FormBestellen dialog modally.
        FormBestellen.ShowDialog()

    End Sub

    Private Sub FreischaltenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreischaltenToolStripMenuItem.Click
        FormBestellen.ShowDialog()

    End Sub
#End Region

#Region "Beschriftungen"

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub LabelHelligkeit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHelligkeit.Click

    End Sub
#End Region


#Region "Programmhistorie"

    Private Sub ProgrammhistorieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, which means an explicit
        ' Dispose call rather than finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
