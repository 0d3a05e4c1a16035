''' <summary>
''' Dialog for ordering and unlocking the full version. On load it shows the price and any stored
''' invoice number, code and key. Ordering sends a prepared mail. Unlocking checks the three entries
''' with prg.Lizenz before storing them and switching the program to the full version.
''' </summary>
Public Class FormBestellen

    Private Sub FormBestellen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LabelPreis.Text = "Preis der Vollversion: " & My.Settings.Preis & " EUR"
        TextBoxRechnungsnummer.Text = My.Settings.Rechnungsnummer
        TextBoxCode.Text = My.Settings.Code
        TextBoxKey.Text = My.Settings.Key
    End Sub

    Private Sub ButtonBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBestellen.Click
        ClassPrg.MailSendenEasy("info@beispiel-vertrieb.example", "Bestellung " & My.Settings.Programmname, _
            "Hiermit bestelle ich die Vollversion von " & My.Settings.Programmname & " zum Preis von " & My.Settings.Preis & " EUR.")
    End Sub

    ''' <summary>
    ''' Nur Daten, die prg.Lizenz annimmt, werden gespeichert; danach gelten dieselben Schritte wie
    ''' für eine gespeicherte Lizenz in FormMain_Load.
    ''' </summary>
    Private Sub ButtonFreischalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFreischalten.Click
        ' prg.Lizenz takes the invoice number, then the key, then the code, which differs from the
        ' order the settings are written below.
        If prg.Lizenz(TextBoxRechnungsnummer.Text, TextBoxKey.Text, TextBoxCode.Text) Then
            My.Settings.Rechnungsnummer = TextBoxRechnungsnummer.Text
            My.Settings.Code = TextBoxCode.Text
            My.Settings.Key = TextBoxKey.Text
            prg.vollversion = True
            ' Both menu entries are hidden on the FormMain default instance, so this dialog can no
            ' longer be opened from its menu.
            FormMain.BestellenToolStripMenuItem.Visible = False
            FormMain.FreischaltenToolStripMenuItem.Visible = False
            prg.freischalten()
            ' createVisitenkarte runs after vollversion is set and freischalten has run, so the
            ' redraw already sees the unlocked state.
            prg.createVisitenkarte()
            MessageBox.Show("Vielen Dank, die Vollversion ist freigeschaltet.", "Freischalten")
            Me.Close()
        Else
            ' With invalid data nothing is stored and the dialog stays open for another try.
            MessageBox.Show("Die Freischaltdaten sind nicht gültig.", "Freischalten")
        End If
    End Sub

End Class
