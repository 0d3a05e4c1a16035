''' <summary>
''' Edits the card size, text margin and picture size kept in My.Settings through four numeric
''' fields, and offers a list of page layout presets. Loading copies the settings into the fields,
''' OK copies the fields back, and the reset button writes fixed defaults to the settings before
''' refreshing the fields. Choosing a preset writes size, page margins, spacing, cut marks and the
''' two Überdruck values straight into My.Settings without waiting for OK. It then refreshes only
''' the width and height fields.
''' </summary>
Public Class FormGröße

    Private Sub FormGröße_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Assigning the index can raise SelectedIndexChanged. Index 0 matches no Case there, so no
        ' settings change and only width and height are copied into the fields, which the lines
        ' below repeat.
        ComboBox1.SelectedIndex = 0

        NumericUpDownBreite.Value = My.Settings.Breite
        NumericUpDownHöhe.Value = My.Settings.Höhe
        NumericUpDownRand.Value = My.Settings.Textrand
        NumericUpDownBildgröße.Value = My.Settings.Bildgröße
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Only these four values are saved here, because preset values were already written when
        ' the list selection changed.
        My.Settings.Breite = NumericUpDownBreite.Value
        My.Settings.Höhe = NumericUpDownHöhe.Value
        My.Settings.Textrand = NumericUpDownRand.Value
        My.Settings.Bildgröße = NumericUpDownBildgröße.Value
    End Sub

    Private Sub ButtonMusterZurücksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMusterZurücksetzen.Click
        ' The defaults cover only the four field values, so page margins, cut marks and Überdruck
        ' values set by a preset stay as they were.
        My.Settings.Breite = 85
        My.Settings.Höhe = 54
        My.Settings.Bildgröße = 20
        My.Settings.Textrand = 4

        NumericUpDownBreite.Value = My.Settings.Breite
        NumericUpDownHöhe.Value = My.Settings.Höhe
        NumericUpDownRand.Value = My.Settings.Textrand
        NumericUpDownBildgröße.Value = My.Settings.Bildgröße
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case 1 ' normales Papier
                My.Settings.Breite = 85
                My.Settings.Höhe = 54

                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 9
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 2

                My.Settings.Schnittmarken = True
                My.Settings.ÜberdruckX = 0.9F
                My.Settings.ÜberdruckY = 0.9F

            Case 2, 4 ' 10 Stück 85*54mm, Avery Zweckform
                My.Settings.Breite = 85
                My.Settings.Höhe = 54

                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 13.5
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 0

                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0

            Case 3 ' 8 Stück
                My.Settings.Breite = 80.4
                My.Settings.Höhe = 50.8

                My.Settings.SeiteRandLinks = 22.5
                My.Settings.SeiteRandOben = 34.3
                My.Settings.SeiteAbstandRechts = 4.8
                My.Settings.SeiteAbstandUnten = 8.4

                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0
            Case 5 ' Sigel Standard
                My.Settings.Breite = 85
                My.Settings.Höhe = 55

                My.Settings.SeiteRandLinks = 15
                My.Settings.SeiteRandOben = 10
                My.Settings.SeiteAbstandRechts = 10
                My.Settings.SeiteAbstandUnten = 0

                My.Settings.Schnittmarken = False
                My.Settings.ÜberdruckX = 0
                My.Settings.ÜberdruckY = 0

        End Select

        ' Width and height are the only fields a preset changes, so the text margin and picture
        ' size fields keep their current values.
        NumericUpDownBreite.Value = My.Settings.Breite
        NumericUpDownHöhe.Value = My.Settings.Höhe
    End Sub
End Class
