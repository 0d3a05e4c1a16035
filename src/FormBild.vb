''' <summary>
''' Dialog for choosing or removing the card image and its transparency flag. The choice lives only
''' in pfad and the preview box until Ok writes all three values back.
''' </summary>
Public Class FormBild

    'Die Wahl gilt erst mit Ok; Abbruch lässt Bildpfad, prg.Bild und BildTransparent unverändert
    Private pfad As String

    Private Sub FormBild_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires on hiding, so the dialog refills from settings only when it is
        ' shown.
        If Not Visible Then Exit Sub
        pfad = My.Settings.Bildpfad
        PictureBoxBild.Image = prg.Bild
        CheckBoxTransparent.Checked = My.Settings.BildTransparent
    End Sub

    Private Sub ButtonWählen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWählen.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            pfad = OpenFileDialog1.FileName
            PictureBoxBild.Image = New Bitmap(pfad)
        End If
    End Sub

    Private Sub ButtonEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEntfernen.Click
        ' An empty path with no image records the removal, and Ok stores both.
        pfad = ""
        PictureBoxBild.Image = Nothing
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        My.Settings.Bildpfad = pfad
        ' The preview's bitmap itself becomes prg.Bild, so the file is not read again.
        prg.Bild = PictureBoxBild.Image
        My.Settings.BildTransparent = CheckBoxTransparent.Checked
    End Sub

End Class
