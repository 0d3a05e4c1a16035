<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSchrift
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
        Me.ButtonSchriftart = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBoxFarbe = New System.Windows.Forms.PictureBox()
        Me.CheckBoxFarbverlauf = New System.Windows.Forms.CheckBox()
        Me.PictureBoxFarbverlauf = New System.Windows.Forms.PictureBox()
        Me.ComboBoxFarbverlauf = New System.Windows.Forms.ComboBox()
        Me.CheckBoxSchatten = New System.Windows.Forms.CheckBox()
        Me.PictureBoxSchatten = New System.Windows.Forms.PictureBox()
        Me.ComboBoxSchatten = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownSchatten = New System.Windows.Forms.NumericUpDown()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        CType(Me.PictureBoxFarbe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxFarbverlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSchatten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSchatten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSchriftart
        '
        Me.ButtonSchriftart.Location = New System.Drawing.Point(12, 12)
        Me.ButtonSchriftart.Name = "ButtonSchriftart"
        Me.ButtonSchriftart.Size = New System.Drawing.Size(200, 30)
        Me.ButtonSchriftart.TabIndex = 0
        Me.ButtonSchriftart.Text = "Schriftart wählen..."
        Me.ButtonSchriftart.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 24)
        Me.Label1.Text = "Schriftfarbe"
        '
        'PictureBoxFarbe
        '
        Me.PictureBoxFarbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbe.Location = New System.Drawing.Point(170, 52)
        Me.PictureBoxFarbe.Name = "PictureBoxFarbe"
        Me.PictureBoxFarbe.Size = New System.Drawing.Size(40, 28)
        '
        'CheckBoxFarbverlauf
        '
        Me.CheckBoxFarbverlauf.Location = New System.Drawing.Point(12, 92)
        Me.CheckBoxFarbverlauf.Name = "CheckBoxFarbverlauf"
        Me.CheckBoxFarbverlauf.Size = New System.Drawing.Size(150, 24)
        Me.CheckBoxFarbverlauf.TabIndex = 1
        Me.CheckBoxFarbverlauf.Text = "Farbverlauf nach"
        '
        'PictureBoxFarbverlauf
        '
        Me.PictureBoxFarbverlauf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxFarbverlauf.Location = New System.Drawing.Point(170, 90)
        Me.PictureBoxFarbverlauf.Name = "PictureBoxFarbverlauf"
        Me.PictureBoxFarbverlauf.Size = New System.Drawing.Size(40, 28)
        '
        'ComboBoxFarbverlauf
        '
        Me.ComboBoxFarbverlauf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFarbverlauf.Items.AddRange(New Object() {"waagerecht", "senkrecht", "diagonal fallend", "diagonal steigend"})
        Me.ComboBoxFarbverlauf.Location = New System.Drawing.Point(222, 90)
        Me.ComboBoxFarbverlauf.Name = "ComboBoxFarbverlauf"
        Me.ComboBoxFarbverlauf.Size = New System.Drawing.Size(170, 28)
        Me.ComboBoxFarbverlauf.TabIndex = 2
        '
        'CheckBoxSchatten
        '
        Me.CheckBoxSchatten.Location = New System.Drawing.Point(12, 130)
        Me.CheckBoxSchatten.Name = "CheckBoxSchatten"
        Me.CheckBoxSchatten.Size = New System.Drawing.Size(150, 24)
        Me.CheckBoxSchatten.TabIndex = 3
        Me.CheckBoxSchatten.Text = "Schatten"
        '
        'PictureBoxSchatten
        '
        Me.PictureBoxSchatten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxSchatten.Location = New System.Drawing.Point(170, 128)
        Me.PictureBoxSchatten.Name = "PictureBoxSchatten"
        Me.PictureBoxSchatten.Size = New System.Drawing.Size(40, 28)
        '
        'ComboBoxSchatten
        '
        Me.ComboBoxSchatten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSchatten.Items.AddRange(New Object() {"links oben", "oben", "rechts oben", "rechts", "rechts unten", "unten", "links unten", "links"})
        Me.ComboBoxSchatten.Location = New System.Drawing.Point(222, 128)
        Me.ComboBoxSchatten.Name = "ComboBoxSchatten"
        Me.ComboBoxSchatten.Size = New System.Drawing.Size(170, 28)
        Me.ComboBoxSchatten.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 170)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 24)
        Me.Label2.Text = "Schattenabstand (mm)"
        '
        'NumericUpDownSchatten
        '
        Me.NumericUpDownSchatten.DecimalPlaces = 1
        Me.NumericUpDownSchatten.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownSchatten.Location = New System.Drawing.Point(222, 168)
        Me.NumericUpDownSchatten.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownSchatten.Name = "NumericUpDownSchatten"
        Me.NumericUpDownSchatten.Size = New System.Drawing.Size(80, 26)
        Me.NumericUpDownSchatten.TabIndex = 5
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(222, 212)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(76, 30)
        Me.ButtonOk.TabIndex = 6
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(307, 212)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(85, 30)
        Me.ButtonAbbruch.TabIndex = 7
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'FormSchrift
        '
        Me.AcceptButton = Me.ButtonOk
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(404, 254)
        Me.Controls.Add(Me.ButtonSchriftart)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBoxFarbe)
        Me.Controls.Add(Me.CheckBoxFarbverlauf)
        Me.Controls.Add(Me.PictureBoxFarbverlauf)
        Me.Controls.Add(Me.ComboBoxFarbverlauf)
        Me.Controls.Add(Me.CheckBoxSchatten)
        Me.Controls.Add(Me.PictureBoxSchatten)
        Me.Controls.Add(Me.ComboBoxSchatten)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDownSchatten)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSchrift"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Schrift"
        CType(Me.PictureBoxFarbe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxFarbverlauf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSchatten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSchatten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonSchriftart As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxFarbe As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxFarbverlauf As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBoxFarbverlauf As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxFarbverlauf As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxSchatten As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBoxSchatten As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxSchatten As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSchatten As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
