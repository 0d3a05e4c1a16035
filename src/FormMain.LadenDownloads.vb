' Event handlers for the main form. They load a saved card file into My.Settings and the prg
' images, download pattern images and a tutorial video, open the info dialog and a mail client,
' and trigger redraws. The load handler reads a binary file field by field in a fixed order.
' Optional blocks depend on a version string read after the base fields, and afterwards the bound
' text boxes, track bars and panels are synchronised. Shared state is My.Settings plus the images
' and pattern array held by prg. Several handlers end by calling prg.createVisitenkarte, and the
' size handlers call prg.createBitmaps before it.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a card file chosen by the user. Every value is read in the exact order and type it was
    ''' written, so inserting, removing or reordering a read misaligns everything after it.
    ''' </summary>
    Private Sub LadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LadenToolStripMenuItem.Click
        Dim dialog As New OpenFileDialog
        dialog.Filter = "SYDENOR-Fixvis Datendatei *.Fixvis|*.Fixvis"

        ' The start folder is set only when the stored directory still exists; otherwise the
        ' dialog falls back to its own default.
        If IO.Directory.Exists(My.Settings.Verzeichnis) Then dialog.InitialDirectory = My.Settings.Verzeichnis

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Stream As IO.FileStream = Nothing
            Try
                ' Images and free texts are cleared first because they are only read from newer
                ' files or found through a stored path. An older file therefore leaves them empty
                ' instead of keeping the previous card's content.
                prg.Bild = Nothing
                prg.bildHintergrund = Nothing
                prg.bildMuster = Nothing
                My.Settings.FreierText1 = ""
                My.Settings.FreierText2 = ""
                My.Settings.FreierText3 = ""

                ' The file is opened read-only, and the Finally block closes it on every exit
                ' path.
                Stream = New IO.FileStream(dialog.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim reader As New IO.BinaryReader(Stream)

                Dim fontName As String

                Dim fontSize As Single

                Dim bBold As Boolean
                Dim bItalic As Boolean
                Dim bStrik As Boolean
                Dim bUnder As Boolean

                'Daten zurück in die Einstellungen laden
                My.Settings.Bildgröße = reader.ReadSingle
                ' The base block has no version marker. BinaryReader strings are length-prefixed,
                ' singles take four bytes and booleans one, so a single wrong type shifts all
                ' later fields.
                My.Settings.Bildpfad = reader.ReadString


                My.Settings.Breite = reader.ReadSingle
                My.Settings.DruckAusgleichX = reader.ReadSingle
                My.Settings.DruckAusgleichY = reader.ReadSingle
                My.Settings.Fax = reader.ReadString
                My.Settings.Firma = reader.ReadString

                ' Each font record is its name, its size, then four flags in the order bold,
                ' italic, underline, strikeout. The flags are combined in a different order below,
                ' which does not matter because addition is order-free.
                fontName = reader.ReadString
                fontSize = reader.ReadSingle
                bBold = reader.ReadBoolean
                bItalic = reader.ReadBoolean
                bUnder = reader.ReadBoolean
                bStrik = reader.ReadBoolean

                Dim fs1 As FontStyle
                ' fs1 starts at Regular (0), and each distinct flag is added at most once, so the
                ' sum equals a bitwise Or. For example, bold (1) plus italic (2) gives 3.
                If bBold Then fs1 += FontStyle.Bold
                If bItalic Then fs1 += FontStyle.Italic
                If bStrik Then fs1 += FontStyle.Strikeout
                If bUnder Then fs1 += FontStyle.Underline
                My.Settings.Font = New Font(fontName, fontSize, fs1)
                ' The reset is needed before the second font is built. Without it, bold on both
                ' fonts would give 1 + 1 = 2, which is Italic.
                fs1 = FontStyle.Regular

                fontName = reader.ReadString
                fontSize = reader.ReadSingle
                bBold = reader.ReadBoolean
                bItalic = reader.ReadBoolean
                bUnder = reader.ReadBoolean
                bStrik = reader.ReadBoolean

                If bBold Then fs1 += FontStyle.Bold
                If bItalic Then fs1 += FontStyle.Italic
                If bStrik Then fs1 += FontStyle.Strikeout
                If bUnder Then fs1 += FontStyle.Underline
                My.Settings.FontKlein = New Font(fontName, fontSize, fs1)

                ' Colours are stored as a single Int32 ARGB value, and FromArgb restores alpha
                ' together with red, green and blue.
                My.Settings.Hintergrundfarbe = Color.FromArgb(reader.ReadInt32)

                My.Settings.Höhe = reader.ReadSingle
                My.Settings.Homepage = reader.ReadString
                My.Settings.Mail = reader.ReadString
                My.Settings.Mobil = reader.ReadString
                My.Settings.MusterBild = reader.ReadInt32
                ' A pattern index beyond the loaded pattern array falls back to pattern 0. For
                ' example, if prg.Muster has upper bound 8 and the file says 12, pattern 0 is
                ' used.
                If My.Settings.MusterBild > prg.Muster.GetUpperBound(0) Then My.Settings.MusterBild = 0
                My.Settings.MusterHelligkeit = reader.ReadSingle
                My.Settings.MusterSchnitt = reader.ReadInt32
                My.Settings.MusterTransparenz = reader.ReadSingle
                My.Settings.Name = reader.ReadString
                My.Settings.Ort = reader.ReadString
                My.Settings.Schnittmarken = reader.ReadBoolean
                My.Settings.SeiteAbstandRechts = reader.ReadSingle
                My.Settings.SeiteAbstandUnten = reader.ReadSingle
                My.Settings.SeiteRandLinks = reader.ReadSingle
                My.Settings.SeiteRandOben = reader.ReadSingle
                My.Settings.Straße = reader.ReadString
                My.Settings.Telefon = reader.ReadString
                My.Settings.Textausrichtung = reader.ReadInt32
                My.Settings.FontFarbe = Color.FromArgb(reader.ReadInt32)
                My.Settings.FontKleinFarbe = Color.FromArgb(reader.ReadInt32)
                My.Settings.Textrand = reader.ReadSingle
                My.Settings.ÜberdruckX = reader.ReadSingle
                My.Settings.ÜberdruckY = reader.ReadSingle
                My.Settings.Zusatz = reader.ReadString

                'Version höher 2.0?
                Try
                    ' The inner Try covers everything after the base block. If a file ends right
                    ' after it, this read hits the end of the stream and the inner Catch reports
                    ' the error. The base settings already read are kept.
                    Dim strVersion As String
                    strVersion = reader.ReadString
                    ' A version string longer than three characters marks the extended block. A
                    ' three-character string such as "2.0" takes the Else branch and gets
                    ' defaults.
                    If Len(strVersion) > 3 Then
                        My.Settings.HintergrundFile = reader.ReadString
                        My.Settings.HintergrundFarbüberlauf = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFarbverlaufFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontKleinFarbverlaufFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontSchattenFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontKleinSchattenFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFarbverlaufRichtung = reader.ReadInt32
                        My.Settings.FontKleinFarbverlaufRichtung = reader.ReadInt32
                        My.Settings.FontSchattenRichtung = reader.ReadInt32
                        My.Settings.FontKleinSchattenRichtung = reader.ReadInt32
                        My.Settings.FontSchattenStärke = reader.ReadSingle
                        My.Settings.FontKleinSchattenStärke = reader.ReadSingle
                        My.Settings.HintergrundArt = reader.ReadInt32
                        My.Settings.HintergrundFarbüberlaufRichtung = reader.ReadInt32
                        My.Settings.FontPositionX = reader.ReadSingle
                        My.Settings.FontPositionY = reader.ReadSingle
                        My.Settings.FontKleinPositionX = reader.ReadSingle
                        My.Settings.FontKleinPositionY = reader.ReadSingle
                        My.Settings.BildPositionX = reader.ReadSingle
                        My.Settings.BildPositionY = reader.ReadSingle
                        My.Settings.FontFarbverlauf = reader.ReadBoolean
                        My.Settings.FontKleinFarbverlauf = reader.ReadBoolean
                        My.Settings.FontSchatten = reader.ReadBoolean
                        My.Settings.FontKleinSchatten = reader.ReadBoolean
                        My.Settings.Autoausrichtung = reader.ReadBoolean
                        My.Settings.BildTransparent = reader.ReadBoolean
                        My.Settings.BildAutogröße = reader.ReadBoolean

                        My.Settings.Sonstiges1 = reader.ReadString
                        My.Settings.Sonstiges2 = reader.ReadString
                        My.Settings.Sonstiges3 = reader.ReadString
                        My.Settings.Sonstiges4 = reader.ReadString
                        My.Settings.Sonstiges5 = reader.ReadString
                        My.Settings.Sonstiges6 = reader.ReadString
                        ' Comparing the first character with a number converts it to a Double. A
                        ' string starting with "4" passes both this test and the next, so both
                        ' optional blocks are read; one starting with "3" reads only the colour
                        ' shift.
                        If Strings.Left(strVersion, 1) > 2 Then
                            My.Settings.MusterFarbverschiebung = reader.ReadSingle
                        End If
                        If Strings.Left(strVersion, 1) > 3 Then
                            My.Settings.Musterart = reader.ReadInt32
                            My.Settings.MusterFarbüberlaufRichtung = reader.ReadInt32
                            My.Settings.MusterFile = reader.ReadString

                            My.Settings.MusterFarbüberlauf = Color.FromArgb(reader.ReadInt32)
                            My.Settings.MusterFarbe = Color.FromArgb(reader.ReadInt32)

                        End If
                    Else
                        ' Only these switches are reset for short version strings. Colours,
                        ' positions and the other extended values keep whatever the settings held
                        ' before loading.
                        My.Settings.HintergrundArt = 0
                        My.Settings.FontFarbverlauf = False
                        My.Settings.FontKleinFarbverlauf = False
                        My.Settings.FontSchatten = False
                        My.Settings.FontKleinSchatten = False
                        My.Settings.Autoausrichtung = True
                        My.Settings.BildTransparent = False
                        My.Settings.BildAutogröße = True
                    End If

                    ' Val reads the leading numeric part. For example, Val("5.1") is 5.1, so free
                    ' texts and embedded images are read; lower values go to the Else branch
                    ' below.
                    If Val(strVersion) >= 5 Then
                        My.Settings.FreierText1 = reader.ReadString
                        My.Settings.FontFrei1PositionX = reader.ReadSingle
                        My.Settings.FontFrei1PositionY = reader.ReadSingle
                        My.Settings.FontFrei1Farbe = Color.FromArgb(reader.ReadInt32)

                        ' fs1 is reset before each free-text font for the same reason as the
                        ' second main font, so that flags from the previous font are not added in.
                        fs1 = FontStyle.Regular
                        fontName = reader.ReadString
                        fontSize = reader.ReadSingle
                        bBold = reader.ReadBoolean
                        bItalic = reader.ReadBoolean
                        bUnder = reader.ReadBoolean
                        bStrik = reader.ReadBoolean

                        If bBold Then fs1 += FontStyle.Bold
                        If bItalic Then fs1 += FontStyle.Italic
                        If bStrik Then fs1 += FontStyle.Strikeout
                        If bUnder Then fs1 += FontStyle.Underline

                        My.Settings.FontFrei1 = New Font(fontName, fontSize, fs1)

                        My.Settings.FontFrei1FarbverlaufFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFrei1SchattenFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFrei1FarbverlaufRichtung = reader.ReadInt32
                        My.Settings.FontFrei1SchattenRichtung = reader.ReadInt32
                        My.Settings.FontFrei1SchattenStärke = reader.ReadSingle
                        My.Settings.FontFrei1Farbverlauf = reader.ReadBoolean
                        My.Settings.FontFrei1Schatten = reader.ReadBoolean

                        My.Settings.FreierText2 = reader.ReadString
                        My.Settings.FontFrei2PositionX = reader.ReadSingle
                        My.Settings.FontFrei2PositionY = reader.ReadSingle
                        My.Settings.FontFrei2Farbe = Color.FromArgb(reader.ReadInt32)

                        fs1 = FontStyle.Regular
                        fontName = reader.ReadString
                        fontSize = reader.ReadSingle
                        bBold = reader.ReadBoolean
                        bItalic = reader.ReadBoolean
                        bUnder = reader.ReadBoolean
                        bStrik = reader.ReadBoolean

                        If bBold Then fs1 += FontStyle.Bold
                        If bItalic Then fs1 += FontStyle.Italic
                        If bStrik Then fs1 += FontStyle.Strikeout
                        If bUnder Then fs1 += FontStyle.Underline

                        My.Settings.FontFrei2 = New Font(fontName, fontSize, fs1)

                        My.Settings.FontFrei2FarbverlaufFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFrei2SchattenFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFrei2FarbverlaufRichtung = reader.ReadInt32
                        My.Settings.FontFrei2SchattenRichtung = reader.ReadInt32
                        My.Settings.FontFrei2SchattenStärke = reader.ReadSingle
                        My.Settings.FontFrei2Farbverlauf = reader.ReadBoolean
                        My.Settings.FontFrei2Schatten = reader.ReadBoolean

                        My.Settings.FreierText3 = reader.ReadString
                        My.Settings.FontFrei3PositionX = reader.ReadSingle
                        My.Settings.FontFrei3PositionY = reader.ReadSingle
                        My.Settings.FontFrei3Farbe = Color.FromArgb(reader.ReadInt32)

                        fs1 = FontStyle.Regular
                        fontName = reader.ReadString
                        fontSize = reader.ReadSingle
                        bBold = reader.ReadBoolean
                        bItalic = reader.ReadBoolean
                        bUnder = reader.ReadBoolean
                        bStrik = reader.ReadBoolean

                        If bBold Then fs1 += FontStyle.Bold
                        If bItalic Then fs1 += FontStyle.Italic
                        If bStrik Then fs1 += FontStyle.Strikeout
                        If bUnder Then fs1 += FontStyle.Underline

                        My.Settings.FontFrei3 = New Font(fontName, fontSize, fs1)

                        My.Settings.FontFrei3FarbverlaufFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFrei3SchattenFarbe = Color.FromArgb(reader.ReadInt32)
                        My.Settings.FontFrei3FarbverlaufRichtung = reader.ReadInt32
                        My.Settings.FontFrei3SchattenRichtung = reader.ReadInt32
                        My.Settings.FontFrei3SchattenStärke = reader.ReadSingle
                        My.Settings.FontFrei3Farbverlauf = reader.ReadBoolean
                        My.Settings.FontFrei3Schatten = reader.ReadBoolean

                        ' Each image is an Int32 byte count followed by that many bytes, in the
                        ' order picture, pattern, background; a count of zero means no image.
                        ' Errors here are swallowed, so settings already read stay in place and an
                        ' unreadable image simply stays Nothing.
                        Try
                            Dim intByteCount As Integer
                            intByteCount = reader.ReadInt32
                            ' The image is cleared before reading, so a failed decode leaves no
                            ' image rather than a stale one.
                            prg.Bild = Nothing
                            If intByteCount > 0 Then
                                ' ReadBytes returns fewer bytes when the stream ends early. An
                                ' empty result skips decoding.
                                Dim bytArray As Byte() = reader.ReadBytes(intByteCount)
                                If bytArray.Length > 0 Then
                                    ' The MemoryStream is left open because an Image created with
                                    ' FromStream needs its source stream for as long as the image
                                    ' is used.
                                    Dim ms As IO.MemoryStream = New IO.MemoryStream(bytArray)
                                    prg.Bild = Image.FromStream(ms)
                                End If
                            End If

                            'jetzt das Muster laden
                            Dim intByteCount1 As Integer
                            intByteCount1 = reader.ReadInt32
                            prg.bildMuster = Nothing
                            'wenn ein Muster vorhanden ist
                            If intByteCount1 > 0 Then
                                Dim bytArray1 As Byte() = reader.ReadBytes(intByteCount1)
                                If bytArray1.Length > 0 Then
                                    Dim ms1 As IO.MemoryStream = New IO.MemoryStream(bytArray1)
                                    prg.bildMuster = Image.FromStream(ms1)
                                End If
                            End If
                            'jetzt den Hintergrund laden
                            Dim intByteCount2 As Integer
                            intByteCount2 = reader.ReadInt32
                            prg.bildHintergrund = Nothing
                            'wenn ein Hintergrund vorhanden ist
                            If intByteCount2 > 0 Then
                                Dim bytArray2 As Byte() = reader.ReadBytes(intByteCount2)
                                If bytArray2.Length > 0 Then
                                    Dim ms2 As IO.MemoryStream = New IO.MemoryStream(bytArray2)
                                    prg.bildHintergrund = Image.FromStream(ms2)
                                End If
                            End If


                        Catch ex As Exception

                        End Try


                    Else
                        ' Files older than version 5 embed no images. The picture is then
                        ' loaded from its stored path, but only if that file still exists.
                        If My.Settings.Bildpfad <> "" Then
                            If IO.File.Exists(My.Settings.Bildpfad) Then prg.Bild = System.Drawing.Image.FromFile(My.Settings.Bildpfad)
                        End If


                    End If

                Catch ex As Exception
                    ' After this message, loading continues: the stream is closed and the track
                    ' bars and display take the partly loaded settings.
                    MsgBox("Fehler beim Laden: " & ex.Message)
                End Try

                Stream.Close()
                ' The track bars mirror the settings. Brightness is stored as a Single and shown
                ' scaled by ten, so 0.5 becomes position 5. A value outside a track bar's range
                ' throws and is reported by the outer Catch.
                TrackBarFarbverschiebung.Value = My.Settings.MusterFarbverschiebung
                TrackBarHelligkeit.Value = My.Settings.MusterHelligkeit * 10
                TrackBarTransparenz.Value = My.Settings.MusterTransparenz
            Catch ex As Exception
                ' The outer Catch handles failures to open the file and track-bar range errors;
                ' the redraw below still runs.
                MessageBox.Show(ex.Message)
            Finally
                If Stream IsNot Nothing Then Stream.Close()
            End Try
            ' Redrawing runs even after a load error, so the partly loaded settings are what is
            ' shown. The bound text fields read them again first, since Mono does not pass a
            ' changed setting on to its binding.
            For Each feld As TextBox In New TextBox() {TextBoxFirma, TextBoxName, TextBoxZusatz, TextBoxStraße, TextBoxOrt, TextBoxTelefon, TextBoxMobil, TextBoxFax, TextBoxMail, TextBoxHomepage, TextBoxSonstiges, TextBoxSonstiges2, TextBoxSonstiges3, TextBoxSonstiges4, TextBoxFreierText1, TextBoxFreierText2, TextBoxFreierText3}
                feld.DataBindings("Text").ReadValue()
            Next
            ' The form is repainted first, then both pattern panels are marked for repainting, and
            ' finally the card is rebuilt from the new settings and images.
            Me.Refresh()
            PanelMusterBild.Invalidate()
            PanelMusterSchnitt.Invalidate()
            prg.createVisitenkarte()
        End If


    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        ' Shows the info form modally, so the main form waits until it is closed.
        FormInfo.ShowDialog()
    End Sub

    Private Sub TimerRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefresh.Tick
        ' The timer is stopped first, so each Start leads to exactly one redraw however many
        ' changes happened while it was running.
        TimerRefresh.Stop()
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    ''' <summary>
    ''' Downloads pattern numbers 1 to MusterMax, skipping every number whose small preview file
    ''' already exists. Each new pattern is added to prg.Muster and selected at once.
    ''' </summary>
    Private Sub LinkLabelMusterladen_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelMusterladen.LinkClicked
        'jetzt noch ein paar Muster runterladen:
        Dim intCount As Integer
        Dim strDateiKlein As String = ""
        Dim strDateigross As String = ""
        Me.Cursor = Cursors.WaitCursor

        Try
            For intCount = 1 To My.Settings.MusterMax
                ' Indices are padded to four digits, so pattern 7 becomes "SF_MusterKlein0007.jpg"
                ' and "SF_Muster0007.jpg".
                strDateiKlein = prg.PfadMuster & "SF_MusterKlein" & intCount.ToString("0000") & ".jpg"
                strDateigross = prg.PfadMuster & "SF_Muster" & intCount.ToString("0000") & ".jpg"

                ' Only the preview file is checked. A large file left behind for the same number
                ' is downloaded again and overwritten, because the overwrite argument is True.
                If Not IO.File.Exists(strDateiKlein) Then

                    ' The arguments ask for the progress dialog, a 500 ms connection timeout and
                    ' overwriting. Cancelling in the dialog throws, which ends the loop through
                    ' the outer Catch.
                    My.Computer.Network.DownloadFile("http://www.vendor-downloads.example/download/Grafikpaket/Muster2/SF_Muster" & intCount.ToString("0000") & ".jpg", _
                        strDateigross, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)

                    My.Computer.Network.DownloadFile("http://www.vendor-downloads.example/download/Grafikpaket/Muster2/SF_MusterKlein" & intCount.ToString("0000") & ".jpg", _
                         strDateiKlein, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)


                    Try

                        ' The array grows to the current index while earlier entries are
                        ' preserved, so index and pattern number stay equal.
                        ReDim Preserve prg.Muster(intCount)
                        prg.Muster(intCount) = New Bitmap(strDateiKlein)


                        ' The new pattern becomes the selected one and is drawn immediately, so
                        ' the user sees progress while later patterns are still downloading.
                        My.Settings.MusterBild = intCount
                        PanelMusterBild.Refresh()
                        prg.createVisitenkarte()

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        ' If the preview cannot be decoded, the array shrinks back so its upper
                        ' bound excludes the bad entry, and the loop moves on to the next number.
                        ReDim Preserve prg.Muster(intCount - 1)
                    End Try

                End If

            Next intCount

            ' The link is hidden only when the whole loop has finished without an exception, so
            ' after a failure the user can click it again.
            LinkLabelMusterladen.Visible = False
        Catch ex As Exception
            ' A failed download stops the loop. Both files of the current number are deleted, so
            ' the existence check retries that number next time; earlier numbers are kept.
            MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)

            Try
                If IO.File.Exists(strDateiKlein) Then IO.File.Delete(strDateiKlein)
                If IO.File.Exists(strDateigross) Then IO.File.Delete(strDateigross)
            Catch ex1 As Exception

            End Try
        End Try
        ' The cursor is restored on both the success and the error path.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SupportanfrageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportanfrageToolStripMenuItem.Click
        Try
            ' Opens the default mail client through a mailto link. Any failure, for example no
            ' registered mail handler, is silently ignored.
            Process.Start("mailto:info@vendor-downloads.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LernvideoAnsehenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LernvideoAnsehenToolStripMenuItem.Click
        ' The video is looked for first next to the executable, then in a per-version folder under
        ' common application data, and only then offered for download.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv") Then
            Try
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv")
            Catch ex As Exception

            End Try
        Else
            Dim strLernvideo As String
            ' The folder name uses the program name plus the part of Programmversion before the
            ' first dot, so "3.2" gives the suffix "3".
            strLernvideo = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\SYDENOR\" & My.Settings.Programmname & Strings.Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\" & My.Settings.Programmname & ".wmv"
            If IO.File.Exists(strLernvideo) Then
                Try
                    System.Diagnostics.Process.Start(strLernvideo)
                Catch ex As Exception

                End Try
            Else
                If MessageBox.Show("Das Video muss erst vom Internet geladen werden. Das kann mehrere Minuten dauern. Wollen Sie dies?", "Lernvideo laden", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' The video is downloaded into the common data path and then opened. On
                        ' failure, any partial file is deleted so the existence check above does
                        ' not later treat it as complete.
                        My.Computer.Network.DownloadFile("http://www.vendor-downloads.example/download/Cast/" & My.Settings.Programmname & ".wmv", strLernvideo, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)

                        System.Diagnostics.Process.Start(strLernvideo)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)
                        If IO.File.Exists(strLernvideo) Then IO.File.Delete(strLernvideo)
                    End Try

                End If
            End If
        End If

    End Sub


    Private Sub ButtonLernvideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLernvideo.Click
        ' Triggers the menu item, so the button and the menu share the same lookup and download
        ' logic.
        LernvideoAnsehenToolStripMenuItem.PerformClick()
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        Try
            ' Bitmaps are rebuilt only once BmpText exists, which skips resize events before the
            ' first build. Errors during resizing are ignored.
            If Not IsNothing(prg.BmpText) Then

                prg.createBitmaps()
                prg.createVisitenkarte()


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FormMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Both pattern panels are repainted synchronously whenever the form changes size.
        PanelMusterBild.Refresh()
        PanelMusterSchnitt.Refresh()
    End Sub

    Private Sub TrackBarFarbverschiebung_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarFarbverschiebung.Scroll
        ' The track-bar value is written straight into the setting, then the pattern panel and the
        ' card are redrawn with it.
        My.Settings.MusterFarbverschiebung = TrackBarFarbverschiebung.Value
        PanelMusterBild.Invalidate()
        prg.createVisitenkarte()
    End Sub

    Private Sub ToolStripButtonKartengröße_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonKartengröße.Click
        ' The size dialog is modal, so the bitmaps are rebuilt only after it closes.
        FormGröße.ShowDialog()
        ' Templates and reset store the size at once, so the card follows it however the dialog closed.
        prg.createBitmaps()
        prg.createVisitenkarte()
    End Sub


End Class
