' Writes the current layout settings and up to three images into a binary file that the user picks
' in a save dialog. The menu handler sets up the dialog and stores the chosen folder in the
' settings. It then writes a fixed sequence of settings values with a BinaryWriter, followed by
' three length-prefixed JPEG blocks. A reader must take the fields in exactly this order and with
' the same types, because the format carries no field names, markers or counts. A write error is
' shown in a message box, and the stream is closed whether or not writing succeeded.
Imports System.IO

Partial Public Class FormMain
    Inherits Form

#Region "Variablen"


#End Region

#Region "Menü"



    ''' <summary>
    ''' Runs only on the save menu click, and nothing is written unless the dialog returns OK.
    ''' </summary>
    Private Sub SpeichernToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpeichernToolStripMenuItem.Click
        Dim sf As New SaveFileDialog()
        sf.Filter = "SYDENOR-Fixvis Datendatei *.Fixvis|*.Fixvis"
        ' The remembered folder is used only if it still exists on disk; otherwise the dialog
        ' falls back to its own default.
        If System.IO.Directory.Exists(My.Settings.Verzeichnis) = True Then
            sf.InitialDirectory = My.Settings.Verzeichnis
        End If
        ' If filename points to an existing file, its folder and name override the remembered
        ' folder, so the dialog proposes overwriting that file.
        If System.IO.File.Exists(filename) Then
            sf.InitialDirectory = System.IO.Path.GetDirectoryName(filename)
            sf.FileName = System.IO.Path.GetFileName(filename)
        End If


        If (sf.ShowDialog = Windows.Forms.DialogResult.OK) Then
            ' The folder is stored before any writing starts, so the setting is updated even if
            ' the write later fails.
            My.Settings.Verzeichnis = System.IO.Path.GetDirectoryName(sf.FileName)
            ' Declared outside the Try so that the Finally block can reach it and close it.
            Dim fs As FileStream = Nothing
            Try
                ' FileMode.Create makes a new file or truncates an existing one, so an old file is
                ' replaced by whatever this run writes.
                fs = New FileStream(sf.FileName, FileMode.Create, FileAccess.Write)
                ' BinaryWriter writes strings with a length prefix, each Integer as 4
                ' little-endian bytes, each Single as 4 bytes and each Boolean as 1 byte, so the
                ' declared type of every setting decides its size in the file.
                Dim sw As New BinaryWriter(fs)

                ' From here on, the order of the Write calls is the file format; inserting,
                ' removing or reordering a line shifts every later field for the reader.
                sw.Write(My.Settings.Bildgröße)
                sw.Write(My.Settings.Bildpfad)
                sw.Write(My.Settings.Breite)
                sw.Write(My.Settings.DruckAusgleichX)
                sw.Write(My.Settings.DruckAusgleichY)
                sw.Write(My.Settings.Fax)
                sw.Write(My.Settings.Firma)
                ' A font is stored as six values (name, size as Single, then bold, italic,
                ' underline and strikeout flags) rather than as one object, so the reader has to
                ' rebuild the Font from these six values.
                sw.Write(My.Settings.Font.Name)
                sw.Write(My.Settings.Font.Size)
                sw.Write(My.Settings.Font.Bold)
                sw.Write(My.Settings.Font.Italic)
                sw.Write(My.Settings.Font.Underline)
                sw.Write(My.Settings.Font.Strikeout)
                sw.Write(My.Settings.FontKlein.Name)
                sw.Write(My.Settings.FontKlein.Size)
                sw.Write(My.Settings.FontKlein.Bold)
                sw.Write(My.Settings.FontKlein.Italic)
                sw.Write(My.Settings.FontKlein.Underline)
                sw.Write(My.Settings.FontKlein.Strikeout)
                ' Colors are stored as one signed ARGB Int32; for example, opaque red gives ToArgb
                ' = -65536 (hex FFFF0000), which Color.FromArgb turns back into the same color.
                sw.Write(My.Settings.Hintergrundfarbe.ToArgb)
                sw.Write(My.Settings.Höhe)
                sw.Write(My.Settings.Homepage)
                sw.Write(My.Settings.Mail)
                sw.Write(My.Settings.Mobil)
                sw.Write(My.Settings.MusterBild)
                sw.Write(My.Settings.MusterHelligkeit)
                sw.Write(My.Settings.MusterSchnitt)
                sw.Write(My.Settings.MusterTransparenz)
                sw.Write(My.Settings.Name)
                sw.Write(My.Settings.Ort)
                sw.Write(My.Settings.Schnittmarken)
                sw.Write(My.Settings.SeiteAbstandRechts)
                sw.Write(My.Settings.SeiteAbstandUnten)
                sw.Write(My.Settings.SeiteRandLinks)
                sw.Write(My.Settings.SeiteRandOben)
                sw.Write(My.Settings.Straße)
                sw.Write(My.Settings.Telefon)
                sw.Write(My.Settings.Textausrichtung)
                sw.Write(My.Settings.FontFarbe.ToArgb)
                sw.Write(My.Settings.FontKleinFarbe.ToArgb)
                sw.Write(My.Settings.Textrand)
                sw.Write(My.Settings.ÜberdruckX)
                sw.Write(My.Settings.ÜberdruckY)
                sw.Write(My.Settings.Zusatz)
                ' The program version sits in the middle of the record rather than as a header, so
                ' a reader only reaches it after reading every field before it.
                sw.Write(My.Settings.Programmversion)
                sw.Write(My.Settings.HintergrundFile)
                sw.Write(My.Settings.HintergrundFarbüberlauf.ToArgb)
                sw.Write(My.Settings.FontFarbverlaufFarbe.ToArgb)
                sw.Write(My.Settings.FontKleinFarbverlaufFarbe.ToArgb)
                sw.Write(My.Settings.FontSchattenFarbe.ToArgb)
                sw.Write(My.Settings.FontKleinSchattenFarbe.ToArgb)
                sw.Write(My.Settings.FontFarbverlaufRichtung)
                sw.Write(My.Settings.FontKleinFarbverlaufRichtung)
                sw.Write(My.Settings.FontSchattenRichtung)
                sw.Write(My.Settings.FontKleinSchattenRichtung)
                sw.Write(My.Settings.FontSchattenStärke)
                sw.Write(My.Settings.FontKleinSchattenStärke)
                sw.Write(My.Settings.HintergrundArt)
                sw.Write(My.Settings.HintergrundFarbüberlaufRichtung)
                sw.Write(My.Settings.FontPositionX)
                sw.Write(My.Settings.FontPositionY)
                sw.Write(My.Settings.FontKleinPositionX)
                sw.Write(My.Settings.FontKleinPositionY)
                sw.Write(My.Settings.BildPositionX)
                sw.Write(My.Settings.BildPositionY)
                sw.Write(My.Settings.FontFarbverlauf)
                sw.Write(My.Settings.FontKleinFarbverlauf)
                sw.Write(My.Settings.FontSchatten)
                sw.Write(My.Settings.FontKleinSchatten)
                sw.Write(My.Settings.Autoausrichtung)
                sw.Write(My.Settings.BildTransparent)
                sw.Write(My.Settings.BildAutogröße)
                sw.Write(My.Settings.Sonstiges1)
                sw.Write(My.Settings.Sonstiges2)
                sw.Write(My.Settings.Sonstiges3)
                sw.Write(My.Settings.Sonstiges4)
                sw.Write(My.Settings.Sonstiges5)
                sw.Write(My.Settings.Sonstiges6)
                sw.Write(My.Settings.MusterFarbverschiebung)
                sw.Write(My.Settings.Musterart)
                sw.Write(My.Settings.MusterFarbüberlaufRichtung)
                sw.Write(My.Settings.MusterFile)
                sw.Write(My.Settings.MusterFarbüberlauf.ToArgb)
                sw.Write(My.Settings.MusterFarbe.ToArgb)
                ' Each of the three free texts is a block with the same layout: text, X, Y, color,
                ' the six font values, then two effect colors, three direction and strength values
                ' and two effect switches.
                sw.Write(My.Settings.FreierText1)
                sw.Write(My.Settings.FontFrei1PositionX)
                sw.Write(My.Settings.FontFrei1PositionY)
                sw.Write(My.Settings.FontFrei1Farbe.ToArgb)

                sw.Write(My.Settings.FontFrei1.Name)
                sw.Write(My.Settings.FontFrei1.Size)
                sw.Write(My.Settings.FontFrei1.Bold)
                sw.Write(My.Settings.FontFrei1.Italic)
                sw.Write(My.Settings.FontFrei1.Underline)
                sw.Write(My.Settings.FontFrei1.Strikeout)


                sw.Write(My.Settings.FontFrei1FarbverlaufFarbe.ToArgb)
                sw.Write(My.Settings.FontFrei1SchattenFarbe.ToArgb)
                sw.Write(My.Settings.FontFrei1FarbverlaufRichtung)
                sw.Write(My.Settings.FontFrei1SchattenRichtung)
                sw.Write(My.Settings.FontFrei1SchattenStärke)
                sw.Write(My.Settings.FontFrei1Farbverlauf)
                sw.Write(My.Settings.FontFrei1Schatten)

                ' Second free-text block, in the same field order as the first.
                sw.Write(My.Settings.FreierText2)
                sw.Write(My.Settings.FontFrei2PositionX)
                sw.Write(My.Settings.FontFrei2PositionY)
                sw.Write(My.Settings.FontFrei2Farbe.ToArgb)

                sw.Write(My.Settings.FontFrei2.Name)
                sw.Write(My.Settings.FontFrei2.Size)
                sw.Write(My.Settings.FontFrei2.Bold)
                sw.Write(My.Settings.FontFrei2.Italic)
                sw.Write(My.Settings.FontFrei2.Underline)
                sw.Write(My.Settings.FontFrei2.Strikeout)

                sw.Write(My.Settings.FontFrei2FarbverlaufFarbe.ToArgb)
                sw.Write(My.Settings.FontFrei2SchattenFarbe.ToArgb)
                sw.Write(My.Settings.FontFrei2FarbverlaufRichtung)
                sw.Write(My.Settings.FontFrei2SchattenRichtung)
                sw.Write(My.Settings.FontFrei2SchattenStärke)
                sw.Write(My.Settings.FontFrei2Farbverlauf)
                sw.Write(My.Settings.FontFrei2Schatten)


                ' Third free-text block, in the same field order; it is the last settings value
                ' before the images.
                sw.Write(My.Settings.FreierText3)
                sw.Write(My.Settings.FontFrei3PositionX)
                sw.Write(My.Settings.FontFrei3PositionY)
                sw.Write(My.Settings.FontFrei3Farbe.ToArgb)

                sw.Write(My.Settings.FontFrei3.Name)
                sw.Write(My.Settings.FontFrei3.Size)
                sw.Write(My.Settings.FontFrei3.Bold)
                sw.Write(My.Settings.FontFrei3.Italic)
                sw.Write(My.Settings.FontFrei3.Underline)
                sw.Write(My.Settings.FontFrei3.Strikeout)

                sw.Write(My.Settings.FontFrei3FarbverlaufFarbe.ToArgb)
                sw.Write(My.Settings.FontFrei3SchattenFarbe.ToArgb)
                sw.Write(My.Settings.FontFrei3FarbverlaufRichtung)
                sw.Write(My.Settings.FontFrei3SchattenRichtung)
                sw.Write(My.Settings.FontFrei3SchattenStärke)
                sw.Write(My.Settings.FontFrei3Farbverlauf)
                sw.Write(My.Settings.FontFrei3Schatten)


                '####################################################
                'Bilder   Bild, Muster
                Dim byteArray As Byte() = Nothing
                ' Three image slots follow in a fixed order (Bild, bildMuster, bildHintergrund);
                ' each slot is an Int32 byte count followed by that many bytes.
                If IsNothing(prg.Bild) = False Then
                    Dim memoryStream As New MemoryStream
                    ' The image is re-encoded as JPEG whatever its source format was, so any alpha
                    ' channel is lost and the stored bytes may differ from the loaded file.
                    prg.Bild.Save(memoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    byteArray = memoryStream.ToArray()
                End If
                If IsNothing(byteArray) = False Then
                    ' The count tells the reader how many bytes to take; for example, a 20480-byte
                    ' JPEG adds 4 + 20480 = 20484 bytes to the file.
                    sw.Write(byteArray.Length)
                    sw.Write(byteArray)
                Else
                    ' An empty slot is just a count of 0 with no data after it, so the reader must
                    ' check for 0 before reading image bytes.
                    sw.Write(0)
                End If

                ' Cleared so that, when bildMuster is Nothing, the previous image's bytes are not
                ' written again in this slot.
                byteArray = Nothing
                If IsNothing(prg.bildMuster) = False Then
                    Dim memoryStream As New MemoryStream
                    prg.bildMuster.Save(memoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    byteArray = memoryStream.ToArray()
                End If
                If IsNothing(byteArray) = False Then
                    sw.Write(byteArray.Length)
                    sw.Write(byteArray)
                Else
                    sw.Write(0)
                End If

                ' Cleared again for the same reason before the background slot.
                byteArray = Nothing
                If IsNothing(prg.bildHintergrund) = False Then
                    Dim memoryStream As New MemoryStream
                    prg.bildHintergrund.Save(memoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    byteArray = memoryStream.ToArray()
                End If
                If IsNothing(byteArray) = False Then
                    sw.Write(byteArray.Length)
                    sw.Write(byteArray)
                Else
                    sw.Write(0)
                End If


                ' Closing the stream flushes the file; the Finally block calls Close again, which
                ' has no effect on a FileStream that is already closed.
                fs.Close()


            Catch ex As Exception
                ' Only the message is shown; the file keeps whatever bytes were written before the
                ' failure.
                MessageBox.Show(ex.Message)
            Finally
                ' Guards the error paths: if an exception occurs after the stream opens, this is
                ' the only place where the file handle is released.
                If fs IsNot Nothing Then fs.Close()
            End Try
        End If
    End Sub


#End Region


End Class
