' Computes allowed reinforcement stresses from two crack-width tables by linear interpolation,
' copies section and flange-panel data into existing objects, and manages the connection lists
' that link sections by name. ClonaCSezioneFase uses ClonaCPannelliFlange for its four flange
' panels and then rebuilds its result and verification lists according to the phase name. The
' connection helpers work on four parallel lists (top flange, web, bottom flange, report options)
' that are aligned by index, and only the top-flange list's section names decide which entries are
' picked. DeleteConnectionsDefinedByConcio uses GetConnectListDefinedByConcio to find every
' connection touching a concio in FormPrincipale's lists and, after the user confirms, removes it
' from all four.
Partial Friend Module Service

    ''' <summary>
    ''' Picks the table row whose Wcost equals wk, finds the Fistar interval in that row and
    ''' interpolates the matching aFist stresses. Invalid input returns 0. The function and
    ''' sigmaAmmMax have no declared type, so the caller gets an Object holding either a Double or
    ''' the Integer 0.
    ''' </summary>
    Public Function SigmaAmmFessTab71(ByVal Fistar As Double, ByVal wk As Double)

        Dim sigmaAmmMax

        Dim IsSigmaValid As Boolean = True
        ' wk is compared for exact equality with the literals, so computed values must match them
        ' bit for bit; for example 0.1 + 0.2 gives 0.30000000000000004 and is rejected.
        If wk <> 0.2# And wk <> 0.3# And wk <> 0.4# Then IsSigmaValid = False
        ' Each accepted Fistar range spans the first and last meaningful entries of its aSig row,
        ' which guarantees that the search below finds an interval or the end value.
        If wk = 0.4# AndAlso (Fistar > 40 Or Fistar < 6) Then IsSigmaValid = False
        If wk = 0.3# AndAlso (Fistar > 32 Or Fistar < 5) Then IsSigmaValid = False
        If wk = 0.2# AndAlso (Fistar > 25 Or Fistar < 4) Then IsSigmaValid = False

        ' aFist holds the stresses shared by all three rows. aSig(i, k) is the Fistar at which row
        ' i reaches stress aFist(k). Rows descend, so the stress rises as Fistar falls.
        Dim aFist(7) As Double
        Dim aSig(2, 7) As Double
        Dim Wcost(2) As Double

        aFist(0) = 160
        aFist(1) = 200
        aFist(2) = 240
        aFist(3) = 280
        aFist(4) = 320
        aFist(5) = 360
        aFist(6) = 400
        aFist(7) = 450

        'Primo Caso
        Wcost(0) = 0.4#
        aSig(0, 0) = 40
        aSig(0, 1) = 32
        aSig(0, 2) = 20
        aSig(0, 3) = 16
        aSig(0, 4) = 12
        aSig(0, 5) = 10
        aSig(0, 6) = 8
        aSig(0, 7) = 6

        'Secondo Caso
        Wcost(1) = 0.3
        aSig(1, 0) = 32
        aSig(1, 1) = 25
        aSig(1, 2) = 16
        aSig(1, 3) = 12
        aSig(1, 4) = 10
        aSig(1, 5) = 8
        aSig(1, 6) = 6
        aSig(1, 7) = 5

        'Terzo Caso
        Wcost(2) = 0.2#
        aSig(2, 0) = 25
        aSig(2, 1) = 16
        aSig(2, 2) = 12
        aSig(2, 3) = 8
        aSig(2, 4) = 6
        aSig(2, 5) = 5
        aSig(2, 6) = 4
        ' This trailing 0 only serves as the open lower end of the last interval. Validation keeps
        ' Fistar at 4 or more, so the interval (0, 4] is hit only at Fistar = 4, which
        ' interpolates to exactly 400.
        aSig(2, 7) = 0

        If IsSigmaValid Then

            For i As Integer = 0 To 2

                If wk = Wcost(i) Then

                    For ii As Integer = 0 To 6

                        ' Intervals are open below and closed above. For example, wk = 0.3 and
                        ' Fistar = 20 fall in (16, 25] at ii = 1. This gives (240 - 200) / (16 -
                        ' 25) * (20 - 25) + 200 ≈ 222.22.
                        If Fistar <= aSig(i, ii) And Fistar > aSig(i, ii + 1) Then

                            Dim As3 As Double = aSig(i, ii)
                            Dim As4 As Double = aSig(i, ii + 1)
                            Dim Fi3 As Double = aFist(ii)
                            ' This is the straight line through (As3, Fi3) and (As4, aFist(ii +
                            ' 1)), evaluated at Fistar. As4 < As3 always holds, so the divisor is
                            ' never zero.
                            sigmaAmmMax = (aFist(ii + 1) - Fi3) / (As4 - As3) * (Fistar - As3) + Fi3

                            Return sigmaAmmMax
                        End If

                    Next

                    ' The open lower end means the smallest row value never matches an interval,
                    ' so it is handled here. For example, wk = 0.4 with Fistar = 6 returns 450.
                    ' For the 0.2 row this never triggers, because 0 fails validation.
                    If Fistar = aSig(i, 7) Then

                        sigmaAmmMax = aFist(7)
                        ' This leaves the row loop and falls through to the final Return with the
                        ' end-of-table stress.
                        Exit For

                    End If

                End If

            Next

        Else

            sigmaAmmMax = 0

        End If

        Return sigmaAmmMax

    End Function
    ''' <summary>
    ''' Works like SigmaAmmFessTab71 but interpolates on barspac over six stress points from 160 to
    ''' 360. Out-of-range or unlisted wk returns 0.
    ''' </summary>
    Public Function SigmaAmmFessTab72(ByVal barspac As Double, ByVal wk As Double)

        Dim sigmaAmmMax

        Dim IsSigmaValid As Boolean = True
        If wk <> 0.2# And wk <> 0.3# And wk <> 0.4# Then IsSigmaValid = False
        ' The accepted ranges are 100–350 for 0.4 and 50–300 for 0.3. For 0.2 the range is 50–200,
        ' which stops above that row's trailing zeros.
        If wk = 0.4# AndAlso (barspac > 350 Or barspac < 100) Then IsSigmaValid = False
        If wk = 0.3# AndAlso (barspac > 300 Or barspac < 50) Then IsSigmaValid = False
        If wk = 0.2# AndAlso (barspac > 200 Or barspac < 50) Then IsSigmaValid = False

        Dim aFist(5) As Double
        Dim aSig(2, 5) As Double
        Dim Wcost(2) As Double

        aFist(0) = 160
        aFist(1) = 200
        aFist(2) = 240
        aFist(3) = 280
        aFist(4) = 320
        aFist(5) = 360

        'Primo Caso
        Wcost(0) = 0.4
        aSig(0, 0) = 350
        aSig(0, 1) = 300
        aSig(0, 2) = 250
        aSig(0, 3) = 200
        aSig(0, 4) = 150
        aSig(0, 5) = 100

        'Secondo Caso
        Wcost(1) = 0.3#
        aSig(1, 0) = 300
        aSig(1, 1) = 250
        aSig(1, 2) = 200
        aSig(1, 3) = 150
        aSig(1, 4) = 100
        aSig(1, 5) = 50

        'Terzo Caso
        Wcost(2) = 0.2#
        aSig(2, 0) = 200
        aSig(2, 1) = 150
        aSig(2, 2) = 100
        aSig(2, 3) = 50
        aSig(2, 4) = 0
        ' The last two zeros of the 0.2 row are never reached as exact matches. At barspac = 50
        ' the interval (0, 50] at ii = 3 is used, giving 280 with no change (barspac - As3 = 0).
        aSig(2, 5) = 0

        If IsSigmaValid Then

            For i As Integer = 0 To 2

                If wk = Wcost(i) Then

                    ' The loop stops at 4 so that ii + 1 still indexes the last column, 5.
                    For ii As Integer = 0 To 4

                        ' For example, wk = 0.4 and barspac = 275 fall in (250, 300] at ii = 1.
                        ' This gives (240 - 200) / (250 - 300) * (275 - 300) + 200 = 220.
                        If barspac <= aSig(i, ii) And barspac > aSig(i, ii + 1) Then

                            Dim As3 As Double = aSig(i, ii)
                            Dim As4 As Double = aSig(i, ii + 1)
                            Dim Fi3 As Double = aFist(ii)
                            sigmaAmmMax = (aFist(ii + 1) - Fi3) / (As4 - As3) * (barspac - As3) + Fi3

                            Return sigmaAmmMax
                        End If

                    Next

                    ' This handles a spacing equal to the row's lower bound. For example, wk = 0.4
                    ' with barspac = 100, or wk = 0.3 with barspac = 50, returns 360.
                    If barspac = aSig(i, 5) Then

                        sigmaAmmMax = aFist(5)
                        Exit For

                    End If

                End If

            Next

        Else

            sigmaAmmMax = 0

        End If

        Return sigmaAmmMax

    End Function
    ''' <summary>
    ''' Overwrites the fields of an already existing Dest with those of Sorg, so the caller must
    ''' supply both objects. SteelTable goes through DeepClone instead of a direct assignment.
    ''' </summary>
    Public Sub ClonaCPannelliFlange(ByVal Dest As CPannelliFlange, ByVal Sorg As CPannelliFlange, ByVal idSz As Integer)

        Dest.IsInternal = Sorg.IsInternal
        Dest.IsLshaped = Sorg.IsLshaped
        Dest.IsTshaped = Sorg.IsTshaped
        Dest.IsVshaped = Sorg.IsVshaped
        Dest.IsNoStiffened = Sorg.IsNoStiffened
        Dest.Nstiff = Sorg.Nstiff
        Dest.b = Sorg.b
        Dest.bI = Sorg.bI
        Dest.bII = Sorg.bII
        Dest.bIII = Sorg.bIII
        Dest.bIV = Sorg.bIV
        Dest.bVI = Sorg.bVI
        Dest.t = Sorg.t
        Dest.a = Sorg.a
        Dest.tslIII = Sorg.tslIII
        Dest.tslIV = Sorg.tslIV
        Dest.StringaBetaSLE = Sorg.StringaBetaSLE
        Dest.StringabetaSLU = Sorg.StringabetaSLU
        Dest.fy = Sorg.fy
        Dest.Eacc = Sorg.Eacc
        Dest.IsIncludeAreaStiff = Sorg.IsIncludeAreaStiff
        Dest.KsigmaInput = Sorg.KsigmaInput
        Dest.usercTeta = Sorg.usercTeta
        Dest.SteelTable = DeepClone(Sorg.SteelTable)

        ' Each beta string holds either one value or one value per section, joined by SepStr. A
        ' single value applies to every idSz. Otherwise idSz picks the entry, so it must be a
        ' valid index; for example, with three values, idSz = 2 takes the third. The raw strings
        ' were also copied above, so Dest keeps the full list next to the selected value.
        Dim tmpbetaSLU = Split(Sorg.StringabetaSLU, SepStr)
        Dim tmpbetaSLE = Split(Sorg.StringaBetaSLE, SepStr)

        If UBound(tmpbetaSLE) = 0 Then Dest.betaSLE = tmpbetaSLE(0) Else Dest.betaSLE = tmpbetaSLE(idSz)
        If UBound(tmpbetaSLU) = 0 Then Dest.betaSLU = tmpbetaSLU(0) Else Dest.betaSLU = tmpbetaSLU(idSz)

    End Sub
    ''' <summary>
    ''' Fills an existing SezOutput from SezInput. SezOutput's four flange panels and its Comb and
    ''' VerComb lists must already exist, because they are filled, not created. Previous results in
    ''' those lists are discarded.
    ''' </summary>
    Public Sub ClonaCSezioneFase(ByVal SezInput As CSezioneFase, ByVal SezOutput As CSezioneFase)

        SezOutput.IdSez = SezInput.IdSez
        SezOutput.NomeFase = SezInput.NomeFase
        SezOutput.Nome = SezInput.Nome
        SezOutput.X = SezInput.X
        SezOutput.hmet = SezInput.hmet
        SezOutput.binf = SezInput.binf
        SezOutput.tinf = SezInput.tinf
        SezOutput.bsup = SezInput.bsup
        SezOutput.tsup = SezInput.tsup
        SezOutput.twr = SezInput.twr
        SezOutput.hcop = SezInput.hcop
        SezOutput.b1 = SezInput.b1
        SezOutput.IsCalcCoppella = SezInput.IsCalcCoppella
        SezOutput.bcls = SezInput.bcls
        SezOutput.bclsSX = SezInput.bclsSX
        SezOutput.tcls = SezInput.tcls
        SezOutput.csup = SezInput.csup
        SezOutput.cinf = SezInput.cinf
        SezOutput.pbsup = SezInput.pbsup
        SezOutput.pbinf = SezInput.pbinf
        SezOutput.Fisup = SezInput.Fisup
        SezOutput.Fiinf = SezInput.Fiinf
        SezOutput.a = SezInput.a
        SezOutput.IsRigidEndPost = SezInput.IsRigidEndPost
        SezOutput.h1 = SezInput.h1
        SezOutput.h2 = SezInput.h2
        SezOutput.bsldx = SezInput.bsldx
        SezOutput.tbsldx = SezInput.tbsldx
        SezOutput.hsldx = SezInput.hsldx
        SezOutput.thsldx = SezInput.thsldx
        SezOutput.bslsx = SezInput.bslsx
        SezOutput.tbslsx = SezInput.tbslsx
        SezOutput.hslsx = SezInput.hslsx
        SezOutput.thslsx = SezInput.thslsx
        SezOutput.dPioli = SezInput.dPioli
        SezOutput.hPioli = SezInput.hPioli
        SezOutput.NPioliMetro = SezInput.NPioliMetro
        SezOutput.LSelSpl = SezInput.LSelSpl
        SezOutput.FxelSolettaPioli = SezInput.FxelSolettaPioli
        SezOutput.Lambda1Mom = SezInput.Lambda1Mom
        SezOutput.LuceLambda1Mom = SezInput.LuceLambda1Mom
        SezOutput.Lambda1Shear = SezInput.Lambda1Shear
        SezOutput.LuceLambda1Shear = SezInput.LuceLambda1Shear
        SezOutput.IsMidspanxLambda1 = SezInput.IsMidspanxLambda1
        SezOutput.IsSupportxLambda1 = SezInput.IsSupportxLambda1
        SezOutput.IsAlwaysTfCl1 = SezInput.IsAlwaysTfCl1
        SezOutput.alfaw = SezInput.alfaw
        SezOutput.IsTopFlangeDw40 = SezInput.IsTopFlangeDw40
        SezOutput.IsBottomFlangeDw40 = SezInput.IsBottomFlangeDw40
        SezOutput.Cls = SezInput.Cls
        SezOutput.AccCarp = SezInput.AccCarp
        SezOutput.AccArm = SezInput.AccArm
        SezOutput.AccPioli = SezInput.AccPioli

        SezOutput.nE = SezInput.nE
        SezOutput.nG = SezInput.nG
        ' The copied ratios are overridden whenever there is no positive slab width. For example,
        ' bcls = 0 leaves nE = nG = 1.0E+300 whatever the input held.
        If SezInput.bcls <= 0.0# Then
            SezOutput.nE = 1.0E+300
            SezOutput.nG = 1.0E+300
        End If

        ' The section's IdSez is used as idSz, so per-section beta lists are indexed by section
        ' id.
        ClonaCPannelliFlange(SezOutput.TopFlangeSX, SezInput.TopFlangeSX, SezInput.IdSez)
        ClonaCPannelliFlange(SezOutput.TopFlangeDX, SezInput.TopFlangeDX, SezInput.IdSez)
        ClonaCPannelliFlange(SezOutput.BottomFlangeSX, SezInput.BottomFlangeSX, SezInput.IdSez)
        ClonaCPannelliFlange(SezOutput.BottomFlangeDX, SezInput.BottomFlangeDX, SezInput.IdSez)

        ' These overrides must follow the cloning, or the panel values copied by
        ' ClonaCPannelliFlange would replace them. Top panels take tsup, bottom panels take tinf,
        ' and all four take fyabf and Eacc from the section.
        SezOutput.BottomFlangeSX.t = SezInput.tinf
        SezOutput.BottomFlangeSX.a = SezInput.a
        SezOutput.BottomFlangeSX.fy = SezInput.fyabf
        SezOutput.BottomFlangeSX.Eacc = SezInput.Eacc
        SezOutput.BottomFlangeDX.t = SezInput.tinf
        SezOutput.BottomFlangeDX.a = SezInput.a
        SezOutput.BottomFlangeDX.fy = SezInput.fyabf
        SezOutput.BottomFlangeDX.Eacc = SezInput.Eacc
        SezOutput.TopFlangeSX.t = SezInput.tsup
        SezOutput.TopFlangeSX.a = SezInput.a
        SezOutput.TopFlangeSX.fy = SezInput.fyabf
        SezOutput.TopFlangeSX.Eacc = SezInput.Eacc
        SezOutput.TopFlangeDX.t = SezInput.tsup
        SezOutput.TopFlangeDX.a = SezInput.a
        SezOutput.TopFlangeDX.fy = SezInput.fyabf
        SezOutput.TopFlangeDX.Eacc = SezInput.Eacc

        ' Comb is rebuilt with 16 entries in a fixed order: SLU fond, SLS caratt., SLS frequente,
        ' then fatigue. Within each group the entries are Mmax, Mmin, Vmax, Vmin, so index = 4 *
        ' group + position.
        SezOutput.Comb.Clear()
        For i As Integer = 0 To 15
            SezOutput.Comb.Add(New CSollecitazioni)
        Next
        SezOutput.Comb(0).Descrizione = "Sollec. comb SLU fond concomitanti ad Mmax"
        SezOutput.Comb(1).Descrizione = "Sollec. comb SLU fond concomitanti ad Mmin"
        SezOutput.Comb(2).Descrizione = "Sollec. comb SLU fond concomitanti a Vmax"
        SezOutput.Comb(3).Descrizione = "Sollec. comb SLU fond concomitanti a Vmin"
        SezOutput.Comb(4).Descrizione = "Sollec. comb SLS caratt. concomitanti ad Mmax"
        SezOutput.Comb(5).Descrizione = "Sollec. comb SLS caratt. concomitanti ad Mmin"
        SezOutput.Comb(6).Descrizione = "Sollec. comb SLS caratt. concomitanti a Vmax"
        SezOutput.Comb(7).Descrizione = "Sollec. comb SLS caratt. concomitanti a Vmin"
        SezOutput.Comb(8).Descrizione = "Sollec. comb SLS frequente concomitanti ad Mmax"
        SezOutput.Comb(9).Descrizione = "Sollec. comb SLS frequente concomitanti ad Mmin"
        SezOutput.Comb(10).Descrizione = "Sollec. comb SLS frequente concomitanti a Vmax"
        SezOutput.Comb(11).Descrizione = "Sollec. comb SLS frequente concomitanti a Vmin"
        SezOutput.Comb(12).Descrizione = "Sollec. comb SL fatica concomitanti ad Mmax"
        SezOutput.Comb(13).Descrizione = "Sollec. comb SL fatica concomitanti ad Mmin"
        SezOutput.Comb(14).Descrizione = "Sollec. comb SL fatica concomitanti a Vmax"
        SezOutput.Comb(15).Descrizione = "Sollec. comb SL fatica concomitanti a Vmin"
        ' This is called only after every field and all flange panels of the copy are set.
        SezOutput.CalcolaModuli()

        ' In VerComb the last two groups are swapped compared with Comb: fatigue is at 8–11 and
        ' SLS frequente at 12–15. So VerComb(k) and Comb(k) describe different combinations for k
        ' from 8 to 15. IdComb equals the list index.
        If SezOutput.NomeFase = "Fase3b" Then

            SezOutput.VerComb.Clear()
            For i As Integer = 0 To 15
                SezOutput.VerComb.Add(New CVerifiche)
            Next
            SezOutput.VerComb(0).Descrizione = "Verifiche comb SLU fond di Momento massimo"
            SezOutput.VerComb(1).Descrizione = "Verifiche comb SLU fond di Momento minimo"
            SezOutput.VerComb(2).Descrizione = "Verifiche comb SLU fond di Taglio massimo"
            SezOutput.VerComb(3).Descrizione = "Verifiche comb SLU fond di Taglio minimo"
            SezOutput.VerComb(4).Descrizione = "Verifiche comb SLS caratt. di Momento massimo"
            SezOutput.VerComb(5).Descrizione = "Verifiche comb SLS caratt. di Momento minimo"
            SezOutput.VerComb(6).Descrizione = "Verifiche comb SLS caratt. di Taglio massimo"
            SezOutput.VerComb(7).Descrizione = "Verifiche comb SLS caratt. di Taglio minimo"
            SezOutput.VerComb(8).Descrizione = "Verifiche comb SL fatica concomitanti ad Mmax"
            SezOutput.VerComb(9).Descrizione = "Verifiche comb SL fatica concomitanti ad Mmin"
            SezOutput.VerComb(10).Descrizione = "Verifiche comb SL fatica concomitanti a Vmax"
            SezOutput.VerComb(11).Descrizione = "Verifiche comb SL fatica concomitanti a Vmin"
            SezOutput.VerComb(12).Descrizione = "Verifiche comb SLS frequente di Momento massimo"
            SezOutput.VerComb(13).Descrizione = "Verifiche comb SLS frequente di Momento minimo"
            SezOutput.VerComb(14).Descrizione = "Verifiche comb SLS frequente di Taglio massimo"
            SezOutput.VerComb(15).Descrizione = "Verifiche comb SLS frequente di Taglio minimo"

            SezOutput.VerComb(0).IdComb = 0
            SezOutput.VerComb(1).IdComb = 1
            SezOutput.VerComb(2).IdComb = 2
            SezOutput.VerComb(3).IdComb = 3
            SezOutput.VerComb(4).IdComb = 4
            SezOutput.VerComb(5).IdComb = 5
            SezOutput.VerComb(6).IdComb = 6
            SezOutput.VerComb(7).IdComb = 7
            SezOutput.VerComb(8).IdComb = 8
            SezOutput.VerComb(9).IdComb = 9
            SezOutput.VerComb(10).IdComb = 10
            SezOutput.VerComb(11).IdComb = 11
            SezOutput.VerComb(12).IdComb = 12
            SezOutput.VerComb(13).IdComb = 13
            SezOutput.VerComb(14).IdComb = 14
            SezOutput.VerComb(15).IdComb = 15

            ' Every verification entry receives the same web-panel geometry from the input
            ' section.
            With SezInput
                SezOutput.VerComb(0).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(1).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(2).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(3).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(4).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(5).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(6).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(7).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(8).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(9).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(10).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(11).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(12).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(13).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(14).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
                SezOutput.VerComb(15).Def_PannelliAnima(.h1, .h2, .tsup, .h1r, .h2r, .tsupr, .hwr)
            End With

        End If


        ' Fase1 gets only the four SLU entries. Any phase name other than Fase3b or Fase1 leaves
        ' VerComb untouched. Both checks test the same name, because NomeFase was copied earlier,
        ' and the comparisons are case-sensitive.
        If SezInput.NomeFase = "Fase1" Then

            SezOutput.VerComb.Clear()
            For i As Integer = 0 To 3
                SezOutput.VerComb.Add(New CVerifiche)
            Next
            SezOutput.VerComb(0).Descrizione = "Verifiche comb SLU fond di Momento massimo"
            SezOutput.VerComb(1).Descrizione = "Verifiche comb SLU fond di Momento minimo"
            SezOutput.VerComb(2).Descrizione = "Verifiche comb SLU fond di Taglio massimo"
            SezOutput.VerComb(3).Descrizione = "Verifiche comb SLU fond di Taglio minimo"

        End If

    End Sub
    ''' <summary>
    ''' Reduces bcls over the inclusive index range to one width, bcst, and returns through bsx the
    ''' bclsSX that goes with it. If idLastSection &lt; idFirstSection the loop never runs, and both
    ''' ByRef values keep whatever the caller passed in.
    ''' </summary>
    Public Sub CalcSectionWithBConst(ByRef bcst As Double, ByRef bsx As Double, ByVal Sezione As List(Of CSezioneFase), ByVal idFirstSection As Integer, ByVal idLastSection As Integer, ByVal IsMax As Boolean, ByVal IsMin As Boolean, ByVal IsAverage As Boolean)

        Dim i As Integer
        Dim sumb As Double
        Dim sumbsx As Double
        For i = idFirstSection To idLastSection
            ' Both outputs are seeded from the first section, so max and min start from a real
            ' value instead of the caller's.
            If i = idFirstSection Then bcst = Sezione(idFirstSection).bcls : bsx = Sezione(idFirstSection).bclsSX
            ' Strict comparisons mean that on ties the earlier section and its bclsSX are kept.
            If IsMax Then
                If Sezione(i).bcls > bcst Then
                    bcst = Sezione(i).bcls
                    bsx = Sezione(i).bclsSX
                End If
            End If
            If IsMin Then
                If Sezione(i).bcls < bcst Then
                    bcst = Sezione(i).bcls
                    bsx = Sezione(i).bclsSX
                End If
            End If
            ' The average is recomputed each pass from a running sum, so only the last pass holds
            ' the true mean. For example, widths 2.0, 2.5 and 3.0 give about 0.67, then 1.5, then
            ' 2.5. The flags act on the same bcst in the order max, min, average, so with several
            ' flags set, later checks see values written by earlier ones.
            If IsAverage Then
                sumb = sumb + Sezione(i).bcls
                sumbsx = sumbsx + Sezione(i).bclsSX
                bcst = sumb / (idLastSection - idFirstSection + 1)
                bsx = sumbsx / (idLastSection - idFirstSection + 1)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Re-links each connection's SezL and SezR to the section objects whose Nome matches the
    ''' stored names, ignoring case. If several sections share a name, the last one wins. A
    ''' connection with no match keeps its previous references.
    ''' </summary>
    Public Sub UpdateConnections(ByVal Sects As List(Of CSezioneFase), ByVal Connects As List(Of CConnection))

        For i As Integer = 0 To Connects.Count - 1
            For ii As Integer = 0 To Sects.Count - 1
                If UCase(Connects(i).NameSzL) = UCase(Sects(ii).Nome) Then Connects(i).SezL = Sects(ii)
                If UCase(Connects(i).NameSzR) = UCase(Sects(ii).Nome) Then Connects(i).SezR = Sects(ii)
            Next
        Next

    End Sub
    ''' <summary>
    ''' The output lists are cleared first, so they come back empty even when ConTopFl is empty.
    ''' Matches are made only on ConTopFl names. The entries at the same index in ConWeb, ConBotFl
    ''' and OptReport are taken along, so those lists must be aligned with ConTopFl and be at least
    ''' as long.
    ''' </summary>
    Public Sub GetConnectListDefinedByConcio(ByVal ConTopFl As List(Of CConnection), ByVal ConWeb As List(Of CConnection), ByVal ConBotFl As List(Of CConnection), ByVal OptReport As List(Of CReportConnectOptions),
                                             ByVal ConcioInp As CSezioneFase, ByRef IsConnectionDefining As Boolean,
                                             ByRef ConctListTopFl As List(Of CConnection), ByRef ConctListWeb As List(Of CConnection), ByRef ConctListBotFl As List(Of CConnection), ByRef OptList As List(Of CReportConnectOptions), Type As FormInpGeometria.TypeOfList)

        IsConnectionDefining = False
        ConctListTopFl.Clear()
        ConctListWeb.Clear()
        ConctListBotFl.Clear()
        OptList.Clear()

        If ConTopFl.Count > 0 Then
            ' Section names are built as concio name, underscore, list entry. For example, Nome
            ' "C1" with entries A and B gives "C1_A" and "C1_B". The split list must have at least
            ' NumSezNelConcio entries. Matching here is case-sensitive, unlike UpdateConnections.
            Dim aT = Split(ConcioInp.StringaElencoSezioni, SepStr)
            For i As Integer = 0 To ConcioInp.NumSezNelConcio - 1
                Dim nomeSez As String = ConcioInp.Nome & "_" & aT(i)
                For ii As Integer = 0 To ConTopFl.Count - 1
                    Select Case Type
                        Case FormInpGeometria.TypeOfList.L
                            If nomeSez = ConTopFl(ii).NameSzL Then
                                IsConnectionDefining = True
                                ConctListTopFl.Add(ConTopFl(ii))
                                ConctListWeb.Add(ConWeb(ii))
                                ConctListBotFl.Add(ConBotFl(ii))
                                OptList.Add(OptReport(ii))
                            End If
                        Case FormInpGeometria.TypeOfList.R
                            If nomeSez = ConTopFl(ii).NameSzR Then
                                IsConnectionDefining = True
                                ConctListTopFl.Add(ConTopFl(ii))
                                ConctListWeb.Add(ConWeb(ii))
                                ConctListBotFl.Add(ConBotFl(ii))
                                OptList.Add(OptReport(ii))
                            End If
                        ' The outer loop runs once per section name, so a connection whose two
                        ' ends both lie in this concio is added twice, once for each name.
                        Case FormInpGeometria.TypeOfList.LR
                            If nomeSez = ConTopFl(ii).NameSzL Or nomeSez = ConTopFl(ii).NameSzR Then
                                IsConnectionDefining = True
                                ConctListTopFl.Add(ConTopFl(ii))
                                ConctListWeb.Add(ConWeb(ii))
                                ConctListBotFl.Add(ConBotFl(ii))
                                OptList.Add(OptReport(ii))
                            End If
                    End Select

                Next
            Next
        End If

    End Sub
    ''' <summary>
    ''' Same selection as GetConnectListDefinedByConcio, but for a single section name. In LR mode
    ''' each connection is therefore added at most once.
    ''' </summary>
    Public Sub GetConnectListDefinedBySezione(ByVal ConTopFl As List(Of CConnection), ByVal ConWeb As List(Of CConnection), ByVal ConBotFl As List(Of CConnection), ByVal OptReport As List(Of CReportConnectOptions),
                                              ByVal SectName As String, ByRef IsConnectionDefining As Boolean, ByRef ConctListTopFl As List(Of CConnection), ByRef ConctListWeb As List(Of CConnection), ByRef ConctListBotFl As List(Of CConnection), ByRef OptList As List(Of CReportConnectOptions), Type As FormInpGeometria.TypeOfList)

        IsConnectionDefining = False
        ConctListTopFl.Clear()
        ConctListWeb.Clear()
        ConctListBotFl.Clear()
        OptList.Clear()

        If ConTopFl.Count > 0 Then

            For ii As Integer = 0 To ConTopFl.Count - 1
                Select Case Type
                    Case FormInpGeometria.TypeOfList.L
                        If SectName = ConTopFl(ii).NameSzL Then
                            IsConnectionDefining = True
                            ConctListTopFl.Add(ConTopFl(ii))
                            ConctListWeb.Add(ConWeb(ii))
                            ConctListBotFl.Add(ConBotFl(ii))
                            OptList.Add(OptReport(ii))
                        End If
                    Case FormInpGeometria.TypeOfList.R
                        If SectName = ConTopFl(ii).NameSzR Then
                            IsConnectionDefining = True
                            ConctListTopFl.Add(ConTopFl(ii))
                            ConctListWeb.Add(ConWeb(ii))
                            ConctListBotFl.Add(ConBotFl(ii))
                            OptList.Add(OptReport(ii))
                        End If
                    Case FormInpGeometria.TypeOfList.LR
                        If SectName = ConTopFl(ii).NameSzL Or SectName = ConTopFl(ii).NameSzR Then
                            IsConnectionDefining = True
                            ConctListTopFl.Add(ConTopFl(ii))
                            ConctListWeb.Add(ConWeb(ii))
                            ConctListBotFl.Add(ConBotFl(ii))
                            OptList.Add(OptReport(ii))
                        End If
                End Select
            Next

        End If

    End Sub
    Public Sub DeleteConnectionsDefinedByConcio(ByVal ConcioInp As CSezioneFase, ByRef IsDelete As Boolean)

        ' call GetConnectListDefinedByConcio
        Dim IsConnTr As Boolean = False
        Dim LConnectTopFl As New List(Of CConnection)
        Dim LConnectWeb As New List(Of CConnection)
        Dim LConnectBotFl As New List(Of CConnection)
        Dim LReportConnect As New List(Of CReportConnectOptions)
        With FormPrincipale
            ' LR mode collects connections attached to the concio on either side.
            GetConnectListDefinedByConcio(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, ConcioInp, IsConnTr, LConnectTopFl, LConnectWeb, LConnectBotFl, LReportConnect, FormInpGeometria.TypeOfList.LR)
        End With

        Dim Risp As MsgBoxResult = MsgBoxResult.No
        ' When no connection touches the concio, IsDelete becomes True without asking the user.
        If IsConnTr Then

            Risp = MsgBox(My.Resources.Service_Msg56, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName)

            ' If the user declines, nothing is removed from FormPrincipale and IsDelete reports
            ' False.
            If Risp = MsgBoxResult.No Then

                LConnectBotFl.Clear()
                LConnectWeb.Clear()
                LConnectTopFl.Clear()
                LReportConnect.Clear()
                IsDelete = False

            Else

                IsDelete = True
                If IsConnTr And Risp = MsgBoxResult.Yes Then

                    ' Each collected entry is removed from all four master lists together, which
                    ' keeps them aligned. If a connection was collected twice, List.Remove finds
                    ' nothing the second time and just returns False.
                    For ii As Integer = 0 To LConnectTopFl.Count - 1
                        With FormPrincipale
                            .ConnectTopFl.Remove(LConnectTopFl(ii))
                            .ConnectWeb.Remove(LConnectWeb(ii))
                            .ConnectBotFl.Remove(LConnectBotFl(ii))
                            .frmReport.ReportConnectOptions.Remove(LReportConnect(ii))
                        End With
                    Next

                    LConnectBotFl.Clear()
                    LConnectWeb.Clear()
                    LConnectTopFl.Clear()

                End If

            End If

        Else

            IsDelete = True

        End If

    End Sub

End Module
