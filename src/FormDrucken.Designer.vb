<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDrucken
    Inherits System.Windows.Forms.Form

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDrucken))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownAbstandUnten = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownAbstandRechts = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandOben = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownRandLinks = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonDrucken = New System.Windows.Forms.Button()
        Me.ButtonVorschau = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDownPositioin = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDownKarten = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDownÜberdruckY = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumericUpDownÜberdruckX = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDownSeitenanzahl = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDownDruckAusgleichY = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownDruckAusgleichX = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBoxSchnittmarken = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonTestkarte = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownAbstandUnten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAbstandRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandOben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRandLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownPositioin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownKarten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownÜberdruckY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownÜberdruckX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSeitenanzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDruckAusgleichY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDruckAusgleichX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.UseAntiAlias = True
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownAbstandUnten)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownAbstandRechts)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRandOben)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownRandLinks)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seiteneinstellungen"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(413, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "mm"
        '
        'NumericUpDownAbstandUnten
        '
        Me.NumericUpDownAbstandUnten.DecimalPlaces = 2
        Me.NumericUpDownAbstandUnten.Location = New System.Drawing.Point(345, 110)
        Me.NumericUpDownAbstandUnten.Name = "NumericUpDownAbstandUnten"
        Me.NumericUpDownAbstandUnten.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownAbstandUnten.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.NumericUpDownAbstandUnten, "Abstand zwischen den einzelnen Visitenkarten untereinander")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(243, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Wie groß ist der Abstand zur unteren Visitenkarte?"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(413, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "mm"
        '
        'NumericUpDownAbstandRechts
        '
        Me.NumericUpDownAbstandRechts.DecimalPlaces = 2
        Me.NumericUpDownAbstandRechts.Location = New System.Drawing.Point(345, 84)
        Me.NumericUpDownAbstandRechts.Name = "NumericUpDownAbstandRechts"
        Me.NumericUpDownAbstandRechts.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownAbstandRechts.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.NumericUpDownAbstandRechts, "Abstand zwischen den einzelnen Visitenkarten")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(237, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Wie groß ist der Abstand zur rechten Visitenkarte"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(413, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "mm"
        '
        'NumericUpDownRandOben
        '
        Me.NumericUpDownRandOben.DecimalPlaces = 2
        Me.NumericUpDownRandOben.Location = New System.Drawing.Point(345, 58)
        Me.NumericUpDownRandOben.Name = "NumericUpDownRandOben"
        Me.NumericUpDownRandOben.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownRandOben.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.NumericUpDownRandOben, "Abstand vom oberen Rand bis zur ersten Visitenkarte")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(253, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Wie groß ist der obere Rand zur ersten Visitenkarte?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(413, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "mm"
        '
        'NumericUpDownRandLinks
        '
        Me.NumericUpDownRandLinks.DecimalPlaces = 2
        Me.NumericUpDownRandLinks.Location = New System.Drawing.Point(345, 32)
        Me.NumericUpDownRandLinks.Name = "NumericUpDownRandLinks"
        Me.NumericUpDownRandLinks.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownRandLinks.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.NumericUpDownRandLinks, "Abstand vom linken Rand bis zur ersten Visitenkarte")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Wie groß ist der linke Rand zur ersten Visitenkarte?"
        '
        'ButtonDrucken
        '
        Me.ButtonDrucken.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonDrucken.Location = New System.Drawing.Point(372, 487)
        Me.ButtonDrucken.Name = "ButtonDrucken"
        Me.ButtonDrucken.Size = New System.Drawing.Size(96, 33)
        Me.ButtonDrucken.TabIndex = 1
        Me.ButtonDrucken.Text = "Drucken"
        Me.ToolTip1.SetToolTip(Me.ButtonDrucken, "Druckt die Karten aus")
        Me.ButtonDrucken.UseVisualStyleBackColor = True
        '
        'ButtonVorschau
        '
        Me.ButtonVorschau.Location = New System.Drawing.Point(270, 487)
        Me.ButtonVorschau.Name = "ButtonVorschau"
        Me.ButtonVorschau.Size = New System.Drawing.Size(96, 33)
        Me.ButtonVorschau.TabIndex = 2
        Me.ButtonVorschau.Text = "Vorschau"
        Me.ToolTip1.SetToolTip(Me.ButtonVorschau, "Zeigt die Druckvorschau")
        Me.ButtonVorschau.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(12, 487)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(96, 33)
        Me.ButtonAbbruch.TabIndex = 3
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownPositioin)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownKarten)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownÜberdruckY)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownÜberdruckX)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownSeitenanzahl)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownDruckAusgleichY)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownDruckAusgleichX)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.CheckBoxSchnittmarken)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 210)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(456, 259)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ausdruckparameter"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(407, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 13)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Stelle"
        '
        'NumericUpDownPositioin
        '
        Me.NumericUpDownPositioin.Location = New System.Drawing.Point(340, 218)
        Me.NumericUpDownPositioin.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownPositioin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownPositioin.Name = "NumericUpDownPositioin"
        Me.NumericUpDownPositioin.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownPositioin.TabIndex = 22
        Me.NumericUpDownPositioin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(14, 192)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(243, 17)
        Me.RadioButton2.TabIndex = 21
        Me.RadioButton2.Text = "Wieviele Visitenkarten sollen gedruckt werden"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(408, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Karten"
        '
        'NumericUpDownKarten
        '
        Me.NumericUpDownKarten.Location = New System.Drawing.Point(340, 192)
        Me.NumericUpDownKarten.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownKarten.Name = "NumericUpDownKarten"
        Me.NumericUpDownKarten.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownKarten.TabIndex = 19
        Me.NumericUpDownKarten.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(14, 166)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(212, 17)
        Me.RadioButton1.TabIndex = 18
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Wieviele Seiten sollen gedruckt werden"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(408, 118)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "mm"
        '
        'NumericUpDownÜberdruckY
        '
        Me.NumericUpDownÜberdruckY.DecimalPlaces = 2
        Me.NumericUpDownÜberdruckY.Location = New System.Drawing.Point(340, 111)
        Me.NumericUpDownÜberdruckY.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownÜberdruckY.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDownÜberdruckY.Name = "NumericUpDownÜberdruckY"
        Me.NumericUpDownÜberdruckY.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownÜberdruckY.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.NumericUpDownÜberdruckY, "Druckt über den Rand hinaus (keine Schnittränder)")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(288, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Um wieviel soll über den vertikalen Rand gedruckt werden?"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(408, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "mm"
        '
        'NumericUpDownÜberdruckX
        '
        Me.NumericUpDownÜberdruckX.DecimalPlaces = 2
        Me.NumericUpDownÜberdruckX.Location = New System.Drawing.Point(340, 85)
        Me.NumericUpDownÜberdruckX.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownÜberdruckX.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDownÜberdruckX.Name = "NumericUpDownÜberdruckX"
        Me.NumericUpDownÜberdruckX.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownÜberdruckX.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.NumericUpDownÜberdruckX, "Druckt über den Rand hinaus (keine Schnittränder)")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(299, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Um wieviel soll über den horizontalen Rand gedruckt werden?"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(408, 173)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Seiten"
        '
        'NumericUpDownSeitenanzahl
        '
        Me.NumericUpDownSeitenanzahl.Location = New System.Drawing.Point(340, 166)
        Me.NumericUpDownSeitenanzahl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSeitenanzahl.Name = "NumericUpDownSeitenanzahl"
        Me.NumericUpDownSeitenanzahl.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownSeitenanzahl.TabIndex = 10
        Me.NumericUpDownSeitenanzahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(408, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "mm"
        '
        'NumericUpDownDruckAusgleichY
        '
        Me.NumericUpDownDruckAusgleichY.DecimalPlaces = 2
        Me.NumericUpDownDruckAusgleichY.Location = New System.Drawing.Point(340, 59)
        Me.NumericUpDownDruckAusgleichY.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownDruckAusgleichY.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDownDruckAusgleichY.Name = "NumericUpDownDruckAusgleichY"
        Me.NumericUpDownDruckAusgleichY.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownDruckAusgleichY.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.NumericUpDownDruckAusgleichY, "Verschiebt alle Visitenkarten nach oben bzw. nach unten")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(302, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Um wieviel soll der Ausdruck nach unten verschoben werden?"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(408, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "mm"
        '
        'NumericUpDownDruckAusgleichX
        '
        Me.NumericUpDownDruckAusgleichX.DecimalPlaces = 2
        Me.NumericUpDownDruckAusgleichX.Location = New System.Drawing.Point(340, 33)
        Me.NumericUpDownDruckAusgleichX.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownDruckAusgleichX.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDownDruckAusgleichX.Name = "NumericUpDownDruckAusgleichX"
        Me.NumericUpDownDruckAusgleichX.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownDruckAusgleichX.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.NumericUpDownDruckAusgleichX, "Verschiebt alle Visitenkarten nach rechts bzw. links")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(304, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Um wieviel soll der Ausdruck nach rechts verschoben werden?"
        '
        'CheckBoxSchnittmarken
        '
        Me.CheckBoxSchnittmarken.AutoSize = True
        Me.CheckBoxSchnittmarken.Location = New System.Drawing.Point(14, 138)
        Me.CheckBoxSchnittmarken.Name = "CheckBoxSchnittmarken"
        Me.CheckBoxSchnittmarken.Size = New System.Drawing.Size(238, 17)
        Me.CheckBoxSchnittmarken.TabIndex = 0
        Me.CheckBoxSchnittmarken.Text = "Schnitthilfslinien und -marken mit ausdrucken"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSchnittmarken, "Drucke Schnittkreuze als Ausschnitthilfe mit aus")
        Me.CheckBoxSchnittmarken.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(30, 220)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(224, 13)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "Startposition der ersten Karte zum ausdrucken"
        '
        'ButtonTestkarte
        '
        Me.ButtonTestkarte.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonTestkarte.Location = New System.Drawing.Point(114, 487)
        Me.ButtonTestkarte.Name = "ButtonTestkarte"
        Me.ButtonTestkarte.Size = New System.Drawing.Size(150, 33)
        Me.ButtonTestkarte.TabIndex = 5
        Me.ButtonTestkarte.Text = "Eine Testkarte drucken"
        Me.ToolTip1.SetToolTip(Me.ButtonTestkarte, "Druckt die Karten aus")
        Me.ButtonTestkarte.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Vorlagen", "Normales Papier zum Ausschneiden", "Vorgestanzt 10 Stück 85 * 54", "Vorgestanzt 8 Stück 85 * 54", "Avery(R) Zweckform(C) Standard", "Sigel (c) Standard 85 * 55"})
        Me.ComboBox1.Location = New System.Drawing.Point(12, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(456, 21)
        Me.ComboBox1.TabIndex = 13
        '
        'FormDrucken
        '
        Me.AcceptButton = Me.ButtonDrucken
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(482, 532)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonTestkarte)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.Controls.Add(Me.ButtonVorschau)
        Me.Controls.Add(Me.ButtonDrucken)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDrucken"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drucken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownAbstandUnten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAbstandRechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandOben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRandLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownPositioin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownKarten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownÜberdruckY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownÜberdruckX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSeitenanzahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDruckAusgleichY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDruckAusgleichX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownAbstandUnten As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownAbstandRechts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRandOben As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRandLinks As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonDrucken As System.Windows.Forms.Button
    Friend WithEvents ButtonVorschau As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSchnittmarken As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSeitenanzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDruckAusgleichY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDruckAusgleichX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownÜberdruckY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownÜberdruckX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownKarten As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPositioin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ButtonTestkarte As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
