''' <summary>
''' Renders a card layout onto a Graphics in millimetres, for the preview bitmap and for print. The
''' layout is a large text, a multi-line contact block, three free texts, a picture, a background
''' and one clipped decorative shape; the class also offers license, update, mail and title-bar
''' helpers. createBitmaps must run first to derive Zoom and the pixel bitmaps, and
''' createVisitenkarte then clears BmpText and calls paintVisitenkarte. That method reads FormMain's
''' text boxes and My.Settings and calls paintMuster, which fills a path from pfade (grown by
''' addPath) with a brush cropped by bildZentriertAnpassen. It then stores the measured element
''' rectangles and bmpverschieben on the instance.
''' </summary>
Public Class ClassPrg

    ''' <summary>
    ''' Conversion factors from millimetres to pixels. createBitmaps and paintVisitenkarte multiply
    ''' card sizes in millimetres by mmX or mmY and by Zoom to get bitmap sizes in pixels. Both must
    ''' be set before createBitmaps runs, because it divides by them.
    ''' </summary>
    Private m_mmX, m_mmY As Decimal

    Public Property mmX() As Decimal
        Get
            Return m_mmX
        End Get
        Set(ByVal value As Decimal)
            m_mmX = value
        End Set
    End Property

    Public Property mmY() As Decimal
        Get
            Return m_mmY
        End Get
        Set(ByVal value As Decimal)
            m_mmY = value
        End Set
    End Property

    ''' <summary>
    ''' BmpText and BmpBack are pixel bitmaps that createBitmaps recreates, and MusterKlein is the
    ''' texture used by the three-argument paintMuster. pfade is declared with a single empty slot
    ''' at index 0, so the first path passed to addPath lands at index 1, the lowest index
    ''' paintMuster reads. Zoom is the preview scale computed in createBitmaps; paintVisitenkarte
    ''' also applies it to the off-screen bitmap.
    ''' </summary>
    Public BmpText, BmpBack, MusterKlein As Bitmap, Muster(), Schnitt() As Bitmap, pfade(0) As Drawing2D.GraphicsPath, Zoom As Single
    ''' <summary>
    ''' Bounding rectangles in card millimetres that paintVisitenkarte rewrites on every run.
    ''' recText1 holds the large text, recText2 the contact block, recTextFrei1 to 3 the free texts
    ''' (zero size when a text is empty) and recBild the picture.
    ''' </summary>
    Public recText1, recText2, recBild, recTextFrei1, recTextFrei2, recTextFrei3 As RectangleF, diffX, diffY As Single

    ''' <summary>
    ''' Folder prefix for the numbered pattern JPEG files. paintVisitenkarte appends the file name
    ''' directly, so the value must already end with a path separator.
    ''' </summary>
    Private m_PfadMuster As String

    Public Property PfadMuster() As String
        Get
            Return m_PfadMuster
        End Get
        Set(ByVal value As String)
            m_PfadMuster = value
        End Set
    End Property

    ''' <summary>
    ''' drucken switches paintVisitenkarte to print output: bleed offset and clip, no preview zoom,
    ''' and a darker watermark. vollversion suppresses the watermark and decides which version entry
    ''' GetUpdate compares against.
    ''' </summary>
    Private m_drucken, m_vorschau, m_vollversion As Boolean
    Public Property drucken() As Boolean
        Get
            Return m_drucken
        End Get
        Set(ByVal value As Boolean)
            m_drucken = value
        End Set
    End Property

    Public Property vorschau() As Boolean
        Get
            Return m_vorschau
        End Get
        Set(ByVal value As Boolean)
            m_vorschau = value
        End Set
    End Property

    Public Property vollversion() As Boolean
        Get
            Return m_vollversion
        End Get
        Set(ByVal value As Boolean)
            m_vollversion = value
        End Set
    End Property

    ''' <summary>
    ''' verschieben picks which element paintVisitenkarte renders into bmpverschieben instead of
    ''' onto the card: 1 the large text, 2 the contact block, 3 the picture, 4 to 6 the free texts.
    ''' With any other value, every element goes onto the card. The Version fields are filled by
    ''' GetUpdate from the update XML.
    ''' </summary>
    Public bmpverschieben As Bitmap, verschieben As Integer, trialvorbei As Boolean, VersionAktuell As String, VersionAktuellLink As String, VersionNews As String, VersionUpgrade As String, VersionUpgradeLink As String, VersionUpgradePreis As String, VersionUpgradeNews As String
    ''' <summary>
    ''' Optional images for paintVisitenkarte. Bild is the picture placed at the BildPosition
    ''' settings, bildMuster is the pattern source when Musterart is 3, and bildHintergrund is the
    ''' background when HintergrundArt is 3. Each may be Nothing, and then that drawing step is
    ''' skipped.
    ''' </summary>
    Public Bild As Image
    Public bildMuster As Image
    Public bildHintergrund As Image

    ''' <summary>
    ''' Sizes the preview. Zoom is the largest factor that keeps the card, in pixels, at least 10
    ''' pixels smaller than the PictureBox in both directions. Both bitmaps are then recreated at
    ''' that size after the previous ones are disposed.
    ''' </summary>
    Public Sub createBitmaps()
        If Not IsNothing(prg.BmpText) Then prg.BmpText.Dispose()
        If Not IsNothing(prg.BmpBack) Then prg.BmpBack.Dispose()
        ' Example: a 500 by 340 PictureBox, an 85 by 55 mm card and mmX = mmY = 3.78 give 490 /
        ' 321.3 = 1.525 and 330 / 207.9 = 1.587. The smaller factor, 1.525, wins, so the bitmaps
        ' become about 490 by 317 pixels.
        prg.Zoom = Math.Min((FormMain.PictureBox1.Height - 10) / (My.Settings.Höhe * prg.mmY), (FormMain.PictureBox1.Width - 10) / (My.Settings.Breite * prg.mmX))
        prg.BmpText = New Bitmap(CInt(My.Settings.Breite * prg.mmX * prg.Zoom), CInt(My.Settings.Höhe * prg.mmY * prg.Zoom))
        prg.BmpBack = New Bitmap(CInt(My.Settings.Breite * prg.mmX * prg.Zoom), CInt(My.Settings.Höhe * prg.mmY * prg.Zoom))
    End Sub

    ''' <summary>
    ''' Repaints the card into BmpText. The bitmap is cleared to white so areas without a background
    ''' stay white, paintVisitenkarte draws everything, and the PictureBox is invalidated. If
    ''' createBitmaps has not created BmpText yet, only the invalidate happens.
    ''' </summary>
    Public Sub createVisitenkarte()
        If Not IsNothing(prg.BmpText) Then
            Dim gr As Graphics = Drawing.Graphics.FromImage(prg.BmpText)
            gr.Clear(Color.White)
            paintVisitenkarte(gr)
            gr.Dispose()
        End If
        FormMain.PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Preview overload. It passes MusterKlein with init True, so the shape is filled with the
    ''' plain texture. Colour shift, transparency, gamma and the Musterart brush choice are all
    ''' skipped.
    ''' </summary>
    Public Sub paintMuster(ByVal gr As Graphics, ByVal rec As RectangleF, ByVal schnitt As Integer)
        paintMuster(gr, rec, schnitt, prg.MusterKlein, True)
    End Sub

    ''' <summary>
    ''' Builds a ColorMatrix that shifts colours by a hue angle in degrees. The angle is clamped to
    ''' 0..360, art picks one of seven 60-degree sectors, and hue is rescaled to sector units so
    ''' that sector's linear formulas apply. The nine values fill the upper-left 3x3 block of the
    ''' matrix; alpha and the constant row pass through unchanged.
    ''' </summary>
    Private Function Farbverschiebungsmatrixerstellen(ByVal hue As Object) As Imaging.ColorMatrix
        ' hue is an Object, so these comparisons and the later division are late-bound and accept
        ' whatever numeric type the caller passes.
        If hue < 0 Then hue = 0
        If hue > 360 Then hue = 360
        ' CInt rounds before the integer division. For example, 59.6 becomes 60 and falls into
        ' sector 1 rather than sector 0.
        Dim r As Single = 0, g As Single = 0, b As Single = 0, _
        r1 As Single = 0, g1 As Single = 0, b1 As Single = 0, _
        r2 As Single = 0, g2 As Single = 0, b2 As Single = 0, _
        art As Integer = CInt(hue) \ 60
        ' From here on hue is in sector units: 90 degrees becomes 1.5 and 360 becomes 6.
        hue = hue / 60
        Select Case art
            ' At exactly 0 degrees, r, r1 and r2 are 1 and every other entry is 0, which is the
            ' identity matrix, so colours do not change.
            Case 0
                r = 1 : g1 = -hue : b2 = hue
                b = hue : r1 = 1 : g2 = -hue
                g = -hue : b1 = hue : r2 = 1
            ' Worked example for 90 degrees: art is 1 and hue is 1.5. So r, r1 and r2 are 0.5, b,
            ' b1 and b2 are 1, and g, g1 and g2 are -0.5. Pure red (1, 0, 0) maps to (0.5, 1,
            ' -0.5), which GDI+ clamps to (0.5, 1, 0).
            Case 1
                r = 2 - hue : g1 = hue - 2 : b2 = 1
                b = 1 : r1 = 2 - hue : g2 = hue - 2
                g = hue - 2 : b1 = 1 : r2 = 2 - hue
            ' Sectors 1 and 2 share the same formulas, as do sectors 3 and 4, so only the value of
            ' hue differs between each pair.
            Case 2
                r = 2 - hue : g1 = hue - 2 : b2 = 1
                b = 1 : r1 = 2 - hue : g2 = hue - 2
                g = hue - 2 : b1 = 1 : r2 = 2 - hue
            Case 3
                r = hue - 4 : g1 = 1 : b2 = 4 - hue
                b = 4 - hue : r1 = hue - 4 : g2 = 1
                g = 1 : b1 = 4 - hue : r2 = hue - 4
            Case 4
                r = hue - 4 : g1 = 1 : b2 = 4 - hue
                b = 4 - hue : r1 = hue - 4 : g2 = 1
                g = 1 : b1 = 4 - hue : r2 = hue - 4
            Case 5
                r = 1 : g1 = 6 - hue : b2 = hue - 6
                b = hue - 6 : r1 = 1 : g2 = 6 - hue
                g = 6 - hue : b1 = hue - 6 : r2 = 1
            ' Reached only at 360 degrees, or at angles that CInt rounds to 360. It gives the
            ' identity matrix, the same result as 0 degrees.
            Case 6
                r = 1 : g1 = 0 : b2 = 0
                b = 0 : r1 = 1 : g2 = 0
                g = 0 : b1 = 0 : r2 = 1
        End Select
        ' Each row is one input channel (red, green, blue, alpha, then the constant term) and each
        ' column is an output channel. The first row therefore sends input red to output red,
        ' green and blue with the weights r, b and g.
        Dim cm As New Imaging.ColorMatrix(New Single()() _
          {New Single() {r, b, g, 0, 0}, _
           New Single() {g1, r1, b1, 0, 0}, _
           New Single() {b2, g2, r2, 0, 0}, _
           New Single() {0, 0, 0, 1, 0}, _
           New Single() {0, 0, 0, 0, 1}})
        Return cm
    End Function

    ''' <summary>
    ''' Fills one decorative shape, chosen by schnitt, inside rec, and clips everything outside rec.
    ''' The brush is a texture made from Muster cropped to rec's aspect ratio. With init False the
    ''' brush follows Musterart instead (0 texture, 1 solid MusterFarbe, 2 gradient), and the
    ''' texture gets the colour shift, transparency and gamma from My.Settings. Every case clones
    ''' its path from pfade, so the stored paths keep their original coordinates.
    ''' </summary>
    Public Sub paintMuster(ByVal gr As Graphics, ByVal rec As RectangleF, ByVal schnitt As Integer, ByVal Muster As Bitmap, ByVal init As Boolean)
        ' SetClip replaces any clip the caller had set. Shapes that extend past rec, such as those
        ' in cases 35, 37 and 78, are cut off at rec's edges.
        gr.SetClip(rec)
        Dim ia As New Imaging.ImageAttributes
        Dim cm As New Imaging.ColorMatrix
        If init = False Then
            ' A new ColorMatrix is the identity, so with a colour shift of 0 or 1 only the
            ' transparency below alters the texture's colours.
            If My.Settings.MusterFarbverschiebung > 1 Then cm = Farbverschiebungsmatrixerstellen(My.Settings.MusterFarbverschiebung)
            ' Matrix33 scales alpha. MusterTransparenz 128 gives 1 - 128/256 = 0.5, which is half
            ' opacity, and 0 leaves the texture opaque.
            cm.Matrix33 = 1 - My.Settings.MusterTransparenz / 256
            ia.SetColorMatrix(cm)
            ' Gamma is applied together with the matrix to the whole texture. With init True none
            ' of this is set, so the ImageAttributes carry no adjustment.
            ia.SetGamma(My.Settings.MusterHelligkeit)
        End If


        Dim pfad As Drawing2D.GraphicsPath
        Dim myMatrix As New Drawing2D.Matrix
        Dim myMatrix2 As New Drawing2D.Matrix

        ' Declared as Object so that FillPath receives whichever brush type ends up stored; the
        ' call is resolved at run time.
        Dim pinsel_aussen As Object

        ' The cropped bitmap has rec's aspect ratio, so the scale below stretches one tile of it
        ' over exactly rec. For example, a 400 by 259 crop in an 85 by 55 rec gets the factors
        ' 0.2125 and 0.2124.
        Dim bSkaliert As Bitmap = bildZentriertAnpassen(Muster, rec)
        Dim pinsel_textur As Object = New TextureBrush(bSkaliert, New Rectangle(0, 0, bSkaliert.Width, bSkaliert.Height), ia)
        myMatrix2.Scale(rec.Width / bSkaliert.Width, rec.Height / bSkaliert.Height)

        ' This late-bound assignment only scales, so the tile stays anchored at gr's origin. That
        ' coincides with rec's corner only when rec starts at 0, 0, as recField does.
        pinsel_textur.transform = myMatrix2
        ' The texture is the default fill. Only init False lets Musterart replace it, and any
        ' Musterart outside 0 to 2 keeps the texture as well.
        pinsel_aussen = pinsel_textur

        Dim pinsel_innen As New SolidBrush(My.Settings.MusterFarbe)
        Dim myMode As Drawing2D.LinearGradientMode = My.Settings.MusterFarbüberlaufRichtung
        ' The gradient runs across rec from MusterFarbe to MusterFarbüberlauf, in the
        ' LinearGradientMode stored in MusterFarbüberlaufRichtung.
        Dim colgrad As New Drawing2D.LinearGradientBrush(rec, My.Settings.MusterFarbe, My.Settings.MusterFarbüberlauf, myMode)

        If init = False Then
            Select Case My.Settings.Musterart
                Case 0 : pinsel_aussen = pinsel_textur
                Case 1 : pinsel_aussen = pinsel_innen
                Case 2 : pinsel_aussen = colgrad
            End Select
        End If

        ' Drawing2D.Matrix prepends by default, so after Translate and then Scale a path point p
        ' lands at p times the scale plus the offset; offsets are therefore in rec units and are
        ' not scaled. A factor of rec.Width / 100 maps path x = 100 onto the full width, and
        ' rec.Width / 1600 * k maps it onto k sixteenths. Fixed numbers such as 10 or 20 are in
        ' gr's units, which are millimetres when called from paintVisitenkarte. Any schnitt
        ' outside 0 to 100 fills nothing.
        Select Case schnitt
            ' Full rec: path coordinates 0..100 map onto 0..Width and 0..Height.
            Case 0
                pfad = prg.pfade(1).Clone
                myMatrix.Scale(rec.Width / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Cases 1 to 3 keep the full height and shrink the width from the left edge. W/400*3
            ' maps 100 to 0.75 W, then the factor falls to one half and one quarter.
            Case 1
                pfad = prg.pfade(1).Clone
                myMatrix.Scale(rec.Width / 400 * 3, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 2
                pfad = prg.pfade(1).Clone
                myMatrix.Scale(rec.Width / 200, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 3
                pfad = prg.pfade(1).Clone
                myMatrix.Scale(rec.Width / 400, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' The path is scaled first, then shifted. x from 0..100 becomes 0..0.75 W, and the W/8
            ' offset moves it to W/8..7W/8, a centred band.
            Case 4
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 8, 0)
                myMatrix.Scale(rec.Width / 800 * 6, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' pfad.Transform changes the path in place. After the first fill (0..W/8), the reset
            ' matrix holds only a translation and moves the already scaled path 7W/8 to the right,
            ' giving a second band from 7W/8 to W.
            Case 5
                pfad = prg.pfade(1).Clone
                myMatrix.Scale(rec.Width / 800, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 8 * 7, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A band W/4 wide (W/400 times 100) starting at W/8, so it spans W/8..3W/8.
            Case 6
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 8, 0)
                myMatrix.Scale(rec.Width / 400, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Cases 7 to 9 are full-width bands that reach the bottom edge: case 7 spans H/4..H,
            ' case 8 H/2..H and case 9 3H/4..H.
            Case 7
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(0, rec.Height / 4 * 1)
                myMatrix.Scale(rec.Width / 100, rec.Height / 400 * 3)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 8
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(0, rec.Height / 2 * 1)
                myMatrix.Scale(rec.Width / 100, rec.Height / 400 * 2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 9
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(0, rec.Height / 4 * 3)
                myMatrix.Scale(rec.Width / 100, rec.Height / 400)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Two bands H/8 high, one at the top and one at 7H/8..H. The path is cloned again so
            ' the second transform starts from the unscaled path rather than from the first band.
            Case 10
                pfad = prg.pfade(1).Clone
                myMatrix.Scale(rec.Width / 100, rec.Height / 800)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(0, rec.Height / 8 * 7)
                myMatrix.Scale(rec.Width / 100, rec.Height / 800)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A full-width band from H/8 to 7H/8: the offset is H/8 and the height is 6/8 of H.
            Case 11
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(0, rec.Height / 8)
                myMatrix.Scale(rec.Width / 100, rec.Height / 800 * 6)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Inset by one sixteenth on every side. An offset of W/16 plus 14/16 of the size ends
            ' at 15W/16, and the same holds for the height.
            Case 12
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16, rec.Height / 16)
                myMatrix.Scale(rec.Width / 1600 * 14, rec.Height / 1600 * 14)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A bottom strip 14W/16 wide and 2H/16 high that starts at 14H/16, so it ends flush
            ' with the bottom edge.
            Case 13
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16, rec.Height / 16 * 14)
                myMatrix.Scale(rec.Width / 1600 * 14, rec.Height / 1600 * 2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A right strip 2W/16 wide that starts at 14W/16 and runs from H/16 down to 15H/16.
            Case 14
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 * 14, rec.Height / 16)
                myMatrix.Scale(rec.Width / 1600 * 2, rec.Height / 1600 * 14)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Scale 20 magnifies the path twentyfold from the point (W-20, H-20). Only what falls
            ' within the last 20 units of each direction stays inside the clip.
            Case 15
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width - 20, rec.Height - 20)
                myMatrix.Scale(20, 20)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A row of eight shapes along the top. The first is scaled to W/16 by H/16 (100 times
            ' W/1600) at (W/32, H/32). Each later Translate moves the same, already transformed
            ' path another W/8 to the right, giving x offsets W/32, 5W/32, 9W/32 and so on up to
            ' 29W/32.
            Case 16
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 * 1, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' The same shape as case 16, repeated down the left side: each loop pass moves the
            ' already transformed path another H/8 down, eight shapes in all.
            Case 17
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 * 1, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                For i As Integer = 1 To 7
                    myMatrix.Reset()
                    myMatrix.Translate(0, rec.Height / 16 * 2)
                    pfad.Transform(myMatrix)
                    gr.FillPath(pinsel_aussen, pfad)
                Next i
            ' Like case 17, but each step also shifts sideways: W/64 to the right for i = 1 to 3,
            ' none at i = 4, and W/64 to the left for i = 5 to 7. The shifts accumulate on the
            ' same path, so the column bows out to 3W/64 right of its start and returns to its
            ' starting x at the bottom.
            Case 18
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 * 1, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                For i As Integer = 1 To 7
                    myMatrix.Reset()
                    If i < 4 Then
                        myMatrix.Translate(rec.Width / 64, 0)
                    ElseIf i > 4 Then
                        myMatrix.Translate(-rec.Width / 64, 0)
                    End If
                    myMatrix.Translate(0, rec.Height / 16 * 2)
                    pfad.Transform(myMatrix)
                    gr.FillPath(pinsel_aussen, pfad)
                Next i
            ' Three small shapes near the bottom-right corner. Scale 0.11 turns path coordinate
            ' 100 into 11 units, and the first shape sits at (W-10, H-10). The second is moved 10
            ' up, and the third 10 left and 10 back down, so together they form an L.
            Case 19
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width - 10, rec.Height - 10)
                myMatrix.Scale(0.11, 0.11)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(0, -10)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(-10, +10)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' The same L arrangement as case 19 at half the scale with the same 10-unit steps, so
            ' the shapes are smaller relative to their spacing.
            Case 20
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width - 10, rec.Height - 10)
                myMatrix.Scale(0.05, 0.05)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(0, -10)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(-10, +10)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' One shape in each corner at scale 0.05, which maps 100 to 5 units. Since 7 = 5 + 2,
            ' every shape keeps a 2-unit gap to its two nearest edges. Each corner gets a fresh
            ' clone because each needs its own translation.
            Case 21
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width - 7, rec.Height - 7)
                myMatrix.Scale(0.05, 0.05)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(2, 2)
                myMatrix.Scale(0.05, 0.05)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(2, rec.Height - 7)
                myMatrix.Scale(0.05, 0.05)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width - 7, 2)
                myMatrix.Scale(0.05, 0.05)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' An 8 by 8 grid. Column i starts at x = W/8 * i + W/32 (W/16 * i * 2 equals W/8 * i).
            ' The inner loop walks the cloned path down in steps of H/8 as in case 17, giving 64
            ' shapes in all.
            Case 22
                For i As Integer = 0 To 7
                    myMatrix.Reset()
                    pfad = prg.pfade(1).Clone
                    myMatrix.Translate(rec.Width / 16 * i * 2 + rec.Width / 16 / 2, rec.Height / 16 / 2)
                    myMatrix.Scale(rec.Width / 1600 * 1, rec.Height / 1600 * 1)
                    pfad.Transform(myMatrix)
                    gr.FillPath(pinsel_aussen, pfad)
                    For i2 As Integer = 1 To 7
                        myMatrix.Reset()
                        myMatrix.Translate(0, rec.Height / 16 * 2)
                        pfad.Transform(myMatrix)
                        gr.FillPath(pinsel_aussen, pfad)
                    Next i2
                Next i
            ' A column of eight shapes like case 17, but each shape is four times wider, W/4 by
            ' H/16.
            Case 23
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 * 4, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                For i As Integer = 1 To 7
                    myMatrix.Reset()
                    myMatrix.Translate(0, rec.Height / 16 * 2)
                    pfad.Transform(myMatrix)
                    gr.FillPath(pinsel_aussen, pfad)
                Next i
            ' Two pairs of bars, each bar 3W/16 wide and H/16 high, all starting at 12H/32 = 3H/8.
            ' One pair sits at x = W/32 and the other at x = 25W/32, and the second bar of each
            ' pair is H/8 below the first.
            Case 24
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2 * 12)
                myMatrix.Scale(rec.Width / 1600 * 3, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(0, rec.Height / 16 * 2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 25, rec.Height / 16 / 2 * 12)
                myMatrix.Scale(rec.Width / 1600 * 3, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(0, rec.Height / 16 * 2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Bars W/8 wide and H/16 high: one pair at the top-left corner and one starting at
            ' (27W/32, 25H/32). The lower bar of the second pair ends at 31H/32.
            Case 25
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 * 2, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(0, rec.Height / 16 * 2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 27, rec.Height / 16 / 2 * 25)
                myMatrix.Scale(rec.Width / 1600 * 2, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(0, rec.Height / 16 * 2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Ten stripes, each 15W/16 wide and H/16 high, starting at 1.5H/32 and stepping
            ' 1.5H/16. The last stripe starts at 14.25H/16 and ends at 15.25H/16, inside rec.
            Case 26
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2 * 1.5)
                myMatrix.Scale(rec.Width / 1600 * 15, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                For i As Integer = 1 To 9
                    myMatrix.Reset()
                    myMatrix.Translate(0, rec.Height / 16 * 1.5)
                    pfad.Transform(myMatrix)
                    gr.FillPath(pinsel_aussen, pfad)
                Next i
            ' Three vertical bars W/32 wide at x = W/32, 3W/32 and 5W/32. All start at H/32 and
            ' are 30, 25 and 20 thirty-seconds of H tall.
            Case 27
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 3, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2, rec.Height / 1600 / 2 * 25)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 5, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2, rec.Height / 1600 / 2 * 20)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Two bars W/32 wide near the right edge. One at 30W/32 is 30H/32 tall; the other at
            ' 28W/32 starts at 3H/32 and is 26H/32 tall.
            Case 28
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 30, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(1).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 28, rec.Height / 16 / 2 * 3)
                myMatrix.Scale(rec.Width / 1600 / 2, rec.Height / 1600 / 2 * 26)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Inset placement: an offset of W/32, H/32 and a scale of 30/32 put path 0..100 on
            ' W/32..31W/32 and H/32..31H/32, a margin of 1/32 all round. The same numbers recur
            ' with other paths in cases 30, 32, 40, 49 to 51 and 55 to 58.
            Case 29
                myMatrix.Reset()
                pfad = prg.pfade(2).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 30
                myMatrix.Reset()
                pfad = prg.pfade(3).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Path 3 starting at (W/16, H/16), 28/32 of the width wide and 8/32 of the height
            ' high, so it ends at 30W/32.
            Case 31
                myMatrix.Reset()
                pfad = prg.pfade(3).Clone
                myMatrix.Translate(rec.Width / 16, rec.Height / 16)
                myMatrix.Scale(rec.Width / 1600 / 2 * 28, rec.Height / 1600 / 2 * 8)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 32
                myMatrix.Reset()
                pfad = prg.pfade(4).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A vertical band W/8 wide (4/32) from x = W/32, at full height. Case 34 repeats it
            ' with path 5 and case 44 with path 7.
            Case 33
                myMatrix.Reset()
                pfad = prg.pfade(4).Clone
                myMatrix.Translate(rec.Width / 16 / 2, 0)
                myMatrix.Scale(rec.Width / 1600 / 2 * 4, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 34
                myMatrix.Reset()
                pfad = prg.pfade(5).Clone
                myMatrix.Translate(rec.Width / 16 / 2, 0)
                myMatrix.Scale(rec.Width / 1600 / 2 * 4, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A band W/4 wide that starts at -W/8, so its left half lies outside rec and is
            ' clipped. Cases 36 and 45 repeat these numbers with paths 6 and 7.
            Case 35
                myMatrix.Reset()
                pfad = prg.pfade(5).Clone
                myMatrix.Translate(-rec.Width / 16 / 2 * 4, 0)
                myMatrix.Scale(rec.Width / 1600 / 2 * 8, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 36
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(-rec.Width / 16 / 2 * 4, 0)
                myMatrix.Scale(rec.Width / 1600 / 2 * 8, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A full-width band H/8 high that starts at -H/16, so only its lower half shows at the
            ' top edge.
            Case 37
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(0, -rec.Height / 16 / 2 * 2)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 4)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A full-width band from 10H/32 to 20H/32.
            Case 38
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(0, rec.Height / 16 / 2 * 10)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 10)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Starts at 28H/32 with a height of 10H/32, so the part beyond H is clipped.
            Case 39
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(0, rec.Height / 16 / 2 * 28)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 10)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 40
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Three copies of path 6 at scale 0.1 (10 units) along the left side. The top one is
            ' at 5, the bottom one at H-15 so it ends 5 above the edge, and the middle one at
            ' H/2-5 so it is centred. Case 42 uses the same positions for path 7.
            Case 41
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(5, 5)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(5, rec.Height - 15)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(6).Clone
                myMatrix.Translate(5, rec.Height / 2 - 5)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 42
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(5, 5)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(5, rec.Height - 15)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(5, rec.Height / 2 - 5)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' One 10-unit shape whose bottom-right corner is inset by Textrand from rec's corner:
            ' W - 10 - Textrand plus 10 ends at W - Textrand.
            Case 43
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(rec.Width - 10 - My.Settings.Textrand, rec.Height - 10 - My.Settings.Textrand)
                myMatrix.Scale(0.1, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 44
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(rec.Width / 16 / 2, 0)
                myMatrix.Scale(rec.Width / 1600 / 2 * 4, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 45
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(-rec.Width / 16 / 2 * 4, 0)
                myMatrix.Scale(rec.Width / 1600 / 2 * 8, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Like case 16 but along the bottom: the start at 29H/32 plus a height of H/16 ends at
            ' 31H/32.
            Case 46
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2 * 29)
                myMatrix.Scale(rec.Width / 1600 * 1, rec.Height / 1600 * 1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                myMatrix.Translate(rec.Width / 16 * 2, 0)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A full-width shape H tall, shifted up by H/2, so only its lower half shows, in the
            ' top half of rec.
            Case 47
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(0, -rec.Height / 16 / 2 * 16)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 32)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Two copies 1.5H tall, one from -0.75H to 0.75H and the other from 0.25H to 1.75H.
            ' They overlap in the middle and both are clipped.
            Case 48
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(0, -rec.Height / 16 / 2 * 24)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 48)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(0, rec.Height - rec.Height / 16 / 2 * 24)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 48)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 49
                myMatrix.Reset()
                pfad = prg.pfade(7).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 50
                myMatrix.Reset()
                pfad = prg.pfade(8).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 51
                myMatrix.Reset()
                pfad = prg.pfade(9).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A shape 15/32 of the width wide starting at 3W/4, so the part past W is clipped.
            ' Case 53 starts at 27W/32 and loses more to the clip.
            Case 52
                myMatrix.Reset()
                pfad = prg.pfade(9).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 24, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 15, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 53
                myMatrix.Reset()
                pfad = prg.pfade(9).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 27, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 15, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' The same size as case 53, using path 10, also moved down to 20H/32.
            Case 54
                myMatrix.Reset()
                pfad = prg.pfade(10).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 27, rec.Height / 16 / 2 * 20)
                myMatrix.Scale(rec.Width / 1600 / 2 * 15, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 55
                myMatrix.Reset()
                pfad = prg.pfade(11).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 56
                myMatrix.Reset()
                pfad = prg.pfade(12).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 57
                myMatrix.Reset()
                pfad = prg.pfade(14).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 58
                myMatrix.Reset()
                pfad = prg.pfade(17).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Path 17 at the inset size of case 58 but starting at 24H/32, so most of it lies
            ' below rec and is clipped.
            Case 59
                myMatrix.Reset()
                pfad = prg.pfade(17).Clone
                myMatrix.Translate(rec.Width / 16 / 2, rec.Height / 16 / 2 * 24)
                myMatrix.Scale(rec.Width / 1600 / 2 * 30, rec.Height / 1600 / 2 * 30)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A small copy, 5/32 of the width and height, starting at (26W/32, 2H/32), so it ends
            ' at 31W/32.
            Case 60
                myMatrix.Reset()
                pfad = prg.pfade(17).Clone
                myMatrix.Translate(rec.Width / 16 / 2 * 26, rec.Height / 16 / 2 * 2)
                myMatrix.Scale(rec.Width / 1600 / 2 * 5, rec.Height / 1600 / 2 * 5)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A full-width band 5H/32 high starting at -H/16, so part of it is cut off at the top
            ' edge.
            Case 61
                myMatrix.Reset()
                pfad = prg.pfade(17).Clone
                myMatrix.Translate(0, -rec.Height / 16 / 2 * 2)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 5)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 62
                myMatrix.Reset()
                pfad = prg.pfade(17).Clone
                myMatrix.Translate(-rec.Height / 16 / 2 * 16, rec.Height / 16 / 2 * 27)
                myMatrix.Scale(rec.Width / 100, rec.Height / 1600 / 2 * 5)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Path 18 in a left strip W/8 wide (2/16) at full height. Case 64 shifts it up by H/2
            ' and doubles the width to W/4, so only its lower half shows.
            Case 63
                myMatrix.Reset()
                pfad = prg.pfade(18).Clone
                myMatrix.Translate(0, 0)
                myMatrix.Scale(rec.Width / 1600 * 2, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 64
                myMatrix.Reset()
                pfad = prg.pfade(18).Clone
                myMatrix.Translate(0, -rec.Height / 2)
                myMatrix.Scale(rec.Width / 1600 * 4, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Path 19 in two strips W/8 wide: one at the left edge and one starting at 14W/16,
            ' ending flush with the right edge.
            Case 65
                myMatrix.Reset()
                pfad = prg.pfade(19).Clone
                myMatrix.Translate(0, 0)
                myMatrix.Scale(rec.Width / 1600 * 2, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(19).Clone
                myMatrix.Translate(rec.Width / 16 * 14, 0)
                myMatrix.Scale(rec.Width / 1600 * 2, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A top strip from W/16 to 15W/16, H/16 high.
            Case 66
                myMatrix.Reset()
                pfad = prg.pfade(19).Clone
                myMatrix.Translate(rec.Width / 16, 0)
                myMatrix.Scale(rec.Width / 1600 * 14, rec.Height / 1600)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A fixed 20-unit shape (scale 0.2) at the right edge. H/2 - 10 puts its middle at
            ' H/2, so it is centred vertically.
            Case 67
                myMatrix.Reset()
                pfad = prg.pfade(20).Clone
                myMatrix.Translate(rec.Width - 20, rec.Height / 2 - 10)
                myMatrix.Scale(0.2, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' 20 units wide and 40 high, starting at H-20, so its lower half falls outside rec.
            Case 68
                myMatrix.Reset()
                pfad = prg.pfade(20).Clone
                myMatrix.Translate(rec.Width - 20, rec.Height - 20)
                myMatrix.Scale(0.2, 0.4)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A shape 15 by 20 units, 2 units from the left edge and centred vertically.
            Case 69
                myMatrix.Reset()
                pfad = prg.pfade(21).Clone
                myMatrix.Translate(2, rec.Height / 2 - 10)
                myMatrix.Scale(0.15, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 70
                myMatrix.Reset()
                pfad = prg.pfade(21).Clone
                myMatrix.Translate(0, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A strip across the text margins, from Textrand to W - Textrand, 10 units high and
            ' ending 3 units above the bottom.
            Case 71
                myMatrix.Reset()
                pfad = prg.pfade(21).Clone
                myMatrix.Translate(My.Settings.Textrand, rec.Height - 13)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A top strip of path 22 between the text margins, 8 units high.
            Case 72
                myMatrix.Reset()
                pfad = prg.pfade(22).Clone
                myMatrix.Translate(My.Settings.Textrand, 0)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, 0.08)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 73
                myMatrix.Reset()
                pfad = prg.pfade(24).Clone
                myMatrix.Translate(My.Settings.Textrand, 0)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Fills the text area inside the Textrand margin. With W = 85 and Textrand = 5 the x
            ' scale is 0.75, so path x 0..100 lands on 5..80. Cases 75, 85 and 86 use the same
            ' mapping.
            Case 74
                myMatrix.Reset()
                pfad = prg.pfade(25).Clone
                myMatrix.Translate(My.Settings.Textrand, My.Settings.Textrand)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, (rec.Height - 2 * My.Settings.Textrand) / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 75
                myMatrix.Reset()
                pfad = prg.pfade(26).Clone
                myMatrix.Translate(My.Settings.Textrand, My.Settings.Textrand)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, (rec.Height - 2 * My.Settings.Textrand) / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A 20-unit shape in the bottom-right corner inside the margin; case 83 does the same
            ' with path 28.
            Case 76
                myMatrix.Reset()
                pfad = prg.pfade(26).Clone
                myMatrix.Translate(rec.Width - My.Settings.Textrand - 20, rec.Height - My.Settings.Textrand - 20)
                myMatrix.Scale(0.2, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A left strip 20 units wide starting at -10, so half of it is visible. Case 82
            ' repeats it with path 28.
            Case 77
                myMatrix.Reset()
                pfad = prg.pfade(26).Clone
                myMatrix.Translate(-10, 0)
                myMatrix.Scale(0.2, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A square of side H centred on rec's top-left corner, so only its bottom-right
            ' quarter is visible. Both scales use rec.Height, keeping the path's proportions.
            Case 78
                myMatrix.Reset()
                pfad = prg.pfade(26).Clone
                myMatrix.Translate(-rec.Height / 2, -rec.Height / 2)
                myMatrix.Scale(rec.Height / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A bottom strip from x 20 to W - 20, 20 units high and starting at H - 10, so half of
            ' it is clipped. Case 81 repeats it with path 28.
            Case 79
                myMatrix.Reset()
                pfad = prg.pfade(26).Clone
                myMatrix.Translate(+20, rec.Height - 10)
                myMatrix.Scale((rec.Width - 40) / 100, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Path 27 at 40 by 20 units, once at the top starting at -10 and once at the bottom
            ' starting at H - 10, so each copy is half visible.
            Case 80
                myMatrix.Reset()
                pfad = prg.pfade(27).Clone
                myMatrix.Translate(0, -10)
                myMatrix.Scale(0.4, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(27).Clone
                myMatrix.Translate(0, rec.Height - 10)
                myMatrix.Scale(0.4, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 81
                myMatrix.Reset()
                pfad = prg.pfade(28).Clone
                myMatrix.Translate(+20, rec.Height - 10)
                myMatrix.Scale((rec.Width - 40) / 100, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 82
                myMatrix.Reset()
                pfad = prg.pfade(28).Clone
                myMatrix.Translate(-10, 0)
                myMatrix.Scale(0.2, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 83
                myMatrix.Reset()
                pfad = prg.pfade(28).Clone
                myMatrix.Translate(rec.Width - My.Settings.Textrand - 20, rec.Height - My.Settings.Textrand - 20)
                myMatrix.Scale(0.2, 0.2)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' The full rec mapping shifted up by 20 units, which leaves the bottom 20 units
            ' uncovered by the path.
            Case 84
                myMatrix.Reset()
                pfad = prg.pfade(28).Clone
                myMatrix.Translate(0, -20)
                myMatrix.Scale(rec.Width / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 85
                myMatrix.Reset()
                pfad = prg.pfade(28).Clone
                myMatrix.Translate(My.Settings.Textrand, My.Settings.Textrand)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, (rec.Height - 2 * My.Settings.Textrand) / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 86
                myMatrix.Reset()
                pfad = prg.pfade(29).Clone
                myMatrix.Translate(My.Settings.Textrand, My.Settings.Textrand)
                myMatrix.Scale((rec.Width - 2 * My.Settings.Textrand) / 100, (rec.Height - 2 * My.Settings.Textrand) / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Full rec mapping; cases 89 and 90 do the same with paths 30 and 31.
            Case 87
                myMatrix.Reset()
                pfad = prg.pfade(29).Clone
                myMatrix.Translate(0, 0)
                myMatrix.Scale(rec.Width / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A 30-unit shape in the bottom-left corner, flush with both edges.
            Case 88
                myMatrix.Reset()
                pfad = prg.pfade(29).Clone
                myMatrix.Translate(0, rec.Height - 30)
                myMatrix.Scale(0.3, 0.3)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 89
                myMatrix.Reset()
                pfad = prg.pfade(30).Clone
                myMatrix.Translate(0, 0)
                myMatrix.Scale(rec.Width / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 90
                myMatrix.Reset()
                pfad = prg.pfade(31).Clone
                myMatrix.Translate(0, 0)
                myMatrix.Scale(rec.Width / 100, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Narrow left strips at full height: x scale 0.15 maps path x 100 to 15 units,
            ' starting 3 units in. Cases 92, 93, 97, 99 and 100 use the same scaling at x 3 or 5
            ' with other paths.
            Case 91
                myMatrix.Reset()
                pfad = prg.pfade(31).Clone
                myMatrix.Translate(3, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 92
                myMatrix.Reset()
                pfad = prg.pfade(32).Clone
                myMatrix.Translate(3, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 93
                myMatrix.Reset()
                pfad = prg.pfade(33).Clone
                myMatrix.Translate(3, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' A 20 by 10 shape, centred horizontally (W/2 - 10) and ending 5 units above the
            ' bottom.
            Case 94
                myMatrix.Reset()
                pfad = prg.pfade(33).Clone
                myMatrix.Translate(rec.Width / 2 - 10, rec.Height - 15)
                myMatrix.Scale(0.2, 0.1)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Two 16-unit shapes, centred vertically at H/2 - 8. The left one starts 5 units in;
            ' the right one starts at W - 20 and so ends 4 units from the edge.
            Case 95
                myMatrix.Reset()
                pfad = prg.pfade(33).Clone
                myMatrix.Translate(5, rec.Height / 2 - 8)
                myMatrix.Scale(0.16, 0.16)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(33).Clone
                myMatrix.Translate(rec.Width - 5 - 15, rec.Height / 2 - 8)
                myMatrix.Scale(0.16, 0.16)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 96
                myMatrix.Reset()
                pfad = prg.pfade(34).Clone
                myMatrix.Translate(5, rec.Height / 2 - 8)
                myMatrix.Scale(0.16, 0.16)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 97
                myMatrix.Reset()
                pfad = prg.pfade(34).Clone
                myMatrix.Translate(5, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            ' Strips on both sides: the left one from 5 to 20 and the right one from W - 20 to W -
            ' 5, so each keeps a 5-unit margin.
            Case 98
                myMatrix.Reset()
                pfad = prg.pfade(34).Clone
                myMatrix.Translate(5, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
                myMatrix.Reset()
                pfad = prg.pfade(34).Clone
                myMatrix.Translate(rec.Width - 20, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 99
                myMatrix.Reset()
                pfad = prg.pfade(35).Clone
                myMatrix.Translate(5, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
            Case 100
                myMatrix.Reset()
                pfad = prg.pfade(36).Clone
                myMatrix.Translate(5, 0)
                myMatrix.Scale(0.15, rec.Height / 100)
                pfad.Transform(myMatrix)
                gr.FillPath(pinsel_aussen, pfad)
        End Select
        ' ResetClip clears every clip on gr, including any the caller set before the call.
        ' bSkaliert is disposed only when it is a new crop; bildZentriertAnpassen returns Muster
        ' itself for an exact aspect match, and that object belongs to the caller.
        gr.ResetClip()
        pinsel_textur.Dispose()
        If bSkaliert IsNot Muster Then bSkaliert.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the complete card onto gr in millimetres, taking content from FormMain's text boxes
    ''' and layout from My.Settings. Background and pattern are painted under the bleed offset; the
    ''' offset is then undone, and the picture, large text, contact block and free texts follow,
    ''' with the watermark on top. It also writes auto-layout positions into My.Settings, records
    ''' the measured rectangles on prg, and rebuilds bmpverschieben for the element selected by
    ''' verschieben.
    ''' </summary>
    Public Sub paintVisitenkarte(ByVal gr As Graphics)
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        gr.PageUnit = GraphicsUnit.Millimeter
        ' font is the large text's font and fontKlein the contact block's; the free texts read
        ' FontFrei1 to 3 directly from My.Settings.
        Dim font As Font = My.Settings.Font, fontKlein As Font = My.Settings.FontKlein, pinselText As Brush, pinselKlein As Brush, pinselFrei1 As Brush, pinselFrei2 As Brush, pinselFrei3 As Brush, hightKlein As Single
        Dim recField, recField2 As RectangleF, Text As String = "", TextKlein As String = "", Text1 As String = "", Text2 As String = "", Text3 As String = ""
        Dim StringFormat_text As New StringFormat, StringFormat_kleinerText As New StringFormat, StringFormat_freiertext As New StringFormat

        With FormMain
            Text1 = .TextBoxFreierText1.Text : Text2 = .TextBoxFreierText2.Text : Text3 = .TextBoxFreierText3.Text
            ' With a company name, the company becomes the large text and the name starts the
            ' contact block. Without one, the name is the large text and TextKlein stays empty, so
            ' the first field appended below starts with a line break and the block begins with an
            ' empty line.
            If .TextBoxFirma.Text <> "" Then Text = .TextBoxFirma.Text : TextKlein = .TextBoxName.Text Else Text = .TextBoxName.Text
            ' Each non-empty field adds one line, in this fixed order, and empty fields add
            ' nothing.
            If .TextBoxZusatz.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxZusatz.Text
            If .TextBoxStraße.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxStraße.Text
            If .TextBoxOrt.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxOrt.Text
            If .TextBoxTelefon.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxTelefon.Text
            If .TextBoxMobil.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxMobil.Text
            If .TextBoxFax.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxFax.Text
            If .TextBoxMail.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxMail.Text
            If .TextBoxHomepage.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxHomepage.Text
            If .TextBoxSonstiges.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxSonstiges.Text
            If .TextBoxSonstiges2.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxSonstiges2.Text
            If .TextBoxSonstiges3.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxSonstiges3.Text
            If .TextBoxSonstiges4.Text <> "" Then TextKlein = TextKlein & vbNewLine & .TextBoxSonstiges4.Text
        End With

        ' Line step for auto layout: the height of one line of the large font, measured on letters
        ' with ascenders and descenders, plus a third. For example, 6 mm becomes 8 mm. Top layouts
        ' use it as the offset of the contact block below the large text.
        hightKlein = gr.MeasureString("IgyT", font, 300).Height
        hightKlein = hightKlein + hightKlein / 3

        ' recField is the whole card and recField2 the text area inside the Textrand margin. With
        ' an 85 by 55 card and Textrand 5, recField2 is (5, 5, 75, 45).
        recField.X = 0 : recField.Y = 0
        recField.Width = My.Settings.Breite : recField.Height = My.Settings.Höhe
        recField2.X = My.Settings.Textrand : recField2.Y = My.Settings.Textrand
        recField2.Width = My.Settings.Breite - 2 * My.Settings.Textrand
        recField2.Height = My.Settings.Höhe - 2 * My.Settings.Textrand


        ' Printing with bleed: the origin moves left and up by the bleed, and recField grows by
        ' twice the bleed, so background and pattern reach past every trim edge. With ÜberdruckX =
        ' 2, the field runs from -2 to 87 mm on an 85 mm card.
        If prg.drucken = True And (My.Settings.ÜberdruckX > 0 Or My.Settings.ÜberdruckY > 0) Then
            gr.TranslateTransform(-My.Settings.ÜberdruckX, -My.Settings.ÜberdruckY)
            recField.Width += 2 * My.Settings.ÜberdruckX
            recField.Height += 2 * My.Settings.ÜberdruckY
            gr.SetClip(recField)
        ElseIf prg.drucken = False Then
            gr.ScaleTransform(prg.Zoom, prg.Zoom)
        End If

        ' HintergrundArt 1 is a solid colour, 2 a gradient and 3 a picture. Other values paint
        ' nothing, leaving whatever the caller cleared to, which is white in createVisitenkarte.
        Select Case My.Settings.HintergrundArt
            Case 1
                gr.FillRectangle(New SolidBrush(My.Settings.Hintergrundfarbe), recField)
            Case 2
                Dim myMode As Drawing2D.LinearGradientMode = My.Settings.HintergrundFarbüberlaufRichtung
                gr.FillRectangle(New Drawing2D.LinearGradientBrush(recField, My.Settings.Hintergrundfarbe, My.Settings.HintergrundFarbüberlauf, myMode), recField)
            Case 3
                ' Any failure while drawing the background picture is swallowed, and the area
                ' stays unpainted.
                Try
                    If Not IsNothing(prg.bildHintergrund) Then
                        Dim stretchRect As New Rectangle
                        ' Cover scaling anchored at the card's corner: the picture keeps its
                        ' ratio, matches the side that would fall short, and overflows right or
                        ' down. Example: a 400 by 300 picture (ratio 1.33) on an 85 by 55 card
                        ' (ratio 1.55) is drawn 85 wide and 63.75 high. stretchRect is an integer
                        ' Rectangle, so the height rounds to 64.
                        Dim verhältnis As Single = prg.bildHintergrund.Width / prg.bildHintergrund.Height
                        If verhältnis < recField.Width / recField.Height Then
                            stretchRect.Width = recField.Width
                            stretchRect.Height = stretchRect.Width / verhältnis
                        Else
                            stretchRect.Height = recField.Height
                            stretchRect.Width = stretchRect.Height * verhältnis
                        End If
                        stretchRect.X = recField.X : stretchRect.Y = recField.Y
                        gr.DrawImage(prg.bildHintergrund, stretchRect)
                    End If
                Catch ex As Exception
                End Try
        End Select

        ' Pattern source. Musterart 3 uses bildMuster. Other positive values, the solid and
        ' gradient fills, still load SF_Muster0001.jpg, since paintMuster always crops a bitmap
        ' for its texture brush. Musterart 0 uses the picture numbered by MusterBild, padded to
        ' four digits (7 gives SF_Muster0007.jpg); MusterBild 0 means no pattern.
        If My.Settings.Musterart = 3 Then
            Try
                ' Errors here are swallowed, so a pattern picture that cannot be used only leaves
                ' the pattern out.
                If Not IsNothing(prg.bildMuster) Then paintMuster(gr, recField, My.Settings.MusterSchnitt, prg.bildMuster, False)
            Catch ex As Exception
            End Try
        ElseIf My.Settings.Musterart > 0 Then
            ' Using disposes the bitmap loaded from the file once painting is done. A missing file
            ' raises an exception that this method does not catch.
            Using bmpMuster As New Bitmap(prg.PfadMuster & "SF_Muster0001.jpg")
                paintMuster(gr, recField, My.Settings.MusterSchnitt, bmpMuster, False)
            End Using
        Else
            If My.Settings.MusterBild > 0 Then
                Using bmpMuster As New Bitmap(prg.PfadMuster & "SF_Muster" & My.Settings.MusterBild.ToString("0000") & ".jpg")
                    paintMuster(gr, recField, My.Settings.MusterSchnitt, bmpMuster, False)
                End Using
            End If
        End If

        ' Undoes the bleed offset so the picture and texts are placed relative to the trimmed
        ' card.
        If prg.drucken = True And (My.Settings.ÜberdruckX > 0 Or My.Settings.ÜberdruckY > 0) Then
            gr.TranslateTransform(My.Settings.ÜberdruckX, My.Settings.ÜberdruckY)
        End If

        Try
            Dim ia As New Imaging.ImageAttributes
            If Not IsNothing(prg.Bild) Then
                ' The picture's longer side becomes Bildgröße: a 200 by 100 pixel picture with
                ' Bildgröße 20 gives 20 by 10 mm.
                Dim verhältnis As Single = prg.Bild.Width / prg.Bild.Height
                If verhältnis > 1 Then
                    recBild.Width = My.Settings.Bildgröße
                    recBild.Height = My.Settings.Bildgröße / verhältnis
                Else
                    recBild.Height = My.Settings.Bildgröße
                    recBild.Width = My.Settings.Bildgröße * verhältnis
                End If

                If My.Settings.BildTransparent = True Then
                    Dim bmpTemp As New Bitmap(prg.Bild)
                    ' A colour key with identical low and high colours makes exactly the top-left
                    ' pixel's colour fully transparent wherever it occurs. The Bitmap copy is
                    ' needed to read that pixel.
                    ia.SetColorKey(bmpTemp.GetPixel(0, 0), bmpTemp.GetPixel(0, 0))
                    bmpTemp.Dispose()
                End If

                ' Auto layout puts the picture in a bottom corner inside the margin: bottom-right
                ' for layouts 1, 3, 5 and 6, bottom-left for 2 and 4. For example, card width 85,
                ' Textrand 5 and picture width 20 give X = 60. The positions are written into
                ' My.Settings, replacing manual ones.
                If My.Settings.Autoausrichtung = True Then
                    Select Case My.Settings.Textausrichtung
                        Case 1, 3, 5, 6
                            My.Settings.BildPositionX = My.Settings.Breite - My.Settings.Textrand - recBild.Width
                            My.Settings.BildPositionY = My.Settings.Höhe - My.Settings.Textrand - recBild.Height
                        Case 2, 4
                            My.Settings.BildPositionX = My.Settings.Textrand
                            My.Settings.BildPositionY = My.Settings.Höhe - My.Settings.Textrand - recBild.Height
                    End Select
                End If


                ' In mode 3 the picture is not drawn on the card but rendered alone into a new
                ' bmpverschieben, at its on-screen pixel size (millimetres times mmX or mmY times
                ' Zoom) and without the colour key. That bitmap survives the call, because the
                ' rebuild further down is skipped when verschieben is 3.
                If verschieben = 3 Then
                    If Not IsNothing(bmpverschieben) Then bmpverschieben.Dispose()
                    bmpverschieben = New Bitmap(CInt(recBild.Width * prg.mmX * prg.Zoom), CInt(recBild.Height * prg.mmY * prg.Zoom))
                    Drawing.Graphics.FromImage(prg.bmpverschieben).DrawImage(prg.Bild, New Rectangle(0, 0, bmpverschieben.Width, bmpverschieben.Height))
                Else
                    If My.Settings.BildTransparent = True Then
                        ' The overload that takes ImageAttributes uses an integer Rectangle, so
                        ' position and size round to whole millimetres here.
                        gr.DrawImage(prg.Bild, New Rectangle(My.Settings.BildPositionX, My.Settings.BildPositionY, recBild.Width, recBild.Height), 0, 0, prg.Bild.Width, prg.Bild.Height, GraphicsUnit.Pixel, ia)
                    Else
                        gr.DrawImage(prg.Bild, My.Settings.BildPositionX, My.Settings.BildPositionY, recBild.Width, recBild.Height)

                    End If
                End If
                ' recBild ends up in card millimetres at the position used, in mode 3 as well.
                recBild.X = My.Settings.BildPositionX : recBild.Y = My.Settings.BildPositionY
            End If
        Catch ex As Exception
            ' Unlike the background and pattern steps, a picture failure is shown to the user, and
            ' painting continues with the texts.
            MessageBox.Show(ex.Message)
        End Try

        ' Alignments for the large text and the contact block inside recField2. LineAlignment Far
        ' pushes a block to the bottom of the text area, and layout 1 keeps the defaults, near on
        ' both axes.
        Select Case My.Settings.Textausrichtung
            Case 1
                'Text links oben
            Case 3
                'Text zentriert
                StringFormat_text.Alignment = StringAlignment.Center
                StringFormat_kleinerText.Alignment = StringAlignment.Center
            Case 2
                'Text rechts oben
                StringFormat_text.Alignment = StringAlignment.Far
                StringFormat_kleinerText.Alignment = StringAlignment.Far
            Case 4
                'Text links unten
                StringFormat_text.Alignment = StringAlignment.Near
                StringFormat_kleinerText.Alignment = StringAlignment.Far
                StringFormat_kleinerText.LineAlignment = StringAlignment.Far
            Case 6
                'Text mittig unten
                StringFormat_text.Alignment = StringAlignment.Center
                StringFormat_kleinerText.Alignment = StringAlignment.Center
                StringFormat_kleinerText.LineAlignment = StringAlignment.Far
            Case 5
                'Text rechts unten
                StringFormat_text.Alignment = StringAlignment.Far
                StringFormat_kleinerText.Alignment = StringAlignment.Near
                StringFormat_kleinerText.LineAlignment = StringAlignment.Far
        End Select

        ' Auto layout writes the text positions into My.Settings, starting both blocks at the
        ' margin corner. For layouts 1 to 3 the contact block starts hightKlein lower, under the
        ' first line of large text. For layouts 4 to 6 it stays at the corner, because its
        ' LineAlignment already moves it to the bottom.
        If My.Settings.Autoausrichtung = True Then
            My.Settings.FontPositionX = recField2.X
            My.Settings.FontPositionY = recField2.Y
            If My.Settings.Textausrichtung < 4 Then
                My.Settings.FontKleinPositionX = recField2.X
                My.Settings.FontKleinPositionY = recField2.Y + hightKlein
            Else
                My.Settings.FontKleinPositionX = recField2.X
                My.Settings.FontKleinPositionY = recField2.Y
            End If
        End If
        Dim myMode2 As Drawing2D.LinearGradientMode

        myMode2 = My.Settings.FontFarbverlaufRichtung

        ' The gradient rectangle is placed where the text actually appears, so the colour runs
        ' across the text itself. It sits at the left for layouts 1 and 4, centred for 3 and 6 (30
        ' mm of text in a 75 mm area starting at 5 gives 5 + 37.5 - 15 = 27.5), and at the right
        ' otherwise. Math.Max(1, ...) keeps the rectangle from being empty, which
        ' LinearGradientBrush rejects, as an empty text would produce.
        If My.Settings.FontFarbverlauf = True Then
            If My.Settings.Textausrichtung = 1 Or My.Settings.Textausrichtung = 4 Then
                pinselText = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontPositionX, My.Settings.FontPositionY, Math.Max(1, gr.MeasureString(Text, font, recField2.Width).Width), Math.Max(1, gr.MeasureString(Text, font, recField2.Width).Height)), My.Settings.FontFarbe, My.Settings.FontFarbverlaufFarbe, myMode2)

            ElseIf My.Settings.Textausrichtung = 3 Or My.Settings.Textausrichtung = 6 Then
                pinselText = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontPositionX + recField2.Width / 2 - gr.MeasureString(Text, font, recField2.Width).Width / 2, My.Settings.FontPositionY, Math.Max(1, gr.MeasureString(Text, font, recField2.Width).Width), Math.Max(1, gr.MeasureString(Text, font, recField2.Width).Height)), My.Settings.FontFarbe, My.Settings.FontFarbverlaufFarbe, myMode2)
            Else
                pinselText = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontPositionX + recField2.Width - gr.MeasureString(Text, font, recField2.Width).Width, My.Settings.FontPositionY, Math.Max(1, gr.MeasureString(Text, font, recField2.Width).Width), Math.Max(1, gr.MeasureString(Text, font, recField2.Width).Height)), My.Settings.FontFarbe, My.Settings.FontFarbverlaufFarbe, myMode2)
            End If
        Else
            pinselText = New SolidBrush(My.Settings.FontFarbe)
        End If

        myMode2 = My.Settings.FontKleinFarbverlaufRichtung

        ' Same approach for the contact block, measured with its StringFormat. Bottom layouts add
        ' recField2.Height minus the block height. Any layout not listed, such as 4, gets the
        ' bottom-right placement that matches its Far, Far format.
        If My.Settings.FontKleinFarbverlauf = True Then
            If My.Settings.Textausrichtung = 1 Then
                pinselKlein = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY, Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width), Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)), My.Settings.FontKleinFarbe, My.Settings.FontKleinFarbverlaufFarbe, myMode2)
            ElseIf My.Settings.Textausrichtung = 5 Then
                pinselKlein = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY + recField2.Height - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height, Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width), Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)), My.Settings.FontKleinFarbe, My.Settings.FontKleinFarbverlaufFarbe, myMode2)
            ElseIf My.Settings.Textausrichtung = 3 Then
                pinselKlein = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontKleinPositionX + recField2.Width / 2 - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width / 2, My.Settings.FontKleinPositionY, Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width), Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)), My.Settings.FontKleinFarbe, My.Settings.FontKleinFarbverlaufFarbe, myMode2)
            ElseIf My.Settings.Textausrichtung = 6 Then
                pinselKlein = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontKleinPositionX + recField2.Width / 2 - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width / 2, My.Settings.FontKleinPositionY + recField2.Height - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height, Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width), Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)), My.Settings.FontKleinFarbe, My.Settings.FontKleinFarbverlaufFarbe, myMode2)
            ElseIf My.Settings.Textausrichtung = 2 Then
                pinselKlein = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontKleinPositionX + recField2.Width - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, My.Settings.FontKleinPositionY, Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width), Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)), My.Settings.FontKleinFarbe, My.Settings.FontKleinFarbverlaufFarbe, myMode2)
            Else
                pinselKlein = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontKleinPositionX + recField2.Width - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, My.Settings.FontKleinPositionY + recField2.Height - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height, Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width), Math.Max(1, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)), My.Settings.FontKleinFarbe, My.Settings.FontKleinFarbverlaufFarbe, myMode2)
            End If
        Else
            pinselKlein = New SolidBrush(My.Settings.FontKleinFarbe)
        End If


        ' bmpverschieben is rebuilt at the card's preview pixel size for every mode except 3,
        ' where it already holds the picture. gr2 uses the same millimetre unit and Zoom as the
        ' preview, so anything drawn into it lines up with the on-screen card.
        If verschieben <> 3 Then
            If Not IsNothing(bmpverschieben) Then bmpverschieben.Dispose()
            bmpverschieben = New Bitmap(CInt(My.Settings.Breite * prg.mmX * prg.Zoom), CInt(My.Settings.Höhe * prg.mmY * prg.Zoom))
        End If
        Dim gr2 As Graphics = Drawing.Graphics.FromImage(prg.bmpverschieben)
        gr2.PageUnit = GraphicsUnit.Millimeter
        gr2.ScaleTransform(prg.Zoom, prg.Zoom)
        gr2.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
        gr2.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit


        Dim grafi As Graphics
        ' Only the element selected by verschieben goes to gr2; 1 selects the large text, and
        ' everything else draws on gr.
        If verschieben = 1 Then
            grafi = gr2
        Else
            grafi = gr
        End If
        ' Shadow directions run clockwise from the upper left: 0 up-left, 1 up, 2 up-right, 3
        ' right, 4 down-right, 5 down, 6 down-left, 7 left. Each is offset by FontSchattenStärke,
        ' and other values draw no shadow. The shadow is drawn before the text so the text lies on
        ' top of it.
        If My.Settings.FontSchatten = True Then
            Select Case My.Settings.FontSchattenRichtung
                Case 0
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX - My.Settings.FontSchattenStärke, My.Settings.FontPositionY - My.Settings.FontSchattenStärke, recField2.Width, recField2.Height), StringFormat_text)
                Case 1
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX, My.Settings.FontPositionY - My.Settings.FontSchattenStärke, recField2.Width, recField2.Height), StringFormat_text)
                Case 2
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX + My.Settings.FontSchattenStärke, My.Settings.FontPositionY - My.Settings.FontSchattenStärke, recField2.Width, recField2.Height), StringFormat_text)
                Case 3
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX + My.Settings.FontSchattenStärke, My.Settings.FontPositionY, recField2.Width, recField2.Height), StringFormat_text)
                Case 4
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX + My.Settings.FontSchattenStärke, My.Settings.FontPositionY + My.Settings.FontSchattenStärke, recField2.Width, recField2.Height), StringFormat_text)
                Case 5
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX, My.Settings.FontPositionY + My.Settings.FontSchattenStärke, recField2.Width, recField2.Height), StringFormat_text)
                Case 6
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX - My.Settings.FontSchattenStärke, My.Settings.FontPositionY + My.Settings.FontSchattenStärke, recField2.Width, recField2.Height), StringFormat_text)
                Case 7
                    grafi.DrawString(Text, font, New SolidBrush(My.Settings.FontSchattenFarbe), New RectangleF(My.Settings.FontPositionX - My.Settings.FontSchattenStärke, My.Settings.FontPositionY, recField2.Width, recField2.Height), StringFormat_text)
            End Select
        End If
        grafi.DrawString(Text, font, pinselText, New RectangleF(My.Settings.FontPositionX, My.Settings.FontPositionY, recField2.Width, recField2.Height), StringFormat_text)

        ' recText1 records where the large text landed. It is measured on gr with the same
        ' alignment rules as the gradient rectangle, even when the text itself went to gr2.
        If My.Settings.Textausrichtung = 1 Or My.Settings.Textausrichtung = 4 Then
            prg.recText1 = New RectangleF(My.Settings.FontPositionX, My.Settings.FontPositionY, gr.MeasureString(Text, font, recField2.Width).Width, gr.MeasureString(Text, font, recField2.Width).Height)
        ElseIf My.Settings.Textausrichtung = 3 Or My.Settings.Textausrichtung = 6 Then
            prg.recText1 = New RectangleF(My.Settings.FontPositionX + recField2.Width / 2 - gr.MeasureString(Text, font, recField2.Width).Width / 2, My.Settings.FontPositionY, gr.MeasureString(Text, font, recField2.Width).Width, gr.MeasureString(Text, font, recField2.Width).Height)
        Else
            prg.recText1 = New RectangleF(My.Settings.FontPositionX + recField2.Width - gr.MeasureString(Text, font, recField2.Width).Width, My.Settings.FontPositionY, gr.MeasureString(Text, font, recField2.Width).Width, gr.MeasureString(Text, font, recField2.Width).Height)
        End If
        ' verschieben 2 sends the contact block to gr2.
        If verschieben = 2 Then
            grafi = gr2
        Else
            grafi = gr
        End If
        If My.Settings.FontKleinSchatten = True Then
            Select Case My.Settings.FontKleinSchattenRichtung
                Case 0
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX - My.Settings.FontKleinSchattenStärke, My.Settings.FontKleinPositionY - My.Settings.FontKleinSchattenStärke, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 1
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY - My.Settings.FontKleinSchattenStärke, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 2
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX + My.Settings.FontKleinSchattenStärke, My.Settings.FontKleinPositionY - My.Settings.FontKleinSchattenStärke, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 3
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX + My.Settings.FontKleinSchattenStärke, My.Settings.FontKleinPositionY, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 4
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX + My.Settings.FontKleinSchattenStärke, My.Settings.FontKleinPositionY + My.Settings.FontKleinSchattenStärke, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 5
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY + My.Settings.FontKleinSchattenStärke, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 6
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX - My.Settings.FontKleinSchattenStärke, My.Settings.FontKleinPositionY + My.Settings.FontKleinSchattenStärke, recField2.Width, recField2.Height), StringFormat_kleinerText)
                Case 7
                    grafi.DrawString(TextKlein, fontKlein, New SolidBrush(My.Settings.FontKleinSchattenFarbe), New RectangleF(My.Settings.FontKleinPositionX - My.Settings.FontKleinSchattenStärke, My.Settings.FontKleinPositionY, recField2.Width, recField2.Height), StringFormat_kleinerText)
            End Select
        End If
        grafi.DrawString(TextKlein, fontKlein, pinselKlein, New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY, recField2.Width, recField2.Height), StringFormat_kleinerText)
        ' recText2 uses the same placement rules as pinselKlein's rectangle, so both describe the
        ' block as drawn.
        If My.Settings.Textausrichtung = 1 Then
            prg.recText2 = New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)
        ElseIf My.Settings.Textausrichtung = 5 Then
            prg.recText2 = New RectangleF(My.Settings.FontKleinPositionX, My.Settings.FontKleinPositionY + recField2.Height - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)
        ElseIf My.Settings.Textausrichtung = 3 Then
            prg.recText2 = New RectangleF(My.Settings.FontKleinPositionX + recField2.Width / 2 - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width / 2, My.Settings.FontKleinPositionY, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)
        ElseIf My.Settings.Textausrichtung = 6 Then
            prg.recText2 = New RectangleF(My.Settings.FontKleinPositionX + recField2.Width / 2 - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width / 2, My.Settings.FontKleinPositionY + recField2.Height - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)
        ElseIf My.Settings.Textausrichtung = 2 Then
            prg.recText2 = New RectangleF(My.Settings.FontKleinPositionX + recField2.Width - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, My.Settings.FontKleinPositionY, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)
        Else
            prg.recText2 = New RectangleF(My.Settings.FontKleinPositionX + recField2.Width - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, My.Settings.FontKleinPositionY + recField2.Height - gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Width, gr.MeasureString(TextKlein, fontKlein, recField2.Width, StringFormat_kleinerText).Height)
        End If

        ' Free texts are drawn only when non-empty, always with the default near-near StringFormat
        ' at their own My.Settings position. verschieben 4, 5 and 6 redirect texts 1, 2 and 3 to
        ' gr2. An empty text still records a zero-size rectangle at its position.
        If Text1 <> "" Then
            myMode2 = My.Settings.FontFrei1FarbverlaufRichtung
            If My.Settings.FontFrei1Farbverlauf = True Then
                pinselFrei1 = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontFrei1PositionX, My.Settings.FontFrei1PositionY, Math.Max(1, gr.MeasureString(Text1, My.Settings.FontFrei1, recField2.Width, StringFormat_freiertext).Width), Math.Max(1, gr.MeasureString(Text1, My.Settings.FontFrei1, recField2.Width, StringFormat_freiertext).Height)), My.Settings.FontFrei1Farbe, My.Settings.FontFrei1FarbverlaufFarbe, myMode2)
            Else
                pinselFrei1 = New SolidBrush(My.Settings.FontFrei1Farbe)
            End If
            If verschieben = 4 Then
                grafi = gr2
            Else
                grafi = gr
            End If
            If My.Settings.FontFrei1Schatten = True Then
                Select Case My.Settings.FontFrei1SchattenRichtung
                    Case 0
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX - My.Settings.FontFrei1SchattenStärke, My.Settings.FontFrei1PositionY - My.Settings.FontFrei1SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 1
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX, My.Settings.FontFrei1PositionY - My.Settings.FontFrei1SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 2
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX + My.Settings.FontFrei1SchattenStärke, My.Settings.FontFrei1PositionY - My.Settings.FontFrei1SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 3
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX + My.Settings.FontFrei1SchattenStärke, My.Settings.FontFrei1PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 4
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX + My.Settings.FontFrei1SchattenStärke, My.Settings.FontFrei1PositionY + My.Settings.FontFrei1SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 5
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX, My.Settings.FontFrei1PositionY + My.Settings.FontFrei1SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 6
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX - My.Settings.FontFrei1SchattenStärke, My.Settings.FontFrei1PositionY + My.Settings.FontFrei1SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 7
                        grafi.DrawString(Text1, My.Settings.FontFrei1, New SolidBrush(My.Settings.FontFrei1SchattenFarbe), New RectangleF(My.Settings.FontFrei1PositionX - My.Settings.FontFrei1SchattenStärke, My.Settings.FontFrei1PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
                End Select
            End If
            grafi.DrawString(Text1, My.Settings.FontFrei1, pinselFrei1, New RectangleF(My.Settings.FontFrei1PositionX, My.Settings.FontFrei1PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
            prg.recTextFrei1 = New RectangleF(My.Settings.FontFrei1PositionX, My.Settings.FontFrei1PositionY, gr.MeasureString(Text1, My.Settings.FontFrei1, recField2.Width, StringFormat_freiertext).Width, gr.MeasureString(Text1, My.Settings.FontFrei1, recField2.Width, StringFormat_freiertext).Height)
        Else
            prg.recTextFrei1 = New RectangleF(My.Settings.FontFrei1PositionX, My.Settings.FontFrei1PositionY, 0, 0)
        End If
        If Text2 <> "" Then
            myMode2 = My.Settings.FontFrei2FarbverlaufRichtung
            If My.Settings.FontFrei2Farbverlauf = True Then
                pinselFrei2 = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontFrei2PositionX, My.Settings.FontFrei2PositionY, Math.Max(1, gr.MeasureString(Text2, My.Settings.FontFrei2, recField2.Width, StringFormat_freiertext).Width), Math.Max(1, gr.MeasureString(Text2, My.Settings.FontFrei2, recField2.Width, StringFormat_freiertext).Height)), My.Settings.FontFrei2Farbe, My.Settings.FontFrei2FarbverlaufFarbe, myMode2)
            Else
                pinselFrei2 = New SolidBrush(My.Settings.FontFrei2Farbe)
            End If
            If verschieben = 5 Then
                grafi = gr2
            Else
                grafi = gr
            End If
            If My.Settings.FontFrei2Schatten = True Then
                Select Case My.Settings.FontFrei2SchattenRichtung
                    Case 0
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX - My.Settings.FontFrei2SchattenStärke, My.Settings.FontFrei2PositionY - My.Settings.FontFrei2SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 1
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX, My.Settings.FontFrei2PositionY - My.Settings.FontFrei2SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 2
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX + My.Settings.FontFrei2SchattenStärke, My.Settings.FontFrei2PositionY - My.Settings.FontFrei2SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 3
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX + My.Settings.FontFrei2SchattenStärke, My.Settings.FontFrei2PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 4
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX + My.Settings.FontFrei2SchattenStärke, My.Settings.FontFrei2PositionY + My.Settings.FontFrei2SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 5
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX, My.Settings.FontFrei2PositionY + My.Settings.FontFrei2SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 6
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX - My.Settings.FontFrei2SchattenStärke, My.Settings.FontFrei2PositionY + My.Settings.FontFrei2SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 7
                        grafi.DrawString(Text2, My.Settings.FontFrei2, New SolidBrush(My.Settings.FontFrei2SchattenFarbe), New RectangleF(My.Settings.FontFrei2PositionX - My.Settings.FontFrei2SchattenStärke, My.Settings.FontFrei2PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
                End Select
            End If
            grafi.DrawString(Text2, My.Settings.FontFrei2, pinselFrei2, New RectangleF(My.Settings.FontFrei2PositionX, My.Settings.FontFrei2PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
            prg.recTextFrei2 = New RectangleF(My.Settings.FontFrei2PositionX, My.Settings.FontFrei2PositionY, gr.MeasureString(Text2, My.Settings.FontFrei2, recField2.Width, StringFormat_freiertext).Width, gr.MeasureString(Text2, My.Settings.FontFrei2, recField2.Width, StringFormat_freiertext).Height)
        Else
            prg.recTextFrei2 = New RectangleF(My.Settings.FontFrei2PositionX, My.Settings.FontFrei2PositionY, 0, 0)
        End If
        If Text3 <> "" Then
            myMode2 = My.Settings.FontFrei3FarbverlaufRichtung
            If My.Settings.FontFrei3Farbverlauf = True Then
                pinselFrei3 = New Drawing2D.LinearGradientBrush(New RectangleF(My.Settings.FontFrei3PositionX, My.Settings.FontFrei3PositionY, Math.Max(1, gr.MeasureString(Text3, My.Settings.FontFrei3, recField2.Width, StringFormat_freiertext).Width), Math.Max(1, gr.MeasureString(Text3, My.Settings.FontFrei3, recField2.Width, StringFormat_freiertext).Height)), My.Settings.FontFrei3Farbe, My.Settings.FontFrei3FarbverlaufFarbe, myMode2)
            Else
                pinselFrei3 = New SolidBrush(My.Settings.FontFrei3Farbe)
            End If
            If verschieben = 6 Then
                grafi = gr2
            Else
                grafi = gr
            End If
            If My.Settings.FontFrei3Schatten = True Then
                Select Case My.Settings.FontFrei3SchattenRichtung
                    Case 0
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX - My.Settings.FontFrei3SchattenStärke, My.Settings.FontFrei3PositionY - My.Settings.FontFrei3SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 1
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX, My.Settings.FontFrei3PositionY - My.Settings.FontFrei3SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 2
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX + My.Settings.FontFrei3SchattenStärke, My.Settings.FontFrei3PositionY - My.Settings.FontFrei3SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 3
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX + My.Settings.FontFrei3SchattenStärke, My.Settings.FontFrei3PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 4
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX + My.Settings.FontFrei3SchattenStärke, My.Settings.FontFrei3PositionY + My.Settings.FontFrei3SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 5
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX, My.Settings.FontFrei3PositionY + My.Settings.FontFrei3SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 6
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX - My.Settings.FontFrei3SchattenStärke, My.Settings.FontFrei3PositionY + My.Settings.FontFrei3SchattenStärke, recField2.Width, recField2.Height), StringFormat_freiertext)
                    Case 7
                        grafi.DrawString(Text3, My.Settings.FontFrei3, New SolidBrush(My.Settings.FontFrei3SchattenFarbe), New RectangleF(My.Settings.FontFrei3PositionX - My.Settings.FontFrei3SchattenStärke, My.Settings.FontFrei3PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
                End Select
            End If
            grafi.DrawString(Text3, My.Settings.FontFrei3, pinselFrei3, New RectangleF(My.Settings.FontFrei3PositionX, My.Settings.FontFrei3PositionY, recField2.Width, recField2.Height), StringFormat_freiertext)
            prg.recTextFrei3 = New RectangleF(My.Settings.FontFrei3PositionX, My.Settings.FontFrei3PositionY, gr.MeasureString(Text3, My.Settings.FontFrei3, recField2.Width, StringFormat_freiertext).Width, gr.MeasureString(Text3, My.Settings.FontFrei3, recField2.Width, StringFormat_freiertext).Height)
        Else
            prg.recTextFrei3 = New RectangleF(My.Settings.FontFrei3PositionX, My.Settings.FontFrei3PositionY, 0, 0)
        End If

        ' Watermark for a version that is not the full version. The text is drawn tilted 8 degrees
        ' counterclockwise near the top-left, at alpha 50 in print and 25 on screen. The rotation
        ' is undone right away so nothing drawn afterwards is tilted.
        If prg.vollversion = False Then
            If drucken = True Then
                gr.RotateTransform(-8)
                gr.DrawString("WelnoVio Sharewareversion", New Font("Arial", 5), New SolidBrush(Color.FromArgb(50, 0, 0, 0)), 0, 7)
                gr.RotateTransform(+8)

            Else
                gr.RotateTransform(-8)
                gr.DrawString("WelnoVio Sharewareversion", New Font("Arial", 5), New SolidBrush(Color.FromArgb(25, 0, 0, 0)), 0, 7)
                gr.RotateTransform(+8)

            End If
        End If

        ' Clears any remaining clip on gr and releases gr2; bmpverschieben itself stays alive for
        ' other code.
        gr.ResetClip()
        gr2.Dispose()
    End Sub

    ''' <summary>
    ''' Only invalidates the PictureBox. It does not call createVisitenkarte, so BmpText is not
    ''' redrawn.
    ''' </summary>
    Public Sub refresh()
        FormMain.PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Appends a copy of the path, growing pfade by one slot on each call. Because pfade starts
    ''' with one empty slot, the n-th call fills index n, the index paintMuster's cases read.
    ''' Storing a clone lets the caller dispose of or change its own path afterwards.
    ''' </summary>
    Public Sub addPath(ByVal pfad As Drawing2D.GraphicsPath)
        ReDim Preserve pfade(pfade.GetUpperBound(0) + 1)
        pfade(pfade.GetUpperBound(0)) = pfad.Clone
    End Sub

    ''' <summary>
    ''' Checks a license key. It computes a TripleDES MAC over the invoice number, Code, the program
    ''' name, the two-digit major version and a fixed suffix, keyed by fixed text around the invoice
    ''' number. Key is accepted only if it equals the first 8 hex characters of that MAC. An empty
    ''' ReNr or Key returns False without any computation.
    ''' </summary>
    Public Function Lizenz(ByVal ReNr As String, ByVal Key As String, ByVal Code As String) As Boolean
        If (ReNr <> "" And Key <> "") Then
            Dim strRechnung As String = "SF" & ReNr & "Fehlermeldung: "
            ' The key bytes depend on ReNr, and MACTripleDES accepts only 16- or 24-byte keys, so
            ' other lengths make the constructor throw. Nothing in this function catches that.
            Dim byKey() As Byte = System.Text.Encoding.UTF8.GetBytes(strRechnung)
            ' The major version is the part before the first dot, zero-padded to two characters:
            ' 3.1 gives 03 and 12.0 gives 12. A version without a dot makes Left receive -1, which
            ' throws.
            Dim strProgrammversion As String = Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)
            If Len(strProgrammversion) < 2 Then strProgrammversion = "0" & strProgrammversion
            Dim strMessage As String = ReNr & Code & My.Settings.Programmname & strProgrammversion & "omkh"
            Dim byEncode() As Byte = System.Text.Encoding.UTF8.GetBytes(strMessage)
            Dim cryptTriple As New System.Security.Cryptography.MACTripleDES(byKey)
            Dim MACBytes() As Byte = cryptTriple.ComputeHash(byEncode)
            ' BitConverter writes uppercase hex pairs joined by dashes. Removing the dashes and
            ' keeping 8 characters leaves the first 4 MAC bytes, and the comparison with Key is
            ' case-sensitive.
            Dim Hash As String = Left(BitConverter.ToString(MACBytes).Replace("-", ""), 8)
            If Key = Hash Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Switches the form's controls to the unlocked state: it hides the order button and shows the
    ''' brightness and transparency controls with their labels. It does not change vollversion.
    ''' </summary>
    Public Sub freischalten()
        FormMain.ButtonBestellen.Visible = False
        FormMain.TrackBarHelligkeit.Visible = True
        FormMain.TrackBarTransparenz.Visible = True
        FormMain.LabelHelligkeit.Visible = True
        FormMain.LabelTransparenz.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the default mail handler through a mailto URI. Subject and body are percent-escaped so
    ''' spaces, line breaks and ampersands survive, while nach is inserted as is. A failure to start
    ''' the handler is ignored silently.
    ''' </summary>
    Public Shared Sub MailSendenEasy(ByVal nach As String, ByVal Betreff As String, ByVal Text As String)
        Try
            System.Diagnostics.Process.Start("mailto:" & nach & "?subject=" + Uri.EscapeDataString(Betreff) + "&body=" + Uri.EscapeDataString(Text))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Centre-crops image to rec's aspect ratio: it keeps the full width when the image is
    ''' relatively taller and the full height when it is relatively wider, and shifts the drawing by
    ''' half the excess. For equal ratios it returns the same object, which callers must not dispose
    ''' as a copy. Example: a 400 by 400 image for an 85 by 55 rec becomes 400 by 259, drawn 70
    ''' pixels higher, cutting 70 rows at the top and 71 at the bottom.
    ''' </summary>
    Public Function bildZentriertAnpassen(ByVal image As Bitmap, ByVal rec As RectangleF) As Bitmap
        Dim verhältnis As Single = image.Width / image.Height
        Dim verhältnis2 As Single = rec.Width / rec.Height
        If verhältnis < verhältnis2 Then
            ' The Single sizes are rounded when converted to the Integer parameters. The result is
            ' 24-bit, so any transparency in the source is lost.
            Dim bmp As New Bitmap(image.Width, image.Width / verhältnis2, Imaging.PixelFormat.Format24bppRgb)
            Dim gr As Graphics = Drawing.Graphics.FromImage(bmp)
            ' Giving the width and height explicitly draws at the image's pixel size rather than
            ' at a size derived from its resolution.
            gr.DrawImage(image, 0, -((image.Height - bmp.Height) \ 2), image.Width, image.Height)
            Return bmp
        ElseIf verhältnis > verhältnis2 Then
            Dim bmp As New Bitmap(image.Height * verhältnis2, image.Height, Imaging.PixelFormat.Format24bppRgb)
            Dim gr As Graphics = Drawing.Graphics.FromImage(bmp)
            gr.DrawImage(image, -((image.Width - bmp.Width) \ 2), 0, image.Width, image.Height)
            Return bmp
        Else
            Return image
        End If
    End Function

    ''' <summary>
    ''' Paints a title bar of size sz with a steel-blue vertical gradient, then bold 10 pt text
    ''' indented 7 units and centred vertically. Last comes a translucent white highlight over the
    ''' top 1/1.4 of the height, which is 20 of 28 pixels.
    ''' </summary>
    Public Sub paintGlastitel(ByVal gr As Graphics, ByVal sz As Size, ByVal Text As String)
        Dim rec As New Rectangle(0, 0, sz.Width, sz.Height)
        Dim pinsel1 As New Drawing2D.LinearGradientBrush(rec, Color.LightSteelBlue, Color.SteelBlue, Drawing2D.LinearGradientMode.Vertical)
        gr.FillRectangle(pinsel1, rec)
        Dim drstyle As Font = New Font("Arial", 10, FontStyle.Bold)
        Dim format As New StringFormat : format.LineAlignment = StringAlignment.Center
        format.Alignment = StringAlignment.Near
        ' The indent is undone before the highlight so the highlight covers the full width.
        rec.X += 7
        gr.DrawString(Text, drstyle, Brushes.Black, rec, format)
        rec.X -= 7
        rec.Height = rec.Height / 1.4
        Dim pinsel3 As New Drawing2D.LinearGradientBrush(rec, Color.FromArgb(0, 0, 0, 0), Color.FromArgb(170, 255, 255, 255), Drawing2D.LinearGradientMode.Vertical)
        ' The triangular blend peaks at 30 percent of the highlight's height. The highlight is
        ' fully transparent at both edges of the band and white at alpha 170 at the peak.
        pinsel3.SetBlendTriangularShape(0.3)
        gr.FillRectangle(pinsel3, rec)
    End Sub

    ''' <summary>
    ''' Downloads the version XML, copies the seven values of the entry for this program and major
    ''' version into the Version fields, and sets the update settings and button from a numeric
    ''' comparison with Programmversion. For the full version it also downloads a number list and
    ''' sets NichtGezahlt if Rechnungsnummer appears in it. Returns True when everything ran and
    ''' False on any exception; settings already changed keep their new values.
    ''' </summary>
    Public Function GetUpdate() As Boolean
        Dim dokument As New Xml.XmlDocument, r As Xml.XmlNodeReader
        Dim leseEinstellungen As New Xml.XmlReaderSettings
        ' With DTD processing prohibited, a document containing a DOCTYPE is rejected with an
        ' exception, which the Catch turns into False.
        leseEinstellungen.DtdProcessing = Xml.DtdProcessing.Prohibit
        Try
            Using leser As Xml.XmlReader = Xml.XmlReader.Create("https://updates.example/download/version.xml", leseEinstellungen)
                dokument.Load(leser)
            End Using
            r = New Xml.XmlNodeReader(dokument)
            ' The element to look for is the program name followed by the characters before the
            ' first dot of the version; for example, version 3.2 appends 3.
            Dim strSuche As String = My.Settings.Programmname
            For i As Integer = 1 To Len(My.Settings.Programmversion)
                If Mid(My.Settings.Programmversion, i, 1) = "." Then
                    Exit For
                Else
                    strSuche = strSuche & Mid(My.Settings.Programmversion, i, 1)
                End If
            Next

            ' Fixed reader steps that rely on XmlDocument dropping insignificant whitespace. After
            ' ReadToFollowing the reader is on the start tag and one Read reaches its text; each
            ' following triple passes the end tag and the next sibling's start tag, then reaches
            ' its text. The seven values must appear in this order, and if the element occurs more
            ' than once the last occurrence wins.
            While r.ReadToFollowing(strSuche) = True
                r.Read()
                VersionAktuell = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionAktuellLink = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionNews = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgrade = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgradeLink = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgradeNews = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgradePreis = r.Value
            End While
            ' Both update settings are cleared first, so they stay empty when no newer version is
            ' found.
            My.Settings.UpdateVorhanden = ""
            My.Settings.UpdatePfad = ""
            If prg.vollversion = True Then
                ' Val reads the leading number, so versions compare as decimals: 3.2 beats 3.10
                ' (read as 3.1), and 3.2.1 reads as 3.2. The full version compares against the
                ' current release entry and any other version against the upgrade entry. If no
                ' newer version is found, UpdateZähler is reset to 0.
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionAktuell
                    My.Settings.UpdatePfad = prg.VersionAktuellLink
                    FormMain.ButtonUpdate.Visible = True
                Else
                    My.Settings.UpdateZähler = 0
                End If
            Else
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionUpgrade
                    My.Settings.UpdatePfad = prg.VersionUpgradeLink
                    FormMain.ButtonUpdate.Visible = True
                Else
                    My.Settings.UpdateZähler = 0
                End If
            End If

            ' NichtGezahlt is reset, then set to True if the text of any Nr element equals
            ' Rechnungsnummer.
            If (prg.vollversion = True) Then
                Dim liste As New Xml.XmlDocument, R2 As Xml.XmlNodeReader
                liste.Load(Xml.XmlReader.Create("http://updates.example/download/vliste.xml", leseEinstellungen))
                R2 = New Xml.XmlNodeReader(liste)
                My.Settings.NichtGezahlt = False
                While R2.ReadToFollowing("Nr") = True
                    R2.Read()
                    If R2.Value = My.Settings.Rechnungsnummer Then
                        My.Settings.NichtGezahlt = True
                    End If
                End While
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

End Class
