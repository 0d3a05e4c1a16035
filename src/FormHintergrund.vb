''' <summary>
''' Dialog that edits either the background or the pattern colouring, as chosen by auswahl. The same
''' radio buttons, colour boxes, direction list and file box are filled from one group of settings
''' when shown, and written back to that same group on Ok. The stored kind is the position of the
''' checked button in Arten. On Ok an existing image file is also loaded into prg.bildMuster or
''' prg.bildHintergrund.
''' </summary>
Public Class FormHintergrund

    ''' <summary>
    ''' "Hintergrund" bearbeitet HintergrundArt und seine Farben, "Muster" Musterart und die
    ''' Musterfarben. Der Aufrufer setzt den Wert vor jedem ShowDialog.
    ''' </summary>
    Public auswahl As String = "Hintergrund"

    Private Function Arten() As RadioButton()
        ' This array order is the stored numbering, so reordering it changes the meaning of every
        ' saved HintergrundArt and Musterart.
        Return New RadioButton() {RadioButtonKeine, RadioButtonFarbe, RadioButtonFarbverlauf, RadioButtonBild}
    End Function

    'Beim Öffnen zeigt der Dialog die gespeicherten Werte der Auswahl
    Private Sub FormHintergrund_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        If auswahl = "Muster" Then
            Me.Text = "Musterfarbe"
            RadioButtonKeine.Text = "Muster aus der Leiste"
            ' A stored value outside 0 to 3 makes the index throw IndexOutOfRangeException; for
            ' example, Musterart 2 checks RadioButtonFarbverlauf.
            Arten()(My.Settings.Musterart).Checked = True
            PictureBoxFarbe.BackColor = My.Settings.MusterFarbe
            PictureBoxFarbverlauf.BackColor = My.Settings.MusterFarbüberlauf
            ComboBoxRichtung.SelectedIndex = My.Settings.MusterFarbüberlaufRichtung
            TextBoxDatei.Text = My.Settings.MusterFile
        Else
            Me.Text = "Hintergrund"
            RadioButtonKeine.Text = "kein Hintergrund"
            ' The background group uses the same 0 to 3 numbering through Arten.
            Arten()(My.Settings.HintergrundArt).Checked = True
            PictureBoxFarbe.BackColor = My.Settings.Hintergrundfarbe
            PictureBoxFarbverlauf.BackColor = My.Settings.HintergrundFarbüberlauf
            ComboBoxRichtung.SelectedIndex = My.Settings.HintergrundFarbüberlaufRichtung
            TextBoxDatei.Text = My.Settings.HintergrundFile
        End If
    End Sub

    Private Sub PictureBoxFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxFarbe.Click, PictureBoxFarbverlauf.Click
        ' Both colour boxes share this handler. The sender decides which box gets the colour, and
        ' Cancel leaves its colour unchanged.
        Dim box As PictureBox = sender
        ColorDialog1.Color = box.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then box.BackColor = ColorDialog1.Color
    End Sub

    Private Sub ButtonBild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBild.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBoxDatei.Text = OpenFileDialog1.FileName
            ' Choosing a file also checks the image button, so Ok stores kind 3 together with the
            ' new path.
            RadioButtonBild.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Nur Ok speichert; ein Bild wird geladen, wie FormMain_Load es lädt.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' FindIndex returns the checked button's position, for example 1 for RadioButtonFarbe, or
        ' -1 when no button is checked, and that number is stored as is.
        Dim art As Integer = Array.FindIndex(Arten(), Function(r) r.Checked)
        If auswahl = "Muster" Then
            My.Settings.Musterart = art
            My.Settings.MusterFarbe = PictureBoxFarbe.BackColor
            My.Settings.MusterFarbüberlauf = PictureBoxFarbverlauf.BackColor
            My.Settings.MusterFarbüberlaufRichtung = ComboBoxRichtung.SelectedIndex
            My.Settings.MusterFile = TextBoxDatei.Text
            ' If the path is empty or the file is missing, nothing is assigned, so the previous
            ' prg.bildMuster stays in place.
            If IO.File.Exists(My.Settings.MusterFile) Then prg.bildMuster = New Bitmap(My.Settings.MusterFile)
        Else
            My.Settings.HintergrundArt = art
            My.Settings.Hintergrundfarbe = PictureBoxFarbe.BackColor
            My.Settings.HintergrundFarbüberlauf = PictureBoxFarbverlauf.BackColor
            My.Settings.HintergrundFarbüberlaufRichtung = ComboBoxRichtung.SelectedIndex
            My.Settings.HintergrundFile = TextBoxDatei.Text
            ' The same rule holds for prg.bildHintergrund.
            If IO.File.Exists(My.Settings.HintergrundFile) Then prg.bildHintergrund = New Bitmap(My.Settings.HintergrundFile)
        End If
    End Sub

End Class
