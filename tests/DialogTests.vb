Imports WelnoVio

Public Class DialogTests

    ''' <summary>
    ''' Checks that unlocking with a wrong key, once with an invoice number and once without, shows
    ''' one message each time and leaves the program in shareware state.
    ''' </summary>
    <Fact>
    Public Sub FreischaltenMitFalschemSchlüsselBleibtShareware()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   Dim meldungen As New List(Of String)
                   ' Each row holds invoice number, code and key, in the order the text boxes are
                   ' filled. Both rows carry the same code and key and differ only by the empty
                   ' invoice number.
                   For Each daten As String() In {New String() {"1030001", "X1", "ABCDEF12"}, New String() {"", "X1", "ABCDEF12"}}
                       Ui.Antworte(Function(f) TypeOf f Is FormBestellen,
                                   Sub(f)
                                       Dim b = CType(f, FormBestellen)
                                       b.TextBoxRechnungsnummer.Text = daten(0)
                                       b.TextBoxCode.Text = daten(1)
                                       b.TextBoxKey.Text = daten(2)
                                       ' The message box answer is set up inside the order dialog,
                                       ' just before ButtonFreischalten, because the message
                                       ' appears while that click runs. Its control texts are
                                       ' joined into one entry per message.
                                       Ui.Antworte(Function(m) m.Text = "Freischalten", Sub(m)
                                                                                            meldungen.Add(String.Join(" ", Ui.Alle(m).ConvertAll(Function(c) c.Text)))
                                                                                            Ui.Klicke(m, "OK")
                                                                                        End Sub)
                                       b.ButtonFreischalten.PerformClick()
                                       ' Closing the order form ends its modal run, so
                                       ' ButtonBestellen.PerformClick returns and the next row can
                                       ' start.
                                       b.Close()
                                   End Sub)
                       form.ButtonBestellen.PerformClick()
                   Next
                   Assert.Equal(2, meldungen.Count)
                   ' Two messages and an empty stored key show that neither attempt unlocked, and
                   ' the order menu entries and button stay available as in shareware.
                   Assert.False(prg.vollversion)
                   Assert.Equal("", WelnoVio.My.MySettings.Default.Key)
                   Assert.True(form.BestellenToolStripMenuItem.Available)
                   Assert.True(form.FreischaltenToolStripMenuItem.Available)
                   Assert.True(form.ButtonBestellen.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that the update dialog offers a download when UpdateVorhanden names a version and
    ''' calls the installed version current when it is empty.
    ''' </summary>
    <Fact>
    Public Sub UpdateDialogUnterscheidetNeueVonAktuellerVersion()
        Ui.Run(Sub()
                   Dim text As String = ""
                   Dim laden As Boolean
                   ' This answer is set up before the start because the dialog appears while the
                   ' main form is starting.
                   Ui.Antworte(Function(f) TypeOf f Is FormUpdate, Sub(f)
                                                                       text = CType(f, FormUpdate).LabelUpdate.Text
                                                                       laden = CType(f, FormUpdate).ButtonLaden.Visible
                                                                       f.Close()
                                                                   End Sub)
                   ' Reset clears settings left by earlier tests, so UpdateZähler starts from its
                   ' default and is expected to be 1 after this single start.
                   WelnoVio.My.MySettings.Default.Reset()
                   WelnoVio.My.MySettings.Default.UpdateVorhanden = "9.1"
                   Dim form = Ui.Starte(False)
                   Assert.Contains("9.1", text)
                   Assert.True(laden)
                   Assert.True(form.ButtonUpdate.Visible)
                   Assert.Equal(1, WelnoVio.My.MySettings.Default.UpdateZähler)

                   ' With UpdateVorhanden empty, a click on ButtonUpdate opens the dialog with the
                   ' "ist aktuell" text and a hidden download button.
                   WelnoVio.My.MySettings.Default.UpdateVorhanden = ""
                   Ui.Antworte(Function(f) TypeOf f Is FormUpdate, Sub(f)
                                                                       text = CType(f, FormUpdate).LabelUpdate.Text
                                                                       laden = CType(f, FormUpdate).ButtonLaden.Visible
                                                                       f.Close()
                                                                   End Sub)
                   form.ButtonUpdate.PerformClick()
                   Assert.Contains("ist aktuell", text)
                   Assert.False(laden)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that closing the main form asks for an opinion until "do not show again" is ticked,
    ''' while FormWerbung appears on every close.
    ''' </summary>
    <Fact>
    Public Sub BeendenFragtNachMeinungBisNichtMehrAnzeigen()
        Ui.Run(Sub()
                   Dim gezeigt As New List(Of String)
                   ' Records each dialog's type name. For FrmMeinung it also ticks the checkbox
                   ' and sets up the answer for the FormWerbung that follows, before closing.
                   Dim antwort As Action(Of Form) = Sub(f)
                                                        gezeigt.Add(f.GetType().Name)
                                                        If TypeOf f Is FrmMeinung Then
                                                            CType(f, FrmMeinung).CheckBoxNichtMehrAnzeigen.Checked = True
                                                            Ui.Antworte(Function(w) TypeOf w Is FormWerbung, Sub(w)
                                                                                                                 gezeigt.Add(w.GetType().Name)
                                                                                                                 w.Close()
                                                                                                             End Sub)
                                                        End If
                                                        f.Close()
                                                    End Sub
                   Dim form = Ui.Starte()
                   Ui.Antworte(Function(f) TypeOf f Is FrmMeinung OrElse TypeOf f Is FormWerbung, antwort)
                   ' On this first close FrmMeinung comes first and FormWerbung second, and the
                   ' ticked checkbox ends up stored in DialogMeinung.
                   form.Close()
                   Assert.Equal({"FrmMeinung", "FormWerbung"}, gezeigt.ToArray())
                   Assert.True(WelnoVio.My.MySettings.Default.DialogMeinung)

                   gezeigt.Clear()
                   ' The closed main form is reopened through its My.Forms default instance, which
                   ' hands out a new form once the old one is disposed.
                   form = WelnoVio.My.MyProject.Forms.FormMain
                   form.Show()
                   Ui.Antworte(Function(f) TypeOf f Is FrmMeinung OrElse TypeOf f Is FormWerbung, antwort)
                   form.Close()
                   Assert.Equal({"FormWerbung"}, gezeigt.ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub HilfeÖffnetDieHilfedateiImHilfeprogramm()
        Ui.Run(Sub()
                   Dim form = Ui.Starte()
                   'Mono startet das Hilfeprogramm aus MONO_HELP_VIEWER; dieses schreibt auf, was es öffnen soll
                   Dim protokoll = IO.Path.Combine(IO.Path.GetTempPath(), "welnovio-hilfe.txt")
                   ' The shell script writes its arguments into the protocol file. Deleting that
                   ' file first means only this run's call can create it.
                   Dim programm = IO.Path.Combine(IO.Path.GetTempPath(), "welnovio-hilfe.sh")
                   IO.File.Delete(protokoll)
                   IO.File.WriteAllText(programm, "#!/bin/sh" & vbLf & "echo ""$@"" > " & protokoll & vbLf)
                   ' Without the execute bit the script could not be started as a program.
                   Process.Start("chmod", "+x " & programm).WaitForExit()
                   Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", programm)
                   Try
                       form.HilfeToolStripMenuItem1.PerformClick()
                       ' Waits up to 50 × 100 ms = 5 seconds for the script, because it runs in
                       ' its own process and the click may return before it writes.
                       For i As Integer = 1 To 50
                           If IO.File.Exists(protokoll) Then Exit For
                           Threading.Thread.Sleep(100)
                       Next
                   Finally
                       ' Clearing the variable in Finally keeps the script from being used by
                       ' later tests, even when the click throws.
                       Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
                   End Try
                   Assert.Equal("hilfe.chm", IO.File.ReadAllText(protokoll).Trim())
                   Dim datei = IO.Path.Combine(Application.StartupPath, "hilfe.chm")
                   ' "ITSF" is the four-byte signature at the start of a Compiled HTML Help file.
                   Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(datei), 0, 4))
               End Sub)
    End Sub

End Class
