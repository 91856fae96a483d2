' Draws the stiffeners of a flange panel and fills in the stud (shear connector) check panel of
' the output form. DrawStiffnersFlange turns CPannelliFlange model sizes into pixel points using
' the scale Kscala and the margin bordo. Stiffeners step along x with the sign SgnIncrX and their
' depth runs along y with SgnIncrY, so the caller picks the quadrant they are drawn into.
' AggiornaVerificaPioli reads the selected combination from ListComb and the selected section from
' LstSezioni. It takes stage data, stud material and concrete values from the FormPrincipale MDI
' parent, then writes the resistance labels, a pass/fail verdict and a per-stage shear flow table.
Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws each stiffener as a set of filled quadrilaterals, one plate per polygon, with Draw,
    ''' Penna and Riemp. Every model coordinate c becomes a pixel as CInt(c * Kscala + bordo), so
    ''' rounding to whole pixels happens only at the end. Offsets along the panel are multiplied by
    ''' SgnIncrX and depths by SgnIncrY. Plate thicknesses added as ±t/2 are not multiplied by a
    ''' sign, so each plate stays centred on its axis whichever way the panel runs.
    ''' </summary>
    Private Sub DrawStiffnersFlange(ByVal Flange As CPannelliFlange, ByVal SgnIncrX As Double, ByVal SgnIncrY As Double, ByVal Xrif As Double, ByVal Yrif As Double, ByVal Draw As Graphics, ByVal Penna As Pen, ByVal Riemp As SolidBrush, ByVal RiempMd As Drawing2D.FillMode, ByVal Kscala As Double, ByVal bordo As Double)
		Dim PtDraw1 As Point
		Dim PtDraw2 As Point
		Dim PtDraw3 As Point
		Dim PtDraw4 As Point

		' The first stiffener axis sits this far from Xrif. An outstand flange uses bVI as that
		' edge distance and an internal panel uses bV. Every later stiffener is a whole number of
		' pitches beyond it.
		Dim ExtremeOut As Double
		If Flange.IsOutstand Then
			ExtremeOut = Flange.bVI
		Else
			ExtremeOut = Flange.bV
		End If

		Dim Nstiff As Integer
		Dim BstiffNhalf As Boolean

		' A fractional stiffener count is rounded up, and the last stiffener is flagged to be
		' drawn as a half. If IsHhalf accepts 2.5, Int gives 2, so three stiffeners are drawn (j =
		' 0, 1, 2) and j = 2 is the half one.
		If IsHhalf(Flange.Nstiff) Then
			Nstiff = CInt(Int(Flange.Nstiff) + 1)
			BstiffNhalf = True
		Else
			Nstiff = CInt(Flange.Nstiff)
			BstiffNhalf = False
		End If

		' A V-shaped (trapezoidal) stiffener repeats at pitch bI + bII. Each one is drawn as a
		' left web, a right web and a bottom plate. Only the left web is drawn for the half
		' stiffener.
		If Flange.IsVshaped Then
			For j As Integer = 0 To Nstiff - 1
				' Alfa is the web slope from the vertical: each web closes in by (bII - bIV)/2
				' over the depth bIII. With bII = 300, bIV = 100 and bIII = 200, tan(Alfa) = 0.5,
				' so each web shifts 100 and the bottom is 100 wide, equal to bIV.
				Dim Alfa As Double = Math.Atan((Flange.bII - Flange.bIV) / 2 / Flange.bIII)
				Dim iDelta As Double = Flange.bI + Flange.bII
				' Left web: the top edge is at the panel line Yrif and starts at the stiffener's
				' left axis. It shifts inward by tan(Alfa) times the depth, reaching bIII - tslIII
				' on its inner face and bIII on its outer face, so it meets the bottom plate.
				PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.tpslIII / 2) * Kscala + bordo), CInt(Yrif * Kscala + bordo))
				PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.tpslIII / 2) * Kscala + bordo), CInt(Yrif * Kscala + bordo))
				PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.tpslIII / 2 + SgnIncrX * (Flange.bIII - Flange.tslIII) * Math.Tan(Alfa)) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIII) * Kscala + bordo))
				PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.tpslIII / 2 + SgnIncrX * (Flange.bIII) * Math.Tan(Alfa)) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII) * Kscala + bordo))
				Draw.DrawPolygon(Penna, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4})
				Draw.FillPolygon(Riemp, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4}, RiempMd)


				' The right web starts bII further along and slopes back the other way (minus
				' tan(Alfa)). It is left out for the half stiffener on the last iteration, whose
				' cut edge is drawn by the bottom plate branch below.
				If Not (BstiffNhalf And j = Nstiff - 1) Then
					PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII + Flange.tpslIII / 2) * Kscala + bordo), CInt(Yrif * Kscala + bordo))
					PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII - Flange.tpslIII / 2) * Kscala + bordo), CInt(Yrif * Kscala + bordo))
					PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII - Flange.tpslIII / 2 - SgnIncrX * (Flange.bIII - Flange.tslIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIII) * Kscala + bordo))
					PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII + Flange.tpslIII / 2 - SgnIncrX * (Flange.bIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII) * Kscala + bordo))
					Draw.DrawPolygon(Penna, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4})
					Draw.FillPolygon(Riemp, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4}, RiempMd)
				End If

				' Bottom plate of thickness tslIII between the two inclined webs, running from the
				' inner corner of the left web to the inner corner of the right web. The lower
				' edge spans the outer corners at depth bIII.
				If Not (BstiffNhalf And j = Nstiff - 1) Then
					PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.tpslIII / 2 + SgnIncrX * (Flange.bIII - Flange.tslIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIII) * Kscala + bordo))
					PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII - Flange.tpslIII / 2 - SgnIncrX * (Flange.bIII - Flange.tslIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIII) * Kscala + bordo))
					PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII + Flange.tpslIII / 2 - SgnIncrX * (Flange.bIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII) * Kscala + bordo))
					PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.tpslIII / 2 + SgnIncrX * (Flange.bIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII) * Kscala + bordo))
					Draw.DrawPolygon(Penna, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4})
					Draw.FillPolygon(Riemp, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4}, RiempMd)
				Else
					' Half stiffener: the bottom plate stops at bII/2 from the left axis, the
					' centre line of the trapezoid, so the drawing shows only the half that
					' belongs to this panel.
					PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.tpslIII / 2 + SgnIncrX * (Flange.bIII - Flange.tslIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIII) * Kscala + bordo))
					PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII / 2) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIII) * Kscala + bordo))
					PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + SgnIncrX * Flange.bII / 2) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII) * Kscala + bordo))
					PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.tpslIII / 2 + SgnIncrX * (Flange.bIII) * Math.Tan(Alfa)) * Kscala + bordo),
										CInt((Yrif + SgnIncrY * Flange.bIII) * Kscala + bordo))
					Draw.DrawPolygon(Penna, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4})
					Draw.FillPolygon(Riemp, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4}, RiempMd)
				End If

			Next
		Else
			For j As Integer = 0 To Nstiff - 1

				' Open (flat, T or L) stiffeners repeat at pitch bI alone, because they have no
				' second web width to add.
				Dim iDelta As Double = Flange.bI

				' Web rectangle tslIII wide, centred on the stiffener axis. It runs from the panel
				' line down to bIII - tslIV, where the stiffener flange polygon starts.
				PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.tslIII / 2) * Kscala + bordo), CInt(Yrif * Kscala + bordo))
				PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.tslIII / 2) * Kscala + bordo), CInt(Yrif * Kscala + bordo))
				PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.tslIII / 2) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIV) * Kscala + bordo))
				PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.tslIII / 2) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIV) * Kscala + bordo))

				Draw.DrawPolygon(Penna, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4})
				Draw.FillPolygon(Riemp, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4}, RiempMd)

				' A T-shaped flange of width bIV is centred on the web axis. Any other open shape
				' gets a flange that starts at the axis and extends bIV toward increasing x. Both
				' span y from bIII - tslIV to bIII + tslIV.
				If Flange.IsTshaped Then
					PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.bIV / 2) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIV) * Kscala + bordo))
					PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.bIV / 2) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIV) * Kscala + bordo))
					PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.bIV / 2) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII + SgnIncrY * Flange.tslIV) * Kscala + bordo))
					PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut - Flange.bIV / 2) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII + SgnIncrY * Flange.tslIV) * Kscala + bordo))
				Else
					PtDraw1 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIV) * Kscala + bordo))
					PtDraw2 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.bIV) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII - SgnIncrY * Flange.tslIV) * Kscala + bordo))
					PtDraw3 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut + Flange.bIV) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII + SgnIncrY * Flange.tslIV) * Kscala + bordo))
					PtDraw4 = New Point(CInt((Xrif + SgnIncrX * iDelta * j + SgnIncrX * ExtremeOut) * Kscala + bordo), CInt((Yrif + SgnIncrY * Flange.bIII + SgnIncrY * Flange.tslIV) * Kscala + bordo))
				End If

				Draw.DrawPolygon(Penna, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4})
				Draw.FillPolygon(Riemp, New Point() {PtDraw1, PtDraw2, PtDraw3, PtDraw4}, RiempMd)

			Next
		End If

	End Sub

	''' <summary>
	''' Refreshes the stud check panel for the current list selections and does nothing while either
	''' list has no selection. Combinations 0–3 are checked at ULS (SLU) and 4–7 at SLS (SLE). The
	''' demand is the absolute value of vLEdTot4 from the stage 3b section, compared with a capacity
	''' per unit length built from PRd and the stud count per metre.
	''' </summary>
	Private Sub AggiornaVerificaPioli()

		'--------------------------------------
		' Verifica Sezione di Fase3 combinazione
		'--------------------------------------
		Dim idRow As Integer = ListComb.SelectedIndex
		Dim idSez As Integer = LstSezioni.SelectedIndex
		' SelectedIndex is -1 when nothing is selected, so both indices must be valid before
		' SezioneF3b and VerComb are indexed.
		If idRow > -1 And idSez > -1 Then
			Dim Sez As CSezioneFase = CType(MdiParent, FormPrincipale).SezioneF3b(idSez)
			' AndAlso makes the check stop early: VerComb(idRow) is only read once idRow is known
			' to be below 8. A section marked IsSezScaricaShear, or one with no slab width (bcls ≤
			' 0), goes to the Else branch and clears the panel.
			If (idRow > -1 And idRow < 8 And idSez > -1) AndAlso Not Sez.VerComb(idRow).IsSezScaricaShear AndAlso Sez.bcls > 0 Then
                'Coeffficente di sicurezza nella resistenza dei pioli
                Dim GammavP As Double = CType(MdiParent, FormPrincipale).FerroPioli.Gammav
                Dim Ks As Double = CType(MdiParent, FormPrincipale).FerroPioli.ks

                GrbPioliResistenza.Visible = True
                TblLayoutPrd12.Visible = True
                TblLayautFlussi.Visible = True
                DGVFlussoEl.Visible = True

                LblDpioli.Text = "d= " & Sez.dPioli & " mm"
                LblHpioli.Text = "h= " & Sez.hPioli & " mm"

                LblAlfaPioli.Text = My.Resources.FormOutput_Msg121 & " " & Math.Round(Sez.alfaPioli, 2)
                LblFckPioli.Text = "fck= " & CType(MdiParent, FormPrincipale).Perm.fck & " N/mm^2"
                LblEcmPioli.Text = "Ecm= " & Math.Round(CType(MdiParent, FormPrincipale).Perm.Ecm, 0) & " N/mm^2"
                LblGammavpioli.Text = "Gammav= " & GammavP
                LblKs.Text = "Ks= " & Ks
                LblfuPioli.Text = "fu= " & CType(MdiParent, FormPrincipale).FerroPioli.fu & " N/mm^2"
                ' Design resistances for display are the characteristic values PRk1 and PRk2
                ' divided by the stud partial factor Gammav and rounded to whole newtons.
                LblPRd1.Text = "= " & Math.Round(Sez.PRk1 / GammavP, 0) & " N"
                LblPRd2.Text = "= " & Math.Round(Sez.PRk2 / GammavP, 0) & " N"
                LblNpioli.Text = "n = " & Sez.NPioliMetro & My.Resources.FormOutput_Msg102

                ' Capacities per unit length: PRd (N per stud) times studs per metre, divided by
                ' 1000, gives N/mm. For PRd = 80000 and 10 studs per metre, ULS =
                ' 1.1·80000·10/1000 = 880 N/mm and SLS = Ks·800 N/mm.
                Dim tmpPRdSLU As Double = 1.1 * Sez.PRd * Sez.NPioliMetro / 1000
                Dim tmpPRdSLE As Double = Ks * Sez.PRd * Sez.NPioliMetro / 1000
                Dim tmpPRk As Double = Sez.PRk / GammavP
                LblVLEd.Text = "= " & Math.Round(Math.Abs(Sez.VerComb(idRow).vLEdTot4), 0)
                ' Indices 0–3 make up the ULS set and are compared with the 1.1-factored capacity.
                ' Higher indices use the Ks-reduced serviceability capacity.
                If (idRow <= 3) Then
                    'Massimo valore di taglio allo SLU agente sui pioli
                    'Controllo per SLU delle Combinazioni verse i 3 (0,1,2,3 è la sola terna)
                    Dim isSLU As Boolean = (Math.Abs(Sez.VerComb(idRow).vLEdTot4) <= tmpPRdSLU)
                    Dim TmpRapporto As Double = Math.Abs(Sez.VerComb(idRow).vLEdTot4) / tmpPRdSLU
                    LblCheckFlussoEl.Text = CType(IIf(isSLU, " < ",
                                                      " > "), String)
                    LblNPrd.Text = "= " & Math.Round(tmpPRdSLU, 0) & " N/mm"
                    LblPioliSluOk.Text = CType(IIf(isSLU, My.Resources.FormOutput_Msg57,
                                                   My.Resources.FormOutput_Msg58), String)

                    ' 0.9090909… is 1/1.1, so the orange band covers demands between the
                    ' unfactored PRd·n/1000 and the 1.1-factored ULS capacity. With 880 N/mm, up
                    ' to 800 shows green, 800–880 orange and above 880 red.
                    If TmpRapporto > 0.9090909090909091 And TmpRapporto <= 1 Then
                        LblPioliSluOk.ForeColor = Color.Orange
                    ElseIf TmpRapporto <= 0.9090909090909091 Then
                        LblPioliSluOk.ForeColor = Color.Green
                    Else
                        LblPioliSluOk.ForeColor = Color.Red
                    End If

                    'SM: adotto immagini auto-esplicative
                    PicnPrd.Image = Image.FromFile(CType(MdiParent, FormPrincipale).RefAppPath & "/Bmp/vLRdSLU.jpg")
                Else
                    'Massimo valore di taglio allo SLE agente sui pioli
                    Dim isSLE As Boolean = (Math.Abs(Sez.VerComb(idRow).vLEdTot4) <= tmpPRdSLE)
                    LblCheckFlussoEl.Text = CType(IIf(isSLE, " < ",
                                                      " > "), String)
                    LblNPrd.Text = "= " & Math.Round(tmpPRdSLE, 0) & " N/mm"
                    LblPioliSluOk.Text = CType(IIf(isSLE, My.Resources.FormOutput_Msg57,
                                                   My.Resources.FormOutput_Msg58), String)
                    ' At SLS there is no intermediate band: the verdict colour is only green or
                    ' red.
                    LblPioliSluOk.ForeColor = CType(IIf(isSLE, Color.Green,
                                                        Color.Red), Color)
                    'SM: adotto immagini auto-esplicative
                    PicnPrd.Image = Image.FromFile(CType(MdiParent, FormPrincipale).RefAppPath & "/Bmp/vLRdSLS.jpg")
                End If
                'Flusso di taglio lungo il piolo
                DGVFlussoEl.Rows.Clear()
                ' The table gets six rows: the stages 2a, 2b, 2c, 3a and 3b, then a total. Column
                ' 1 holds shear V, column 2 the first moment Ssy(4), column 3 the inertia Jy and
                ' column 4 the resulting flow vLEd4.
                For i As Integer = 0 To 5
                    DGVFlussoEl.Rows.Add()
                Next
                DGVFlussoEl.Item(0, 0).Value = "2a"
                DGVFlussoEl.Item(0, 1).Value = "2b"
                DGVFlussoEl.Item(0, 2).Value = "2c"
                DGVFlussoEl.Item(0, 3).Value = "3a"
                DGVFlussoEl.Item(0, 4).Value = "3b"
                DGVFlussoEl.Item(0, 5).Value = "Tot"

                ' Effective (reduced) Ssy and Jy are shown when a ULS combination has a class 4
                ' section or ULS shear lag, or an SLS combination has SLS shear lag. Otherwise the
                ' gross section values are shown. The same test is repeated for each stage row.
                Dim ClasseSez As Integer = Sez.VerComb(idRow).Classe
                DGVFlussoEl.Item(1, 0).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2a(idSez).Comb(idRow).V), 3)
                If (((idRow <= 3) And ((ClasseSez = 4) Or (Sez.IsShearLag_SLU))) Or
                        ((idRow > 3) And (Sez.IsShearLag_SLE))) Then
                    DGVFlussoEl.Item(2, 0).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2a(idSez).Comb(idRow).SsyEff(4)), 3)
                    DGVFlussoEl.Item(3, 0).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2a(idSez).Comb(idRow).Jyeff), 3)
                Else
                    DGVFlussoEl.Item(2, 0).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2a(idSez).Ssy(4)), 3)
                    DGVFlussoEl.Item(3, 0).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2a(idSez).Jy), 3)
                End If
                DGVFlussoEl.Item(4, 0).Value = Math.Round(CType(MdiParent, FormPrincipale).SezioneF2a(idSez).Comb(idRow).vLEd4, 1)

                DGVFlussoEl.Item(1, 1).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2b(idSez).Comb(idRow).V), 3)
                If (((idRow <= 3) And ((ClasseSez = 4) Or (Sez.IsShearLag_SLU))) Or
                        ((idRow > 3) And (Sez.IsShearLag_SLE))) Then
                    DGVFlussoEl.Item(2, 1).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2b(idSez).Comb(idRow).SsyEff(4)), 3)
                    DGVFlussoEl.Item(3, 1).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2b(idSez).Comb(idRow).Jyeff), 3)
                Else
                    DGVFlussoEl.Item(2, 1).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2b(idSez).Ssy(4)), 3)
                    DGVFlussoEl.Item(3, 1).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2b(idSez).Jy), 3)
                End If
                DGVFlussoEl.Item(4, 1).Value = Math.Round(CType(MdiParent, FormPrincipale).SezioneF2b(idSez).Comb(idRow).vLEd4, 1)

                DGVFlussoEl.Item(1, 2).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2c(idSez).Comb(idRow).V), 3)
                If (((idRow <= 3) And ((ClasseSez = 4) Or (Sez.IsShearLag_SLU))) Or
                        ((idRow > 3) And (Sez.IsShearLag_SLE))) Then
                    DGVFlussoEl.Item(2, 2).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2c(idSez).Comb(idRow).SsyEff(4)), 3)
                    DGVFlussoEl.Item(3, 2).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2c(idSez).Comb(idRow).Jyeff), 3)
                Else
                    DGVFlussoEl.Item(2, 2).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2c(idSez).Ssy(4)), 3)
                    DGVFlussoEl.Item(3, 2).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF2c(idSez).Jy), 3)
                End If
                DGVFlussoEl.Item(4, 2).Value = Math.Round(CType(MdiParent, FormPrincipale).SezioneF2c(idSez).Comb(idRow).vLEd4, 1)

                DGVFlussoEl.Item(1, 3).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3a(idSez).Comb(idRow).V), 3)
                If (((idRow <= 3) And ((ClasseSez = 4) Or (Sez.IsShearLag_SLU))) Or
                        ((idRow > 3) And (Sez.IsShearLag_SLE))) Then
                    DGVFlussoEl.Item(2, 3).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3a(idSez).Comb(idRow).SsyEff(4)), 3)
                    DGVFlussoEl.Item(3, 3).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3a(idSez).Comb(idRow).Jyeff), 3)
                Else
                    DGVFlussoEl.Item(2, 3).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3a(idSez).Ssy(4)), 3)
                    DGVFlussoEl.Item(3, 3).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3a(idSez).Jy), 3)
                End If
                DGVFlussoEl.Item(4, 3).Value = Math.Round(CType(MdiParent, FormPrincipale).SezioneF3a(idSez).Comb(idRow).vLEd4, 1)

                DGVFlussoEl.Item(1, 4).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3b(idSez).Comb(idRow).V), 3)
                If (((idRow <= 3) And ((ClasseSez = 4) Or (Sez.IsShearLag_SLU))) Or
                        ((idRow > 3) And (Sez.IsShearLag_SLE))) Then
                    DGVFlussoEl.Item(2, 4).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3b(idSez).Comb(idRow).SsyEff(4)), 3)
                    DGVFlussoEl.Item(3, 4).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3b(idSez).Comb(idRow).Jyeff), 3)
                Else
                    DGVFlussoEl.Item(2, 4).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3b(idSez).Ssy(4)), 3)
                    DGVFlussoEl.Item(3, 4).Value = EngFmt((CType(MdiParent, FormPrincipale).SezioneF3b(idSez).Jy), 3)
                End If
                DGVFlussoEl.Item(4, 4).Value = Math.Round(CType(MdiParent, FormPrincipale).SezioneF3b(idSez).Comb(idRow).vLEd4, 1)

                ' The total row shows the signed stage 3b summed flow, while the verdict above
                ' compares its absolute value.
                DGVFlussoEl.Item(4, 5).Value = Math.Round(Sez.VerComb(idRow).vLEdTot4, 1)
            Else
                'La larghezza efficace dalla soletta è nulla - Non ha senso calcolare flussi-elementari e verifica chiodi etc
                LblKs.Text = ""
                ' Blanking every text label keeps values from an earlier selection off screen.
                ' Only the flow tables and the PRd layout are hidden here; the GrbPioliResistenza
                ' group stays as it was.
                LblVLEd.Text = ""
                LblGammavpioli.Text = ""
                LblCheckFlussoEl.Text = ""
                LblNPrd.Text = ""
                LblPioliSluOk.Text = ""
                LblDpioli.Text = ""
                LblHpioli.Text = ""
                LblAlfaPioli.Text = ""
                LblFckPioli.Text = ""
                LblEcmPioli.Text = ""
                LblNpioli.Text = ""
                LblfuPioli.Text = ""

                TblLayautFlussi.Visible = False
                DGVFlussoEl.Visible = False
                TblLayoutPrd12.Visible = False
            End If
            ' Clears the local reference to the section fetched from FormPrincipale.
            Sez = Nothing
        End If
    End Sub

End Class
