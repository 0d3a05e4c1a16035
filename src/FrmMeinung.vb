''' <summary>
''' Mails the typed opinion and records in the settings that the dialog need not be shown again.
''' </summary>
Public Class FrmMeinung

    Private Sub ButtonSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSenden.Click
        ClassPrg.MailSendenEasy("info@beispielfirma.example", "Meinung zu " & My.Settings.Programmname, TextBoxMeinung.Text)
        My.Settings.DialogMeinung = True
        Me.Close()
    End Sub

    Private Sub CheckBoxNichtMehrAnzeigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxNichtMehrAnzeigen.CheckedChanged
        ' Unticking sets the flag back to False, so only ticking the box or sending keeps the
        ' dialog off.
        My.Settings.DialogMeinung = CheckBoxNichtMehrAnzeigen.Checked
    End Sub

End Class
