Imports System.Math
Imports System.Drawing.Drawing2D

''' <summary>
''' Builds the splice plan view as lists of lines and holes in model units, then maps them to
''' pixels, zooms or pans them and draws them with GDI+. The transform functions return new lists
''' with new points and never edit their input.
''' </summary>
Friend Module ViewConnection

    ''' <summary>
    ''' Costruisce la vista della connessione nel sistema di riferimento globale, richiamando le procedure specifiche.
    ''' </summary>
    ''' <param name="LinesGlobalRif"></param>
    ''' <param name="HolesGlobalRif"></param>
    ''' <param name="TpFl"></param>
    ''' <param name="Wb"></param>
    ''' <param name="BtFl"></param>
    ''' <param name="SzL"></param>
    ''' <param name="SzR"></param>
    ''' <remarks></remarks>
    Public Sub DefineDrawing(ByRef LinesGlobalRif As List(Of Cline), ByRef HolesGlobalRif As List(Of CHoles),
                             ByVal TpFl As CConnection, ByVal Wb As CConnection, ByVal BtFl As CConnection, _
                             ByVal SzL As CSezioneFase, ByVal SzR As CSezioneFase)
        'Definisce i piani immagine delle due piastre e dell'anima
        Dim PNTFl1 As New Point(0, CInt(1.2 * (SzL.bsup / 2 + SzL.hmet / 2)))
        ' Each plate view is drawn about its own local origin and then shifted by these offsets.
        ' The top flange goes above, the web stays at the origin and the bottom flange goes below.
        ' The 1.2 leaves a gap: bsup = 400 and hmet = 1000 put the top view at Y = CInt(1.2 * 700)
        ' = 840. Both offsets read SzL only.
        Dim PNTWb As New Point(0, 0)
        Dim PNTFl2 As New Point(0, CInt(-1.2 * (SzL.binf / 2 + SzL.hmet / 2)))

        'Calcola la larghezza massima della vista
        Dim Wmax As Double
        ' Wmax is the widest of the three plates plus 50%. It sets the length of the flange stubs
        ' drawn next to every plate, so the three views share one horizontal extent. Example with
        ' Nfile = 3, p1 = 70, e1 = 40, w = 10: ((140 + 80) * 2 + 10) * 1.5 = 675. The aligned
        ' pitch is used here even for staggered plates, whose drawn length uses p1 / 2, so for
        ' non-negative pitches Wmax is at least the flange plate length.
        Dim W1 As Double = (((TpFl.Nfile - 1) * TpFl.p1 + 2 * TpFl.e1) * 2 + Wb.w) * 1.5
        Dim W2 As Double = (((BtFl.Nfile - 1) * BtFl.p1 + 2 * BtFl.e1) * 2 + Wb.w) * 1.5
        Dim W3 As Double = (((Wb.Nfile - 1) * Wb.p1 + Wb.e1I + Wb.e1II) * 2 + Wb.w) * 1.5
        Wmax = Max(Max(W1, W2), W3)

        'Disegna le connessione nel piano di riferimento Locale
        Dim LinesLocalTemp As New List(Of ViewConnection.Cline)
        Dim HolesLocalTemp As New List(Of ViewConnection.CHoles)
        ' DrawFlange appends to the lists it is given. Each plate gets its own new lists so its
        ' geometry is not mixed into the next transform.
        DrawFlange(LinesLocalTemp, HolesLocalTemp, Wmax, TpFl, Wb, SzL, SzR)

        'Inserisce le linee nella geometria globale
        Dim LinesFl1 As New List(Of ViewConnection.Cline)
        Dim HolesFl1 As New List(Of ViewConnection.CHoles)
        ' With scale 1 and zero X offset, this only shifts the flange view up or down by its
        ' offset, in model units.
        LinesFl1 = ViewConnection.TransfLinesLocalToGlobal(LinesLocalTemp, PNTFl1.X, PNTFl1.Y, 1)
        HolesFl1 = ViewConnection.TransfHolesLocalToGlobal(HolesLocalTemp, PNTFl1.X, PNTFl1.Y, 1)

        'Disegna le connessione nel piano di riferimento Locale
        Dim LinesLocalTemp2 As New List(Of ViewConnection.Cline)
        Dim HolesLocalTemp2 As New List(Of ViewConnection.CHoles)
        DrawFlange(LinesLocalTemp2, HolesLocalTemp2, Wmax, BtFl, Wb, SzL, SzR)

        'Inserisce le linee nella geometria globale
        Dim LinesFl2 As New List(Of ViewConnection.Cline)
        Dim HolesFl2 As New List(Of ViewConnection.CHoles)
        LinesFl2 = ViewConnection.TransfLinesLocalToGlobal(LinesLocalTemp2, PNTFl2.X, PNTFl2.Y, 1)
        HolesFl2 = ViewConnection.TransfHolesLocalToGlobal(HolesLocalTemp2, PNTFl2.X, PNTFl2.Y, 1)

        'Disegna le connessione nel piano di riferimento Locale
        Dim LinesLocalTemp3 As New List(Of ViewConnection.Cline)
        Dim HolesLocalTemp3 As New List(Of ViewConnection.CHoles)
        DrawWeb(LinesLocalTemp3, HolesLocalTemp3, Wmax, TpFl, BtFl, Wb, SzL, SzR)

        'Inserisce le linee nella geometria globale
        Dim LinesWb As New List(Of ViewConnection.Cline)
        Dim HolesWb As New List(Of ViewConnection.CHoles)
        LinesWb = ViewConnection.TransfLinesLocalToGlobal(LinesLocalTemp3, PNTWb.X, PNTWb.Y, 1)
        HolesWb = ViewConnection.TransfHolesLocalToGlobal(HolesLocalTemp3, PNTWb.X, PNTWb.Y, 1)

        'resetta le geometria filtrata e la riempie con le geometria calcolata
        LinesGlobalRif.Clear()
        For Each Ln As Cline In LinesFl1
            LinesGlobalRif.Add(Ln)
        Next
        For Each Ln As Cline In LinesFl2
            LinesGlobalRif.Add(Ln)
        Next
        ' The web offset is (0, 0) at scale 1, so these local lines already hold their global
        ' coordinates.
        For Each Ln As Cline In LinesLocalTemp3
            LinesGlobalRif.Add(Ln)
        Next

        'resetta le geometria filtrata e la riempie con le geometria calcolata
        HolesGlobalRif.Clear()
        For Each Hls As CHoles In HolesFl1
            HolesGlobalRif.Add(Hls)
        Next
        For Each Hls As CHoles In HolesFl2
            HolesGlobalRif.Add(Hls)
        Next
        For Each Hls As CHoles In HolesWb
            HolesGlobalRif.Add(Hls)
        Next


    End Sub

    ''' <summary>
    ''' Crea la bitmap e la riempie con le linee e i fori
    ''' </summary>
    ''' <param name="Pic"></param>
    ''' <param name="LinesGlobalRif">Vettore con oggetti linea nel sistema di riferimento globale</param>
    ''' <param name="HolesGlobalRif">Vettore con oggetti foro nel sistema di riferimento globale</param>
    ''' <param name="LinesToPicBox">Vettore con oggetti linea da disegnare nella picture box</param>
    ''' <param name="HolesToPicBox">Vettore con oggetti foro da disegnare nella picture box</param>
    ''' <remarks></remarks>
    Public Sub DrawInPictureBox(ByVal Pic As PictureBox, ByVal LinesGlobalRif As List(Of Cline), ByVal HolesGlobalRif As List(Of CHoles), _
                                ByRef LinesToPicBox As List(Of Cline), ByRef HolesToPicBox As List(Of CHoles))
        ' A new bitmap the size of the box is built on each call; a zero width or height makes the
        ' Bitmap constructor throw.
        Dim bm As New Bitmap(Pic.Width, Pic.Height)
        Dim gr As Graphics = Graphics.FromImage(bm)
        gr.Clear(Color.White)
        ' Margins of 5% of each dimension are kept on every side.
        Dim dx As Double = 0.05 * Pic.Width
        Dim dy As Double = 0.05 * Pic.Height

        'Cerca il minimo e il massimo tra quelli di tutte le linee e i fori

        Dim xmax As Double = 0
        Dim xmin As Double = 0
        Dim ymax As Double = 0
        Dim ymin As Double = 0

        ' cerca i massimi e minimi delle linee
        For Each l As Cline In LinesGlobalRif
            If l.xi > xmax Then xmax = l.xi
            If l.xj > xmax Then xmax = l.xj
            If l.xi < xmin Then xmin = l.xi
            If l.xj < xmin Then xmin = l.xj
            If l.yi > ymax Then ymax = l.yi
            If l.yj > ymax Then ymax = l.yj
            If l.yi < ymin Then ymin = l.yi
            If l.yj < ymin Then ymin = l.yj
        Next

        Dim dyy As Double = Math.Abs(ymax - ymin)
        Dim dxx As Double = Math.Abs(xmax - xmin)

        ' If both spans are zero, as with an empty line list, both factors are infinite. A zero
        ' span in one direction only gives infinity there, and the other, finite factor wins the
        ' comparison.
        Dim Sy As Double = (Pic.Height - 2 * dy) / dyy
        Dim Sx As Double = (Pic.Width - 2 * dx) / dxx

        ' The smaller factor keeps the aspect ratio and makes the tighter direction fill the box.
        ' Example: an 800 x 600 box leaves 720 x 540 inside the 5% margins. For extents of 2000 by
        ' 1000, Sx = 0.36 and Sy = 0.54, so 0.36 is used.
        Dim ScaleFact As Double = IIf(Sy < Sx, Sy, Sx)
        Dim PNTCen As New Point
        PNTCen.X = Pic.Width / 2
        PNTCen.Y = Pic.Height / 2

        'Esegue la traslazione e scala le linee e i fori per il disegno nella picture box
        LinesToPicBox.Clear()
        HolesToPicBox.Clear()
        ' Only the cosine of each angle is used, so alfay = 180 gives -1 and flips Y: model Y
        ' grows upward, pixel Y grows downward. alfax = 0 leaves X as it is. The global origin
        ' lands at the picture centre, not at the centre of the extents.
        LinesToPicBox = ViewConnection.TransfLinesLocalToGlobal(LinesGlobalRif, PNTCen.X, PNTCen.Y, ScaleFact, 0, 180)
        HolesToPicBox = ViewConnection.TransfHolesLocalToGlobal(HolesGlobalRif, PNTCen.X, PNTCen.Y, ScaleFact, 0, 180)

        'Esegue il disegno delle linee e quello dei fori nel sistema di riferimento globale, cioè 
        'asse x' uscente dalla pagina verso il lettore,asse y' parallela al foglio verso destra, asse z' parallela verso l'alto
        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta
        DrawLines(LinesToPicBox, gr)
        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta
        DrawHoles(HolesToPicBox, gr)

        Pic.Image = bm
        gr.Dispose()

    End Sub

    ''' <summary>
    ''' Applica lo zoom alla connessione
    ''' </summary>
    ''' <param name="Pic"></param>
    ''' <param name="LnsToPicBox"></param>
    ''' <param name="HlsToPicBox"></param>
    ''' <param name="ZmScleRefPt"></param>
    ''' <param name="ZoomScleFact"></param>
    ''' <param name="ZmLinesToPicBox"></param>
    ''' <param name="ZmHolesToPicBox"></param>
    ''' <remarks></remarks>
    Public Sub DrawZoomInPicBox(ByVal Pic As PictureBox, ByVal LnsToPicBox As List(Of Cline), ByVal HlsToPicBox As List(Of CHoles), _
                                ByVal ZmScleRefPt As CPoint, ByVal ZoomScleFact As Double, _
                                ByRef ZmLinesToPicBox As List(Of Cline), ByRef ZmHolesToPicBox As List(Of CHoles))
        Dim bm As New Bitmap(Pic.Width, Pic.Height)
        Dim gr As Graphics = Graphics.FromImage(bm)
        gr.Clear(Color.White)

        ' Clearing runs before the zoom reads its input, so the output lists must not be the same
        ' objects as LnsToPicBox and HlsToPicBox.
        ZmLinesToPicBox.Clear()
        ZmHolesToPicBox.Clear()

        'Esegue lo zoom delle linee e dei fori
        ZmLinesToPicBox = ZoomLines(LnsToPicBox, ZmScleRefPt, ZoomScleFact)
        ZmHolesToPicBox = ZoomHoles(HlsToPicBox, ZmScleRefPt, ZoomScleFact)

        'Esegue il disegno delle linee e quello dei fori nel sistema di riferimento globale
        'cioè asse x' uscente dalla pagina verso il lettore,asse y' parallela al foglio verso destra, 
        'asse z' parallela verso l'alto

        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta
        DrawLines(ZmLinesToPicBox, gr)

        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta
        DrawHoles(ZmHolesToPicBox, gr)

        Pic.Image = bm
        gr.Dispose()
    End Sub

    ''' <summary>
    ''' Disegna le linee di una flangia
    ''' </summary>
    ''' <param name="LstLns"></param>
    ''' <param name="LstHls"></param>
    ''' <param name="Wmax"></param>
    ''' <param name="Flange"></param>
    ''' <param name="Wb"></param>
    ''' <param name="SzL"></param>
    ''' <param name="SzR"></param>
    ''' <remarks></remarks>
    Public Sub DrawFlange(ByVal LstLns As List(Of Cline), ByVal LstHls As List(Of CHoles), ByVal Wmax As Double, _
                           ByVal Flange As CConnection, ByVal Wb As CConnection, ByVal SzL As CSezioneFase, ByVal SzR As CSezioneFase)

        Dim Lt As Double = 0.0, dy As Double
        Dim p0 As CPoint, pS As CPoint, pI As CPoint
        With Flange
            Select Case .DistrType

                ' Plate length along X: the rows on one side of the web gap with an end distance
                ' at each end, doubled, plus the gap w. Staggered rows advance by p1 / 2. Example
                ' with Nfile = 3, p1 = 70, e1 = 40, w = 10: aligned (140 + 80) * 2 + 10 = 450,
                ' staggered (70 + 80) * 2 + 10 = 310. A type not listed leaves Lt at 0.
                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                    Lt = (.Nfile - 1) * .p1 + 2 * .e1
                    Lt = Lt * 2 + Wb.w

                Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                    Lt = (.Nfile - 1) * .p1 / 2 + 2 * .e1
                    Lt = Lt * 2 + Wb.w

            End Select

            'Calcola lo scostamento verticale della piastra
            If Flange.Component = CConnection.ComponentType.TopFlange Then
                ' The plate is centred at Y = dy, a quarter of the narrower of the two flange
                ' widths. bsup of 400 and 300 gives 75.
                dy = Min(SzL.bsup, SzR.bsup) / 4
            Else
                dy = Min(SzL.binf, SzR.binf) / 4
            End If

            Dim Lmet As Double = 0
            'calcola la larghezza totale della piastra
            Select Case .DistrType

                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                    ' Plate width across the flange: NbxfilaMax / 2 - 1 pitches for half the row,
                    ' plus the edge distances e2I and e2II. The division is floating, so an odd
                    ' count adds half a pitch. Example with NbxfilaMax = 8, p2 = 60, e2I = 40,
                    ' e2II = 50: aligned 270, Staggered_1 450, Staggered_2 510.
                    Lmet = (.e2I + ((.NbxfilaMax / 2 - 1) * .p2 + .e2II))

                Case CConnection.DistributionType.RectangularStaggered_1, _
                    CConnection.DistributionType.TrapezoidalStaggered_1
                    Lmet = (.e2I + ((.NbxfilaMax / 2 - 1) * .p2 * 2 + .e2II))

                Case CConnection.DistributionType.RectangularStaggered_2, _
                    CConnection.DistributionType.TrapezoidalStaggered_2
                    Lmet = (.e2I + ((.NbxfilaMax / 2 - 1) * .p2 * 2 + .e2II)) + .p2

            End Select

            ' p0 is the lower-left corner. pS and pI are where the lower edge meets the web gap
            ' lines at X = -w/2 and +w/2.
            p0 = New CPoint(-Lt / 2, dy - Lmet / 2)   'vertice in basso a sx della piastra
            pS = New CPoint(-Wb.w / 2, p0.Y)
            pI = New CPoint(-pS.X, p0.Y)

            Dim p1, p2, p3 As CPoint
            ' p1 to p5 go round the outline from p0: p1 lower right, p2 upper right, p3 and p4 on
            ' the upper edge at the gap, p5 upper left.
            p1 = New CPoint(-p0.X, p0.Y) 'vertice in basso a dx della piastra
            p2 = New CPoint(-p0.X, p0.Y + Lmet)
            p3 = New CPoint(-pS.X, p2.Y)
            Dim p4 As CPoint
            p4 = New CPoint(pS.X, p2.Y)

            Dim p5 As CPoint
            p5 = New CPoint(p0.X, p2.Y)

            'Disegna i fori
            Dim Hol() As CPoint
            Dim p6 As New CPoint 'punto finestra della prima fila
            Dim p7 As New CPoint 'punto finestra della seconda fila

            ' Flange(j) is the hole count of row j. Half of it is placed here and the rest comes
            ' from mirroring. CInt rounds halves to even, so counts of 5, 6 and 7 all give an
            ' upper bound of 2, which is three holes per half.
            For j As Integer = 0 To .Nfile - 1
                ReDim Hol(CInt(Flange(j) / 2 - 1))

                For i As Integer = 0 To CInt(Flange(j) / 2 - 1)
                    ' Hol(0) is set again on every pass because every other hole is measured from
                    ' it; it sits e1 and e2I in from p0.
                    Hol(0) = New CPoint(p0.X + .e1, p0.Y + .e2I)
                    Select Case .DistrType
                        Case CConnection.DistributionType.RectangularAligned, _
                             CConnection.DistributionType.TrapezoidalAligned
                            Hol(i) = New CPoint(Hol(0).X + j * .p1, Hol(0).Y + i * .p2)

                        Case CConnection.DistributionType.RectangularStaggered_1, _
                             CConnection.DistributionType.TrapezoidalStaggered_1
                            Dim dfy0 As Double = 0
                            Dim dfy1 As Double = 0

                            ' Even row indices get dfy0 and odd ones get dfy1; one of the two is
                            ' p2 and the other is 0. Which one depends on the parity of Nfile and
                            ' on whether the last row has more holes than the one before. Example:
                            ' Nfile = 4 with rows of 4 and 5 holes at the end gives dfy0 = p2, so
                            ' even rows are raised. Row Nfile - 2 is read, so at least two rows
                            ' are needed.
                            If Flange.Nfile Mod 2 = 0 Then
                                ' pari numeri di file
                                If Flange(Flange.Nfile - 1) > Flange(Flange.Nfile - 2) Then
                                    dfy0 = Flange.p2
                                    dfy1 = 0
                                Else
                                    dfy0 = 0
                                    dfy1 = Flange.p2
                                End If
                            Else
                                'dispari numeri di file
                                If Flange(Flange.Nfile - 1) > Flange(Flange.Nfile - 2) Then
                                    dfy0 = 0
                                    dfy1 = Flange.p2
                                Else
                                    dfy0 = Flange.p2
                                    dfy1 = 0
                                End If
                            End If

                            ' Staggered rows advance by p1 / 2 along X and by 2 * p2 along Y, with
                            ' alternate rows shifted so the holes interleave. Example with p1 =
                            ' 70, p2 = 60, j = 1, i = 2: X = Hol(0).X + 35, Y = Hol(0).Y + 240 +
                            ' dfy1.
                            Hol(i) = New CPoint(Hol(0).X + j * .p1 / 2, Hol(0).Y + 2 * i * .p2 + IIf(j Mod 2 = 0, dfy0, dfy1))

                        Case CConnection.DistributionType.RectangularStaggered_2, _
                             CConnection.DistributionType.TrapezoidalStaggered_2
                            ' Staggered_2 raises odd rows by p2 whatever the row counts are.
                            Hol(i) = New CPoint(Hol(0).X + j * .p1 / 2, Hol(0).Y + 2 * i * .p2 + _
                                                                                    IIf(j Mod 2 = 0, 0, .p2))
                    End Select

                    'Mette i fori e i loro simmetrici direttamente nella lista da ritornare 
                    LstHls.Add(New CHoles(Hol(i), .d0, TypeOfPen.ContGrayThick1))
                    LstHls.Add(New CHoles(ViewConnection.SimmY0Pto(Hol(i)), .d0, TypeOfPen.ContGrayThick1))
                    LstHls.Add(New CHoles(ViewConnection.SimmX0Pto(Hol(i)), .d0, TypeOfPen.ContGrayThick1))
                    LstHls.Add(New CHoles(ViewConnection.SimmX0Pto(ViewConnection.SimmY0Pto(Hol(i))), .d0, _
                                                                                            TypeOfPen.ContGrayThick1))
                    'memorizzo i punti finestra nel caso del treno B-Open
                    If j = 0 And i = Flange(j) / 2 - 1 Then
                        p6.X = Hol(i).X
                        p6.Y = Hol(i).Y + .e2II
                    End If
                    If j = 1 And i = Flange(j) / 2 - 1 Then
                        p7.X = Hol(i).X
                        p7.Y = Hol(i).Y + .e2II
                    End If

                Next

            Next

            'Calcola i punti nei quali le linee del treno B-open incrociano il bordo sup e gli staffini
            Dim StrL45 As New CStraightLine(p0, p5)
            Dim StrL46 As New CStraightLine(p5, p2)
            Dim StrL67 As New CStraightLine(p6, p7)

            Dim p67 As CPoint = CStraightLine.GetIntersectionPoint(StrL45, StrL67)
            Dim p68 As CPoint = CStraightLine.GetIntersectionPoint(StrL46, StrL67)

            'Disegna le linee in un piano come se lo spessore dell'anima sia diretto come 'x' uscente dal foglio
            LstLns.Add(New Cline(p0, pS, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pS, pI, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pI, p1, TypeOfPen.ContBlackThick2))

            ' Rectangular plates close with straight corners. Trapezoidal plates cut the corners
            ' along p67 and p68, using SimmY0Pto copies on the right; the part inside the outline
            ' is dashed.
            Select Case Flange.DistrType
                Case CConnection.DistributionType.RectangularAligned, _
                     CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2

                    LstLns.Add(New Cline(p1, p2, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p2, p3, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p3, p4, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p4, p5, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p5, p0, TypeOfPen.ContBlackThick2))

                Case CConnection.DistributionType.TrapezoidalAligned, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2

                    LstLns.Add(New Cline(p1, ViewConnection.SimmY0Pto(p67), TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmY0Pto(p67), ViewConnection.SimmY0Pto(p68), TypeOfPen.DashBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmY0Pto(p68), p3, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p3, p4, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p4, p68, TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(p68, p67, TypeOfPen.DashBlackThick2))
                    LstLns.Add(New Cline(p67, p0, TypeOfPen.ContBlackThick2))

            End Select

            ' Dashed grey lines at X = plus and minus w/2 mark the web gap across the plate.
            LstLns.Add(New Cline(pS, p4, TypeOfPen.DashGrayThick1))
            LstLns.Add(New Cline(pI, p3, TypeOfPen.DashGrayThick1))

            LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p0), ViewConnection.SimmX0Pto(pS), TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(ViewConnection.SimmX0Pto(pS), ViewConnection.SimmX0Pto(pI), TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(ViewConnection.SimmX0Pto(pI), ViewConnection.SimmX0Pto(p1), TypeOfPen.ContBlackThick2))

            Select Case Flange.DistrType
                Case CConnection.DistributionType.RectangularAligned, _
                    CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2

                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p1), ViewConnection.SimmX0Pto(p2), TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p2), ViewConnection.SimmX0Pto(p3), TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p3), ViewConnection.SimmX0Pto(p4), TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p4), ViewConnection.SimmX0Pto(p5), TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p5), ViewConnection.SimmX0Pto(p0), TypeOfPen.ContBlackThick2))

                Case CConnection.DistributionType.TrapezoidalAligned, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2

                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p1), ViewConnection.SimmX0Pto(ViewConnection.SimmY0Pto(p67)), _
                                                                            TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(ViewConnection.SimmY0Pto(p67)), _
                                         ViewConnection.SimmX0Pto(ViewConnection.SimmY0Pto(p68)), TypeOfPen.DashBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(ViewConnection.SimmY0Pto(p68)), ViewConnection.SimmX0Pto(p3), _
                                                                            TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p3), ViewConnection.SimmX0Pto(p4), TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p4), ViewConnection.SimmX0Pto(p68), _
                                                                                TypeOfPen.ContBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p68), ViewConnection.SimmX0Pto(p67), TypeOfPen.DashBlackThick2))
                    LstLns.Add(New Cline(ViewConnection.SimmX0Pto(p67), ViewConnection.SimmX0Pto(p0), TypeOfPen.ContBlackThick2))

            End Select

            'disegno della web nella flangia
            LstLns.Add(New Cline(ViewConnection.SimmX0Pto(pS), ViewConnection.SimmX0Pto(p4), TypeOfPen.DashGrayThick1))
            LstLns.Add(New Cline(ViewConnection.SimmX0Pto(pI), ViewConnection.SimmX0Pto(p3), TypeOfPen.DashGrayThick1))

            ''''''''''''''''''''''''''''''''''''''''''
            'Disegna gli staffini delle flange
            ''''''''''''''''''''''''''''''''''''''''''
            Dim w1 As Double
            Dim w2 As Double
            Dim tw1 As Double
            Dim tw2 As Double
            Dim pp1, pp2, pp3, pp4 As CPoint

            ' Both branches read the web thickness twt; only the flange widths depend on the
            ' component.
            If Flange.Component = CConnection.ComponentType.TopFlange Then
                w1 = SzL.bsup
                w2 = SzR.bsup
                tw1 = SzL.twt
                tw2 = SzR.twt
            Else
                w1 = SzL.binf
                w2 = SzR.binf
                tw1 = SzL.twt
                tw2 = SzR.twt
            End If

            'Punti sezione sinistra staffino alto sinistro
            pp4 = New CPoint(-Wmax / 2, w1 / 2)
            pp3 = New CPoint(-Wb.w / 2, pp4.Y)
            pp2 = New CPoint(pp3.X, tw1 / 2)
            pp1 = New CPoint(pp4.X, pp2.Y)
            Dim pp6 As New CPoint(pp4.X, pp4.Y * 1.1)
            Dim pp1S As New CPoint(ViewConnection.SimmX0Pto(pp4))
            Dim pp2S As New CPoint(ViewConnection.SimmX0Pto(pp3))
            Dim pp3S As New CPoint(ViewConnection.SimmX0Pto(pp2))
            Dim pp4S As New CPoint(ViewConnection.SimmX0Pto(pp1))
            Dim pp6S As New CPoint(ViewConnection.SimmX0Pto(pp6))

            'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta staffino sup-sx
            LstLns.Add(New Cline(pp1S, pp2S, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp2S, ViewConnection.SimmX0Pto(p4), TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(ViewConnection.SimmX0Pto(pS), pp3S, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp3S, pp2, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp2, pS, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(p4, pp3, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp3, pp4, TypeOfPen.ContBlackThick2))
            'tratto tratteggiato anima flangia sup sx
            LstLns.Add(New Cline(pp1, pp2, TypeOfPen.DashGrayThick1))
            LstLns.Add(New Cline(pp4S, pp3S, TypeOfPen.DashGrayThick1))
            'asse flangia sup. sx
            LstLns.Add(New Cline(pp6S, pp6, TypeOfPen.DashDotGrayThick1))

            'Punti sezione sinistra staffino alto destro
            pp4 = New CPoint(Wmax / 2, w2 / 2)
            pp3 = New CPoint(Wb.w / 2, pp4.Y)
            pp2 = New CPoint(pp3.X, tw2 / 2)
            pp1 = New CPoint(pp4.X, pp2.Y)
            pp6 = New CPoint(pp4.X, pp4.Y * 1.1)
            pp1S = New CPoint(ViewConnection.SimmX0Pto(pp4))
            pp2S = New CPoint(ViewConnection.SimmX0Pto(pp3))
            pp3S = New CPoint(ViewConnection.SimmX0Pto(pp2))
            pp4S = New CPoint(ViewConnection.SimmX0Pto(pp1))
            pp6S = New CPoint(ViewConnection.SimmX0Pto(pp6))

            'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta staffino sup-dx
            LstLns.Add(New Cline(pp1S, pp2S, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp2S, ViewConnection.SimmY0Pto(ViewConnection.SimmX0Pto(p4)), TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(ViewConnection.SimmY0Pto(ViewConnection.SimmX0Pto(pS)), pp3S, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp3S, pp2, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp2, ViewConnection.SimmY0Pto(pS), TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(ViewConnection.SimmY0Pto(p4), pp3, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp3, pp4, TypeOfPen.ContBlackThick2))
            'tratto tratteggiato anima flangia sup. dx
            LstLns.Add(New Cline(pp1, pp2, TypeOfPen.DashGrayThick1))
            LstLns.Add(New Cline(pp4S, pp3S, TypeOfPen.DashGrayThick1))
            'asse flangia sup. dx
            LstLns.Add(New Cline(pp6S, pp6, TypeOfPen.DashDotGrayThick1))

        End With

    End Sub

    ''' <summary>
    ''' Disegna la web considerando la web come un rettangolo nel piano ortogonalealla piastra e la web come le piastre
    ''' allineate e un foglio normale alla piastra a metà del foro più a sinistra
    ''' </summary>
    ''' <param name="LstLns"></param>
    ''' <param name="LstHls"></param>
    ''' <param name="Wmax"></param>
    ''' <param name="FlngT"></param>
    ''' <param name="FlngB"></param>
    ''' <param name="Wb"></param>
    ''' <param name="SzL"></param>
    ''' <param name="SzR"></param>
    ''' <remarks></remarks>
    Private Sub DrawWeb(ByVal LstLns As List(Of Cline), ByVal LstHls As List(Of CHoles), ByVal Wmax As Double, _
                        ByVal FlngT As CConnection, ByVal FlngB As CConnection, ByVal Wb As CConnection, _
                        ByVal SzL As CSezioneFase, ByVal SzR As CSezioneFase)

        Dim WlngthFl1 As Double
        Dim WlngthFl2 As Double
        ' Web plate length: half the gap, the inner end distance e1I, Nfile - 1 pitches and the
        ' outer end distance e1II, on each side. Example with w = 10, e1I = 40, Nfile = 3, p1 =
        ' 80, e1II = 50: 2 * (5 + 40 + 160 + 50) = 510.
        Dim WlngthWb As Double = 2 * ((Wb.w / 2 + Wb.e1I) + (Wb.Nfile - 1) * Wb.p1 + Wb.e1II)
        ' Plate height is e2 at both ends plus NbxfilaMax - 1 pitches. NbxfilaMax = 10, p2 = 90,
        ' e2 = 50 gives 910.
        Dim HghtFl As Double = Wb.e2 + (Wb.NbxfilaMax - 1) * Wb.p2 + Wb.e2
        ' Web depth is measured along the inclined web as hmet / cos(alfaw), with alfaw in
        ' degrees. 0 gives hmet and 10 gives about 1.0154 * hmet. Near 90 the cosine tends to zero
        ' and the depth grows without bound.
        Dim HghtWb As Double = SzL.hmet / Cos(SzL.alfaw * Math.PI / 180)

        'Disegna la wb nel piano ortogonale alla piastra
        Dim Lt As Double

        'Calcola la larghezza della piastra superiore e di quella inferiore
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With FlngT
            ' These flange plate lengths repeat the formula in DrawFlange; both must change
            ' together or the row axes drawn below will not match the holes.
            Select Case .DistrType

                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                    WlngthFl1 = ((.Nfile - 1) * .p1 + 2 * .e1) * 2 + Wb.w

                Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                    WlngthFl1 = ((.Nfile - 1) * .p1 / 2 + 2 * .e1) * 2 + Wb.w

            End Select
        End With

        With FlngB
            Select Case .DistrType

                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                    WlngthFl2 = ((.Nfile - 1) * .p1 + 2 * .e1) * 2 + Wb.w

                Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                    WlngthFl2 = ((.Nfile - 1) * .p1 / 2 + 2 * .e1) * 2 + Wb.w

            End Select
        End With

        'Prima linea rettangolo in z=0
        Dim pp0 As New CPoint
        Dim pp1 As New CPoint
        Dim pp2 As New CPoint
        Dim pp3 As New CPoint
        Dim pp4 As New CPoint
        Dim pp5 As New CPoint

        ' Only the left web plate is built here; SimmY0Pto adds the right one. pp1 to pp4 is the
        ' gap edge, drawn dashed.
        pp0.X = -WlngthWb / 2
        pp0.Y = -HghtFl / 2
        pp1.X = -Wb.w / 2
        pp1.Y = pp0.Y
        pp2.X = 0.0
        pp2.Y = pp0.Y
        'Seconda linea rettangolo
        pp3.X = pp0.X
        pp3.Y = HghtFl / 2
        pp4.X = pp1.X
        pp4.Y = pp3.Y
        pp5.X = pp2.X
        pp5.Y = pp3.Y
        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta

        LstLns.Add(New Cline(pp0, pp1, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp1, pp2, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp3, pp4, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp4, pp5, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp0, pp3, TypeOfPen.ContBlackThick2))
        'Disegna tratteggiata l'anima della piastra
        LstLns.Add(New Cline(pp1, pp4, TypeOfPen.DashGrayThick1))

        'Disegna simmetrica rispetto all'asse x'
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp0), ViewConnection.SimmY0Pto(pp1), TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp1), ViewConnection.SimmY0Pto(pp2), TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp3), ViewConnection.SimmY0Pto(pp4), TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp4), ViewConnection.SimmY0Pto(pp5), TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp0), ViewConnection.SimmY0Pto(pp3), TypeOfPen.ContBlackThick2))
        'Disegna tratteggiata l'anima della piastra
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp1), ViewConnection.SimmY0Pto(pp4), TypeOfPen.DashGrayThick1))

        'Disegna la goccia inferiore
        Dim pp6 As New CPoint
        Dim pp7 As New CPoint
        Dim pp8 As New CPoint
        Dim pp9 As New CPoint
        Dim pp10 As New CPoint
        Dim pp11 As New CPoint
        Dim pp12 As New CPoint
        Dim pp13 As New CPoint
        Dim pp14 As New CPoint
        Dim pp15 As New CPoint
        Dim pp16 As New CPoint
        Dim pp17 As New CPoint

        'Prima linea rettangolo in z=0
        pp6.X = -Wmax / 2
        pp6.Y = -HghtWb / 2
        pp7.X = -WlngthFl2 / 2
        pp7.Y = pp6.Y
        pp8.X = -Wb.w / 2
        pp8.Y = pp6.Y
        'Seconda linea rettangolo
        pp9.X = pp6.X
        pp9.Y = pp6.Y + SzL.tinf
        pp10.X = pp7.X
        pp10.Y = pp9.Y
        pp11.X = pp8.X
        pp11.Y = pp9.Y
        'Punti simmetrici rispetto all'asse x'
        pp12 = ViewConnection.SimmY0Pto(pp8)
        pp13 = ViewConnection.SimmY0Pto(pp7)
        pp14 = ViewConnection.SimmY0Pto(pp6)
        pp15.X = pp12.X
        pp15.Y = pp12.Y + SzR.tinf
        pp16.X = pp13.X
        pp16.Y = pp15.Y
        pp17.X = pp14.X
        pp17.Y = pp15.Y

        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta
        LstLns.Add(New Cline(pp6, pp7, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp7, pp8, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp8, pp11, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp11, pp10, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp10, pp9, TypeOfPen.ContBlackThick2))

        'Disegna simmetrica rispetto all'asse x'
        LstLns.Add(New Cline(pp12, pp13, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp13, pp14, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp12, pp15, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp15, pp16, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp16, pp17, TypeOfPen.ContBlackThick2))

        'Disegna la goccia superiore
        Dim pp18 As New CPoint
        Dim pp19 As New CPoint
        Dim pp20 As New CPoint
        Dim pp21 As New CPoint
        Dim pp22 As New CPoint
        Dim pp23 As New CPoint
        Dim pp24 As New CPoint
        Dim pp25 As New CPoint
        Dim pp26 As New CPoint
        Dim pp27 As New CPoint
        Dim pp28 As New CPoint
        Dim pp29 As New CPoint

        'Prima linea rettangolo in z=0
        pp18.X = -Wmax / 2
        pp18.Y = HghtWb / 2
        pp19.X = -WlngthFl1 / 2
        pp19.Y = pp18.Y
        pp20.X = -Wb.w / 2
        pp20.Y = pp18.Y
        'Seconda linea rettangolo
        pp21.X = pp18.X
        pp21.Y = pp18.Y - SzL.tsup
        pp22.X = pp19.X
        pp22.Y = pp21.Y
        pp23.X = pp20.X
        pp23.Y = pp21.Y
        'Punti simmetrici rispetto all'asse x'
        pp24 = ViewConnection.SimmY0Pto(pp20)
        pp25 = ViewConnection.SimmY0Pto(pp19)
        pp26 = ViewConnection.SimmY0Pto(pp18)
        pp27.X = pp24.X
        pp27.Y = pp24.Y - SzR.tsup
        pp28.X = pp25.X
        pp28.Y = pp27.Y
        pp29.X = pp26.X
        pp29.Y = pp27.Y

        'Disegna e abbatte sul piano 'y',la x e la z, cioè disegna la pianta
        LstLns.Add(New Cline(pp18, pp19, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp19, pp20, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp20, pp23, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp23, pp22, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp22, pp21, TypeOfPen.ContBlackThick2))

        'Disegna simmetrica rispetto all'asse x'
        LstLns.Add(New Cline(pp24, pp25, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp25, pp26, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp24, pp27, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp27, pp28, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp28, pp29, TypeOfPen.ContBlackThick2))

        'Punti del timbro superiore
        Dim pp30 As New CPoint
        Dim pp31 As New CPoint
        Dim pp32 As New CPoint
        Dim pp33 As New CPoint
        Dim pp34 As New CPoint
        Dim pp35 As New CPoint
        Dim pp36 As New CPoint
        Dim pp37 As New CPoint
        Dim pp38 As New CPoint
        Dim pp39 As New CPoint
        Dim pp40 As New CPoint
        Dim pp41 As New CPoint
        Dim pp42 As New CPoint

        'Punti del timbro superiore sinistra
        pp35.X = pp22.X
        ' Inner plate: set off from the flange face by timbSX on the left and timbDX on the right,
        ' with tc used as the plate thickness.
        pp35.Y = pp22.Y - FlngT.timbSX
        pp30.X = pp35.X
        pp30.Y = pp35.Y - FlngT.tc
        pp36.X = pp20.X
        pp36.Y = pp35.Y
        pp31.X = pp36.X
        pp31.Y = pp30.Y
        pp32.X = 0.0
        pp32.Y = pp31.Y
        pp37.X = 0.0
        pp37.Y = pp36.Y

        'Punti del timbro superiore destra
        pp39.X = pp28.X
        pp39.Y = pp28.Y - FlngT.timbDX
        pp34.X = pp39.X
        pp34.Y = pp39.Y - FlngT.tc
        pp38.X = pp24.X
        pp38.Y = pp39.Y
        pp33.X = pp38.X
        pp33.Y = pp34.Y

        ' Outer plate: tc thick on the outer flange face, from pp19 across to the mirrored pp25.
        pp40.X = pp19.X
        pp40.Y = pp19.Y + FlngT.tc
        pp41.X = 0.0
        pp41.Y = pp40.Y
        pp42.X = pp25.X
        pp42.Y = pp25.Y + FlngT.tc

        'Disegna le parti saldate tra piastra e web della piastra superiore
        LstLns.Add(New Cline(pp19, pp40, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp40, pp41, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp41, pp42, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp42, pp25, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp20, pp24, TypeOfPen.ContBlackThick2))
        'Disegna il timbro superiore
        LstLns.Add(New Cline(pp35, pp30, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp30, pp31, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp31, pp32, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp32, pp33, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp33, pp34, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp34, pp39, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp35, pp36, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp36, pp37, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp37, pp38, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp38, pp39, TypeOfPen.ContBlackThick2))

        'Punti del timbro inferiore
        Dim pp43 As New CPoint
        Dim pp44 As New CPoint
        Dim pp45 As New CPoint
        Dim pp46 As New CPoint
        Dim pp47 As New CPoint
        Dim pp48 As New CPoint
        Dim pp49 As New CPoint
        Dim pp50 As New CPoint
        Dim pp51 As New CPoint
        Dim pp52 As New CPoint
        Dim pp53 As New CPoint
        Dim pp54 As New CPoint
        Dim pp55 As New CPoint

        'Punti del timbro inferiore sinistra
        pp48.X = pp10.X
        pp48.Y = pp10.Y + FlngB.timbSX
        pp43.X = pp48.X
        pp43.Y = pp48.Y + FlngB.tc
        pp49.X = pp8.X
        pp49.Y = pp48.Y
        pp44.X = pp49.X
        pp44.Y = pp43.Y
        pp45.X = 0.0
        pp45.Y = pp44.Y
        pp50.X = 0.0
        pp50.Y = pp49.Y

        'Punti del timbro inferiore destra
        pp52.X = pp16.X
        pp52.Y = pp16.Y + FlngB.timbDX
        pp47.X = pp52.X
        pp47.Y = pp52.Y + FlngB.tc
        pp51.X = pp12.X
        pp51.Y = pp52.Y
        pp46.X = pp51.X
        pp46.Y = pp47.Y

        pp53.X = pp7.X
        pp53.Y = pp7.Y - FlngB.tc
        pp54.X = 0.0
        pp54.Y = pp53.Y
        pp55.X = pp13.X
        pp55.Y = pp13.Y - FlngB.tc

        'Disegna le parti saldate tra piastra e web della piastra inferiore
        LstLns.Add(New Cline(pp7, pp53, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp53, pp54, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp54, pp55, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp55, pp13, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp8, pp12, TypeOfPen.ContBlackThick2))

        'Disegna il timbro inferiore
        LstLns.Add(New Cline(pp48, pp43, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp43, pp44, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp44, pp45, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp45, pp46, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp46, pp47, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp47, pp52, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp48, pp49, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp49, pp50, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp50, pp51, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp51, pp52, TypeOfPen.ContBlackThick2))

        'Disegna i raccordi dei timbri quando ci sono
        If FlngB.timbSX > 0.0 Then
            LstLns.Add(New Cline(pp10, pp48, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp11, pp49, TypeOfPen.ContBlackThick2))
        End If

        If FlngB.timbDX > 0.0 Then
            LstLns.Add(New Cline(pp15, pp51, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp16, pp52, TypeOfPen.ContBlackThick2))
        End If

        If FlngT.timbSX > 0.0 Then
            LstLns.Add(New Cline(pp22, pp35, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp23, pp36, TypeOfPen.ContBlackThick2))
        End If

        If FlngT.timbDX > 0.0 Then
            LstLns.Add(New Cline(pp27, pp38, TypeOfPen.ContBlackThick2))
            LstLns.Add(New Cline(pp28, pp39, TypeOfPen.ContBlackThick2))
        End If

        'Collega i timbri all'anima della piastra
        LstLns.Add(New Cline(pp31, pp4, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp1, pp44, TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(pp33, ViewConnection.SimmY0Pto(pp4), TypeOfPen.ContBlackThick2))
        LstLns.Add(New Cline(ViewConnection.SimmY0Pto(pp1), pp46, TypeOfPen.ContBlackThick2))

        '''''''''''''''''''''''''''''''''''''''''''''''''
        'Trova le linee delle file di fori
        '''''''''''''''''''''''''''''''''''''''''''''''''
        With Wb
            Dim pf() As CPoint
            ' Hole rows run from the right end of the plate toward the gap: row 0 is e1II from the
            ' end and each later row is p1 closer. Example with WlngthWb = 510, e1II = 50, p1 =
            ' 80: X = 205, 125, 45. Every hole is mirrored to the left plate.
            For i As Integer = 0 To (.Nfile - 1)
                ReDim pf(Wb(i) - 1)
                For j As Integer = 0 To (Wb(i) - 1)
                    pf(j) = New CPoint
                    pf(j).X = WlngthWb / 2 - Wb.e1II - Wb.p1 * i
                Next

                ' Only RectangularAligned and RectangularStaggered_1 add web holes; other types
                ' leave the web without holes.
                Select Case Wb.DistrType
                    Case CConnection.DistributionType.RectangularAligned
                        For j As Integer = 0 To (Wb(i) - 1)
                            pf(j).Y = -HghtFl / 2 + Wb.e2 + Wb.p2 * j

                            LstHls.Add(New CHoles(pf(j), Wb.d0, TypeOfPen.ContGrayThick1))
                            LstHls.Add(New CHoles(ViewConnection.SimmY0Pto(pf(j)), Wb.d0, TypeOfPen.ContGrayThick1))

                        Next

                    Case CConnection.DistributionType.RectangularStaggered_1

                        Dim dfY0 As Double = 0
                        Dim dfY1 As Double = 0

                        ' Alternate rows shift by p2 / 2, and whichever of the first two rows has
                        ' more holes stays unshifted. Wb(1) is read, so at least two rows are
                        ' needed.
                        If Wb(0) > Wb(1) Then
                            dfY0 = 0
                            dfY1 = Wb.p2 / 2
                        Else
                            dfY0 = Wb.p2 / 2
                            dfY1 = 0
                        End If

                        For j As Integer = 0 To (Wb(i) - 1)
                            pf(j).Y = -HghtFl / 2 + Wb.e2 + Wb.p2 * j + IIf(i Mod 2 = 0, dfY0, dfY1)

                            LstHls.Add(New CHoles(pf(j), Wb.d0, TypeOfPen.ContGrayThick1))
                            LstHls.Add(New CHoles(ViewConnection.SimmY0Pto(pf(j)), Wb.d0, TypeOfPen.ContGrayThick1))

                        Next

                End Select

            Next

        End With

        '___________________________________________________________________
        'Disegna la traccia degli assi delle file di fori nella piastra superiore
        '__________________________________________________________________
        With FlngT
            'Definizione larghezza piastra
            Select Case .DistrType

                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                    Lt = ((.Nfile - 1) * .p1 + 2 * .e1) * 2 + Wb.w

                Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                    Lt = ((.Nfile - 1) * .p1 / 2 + 2 * .e1) * 2 + Wb.w
            End Select
            ' The X positions repeat the flange hole rows of DrawFlange. ya is the flange
            ' mid-thickness, and each tick spans plus or minus 3 * tsup. Example with Lt = 450, e1
            ' = 40, p1 = 70: -185, -115, -45.
            Dim xa(.Nfile - 1) As Double
            Dim ya As Double = (pp20.Y + pp23.Y) / 2
            Dim p As CPoint
            For i As Integer = 0 To .Nfile - 1
                Select Case .DistrType
                    Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned

                        xa(i) = -Lt / 2 + .e1 + (i * .p1)
                    Case Else
                        xa(i) = -Lt / 2 + .e1 + (i * .p1 / 2)
                End Select

                ' The tick length reads .SezL of the connection, not the SzL parameter.
                p = New CPoint(xa(i), ya - 3 * .SezL.tsup)
                Dim pp As New CPoint(xa(i), ya + 3 * .SezL.tsup)

                LstLns.Add(New Cline(p, pp, TypeOfPen.DashGrayThick1))
                LstLns.Add(New Cline(ViewConnection.SimmY0Pto(p), ViewConnection.SimmY0Pto(pp), TypeOfPen.DashGrayThick1))
            Next

        End With

        ' Disegno degli assi delle file di fori nella piastra inferiore
        '_________________________________________________________________________
        With FlngB

            'Definizione larghezza piastra
            Select Case .DistrType

                Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                    Lt = ((.Nfile - 1) * .p1 + 2 * .e1) * 2 + Wb.w

                Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, _
                    CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                    Lt = ((.Nfile - 1) * .p1 / 2 + 2 * .e1) * 2 + Wb.w
            End Select
            Dim xa(.Nfile - 1) As Double
            Dim ya As Double = (pp8.Y + pp11.Y) / 2
            For i As Integer = 0 To .Nfile - 1
                Select Case .DistrType
                    Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned

                        xa(i) = -Lt / 2 + .e1 + (i * .p1)
                    Case Else
                        xa(i) = -Lt / 2 + .e1 + (i * .p1 / 2)
                End Select
                Dim p As New CPoint(xa(i), ya - 3 * .SezL.tinf)
                Dim pp As New CPoint(xa(i), ya + 3 * .SezL.tinf)

                LstLns.Add(New Cline(p, pp, TypeOfPen.DashGrayThick1))
                LstLns.Add(New Cline(ViewConnection.SimmY0Pto(p), ViewConnection.SimmY0Pto(pp), TypeOfPen.DashGrayThick1))
            Next
        End With

        ' Disegno gli assi dell'anima
        Dim paF As New CPoint(pp18.X, pp18.Y * 1.1)
        Dim paO As New CPoint(pp6.X, pp6.Y * 1.1)
        Dim paN As New CPoint(pp26.X, pp26.Y * 1.1)
        Dim paX As New CPoint(pp14.X, pp14.Y * 1.1)
        LstLns.Add(New Cline(paF, paO, TypeOfPen.DashDotGrayThick1))
        LstLns.Add(New Cline(paN, paX, TypeOfPen.DashDotGrayThick1))

    End Sub

    'Costruisce il vettore dei punti nelle linee traslate in un punto scelto
    ''' <summary>
    ''' Trasla e scala le linee dal sistema di riferimento globale in un punto visibile nell'immagine
    ''' </summary>
    ''' <param name="Lns">Linee nel sistema di riferimento globale</param>
    ''' <param name="X0">Coordinata x del punto di traslazione</param>
    ''' <param name="Y0">Coordinata y del punto di traslazione</param>
    ''' <returns>Ritorna le linee traslate</returns>
    ''' <remarks></remarks>
    Public Function TransfLinesLocalToGlobal(ByVal Lns As List(Of Cline), ByVal X0 As Double, ByVal Y0 As Double, _
                            Optional ByVal ScaleFactor As Double = 1, Optional ByVal alfax As Double = 0, _
                            Optional ByVal alfay As Double = 0) As List(Of Cline)
        Dim newLns As New List(Of Cline)

        For Each Ln As Cline In Lns
            ' Scaling is about the local origin and comes before the shift by (X0, Y0). Example:
            ' (100, 50) with X0 = 400, Y0 = 300, scale 0.5, alfay = 180 gives (450, 275).
            Dim X1 As Double = X0 + Ln.pi.X * ScaleFactor * Cos(alfax * Math.PI / 180)
            Dim Y1 As Double = Y0 + Ln.pi.Y * ScaleFactor * Cos(alfay * Math.PI / 180)

            Dim X2 As Double = X0 + Ln.pj.X * ScaleFactor * Cos(alfax * Math.PI / 180)
            Dim Y2 As Double = Y0 + Ln.pj.Y * ScaleFactor * Cos(alfay * Math.PI / 180)
            Dim p1 As New CPoint(X1, Y1), p2 As New CPoint(X2, Y2)

            newLns.Add(New Cline(p1, p2, Ln.TypePen))
        Next

        Return newLns

    End Function

    'Costruisce il vettore dei fori nelle traslata in un punto scelto
    ''' <summary>
    ''' Trasla e scala i fori dal sistema di riferimento globale in un punto visibile nell'immagine
    ''' </summary>
    ''' <param name="Hols">Fori nel sistema di riferimento globale</param>
    ''' <param name="X0">Coordinata x del punto di traslazione</param>
    ''' <param name="Y0">Coordinata y del punto di traslazione</param>
    ''' <param name="ScaleFactor">Fattore di scala comune per tutti gli elementi della geometria</param>
    ''' <returns>Ritorna i fori traslati</returns>
    ''' <remarks></remarks>
    Public Function TransfHolesLocalToGlobal(ByVal Hols As List(Of CHoles), ByVal X0 As Double, ByVal Y0 As Double, _
                            Optional ByVal ScaleFactor As Double = 1, Optional ByVal alfax As Double = 0, _
                            Optional ByVal alfay As Double = 0) As List(Of CHoles)
        Dim newHls As New List(Of CHoles)

        For Each h As CHoles In Hols
            Dim X0h As Double = X0 + h.Center.X * ScaleFactor * Cos(alfax * Math.PI / 180)
            Dim Y0h As Double = Y0 + h.Center.Y * ScaleFactor * Cos(alfay * Math.PI / 180)
            Dim p1 As CPoint = New CPoint(X0h, Y0h)
            ' The diameter uses ScaleFactor but not the angles, so a flip never makes it negative.
            Dim Diamh As Double = h.Diameter * ScaleFactor

            newHls.Add(New CHoles(p1, Diamh, h.TypePen))
        Next

        Return newHls

    End Function

    ''' <summary>
    ''' Trasla le linee nel sistema di riferimento del foglio attraverso il vettore 'Pan'
    ''' </summary>
    ''' <param name="Lns">Linee da traslare</param>
    ''' <param name="Pan">Vettore da applicare alle linee</param>
    ''' <returns>Ritorna le linee traslate</returns>
    ''' <remarks></remarks>
    Public Function MovedLines(ByVal Lns As List(Of Cline), ByVal Pan As CPoint) As List(Of Cline)
        Dim newLns As New List(Of Cline)

        For Each Ln As Cline In Lns
            ' Pan is a plain shift in pixels: nothing is scaled, and diameters keep their size.
            Dim X1 As Double = Ln.pi.X + Pan.X
            Dim Y1 As Double = Ln.pi.Y + Pan.Y

            Dim X2 As Double = Ln.pj.X + Pan.X
            Dim Y2 As Double = Ln.pj.Y + Pan.Y
            Dim p1 As New CPoint(X1, Y1), p2 As New CPoint(X2, Y2)

            newLns.Add(New Cline(p1, p2, Ln.TypePen))
        Next

        Return newLns
    End Function

    ''' <summary>
    ''' Trasla i fori nel sistema di riferimento del foglio attraverso il vettore 'Pan'
    ''' </summary>
    ''' <param name="Hols">Fori da traslare</param>
    ''' <param name="Pan">Vettore da applicare alle linee</param>
    ''' <returns>Ritorna i fori traslati</returns>
    ''' <remarks></remarks>
    Public Function MovedHoles(ByVal Hols As List(Of CHoles), ByVal Pan As CPoint) As List(Of CHoles)
        Dim newHls As New List(Of CHoles)

        For Each h As CHoles In Hols
            Dim X0h As Double = h.Center.X + Pan.X
            Dim Y0h As Double = h.Center.Y + Pan.Y
            Dim p1 As New CPoint(X0h, Y0h)
            Dim Diamh As Double = h.Diameter

            newHls.Add(New CHoles(p1, Diamh, h.TypePen))
        Next

        Return newHls
    End Function

    ''' <summary>
    ''' Trasla le linee nel punto di riferimento dello zoom 'ZmScleRefPt' nella direzione del vettore dalla posizione del punto 
    ''' al punto di riferimento che viene raggrandito di una quantita 'ZmScleFact'
    ''' </summary>
    ''' <param name="Lns">Linee da traslare</param>
    ''' <param name="ZmScleRefPt">Punto di riferimento dell zoom</param>
    ''' <param name="ZmScleFact">Fattore di scala</param>
    ''' <returns>Ritorna le linee traslate per lo zoom</returns>
    ''' <remarks></remarks>
    Public Function ZoomLines(ByVal Lns As List(Of Cline), ByVal ZmScleRefPt As CPoint, ByVal ZmScleFact As Double) As List(Of Cline)
        Dim newLns As New List(Of Cline)

        For Each Ln As Cline In Lns
            ' Scaling is about ZmScleRefPt, which stays fixed. Example: reference (100, 100),
            ' point (150, 80), factor 2 gives (200, 60). A factor below 1 zooms out, and 0
            ' collapses everything onto the reference point.
            Dim X1 As Double = (Ln.pi.X - ZmScleRefPt.X) * ZmScleFact + ZmScleRefPt.X
            Dim Y1 As Double = (Ln.pi.Y - ZmScleRefPt.Y) * ZmScleFact + ZmScleRefPt.Y

            Dim X2 As Double = (Ln.pj.X - ZmScleRefPt.X) * ZmScleFact + ZmScleRefPt.X
            Dim Y2 As Double = (Ln.pj.Y - ZmScleRefPt.Y) * ZmScleFact + ZmScleRefPt.Y
            Dim p1 As New CPoint(X1, Y1), p2 As New CPoint(X2, Y2)

            newLns.Add(New Cline(p1, p2, Ln.TypePen))
        Next

        Return newLns

    End Function

    ''' <summary>
    ''' Trasla i fori nel punto di riferimento dello zoom 'ZmScleRefPt' nella direzione del vettore dalla posizione del punto 
    ''' al punto di riferimento che viene raggrandito di una quantita 'ZmScleFact'
    ''' </summary>
    ''' <param name="Hls">Fori da traslare</param>
    ''' <param name="ZmScleRefPt">Punto di riferimento dell zoom</param>
    ''' <param name="ZmScleFact">Fattore di scala</param>
    ''' <returns>Ritorna i fori traslati per lo zoom</returns>
    ''' <remarks></remarks>
    Public Function ZoomHoles(ByVal Hls As List(Of CHoles), ByVal ZmScleRefPt As CPoint, ByVal ZmScleFact As Double) As List(Of CHoles)
        Dim newHls As New List(Of CHoles)

        For Each Hl As CHoles In Hls
            Dim X0 As Double = (Hl.Center.X - ZmScleRefPt.X) * ZmScleFact + ZmScleRefPt.X
            Dim Y0 As Double = (Hl.Center.Y - ZmScleRefPt.Y) * ZmScleFact + ZmScleRefPt.Y
            Dim p1 As New CPoint(X0, Y0)
            ' The diameter uses the same factor, so holes stay in proportion to the lines.
            Dim Diamh As Double = Hl.Diameter * ZmScleFact

            newHls.Add(New CHoles(p1, Diamh, Hl.TypePen))

        Next

        Return newHls

    End Function

    'Disegna le linee nel sistema di riferimento globale e le proietta nel piano di pianta   
    ''' <summary>
    ''' Disegna le linee basandosi sul sistema di riferimento globale proiettandole nel piano della pianta
    ''' </summary>
    ''' <param name="Lns">Linee da disegnare</param>
    ''' <param name="Drw">Oggetto grafico</param>
    ''' <remarks></remarks>
    Public Sub DrawLines(ByVal Lns As List(Of Cline), ByVal Drw As Graphics)

        For Each ln As Cline In Lns
            ' Point holds Integer pixels. The Double values are converted with CInt rules, so
            ' halves round to even and a value beyond the Integer range raises OverflowException.
            ' This can happen after large zoom factors.
            Dim PtoI As Point = New Point(ln.pi.X, ln.pi.Y)
            Dim PtoJ As Point = New Point(ln.pj.X, ln.pj.Y)

            Drw.DrawLine(ln.Pen, PtoI, PtoJ)
        Next

    End Sub

    ''' <summary>
    ''' Disegna i fori il sistema di riferimento globale proiettati nel piano della pianta  
    ''' </summary>
    ''' <param name="Hols">Fori da disegnare</param>
    ''' <param name="Drw">Oggetto Graphics dove disegnare</param>
    ''' <remarks></remarks>
    Public Sub DrawHoles(ByVal Hols As List(Of CHoles), ByVal Drw As Graphics)

        For Each h As CHoles In Hols
            ' Each hole is a circle plus a centre cross whose arms reach 1.05 diameters from the
            ' centre, about 2.1 diameters across.
            Dim Pl As Point = New Point(h.Center.X - 1.05 * h.Diameter, h.Center.Y)
            Dim Pr As Point = New Point(h.Center.X + 1.05 * h.Diameter, h.Center.Y)
            Dim Ps As Point = New Point(h.Center.X, h.Center.Y - 1.05 * h.Diameter)
            Dim Pinf As Point = New Point(h.Center.X, h.Center.Y + 1.051 * h.Diameter)

            Drw.DrawEllipse(h.Pen, CInt(h.Center.X - h.Diameter / 2), CInt(h.Center.Y - h.Diameter / 2), CInt(h.Diameter), CInt(h.Diameter))
            'Linea orizzontale
            Drw.DrawLine(h.Pen, Pl, Pr)
            'Linea verticale
            Drw.DrawLine(h.Pen, Ps, Pinf)
        Next


    End Sub
    'Simmetrico di un punto rispetto all'asse y'
    ''' <summary>
    ''' Simmetria stessa y, x diversa segno rispetto all'asse y
    ''' </summary>
    ''' <param name="p">Punto di cui calcolare il simmetrico</param>
    ''' <returns>ritorna il punto simmetrico</returns>
    ''' <remarks></remarks>
    Public Function SimmY0Pto(ByVal p As CPoint) As CPoint
        ' A new point is returned and the input is left unchanged, so lines sharing the input are
        ' unaffected.
        Dim ps As New CPoint
        ps.X = -p.X
        ps.Y = p.Y

        Return ps
    End Function
    'Simmetrico di un punto rispetto all'asse x'
    ''' <summary>
    ''' Simmetria stessa x, y diversa segno rispetto all'asse x
    ''' </summary>
    ''' <param name="p">Punto di cui calcolare il simmetrico</param>
    ''' <returns>Ritorna il punto simmetrico</returns>
    ''' <remarks></remarks>
    Public Function SimmX0Pto(ByVal p As CPoint) As CPoint
        Dim ps As New CPoint
        ps.X = p.X
        ps.Y = -p.Y

        Return ps
    End Function
    'Selezione del tipo di pen
    ''' <summary>
    ''' seleziona il pen dalla lista dei pen disponibile in 'TypeOfPen'
    ''' </summary>
    ''' <param name="TypPen">Tipo di penna scelto tra quelle disponibili</param>
    ''' <returns>Ritorna la penna associata a quella selezionata</returns>
    ''' <remarks></remarks>
    Public Function GetPen(ByVal TypPen As TypeOfPen) As Pen
        ' A new Pen is built on every call, and the Pen properties of Cline and CHoles call this
        ' on every read. Unknown values fall back to a 1-pixel black continuous pen.
        Dim pen As Pen

        Select Case TypPen
            Case TypeOfPen.ContBlackThick1
                pen = New Pen(Color.Black, 1!)

            Case TypeOfPen.ContBlackThick2
                pen = New Pen(Color.Black, 2!)

            Case TypeOfPen.DashBlackThick1
                pen = New Pen(Color.Black, 1!)
                pen.DashStyle = DashStyle.Dash

            Case TypeOfPen.DashBlackThick2
                pen = New Pen(Color.Black, 2!)
                pen.DashStyle = DashStyle.Dash

            Case TypeOfPen.ContGrayThick1
                pen = New Pen(Color.Gray, 1!)

            Case TypeOfPen.ContGrayThick2
                pen = New Pen(Color.Gray, 2!)

            Case TypeOfPen.DashGrayThick1
                pen = New Pen(Color.Gray, 1!)
                pen.DashStyle = DashStyle.Dash

            Case TypeOfPen.DashGrayThick2
                pen = New Pen(Color.Gray, 2!)
                pen.DashStyle = DashStyle.Dash

            Case TypeOfPen.DashDotGrayThick1
                pen = New Pen(Color.Gray, 1!)
                pen.DashStyle = DashStyle.DashDot
                pen.ScaleTransform(2, 2)

            Case Else
                pen = New Pen(Color.Black, 1!)

        End Select

        Return pen

    End Function


    'Classe che definisce punto bidimensionale
    ''' <summary>
    ''' Classe comune che definisce un punto nel sistema 2D
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CPoint

        ' Proprietà
        '
        Private _X As Double
        ''' <summary>
        ''' CPoint is a reference type. Cline and CHoles keep the instances they are given, and
        ''' DrawFlange and DrawWeb reuse points across several lines. Changing X or Y of a shared
        ''' point therefore moves every line built on it. New() gives (0, 0).
        ''' </summary>
        Public Property X() As Double
            Get
                Return _X
            End Get
            Set(ByVal Value As Double)
                _X = Value
            End Set
        End Property
        '
        Private _Y As Double
        Public Property Y() As Double
            Get
                Return _Y
            End Get
            Set(ByVal Value As Double)
                _Y = Value
            End Set
        End Property

        ' metodi
        '
        Public Sub New(ByVal inp_X As Double, ByVal inp_Y As Double)
            Me.X = inp_X
            Me.Y = inp_Y
        End Sub
        '
        Public Sub New(ByVal inp_Point As CPoint)
            Me.X = inp_Point.X
            Me.Y = inp_Point.Y
        End Sub
        '
        Public Sub New()

        End Sub

    End Class

    ' Classe che definisce le linee
    ''' <summary>
    ''' Classe comune che definisce una linea nel sistema 2D
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Cline

        ' Proprietà
        '
        Private _pi As CPoint
        Public Property pi() As CPoint
            Get
                Return _pi
            End Get
            Set(ByVal value As CPoint)
                _pi = value
            End Set
        End Property
        '
        Private _pj As CPoint
        Public Property pj() As CPoint
            Get
                Return _pj
            End Get
            Set(ByVal value As CPoint)
                _pj = value
            End Set
        End Property

        Public ReadOnly Property xi() As Double
            Get
                Return Me._pi.X
            End Get
        End Property

        Public ReadOnly Property yi() As Double
            Get
                Return Me._pi.Y
            End Get
        End Property
        Public ReadOnly Property xj() As Double
            Get
                Return Me._pj.X
            End Get
        End Property

        Public ReadOnly Property yj() As Double
            Get
                Return Me._pj.Y
            End Get
        End Property


        '
        Private _TypePen As TypeOfPen
        Public Property TypePen() As TypeOfPen
            Get
                Return _TypePen
            End Get
            Set(ByVal value As TypeOfPen)
                _TypePen = value
            End Set
        End Property


        Public ReadOnly Property Pen() As Pen
            Get
                Return GetPen(_TypePen)
            End Get
        End Property

        ' Metodi
        Public Sub New(ByVal inp_pi As CPoint, ByVal inp_pj As CPoint, ByVal inp_TypPen As TypeOfPen)
            ' The points are stored without copying, so this line shares them with its caller.
            Me._pi = inp_pi
            Me._pj = inp_pj
            _TypePen = inp_TypPen
        End Sub



    End Class

    ' Classe che definisce i fori
    ''' <summary>
    ''' Classe comune che definisce un foro nel sistema 2D
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CHoles

        ' Proprietà
        '
        Private _Center As CPoint
        Public Property Center() As CPoint
            Get
                Return _Center
            End Get
            Set(ByVal value As CPoint)
                _Center = value
            End Set
        End Property
        '
        Private _Diameter As Double
        Public Property Diameter() As Double
            Get
                Return _Diameter
            End Get
            Set(ByVal value As Double)
                _Diameter = value
            End Set
        End Property
        '
        Private _TypePen As TypeOfPen
        Public Property TypePen() As TypeOfPen
            Get
                Return _TypePen
            End Get
            Set(ByVal value As TypeOfPen)
                _TypePen = value
            End Set
        End Property

        Public ReadOnly Property Pen() As Pen
            Get
                Return GetPen(_TypePen)
            End Get
        End Property

        '
        Public Sub New(ByVal inp_Center As CPoint, ByVal inp_Diameter As Double, ByVal inp_TypPen As TypeOfPen)
            Me._Center = inp_Center
            Me._Diameter = inp_Diameter
            Me.TypePen = inp_TypPen
        End Sub
        '

    End Class

    ' Classe che implementa la generazione del file dxf
    ''' <summary>
    ''' Classe per l'esportazione del disegno della connessione in formato dxf
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDxf
        ''' <summary>
        ''' fso and tw are late bound through COM, so their calls are resolved only at run time.
        ''' </summary>
        Private fso As Object
        Private tw As Object

        '
        Public Sub New(ByVal FileName As String)
            ' createTextFile with True overwrites an existing file of the same name. Each
            ' writeline is one line, and DXF alternates a group code line with a value line.
            Me.fso = CreateObject("Scripting.FileSystemObject")

            'crea il file di testo
            Me.tw = fso.createTextFile(FileName, True)

        End Sub

        '
        Public Sub Close()

            'scrive in coda al file i valori finali
            tw.writeline("0")
            ' Close must run once after the last entity; afterwards tw is Nothing, so any later
            ' write fails.
            tw.writeline("EOF")

            fso = Nothing
            'chiude il file
            tw.close()
            tw = Nothing

        End Sub

        Public Sub Line(ByVal Xi As Double, ByVal Yi As Double, ByVal Zi As Double, _
                        ByVal Xj As Double, ByVal Yj As Double, ByVal Zj As Double, _
                        ByVal layer As Integer, ByVal color As DxfColor) 'inserito colore
            'inserisce il record che descrive una linea
            tw.writeline("0")
            tw.writeline("SECTION")
            tw.writeline("2")
            tw.writeline("ENTITIES")
            tw.writeline("0")
            tw.writeline("LINE")
            tw.writeline("8")
            tw.writeline(layer)
            tw.writeline("10")
            tw.writeline(Xi)
            tw.writeline("20")
            tw.writeline(Yi)
            tw.writeline("30")
            tw.writeline(Zi)
            tw.writeline("11")
            tw.writeline(Xj)
            tw.writeline("21")
            tw.writeline(Yj)
            tw.writeline("31")
            tw.writeline(Zj)
            tw.writeline("62")
            tw.writeline(color)
            tw.writeline("0")
            tw.writeline("ENDSEC")

        End Sub
        '
        Public Sub Circle(ByVal Diameter As Double, ByVal Xc As Double, ByVal Yc As Double, _
                          ByVal Zc As Double, ByVal layer As Integer)
            'inserisce il record che descrive un cerchio
            tw.writeline("0")
            tw.writeline("SECTION")
            tw.writeline("2")
            tw.writeline("ENTITIES")
            tw.writeline("0")
            tw.writeline("CIRCLE")
            tw.writeline("8")
            tw.writeline(layer)
            tw.writeline("10")
            tw.writeline(Xc)
            tw.writeline("20")
            tw.writeline(Yc)
            tw.writeline("30")
            tw.writeline(Zc)
            tw.writeline("40")
            ' Group 40 of a circle is its radius, so the diameter is halved and rounded to two
            ' decimals: 17.555 gives 8.78.
            tw.writeline(Math.Round(Diameter / 2, 2))
            tw.writeline("0")
            tw.writeline("ENDSEC")

        End Sub
        '
        Public Sub Text(ByVal StringText As String, ByVal Xins As Double, ByVal Yins As Double, ByVal Zins As Double, ByVal Htext As Integer, ByVal NomeStile As String, ByVal layer As String, ByVal color As DxfColor) 'inserito colore
            'inserisce il record che descrive un testo
            tw.writeline("0")
            tw.writeline("SECTION")
            tw.writeline("2")
            tw.writeline("ENTITIES")
            tw.writeline("0")
            ' Group 1 is the string, 40 the height and 7 the style name. Here the layer is a
            ' String, while Line and Circle take an Integer.
            tw.writeline("TEXT")
            tw.writeline("1")
            tw.writeline(StringText)
            tw.writeline("10")
            tw.writeline(Xins)
            tw.writeline("20")
            tw.writeline(Yins)
            tw.writeline("30")
            tw.writeline(Zins)
            tw.writeline("62")
            tw.writeline(color)
            tw.writeline("8")
            tw.writeline(layer)
            tw.writeline("40")
            tw.writeline(Htext)
            tw.writeline("7")
            tw.writeline(NomeStile)
            tw.writeline("0")
            tw.writeline("ENDSEC")

        End Sub
        '
        Enum DxfColor
            ''' <summary>
            ''' These values are written as group 62 colour numbers.
            ''' </summary>
            red = 1
            yellow = 2
            green = 3
            cyan = 4
            blue = 5
            magenta = 6
            white = 7
            gray = 8
        End Enum

    End Class

    ' Classe che definisce linea retta nel piano
    ''' <summary>
    ''' Definisce una linea retta nel piano
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CStraightLine

        Sub New(ByVal P1 As CPoint, ByVal P2 As CPoint)
            ' An X difference within plus or minus 1e-6 counts as vertical. The line is then kept
            ' as X = CostX, and m and q stay 0.
            Dim dx As Double = P1.X - P2.X

            'Controlla se la retta è verticale    
            If (dx < 0.000001 And dx > -0.000001) Then
                Me._IsVerticale = True
                Me._CostX = P1.X
            Else
                Me._IsVerticale = False

                ' Otherwise the line is y = m x + q. Example: P1 (0, 1) and P2 (2, 5) give m = 2
                ' and q = (1 * 2 - 5 * 0) / 2 = 1.
                Me._m = (P2.Y - P1.Y) / (P2.X - P1.X)
                Me._q = (P1.Y * P2.X - P2.Y * P1.X) / (P2.X - P1.X)
            End If

        End Sub
        '
        Sub New(ByVal P As CPoint, ByVal alfa As Double)

            ' The angle is in degrees, and only exactly 90 is taken as vertical.
            If alfa = 90 Then
                Me._IsVerticale = True
                Me._CostX = P.X
            Else
                Me._IsVerticale = False
                Me._m = Math.Tan(alfa / 180 * Math.PI)
                Me._q = P.Y - P.X * Me._m
            End If

        End Sub
        '
        Sub New(ByVal xi As Double, ByVal yi As Double, ByVal xj As Double, ByVal yj As Double)
            Dim dx As Double = xi - xj
            If (dx < 0.000001 And dx > -0.000001) Then
                Me._IsVerticale = True
                Me._CostX = xi
            Else
                Me._IsVerticale = False
                Me._m = (yj - yi) / (xj - xi)
                Me._q = (yi * xj - yj * xi) / (xj - xi)
            End If

        End Sub
        '
        Sub New(ByVal xi As Double, ByVal yi As Double, ByVal alfa As Double)


            If alfa = 90 Then
                Me._IsVerticale = True
                Me._CostX = xi
            Else
                Me._IsVerticale = False
                Me._m = Math.Tan(alfa / 180 * Math.PI)
                Me._q = yi - xi * Me._m
            End If

        End Sub

        ' Proprietà
        '
        ' Proprietà se la retta è verticale
        ' 
        Private _IsVerticale As Boolean
        Public Property IsVerticale() As Boolean
            Get
                Return _IsVerticale
            End Get
            Set(ByVal value As Boolean)
                _IsVerticale = value
            End Set
        End Property
        '
        Private _CostX As Double
        Public Property CostX() As Double
            Get
                Return _CostX
            End Get
            Set(ByVal Value As Double)
                _CostX = Value
            End Set
        End Property

        ' Proprietà se la retta è obliqua
        '
        Private _m As Double
        Public Property m() As Double
            Get
                Return _m
            End Get
            Set(ByVal Value As Double)
                _m = Value
            End Set
        End Property
        '
        Private _q As Double
        Public Property q() As Double
            Get
                Return _q
            End Get
            Set(ByVal Value As Double)
                _q = Value
            End Set
        End Property

        ' Metodi
        '
        Sub New()
            Me._CostX = 0
            Me._m = 0
            Me._q = 0
        End Sub

        ' Il metodo seguente torna l'intersezione di due rette
        ' nella forma di coppia di valori CPoint
        '::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        '
        Public Shared Function GetIntersectionPoint(ByVal Line1 As CStraightLine, ByVal Line2 As CStraightLine) As CPoint
            Dim p As CPoint
            ' Controlla se le rette sono parallele (una verticale ha m = 0 come un'orizzontale)
            '***************************************************
            If Line1.m <> Line2.m Or Line1.IsVerticale <> Line2.IsVerticale Then
                p = New CPoint
                If Line1.IsVerticale Then
                    p.X = Line1.CostX
                    p.Y = Line2.m * Line1.CostX + Line2.q
                ElseIf Line2.IsVerticale Then
                    p.X = Line2.CostX
                    p.Y = Line1.m * Line2.CostX + Line1.q
                Else
                    p.X = (Line2.q - Line1.q) / (Line1.m - Line2.m)
                    p.Y = Line1.m * p.X + Line1.q
                End If
                Return p

            Else

                Return New CPoint(0, 0) ' indica che le rette sono parallele

            End If

        End Function

    End Class

    ''' <summary>
    ''' Tipi di 'Pen' disponibili in VB 
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TypeOfPen
        ''' <summary>
        ''' Each value is mapped in GetPen to a colour, a width of 1 or 2 pixels and a dash style.
        ''' </summary>
        ContBlackThick1
        ContBlackThick2
        DashBlackThick1
        DashBlackThick2
        ContGrayThick1
        ContGrayThick2
        DashGrayThick1
        DashGrayThick2
        DashDotGrayThick1
    End Enum

End Module
