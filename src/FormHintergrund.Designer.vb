<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHintergrund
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
        Me.RadioButtonKeine = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFarbe = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFarbverlauf = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBild = New System.Windows.Forms.RadioButton()
        Me.PictureBoxFarbe = New System.Windows.Forms.PictureBox()
        Me.PictureBoxFarbverlauf = New System.Windows.Forms.PictureBox()
        Me.ComboBoxRichtung = New System.Windows.Forms.ComboBox()
        Me.ButtonBild = New System.Windows.Forms.Button()
        Me.TextBoxDatei = New System.Windows.Forms.TextBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PictureBoxFarbe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFarbverlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioButtonKeine
        '
        Me.RadioButtonKeine.Location = New System.Drawing.Point(12, 12)
        Me.RadioButtonKeine.Name = "RadioButtonKeine"
        Me.RadioButtonKeine.Size = New System.Drawing.Size(380, 24)
        Me.RadioButtonKeine.TabIndex = 0
        Me.RadioButtonKeine.Text = "kein Hintergrund"
        '
        'RadioButtonFarbe
        '
        Me.RadioButtonFarbe.Location = New System.Drawing.Point(12, 46)
        Me.RadioButtonFarbe.Name = "RadioButtonFarbe"
        Me.RadioButtonFarbe.Size = New System.Drawing.Size(150, 24)
        Me.RadioButtonFarbe.TabIndex = 1
        Me.RadioButtonFarbe.Text = "Farbe"
        '
        'RadioButtonFarbverlauf
        '
        Me.RadioButtonFarbverlauf.Location = New System.Drawing.Point(12, 80)
        Me.RadioButtonFarbverlauf.Name = "RadioButtonFarbverlauf"
        Me.RadioButtonFarbverlauf.Size = New System.Drawing.Size(150, 24)
        Me.RadioButtonFarbverlauf.TabIndex = 2
        Me.RadioButtonFarbverlauf.Text = "Farbverlauf nach"
        '
        'RadioButtonBild
        '
        Me.RadioButtonBild.Location = New System.Drawing.Point(12, 114)
        Me.RadioButtonBild.Name = "RadioButtonBild"
        Me.RadioButtonBild.Size = New System.Drawing.Size(150, 24)
        Me.RadioButtonBild.TabIndex = 4
        Me.RadioButtonBild.Text = "Bild"
        '
        'PictureBoxFarbe
        '
        Me.PictureBoxFarbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbe.Location = New System.Drawing.Point(170, 44)
        Me.PictureBoxFarbe.Name = "PictureBoxFarbe"
        Me.PictureBoxFarbe.Size = New System.Drawing.Size(40, 28)
        '
        'PictureBoxFarbverlauf
        '
        Me.PictureBoxFarbverlauf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbverlauf.Location = New System.Drawing.Point(170, 78)
        Me.PictureBoxFarbverlauf.Name = "PictureBoxFarbverlauf"
        Me.PictureBoxFarbverlauf.Size = New System.Drawing.Size(40, 28)
        '
        'ComboBoxRichtung
        '
        Me.ComboBoxRichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRichtung.Items.AddRange(New Object() {"waagerecht", "senkrecht", "diagonal fallend", "diagonal steigend"})
        Me.ComboBoxRichtung.Location = New System.Drawing.Point(222, 78)
        Me.ComboBoxRichtung.Name = "ComboBoxRichtung"
        Me.ComboBoxRichtung.Size = New System.Drawing.Size(170, 28)
        Me.ComboBoxRichtung.TabIndex = 3
        '
        'ButtonBild
        '
        Me.ButtonBild.Location = New System.Drawing.Point(170, 112)
        Me.ButtonBild.Name = "ButtonBild"
        Me.ButtonBild.Size = New System.Drawing.Size(222, 30)
        Me.ButtonBild.TabIndex = 5
        Me.ButtonBild.Text = "Bild wählen..."
        Me.ButtonBild.UseVisualStyleBackColor = True
        '
        'TextBoxDatei
        '
        Me.TextBoxDatei.Location = New System.Drawing.Point(12, 150)
        Me.TextBoxDatei.Name = "TextBoxDatei"
        Me.TextBoxDatei.ReadOnly = True
        Me.TextBoxDatei.Size = New System.Drawing.Size(380, 26)
        Me.TextBoxDatei.TabIndex = 6
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(222, 190)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(76, 30)
        Me.ButtonOk.TabIndex = 7
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(307, 190)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(85, 30)
        Me.ButtonAbbruch.TabIndex = 8
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Bilder|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Alle Dateien|*.*"
        '
        'FormHintergrund
        '
        Me.AcceptButton = Me.ButtonOk
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(404, 232)
        Me.Controls.Add(Me.RadioButtonKeine)
        Me.Controls.Add(Me.RadioButtonFarbe)
        Me.Controls.Add(Me.RadioButtonFarbverlauf)
        Me.Controls.Add(Me.RadioButtonBild)
        Me.Controls.Add(Me.PictureBoxFarbe)
        Me.Controls.Add(Me.PictureBoxFarbverlauf)
        Me.Controls.Add(Me.ComboBoxRichtung)
        Me.Controls.Add(Me.ButtonBild)
        Me.Controls.Add(Me.TextBoxDatei)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHintergrund"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hintergrund"
        CType(Me.PictureBoxFarbe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFarbverlauf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButtonKeine As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFarbe As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFarbverlauf As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBild As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBoxFarbe As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxFarbverlauf As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxRichtung As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonBild As System.Windows.Forms.Button
    Friend WithEvents TextBoxDatei As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
