<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBestellen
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
        Me.GroupBoxBestellen = New System.Windows.Forms.GroupBox()
        Me.LabelPreis = New System.Windows.Forms.Label()
        Me.ButtonBestellen = New System.Windows.Forms.Button()
        Me.GroupBoxFreischalten = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxRechnungsnummer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxKey = New System.Windows.Forms.TextBox()
        Me.ButtonFreischalten = New System.Windows.Forms.Button()
        Me.ButtonSchließen = New System.Windows.Forms.Button()
        Me.GroupBoxBestellen.SuspendLayout()
        Me.GroupBoxFreischalten.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxBestellen
        '
        Me.GroupBoxBestellen.Controls.Add(Me.LabelPreis)
        Me.GroupBoxBestellen.Controls.Add(Me.ButtonBestellen)
        Me.GroupBoxBestellen.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxBestellen.Name = "GroupBoxBestellen"
        Me.GroupBoxBestellen.Size = New System.Drawing.Size(420, 100)
        Me.GroupBoxBestellen.TabIndex = 0
        Me.GroupBoxBestellen.TabStop = False
        Me.GroupBoxBestellen.Text = "Vollversion bestellen"
        '
        'LabelPreis
        '
        Me.LabelPreis.Location = New System.Drawing.Point(12, 28)
        Me.LabelPreis.Name = "LabelPreis"
        Me.LabelPreis.Size = New System.Drawing.Size(396, 24)
        Me.LabelPreis.TabIndex = 0
        Me.LabelPreis.Text = "Preis"
        '
        'ButtonBestellen
        '
        Me.ButtonBestellen.Location = New System.Drawing.Point(12, 58)
        Me.ButtonBestellen.Name = "ButtonBestellen"
        Me.ButtonBestellen.Size = New System.Drawing.Size(200, 30)
        Me.ButtonBestellen.TabIndex = 1
        Me.ButtonBestellen.Text = "Per E-Mail bestellen"
        Me.ButtonBestellen.UseVisualStyleBackColor = True
        '
        'GroupBoxFreischalten
        '
        Me.GroupBoxFreischalten.Controls.Add(Me.Label1)
        Me.GroupBoxFreischalten.Controls.Add(Me.TextBoxRechnungsnummer)
        Me.GroupBoxFreischalten.Controls.Add(Me.Label2)
        Me.GroupBoxFreischalten.Controls.Add(Me.TextBoxCode)
        Me.GroupBoxFreischalten.Controls.Add(Me.Label3)
        Me.GroupBoxFreischalten.Controls.Add(Me.TextBoxKey)
        Me.GroupBoxFreischalten.Controls.Add(Me.ButtonFreischalten)
        Me.GroupBoxFreischalten.Location = New System.Drawing.Point(12, 124)
        Me.GroupBoxFreischalten.Name = "GroupBoxFreischalten"
        Me.GroupBoxFreischalten.Size = New System.Drawing.Size(420, 170)
        Me.GroupBoxFreischalten.TabIndex = 1
        Me.GroupBoxFreischalten.TabStop = False
        Me.GroupBoxFreischalten.Text = "Freischalten"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.Text = "Rechnungsnummer:"
        '
        'TextBoxRechnungsnummer
        '
        Me.TextBoxRechnungsnummer.Location = New System.Drawing.Point(180, 27)
        Me.TextBoxRechnungsnummer.Name = "TextBoxRechnungsnummer"
        Me.TextBoxRechnungsnummer.Size = New System.Drawing.Size(228, 26)
        Me.TextBoxRechnungsnummer.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.Text = "Code:"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.Location = New System.Drawing.Point(180, 59)
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(228, 26)
        Me.TextBoxCode.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.Text = "Freischaltschlüssel:"
        '
        'TextBoxKey
        '
        Me.TextBoxKey.Location = New System.Drawing.Point(180, 91)
        Me.TextBoxKey.Name = "TextBoxKey"
        Me.TextBoxKey.Size = New System.Drawing.Size(228, 26)
        Me.TextBoxKey.TabIndex = 2
        '
        'ButtonFreischalten
        '
        Me.ButtonFreischalten.Location = New System.Drawing.Point(180, 128)
        Me.ButtonFreischalten.Name = "ButtonFreischalten"
        Me.ButtonFreischalten.Size = New System.Drawing.Size(140, 30)
        Me.ButtonFreischalten.TabIndex = 3
        Me.ButtonFreischalten.Text = "Freischalten"
        Me.ButtonFreischalten.UseVisualStyleBackColor = True
        '
        'ButtonSchließen
        '
        Me.ButtonSchließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonSchließen.Location = New System.Drawing.Point(312, 306)
        Me.ButtonSchließen.Name = "ButtonSchließen"
        Me.ButtonSchließen.Size = New System.Drawing.Size(120, 30)
        Me.ButtonSchließen.TabIndex = 2
        Me.ButtonSchließen.Text = "Schließen"
        Me.ButtonSchließen.UseVisualStyleBackColor = True
        '
        'FormBestellen
        '
        Me.CancelButton = Me.ButtonSchließen
        Me.ClientSize = New System.Drawing.Size(444, 348)
        Me.Controls.Add(Me.GroupBoxBestellen)
        Me.Controls.Add(Me.GroupBoxFreischalten)
        Me.Controls.Add(Me.ButtonSchließen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBestellen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bestellen und Freischalten"
        Me.GroupBoxBestellen.ResumeLayout(False)
        Me.GroupBoxFreischalten.ResumeLayout(False)
        Me.GroupBoxFreischalten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxBestellen As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPreis As System.Windows.Forms.Label
    Friend WithEvents ButtonBestellen As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFreischalten As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRechnungsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxKey As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFreischalten As System.Windows.Forms.Button
    Friend WithEvents ButtonSchließen As System.Windows.Forms.Button
End Class
