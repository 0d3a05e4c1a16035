<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMeinung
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxMeinung = New System.Windows.Forms.TextBox()
        Me.CheckBoxNichtMehrAnzeigen = New System.Windows.Forms.CheckBox()
        Me.ButtonSenden = New System.Windows.Forms.Button()
        Me.ButtonSchließen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 24)
        Me.Label1.Text = "Wie gefällt Ihnen das Programm? Ihre Meinung hilft uns weiter."
        '
        'TextBoxMeinung
        '
        Me.TextBoxMeinung.Location = New System.Drawing.Point(12, 40)
        Me.TextBoxMeinung.Multiline = True
        Me.TextBoxMeinung.Name = "TextBoxMeinung"
        Me.TextBoxMeinung.Size = New System.Drawing.Size(420, 160)
        Me.TextBoxMeinung.TabIndex = 0
        '
        'CheckBoxNichtMehrAnzeigen
        '
        Me.CheckBoxNichtMehrAnzeigen.Location = New System.Drawing.Point(12, 208)
        Me.CheckBoxNichtMehrAnzeigen.Name = "CheckBoxNichtMehrAnzeigen"
        Me.CheckBoxNichtMehrAnzeigen.Size = New System.Drawing.Size(420, 24)
        Me.CheckBoxNichtMehrAnzeigen.TabIndex = 1
        Me.CheckBoxNichtMehrAnzeigen.Text = "nicht mehr anzeigen"
        '
        'ButtonSenden
        '
        Me.ButtonSenden.Location = New System.Drawing.Point(12, 240)
        Me.ButtonSenden.Name = "ButtonSenden"
        Me.ButtonSenden.Size = New System.Drawing.Size(120, 30)
        Me.ButtonSenden.TabIndex = 2
        Me.ButtonSenden.Text = "Senden"
        Me.ButtonSenden.UseVisualStyleBackColor = True
        '
        'ButtonSchließen
        '
        Me.ButtonSchließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonSchließen.Location = New System.Drawing.Point(312, 240)
        Me.ButtonSchließen.Name = "ButtonSchließen"
        Me.ButtonSchließen.Size = New System.Drawing.Size(120, 30)
        Me.ButtonSchließen.TabIndex = 3
        Me.ButtonSchließen.Text = "Schließen"
        Me.ButtonSchließen.UseVisualStyleBackColor = True
        '
        'FrmMeinung
        '
        Me.CancelButton = Me.ButtonSchließen
        Me.ClientSize = New System.Drawing.Size(444, 282)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxMeinung)
        Me.Controls.Add(Me.CheckBoxNichtMehrAnzeigen)
        Me.Controls.Add(Me.ButtonSenden)
        Me.Controls.Add(Me.ButtonSchließen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMeinung"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ihre Meinung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMeinung As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxNichtMehrAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonSenden As System.Windows.Forms.Button
    Friend WithEvents ButtonSchließen As System.Windows.Forms.Button
End Class
