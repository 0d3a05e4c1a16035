'Platzhalter für den Werbedialog beim Beenden: die Werbung selbst wird nicht nachgebaut,
'dieses Formular zeigt nur einen kurzen Text und schließt mit einer Schaltfläche.
Public Class FormWerbung
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelText As New Label With {.Text = "Vielen Dank, dass Sie WelnoVio benutzen.", .Location = New Point(12, 12), .Size = New Size(360, 48)}
    Friend WithEvents ButtonSchließen As New Button With {.Text = "Schließen", .DialogResult = DialogResult.Cancel, .Location = New Point(252, 70), .Size = New Size(120, 30)}

    Public Sub New()
        Me.Text = "WelnoVio"
        Me.ClientSize = New Size(384, 112)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.CancelButton = ButtonSchließen
        Me.Controls.Add(LabelText)
        Me.Controls.Add(ButtonSchließen)
    End Sub

End Class
