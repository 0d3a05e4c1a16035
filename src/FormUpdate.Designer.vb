<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdate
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
        Me.LabelUpdate = New System.Windows.Forms.Label()
        Me.TextBoxNews = New System.Windows.Forms.TextBox()
        Me.ButtonLaden = New System.Windows.Forms.Button()
        Me.ButtonSchließen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelUpdate
        '
        Me.LabelUpdate.Location = New System.Drawing.Point(12, 12)
        Me.LabelUpdate.Name = "LabelUpdate"
        Me.LabelUpdate.Size = New System.Drawing.Size(420, 60)
        Me.LabelUpdate.TabIndex = 0
        Me.LabelUpdate.Text = "Update"
        '
        'TextBoxNews
        '
        Me.TextBoxNews.Location = New System.Drawing.Point(12, 80)
        Me.TextBoxNews.Multiline = True
        Me.TextBoxNews.Name = "TextBoxNews"
        Me.TextBoxNews.ReadOnly = True
        Me.TextBoxNews.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxNews.Size = New System.Drawing.Size(420, 160)
        Me.TextBoxNews.TabIndex = 1
        '
        'ButtonLaden
        '
        Me.ButtonLaden.Location = New System.Drawing.Point(12, 252)
        Me.ButtonLaden.Name = "ButtonLaden"
        Me.ButtonLaden.Size = New System.Drawing.Size(200, 30)
        Me.ButtonLaden.TabIndex = 2
        Me.ButtonLaden.Text = "Update laden"
        Me.ButtonLaden.UseVisualStyleBackColor = True
        '
        'ButtonSchließen
        '
        Me.ButtonSchließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonSchließen.Location = New System.Drawing.Point(312, 252)
        Me.ButtonSchließen.Name = "ButtonSchließen"
        Me.ButtonSchließen.Size = New System.Drawing.Size(120, 30)
        Me.ButtonSchließen.TabIndex = 3
        Me.ButtonSchließen.Text = "Schließen"
        Me.ButtonSchließen.UseVisualStyleBackColor = True
        '
        'FormUpdate
        '
        Me.CancelButton = Me.ButtonSchließen
        Me.ClientSize = New System.Drawing.Size(444, 294)
        Me.Controls.Add(Me.LabelUpdate)
        Me.Controls.Add(Me.TextBoxNews)
        Me.Controls.Add(Me.ButtonLaden)
        Me.Controls.Add(Me.ButtonSchließen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelUpdate As System.Windows.Forms.Label
    Friend WithEvents TextBoxNews As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLaden As System.Windows.Forms.Button
    Friend WithEvents ButtonSchließen As System.Windows.Forms.Button
End Class
