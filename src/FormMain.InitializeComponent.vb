Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LernvideoAnsehenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachUpdatesSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreischaltenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportanfrageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelVisitenkarte = New System.Windows.Forms.Panel()
        Me.PanelMitte = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelLinks = New System.Windows.Forms.Panel()
        Me.ButtonFontKlein = New System.Windows.Forms.Button()
        Me.ButtonFontGroß = New System.Windows.Forms.Button()
        Me.ButtonFontFrei3 = New System.Windows.Forms.Button()
        Me.ButtonFontFrei2 = New System.Windows.Forms.Button()
        Me.ButtonFontFrei1 = New System.Windows.Forms.Button()
        Me.TextBoxFreierText3 = New System.Windows.Forms.TextBox()
        Me.TextBoxFreierText2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxFreierText1 = New System.Windows.Forms.TextBox()
        Me.PanelTitelAbsender = New System.Windows.Forms.Panel()
        Me.TextBoxSonstiges4 = New System.Windows.Forms.TextBox()
        Me.TextBoxSonstiges3 = New System.Windows.Forms.TextBox()
        Me.TextBoxSonstiges2 = New System.Windows.Forms.TextBox()
        Me.TextBoxSonstiges = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxFirma = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxZusatz = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxStraße = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxOrt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxTelefon = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxMobil = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxHomepage = New System.Windows.Forms.TextBox()
        Me.TextBoxFax = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxMail = New System.Windows.Forms.TextBox()
        Me.PanelRechts = New System.Windows.Forms.Panel()
        Me.PanelSchieber = New System.Windows.Forms.Panel()
        Me.ButtonMusterZurücksetzen = New System.Windows.Forms.Button()
        Me.LabelHelligkeit = New System.Windows.Forms.Label()
        Me.LabelTransparenz = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TrackBarHelligkeit = New System.Windows.Forms.TrackBar()
        Me.TrackBarTransparenz = New System.Windows.Forms.TrackBar()
        Me.TrackBarFarbverschiebung = New System.Windows.Forms.TrackBar()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonKartengröße = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSchriftGross = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSchriftKlein = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonHintergrund = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonBild = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonLinks1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZentriert1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRechts1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonLinks2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZentriert2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRechts2 = New System.Windows.Forms.ToolStripButton()
        Me.PanelTitelEinstellungen = New System.Windows.Forms.Panel()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelUnten = New System.Windows.Forms.Panel()
        Me.ButtonLaden = New System.Windows.Forms.Button()
        Me.ButtonSpeichernBrief = New System.Windows.Forms.Button()
        Me.ButtonBestellen = New System.Windows.Forms.Button()
        Me.ButtonLernvideo = New System.Windows.Forms.Button()
        Me.ButtonVorschau = New System.Windows.Forms.Button()
        Me.ButtonDrucken = New System.Windows.Forms.Button()
        Me.PanelMusterSchnitt = New System.Windows.Forms.Panel()
        Me.ButtonDesignStart = New System.Windows.Forms.Button()
        Me.ButtonMusterLöschen = New System.Windows.Forms.Button()
        Me.ButtonSchnittVor = New System.Windows.Forms.Button()
        Me.ButtonSchnittZurück = New System.Windows.Forms.Button()
        Me.PanelMusterBild = New System.Windows.Forms.Panel()
        Me.ButtonMusterBildStart = New System.Windows.Forms.Button()
        Me.ButtonMusterFarbe = New System.Windows.Forms.Button()
        Me.LinkLabelMusterladen = New System.Windows.Forms.LinkLabel()
        Me.ButtonMusterZurück = New System.Windows.Forms.Button()
        Me.ButtonMusterVor = New System.Windows.Forms.Button()
        Me.TimerMuster = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.PanelVisitenkarte.SuspendLayout()
        Me.PanelMitte.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLinks.SuspendLayout()
        Me.PanelRechts.SuspendLayout()
        Me.PanelSchieber.SuspendLayout()
        CType(Me.TrackBarHelligkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarTransparenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarFarbverschiebung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelUnten.SuspendLayout()
        Me.PanelMusterSchnitt.SuspendLayout()
        Me.PanelMusterBild.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1857, 35)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LadenToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.ToolStripSeparator1, Me.DruckenToolStripMenuItem, Me.ToolStripSeparator2, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(65, 29)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'LadenToolStripMenuItem
        '
        Me.LadenToolStripMenuItem.Image = CType(resources.GetObject("LadenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LadenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LadenToolStripMenuItem.Name = "LadenToolStripMenuItem"
        Me.LadenToolStripMenuItem.Size = New System.Drawing.Size(174, 30)
        Me.LadenToolStripMenuItem.Text = "Öffnen"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Image = CType(resources.GetObject("SpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpeichernToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(174, 30)
        Me.SpeichernToolStripMenuItem.Text = "Speichern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Image = CType(resources.GetObject("DruckenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DruckenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(174, 30)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = CType(resources.GetObject("BeendenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeendenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(174, 30)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem1, Me.LernvideoAnsehenToolStripMenuItem, Me.ToolStripSeparator3, Me.HomepageToolStripMenuItem, Me.NachUpdatesSuchenToolStripMenuItem, Me.BestellenToolStripMenuItem, Me.FreischaltenToolStripMenuItem, Me.SupportanfrageToolStripMenuItem, Me.ToolStripSeparator4, Me.InfoToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(60, 29)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'HilfeToolStripMenuItem1
        '
        Me.HilfeToolStripMenuItem1.Image = CType(resources.GetObject("HilfeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HilfeToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.HilfeToolStripMenuItem1.Name = "HilfeToolStripMenuItem1"
        Me.HilfeToolStripMenuItem1.Size = New System.Drawing.Size(268, 30)
        Me.HilfeToolStripMenuItem1.Text = "Hilfe"
        '
        'LernvideoAnsehenToolStripMenuItem
        '
        Me.LernvideoAnsehenToolStripMenuItem.Image = CType(resources.GetObject("LernvideoAnsehenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LernvideoAnsehenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LernvideoAnsehenToolStripMenuItem.Name = "LernvideoAnsehenToolStripMenuItem"
        Me.LernvideoAnsehenToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.LernvideoAnsehenToolStripMenuItem.Text = "Lernvideo ansehen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(265, 6)
        '
        'HomepageToolStripMenuItem
        '
        Me.HomepageToolStripMenuItem.Image = CType(resources.GetObject("HomepageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HomepageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.HomepageToolStripMenuItem.Name = "HomepageToolStripMenuItem"
        Me.HomepageToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.HomepageToolStripMenuItem.Text = "Homepage"
        '
        'NachUpdatesSuchenToolStripMenuItem
        '
        Me.NachUpdatesSuchenToolStripMenuItem.Image = CType(resources.GetObject("NachUpdatesSuchenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NachUpdatesSuchenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.NachUpdatesSuchenToolStripMenuItem.Name = "NachUpdatesSuchenToolStripMenuItem"
        Me.NachUpdatesSuchenToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.NachUpdatesSuchenToolStripMenuItem.Text = "Nach Updates suchen"
        '
        'BestellenToolStripMenuItem
        '
        Me.BestellenToolStripMenuItem.Image = CType(resources.GetObject("BestellenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BestellenToolStripMenuItem.Name = "BestellenToolStripMenuItem"
        Me.BestellenToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.BestellenToolStripMenuItem.Text = "Bestellen"
        '
        'FreischaltenToolStripMenuItem
        '
        Me.FreischaltenToolStripMenuItem.Image = CType(resources.GetObject("FreischaltenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FreischaltenToolStripMenuItem.Name = "FreischaltenToolStripMenuItem"
        Me.FreischaltenToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.FreischaltenToolStripMenuItem.Text = "Freischalten"
        '
        'SupportanfrageToolStripMenuItem
        '
        Me.SupportanfrageToolStripMenuItem.Image = CType(resources.GetObject("SupportanfrageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupportanfrageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SupportanfrageToolStripMenuItem.Name = "SupportanfrageToolStripMenuItem"
        Me.SupportanfrageToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.SupportanfrageToolStripMenuItem.Text = "Supportanfrage"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(265, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = CType(resources.GetObject("InfoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(268, 30)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'PanelVisitenkarte
        '
        Me.PanelVisitenkarte.BackColor = System.Drawing.Color.Transparent
        Me.PanelVisitenkarte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelVisitenkarte.Controls.Add(Me.PanelMitte)
        Me.PanelVisitenkarte.Controls.Add(Me.PanelLinks)
        Me.PanelVisitenkarte.Controls.Add(Me.PanelRechts)
        Me.PanelVisitenkarte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVisitenkarte.Location = New System.Drawing.Point(0, 35)
        Me.PanelVisitenkarte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelVisitenkarte.Name = "PanelVisitenkarte"
        Me.PanelVisitenkarte.Size = New System.Drawing.Size(1857, 930)
        Me.PanelVisitenkarte.TabIndex = 1
        '
        'PanelMitte
        '
        Me.PanelMitte.Controls.Add(Me.PictureBox1)
        Me.PanelMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMitte.Location = New System.Drawing.Point(398, 0)
        Me.PanelMitte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelMitte.Name = "PanelMitte"
        Me.PanelMitte.Size = New System.Drawing.Size(1245, 928)
        Me.PanelMitte.TabIndex = 38
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1245, 928)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'PanelLinks
        '
        Me.PanelLinks.AutoScroll = True
        Me.PanelLinks.BackColor = System.Drawing.Color.Transparent
        Me.PanelLinks.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelLinks.Controls.Add(Me.ButtonFontKlein)
        Me.PanelLinks.Controls.Add(Me.ButtonFontGroß)
        Me.PanelLinks.Controls.Add(Me.ButtonFontFrei3)
        Me.PanelLinks.Controls.Add(Me.ButtonFontFrei2)
        Me.PanelLinks.Controls.Add(Me.ButtonFontFrei1)
        Me.PanelLinks.Controls.Add(Me.TextBoxFreierText3)
        Me.PanelLinks.Controls.Add(Me.TextBoxFreierText2)
        Me.PanelLinks.Controls.Add(Me.Label12)
        Me.PanelLinks.Controls.Add(Me.TextBoxFreierText1)
        Me.PanelLinks.Controls.Add(Me.PanelTitelAbsender)
        Me.PanelLinks.Controls.Add(Me.TextBoxSonstiges4)
        Me.PanelLinks.Controls.Add(Me.TextBoxSonstiges3)
        Me.PanelLinks.Controls.Add(Me.TextBoxSonstiges2)
        Me.PanelLinks.Controls.Add(Me.TextBoxSonstiges)
        Me.PanelLinks.Controls.Add(Me.Label11)
        Me.PanelLinks.Controls.Add(Me.Label1)
        Me.PanelLinks.Controls.Add(Me.TextBoxFirma)
        Me.PanelLinks.Controls.Add(Me.Label2)
        Me.PanelLinks.Controls.Add(Me.TextBoxName)
        Me.PanelLinks.Controls.Add(Me.Label3)
        Me.PanelLinks.Controls.Add(Me.TextBoxZusatz)
        Me.PanelLinks.Controls.Add(Me.Label4)
        Me.PanelLinks.Controls.Add(Me.TextBoxStraße)
        Me.PanelLinks.Controls.Add(Me.Label5)
        Me.PanelLinks.Controls.Add(Me.TextBoxOrt)
        Me.PanelLinks.Controls.Add(Me.Label6)
        Me.PanelLinks.Controls.Add(Me.TextBoxTelefon)
        Me.PanelLinks.Controls.Add(Me.Label7)
        Me.PanelLinks.Controls.Add(Me.TextBoxMobil)
        Me.PanelLinks.Controls.Add(Me.Label8)
        Me.PanelLinks.Controls.Add(Me.TextBoxHomepage)
        Me.PanelLinks.Controls.Add(Me.TextBoxFax)
        Me.PanelLinks.Controls.Add(Me.Label10)
        Me.PanelLinks.Controls.Add(Me.Label9)
        Me.PanelLinks.Controls.Add(Me.TextBoxMail)
        Me.PanelLinks.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLinks.Location = New System.Drawing.Point(0, 0)
        Me.PanelLinks.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelLinks.Name = "PanelLinks"
        Me.PanelLinks.Size = New System.Drawing.Size(398, 928)
        Me.PanelLinks.TabIndex = 36
        '
        'ButtonFontKlein
        '
        Me.ButtonFontKlein.BackgroundImage = CType(resources.GetObject("ButtonFontKlein.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFontKlein.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonFontKlein.Location = New System.Drawing.Point(333, 154)
        Me.ButtonFontKlein.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonFontKlein.Name = "ButtonFontKlein"
        Me.ButtonFontKlein.Size = New System.Drawing.Size(28, 31)
        Me.ButtonFontKlein.TabIndex = 63
        Me.ButtonFontKlein.UseVisualStyleBackColor = True
        '
        'ButtonFontGroß
        '
        Me.ButtonFontGroß.BackgroundImage = CType(resources.GetObject("ButtonFontGroß.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFontGroß.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonFontGroß.Location = New System.Drawing.Point(333, 62)
        Me.ButtonFontGroß.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonFontGroß.Name = "ButtonFontGroß"
        Me.ButtonFontGroß.Size = New System.Drawing.Size(28, 31)
        Me.ButtonFontGroß.TabIndex = 62
        Me.ButtonFontGroß.UseVisualStyleBackColor = True
        '
        'ButtonFontFrei3
        '
        Me.ButtonFontFrei3.BackgroundImage = CType(resources.GetObject("ButtonFontFrei3.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFontFrei3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonFontFrei3.Location = New System.Drawing.Point(333, 732)
        Me.ButtonFontFrei3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonFontFrei3.Name = "ButtonFontFrei3"
        Me.ButtonFontFrei3.Size = New System.Drawing.Size(28, 31)
        Me.ButtonFontFrei3.TabIndex = 61
        Me.ButtonFontFrei3.UseVisualStyleBackColor = True
        '
        'ButtonFontFrei2
        '
        Me.ButtonFontFrei2.BackgroundImage = CType(resources.GetObject("ButtonFontFrei2.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFontFrei2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonFontFrei2.Location = New System.Drawing.Point(333, 692)
        Me.ButtonFontFrei2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonFontFrei2.Name = "ButtonFontFrei2"
        Me.ButtonFontFrei2.Size = New System.Drawing.Size(28, 31)
        Me.ButtonFontFrei2.TabIndex = 60
        Me.ButtonFontFrei2.UseVisualStyleBackColor = True
        '
        'ButtonFontFrei1
        '
        Me.ButtonFontFrei1.BackgroundImage = CType(resources.GetObject("ButtonFontFrei1.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFontFrei1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonFontFrei1.Location = New System.Drawing.Point(333, 652)
        Me.ButtonFontFrei1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonFontFrei1.Name = "ButtonFontFrei1"
        Me.ButtonFontFrei1.Size = New System.Drawing.Size(28, 31)
        Me.ButtonFontFrei1.TabIndex = 59
        Me.ButtonFontFrei1.UseVisualStyleBackColor = True
        '
        'TextBoxFreierText3
        '
        Me.TextBoxFreierText3.BackColor = System.Drawing.Color.White
        Me.TextBoxFreierText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFreierText3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FreierText3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFreierText3.Location = New System.Drawing.Point(129, 732)
        Me.TextBoxFreierText3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxFreierText3.Name = "TextBoxFreierText3"
        Me.TextBoxFreierText3.Size = New System.Drawing.Size(194, 26)
        Me.TextBoxFreierText3.TabIndex = 58
        Me.TextBoxFreierText3.Text = My.MySettings.Default.FreierText3
        '
        'TextBoxFreierText2
        '
        Me.TextBoxFreierText2.BackColor = System.Drawing.Color.White
        Me.TextBoxFreierText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFreierText2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FreierText2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFreierText2.Location = New System.Drawing.Point(129, 692)
        Me.TextBoxFreierText2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxFreierText2.Name = "TextBoxFreierText2"
        Me.TextBoxFreierText2.Size = New System.Drawing.Size(194, 26)
        Me.TextBoxFreierText2.TabIndex = 56
        Me.TextBoxFreierText2.Text = My.MySettings.Default.FreierText2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 655)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 20)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Freier Text"
        '
        'TextBoxFreierText1
        '
        Me.TextBoxFreierText1.BackColor = System.Drawing.Color.White
        Me.TextBoxFreierText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFreierText1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FreierText1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFreierText1.Location = New System.Drawing.Point(129, 652)
        Me.TextBoxFreierText1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxFreierText1.Name = "TextBoxFreierText1"
        Me.TextBoxFreierText1.Size = New System.Drawing.Size(194, 26)
        Me.TextBoxFreierText1.TabIndex = 54
        Me.TextBoxFreierText1.Text = My.MySettings.Default.FreierText1
        '
        'PanelTitelAbsender
        '
        Me.PanelTitelAbsender.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelTitelAbsender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTitelAbsender.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitelAbsender.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitelAbsender.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelTitelAbsender.Name = "PanelTitelAbsender"
        Me.PanelTitelAbsender.Size = New System.Drawing.Size(398, 37)
        Me.PanelTitelAbsender.TabIndex = 53
        '
        'TextBoxSonstiges4
        '
        Me.TextBoxSonstiges4.BackColor = System.Drawing.Color.White
        Me.TextBoxSonstiges4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSonstiges4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Sonstiges4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSonstiges4.Location = New System.Drawing.Point(129, 597)
        Me.TextBoxSonstiges4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxSonstiges4.Name = "TextBoxSonstiges4"
        Me.TextBoxSonstiges4.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxSonstiges4.TabIndex = 24
        Me.TextBoxSonstiges4.Text = My.MySettings.Default.Sonstiges4
        '
        'TextBoxSonstiges3
        '
        Me.TextBoxSonstiges3.BackColor = System.Drawing.Color.White
        Me.TextBoxSonstiges3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSonstiges3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Sonstiges3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSonstiges3.Location = New System.Drawing.Point(129, 557)
        Me.TextBoxSonstiges3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxSonstiges3.Name = "TextBoxSonstiges3"
        Me.TextBoxSonstiges3.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxSonstiges3.TabIndex = 23
        Me.TextBoxSonstiges3.Text = My.MySettings.Default.Sonstiges3
        '
        'TextBoxSonstiges2
        '
        Me.TextBoxSonstiges2.BackColor = System.Drawing.Color.White
        Me.TextBoxSonstiges2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSonstiges2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Sonstiges2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSonstiges2.Location = New System.Drawing.Point(129, 517)
        Me.TextBoxSonstiges2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxSonstiges2.Name = "TextBoxSonstiges2"
        Me.TextBoxSonstiges2.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxSonstiges2.TabIndex = 22
        Me.TextBoxSonstiges2.Text = My.MySettings.Default.Sonstiges2
        '
        'TextBoxSonstiges
        '
        Me.TextBoxSonstiges.BackColor = System.Drawing.Color.White
        Me.TextBoxSonstiges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSonstiges.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Sonstiges1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSonstiges.Location = New System.Drawing.Point(129, 477)
        Me.TextBoxSonstiges.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxSonstiges.Name = "TextBoxSonstiges"
        Me.TextBoxSonstiges.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxSonstiges.TabIndex = 21
        Me.TextBoxSonstiges.Text = My.MySettings.Default.Sonstiges1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 480)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 20)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Sonstiges"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firma"
        '
        'TextBoxFirma
        '
        Me.TextBoxFirma.BackColor = System.Drawing.Color.White
        Me.TextBoxFirma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFirma.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Firma", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFirma.Location = New System.Drawing.Point(129, 62)
        Me.TextBoxFirma.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxFirma.Name = "TextBoxFirma"
        Me.TextBoxFirma.Size = New System.Drawing.Size(194, 26)
        Me.TextBoxFirma.TabIndex = 1
        Me.TextBoxFirma.Text = My.MySettings.Default.Firma
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 106)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'TextBoxName
        '
        Me.TextBoxName.BackColor = System.Drawing.Color.White
        Me.TextBoxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxName.Location = New System.Drawing.Point(129, 102)
        Me.TextBoxName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxName.TabIndex = 3
        Me.TextBoxName.Text = My.MySettings.Default.Name
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 162)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Pos./Postf."
        '
        'TextBoxZusatz
        '
        Me.TextBoxZusatz.BackColor = System.Drawing.Color.White
        Me.TextBoxZusatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxZusatz.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Zusatz", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxZusatz.Location = New System.Drawing.Point(129, 157)
        Me.TextBoxZusatz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxZusatz.Name = "TextBoxZusatz"
        Me.TextBoxZusatz.Size = New System.Drawing.Size(194, 26)
        Me.TextBoxZusatz.TabIndex = 5
        Me.TextBoxZusatz.Text = My.MySettings.Default.Zusatz
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 202)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Straße"
        '
        'TextBoxStraße
        '
        Me.TextBoxStraße.BackColor = System.Drawing.Color.White
        Me.TextBoxStraße.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxStraße.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Straße", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxStraße.Location = New System.Drawing.Point(129, 197)
        Me.TextBoxStraße.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxStraße.Name = "TextBoxStraße"
        Me.TextBoxStraße.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxStraße.TabIndex = 7
        Me.TextBoxStraße.Text = My.MySettings.Default.Straße
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 242)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Ort"
        '
        'TextBoxOrt
        '
        Me.TextBoxOrt.BackColor = System.Drawing.Color.White
        Me.TextBoxOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxOrt.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Ort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxOrt.Location = New System.Drawing.Point(129, 237)
        Me.TextBoxOrt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxOrt.Name = "TextBoxOrt"
        Me.TextBoxOrt.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxOrt.TabIndex = 9
        Me.TextBoxOrt.Text = My.MySettings.Default.Ort
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 282)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Telefon"
        '
        'TextBoxTelefon
        '
        Me.TextBoxTelefon.BackColor = System.Drawing.Color.White
        Me.TextBoxTelefon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTelefon.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Telefon", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxTelefon.Location = New System.Drawing.Point(129, 277)
        Me.TextBoxTelefon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxTelefon.Name = "TextBoxTelefon"
        Me.TextBoxTelefon.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxTelefon.TabIndex = 11
        Me.TextBoxTelefon.Text = My.MySettings.Default.Telefon
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(12, 322)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Mobil"
        '
        'TextBoxMobil
        '
        Me.TextBoxMobil.BackColor = System.Drawing.Color.White
        Me.TextBoxMobil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMobil.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Mobil", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxMobil.Location = New System.Drawing.Point(129, 317)
        Me.TextBoxMobil.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxMobil.Name = "TextBoxMobil"
        Me.TextBoxMobil.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxMobil.TabIndex = 13
        Me.TextBoxMobil.Text = My.MySettings.Default.Mobil
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 362)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Fax"
        '
        'TextBoxHomepage
        '
        Me.TextBoxHomepage.BackColor = System.Drawing.Color.White
        Me.TextBoxHomepage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxHomepage.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Homepage", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxHomepage.Location = New System.Drawing.Point(129, 437)
        Me.TextBoxHomepage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxHomepage.Name = "TextBoxHomepage"
        Me.TextBoxHomepage.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxHomepage.TabIndex = 19
        Me.TextBoxHomepage.Text = My.MySettings.Default.Homepage
        '
        'TextBoxFax
        '
        Me.TextBoxFax.BackColor = System.Drawing.Color.White
        Me.TextBoxFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFax.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Fax", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFax.Location = New System.Drawing.Point(129, 357)
        Me.TextBoxFax.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxFax.TabIndex = 15
        Me.TextBoxFax.Text = My.MySettings.Default.Fax
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 442)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Homepage"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 402)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 20)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "E-Mail"
        '
        'TextBoxMail
        '
        Me.TextBoxMail.BackColor = System.Drawing.Color.White
        Me.TextBoxMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMail.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Mail", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxMail.Location = New System.Drawing.Point(129, 397)
        Me.TextBoxMail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxMail.Name = "TextBoxMail"
        Me.TextBoxMail.Size = New System.Drawing.Size(232, 26)
        Me.TextBoxMail.TabIndex = 17
        Me.TextBoxMail.Text = My.MySettings.Default.Mail
        '
        'PanelRechts
        '
        Me.PanelRechts.AutoScroll = True
        Me.PanelRechts.BackColor = System.Drawing.Color.Transparent
        Me.PanelRechts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelRechts.Controls.Add(Me.PanelSchieber)
        Me.PanelRechts.Controls.Add(Me.ToolStrip1)
        Me.PanelRechts.Controls.Add(Me.PanelTitelEinstellungen)
        Me.PanelRechts.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelRechts.Location = New System.Drawing.Point(1643, 0)
        Me.PanelRechts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelRechts.Name = "PanelRechts"
        Me.PanelRechts.Size = New System.Drawing.Size(212, 928)
        Me.PanelRechts.TabIndex = 37
        '
        'PanelSchieber
        '
        Me.PanelSchieber.Controls.Add(Me.ButtonMusterZurücksetzen)
        Me.PanelSchieber.Controls.Add(Me.LabelHelligkeit)
        Me.PanelSchieber.Controls.Add(Me.LabelTransparenz)
        Me.PanelSchieber.Controls.Add(Me.Label30)
        Me.PanelSchieber.Controls.Add(Me.TrackBarHelligkeit)
        Me.PanelSchieber.Controls.Add(Me.TrackBarTransparenz)
        Me.PanelSchieber.Controls.Add(Me.TrackBarFarbverschiebung)
        Me.PanelSchieber.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSchieber.Location = New System.Drawing.Point(0, 457)
        Me.PanelSchieber.Name = "PanelSchieber"
        Me.PanelSchieber.Size = New System.Drawing.Size(212, 324)
        Me.PanelSchieber.TabIndex = 61
        '
        'ButtonMusterZurücksetzen
        '
        Me.ButtonMusterZurücksetzen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterZurücksetzen.Image = CType(resources.GetObject("ButtonMusterZurücksetzen.Image"), System.Drawing.Image)
        Me.ButtonMusterZurücksetzen.Location = New System.Drawing.Point(152, 245)
        Me.ButtonMusterZurücksetzen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonMusterZurücksetzen.Name = "ButtonMusterZurücksetzen"
        Me.ButtonMusterZurücksetzen.Size = New System.Drawing.Size(41, 45)
        Me.ButtonMusterZurücksetzen.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.ButtonMusterZurücksetzen, "Stellt die Standardwerte wieder her")
        Me.ButtonMusterZurücksetzen.UseVisualStyleBackColor = False
        '
        'LabelHelligkeit
        '
        Me.LabelHelligkeit.BackColor = System.Drawing.Color.Transparent
        Me.LabelHelligkeit.ForeColor = System.Drawing.Color.Black
        Me.LabelHelligkeit.Location = New System.Drawing.Point(9, 63)
        Me.LabelHelligkeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHelligkeit.Name = "LabelHelligkeit"
        Me.LabelHelligkeit.Size = New System.Drawing.Size(129, 31)
        Me.LabelHelligkeit.TabIndex = 54
        Me.LabelHelligkeit.Text = "Musterhelligkeit"
        Me.LabelHelligkeit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTransparenz
        '
        Me.LabelTransparenz.BackColor = System.Drawing.Color.Transparent
        Me.LabelTransparenz.ForeColor = System.Drawing.Color.Black
        Me.LabelTransparenz.Location = New System.Drawing.Point(9, 141)
        Me.LabelTransparenz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTransparenz.Name = "LabelTransparenz"
        Me.LabelTransparenz.Size = New System.Drawing.Size(189, 20)
        Me.LabelTransparenz.TabIndex = 56
        Me.LabelTransparenz.Text = "Mustertransparenz"
        Me.LabelTransparenz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(9, 220)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(189, 20)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "Musterfarbe"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrackBarHelligkeit
        '
        Me.TrackBarHelligkeit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackBarHelligkeit.LargeChange = 10
        Me.TrackBarHelligkeit.Location = New System.Drawing.Point(0, 18)
        Me.TrackBarHelligkeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TrackBarHelligkeit.Maximum = 19
        Me.TrackBarHelligkeit.Minimum = 1
        Me.TrackBarHelligkeit.Name = "TrackBarHelligkeit"
        Me.TrackBarHelligkeit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TrackBarHelligkeit.RightToLeftLayout = True
        Me.TrackBarHelligkeit.Size = New System.Drawing.Size(200, 69)
        Me.TrackBarHelligkeit.SmallChange = 5
        Me.TrackBarHelligkeit.TabIndex = 53
        Me.TrackBarHelligkeit.TickFrequency = 3
        Me.TrackBarHelligkeit.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBarHelligkeit, "Verändert die Helligkeit des Musters")
        Me.TrackBarHelligkeit.Value = 19
        '
        'TrackBarTransparenz
        '
        Me.TrackBarTransparenz.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackBarTransparenz.LargeChange = 10
        Me.TrackBarTransparenz.Location = New System.Drawing.Point(0, 92)
        Me.TrackBarTransparenz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TrackBarTransparenz.Maximum = 251
        Me.TrackBarTransparenz.Minimum = 1
        Me.TrackBarTransparenz.Name = "TrackBarTransparenz"
        Me.TrackBarTransparenz.Size = New System.Drawing.Size(200, 69)
        Me.TrackBarTransparenz.SmallChange = 5
        Me.TrackBarTransparenz.TabIndex = 55
        Me.TrackBarTransparenz.TickFrequency = 25
        Me.TrackBarTransparenz.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBarTransparenz, "Verändert die Transparenz des Musters gegenüber der Hintergrundfarbe")
        Me.TrackBarTransparenz.Value = 1
        '
        'TrackBarFarbverschiebung
        '
        Me.TrackBarFarbverschiebung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackBarFarbverschiebung.LargeChange = 10
        Me.TrackBarFarbverschiebung.Location = New System.Drawing.Point(0, 170)
        Me.TrackBarFarbverschiebung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TrackBarFarbverschiebung.Maximum = 251
        Me.TrackBarFarbverschiebung.Name = "TrackBarFarbverschiebung"
        Me.TrackBarFarbverschiebung.Size = New System.Drawing.Size(200, 69)
        Me.TrackBarFarbverschiebung.SmallChange = 5
        Me.TrackBarFarbverschiebung.TabIndex = 57
        Me.TrackBarFarbverschiebung.TickFrequency = 25
        Me.TrackBarFarbverschiebung.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBarFarbverschiebung, "Verändert die Farbe des Musters")
        Me.TrackBarFarbverschiebung.Value = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonKartengröße, Me.ToolStripSeparator6, Me.ToolStripButtonSchriftGross, Me.ToolStripButtonSchriftKlein, Me.ToolStripButtonHintergrund, Me.ToolStripButtonBild, Me.ToolStripSeparator5, Me.ToolStripButtonLinks1, Me.ToolStripButtonZentriert1, Me.ToolStripButtonRechts1, Me.ToolStripSeparator7, Me.ToolStripButtonLinks2, Me.ToolStripButtonZentriert2, Me.ToolStripButtonRechts2})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(3, 15, 2, 0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(212, 420)
        Me.ToolStrip1.TabIndex = 37
        Me.ToolStrip1.Text = "ToolStripRechts"
        '
        'ToolStripButtonKartengröße
        '
        Me.ToolStripButtonKartengröße.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonKartengröße.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonKartengröße.Image = CType(resources.GetObject("ToolStripButtonKartengröße.Image"), System.Drawing.Image)
        Me.ToolStripButtonKartengröße.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonKartengröße.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonKartengröße.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonKartengröße.Name = "ToolStripButtonKartengröße"
        Me.ToolStripButtonKartengröße.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonKartengröße.Text = "  Kartengröße"
        Me.ToolStripButtonKartengröße.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(206, 6)
        '
        'ToolStripButtonSchriftGross
        '
        Me.ToolStripButtonSchriftGross.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonSchriftGross.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonSchriftGross.Image = CType(resources.GetObject("ToolStripButtonSchriftGross.Image"), System.Drawing.Image)
        Me.ToolStripButtonSchriftGross.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonSchriftGross.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSchriftGross.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonSchriftGross.Name = "ToolStripButtonSchriftGross"
        Me.ToolStripButtonSchriftGross.RightToLeftAutoMirrorImage = True
        Me.ToolStripButtonSchriftGross.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonSchriftGross.Text = "  Große Schrift"
        Me.ToolStripButtonSchriftGross.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonSchriftKlein
        '
        Me.ToolStripButtonSchriftKlein.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonSchriftKlein.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonSchriftKlein.Image = CType(resources.GetObject("ToolStripButtonSchriftKlein.Image"), System.Drawing.Image)
        Me.ToolStripButtonSchriftKlein.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonSchriftKlein.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSchriftKlein.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonSchriftKlein.Name = "ToolStripButtonSchriftKlein"
        Me.ToolStripButtonSchriftKlein.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonSchriftKlein.Text = "  Kleine Schrift"
        Me.ToolStripButtonSchriftKlein.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonHintergrund
        '
        Me.ToolStripButtonHintergrund.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonHintergrund.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonHintergrund.Image = CType(resources.GetObject("ToolStripButtonHintergrund.Image"), System.Drawing.Image)
        Me.ToolStripButtonHintergrund.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonHintergrund.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHintergrund.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonHintergrund.Name = "ToolStripButtonHintergrund"
        Me.ToolStripButtonHintergrund.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonHintergrund.Text = "  Hintergrund"
        Me.ToolStripButtonHintergrund.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonBild
        '
        Me.ToolStripButtonBild.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonBild.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonBild.Image = CType(resources.GetObject("ToolStripButtonBild.Image"), System.Drawing.Image)
        Me.ToolStripButtonBild.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonBild.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonBild.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonBild.Name = "ToolStripButtonBild"
        Me.ToolStripButtonBild.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonBild.Text = "  Bild"
        Me.ToolStripButtonBild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(206, 6)
        '
        'ToolStripButtonLinks1
        '
        Me.ToolStripButtonLinks1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonLinks1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonLinks1.Image = CType(resources.GetObject("ToolStripButtonLinks1.Image"), System.Drawing.Image)
        Me.ToolStripButtonLinks1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonLinks1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLinks1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonLinks1.Name = "ToolStripButtonLinks1"
        Me.ToolStripButtonLinks1.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonLinks1.Text = "  Linksbündig"
        Me.ToolStripButtonLinks1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonZentriert1
        '
        Me.ToolStripButtonZentriert1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonZentriert1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonZentriert1.Image = CType(resources.GetObject("ToolStripButtonZentriert1.Image"), System.Drawing.Image)
        Me.ToolStripButtonZentriert1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonZentriert1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZentriert1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonZentriert1.Name = "ToolStripButtonZentriert1"
        Me.ToolStripButtonZentriert1.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonZentriert1.Text = "  Zentriert"
        Me.ToolStripButtonZentriert1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonRechts1
        '
        Me.ToolStripButtonRechts1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonRechts1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonRechts1.Image = CType(resources.GetObject("ToolStripButtonRechts1.Image"), System.Drawing.Image)
        Me.ToolStripButtonRechts1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonRechts1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRechts1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonRechts1.Name = "ToolStripButtonRechts1"
        Me.ToolStripButtonRechts1.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonRechts1.Text = "  Rechtsbündig"
        Me.ToolStripButtonRechts1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(206, 6)
        '
        'ToolStripButtonLinks2
        '
        Me.ToolStripButtonLinks2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonLinks2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonLinks2.Image = CType(resources.GetObject("ToolStripButtonLinks2.Image"), System.Drawing.Image)
        Me.ToolStripButtonLinks2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonLinks2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLinks2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonLinks2.Name = "ToolStripButtonLinks2"
        Me.ToolStripButtonLinks2.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonLinks2.Text = "  Linksbündig 2"
        Me.ToolStripButtonLinks2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonZentriert2
        '
        Me.ToolStripButtonZentriert2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonZentriert2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonZentriert2.Image = CType(resources.GetObject("ToolStripButtonZentriert2.Image"), System.Drawing.Image)
        Me.ToolStripButtonZentriert2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonZentriert2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZentriert2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonZentriert2.Name = "ToolStripButtonZentriert2"
        Me.ToolStripButtonZentriert2.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonZentriert2.Text = "  Zentriert 2"
        Me.ToolStripButtonZentriert2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonRechts2
        '
        Me.ToolStripButtonRechts2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonRechts2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonRechts2.Image = CType(resources.GetObject("ToolStripButtonRechts2.Image"), System.Drawing.Image)
        Me.ToolStripButtonRechts2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonRechts2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRechts2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonRechts2.Name = "ToolStripButtonRechts2"
        Me.ToolStripButtonRechts2.Size = New System.Drawing.Size(196, 29)
        Me.ToolStripButtonRechts2.Text = "  Rechtsbündig 2"
        Me.ToolStripButtonRechts2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelTitelEinstellungen
        '
        Me.PanelTitelEinstellungen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelTitelEinstellungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTitelEinstellungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitelEinstellungen.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitelEinstellungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelTitelEinstellungen.Name = "PanelTitelEinstellungen"
        Me.PanelTitelEinstellungen.Size = New System.Drawing.Size(212, 37)
        Me.PanelTitelEinstellungen.TabIndex = 60
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.Location = New System.Drawing.Point(644, 20)
        Me.ButtonUpdate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(200, 91)
        Me.ButtonUpdate.TabIndex = 38
        Me.ButtonUpdate.Text = "Aktualisieren"
        Me.ButtonUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "Print.bmp")
        Me.ImageList1.Images.SetKeyName(1, "PrintPreview.bmp")
        Me.ImageList1.Images.SetKeyName(2, "eps_open_large.bmp")
        Me.ImageList1.Images.SetKeyName(3, "AlignTableCellMiddleLeftJust.bmp")
        Me.ImageList1.Images.SetKeyName(4, "AlignTableCellMiddleRight.bmp")
        Me.ImageList1.Images.SetKeyName(5, "AlignTableCellMiddleCenter.bmp")
        Me.ImageList1.Images.SetKeyName(6, "GoLtr.bmp")
        Me.ImageList1.Images.SetKeyName(7, "GoRtl.bmp")
        Me.ImageList1.Images.SetKeyName(8, "CanvasScale.bmp")
        Me.ImageList1.Images.SetKeyName(9, "ChooseColor.bmp")
        Me.ImageList1.Images.SetKeyName(10, "Font.bmp")
        Me.ImageList1.Images.SetKeyName(11, "Color_linecolor.bmp")
        Me.ImageList1.Images.SetKeyName(12, "InsertPhotos.bmp")
        Me.ImageList1.Images.SetKeyName(13, "Run.bmp")
        '
        'PanelUnten
        '
        Me.PanelUnten.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelUnten.Controls.Add(Me.ButtonLaden)
        Me.PanelUnten.Controls.Add(Me.ButtonSpeichernBrief)
        Me.PanelUnten.Controls.Add(Me.ButtonUpdate)
        Me.PanelUnten.Controls.Add(Me.ButtonBestellen)
        Me.PanelUnten.Controls.Add(Me.ButtonLernvideo)
        Me.PanelUnten.Controls.Add(Me.ButtonVorschau)
        Me.PanelUnten.Controls.Add(Me.ButtonDrucken)
        Me.PanelUnten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelUnten.Location = New System.Drawing.Point(0, 1239)
        Me.PanelUnten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelUnten.Name = "PanelUnten"
        Me.PanelUnten.Size = New System.Drawing.Size(1857, 126)
        Me.PanelUnten.TabIndex = 2
        '
        'ButtonLaden
        '
        Me.ButtonLaden.Image = CType(resources.GetObject("ButtonLaden.Image"), System.Drawing.Image)
        Me.ButtonLaden.Location = New System.Drawing.Point(18, 20)
        Me.ButtonLaden.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonLaden.Name = "ButtonLaden"
        Me.ButtonLaden.Size = New System.Drawing.Size(200, 91)
        Me.ButtonLaden.TabIndex = 54
        Me.ButtonLaden.Text = " Laden"
        Me.ButtonLaden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonLaden, "Speichert den kompletten Brief ab")
        Me.ButtonLaden.UseVisualStyleBackColor = True
        '
        'ButtonSpeichernBrief
        '
        Me.ButtonSpeichernBrief.Image = CType(resources.GetObject("ButtonSpeichernBrief.Image"), System.Drawing.Image)
        Me.ButtonSpeichernBrief.Location = New System.Drawing.Point(226, 20)
        Me.ButtonSpeichernBrief.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonSpeichernBrief.Name = "ButtonSpeichernBrief"
        Me.ButtonSpeichernBrief.Size = New System.Drawing.Size(200, 91)
        Me.ButtonSpeichernBrief.TabIndex = 53
        Me.ButtonSpeichernBrief.Text = " Speichern"
        Me.ButtonSpeichernBrief.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonSpeichernBrief, "Speichert den kompletten Brief ab")
        Me.ButtonSpeichernBrief.UseVisualStyleBackColor = True
        '
        'ButtonBestellen
        '
        Me.ButtonBestellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBestellen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBestellen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBestellen.Image = CType(resources.GetObject("ButtonBestellen.Image"), System.Drawing.Image)
        Me.ButtonBestellen.Location = New System.Drawing.Point(1049, 20)
        Me.ButtonBestellen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonBestellen.Name = "ButtonBestellen"
        Me.ButtonBestellen.Size = New System.Drawing.Size(372, 91)
        Me.ButtonBestellen.TabIndex = 2
        Me.ButtonBestellen.Text = " Vollversion bestellen und Freischalten"
        Me.ButtonBestellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonBestellen, "Mit der Vollversion verschwindet der Hinweis beim Ausdruck")
        Me.ButtonBestellen.UseVisualStyleBackColor = False
        '
        'ButtonLernvideo
        '
        Me.ButtonLernvideo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonLernvideo.Image = CType(resources.GetObject("ButtonLernvideo.Image"), System.Drawing.Image)
        Me.ButtonLernvideo.Location = New System.Drawing.Point(435, 20)
        Me.ButtonLernvideo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonLernvideo.Name = "ButtonLernvideo"
        Me.ButtonLernvideo.Size = New System.Drawing.Size(200, 91)
        Me.ButtonLernvideo.TabIndex = 8
        Me.ButtonLernvideo.Text = "  Lernvideo"
        Me.ButtonLernvideo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonLernvideo, "Mit der Vollversion verschwindet der Hinweis beim Ausdruck und sie können die Hel" & _
        "ligkeit und Transparenz der Musters ändern.")
        Me.ButtonLernvideo.UseVisualStyleBackColor = False
        '
        'ButtonVorschau
        '
        Me.ButtonVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVorschau.BackColor = System.Drawing.Color.Transparent
        Me.ButtonVorschau.Image = CType(resources.GetObject("ButtonVorschau.Image"), System.Drawing.Image)
        Me.ButtonVorschau.Location = New System.Drawing.Point(1429, 20)
        Me.ButtonVorschau.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonVorschau.Name = "ButtonVorschau"
        Me.ButtonVorschau.Size = New System.Drawing.Size(200, 91)
        Me.ButtonVorschau.TabIndex = 1
        Me.ButtonVorschau.Text = " Vorschau"
        Me.ButtonVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonVorschau, "Zeigt die Druckvorschau einer Seite")
        Me.ButtonVorschau.UseVisualStyleBackColor = False
        '
        'ButtonDrucken
        '
        Me.ButtonDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDrucken.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDrucken.Image = CType(resources.GetObject("ButtonDrucken.Image"), System.Drawing.Image)
        Me.ButtonDrucken.Location = New System.Drawing.Point(1638, 20)
        Me.ButtonDrucken.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonDrucken.Name = "ButtonDrucken"
        Me.ButtonDrucken.Size = New System.Drawing.Size(200, 91)
        Me.ButtonDrucken.TabIndex = 0
        Me.ButtonDrucken.Text = " Drucken"
        Me.ButtonDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonDrucken, "Druckt die Visitenkarten aus")
        Me.ButtonDrucken.UseVisualStyleBackColor = False
        '
        'PanelMusterSchnitt
        '
        Me.PanelMusterSchnitt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelMusterSchnitt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonDesignStart)
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonMusterLöschen)
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonSchnittVor)
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonSchnittZurück)
        Me.PanelMusterSchnitt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMusterSchnitt.Location = New System.Drawing.Point(0, 1102)
        Me.PanelMusterSchnitt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelMusterSchnitt.Name = "PanelMusterSchnitt"
        Me.PanelMusterSchnitt.Size = New System.Drawing.Size(1857, 137)
        Me.PanelMusterSchnitt.TabIndex = 3
        '
        'ButtonDesignStart
        '
        Me.ButtonDesignStart.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDesignStart.Image = CType(resources.GetObject("ButtonDesignStart.Image"), System.Drawing.Image)
        Me.ButtonDesignStart.Location = New System.Drawing.Point(21, 31)
        Me.ButtonDesignStart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonDesignStart.Name = "ButtonDesignStart"
        Me.ButtonDesignStart.Size = New System.Drawing.Size(81, 77)
        Me.ButtonDesignStart.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ButtonDesignStart, "Zum Anfang")
        Me.ButtonDesignStart.UseVisualStyleBackColor = False
        '
        'ButtonMusterLöschen
        '
        Me.ButtonMusterLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMusterLöschen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterLöschen.Image = CType(resources.GetObject("ButtonMusterLöschen.Image"), System.Drawing.Image)
        Me.ButtonMusterLöschen.Location = New System.Drawing.Point(1756, 31)
        Me.ButtonMusterLöschen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonMusterLöschen.Name = "ButtonMusterLöschen"
        Me.ButtonMusterLöschen.Size = New System.Drawing.Size(81, 77)
        Me.ButtonMusterLöschen.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ButtonMusterLöschen, "Löscht das Muster")
        Me.ButtonMusterLöschen.UseVisualStyleBackColor = False
        '
        'ButtonSchnittVor
        '
        Me.ButtonSchnittVor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSchnittVor.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSchnittVor.Image = CType(resources.GetObject("ButtonSchnittVor.Image"), System.Drawing.Image)
        Me.ButtonSchnittVor.Location = New System.Drawing.Point(1666, 31)
        Me.ButtonSchnittVor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonSchnittVor.Name = "ButtonSchnittVor"
        Me.ButtonSchnittVor.Size = New System.Drawing.Size(81, 77)
        Me.ButtonSchnittVor.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ButtonSchnittVor, "Selektiert den nächsten Schnitt")
        Me.ButtonSchnittVor.UseVisualStyleBackColor = False
        '
        'ButtonSchnittZurück
        '
        Me.ButtonSchnittZurück.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSchnittZurück.Image = CType(resources.GetObject("ButtonSchnittZurück.Image"), System.Drawing.Image)
        Me.ButtonSchnittZurück.Location = New System.Drawing.Point(111, 31)
        Me.ButtonSchnittZurück.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonSchnittZurück.Name = "ButtonSchnittZurück"
        Me.ButtonSchnittZurück.Size = New System.Drawing.Size(81, 77)
        Me.ButtonSchnittZurück.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ButtonSchnittZurück, "Selektiert den vorrigen Schnitt")
        Me.ButtonSchnittZurück.UseVisualStyleBackColor = False
        '
        'PanelMusterBild
        '
        Me.PanelMusterBild.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelMusterBild.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterBildStart)
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterFarbe)
        Me.PanelMusterBild.Controls.Add(Me.LinkLabelMusterladen)
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterZurück)
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterVor)
        Me.PanelMusterBild.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMusterBild.Location = New System.Drawing.Point(0, 965)
        Me.PanelMusterBild.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelMusterBild.Name = "PanelMusterBild"
        Me.PanelMusterBild.Size = New System.Drawing.Size(1857, 137)
        Me.PanelMusterBild.TabIndex = 4
        '
        'ButtonMusterBildStart
        '
        Me.ButtonMusterBildStart.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterBildStart.Image = CType(resources.GetObject("ButtonMusterBildStart.Image"), System.Drawing.Image)
        Me.ButtonMusterBildStart.Location = New System.Drawing.Point(21, 28)
        Me.ButtonMusterBildStart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonMusterBildStart.Name = "ButtonMusterBildStart"
        Me.ButtonMusterBildStart.Size = New System.Drawing.Size(81, 77)
        Me.ButtonMusterBildStart.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ButtonMusterBildStart, "Zum Anfang")
        Me.ButtonMusterBildStart.UseVisualStyleBackColor = False
        '
        'ButtonMusterFarbe
        '
        Me.ButtonMusterFarbe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMusterFarbe.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterFarbe.Image = CType(resources.GetObject("ButtonMusterFarbe.Image"), System.Drawing.Image)
        Me.ButtonMusterFarbe.Location = New System.Drawing.Point(1756, 28)
        Me.ButtonMusterFarbe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonMusterFarbe.Name = "ButtonMusterFarbe"
        Me.ButtonMusterFarbe.Size = New System.Drawing.Size(81, 77)
        Me.ButtonMusterFarbe.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ButtonMusterFarbe, "Eigenes Bild laden")
        Me.ButtonMusterFarbe.UseVisualStyleBackColor = False
        '
        'LinkLabelMusterladen
        '
        Me.LinkLabelMusterladen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabelMusterladen.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelMusterladen.Location = New System.Drawing.Point(1304, 109)
        Me.LinkLabelMusterladen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabelMusterladen.Name = "LinkLabelMusterladen"
        Me.LinkLabelMusterladen.Size = New System.Drawing.Size(532, 28)
        Me.LinkLabelMusterladen.TabIndex = 3
        Me.LinkLabelMusterladen.TabStop = True
        Me.LinkLabelMusterladen.Text = "Kostenlos mehr Bildmuster (auch Naturmuster) downloaden"
        Me.LinkLabelMusterladen.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LinkLabelMusterladen, "Hier können Sie vom Internet Hintergrundmuster nachladen")
        Me.LinkLabelMusterladen.Visible = False
        '
        'ButtonMusterZurück
        '
        Me.ButtonMusterZurück.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterZurück.Image = CType(resources.GetObject("ButtonMusterZurück.Image"), System.Drawing.Image)
        Me.ButtonMusterZurück.Location = New System.Drawing.Point(111, 28)
        Me.ButtonMusterZurück.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonMusterZurück.Name = "ButtonMusterZurück"
        Me.ButtonMusterZurück.Size = New System.Drawing.Size(81, 77)
        Me.ButtonMusterZurück.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ButtonMusterZurück, "Selektiert das vorrige Muster")
        Me.ButtonMusterZurück.UseVisualStyleBackColor = False
        '
        'ButtonMusterVor
        '
        Me.ButtonMusterVor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMusterVor.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterVor.Image = CType(resources.GetObject("ButtonMusterVor.Image"), System.Drawing.Image)
        Me.ButtonMusterVor.Location = New System.Drawing.Point(1666, 28)
        Me.ButtonMusterVor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonMusterVor.Name = "ButtonMusterVor"
        Me.ButtonMusterVor.Size = New System.Drawing.Size(81, 77)
        Me.ButtonMusterVor.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ButtonMusterVor, "Seleketiert das nächste Muster")
        Me.ButtonMusterVor.UseVisualStyleBackColor = False
        '
        'TimerMuster
        '
        Me.TimerMuster.Interval = 500
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "hilfe.chm"
        '
        'TimerRefresh
        '
        Me.TimerRefresh.Interval = 600
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1857, 1365)
        Me.Controls.Add(Me.PanelVisitenkarte)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PanelMusterBild)
        Me.Controls.Add(Me.PanelMusterSchnitt)
        Me.Controls.Add(Me.PanelUnten)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SYDENOR-Fixvis"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelVisitenkarte.ResumeLayout(False)
        Me.PanelMitte.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLinks.ResumeLayout(False)
        Me.PanelLinks.PerformLayout()
        Me.PanelRechts.ResumeLayout(False)
        Me.PanelRechts.PerformLayout()
        Me.PanelSchieber.ResumeLayout(False)
        Me.PanelSchieber.PerformLayout()
        CType(Me.TrackBarHelligkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarTransparenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarFarbverschiebung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelUnten.ResumeLayout(False)
        Me.PanelMusterSchnitt.ResumeLayout(False)
        Me.PanelMusterBild.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
