<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBild
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBoxBild = New System.Windows.Forms.PictureBox()
        Me.ButtonWählen = New System.Windows.Forms.Button()
        Me.ButtonEntfernen = New System.Windows.Forms.Button()
        Me.CheckBoxTransparent = New System.Windows.Forms.CheckBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PictureBoxBild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxBild
        '
        Me.PictureBoxBild.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxBild.Location = New System.Drawing.Point(12, 12)
        Me.PictureBoxBild.Name = "PictureBoxBild"
        Me.PictureBoxBild.Size = New System.Drawing.Size(180, 180)
        Me.PictureBoxBild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'ButtonWählen
        '
        Me.ButtonWählen.Location = New System.Drawing.Point(204, 12)
        Me.ButtonWählen.Name = "ButtonWählen"
        Me.ButtonWählen.Size = New System.Drawing.Size(180, 30)
        Me.ButtonWählen.TabIndex = 0
        Me.ButtonWählen.Text = "Bild wählen..."
        Me.ButtonWählen.UseVisualStyleBackColor = True
        '
        'ButtonEntfernen
        '
        Me.ButtonEntfernen.Location = New System.Drawing.Point(204, 50)
        Me.ButtonEntfernen.Name = "ButtonEntfernen"
        Me.ButtonEntfernen.Size = New System.Drawing.Size(180, 30)
        Me.ButtonEntfernen.TabIndex = 1
        Me.ButtonEntfernen.Text = "Bild entfernen"
        Me.ButtonEntfernen.UseVisualStyleBackColor = True
        '
        'CheckBoxTransparent
        '
        Me.CheckBoxTransparent.Location = New System.Drawing.Point(204, 92)
        Me.CheckBoxTransparent.Name = "CheckBoxTransparent"
        Me.CheckBoxTransparent.Size = New System.Drawing.Size(180, 44)
        Me.CheckBoxTransparent.TabIndex = 2
        Me.CheckBoxTransparent.Text = "Transparent (Farbe des Punkts links oben)"
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(214, 204)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(76, 30)
        Me.ButtonOk.TabIndex = 3
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(299, 204)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(85, 30)
        Me.ButtonAbbruch.TabIndex = 4
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Bilder|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Alle Dateien|*.*"
        '
        'FormBild
        '
        Me.AcceptButton = Me.ButtonOk
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(396, 246)
        Me.Controls.Add(Me.PictureBoxBild)
        Me.Controls.Add(Me.ButtonWählen)
        Me.Controls.Add(Me.ButtonEntfernen)
        Me.Controls.Add(Me.CheckBoxTransparent)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBild"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bild"
        CType(Me.PictureBoxBild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBoxBild As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonWählen As System.Windows.Forms.Button
    Friend WithEvents ButtonEntfernen As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
