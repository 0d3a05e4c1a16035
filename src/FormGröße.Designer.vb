<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGröße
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGröße))
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownBildgröße = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownRand = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownHöhe = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownBreite = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonMusterZurücksetzen = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownBildgröße, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownHöhe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBreite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(192, 247)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(76, 30)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(101, 247)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(85, 30)
        Me.ButtonAbbruch.TabIndex = 1
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownBildgröße)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRand)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownHöhe)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownBreite)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(245, 203)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einstellungen"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(204, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "mm"
        '
        'NumericUpDownBildgröße
        '
        Me.NumericUpDownBildgröße.DecimalPlaces = 2
        Me.NumericUpDownBildgröße.Location = New System.Drawing.Point(132, 155)
        Me.NumericUpDownBildgröße.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownBildgröße.Name = "NumericUpDownBildgröße"
        Me.NumericUpDownBildgröße.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDownBildgröße.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.NumericUpDownBildgröße, "Stellt die Größe des Bildes ein")
        Me.NumericUpDownBildgröße.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Bildgröße"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(204, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "mm"
        '
        'NumericUpDownRand
        '
        Me.NumericUpDownRand.DecimalPlaces = 2
        Me.NumericUpDownRand.Location = New System.Drawing.Point(132, 129)
        Me.NumericUpDownRand.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDownRand.Name = "NumericUpDownRand"
        Me.NumericUpDownRand.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDownRand.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.NumericUpDownRand, "Bestimmt den Abstand zwischen Rand und Text")
        Me.NumericUpDownRand.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Textrand"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(204, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "mm"
        '
        'NumericUpDownHöhe
        '
        Me.NumericUpDownHöhe.DecimalPlaces = 2
        Me.NumericUpDownHöhe.Location = New System.Drawing.Point(132, 103)
        Me.NumericUpDownHöhe.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownHöhe.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDownHöhe.Name = "NumericUpDownHöhe"
        Me.NumericUpDownHöhe.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDownHöhe.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.NumericUpDownHöhe, "Stellt die Höhe der Visitenkarte in Millimeter ein")
        Me.NumericUpDownHöhe.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Höhe"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(204, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "mm"
        '
        'NumericUpDownBreite
        '
        Me.NumericUpDownBreite.DecimalPlaces = 2
        Me.NumericUpDownBreite.Location = New System.Drawing.Point(132, 77)
        Me.NumericUpDownBreite.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDownBreite.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDownBreite.Name = "NumericUpDownBreite"
        Me.NumericUpDownBreite.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDownBreite.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.NumericUpDownBreite, "Stellt die Breite der Visitenkarte in Millimeter ein")
        Me.NumericUpDownBreite.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Breite"
        '
        'ButtonMusterZurücksetzen
        '
        Me.ButtonMusterZurücksetzen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterZurücksetzen.Image = CType(resources.GetObject("ButtonMusterZurücksetzen.Image"), System.Drawing.Image)
        Me.ButtonMusterZurücksetzen.Location = New System.Drawing.Point(23, 247)
        Me.ButtonMusterZurücksetzen.Name = "ButtonMusterZurücksetzen"
        Me.ButtonMusterZurücksetzen.Size = New System.Drawing.Size(44, 30)
        Me.ButtonMusterZurücksetzen.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ButtonMusterZurücksetzen, "Stellt die Standardwerte wieder her")
        Me.ButtonMusterZurücksetzen.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Vorlagen", "Normales Papier zum Ausschneiden", "Vorgestanzt 10 Stück 85 * 54", "Vorgestanzt 8 Stück 85 * 54", "Avery(R) Zweckform(C) Standard", "Sigel (c) Standard 85 * 55"})
        Me.ComboBox1.Location = New System.Drawing.Point(24, 39)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(203, 21)
        Me.ComboBox1.TabIndex = 12
        '
        'FormGröße
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(292, 289)
        Me.Controls.Add(Me.ButtonMusterZurücksetzen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormGröße"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visitenkartengröße"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownBildgröße, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownHöhe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBreite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRand As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownHöhe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownBreite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownBildgröße As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonMusterZurücksetzen As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
