''' <summary>
''' Fills an information dialog on load with program name, version, author details, registration
''' number and a history text file, then compares the installed version with versions held by prg to
''' show update or upgrade prompts. The update and upgrade buttons open download links taken from
''' prg.
''' </summary>
Public Class FormInfo

   Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
      Me.Close()
   End Sub
   Private Sub FormInfo_Load(sender As Object, e As EventArgs) Handles Me.Load

      Me.LabelProgramm.Text = My.Settings.Programmname
      Me.LabelVersion.Text = My.Settings.Programmversion
      Me.LabelAutor.Text = "Beispielfirma" & vbNewLine
      Me.LabelAutor.Text &= "Max Mustermann" & vbNewLine
      Me.LabelAutor.Text &= "Musterstraße 1" & vbNewLine
      Me.LabelAutor.Text &= "D-12345 Musterstadt" & vbNewLine
      Me.LabelAutor.Text &= "info@beispielfirma.example" & vbNewLine
      Me.LabelAutor.Text &= "www.beispielfirma.example" & vbNewLine


      ' The label changes only when an invoice number is stored; otherwise it keeps its designer
      ' text.
      If My.Settings.Rechnungsnummer <> "" Then Me.LabelRegister.Text = "Vollversion - Rechnungsnummer: " & My.Settings.Rechnungsnummer

      ' GetUpdate runs only when no current version is cached; if the value is still empty
      ' afterwards, the update group stays hidden.
      If prg.VersionAktuell = "" Then prg.GetUpdate()


      If prg.VersionAktuell <> "" Then
         Me.GroupBox1.Visible = True

         If prg.vollversion Then
            ' Val reads the leading number with a period as decimal separator, so current "2.1"
            ' against installed "2.0" shows the prompt.
            If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
               Me.LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
               Me.LabelUpdate.ForeColor = Color.Red
               Me.ButtonUpdate.Visible = True
            End If
            ' Installed "2.0" needs an upgrade version above 2.6: "2.7" shows the box, "2.5" does
            ' not.
            If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then Me.GroupBoxUpgrade.Visible = True
         Else
            ' Other installs compare against the upgrade version, matching ButtonUpdate_Click,
            ' which then opens the upgrade link.
            If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
               Me.LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
               Me.LabelUpdate.ForeColor = Color.Red
               Me.ButtonUpdate.Visible = True
            End If
         End If
      End If

      If IO.File.Exists(Application.StartupPath & "\Historie.txt") Then Me.TextBoxHistorie.Text = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Historie.txt")

   End Sub
   Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
      ' Failures from Process.Start, such as an empty or invalid link, are shown in a message box.
      Try
         If prg.vollversion Then
            System.Diagnostics.Process.Start(prg.VersionAktuellLink)
         Else
            System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
         End If
      Catch ex As Exception
         MessageBox.Show("Fehler beim Updatedownload: " & ex.Message)
      End Try
   End Sub
   Private Sub ButtonUpgrade_Click(sender As Object, e As EventArgs) Handles ButtonUpgrade.Click
      Try
         System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
      Catch ex As Exception
         MessageBox.Show("Fehler beim Upgradedownload: " & ex.Message)
      End Try
   End Sub

   Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
      Try
         System.Diagnostics.Process.Start("http://www.beispielfirma.example")
      Catch ex As Exception

      End Try
   End Sub

End Class
