Public Class FormSchrift

    'Die Schrift, die der Aufrufer vor ShowDialog setzt und nach Ok wieder liest
    Public fnt As Font

    Private welcher As Integer

    ''' <summary>
    ''' Welcher Text bearbeitet wird: 1 Name bzw. Firma, 2 Adressblock, 3 bis 5 Freier Text 1 bis 3.
    ''' Der Titel nennt ihn.
    ''' </summary>
    Public Property FontWelcher() As Integer
        Get
            Return welcher
        End Get
        Set(ByVal value As Integer)
            welcher = value
            Select Case value
                Case 1 : Me.Text = "Schrift: Name bzw. Firma"
                Case 2 : Me.Text = "Schrift: Adressblock"
                Case Else : Me.Text = "Schrift: Freier Text " & (value - 2).ToString
            End Select
        End Set
    End Property

    Private Sub ButtonSchriftart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchriftart.Click
        FontDialog1.Font = fnt
        If FontDialog1.ShowDialog() = DialogResult.OK Then fnt = FontDialog1.Font
    End Sub

    Private Sub PictureBoxFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxFarbe.Click, PictureBoxFarbverlauf.Click, PictureBoxSchatten.Click
        Dim box As PictureBox = sender
        ColorDialog1.Color = box.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then box.BackColor = ColorDialog1.Color
    End Sub

End Class
