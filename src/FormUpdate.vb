''' <summary>
''' Shows whether the settings record a newer version than the installed one and, if so, its news
''' and a button that opens the update path.
''' </summary>
Public Class FormUpdate

    ''' <summary>
    ''' Zeigt die Version, die GetUpdate in UpdateVorhanden abgelegt hat, mit ihren Neuigkeiten:
    ''' VersionNews für die Vollversion, VersionUpgradeNews für die Sharewareversion.
    ''' </summary>
    Private Sub FormUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Val reads each leading number, so an empty UpdateVorhanden gives 0 and the installed
        ' version counts as current; "2.1" beats "2.05" as 2.1 > 2.05.
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            LabelUpdate.Text = "Es gibt eine neue Version: " & My.Settings.UpdateVorhanden & vbNewLine & "Installierte Version: " & My.Settings.Programmversion
            TextBoxNews.Text = If(prg.vollversion, prg.VersionNews, prg.VersionUpgradeNews)
        Else
            LabelUpdate.Text = "Ihre Version " & My.Settings.Programmversion & " ist aktuell."
            TextBoxNews.Visible = False
            ButtonLaden.Visible = False
        End If
    End Sub

    Private Sub ButtonLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLaden.Click
        Try
            ' Process.Start hands the path to the shell; any failure only shows a message.
            System.Diagnostics.Process.Start(My.Settings.UpdatePfad)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Updatedownload: " & ex.Message)
        End Try
    End Sub

End Class
