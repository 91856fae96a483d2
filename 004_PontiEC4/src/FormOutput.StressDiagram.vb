' Draws, into the PicDiagrammaPL picture, a scaled cross-section of a steel girder (with an
' optional concrete slab and "coppella" layer) and beside it a stress diagram for the combination
' chosen in ListComb and the section chosen in LstSezioni. All geometry and results come from the
' CSezioneFase returned by the parent form's SezioneF3b and are read inside one With block. Every
' shape is placed by a depth measured from the top of the section, multiplied by one scale factor
' and shifted by one margin, so section parts and stress bands share the same vertical axis. The
' diagram type depends on the combination index and the section class: rectangular blocks split at
' the plastic axis, linear bands from nine stored stresses, or linear bands from effective
' stresses plus red marks for reduced zones. Any exception during drawing ends in a message box
' instead of propagating.
Imports System.Drawing.Drawing2D

Partial Public Class FormOutput
    Inherits Form

#Region "DISEGNA DIAGRAMMA TENSIONI"
    ''' <summary>
    ''' Builds a new bitmap on every call, so the picture always shows only the current selection.
    ''' Doubles passed to the Point constructor are narrowed to Integer by implicit conversion,
    ''' which rounds every vertex to a whole pixel.
    ''' </summary>
    Private Sub DisegmaDiagrammaTensioni()
        Try
            Dim Riga As Integer = ListComb.SelectedIndex
            Dim iSez As Integer = LstSezioni.SelectedIndex
            ' SelectedIndex is -1 when a list has no selection. Both indices are needed: Riga
            ' indexes VerComb and Comb, and iSez picks the section.
            If Riga <= -1 Or iSez <= -1 Then Exit Sub
            ' If MdiParent is not a FormPrincipale, or SezioneF3b fails for this index, the
            ' exception goes to the Catch at the end and only the error message is shown.
            Dim objSez As CSezioneFase = CType(MdiParent, FormPrincipale).SezioneF3b(iSez)
            With objSez
                'definizione degli strumenti grafici
                PicDiagrammaPL.Image = New Bitmap(PicDiagrammaPL.Width, PicDiagrammaPL.Height)
                ' All later drawing goes through g onto the bitmap, not onto the control's own
                ' surface.
                Dim g As Graphics = Graphics.FromImage(PicDiagrammaPL.Image)
                g.Clear(Color.White)
                Dim PenPL As New Pen(Color.Black, 1.0!)
                Dim BrushPL As New SolidBrush(Color.Black)
                Dim PenAsse As New Pen(Color.Red, 2.0!)
                PenAsse.DashStyle = Drawing2D.DashStyle.Dash
                Dim PenStrut As New Pen(Color.Blue, 1.0!)
                ' An alpha of 20 makes the stress bands a faint translucent blue, so overlapping
                ' bands and the section outline stay visible.
                Dim BrushStrut As New SolidBrush(Color.FromArgb(20, Color.Blue))
                Dim fillmode1 As Drawing2D.FillMode = Drawing2D.FillMode.Alternate
                ' alfaw is converted from degrees to radians because Math.Tan and the later Rotate
                ' calls take it in this form. A value of 0 gives a vertical web.
                Dim alfaw As Double = .alfaw * Math.PI / 180
                Dim Penstiff As New Pen(Color.Red, 1.0!)
                Dim Brushstiff As New SolidBrush(Color.Red)
                ' The 3-pixel dotted grey pen is used only for the two reinforcement lines inside
                ' the slab.
                Dim PenBordoVerCalc As New Pen(Color.Gray, 3)
                PenBordoVerCalc.DashStyle = Drawing2D.DashStyle.Dot
                Dim FontForo As New Font("Arial", 8)
                Dim FontSegni As New Font("Arial", 14, FontStyle.Bold)
                ' yTesto is the pixel row for the title string at the top of the picture.
                Dim yTesto As Integer = 2  'posizione y dei caratteri di testo
                ' xTesto is a margin of 6% of the picture width. It is added to both x and y of
                ' every point and is also taken off both dimensions when computing the scale.
                ' Example: a width of 500 gives 30 px.
                Dim xTesto As Double = 0.06 * PicDiagrammaPL.Width
                Dim bTot As Double
                Dim ZTot As Double
                ' With a slab, the overall extent covers the slab, the coppella and the steel
                ' depth. Without one, it is only the steel depth and the wider of the two flanges.
                If .bcls > 0 Then
                    bTot = Max(.bcls, .binf, .bsup)
                    ZTot = .hmet + .hcop + .tcls
                Else
                    bTot = Max(.binf, .bsup)
                    ZTot = .hmet
                End If
                ' Two candidate scales are computed: one from the width and one from the height,
                ' each less twice the margin.
                Dim Adim1 As Double = (PicDiagrammaPL.Width - 2 * xTesto) / bTot
                Dim Adim2 As Double = (PicDiagrammaPL.Height - 2 * xTesto) / ZTot
                ' The smaller scale is kept so the whole section fits in both directions. Example:
                ' width 500, height 400, xTesto 30, bTot 2.0, ZTot 1.5 gives 220 and about 226.7,
                ' so Adim is 220 px per model unit.
                Dim Adim As Double = IIf(Adim2 < Adim1, Adim2, Adim1)  'fattore di scala disegno
                'origine in alto a sinistra for Bf=0
                Dim bmedio As Double
                ' bmedio is the web axis position measured from the slab's left edge. It uses
                ' bclsSX when that is positive, otherwise the slab's mid-width. Without a slab it
                ' is 0.
                If .bcls > 0 Then
                    'origine in alto a sinistra for Bf=0
                    If .bclsSX > 0 Then
                        bmedio = .bclsSX
                    Else
                        bmedio = .bcls / 2
                    End If
                Else
                    bmedio = 0
                End If
                ' X0 is the model x of the web axis at its top. Without a slab, the left
                ' top-flange outstand TopFlangeSX.b starts at the left margin.
                Dim X0 As Double = IIf(.bcls > 0, bmedio, .TopFlangeSX.b)
                Dim PtO As Point
                PtO = New Point
                ' PtO is the pixel pivot passed to Rotate for the web stiffeners and the red web
                ' marks. With a slab, its y is the depth of the web's top edge as drawn below.
                PtO.X = (X0 * Adim + xTesto)
                If .bcls > 0 Then
                    PtO.Y = ((.tcls + .tsup + .hcop) * Adim + xTesto)
                Else
                    PtO.Y = (.tsup * Adim + xTesto)
                End If
                ' AdimTension is pixels per unit of stress for the block diagram: a stress equal
                ' to fyaw spans a quarter of bTot. Example: bTot 2, fyaw 355, Adim 220 gives about
                ' 0.31 px per unit, so fyaw draws 110 px. It is negated when MEdtot is zero or
                ' negative.
                Dim AdimTension As Double = bTot * 1 / 4 / .fyaw * Adim * IIf(.VerComb(Riga).MEdtot > 0, 1, -1)
                Dim Xpl As Double
                ' Xpl is already in pixels, and every stress point adds xTesto again. Example:
                ' bTot 2 and Adim 220 with xTesto 30 gives Xpl 270, so the diagram baseline sits
                ' at x = 300.
                Xpl = bTot * 3 / 4 * Adim - 2 * xTesto
                If .bcls > 0 Then
                    'disegno soletta
                    Dim Pt1 As New Point(0 + xTesto, 0 + xTesto)
                    Dim Pt2 As New Point(.bcls * Adim + xTesto, 0 + xTesto)
                    Dim Pt3 As New Point(.bcls * Adim + xTesto, .tcls * Adim + xTesto)
                    Dim Pt4 As New Point(0 + xTesto, .tcls * Adim + xTesto)
                    g.DrawPolygon(PenPL, {Pt1, Pt2, Pt3, Pt4})
                    'armatura superiore
                    Pt1 = New Point(0 + xTesto, (0 + .csup) * Adim + xTesto)
                    Pt2 = New Point(.bcls * Adim + xTesto, (0 + .csup) * Adim + xTesto)
                    g.DrawLine(PenBordoVerCalc, Pt1, Pt2)
                    'armatura inferiore
                    Pt1 = New Point(0 + xTesto, (0 + .tcls - .cinf) * Adim + xTesto)
                    Pt2 = New Point(.bcls * Adim + xTesto, (0 + .tcls - .cinf) * Adim + xTesto)
                    g.DrawLine(PenBordoVerCalc, Pt1, Pt2)
                    'coppella
                    Pt1 = New Point((bmedio - .b1 / 2) * Adim + xTesto, (.tcls) * Adim + xTesto)
                    Pt2 = New Point((bmedio + .b1 / 2) * Adim + xTesto, (.tcls) * Adim + xTesto)
                    Pt3 = New Point((bmedio + .bsup / 2) * Adim + xTesto, (.tcls + .hcop) * Adim + xTesto)
                    Pt4 = New Point((bmedio - .bsup / 2) * Adim + xTesto, (.tcls + .hcop) * Adim + xTesto)
                    g.DrawPolygon(PenPL, {Pt1, Pt2, Pt3, Pt4})
                End If
                'piattabanda superiore
                Dim Pt1p As New Point((X0 - .TopFlangeSX.b) * Adim + xTesto,
                                      (.tcls + .hcop) * Adim + xTesto)
                Dim Pt2p As New Point((X0 + .TopFlangeDX.b) * Adim + xTesto,
                                      (.tcls + .hcop) * Adim + xTesto)
                Dim Pt3p As New Point((X0 + .TopFlangeDX.b) * Adim + xTesto,
                                      (.tcls + .hcop + .tsup) * Adim + xTesto)
                Dim Pt4p As New Point((X0 - .TopFlangeSX.b) * Adim + xTesto,
                                      (.tcls + .hcop + .tsup) * Adim + xTesto)
                g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                'anima
                Pt1p = New Point((X0 - .twt / 2) * Adim + xTesto,
                                 (.tcls + .hcop + .tsup) * Adim + xTesto)
                Pt2p = New Point((X0 + .twt / 2) * Adim + xTesto,
                                 (.tcls + .hcop + .tsup) * Adim + xTesto)
                Pt3p = New Point((X0 + .twt / 2 + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                 (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                Pt4p = New Point((X0 - .twt / 2 + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                 (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)

                g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                'piattabanda inferiore
                Pt1p = New Point((X0 - .BottomFlangeSX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                 (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                Pt2p = New Point((X0 + .BottomFlangeDX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                 (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                Pt3p = New Point((X0 + .BottomFlangeDX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                 (.tcls + .hcop + .hmet) * Adim + xTesto)
                Pt4p = New Point((X0 - .BottomFlangeSX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                 (.tcls + .hcop + .hmet) * Adim + xTesto)
                g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                'disegna irrigidimenti anime
                If .h1 > 0 And .bslsx * .tbslsx > 0 Then
                    ' The first plate is bslsx long and tbslsx thick. It sticks out left from the
                    ' web face at X0 - twr/2 and is centred vertically on h1r.
                    Pt1p = New Point((X0 - .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .tbslsx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .tbslsx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .tbslsx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 - .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .tbslsx / 2) * Adim + xTesto)
                    ' The corners are computed as if the web were vertical, then passed to Rotate
                    ' with pivot PtO and angle -alfaw before drawing.
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                ' The second block starts at the outer end of the first plate. It is thslsx wide
                ' and hslsx tall, centred on the same level, so together they form a T.
                If .h1 > 0 And .hslsx * .thslsx > 0 Then
                    Pt1p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .hslsx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 - .twr / 2 - .bslsx - .thslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .hslsx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 - .twr / 2 - .bslsx - .thslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .hslsx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .hslsx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                ' This is the mirror of the left stiffener on the right web face, using the
                ' bsldx/tbsldx and hsldx/thsldx dimensions.
                If .h1 > 0 And .bsldx * .tbsldx > 0 Then
                    Pt1p = New Point((X0 + .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .tbsldx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .tbsldx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .tbsldx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 + .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .tbsldx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                If .h1 > 0 And .hsldx * .thsldx > 0 Then
                    Pt1p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .hsldx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 + .twr / 2 + .bsldx + .thsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r - .hsldx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 + .twr / 2 + .bsldx + .thsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .hsldx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h1r + .hsldx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                ' These four blocks repeat the h1r blocks at level h2r, gated by h2 greater than 0
                ' instead of h1.
                If .h2 > 0 And .bslsx * .tbslsx > 0 Then
                    Pt1p = New Point((X0 - .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .tbslsx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .tbslsx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .tbslsx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 - .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .tbslsx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                If .h2 > 0 And .hslsx * .thslsx > 0 Then
                    Pt1p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .hslsx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 - .twr / 2 - .bslsx - .thslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .hslsx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 - .twr / 2 - .bslsx - .thslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .hslsx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 - .twr / 2 - .bslsx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .hslsx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                If .h2 > 0 And .bsldx * .tbsldx > 0 Then
                    Pt1p = New Point((X0 + .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .tbsldx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .tbsldx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .tbsldx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 + .twr / 2) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .tbsldx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                If .h2 > 0 And .hsldx * .thsldx > 0 Then
                    Pt1p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .hsldx / 2) * Adim + xTesto)
                    Pt2p = New Point((X0 + .twr / 2 + .bsldx + .thsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r - .hsldx / 2) * Adim + xTesto)
                    Pt3p = New Point((X0 + .twr / 2 + .bsldx + .thsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .hsldx / 2) * Adim + xTesto)
                    Pt4p = New Point((X0 + .twr / 2 + .bsldx) * Adim + xTesto,
                                     (.tcls + .hcop + .h2r + .hsldx / 2) * Adim + xTesto)
                    Rotate(PtO, Pt1p, Pt2p, Pt3p, Pt4p, -alfaw)
                    g.DrawPolygon(PenPL, {Pt1p, Pt2p, Pt3p, Pt4p})
                    g.FillPolygon(BrushPL, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                End If
                'disegna irrigidimenti piattabande
                If Not .TopFlangeSX.IsNoStiffened Then DrawStiffnersFlange(.TopFlangeSX, -1, 1, X0, .tcls + .hcop + .tsup, g, PenPL, BrushPL, fillmode1, Adim, xTesto)
                If Not .TopFlangeDX.IsNoStiffened Then DrawStiffnersFlange(.TopFlangeDX, 1, 1, X0, .tcls + .hcop + .tsup, g, PenPL, BrushPL, fillmode1, Adim, xTesto)
                If Not .BottomFlangeSX.IsNoStiffened Then DrawStiffnersFlange(.BottomFlangeSX, -1, -1, X0 + .hwt * Math.Tan(alfaw), .tcls + .hcop + .hmet - .tinf, g, PenPL, BrushPL, fillmode1, Adim, xTesto)
                If Not .BottomFlangeDX.IsNoStiffened Then DrawStiffnersFlange(.BottomFlangeDX, 1, -1, X0 + .hwt * Math.Tan(alfaw), .tcls + .hcop + .hmet - .tinf, g, PenPL, BrushPL, fillmode1, Adim, xTesto)

                ' This is the rectangular-block diagram, used only for combinations 0 to 3 whose
                ' Classe is below 3 and whose section is not flagged IsSezScaricaFlex. zpl is a
                ' height above the section bottom, so its drawing depth is tcls + hcop + hmet -
                ' zpl.
                If Riga <= 3 And .VerComb(Riga).Classe < 3 And Not .VerComb(Riga).IsSezScaricaFlex Then
                    Dim Stringa As String = My.Resources.FormOutput_Msg54
                    ' The title is centred only roughly: each character is assumed to be one
                    ' font-size wide. Example: 40 characters at size 8 shifts it 160 px left of
                    ' centre.
                    g.DrawString(Stringa, FontForo, Brushes.Black,
                                 CSng(PicDiagrammaPL.Width / 2 - Len(Stringa) * FontForo.Size / 2),
                                 CSng(yTesto))
                    Dim NormalInT2, NormalInC2 As Double
                    Dim Pt1t, Pt2t, Pt3t, Pt4t As Point
                    ' When zpl falls inside the bottom-flange range, the flange band is split at
                    ' the axis depth. Example: tcls 0.25, hcop 0.05, hmet 1.5, zpl 1.2 gives a
                    ' depth of 0.6, which is 162 px at Adim 220 and xTesto 30.
                    If .VerComb(Riga).zpl >= .zabfmin And .VerComb(Riga).zpl < .zabfmax Then
                        ' A band whose mid-depth lies below the axis depth gets +1, otherwise -1.
                        ' For the half above the axis this gives -1, and for the half below it
                        ' gives +1.
                        NormalInT2 = IIf((((.tcls + .hcop + .tsup + .hwt) + (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)) / 2) > (.tcls + .hcop + .hmet - .VerComb(Riga).zpl), 1, -1)
                        ' Each band is a rectangle from the baseline to baseline +
                        ' fyabf·sign·AdimTension. Its horizontal direction therefore depends on
                        ' both the band's side of the axis and the sign of MEdtot.
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyabf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyabf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        NormalInC2 = IIf((((.tcls + .hcop + .hmet - .VerComb(Riga).zpl + (.tcls + .hcop + .tsup + .hwt + .tinf)) / 2) > (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyabf * NormalInC2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyabf * NormalInC2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    Else
                        NormalInT2 = IIf((((.tcls + .hcop + .tsup + .hwt) + (.tcls + .hcop + .tsup + .hwt + .tinf)) / 2) > (.tcls + .hcop + .hmet - .VerComb(Riga).zpl), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyabf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyabf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    'tensioni anima inferiore zpl>=zabfmax e <=zatfmin sup<0 or >.hcls
                    If .VerComb(Riga).zpl >= .zabfmax And .VerComb(Riga).zpl < .zatfmin Then
                        NormalInT2 = IIf((((.tcls + .hcop + .tsup) + (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyaw * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyaw * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        NormalInC2 = IIf((((.tcls + .hcop + .hmet - .VerComb(Riga).zpl + (.tcls + .hcop + .tsup + .hwt)) / 2) > (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyaw * NormalInC2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyaw * NormalInC2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    Else
                        NormalInT2 = IIf((((.tcls + .hcop + .tsup) + (.tcls + .hcop + .tsup + .hwt)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyaw * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyaw * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    'tensioni piattabanda superiore zpl>=zatfmin and <zatfmax sup=0 o =.hcls
                    If .VerComb(Riga).zpl >= .zatfmin And .VerComb(Riga).zpl < .zatfmax Then
                        NormalInT2 = IIf((((.tcls + .hcop) + (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyatf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyatf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        NormalInC2 = IIf((((.tcls + .hcop + .hmet - .VerComb(Riga).zpl + (.tcls + .hcop + .tsup)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyatf * NormalInC2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyatf * NormalInC2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    Else
                        NormalInT2 = IIf((((.tcls + .hcop) + (.tcls + .hcop + .tsup)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl), 1, -1)
                        Pt1t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop) * Adim + xTesto)
                        Pt2t = New Point(Xpl + .fyatf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop) * Adim + xTesto)
                        Pt3t = New Point(Xpl + .fyatf * NormalInT2 * AdimTension + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                        (.tcls + .hcop + .tsup) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    'solo se presente coppella
                    If .IsCalcCoppella And .bcls > 0 Then
                        If .VerComb(Riga).zpl >= .zatfmax And .VerComb(Riga).zpl < .zclrmin Then
                            NormalInT2 = IIf((((.tcls + (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (.tcls) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (.tcls) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            ' A coppella or slab band is drawn only when its signed width is
                            ' positive, meaning it extends right of the baseline. Concrete bands
                            ' on the other side are left out.
                            If NormalInT2 * AdimTension > 0 Then
                                g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                                g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                            End If
                            NormalInC2 = IIf((((.tcls + .hcop + .hmet - .VerComb(Riga).zpl + (.tcls + .hcop)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fcd * NormalInC2 * AdimTension + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fcd * NormalInC2 * AdimTension + xTesto,
                                            (.tcls + .hcop) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls + .hcop) * Adim + xTesto)
                            If NormalInC2 * AdimTension > 0 Then
                                g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                                g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                            End If
                        Else
                            ' With the axis outside the coppella, the whole layer from tcls to
                            ' tcls + hcop is one fcd band, still shown only if it points right.
                            NormalInT2 = IIf((((.tcls + (.tcls + .hcop)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (.tcls) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (.tcls) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (.tcls + .hcop) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls + .hcop) * Adim + xTesto)
                            If NormalInT2 * AdimTension > 0 Then
                                g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                                g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                            End If
                        End If
                    End If
                    'solo se presente soletta
                    If .bcls > 0 Then
                        ' The slab band runs from depth 0 to tcls and splits when zpl lies between
                        ' zclrmin and zcurmax. The same rightward-only rule applies.
                        If .VerComb(Riga).zpl >= .zclrmin And .VerComb(Riga).zpl < .zcurmax Then
                            NormalInT2 = IIf((((0 + (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (0) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (0) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            If NormalInT2 * AdimTension > 0 Then
                                g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                                g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                            End If
                            NormalInC2 = IIf((((.tcls + .hcop + .hmet - .VerComb(Riga).zpl + .tcls) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fcd * NormalInC2 * AdimTension + xTesto,
                                            (.tcls + .hcop + .hmet - .VerComb(Riga).zpl) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fcd * NormalInC2 * AdimTension + xTesto,
                                            (.tcls) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls) * Adim + xTesto)
                            If NormalInC2 * AdimTension > 0 Then
                                g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                                g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                            End If
                        Else
                            NormalInT2 = IIf((((0 + .tcls) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (0) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (0) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fcd * NormalInT2 * AdimTension + xTesto,
                                            (.tcls) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls) * Adim + xTesto)
                            If NormalInT2 * AdimTension > 0 Then
                                g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                                g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                            End If
                        End If
                        ' The upper reinforcement band is drawn unless zpl lies in [zclurmax,
                        ' zcurmin). Its sign comes from depth csup compared with the axis depth.
                        If Not (.VerComb(Riga).zpl >= .zclurmax And .VerComb(Riga).zpl < .zcurmin) Then
                            NormalInT2 = IIf((((.csup - .teqsup / 2 + (.csup + .teqsup / 2)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            ' Because teqsup is multiplied by 0, the top and bottom of this band
                            ' coincide. The band collapses to a horizontal line at depth csup,
                            ' fyd·AdimTension long.
                            Pt1t = New Point(Xpl + xTesto,
                                            (.csup - .teqsup / 2 * 0) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fyd * NormalInT2 * AdimTension + xTesto,
                                            (.csup - .teqsup / 2 * 0) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fyd * NormalInT2 * AdimTension + xTesto,
                                            (.csup + .teqsup / 2 * 0) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.csup + .teqsup / 2 * 0) * Adim + xTesto)
                            g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                        ' The lower reinforcement is skipped when zpl lies in [zclrmax, zclurmin).
                        ' Otherwise it is drawn as a zero-height line at tcls - cinf, in the same
                        ' way.
                        If Not (.VerComb(Riga).zpl >= .zclrmax And .VerComb(Riga).zpl < .zclurmin) Then
                            NormalInC2 = IIf((((.tcls - .cinf - .teqinf / 2 + (.tcls - .cinf + .teqinf / 2)) / 2) >
                                        (.tcls + .hcop + .hmet - .VerComb(Riga).zpl)), 1, -1)
                            Pt1t = New Point(Xpl + xTesto,
                                            (.tcls - .cinf - .teqinf / 2 * 0) * Adim + xTesto)
                            Pt2t = New Point(Xpl + .fyd * NormalInC2 * AdimTension + xTesto,
                                            (.tcls - .cinf - .teqinf / 2 * 0) * Adim + xTesto)
                            Pt3t = New Point(Xpl + .fyd * NormalInC2 * AdimTension + xTesto,
                                            (.tcls - .cinf + .teqinf / 2 * 0) * Adim + xTesto)
                            Pt4t = New Point(Xpl + xTesto,
                                            (.tcls - .cinf + .teqinf / 2 * 0) * Adim + xTesto)
                            g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                    End If
                    ' zplPt is the axis depth in model units. The dashed red axis line spans from
                    ' the left margin across the slab width bcls.
                    Dim zplPt As Double = .tcls + .hcop + .hmet - .VerComb(Riga).zpl
                    Dim Pt1, Pt2 As Point
                    Pt1 = New Point(xTesto,
                                    zplPt * Adim + xTesto)
                    Pt2 = New Point(.bcls * Adim + xTesto,
                                    zplPt * Adim + xTesto)
                    g.DrawLine(PenAsse, Pt1, Pt2)
                    ' The sign labels go in the left margin. One sits halfway down to the axis and
                    ' one halfway between the axis and the section bottom. They swap when
                    ' AdimTension is negative.
                    Dim SegnoPosizione As String = IIf(AdimTension > 0, "(+)", "(-)")
                    g.DrawString(SegnoPosizione, FontSegni, Brushes.Black,
                                 CSng(xTesto / 2),
                                 CSng(zplPt / 2 * Adim + xTesto))
                    SegnoPosizione = IIf(AdimTension > 0, "(-)", "(+)")
                    g.DrawString(SegnoPosizione, FontSegni, Brushes.Black,
                                 CSng(xTesto / 2),
                                 CSng((zplPt + .hmet + .hcop + .tcls) / 2 * Adim + xTesto))
                ' And binds tighter than Or here. This branch covers Classe 3 for combinations 0
                ' to 3, and every class for combinations 4 to 11, in both cases only when the
                ' section is not IsSezScaricaFlex. Higher indices and flagged sections get the
                ' section drawing with no diagram.
                ElseIf .VerComb(Riga).Classe = 3 And Riga <= 3 And Not .VerComb(Riga).IsSezScaricaFlex Or
                       Riga > 3 And Riga <= 11 And Not .VerComb(Riga).IsSezScaricaFlex Then
                    'disegna diagramma anime ricavato da CalcolaDistribuiteZpl3Sfas
                    Dim Stringa As String = My.Resources.FormOutput_Msg55
                    g.DrawString(Stringa, FontForo, Brushes.Black,
                                 CSng(PicDiagrammaPL.Width / 2 - Len(Stringa) * FontForo.Size / 2),
                                 CSng(yTesto))
                    ' SigmaTot is the largest absolute value among SigmaTotF3(0) to (8), including
                    ' index 2, which is not drawn. If all nine are zero, the scale below becomes
                    ' infinite and the point conversions fail, so the Catch message appears.
                    Dim SigmaTot As Double = Math.Abs(.Comb(Riga).SigmaTotF3(0))
                    For i As Integer = 1 To 8
                        If Math.Abs(.Comb(Riga).SigmaTotF3(i)) > SigmaTot Then SigmaTot = Math.Abs(.Comb(Riga).SigmaTotF3(i))
                    Next
                    ' The diagram is rescaled so the peak stress spans bsup/2, with the sign taken
                    ' from MEdtot. Example: bsup 0.6, SigmaTot 250, Adim 220 gives 0.264 px per
                    ' unit, so the peak draws 66 px.
                    AdimTension = .bsup / 2 / SigmaTot * Adim * IIf(.VerComb(Riga).MEdtot > 0, 1, -1)
                    Dim Pt1t, Pt2t, Pt3t, Pt4t As Point
                    ' Each band is a trapezoid with stress varying linearly with depth. For the
                    ' bottom flange, SigmaTotF3(1) is at its top and (0) at its bottom. The depths
                    ' are built from tsup + hwt + tinf, so they line up with the drawn flange only
                    ' when that sum equals hmet.
                    Pt1t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(1) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    Pt3t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(0) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                    Pt4t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                    g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                    g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    'tensioni anima inferiore zpl>=zabfmax e <=zatfmin sup<0 or >.hcls
                    Pt1t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(3) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    Pt3t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(1) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    Pt4t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                    g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    'tensioni piattabanda superiore zpl>=zatfmin and <zatfmax sup=0 o =.hcls
                    Pt1t = New Point(Xpl + xTesto,
                            (.tcls + .hcop) * Adim + xTesto)
                    Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(4) * AdimTension + xTesto,
                            (.tcls + .hcop) * Adim + xTesto)
                    Pt3t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(3) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    Pt4t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                    g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    'solo se presente coppella
                    If .IsCalcCoppella And .bcls > 0 Then
                        ' The coppella band starts at SigmaTotF3(5) at the slab underside. Its
                        ' lower value is extrapolated from the slab's own stress gradient.
                        Pt1t = New Point(Xpl + xTesto,
                                (.tcls) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                                .Comb(Riga).SigmaTotF3(5) * AdimTension + xTesto,
                                (.tcls) * Adim + xTesto)
                        ' SigmaBcsup extends the slab gradient downward by hcop. Example: S8 =
                        ' -10, S5 = -2, hcop 0.05, tcls 0.25 gives -2 - (-8)(0.2) = -0.4.
                        Dim SigmaBcsup As Double =
                            .Comb(Riga).SigmaTotF3(5) - (.Comb(Riga).SigmaTotF3(8) - .Comb(Riga).SigmaTotF3(5)) * .hcop / .tcls
                        Pt3t = New Point(Xpl +
                            SigmaBcsup * AdimTension + xTesto,
                                (.tcls + .hcop) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                (.tcls + .hcop) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    'solo se presente soletta
                    If .bcls > 0 Then
                        ' The slab band goes from SigmaTotF3(8) at the slab top to (5) at its
                        ' underside.
                        Pt1t = New Point(Xpl + xTesto,
                            (0) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                                .Comb(Riga).SigmaTotF3(8) * AdimTension + xTesto,
                            (0) * Adim + xTesto)
                        Pt3t = New Point(Xpl +
                                .Comb(Riga).SigmaTotF3(5) * AdimTension + xTesto,
                            (.tcls) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                            (.tcls) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        ' The reinforcement layers are zero-height lines, as in the block diagram.
                        ' SigmaTotF3(7) is drawn at csup, and (6) at tcls - cinf.
                        Pt1t = New Point(Xpl + xTesto,
                            (.csup - .teqsup / 2 * 0) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaTotF3(7) * AdimTension + xTesto,
                            (.csup - .teqsup / 2 * 0) * Adim + xTesto)
                        Pt3t = New Point(Xpl +
                                .Comb(Riga).SigmaTotF3(7) * AdimTension + xTesto,
                            (.csup + .teqsup / 2 * 0) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                            (.csup + .teqsup / 2 * 0) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        Pt1t = New Point(Xpl + xTesto,
                            (.tcls - .cinf - .teqinf / 2 * 0) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                                .Comb(Riga).SigmaTotF3(6) * AdimTension + xTesto,
                            (.tcls - .cinf - .teqinf / 2 * 0) * Adim + xTesto)
                        Pt3t = New Point(Xpl +
                                .Comb(Riga).SigmaTotF3(6) * AdimTension + xTesto,
                            (.tcls - .cinf + .teqinf / 2 * 0) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                            (.tcls - .cinf + .teqinf / 2 * 0) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    ' Here the axis comes from Comb(Riga).zANel rather than zpl. The line and the
                    ' sign labels are drawn only when the resulting depth is positive, so an axis
                    ' at or above the section top shows nothing.
                    Dim zplPt As Double = .tcls + .hcop + .hmet - .Comb(Riga).zANel
                    Dim Pt1, Pt2 As Point
                    Pt1 = New Point(xTesto,
                                    zplPt * Adim + xTesto)
                    Pt2 = New Point(.bcls * Adim + xTesto,
                                    zplPt * Adim + xTesto)
                    If zplPt > 0 Then
                        g.DrawLine(PenAsse, Pt1, Pt2)
                        Dim SegnoPosizione As String = IIf(AdimTension > 0, "(+)", "(-)")
                        g.DrawString(SegnoPosizione, FontSegni, Brushes.Black,
                                     CSng(xTesto / 2),
                                     CSng(zplPt / 2 * Adim + xTesto))
                        SegnoPosizione = IIf(AdimTension > 0, "(-)", "(+)")
                        g.DrawString(SegnoPosizione, FontSegni, Brushes.Black,
                                     CSng(xTesto / 2),
                                     CSng((zplPt + .hmet + .hcop + .tcls) / 2 * Adim + xTesto))
                    End If
                ElseIf Riga <= 3 And Not .VerComb(Riga).IsSezScaricaFlex And .VerComb(Riga).Classe = 4 Then
                    'disegna diagramma anime ricavato da CalcolaDistribuiteZpl3Sfas
                    Dim Stringa As String = My.Resources.FormOutput_Msg56
                    ' This is used for combinations 0 to 3 with Classe 4 and no IsSezScaricaFlex
                    ' flag. The layout and index mapping match the branch above, but every value
                    ' comes from SigmaEffTotF3.
                    g.DrawString(Stringa, FontForo, Brushes.Black, CSng(PicDiagrammaPL.Width / 2 - Len(Stringa) * FontForo.Size / 2), CSng(yTesto))
                    ' As before, the peak is the largest absolute value among indices 0 to 8.
                    ' All-zero input ends in the Catch for the same reason.
                    Dim SigmaTot As Double = Math.Abs(.Comb(Riga).SigmaEffTotF3(0))
                    For i As Integer = 1 To 8
                        If Math.Abs(.Comb(Riga).SigmaEffTotF3(i)) > SigmaTot Then SigmaTot = Math.Abs(.Comb(Riga).SigmaEffTotF3(i))
                    Next
                    AdimTension = .bsup / 2 / SigmaTot * Adim * IIf(.VerComb(Riga).MEdtot > 0, 1, -1)
                    Dim Pt1t, Pt2t, Pt3t, Pt4t As Point
                    Pt1t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    Pt2t = New Point(
                            Xpl + .Comb(Riga).SigmaEffTotF3(1) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    Pt3t = New Point(
                            Xpl + .Comb(Riga).SigmaEffTotF3(0) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                    Pt4t = New Point(
                            Xpl + xTesto,
                            (.tcls + .hcop + .tsup + .hwt + .tinf) * Adim + xTesto)
                    g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                    g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    'tensioni anima inferiore zpl>=zabfmax e <=zatfmin sup<0 or >.hcls
                    Pt1t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaEffTotF3(3) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    Pt3t = New Point(Xpl +
                            .Comb(Riga).SigmaEffTotF3(1) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    Pt4t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup + .hwt) * Adim + xTesto)
                    g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                    g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    'tensioni piattabanda superiore zpl>=zatfmin and <zatfmax sup=0 o =.hcls
                    Pt1t = New Point(
                            Xpl + xTesto,
                            (.tcls + .hcop) * Adim + xTesto)
                    Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaEffTotF3(4) * AdimTension + xTesto,
                            (.tcls + .hcop) * Adim + xTesto)
                    Pt3t = New Point(Xpl +
                            .Comb(Riga).SigmaEffTotF3(3) * AdimTension + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    Pt4t = New Point(Xpl + xTesto,
                            (.tcls + .hcop + .tsup) * Adim + xTesto)
                    g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                    g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    'solo se presente coppella
                    If .IsCalcCoppella And .bcls > 0 Then
                        Pt1t = New Point(Xpl + xTesto,
                                (.tcls) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                                .Comb(Riga).SigmaEffTotF3(5) * AdimTension + xTesto,
                                (.tcls) * Adim + xTesto)
                        Dim SigmaBcsup As Double =
                            .Comb(Riga).SigmaEffTotF3(5) - (.Comb(Riga).SigmaEffTotF3(8) - .Comb(Riga).SigmaEffTotF3(5)) * .hcop / .tcls
                        Pt3t = New Point(Xpl +
                            SigmaBcsup * AdimTension + xTesto,
                                (.tcls + .hcop) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                                (.tcls + .hcop) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    'solo se presente soletta
                    If .bcls > 0 Then
                        Pt1t = New Point(Xpl + xTesto,
                            (0) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                                .Comb(Riga).SigmaEffTotF3(8) * AdimTension + xTesto,
                            (0) * Adim + xTesto)
                        Pt3t = New Point(Xpl +
                                .Comb(Riga).SigmaEffTotF3(5) * AdimTension + xTesto,
                            (.tcls) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                            (.tcls) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        Pt1t = New Point(Xpl + xTesto,
                            (.csup - .teqsup / 2 * 0) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                            .Comb(Riga).SigmaEffTotF3(7) * AdimTension + xTesto,
                            (.csup - .teqsup / 2 * 0) * Adim + xTesto)
                        Pt3t = New Point(Xpl +
                                .Comb(Riga).SigmaEffTotF3(7) * AdimTension + xTesto,
                            (.csup + .teqsup / 2 * 0) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                            (.csup + .teqsup / 2 * 0) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        Pt1t = New Point(Xpl + xTesto,
                            (.tcls - .cinf - .teqinf / 2 * 0) * Adim + xTesto)
                        Pt2t = New Point(Xpl +
                                .Comb(Riga).SigmaEffTotF3(6) * AdimTension + xTesto,
                            (.tcls - .cinf - .teqinf / 2 * 0) * Adim + xTesto)
                        Pt3t = New Point(Xpl +
                                .Comb(Riga).SigmaEffTotF3(6) * AdimTension + xTesto,
                            (.tcls - .cinf + .teqinf / 2 * 0) * Adim + xTesto)
                        Pt4t = New Point(Xpl + xTesto,
                            (.tcls - .cinf + .teqinf / 2 * 0) * Adim + xTesto)
                        g.DrawPolygon(PenStrut, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(BrushStrut, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    ' The axis depth comes from zANelEff. Unlike the other two branches, the line
                    ' spans bTot instead of bcls, so it is drawn even when there is no slab.
                    Dim zplPt As Double = .tcls + .hcop + .hmet - .Comb(Riga).zANelEff
                    Dim Pt1, Pt2 As Point
                    Pt1 = New Point(xTesto,
                                    zplPt * Adim + xTesto)
                    Pt2 = New Point(bTot * Adim + xTesto,
                                    zplPt * Adim + xTesto)
                    If zplPt > 0 Then
                        g.DrawLine(PenAsse, Pt1, Pt2)
                        Dim SegnoPosizione As String = IIf(AdimTension > 0, "(+)", "(-)")
                        g.DrawString(SegnoPosizione, FontSegni, Brushes.Black,
                                     CSng(xTesto / 2),
                                     CSng(zplPt / 2 * Adim + xTesto))
                        SegnoPosizione = IIf(AdimTension > 0, "(-)", "(+)")
                        g.DrawString(SegnoPosizione, FontSegni, Brushes.Black,
                                     CSng(xTesto / 2),
                                     CSng((zplPt + .hmet + .hcop + .tcls) / 2 * Adim + xTesto))
                    End If
                    ' With one web panel and a positive FiForo, a red rectangle twr wide marks a
                    ' zone of that height. It starts bcsupeff below a start depth: the axis depth
                    ' when AdimTension is positive, otherwise the top of the web.
                    If .NPanel = 1 AndAlso .VerComb(Riga).WebPannel.FiForo > 0 Then
                        Dim zplPt2 As Double
                        zplPt2 = IIf(AdimTension > 0, zplPt,
                                    .tcls + .hcop + .tsup)
                        Pt1t = New Point(
                                (X0 - .twr / 2) * Adim + xTesto,
                               (zplPt2 + .VerComb(Riga).WebPannel.bcsupeff) * Adim + xTesto)
                        Pt2t = New Point(
                                (X0 + .twr / 2) * Adim + xTesto,
                                (zplPt2 + .VerComb(Riga).WebPannel.bcsupeff) * Adim + xTesto)
                        Pt3t = New Point(
                                (X0 + .twr / 2) * Adim + xTesto,
                               (zplPt2 + .VerComb(Riga).WebPannel.bcsupeff + .VerComb(Riga).WebPannel.FiForo) * Adim + xTesto)
                        Pt4t = New Point(
                                (X0 - .twr / 2) * Adim + xTesto,
                               (zplPt2 + .VerComb(Riga).WebPannel.bcsupeff + .VerComb(Riga).WebPannel.FiForo) * Adim + xTesto)
                        ' The mark is rotated about PtO by -alfaw, the same as the web stiffeners,
                        ' so it follows the inclined web.
                        Rotate(PtO, Pt1t, Pt2t, Pt3t, Pt4t, -alfaw)
                        g.DrawPolygon(Penstiff, {Pt1t, Pt2t, Pt3t, Pt4t})
                        g.FillPolygon(Brushstiff, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                    End If
                    ' With two panels, each sub-panel's mark starts either at its own upper edge
                    ' or at the axis depth. Sub-panel 1 uses the top of the web and sub-panel 2
                    ' uses tcls + hcop + h1. The upper edge is used when that sub-panel's Sigmasup
                    ' is negative.
                    If .NPanel = 2 Then
                        If .VerComb(Riga).SubPannel1.FiForo > 0 Then
                            Dim Z0 As Double
                            If .VerComb(Riga).SubPannel1.Sigmasup < 0 Then
                                Z0 = .tcls + .hcop + .tsup
                            Else
                                Z0 = zplPt
                            End If
                            Pt1t = New Point(
                                (X0 - .twr / 2) * Adim + xTesto,
                                   (Z0 + .VerComb(Riga).SubPannel1.bcsupeff) * Adim + xTesto)
                            Pt2t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                                    (Z0 + .VerComb(Riga).SubPannel1.bcsupeff) * Adim + xTesto)
                            Pt3t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                                   (Z0 + .VerComb(Riga).SubPannel1.bcsupeff + .VerComb(Riga).SubPannel1.FiForo) * Adim + xTesto)
                            Pt4t = New Point(
                                    (X0 - .twr / 2) * Adim + xTesto,
                                   (Z0 + .VerComb(Riga).SubPannel1.bcsupeff + .VerComb(Riga).SubPannel1.FiForo) * Adim + xTesto)
                            Rotate(PtO, Pt1t, Pt2t, Pt3t, Pt4t, -alfaw)
                            g.DrawPolygon(Penstiff, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(Brushstiff, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                        If .VerComb(Riga).SubPannel2.FiForo > 0 Then
                            Dim Z0 As Double
                            If .VerComb(Riga).SubPannel2.Sigmasup < 0 Then
                                Z0 = .tcls + .hcop + .h1
                            Else
                                Z0 = zplPt
                            End If
                            Pt1t = New Point(
                            (X0 - .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel2.bcsupeff) * Adim + xTesto)
                            Pt2t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                                    (Z0 + .VerComb(Riga).SubPannel2.bcsupeff) * Adim + xTesto)
                            Pt3t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel2.bcsupeff + .VerComb(Riga).SubPannel2.FiForo) * Adim + xTesto)
                            Pt4t = New Point(
                                    (X0 - .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel2.bcsupeff + .VerComb(Riga).SubPannel2.FiForo) * Adim + xTesto)
                            Rotate(PtO, Pt1t, Pt2t, Pt3t, Pt4t, -alfaw)
                            g.DrawPolygon(Penstiff, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(Brushstiff, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                    End If
                    ' Three panels follow the same rule, with sub-panel 3 measured from tcls +
                    ' hcop + h2. Each mark is drawn only when its FiForo is positive.
                    If .NPanel = 3 Then
                        If .VerComb(Riga).SubPannel1.FiForo > 0 Then
                            Dim Z0 As Double
                            If .VerComb(Riga).SubPannel1.Sigmasup < 0 Then
                                Z0 = .tcls + .hcop + .tsup
                            Else
                                Z0 = zplPt
                            End If
                            Pt1t = New Point(
                                (X0 - .twr / 2) * Adim + xTesto,
                       (Z0 + .VerComb(Riga).SubPannel1.bcsupeff) * Adim + xTesto)
                            Pt2t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                                    (Z0 + .VerComb(Riga).SubPannel1.bcsupeff) * Adim + xTesto)
                            Pt3t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel1.bcsupeff + .VerComb(Riga).SubPannel1.FiForo) * Adim + xTesto)
                            Pt4t = New Point(
                                    (X0 - .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel1.bcsupeff + .VerComb(Riga).SubPannel1.FiForo) * Adim + xTesto)
                            Rotate(PtO, Pt1t, Pt2t, Pt3t, Pt4t, -alfaw)
                            g.DrawPolygon(Penstiff, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(Brushstiff, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                        If .VerComb(Riga).SubPannel2.FiForo > 0 Then
                            Dim Z0 As Double
                            If .VerComb(Riga).SubPannel2.Sigmasup < 0 Then
                                Z0 = .tcls + .hcop + .h1
                            Else
                                Z0 = zplPt
                            End If
                            Pt1t = New Point(
                                (X0 - .twr / 2) * Adim + xTesto,
                       (Z0 + .VerComb(Riga).SubPannel2.bcsupeff) * Adim + xTesto)
                            Pt2t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                                    (Z0 + .VerComb(Riga).SubPannel2.bcsupeff) * Adim + xTesto)
                            Pt3t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel2.bcsupeff + .VerComb(Riga).SubPannel2.FiForo) * Adim + xTesto)
                            Pt4t = New Point(
                                    (X0 - .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel2.bcsupeff + .VerComb(Riga).SubPannel2.FiForo) * Adim + xTesto)
                            Rotate(PtO, Pt1t, Pt2t, Pt3t, Pt4t, -alfaw)
                            g.DrawPolygon(Penstiff, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(Brushstiff, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                        If .VerComb(Riga).SubPannel3.FiForo > 0 Then
                            Dim Z0 As Double
                            If .VerComb(Riga).SubPannel3.Sigmasup < 0 Then
                                Z0 = .tcls + .hcop + .h2
                            Else
                                Z0 = zplPt
                            End If
                            Pt1t = New Point(
                                (X0 - .twr / 2) * Adim + xTesto,
                       (Z0 + .VerComb(Riga).SubPannel3.bcsupeff) * Adim + xTesto)
                            Pt2t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                                    (Z0 + .VerComb(Riga).SubPannel3.bcsupeff) * Adim + xTesto)
                            Pt3t = New Point(
                                    (X0 + .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel3.bcsupeff + .VerComb(Riga).SubPannel3.FiForo) * Adim + xTesto)
                            Pt4t = New Point(
                                    (X0 - .twr / 2) * Adim + xTesto,
                               (Z0 + .VerComb(Riga).SubPannel3.bcsupeff + .VerComb(Riga).SubPannel3.FiForo) * Adim + xTesto)
                            Rotate(PtO, Pt1t, Pt2t, Pt3t, Pt4t, -alfaw)
                            g.DrawPolygon(Penstiff, {Pt1t, Pt2t, Pt3t, Pt4t})
                            g.FillPolygon(Brushstiff, {Pt1t, Pt2t, Pt3t, Pt4t}, fillmode1)
                        End If
                    End If
                    ' For a Classe 4 unstiffened outstand, a red strip fills the part between
                    ' b·rho and b from the web axis. Example: b 0.30, rho 0.8 marks the outer
                    ' 0.06. The bottom strips carry the same hwt·tan(alfaw) shift as the bottom
                    ' flange.
                    If .VerComb(Riga).ClasseBfSX = 4 And .BottomFlangeSX.IsNoStiffened Then
                        Dim binf As Double = .VerComb(Riga).BottomFlangeSX.b * .VerComb(Riga).BottomFlangeSX.rho
                        Pt1p = New Point((X0 - .BottomFlangeSX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                        Pt2p = New Point((X0 - binf + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                        Pt3p = New Point((X0 - binf + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet) * Adim + xTesto)
                        Pt4p = New Point((X0 - .BottomFlangeSX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet) * Adim + xTesto)
                        g.DrawPolygon(Penstiff, {Pt1p, Pt2p, Pt3p, Pt4p})
                        g.FillPolygon(Brushstiff, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                    End If
                    ' This is the mirror strip on the right bottom outstand, drawn when ClasseBfDX
                    ' is 4 and that outstand is unstiffened.
                    If .VerComb(Riga).ClasseBfDX = 4 And .BottomFlangeDX.IsNoStiffened Then
                        Dim binf As Double = .VerComb(Riga).BottomFlangeDX.b * .VerComb(Riga).BottomFlangeDX.rho
                        Pt1p = New Point((X0 + .BottomFlangeDX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                        Pt2p = New Point((X0 + binf + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet - .tinf) * Adim + xTesto)
                        Pt3p = New Point((X0 + binf + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet) * Adim + xTesto)
                        Pt4p = New Point((X0 + .BottomFlangeDX.b + .hwt * Math.Tan(alfaw)) * Adim + xTesto,
                                         (.tcls + .hcop + .hmet) * Adim + xTesto)
                        g.DrawPolygon(Penstiff, {Pt1p, Pt2p, Pt3p, Pt4p})
                        g.FillPolygon(Brushstiff, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                    End If
                    ' The same strips are drawn on the top-flange outstands, between depths tcls +
                    ' hcop and tcls + hcop + tsup, with no web shift.
                    If .VerComb(Riga).ClasseTfSX = 4 And .TopFlangeSX.IsNoStiffened Then
                        Dim bsup As Double = .VerComb(Riga).TopFlangeSX.b * .VerComb(Riga).TopFlangeSX.rho
                        Pt1p = New Point((X0 - .TopFlangeSX.b) * Adim + xTesto,
                                         (.tcls + .hcop) * Adim + xTesto)
                        Pt2p = New Point((X0 - bsup) * Adim + xTesto,
                                         (.tcls + .hcop) * Adim + xTesto)
                        Pt3p = New Point((X0 - bsup) * Adim + xTesto,
                                         (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt4p = New Point((X0 - .TopFlangeSX.b) * Adim + xTesto,
                                         (.tcls + .hcop + .tsup) * Adim + xTesto)
                        g.DrawPolygon(Penstiff, {Pt1p, Pt2p, Pt3p, Pt4p})
                        g.FillPolygon(Brushstiff, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                    End If
                    If .VerComb(Riga).ClasseTfDX = 4 And .TopFlangeDX.IsNoStiffened Then
                        Dim bsup As Double = .VerComb(Riga).TopFlangeDX.b * .VerComb(Riga).TopFlangeDX.rho
                        Pt1p = New Point((X0 + .TopFlangeDX.b) * Adim + xTesto,
                                         (.tcls + .hcop) * Adim + xTesto)
                        Pt2p = New Point((X0 + bsup) * Adim + xTesto,
                                         (.tcls + .hcop) * Adim + xTesto)
                        Pt3p = New Point((X0 + bsup) * Adim + xTesto,
                                         (.tcls + .hcop + .tsup) * Adim + xTesto)
                        Pt4p = New Point((X0 + .TopFlangeDX.b) * Adim + xTesto,
                                         (.tcls + .hcop + .tsup) * Adim + xTesto)
                        g.DrawPolygon(Penstiff, {Pt1p, Pt2p, Pt3p, Pt4p})
                        g.FillPolygon(Brushstiff, {Pt1p, Pt2p, Pt3p, Pt4p}, fillmode1)
                    End If
                End If
            End With
        Catch
            ' Any failure anywhere above, including a bad parent form, an index outside VerComb or
            ' Comb, or an overflowing coordinate, is reduced to this single message box.
            MsgBox(My.Resources.FormOutput_Msg122, MsgBoxStyle.Critical, NomeApp)
        End Try
    End Sub
#End Region

End Class
