''' <summary>
''' Fills the shared ClassPrg object prg with drawing data in a fixed order: the pattern folder, the
''' pattern bitmaps behind a white blank at index 0, the cut shapes in a 0 to 100 square, then one
''' preview bitmap per cut index drawn by prg.paintMuster, which needs the shapes added first. Stern
''' supplies the regular polygons and stars among those shapes.
''' </summary>
Module ModulMain

    Public prg As New ClassPrg

    ''' <summary>
    ''' Füllt vor dem ersten Zeichnen, was FormMain_Load, die beiden Leisten und paintMuster lesen:
    ''' den Musterordner, die geladenen Muster, die Schnittformen und ihre Vorschaubilder.
    ''' </summary>
    Public Sub init()
        prg.PfadMuster = IO.Path.Combine(Application.StartupPath, "Muster") & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(prg.PfadMuster)

        'Muster 0 steht für "kein Muster", ab 1 die vorhandenen kleinen Musterbilder
        Dim liste As New List(Of Bitmap)
        ' The blank at index 0 shifts the list so that a file's number equals its index in
        ' prg.Muster.
        liste.Add(New Bitmap(50, 50))
        Graphics.FromImage(liste(0)).Clear(Color.White)
        ' liste.Count is the next number to look for: with only the blank, Count 1 gives
        ' SF_MusterKlein0001.jpg; the search stops at the first missing number, so files after a
        ' gap are not loaded.
        While IO.File.Exists(prg.PfadMuster & "SF_MusterKlein" & liste.Count.ToString("0000") & ".jpg")
            liste.Add(New Bitmap(prg.PfadMuster & "SF_MusterKlein" & liste.Count.ToString("0000") & ".jpg"))
        End While
        prg.Muster = liste.ToArray()

        prg.MusterKlein = New Bitmap(50, 50)
        Graphics.FromImage(prg.MusterKlein).Clear(Color.SteelBlue)

        'Formen im Quadrat 0 bis 100, paintMuster skaliert sie auf die Karte
        If prg.pfade.GetUpperBound(0) = 0 Then
            ' Runs only when prg.pfade has upper bound 0; the order of the addPath calls gives the
            ' numbers in the trailing remarks.
            Dim pfad As New Drawing2D.GraphicsPath
            pfad.AddRectangle(New RectangleF(0, 0, 100, 100))
            prg.addPath(pfad) '1 ganze Fläche
            pfad = New Drawing2D.GraphicsPath
            pfad.AddEllipse(0, 0, 100, 100)
            prg.addPath(pfad) '2 Ellipse
            For ecken As Integer = 3 To 10
                prg.addPath(Stern(ecken, 1)) '3 bis 10 Vielecke
            Next
            ' Inner radius 0.45 of 50 is 22.5, so ecken 5 gives a ten-point star alternating radii
            ' 50 and 22.5.
            For ecken As Integer = 4 To 11
                prg.addPath(Stern(ecken, 0.45)) '11 bis 18 Sterne
            Next
            For Each winkel As Single In New Single() {90, 180, 270}
                pfad = New Drawing2D.GraphicsPath
                ' Start angle 180 is the left edge and the sweep runs clockwise on screen, so 90
                ' gives the upper left quarter.
                pfad.AddPie(0, 0, 100, 100, 180, winkel)
                prg.addPath(pfad) '19 bis 21 Kreisausschnitte
            Next
            pfad = New Drawing2D.GraphicsPath
            pfad.AddBezier(0, 30, 33, 0, 66, 60, 100, 30)
            pfad.AddLine(100, 30, 100, 70)
            pfad.AddBezier(100, 70, 66, 100, 33, 40, 0, 70)
            pfad.CloseFigure()
            prg.addPath(pfad) '22 Wellenband waagerecht
            pfad = New Drawing2D.GraphicsPath
            pfad.AddBezier(30, 0, 0, 33, 60, 66, 30, 100)
            pfad.AddLine(30, 100, 70, 100)
            pfad.AddBezier(70, 100, 40, 66, 100, 33, 70, 0)
            pfad.CloseFigure()
            prg.addPath(pfad) '23 Wellenband senkrecht
            pfad = New Drawing2D.GraphicsPath
            pfad.AddEllipse(0, 0, 100, 100)
            ' Under the path's default alternate fill the inner ellipse becomes a hole; the same
            ' holds for the frame and the crescent below.
            pfad.AddEllipse(25, 25, 50, 50)
            prg.addPath(pfad) '24 Ring
            pfad = New Drawing2D.GraphicsPath
            pfad.AddRectangle(New RectangleF(0, 0, 100, 100))
            pfad.AddRectangle(New RectangleF(15, 15, 70, 70))
            prg.addPath(pfad) '25 Rahmen
            pfad = New Drawing2D.GraphicsPath
            pfad.AddBezier(50, 25, 50, 0, 0, 0, 0, 30)
            pfad.AddBezier(0, 30, 0, 60, 40, 80, 50, 100)
            pfad.AddBezier(50, 100, 60, 80, 100, 60, 100, 30)
            pfad.AddBezier(100, 30, 100, 0, 50, 0, 50, 25)
            prg.addPath(pfad) '26 Herz
            For Each punkte As Single() In New Single()() { _
                New Single() {35, 0, 65, 0, 65, 35, 100, 35, 100, 65, 65, 65, 65, 100, 35, 100, 35, 65, 0, 65, 0, 35, 35, 35}, _
                New Single() {0, 30, 60, 30, 60, 0, 100, 50, 60, 100, 60, 70, 0, 70}, _
                New Single() {20, 0, 80, 0, 100, 100, 0, 100}, _
                New Single() {30, 0, 100, 0, 70, 100, 0, 100}, _
                New Single() {0, 0, 30, 0, 100, 70, 100, 100, 70, 100, 0, 30}, _
                New Single() {0, 0, 25, 100, 50, 0, 75, 100, 100, 0, 100, 30, 75, 100, 50, 30, 25, 100, 0, 30}, _
                New Single() {0, 0, 100, 0, 0, 100}, _
                New Single() {0, 0, 100, 0, 100, 100, 50, 60, 0, 100}}
                ' Each array lists x,y pairs: the triangle's six numbers give Length \ 2 - 1 = 2,
                ' so three corners.
                Dim ecken(punkte.Length \ 2 - 1) As PointF
                For i As Integer = 0 To ecken.GetUpperBound(0)
                    ecken(i) = New PointF(punkte(2 * i), punkte(2 * i + 1))
                Next
                pfad = New Drawing2D.GraphicsPath
                pfad.AddPolygon(ecken)
                prg.addPath(pfad) '27 Kreuz, 28 Pfeil, 29 Trapez, 30 Parallelogramm, 31 Schrägband, 32 Zickzack, 33 Dreieck, 34 Wimpel
            Next
            pfad = New Drawing2D.GraphicsPath
            pfad.AddEllipse(0, 0, 100, 100)
            ' The second circle is shifted 30 to the right and reaches x 130, past the square;
            ' with alternate fill their overlap stays empty.
            pfad.AddEllipse(30, 0, 100, 100)
            prg.addPath(pfad) '35 Mondsichel
            pfad = New Drawing2D.GraphicsPath
            For i As Integer = 0 To 2
                pfad.AddEllipse(i * 35, i * 35, 30, 30)
            Next
            prg.addPath(pfad) '36 Punkte
        End If

        'ein Vorschaubild je Schnitt für die Schnittleiste
        ReDim prg.Schnitt(100)
        For i As Integer = 0 To prg.Schnitt.GetUpperBound(0)
            prg.Schnitt(i) = New Bitmap(85, 54)
            Dim gr As Graphics = Graphics.FromImage(prg.Schnitt(i))
            gr.Clear(Color.White)
            prg.paintMuster(gr, New RectangleF(0, 0, 85, 54), i)
        Next
    End Sub

    ''' <summary>
    ''' Vieleck mit der Anzahl Ecken im Quadrat 0 bis 100; ein innerer Radius unter 1 gibt einen Stern.
    ''' </summary>
    Private Function Stern(ByVal ecken As Integer, ByVal innen As Single) As Drawing2D.GraphicsPath
        ' A star needs an inner point between each pair of outer points, so twice as many points
        ' as corners.
        Dim anzahl As Integer = If(innen < 1, ecken * 2, ecken)
        Dim punkte(anzahl - 1) As PointF
        For i As Integer = 0 To anzahl - 1
            ' Odd indices take the inner radius only for a star; a polygon keeps 50 everywhere.
            Dim radius As Single = If(i Mod 2 = 1 And innen < 1, 50 * innen, 50)
            ' Starting at minus 90 degrees puts the first corner at top centre (50, 0) because y
            ' grows downward; ecken 4, innen 1 gives (50,0), (100,50), (50,100), (0,50), a
            ' diamond.
            Dim winkel As Double = -Math.PI / 2 + 2 * Math.PI * i / anzahl
            punkte(i) = New PointF(50 + radius * Math.Cos(winkel), 50 + radius * Math.Sin(winkel))
        Next
        Dim pfad As New Drawing2D.GraphicsPath
        pfad.AddPolygon(punkte)
        Return pfad
    End Function

End Module
