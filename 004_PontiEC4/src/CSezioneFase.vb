' Holds one cross-section of a steel girder with a concrete slab, in one named construction or
' loading phase, and derives its geometric, plastic, stud and fatigue properties. Inizializza
' stores the raw inputs, picks the modular ratios nE and nG from the phase name, fills the four
' flange panels, prepares the combination slots and calls CalcolaModuli. Most derived values are
' computed lazily and cached in private fields that use 0 to mean "not yet computed", so they
' freeze on first read until ResetVariabiliCache clears them. Slab, coppella and bars drop out of
' Fase1 and of sections without a slab. This happens through nE = 1e300, a zero bar area and zero
' K_Incr factors. Only Fase3b builds the full verification and stiffener-check objects.
Imports PontiEC4.Service
Imports PontiEC4.Funzioni

Public Class CSezioneFase

    ''' <summary>
    ''' Separator for NumSezNelConcio: StringaElencoSezioni is split on a single space, so each
    ''' space-delimited token counts as one section.
    ''' </summary>
    Private SepStr As String = " "

    ''' <summary>
    ''' Concrete read for fcd, fck, Ecm, fctm and wk. Inizializza always assigns the permanent-load
    ''' concrete here whatever the phase; the phase-specific concretes only supply nE and nG.
    ''' </summary>
    Public Cls As CCls
    ''' <summary>
    ''' Structural steel: supplies E, G, v, gammaM0, gammaM1, gammaMf, etaPlafond and the
    ''' per-element steel tables. Yield and ultimate strengths are read from those tables by
    ''' thickness.
    ''' </summary>
    Public AccCarp As CAcciaioCarpenteria
    ''' <summary>
    ''' Reinforcing steel: only fyd (bar plastic forces) and fyk (Asmin) are read from it in this
    ''' class.
    ''' </summary>
    Public AccArm As CAcciaioOrdinario
    ''' <summary>
    ''' Stud steel: its fu feeds PRk1 and its Gammav divides PRk into PRd.
    ''' </summary>
    Public AccPioli As CAccPioli

#Region "Metodi"
    ''' <summary>
    ''' The sequence is: plain fields, then nE/nG by phase, then flange panels, then Comb slots,
    ''' then CalcolaModuli, then Fase3b or Fase1 verification objects. That order matters. The
    ''' panels need AccCarp and the Dw40 flags already stored, because fyabf, fyatf and Eacc read
    ''' them. CalcolaModuli reads Jy and zG, which depend on the finished panels and on nE. The
    ''' stiffener checks read hwr, h1r, h2r and tsupr. Cached fields are not zeroed here, so
    ''' re-initialising an existing instance needs ResetVariabiliCache first for derived values to
    ''' follow the new inputs.
    ''' </summary>
    Public Sub Inizializza(ByVal inp_IdSez As Integer, inp_FlagFase As String, inp_Nome As String, _
                        inp_hmet As Double, inp_binf As Double, inp_tinf As Double, inp_bsup As Double, inp_tsup As Double, inp_twr As Double, _
                        inp_hcop As Double, inp_b1 As Double, inp_IsCalcCoppella As Boolean, inp_alfaw As Double, _
                        inp_bcls As Double, inp_bclsSX As Double, inp_tcls As Double, inp_csup As Double, inp_cinf As Double, inp_pbsup As Double, inp_pbinf As Double, _
                        inp_Fisup As Double, inp_Fiinf As Double, _
                        inp_CClsRit As CCls, inp_CClsPerm As CCls, inp_CClsDefImp As CCls, _
                        inp_CAccCarp As CAcciaioCarpenteria, inp_CAccArm As CAcciaioOrdinario, inp_CAccPioli As CAccPioli, _
                        inp_a As Double, inp_IsRigidEndPost As Boolean, inp_h1 As Double, inp_h2 As Double, _
                        inp_bsldx As Double, inp_tbsldx As Double, inp_hsldx As Double, inp_thsldx As Double, _
                        inp_bslsx As Double, inp_tbslsx As Double, inp_hslsx As Double, inp_thslsx As Double, _
                        ByVal inp_dPioli As Double, ByVal inp_hPioli As Double, ByVal inp_NPioliMetro As Double, ByVal inp_LSelSpl As Double, _
                        ByVal inp_FxelSolettaPioli As Double, _
                        ByVal inp_lambda1Mom As Double, ByVal inp_LuceLambda1Mom As Double, ByVal inp_lambda1Shear As Double, ByVal inp_LuceLambda1Shear As Double, _
                        ByVal inp_IsMidspanxLambda1 As Boolean, ByVal inp_IsSupportxLambda1 As Boolean, ByVal inp_X As Double, _
                        ByVal inp_IsAlwaysTfCl1 As Boolean, ByVal inp_IsTopFlangeDw40 As Boolean, ByVal inp_IsBottomFlangeDw40 As Boolean, _
                        ByVal inp_TopFlangeSX As CPannelliFlange, ByVal inp_TopFlangeDX As CPannelliFlange, ByVal inp_BottomFlangeSX As CPannelliFlange, ByVal inp_BottomFlangeDX As CPannelliFlange, _
                        ByVal inp_IsApplyAdvOptTopFlange As Boolean, ByVal inp_IsApplyAdvOptBottomFlange As Boolean, _
                        ByVal Inp_IsWebSlsx_NoStiff As Boolean, ByVal Inp_IsWebSlsx_R As Boolean, ByVal Inp_IsWebSlsx_L As Boolean, ByVal Inp_IsWebSlsx_T As Boolean, _
                        ByVal Inp_IsWebSldx_NoStiff As Boolean, ByVal Inp_IsWebSldx_R As Boolean, ByVal Inp_IsWebSldx_L As Boolean, ByVal Inp_IsWebSldx_T As Boolean, _
                        ByVal Inp_IsVertStiffToCheck As Boolean, _
                        ByVal Inp_VertStiff_b1 As Double, ByVal Inp_VertStiff_t1 As Double, ByVal Inp_VertStiff_b2 As Double, ByVal Inp_VertStiff_t2 As Double, _
                        ByVal Inp_VertStiff_IsDouble As Boolean, _
                        ByVal Inp_VertStiff_NoStiff As Boolean, ByVal Inp_VertStiff_IsR As Boolean, ByVal Inp_VertStiff_IsL As Boolean, ByVal Inp_VertStiff_IsT As Boolean, ByVal inp_VertStiff_Nstex As Double, _
                        Optional Inp_GammaQ As Double = 0, Optional ByVal Inp_FattTrafficoArm As Double = 1)
        ' ---------------------------
        ' Inizializzazione variabili
        ' ---------------------------
        IdSez = inp_IdSez
        ' NomeFase must be stored before the Select Case below. It is also read by Afisup, Afiinf,
        ' the slab plastic forces, CalcolaModuli and the Fase3b/Fase1 blocks.
        NomeFase = inp_FlagFase
        Nome = inp_Nome
        X = inp_X
        ' hmet, tinf and tsup set hwt and through it hwr. Their first read caches the results, so
        ' later edits to these fields need ResetVariabiliCache.
        hmet = inp_hmet
        binf = inp_binf
        tinf = inp_tinf
        bsup = inp_bsup
        tsup = inp_tsup
        twr = inp_twr

        hcop = inp_hcop
        b1 = inp_b1
        IsCalcCoppella = inp_IsCalcCoppella

        bcls = inp_bcls
        bclsSX = inp_bclsSX
        tcls = inp_tcls
        csup = inp_csup
        cinf = inp_cinf
        pbsup = inp_pbsup
        pbinf = inp_pbinf
        Fisup = inp_Fisup
        Fiinf = inp_Fiinf
        a = inp_a
        IsRigidEndPost = inp_IsRigidEndPost
        h1 = inp_h1
        h2 = inp_h2

        ' A positive bsldx or bslsx switches on WebStiffDX or WebStiffSX further down. The same
        ' plate and end-plate sizes feed Asl, Ssl, esl and Isl.
        bsldx = inp_bsldx
        tbsldx = inp_tbsldx
        hsldx = inp_hsldx
        thsldx = inp_thsldx
        bslsx = inp_bslsx
        tbslsx = inp_tbslsx
        hslsx = inp_hslsx
        thslsx = inp_thslsx
        IsWebSldx_NoStiff = Inp_IsWebSldx_NoStiff
        IsWebSldx_R = Inp_IsWebSldx_R
        IsWebSldx_L = Inp_IsWebSldx_L
        IsWebSldx_T = Inp_IsWebSldx_T
        IsWebSlsx_NoStiff = Inp_IsWebSlsx_NoStiff
        IsWebSlsx_R = Inp_IsWebSlsx_R
        IsWebSlsx_L = Inp_IsWebSlsx_L
        IsWebSlsx_T = Inp_IsWebSlsx_T

        ' Stud inputs. dPioli and hPioli drive alfaPioli, PRk1 and PRk2; the others are only
        ' stored for later use.
        dPioli = inp_dPioli
        hPioli = inp_hPioli
        NPioliMetro = inp_NPioliMetro
        LSelSpl = inp_LSelSpl
        FxelSolettaPioli = inp_FxelSolettaPioli
        Lambda1Mom = inp_lambda1Mom
        LuceLambda1Mom = inp_LuceLambda1Mom
        Lambda1Shear = inp_lambda1Shear
        LuceLambda1Shear = inp_LuceLambda1Shear
        IsMidspanxLambda1 = inp_IsMidspanxLambda1
        IsSupportxLambda1 = inp_IsSupportxLambda1
        IsAlwaysTfCl1 = inp_IsAlwaysTfCl1

        ' alfaw must be stored before any read of hwr, twt, tinfr, tsupr, h1r or h2r. Each of
        ' these divides by cos(alfaw) and caches the result on first use.
        alfaw = inp_alfaw
        IsTopFlangeDw40 = inp_IsTopFlangeDw40
        IsBottomFlangeDw40 = inp_IsBottomFlangeDw40

        ' These two flags decide below whether panel widths keep the values of the input panels or
        ' are reset to half flange widths. They also gate every IsFlangeStiff*toCheck test.
        IsApplyAdvOptTopFlange = inp_IsApplyAdvOptTopFlange
        IsApplyAdvOptBottomFlange = inp_IsApplyAdvOptBottomFlange

        ' Vertical stiffener data is only used when IsVertStiffToCheck is True and the phase is
        ' Fase3b.
        IsVertStiffToCheck = Inp_IsVertStiffToCheck
        VertStiff_b1 = Inp_VertStiff_b1
        VertStiff_t1 = Inp_VertStiff_t1
        VertStiff_b2 = Inp_VertStiff_b2
        VertStiff_t2 = Inp_VertStiff_t2
        VertStiff_IsDouble = Inp_VertStiff_IsDouble
        VertStiff_NoStiff = Inp_VertStiff_NoStiff
        VertStiff_IsR = Inp_VertStiff_IsR
        VertStiff_IsL = Inp_VertStiff_IsL
        VertStiff_IsT = Inp_VertStiff_IsT
        VertStiff_Nstex = inp_VertStiff_Nstex

        ' Both come from optional parameters: 0 and 1 when the caller omits them. Neither is read
        ' by any other member of this class.
        GammaQ = Inp_GammaQ
        FattTrafficoArm = Inp_FattTrafficoArm

        ' Classi e accia
        Cls = inp_CClsPerm
        ' AccCarp must be set before the panel block, since fyabf, fyatf, Eacc and the steel
        ' tables it copies into the panels all read it.
        AccCarp = inp_CAccCarp
        AccArm = inp_CAccArm
        AccPioli = inp_CAccPioli

        ' The modular ratios depend on the phase. Fase2a, Fase2b and Fase2c take the nEtt0/nGtt0
        ' values of inp_CClsPerm, inp_CClsRit and inp_CClsDefImp respectively. Fase3a and Fase3b
        ' take the nE0/nG0 values of inp_CClsPerm. A name outside these cases leaves nE and nG as
        ' they were before the call.
        Select Case NomeFase
            Case "Fase1"
                ' Dividing by 1e300 makes every nE-scaled concrete term negligible: Acls, Acop,
                ' Jycls, Jycop, Jzcop and the slab parts of Jz and Jx. For example 2500 × 250 /
                ' 1e300 ≈ 6e-295, so the section acts as steel alone.
                nE = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
                nG = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
            Case "Fase2a"
                ' A long-term ratio is normally larger than the short-term one, so the same slab
                ' contributes less area and inertia in Fase2 than in Fase3.
                nE = inp_CClsPerm.nEtt0
                nG = inp_CClsPerm.nGtt0
            Case "Fase2b"
                nE = inp_CClsRit.nEtt0
                nG = inp_CClsRit.nGtt0
            Case "Fase2c"
                nE = inp_CClsDefImp.nEtt0
                nG = inp_CClsDefImp.nGtt0
            Case "Fase3a", "Fase3b"
                nE = inp_CClsPerm.nE0
                nG = inp_CClsPerm.nG0
            ' In the NoCls phases the concrete drops out the same way. However, Afisup and Afiinf
            ' are not divided by nE and only Fase1 zeroes them, so the reinforcement still counts
            ' in these phases.
            Case "NoCls"
                nE = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
                nG = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase

            Case "Fase2b_NoCls"
                nE = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
                nG = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
            Case "Fase3a_NoCls"
                nE = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
                nG = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
        End Select

        ' Se la soletta non è presente azzero tutti i valori fasici
        If inp_bcls <= 0 Then
            ' A missing slab overrides whatever the phase chose. This also removes the coppella,
            ' whose area depends on b1 and bsup rather than bcls.
            nE = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
            nG = 1.0E+300    ' Mi permette di avere una area "invisibile" per questa fase
        End If

        ' Correggo la larghezza dei "continui" per tenere conto dell'efetto SHEAT LAG
        Service.ClonaCPannelliFlange(TopFlangeSX, inp_TopFlangeSX, IdSez)
        ' Each panel is filled from its input counterpart through Service.ClonaCPannelliFlange
        ' with this section's IdSez. Width, thickness, a, fy, Eacc and steel table are then
        ' overwritten below from this section's own data.
        Service.ClonaCPannelliFlange(TopFlangeDX, inp_TopFlangeDX, IdSez)
        ' Without the advanced option each side gets exactly half the flange width: bsup = 800
        ' gives two panels of 400. With the option, the widths supplied by the input panels stay
        ' as they are.
        If IsApplyAdvOptTopFlange = False Then
            TopFlangeSX.b = inp_bsup / 2
            TopFlangeDX.b = inp_bsup / 2
        End If

        ' Same treatment for the bottom flange, halving binf when the advanced bottom-flange
        ' option is off.
        Service.ClonaCPannelliFlange(BottomFlangeSX, inp_BottomFlangeSX, IdSez)
        Service.ClonaCPannelliFlange(BottomFlangeDX, inp_BottomFlangeDX, IdSez)
        If IsApplyAdvOptBottomFlange = False Then
            BottomFlangeSX.b = inp_binf / 2
            BottomFlangeDX.b = inp_binf / 2
        End If

        ' Both bottom halves share tinf, a and the bottom-flange yield strength. fyabf uses
        ' thickness 40 instead of tinf when IsBottomFlangeDw40 is set, so that flag is already
        ' stored above.
        BottomFlangeSX.t = inp_tinf
        BottomFlangeSX.a = inp_a
        BottomFlangeSX.fy = fyabf
        BottomFlangeSX.Eacc = Eacc
        ' Each panel's SteelTable is set to the value returned by Funzioni.DeepClone for the
        ' bottom-flange table of AccCarp.
        BottomFlangeSX.SteelTable = Funzioni.DeepClone(AccCarp.SteelTableBottomFlange)
        BottomFlangeDX.t = inp_tinf
        BottomFlangeDX.a = inp_a
        BottomFlangeDX.fy = fyabf
        BottomFlangeDX.Eacc = Eacc
        BottomFlangeDX.SteelTable = Funzioni.DeepClone(AccCarp.SteelTableBottomFlange)

        ' The top halves get tsup, a, fyatf and the top-flange table. fyatf follows
        ' IsTopFlangeDw40 the same way fyabf follows its bottom flag.
        TopFlangeSX.t = inp_tsup
        TopFlangeSX.a = inp_a
        TopFlangeSX.fy = fyatf
        TopFlangeSX.Eacc = Eacc
        TopFlangeSX.SteelTable = Funzioni.DeepClone(AccCarp.SteelTableTopFlange)
        TopFlangeDX.t = inp_tsup
        TopFlangeDX.a = inp_a
        TopFlangeDX.fy = fyatf
        TopFlangeDX.Eacc = Eacc
        TopFlangeDX.SteelTable = Funzioni.DeepClone(AccCarp.SteelTableTopFlange)

        ' ---------------------------
        ' Inizializzo Array combinazione di SLU
        ' ---------------------------
        Comb.Clear()
        ' Twenty slots are laid out in groups of four. 0–3 are fundamental ULS, 4–7 characteristic
        ' SLS, 8–11 frequent SLS, 12–15 fatigue for steel and studs, and 16–19 fatigue for
        ' reinforcement. Within each group the order is Mmax, Mmin, Vmax, Vmin. Comb is cleared
        ' just before, so a repeat call replaces the slots instead of appending.
        For i As Integer = 0 To 19
            Comb.Add(New CSollecitazioni)
        Next
        ' The Descrizione strings are labels only. The meaning of each slot comes from its index
        ' position.
        Comb(0).Descrizione = "Sollec. comb SLU fond concomitanti ad Mmax"
        Comb(1).Descrizione = "Sollec. comb SLU fond concomitanti ad Mmin"
        Comb(2).Descrizione = "Sollec. comb SLU fond concomitanti a Vmax"
        Comb(3).Descrizione = "Sollec. comb SLU fond concomitanti a Vmin"

        Comb(4).Descrizione = "Sollec. comb SLS caratt. concomitanti ad Mmax"
        Comb(5).Descrizione = "Sollec. comb SLS caratt. concomitanti ad Mmin"
        Comb(6).Descrizione = "Sollec. comb SLS caratt. concomitanti a Vmax"
        Comb(7).Descrizione = "Sollec. comb SLS caratt. concomitanti a Vmin"

        Comb(8).Descrizione = "Sollec. comb SLS frequente concomitanti ad Mmax"
        Comb(9).Descrizione = "Sollec. comb SLS frequente concomitanti ad Mmin"
        Comb(10).Descrizione = "Sollec. comb SLS frequente concomitanti a Vmax"
        Comb(11).Descrizione = "Sollec. comb SLS frequente concomitanti a Vmin"
        Comb(12).Descrizione = "Sollec. comb SL fatica concomitanti ad Mmax. Acciaio e Pioli."
        Comb(13).Descrizione = "Sollec. comb SL fatica concomitanti ad Mmin. Acciaio e Pioli."
        Comb(14).Descrizione = "Sollec. comb SL fatica concomitanti a Vmax. Acciaio e Pioli."
        Comb(15).Descrizione = "Sollec. comb SL fatica concomitanti a Vmin. Acciaio e Pioli."
        Comb(16).Descrizione = "Sollec. comb SL fatica concomitanti ad Mmax. Armature."
        Comb(17).Descrizione = "Sollec. comb SL fatica concomitanti ad Mmin. Armature."
        Comb(18).Descrizione = "Sollec. comb SL fatica concomitanti a Vmax. Armature."
        Comb(19).Descrizione = "Sollec. comb SL fatica concomitanti a Vmin. Armature."

        ' Calcolo geometria
        Call CalcolaModuli()

        '-----------------------------------------------------------
        ' Inizilizzo strutture per la verifiche alle tensioni normali
        '-----------------------------------------------------------
        If NomeFase = "Fase3b" Then
            ' Only Fase3b gets the full 20 verification slots, mirroring Comb's layout. The list
            ' is cleared first so a repeat call does not append. Phases other than Fase3b and
            ' Fase1 leave VerComb exactly as it was.
            VerComb.Clear()
            For i As Integer = 0 To 19
                VerComb.Add(New CVerifiche)
            Next
            VerComb(0).Descrizione = "Verifiche comb SLU fond di Momento massimo"
            VerComb(1).Descrizione = "Verifiche comb SLU fond di Momento minimo"
            VerComb(2).Descrizione = "Verifiche comb SLU fond di Taglio massimo"
            VerComb(3).Descrizione = "Verifiche comb SLU fond di Taglio minimo"

            VerComb(4).Descrizione = "Verifiche comb SLS caratt. di Momento massimo"
            VerComb(5).Descrizione = "Verifiche comb SLS caratt. di Momento minimo"
            VerComb(6).Descrizione = "Verifiche comb SLS caratt. di Taglio massimo"
            VerComb(7).Descrizione = "Verifiche comb SLS caratt. di Taglio minimo"

            VerComb(8).Descrizione = "Verifiche comb SLS frequente di Momento massimo"
            VerComb(9).Descrizione = "Verifiche comb SLS frequente di Momento minimo"
            VerComb(10).Descrizione = "Verifiche comb SLS frequente di Taglio massimo"
            VerComb(11).Descrizione = "Verifiche comb SLS frequente di Taglio minimo"

            VerComb(12).Descrizione = "Verifiche comb SL fatica Mmax. Acciaio e Pioli."
            VerComb(13).Descrizione = "Verifiche comb SL fatica Mmin. Acciaio e Pioli."
            VerComb(14).Descrizione = "Verifiche comb SL fatica Vmax. Acciaio e Pioli."
            VerComb(15).Descrizione = "Verifiche comb SL fatica Vmin. Acciaio e Pioli."

            VerComb(16).Descrizione = "Verifiche comb SL fatica Mmax. Armature."
            VerComb(17).Descrizione = "Verifiche comb SL fatica Mmin. Armature."
            VerComb(18).Descrizione = "Verifiche comb SL fatica Vmax. Armature."
            VerComb(19).Descrizione = "Verifiche comb SL fatica Vmin. Armature."

            ' Per metterci gli indici delle rispettive combinazioni come SLU e SLE
            VerComb(0).IdComb = 0
            ' Each IdComb equals its slot index, linking a verification to the Comb entry at the
            ' same position. For example VerComb(13) pairs with Comb(13), the fatigue Mmin case
            ' for steel and studs.
            VerComb(1).IdComb = 1
            VerComb(2).IdComb = 2
            VerComb(3).IdComb = 3
            VerComb(4).IdComb = 4
            VerComb(5).IdComb = 5
            VerComb(6).IdComb = 6
            VerComb(7).IdComb = 7
            VerComb(8).IdComb = 8
            VerComb(9).IdComb = 9
            VerComb(10).IdComb = 10
            VerComb(11).IdComb = 11
            VerComb(12).IdComb = 12
            VerComb(13).IdComb = 13
            VerComb(14).IdComb = 14
            VerComb(15).IdComb = 15
            VerComb(16).IdComb = 16
            VerComb(17).IdComb = 17
            VerComb(18).IdComb = 18
            VerComb(19).IdComb = 19

            ' Every slot receives the same web panel data. These reads of h1r, h2r, tsupr and hwr
            ' fill their caches with the current alfaw and heights.
            VerComb(0).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(1).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(2).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(3).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(4).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(5).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(6).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(7).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(8).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(9).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(10).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(11).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(12).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(13).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(14).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(15).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(16).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(17).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(18).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)
            VerComb(19).Def_PannelliAnima(h1, h2, tsup, h1r, h2r, tsupr, hwr)

            ' ---------------------------
            ' Inizializzazione Irrigidimenti trasversali anima
            ' ---------------------------
            If IsWebStiffSXtoCheck Then
                ' IsWebStiffSXtoCheck only tests bslsx > 0. The panel heights passed are h1r −
                ' tsupr and h2r − tsupr, both measured along the inclined web, with the web steel
                ' table and the web element type. For example h1r = 414.1 and tsupr = 20.7 pass
                ' 393.4.
                WebStiffSX.Inizializza(inp_bslsx, inp_tbslsx, inp_hslsx, inp_thslsx, Inp_IsWebSlsx_R, Inp_IsWebSlsx_L, Inp_IsWebSlsx_T, Inp_IsWebSlsx_NoStiff, inp_a, _
                                        inp_twr, hwr, (h1r - tsupr), (h2r - tsupr), AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableWeb, _
                                        CStiffenersCheck.CTypeElement.Web, 0, False, 0)
            End If

            If IsWebStiffDXtoCheck Then
                ' The right-hand stiffener uses the same arguments with the dx plate sizes and dx
                ' shape flags.
                WebStiffDX.Inizializza(inp_bsldx, inp_tbsldx, inp_hsldx, inp_thsldx, Inp_IsWebSldx_R, Inp_IsWebSldx_L, Inp_IsWebSldx_T, Inp_IsWebSldx_NoStiff, inp_a, _
                                        inp_twr, hwr, (h1r - tsupr), (h2r - tsupr), AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableWeb, _
                                        CStiffenersCheck.CTypeElement.Web, 0, False, 0)
            End If

            ' ---------------------------
            ' Inizializzazione irrigidimenti Flange superiore sinistri se sono presenti
            ' ---------------------------
            If IsFlangeStiffTopSXtoCheck Then
                ' A flange stiffener is checked only when the advanced top-flange option is on and
                ' the panel is T- or L-shaped. Internal panels use the InternalFlange type with a
                ' zero angle argument. Outstand panels use OutstandFlange and pass the panel's
                ' usercTeta. The panel width bI goes where the web checks pass heights, and the
                ' first shape flag is always False here.
                With TopFlangeSX
                    If .IsInternal = True Then
                        TopFlangeStiffSX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tsup, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableTopFlange, _
                                        CStiffenersCheck.CTypeElement.InternalFlange, 0, False, 0)
                    Else
                        TopFlangeStiffSX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tsup, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableTopFlange, _
                                        CStiffenersCheck.CTypeElement.OutstandFlange, .usercTeta, False, 0)
                    End If
                End With
            End If

            ' ---------------------------
            ' Inizializzazione irrigidimenti Flange superiore dextra se sono presenti
            ' ---------------------------
            If IsFlangeStiffTopDXtoCheck Then
                ' The right top panel follows the same internal/outstand choice, using tsup and
                ' the top-flange steel table.
                With TopFlangeDX
                    If .IsInternal = True Then
                        TopFlangeStiffDX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tsup, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableTopFlange, _
                                        CStiffenersCheck.CTypeElement.InternalFlange, 0, False, 0)
                    Else
                        TopFlangeStiffDX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tsup, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableTopFlange, _
                                        CStiffenersCheck.CTypeElement.OutstandFlange, .usercTeta, False, 0)
                    End If
                End With
            End If

            ' ---------------------------
            ' Inizializzazione irrigidimenti Flange inferiore sinistri se sono presenti 
            ' ---------------------------
            If IsFlangeStiffBotSXtoCheck Then
                ' The bottom panels repeat the scheme, using tinf and the bottom-flange steel
                ' table instead of the top ones.
                With BottomFlangeSX
                    If .IsInternal = True Then
                        BotFlangeStiffSX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tinf, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableBottomFlange, _
                                        CStiffenersCheck.CTypeElement.InternalFlange, 0, False, 0)
                    Else
                        BotFlangeStiffSX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tinf, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableBottomFlange, _
                                        CStiffenersCheck.CTypeElement.OutstandFlange, .usercTeta, False, 0)
                    End If
                End With
            End If

            ' ---------------------------
            ' Inizializzazione irrigidimenti Flange inferiore dextra se sono presenti 
            ' ---------------------------
            If IsFlangeStiffBotDXtoCheck Then
                With BottomFlangeDX
                    If .IsInternal = True Then
                        BotFlangeStiffDX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tinf, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableBottomFlange, _
                                        CStiffenersCheck.CTypeElement.InternalFlange, 0, False, 0)
                    Else
                        BotFlangeStiffDX.Inizializza(.bIII, .tslIII, .bIV, .tslIV, False, .IsLshaped, .IsTshaped, .IsNoStiffened, inp_a, _
                                        inp_tinf, 0, .bI, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableBottomFlange, _
                                        CStiffenersCheck.CTypeElement.OutstandFlange, .usercTeta, False, 0)
                    End If
                End With
            End If

            ' --------------------------------
            ' Inizializzazione irrigidimento Trasversali esterno 
            ' --------------------------------
            If IsVertStiffToCheck Then
                ' The external vertical stiffener passes twr and hwr with zero for both panel
                ' heights. It is the only check that receives the double-sided flag and the Nstex
                ' count.
                VerticStiff.Inizializza(VertStiff_b1, VertStiff_t1, VertStiff_b2, VertStiff_t2, VertStiff_IsR, VertStiff_IsL, VertStiff_IsT, VertStiff_NoStiff, _
                                        inp_a, twr, hwr, 0, 0, AccCarp.E, AccCarp.G, AccCarp.gammaM1, AccCarp.SteelTableWeb, CStiffenersCheck.CTypeElement.VerticStiff, 0, _
                                        VertStiff_IsDouble, inp_VertStiff_Nstex)
            End If
        End If

        '---------------------------------
        ' Inizilizzo strutture per la verifiche alla traslazione a Fase1
        '--------------------------------
        If NomeFase = "Fase1" Then
            ' Fase1 gets only the four fundamental ULS slots, in the order Mmax, Mmin, Vmax, Vmin.
            ' No IdComb is assigned and no stiffener object is initialised for this phase.
            VerComb.Clear()
            For i As Integer = 0 To 3
                VerComb.Add(New CVerifiche)
            Next
            VerComb(0).Descrizione = "Verifiche comb SLU fond di Momento massimo"
            VerComb(1).Descrizione = "Verifiche comb SLU fond di Momento minimo"
            VerComb(2).Descrizione = "Verifiche comb SLU fond di Taglio massimo"
            VerComb(3).Descrizione = "Verifiche comb SLU fond di Taglio minimo"
        End If
    End Sub
#End Region


#Region " CARATTERISTICHE GEOMETRICHE DELLA SEZIONE "

    ' ASCISSA PROGESSIVA
    Private _X As Double
    ''' <summary>
    ''' Stored from inp_X. No member of this class reads it.
    ''' </summary>
    Public Property X() As Double
        Get
            Return _X
        End Get
        Set(ByVal Value As Double)
            _X = Value
        End Set
    End Property

    ' NOME
    Private cNome As String
    Public Property Nome() As String
        Get
            Return cNome
        End Get
        Set(ByVal Value As String)
            cNome = Value
        End Set
    End Property

    ' ID Sezione
    Private _IdSez As Integer
    ''' <summary>
    ''' Handed to Service.ClonaCPannelliFlange for each of the four flange panels during
    ''' Inizializza.
    ''' </summary>
    Public Property IdSez() As Integer
        Get
            Return _IdSez
        End Get
        Set(ByVal Value As Integer)
            _IdSez = Value
        End Set
    End Property

    ' altezza sezione metallica
    Private _hmet As Double
    ''' <summary>
    ''' hmet is the vertical reference for every absolute height. z = 0 is the underside of the
    ''' bottom flange and z = hmet is the top of the top flange (see zabfmin and zatfmax). The slab
    ''' starts at hmet + hcop.
    ''' </summary>
    Public Property hmet() As Double
        Get
            Return _hmet
        End Get
        Set(ByVal Value As Double)
            _hmet = Value
        End Set
    End Property

    ' Base ala inferiore
    Private _binf As Double
    Public Property binf() As Double
        Get
            Return _binf
        End Get
        Set(ByVal Value As Double)
            _binf = Value
        End Set
    End Property

    ' spessore ala inferiore
    Private _tinf As Double
    Public Property tinf() As Double
        Get
            Return _tinf
        End Get
        Set(ByVal Value As Double)
            _tinf = Value
        End Set
    End Property

    ''' <summary>
    ''' Shear-lag effective bottom width: each half-width times its ULS factor betaSLU. For example
    ''' two 300 halves with betaSLU 0.9 and 1.0 give 270 + 300 = 570.
    ''' </summary>
    Public ReadOnly Property binf_ShL() As Double
        Get
            Return (BottomFlangeSX.b * BottomFlangeSX.betaSLU + BottomFlangeDX.b * BottomFlangeDX.betaSLU)
        End Get
    End Property

    ''' <summary>
    ''' Same for the top flange. Two 400 halves at betaSLU 0.9 give 720.
    ''' </summary>
    Public ReadOnly Property bsup_ShL() As Double
        Get
            Return (TopFlangeSX.b * TopFlangeSX.betaSLU + TopFlangeDX.b * TopFlangeDX.betaSLU)
        End Get
    End Property

    ' Spessore ala inferiore ridotto
    Private _tinfr As Double = 0
    ''' <summary>
    ''' Bottom flange thickness measured along the inclined web: tinf / cos(alfaw°). With tinf = 40
    ''' and alfaw = 15°, 40 / 0.9659 ≈ 41.4. Zero doubles as the "not cached" marker.
    ''' </summary>
    Public ReadOnly Property tinfr() As Double
        Get
            If _tinfr = 0 Then _tinfr = _tinf / Math.Cos((alfaw * Math.PI / 180))
            Return _tinfr
        End Get
    End Property

    ' Spessore ala superiore ridotto
    Private _tsupr As Double = 0
    ''' <summary>
    ''' Top flange counterpart. The stiffener checks subtract it from h1r and h2r, and
    ''' Def_PannelliAnima receives it.
    ''' </summary>
    Public ReadOnly Property tsupr() As Double
        Get
            If _tsupr = 0 Then _tsupr = _tsup / Math.Cos((alfaw * Math.PI / 180))
            Return _tsupr
        End Get
    End Property

    ' Larghezza piattabanda superiore
    Private _bsup As Double
    Public Property bsup() As Double
        Get
            Return _bsup
        End Get
        Set(ByVal Value As Double)
            _bsup = Value
        End Set
    End Property

    ' Stabilizza in classe 1 la Ala superiore, indistintamente - Utile solo in Classe 4 se M+ e M-
    Private _IsAlwaysTfCl1 As Boolean
    ''' <summary>
    ''' Only stored; no member of this class reads it.
    ''' </summary>
    Public Property IsAlwaysTfCl1() As Boolean
        Get
            Return _IsAlwaysTfCl1
        End Get
        Set(ByVal Value As Boolean)
            _IsAlwaysTfCl1 = Value
        End Set
    End Property

    ' Spessore ala superiore
    Private _tsup As Double
    Public Property tsup() As Double
        Get
            Return _tsup
        End Get
        Set(ByVal Value As Double)
            _tsup = Value
        End Set
    End Property

    ' Inclinazione anima (rispetto all'asse normale all'ala)
    Private _alfaw As Double
    ''' <summary>
    ''' The angle is in degrees; every cosine correction converts it with π/180. Changing it after
    ''' the first read of hwr, twt, tinfr, tsupr, h1r or h2r has no effect until ResetVariabiliCache
    ''' runs.
    ''' </summary>
    Public Property alfaw() As Double
        Get
            Return _alfaw
        End Get
        Set(ByVal Value As Double)
            _alfaw = Value
        End Set
    End Property

    ''' <summary>
    ''' Only a strictly positive angle counts as inclined. Zero or a negative value returns False.
    ''' </summary>
    Public ReadOnly Property IsInclinedWeb() As Boolean
        Get
            If _alfaw > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ' altezza anima ridotta
    Private _hwr As Double = 0
    ''' <summary>
    ''' Web height along its inclined direction: hwt / cos(alfaw). With hwt = 1940 and alfaw = 15°
    ''' it is ≈ 2008.5; with alfaw = 0 it equals hwt. It feeds ctrW, Jz, Jx and all web panel and
    ''' stiffener checks.
    ''' </summary>
    Public ReadOnly Property hwr() As Double
        Get
            If _hwr = 0 Then _hwr = hwt / Math.Cos(alfaw / 180 * Math.PI)
            Return _hwr
        End Get
    End Property

    ' altezza anima corretta (tiente conto dell'inclinazione)
    Private _hwt As Double = 0
    ''' <summary>
    ''' Vertical clear web height: hmet − tinf − tsup, e.g. 2000 − 40 − 20 = 1940. It is cached on
    ''' the first read, including the indirect read through hwr.
    ''' </summary>
    Public ReadOnly Property hwt() As Double
        Get
            If _hwt = 0 Then _hwt = (_hmet - _tinf - _tsup)
            Return _hwt
        End Get
    End Property

    ' IsRigidEndPost
    Private _IsRigidEndPost As Boolean
    ''' <summary>
    ''' Stored only; nothing in this class reads it.
    ''' </summary>
    Public Property IsRigidEndPost() As Boolean
        Get
            Return _IsRigidEndPost
        End Get
        Set(ByVal Value As Boolean)
            _IsRigidEndPost = Value
        End Set
    End Property

    ' spessore anima corretto (tiene conto dell'inclinazione)
    Private _twt As Double = 0
    ''' <summary>
    ''' Horizontal web thickness: twr / cos(alfaw), e.g. 16 / 0.9659 ≈ 16.56. It is used for the web
    ''' area and inertia and for the free flange widths in the ctr ratios. twr itself feeds the
    ''' shear area, ctrW, fyaw and the stiffeners.
    ''' </summary>
    Public ReadOnly Property twt() As Double
        Get
            If _twt = 0 Then _twt = twr / Math.Cos(_alfaw / 180 * Math.PI)
            Return _twt
        End Get
    End Property

    ' Spessore anima ridotto
    Private _twr As Double
    ''' <summary>
    ''' twr is the web thickness measured normal to the web plane. Every cosine-corrected web
    ''' quantity starts from it.
    ''' </summary>
    Public Property twr() As Double
        Get
            Return _twr
        End Get
        Set(ByVal Value As Double)
            _twr = Value
        End Set
    End Property

    ' Rapporto b/t piattabande per la classificazione di sezione
    Public ReadOnly Property ctrBfMax() As Double
        Get
            ' The governing bottom-flange ratio is the larger of the left and right panel ratios.
            Return Max(New Double() {ctrBf_SX, ctrBf_DX})
        End Get
    End Property

    Public ReadOnly Property ctrTfMax() As Double
        Get
            ' The governing top-flange ratio is the larger of the left and right panel ratios.
            Return Max(New Double() {ctrTf_SX, ctrTf_DX})
        End Get
    End Property

    ''' <summary>
    ''' Free width b − twt/2 divided by tinf, doubled when the panel is internal. With b = 300, twt
    ''' = 20 and tinf = 25, an outstand panel gives 11.6 and an internal one 23.2.
    ''' </summary>
    Public ReadOnly Property ctrBf_SX() As Double
        Get
            If BottomFlangeSX.IsInternal = True Then
                Return 2 * (BottomFlangeSX.b - twt / 2) / _tinf
            Else
                Return (BottomFlangeSX.b - twt / 2) / _tinf
            End If
        End Get
    End Property

    ''' <summary>
    ''' Right bottom panel, same rule and the same tinf.
    ''' </summary>
    Public ReadOnly Property ctrBf_DX() As Double
        Get
            If BottomFlangeDX.IsInternal = True Then
                Return 2 * (BottomFlangeDX.b - twt / 2) / _tinf
            Else
                Return (BottomFlangeDX.b - twt / 2) / _tinf
            End If
        End Get
    End Property

    ''' <summary>
    ''' Left top panel, divided by tsup. With b = 400, twt = 16.56 and tsup = 20 an outstand panel
    ''' gives 19.59.
    ''' </summary>
    Public ReadOnly Property ctrTf_SX() As Double
        Get
            If TopFlangeSX.IsInternal = True Then
                Return 2 * (TopFlangeSX.b - twt / 2) / _tsup
            Else
                Return (TopFlangeSX.b - twt / 2) / _tsup
            End If
        End Get
    End Property

    ''' <summary>
    ''' Right top panel, same rule.
    ''' </summary>
    Public ReadOnly Property ctrTf_DX() As Double
        Get
            If TopFlangeDX.IsInternal = True Then
                Return 2 * (TopFlangeDX.b - twt / 2) / _tsup
            Else
                Return (TopFlangeDX.b - twt / 2) / _tsup
            End If
        End Get
    End Property

    ' Rapporto h/t per la classificazione
    Public ReadOnly Property ctrW() As Double
        Get
            ' Web slenderness hwr / twr, both measured along the inclined web. For example 2008.5
            ' / 16 ≈ 125.5.
            Return (hwr / _twr)
        End Get
    End Property

    ' 'Controllo se è giusto controllare la coppella
    Private cIsCalcCoppella As Boolean
    ''' <summary>
    ''' When False, Acop, Jycop, Jzcop and Ncop all return 0, which removes the coppella trapezoid
    ''' from every sum.
    ''' </summary>
    Public Property IsCalcCoppella() As Boolean
        Get
            Return cIsCalcCoppella
        End Get
        Set(ByVal Value As Boolean)
            cIsCalcCoppella = Value
        End Set
    End Property

    ' Altezza completa soletta Hs
    Private _hcop As Double
    ''' <summary>
    ''' Height between the steel top and the slab underside. Every slab and bar height is offset by
    ''' hmet + hcop.
    ''' </summary>
    Public Property hcop() As Double
        Get
            Return _hcop
        End Get
        Set(ByVal Value As Double)
            _hcop = Value
        End Set
    End Property

    ' Larghezza completa soletta b1
    Private _b1 As Double
    ''' <summary>
    ''' b1 pairs with bsup as the two parallel sides of the coppella trapezoid in Acop, zAcop,
    ''' Jycop, Jzcop and Ncop. zAcop places b1 at the upper edge.
    ''' </summary>
    Public Property b1() As Double
        Get
            Return _b1
        End Get
        Set(ByVal Value As Double)
            _b1 = Value
        End Set
    End Property

    ' Importo all'inizializzo anche la cls
    Private _bcls As Double
    ''' <summary>
    ''' A slab width of 0 or less makes Inizializza force nE to 1e300. The width also sets the bar
    ''' counts nbsup/nbinf and divides bar areas in teqinf/teqsup.
    ''' </summary>
    Public Property bcls() As Double
        Get
            Return _bcls
        End Get
        Set(ByVal Value As Double)
            _bcls = Value
        End Set
    End Property

    ' Importo all'inizializzo anche la cls
    Private _bclsSX As Double
    ''' <summary>
    ''' Only stored; no member of this class reads it.
    ''' </summary>
    Public Property bclsSX() As Double
        Get
            Return _bclsSX
        End Get
        Set(ByVal Value As Double)
            _bclsSX = Value
        End Set
    End Property

    ' Importo all'inizializzo anche la cls
    Private _tcls As Double
    ''' <summary>
    ''' Slab depth. It appears in Acls, Jycls, zAcls, the top-bar height, the top strip bounds, kc
    ''' and Act.
    ''' </summary>
    Public Property tcls() As Double
        Get
            Return _tcls
        End Get
        Set(ByVal Value As Double)
            _tcls = Value
        End Set
    End Property

    ' Importo all'inizializzo anche la soletta, Ferri sup.
    Private _csup As Double
    ''' <summary>
    ''' Distance of the top bar layer below the slab top: zAfisup = hmet + hcop + tcls − csup.
    ''' </summary>
    Public Property csup() As Double
        Get
            Return _csup
        End Get
        Set(ByVal Value As Double)
            _csup = Value
        End Set
    End Property

    ' Importo all'inizializzo anche la soletta, Ferri inf.
    Private _cinf As Double
    ''' <summary>
    ''' Distance of the bottom bar layer above the slab underside: zAfiinf = hmet + hcop + cinf.
    ''' </summary>
    Public Property cinf() As Double
        Get
            Return _cinf
        End Get
        Set(ByVal Value As Double)
            _cinf = Value
        End Set
    End Property

    ' Riempimento nervatura per gli sbalzi
    ' Passo nervature per sbalzi superiore
    Private _pbsup As Double
    ''' <summary>
    ''' A spacing of 0 or less means no top bars: nbsup returns 0 and so does Afisup.
    ''' </summary>
    Public Property pbsup() As Double
        Get
            Return _pbsup
        End Get
        Set(ByVal Value As Double)
            _pbsup = Value
        End Set
    End Property

    ' Passo nervature per sbalzi inferiore
    Private _pbinf As Double
    ''' <summary>
    ''' The same rule applies to the bottom bars through nbinf.
    ''' </summary>
    Public Property pbinf() As Double
        Get
            Return _pbinf
        End Get
        Set(ByVal Value As Double)
            _pbinf = Value
        End Set
    End Property

    ' Numero nervature per gli sbalzi superiori
    Public ReadOnly Property nbsup() As Double
        Get
            ' The count is kept fractional. For bcls = 2500 and pbsup = 120 the count is 20.83,
            ' not rounded.
            If _pbsup > 0 Then
                Return _bcls / _pbsup
            Else
                Return 0
            End If
        End Get
    End Property

    ' Numero nervature per gli sbalzi inferiori
    Public ReadOnly Property nbinf() As Double
        Get
            ' Bottom bar count computed the same way, over the same slab width bcls.
            If _pbinf > 0 Then
                Return _bcls / _pbinf
            Else
                Return 0
            End If
        End Get
    End Property

    ' Riempimento nervatura per gli sbalzi
    ' Diametro Ferro d'inserimento per gli sbalzi
    Private cFisup As Double
    ''' <summary>
    ''' Each top bar has area π·Fisup²/4. A zero diameter also makes CalcolaModuli put 1e300 in
    ''' Wy(7).
    ''' </summary>
    Public Property Fisup() As Double
        Get
            Return cFisup
        End Get
        Set(ByVal Value As Double)
            cFisup = Value
        End Set
    End Property

    ' Diametro Ferro d'inserimento per gli sbalzi
    Private cFiinf As Double
    ''' <summary>
    ''' Bottom bar diameter. When it is 0, CalcolaModuli puts 1e300 in Wy(6).
    ''' </summary>
    Public Property Fiinf() As Double
        Get
            Return cFiinf
        End Get
        Set(ByVal Value As Double)
            cFiinf = Value
        End Set
    End Property

    ' Nome della fase della sezione (Fase1, Fase2a, 2b etc.)
    Private _NomeFase As String
    ''' <summary>
    ''' The phase key is compared as an exact string throughout. The known values are Fase1, Fase2a,
    ''' Fase2b, Fase2c, Fase3a, Fase3b, NoCls, Fase2b_NoCls and Fase3a_NoCls. A misspelled value
    ''' matches none of the phase branches.
    ''' </summary>
    Public Property NomeFase() As String
        Get
            Return _NomeFase
        End Get
        Set(ByVal Value As String)
            _NomeFase = Value
        End Set
    End Property

    ' Coefficiente di omogenizzazione reale
    Private _nE As Double
    ''' <summary>
    ''' Divides every concrete area and inertia: Acls, Acop, Jycls, Jycop, Jzcop and the slab parts
    ''' of Jz and Jx. Bar areas and the plastic forces are not divided by it.
    ''' </summary>
    Public Property nE() As Double
        Get
            Return _nE
        End Get
        Set(ByVal Value As Double)
            _nE = Value
        End Set
    End Property
    ' Coefficiente di omogenizzazione reale
    Private cnG As Double
    ''' <summary>
    ''' Set alongside nE by Inizializza. No member of this class reads it.
    ''' </summary>
    Public Property nG() As Double
        Get
            Return cnG
        End Get
        Set(ByVal Value As Double)
            cnG = Value
        End Set
    End Property


    ' Area Flange inferiore
    Public ReadOnly Property Aflinf() As Double
        Get
            ' Sum of both bottom panels' Altot as computed by CPannelliFlange, rather than
            ' binf·tinf. It is used in Area, Sy, Jy and Ssy.
            Return (BottomFlangeSX.Altot + BottomFlangeDX.Altot)
        End Get
    End Property

    ' Area Flange superiore
    Public ReadOnly Property Aflsup() As Double
        Get
            ' Top counterpart. zAflsup and Jyflsup divide by or weight with it.
            Return (TopFlangeSX.Altot + TopFlangeDX.Altot)
        End Get
    End Property

    ' Area Flange inferiore Calcolata con ShL
    Public ReadOnly Property Aflinf_ShL() As Double
        Get
            ' Plate-only shear-lag area binf_ShL·tinf, e.g. 570·25 = 14 250. It feeds Area_ShL,
            ' Sy_ShL and Nabf.
            Return (binf_ShL * _tinf)
        End Get
    End Property

    ' Area Flange superiore Calcolata con ShL
    Public ReadOnly Property Aflsup_ShL() As Double
        Get
            ' Top counterpart, e.g. 720·20 = 14 400. It feeds Natf.
            Return (bsup_ShL * _tsup)
        End Get
    End Property

    ' Area anima
    Public ReadOnly Property Aw() As Double
        Get
            ' Vertical height times horizontal thickness, e.g. 1940·16.56 ≈ 32 130. This equals
            ' the web's true area hwr·twr.
            Return (hwt * twt)
        End Get
    End Property

    ' Area cls 
    Public ReadOnly Property Acls() As Double
        Get
            ' Homogenised slab area. For example 2500·250/6 ≈ 104 167; at nE = 1e300 it is
            ' negligible.
            Return (_bcls * _tcls / _nE)
        End Get
    End Property

    ' Diventa ridondante in questa procedura perch prendo per buono l'ipotesi che le coppelle sia sempre presente anche a Fase1 e con la stessa geometria
    Private _Area As Double = 0

    ' Area coppelle
    Public ReadOnly Property Acop() As Double
        Get
            If IsCalcCoppella = True Then
                ' Trapezoid area (b1 + bsup)·hcop/2 divided by nE. With b1 = bsup = 600, hcop = 60
                ' and nE = 6 it is 6000.
                Return ((_b1 + _bsup) * _hcop / 2 / _nE)
            Else
                Return 0
            End If
        End Get
    End Property

    ' Area ferri superiori
    Public ReadOnly Property Afisup() As Double
        Get
            ' Fase1 has no bars at all. In every other phase, the NoCls ones included, the area is
            ' nbsup·π·Fisup²/4 and is not divided by nE. For example 20.83·201.06 ≈ 4188.
            If NomeFase = "Fase1" Then
                Return 0
            Else
                Return nbsup * Math.PI * cFisup ^ 2 / 4
            End If
        End Get
    End Property

    ' Area ferri inferiori
    Public ReadOnly Property Afiinf() As Double
        Get
            ' Bottom bars follow the same rule, using nbinf and Fiinf.
            If NomeFase = "Fase1" Then
                Return 0
            Else
                Return nbinf * Math.PI * cFiinf ^ 2 / 4
            End If
        End Get
    End Property

    ' Baricentro assoluto ala inferioe delle sezione metallica 
    Public ReadOnly Property zAflinf() As Double
        Get
            ' Area-weighted mean of the panels' ygAltot, used as an absolute height from the steel
            ' underside. It divides by Aflinf, so the panels need a nonzero total area.
            Return (BottomFlangeSX.Altot * BottomFlangeSX.ygAltot + BottomFlangeDX.Altot * BottomFlangeDX.ygAltot) / Aflinf
        End Get
    End Property

    ' Baricentro assoluto ala superiore
    Public ReadOnly Property zAflsup() As Double
        Get
            ' The top panels' ygAltot is measured down from the steel top, so the weighted offset
            ' is subtracted from hmet.
            Return _hmet - (TopFlangeSX.Altot * TopFlangeSX.ygAltot + TopFlangeDX.Altot * TopFlangeDX.ygAltot) / Aflsup
        End Get
    End Property

    ' Baricentro assoluto anima 
    Public ReadOnly Property zAw() As Double
        Get
            ' Web mid-height measured vertically: tinf + hwt/2, e.g. 40 + 970 = 1010.
            Return hwt / 2 + _tinf
        End Get
    End Property

    ' Baricentro assoluto cls
    Public ReadOnly Property zAcls() As Double
        Get
            ' Slab mid-depth above the coppella, e.g. 2000 + 60 + 125 = 2185.
            Return _hmet + _hcop + _tcls / 2
        End Get
    End Property

    ' Baricentro assoluto cls
    Public ReadOnly Property zAcop() As Double
        Get
            ' Trapezoid centroid measured down from the b1 edge at hmet + hcop by hcop(b1 +
            ' 2bsup)/(3(b1 + bsup)). With b1 = bsup = 600 and hcop = 60 the offset is 30, giving
            ' hmet + 30.
            Return _hmet + (_hcop - _hcop / 3 * (_b1 + 2 * _bsup) / (_b1 + bsup))
        End Get
    End Property

    ' Baricentro assoluto ferri superiori
    Public ReadOnly Property zAfisup() As Double
        Get
            ' Top bar height: slab top less csup.
            Return _hmet + _hcop + _tcls - _csup
        End Get
    End Property

    ' Baricentro assoluto ferri inferiori
    Public ReadOnly Property zAfiinf() As Double
        Get
            ' Bottom bar height: slab underside plus cinf.
            Return _hmet + _hcop + _cinf
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area flangia inferiore
    Public ReadOnly Property zGAflinf() As Double
        Get
            ' Signed offsets from the section centroid. Parts below zG come out negative, and the
            ' signs in Jy and Ssy rely on that.
            Return zAflinf - zG
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area flangia superiore
    Public ReadOnly Property zGAflsup() As Double
        Get
            Return zAflsup - zG
        End Get
    End Property

    ' Excentricita esterna al nodo asse acciaio
    Public ReadOnly Property EccESTR_G() As Double
        Get
            ' Height from the section centroid up to the steel top, hmet − zG.
            Return _hmet - zG
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area anima
    Public ReadOnly Property zGAw() As Double
        Get
            ' Web offset from zG; squared in Jy, so its sign does not matter there.
            Return zAw - zG
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area cls
    Public ReadOnly Property zGAcls() As Double
        Get
            Return zAcls - zG
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area cls
    Public ReadOnly Property zGAcop() As Double
        Get
            Return zAcop - zG
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area ferri superiori
    Public ReadOnly Property zGAfisup() As Double
        Get
            Return zAfisup - zG
        End Get
    End Property

    ' Baricentro relativo alla sezione totale area ferri inferiori
    Public ReadOnly Property zGAfiinf() As Double
        Get
            Return zAfiinf - zG
        End Get
    End Property


    ' Momento d'inerzia piattabanda inferiore
    Public ReadOnly Property Jyflinf() As Double
        Get
            ' Inertia of the bottom flange about its own combined centroid zAflinf: each panel's
            ' Jltot plus its parallel-axis term. The shift from zAflinf to zG is added later in
            ' Jy.
            Return BottomFlangeSX.Jltot + BottomFlangeSX.Altot * (BottomFlangeSX.ygAltot - zAflinf) ^ 2 _
                                         + BottomFlangeDX.Jltot + BottomFlangeDX.Altot * (BottomFlangeDX.ygAltot - zAflinf) ^ 2
        End Get
    End Property

    ' Momento d'inerzia piattabanda superiore
    Public ReadOnly Property Jyflsup() As Double
        Get
            ' Each top panel's ygAltot is turned into an absolute height as hmet − ygAltot before
            ' taking its offset from zAflsup.
            Return TopFlangeSX.Jltot + TopFlangeSX.Altot * (_hmet - TopFlangeSX.ygAltot - zAflsup) ^ 2 _
                                     + TopFlangeDX.Jltot + TopFlangeDX.Altot * (_hmet - TopFlangeDX.ygAltot - zAflsup) ^ 2
        End Get
    End Property

    ' Momento d'inerzia anima
    Public ReadOnly Property Jyw() As Double
        Get
            ' Web self-inertia hwt³·twt/12 from vertical height and horizontal thickness.
            Return hwt ^ 3 * _twt / 12
        End Get
    End Property

    ' Momento d'inerzia cls ridotto
    Public ReadOnly Property Jycls() As Double
        Get
            ' Slab self-inertia divided by nE, so it vanishes when nE is 1e300.
            Return (_bcls * _tcls ^ 3 / 12 / _nE)
        End Get
    End Property

    ' Momento d'inerzia cls ridotto
    Public ReadOnly Property Jycop() As Double
        Get
            If IsCalcCoppella = True Then
                ' Centroidal inertia of a trapezoid, h³(b1² + 4b1·bsup + bsup²)/(36(b1 + bsup)),
                ' divided by nE. For b1 = bsup = b it reduces to b·h³/12.
                Return (_b1 ^ 2 + 4 * _b1 * _bsup + _bsup ^ 2) / (36 * (_b1 + _bsup)) * _hcop ^ 3 / _nE
            Else
                Return 0
            End If
        End Get
    End Property

    ' Momento d'inerzia cls ridotto
    Public ReadOnly Property Jzcop() As Double
        Get
            If IsCalcCoppella = True Then
                ' Lateral inertia of the coppella, treated as a rectangle of mean width (b1 +
                ' bsup)/2, divided by nE.
                Return 1 / 12 * _hcop * ((_b1 + _bsup) / 2) ^ 3 / _nE
            Else
                Return 0
            End If
        End Get
    End Property

    ' Area del concio
    Public ReadOnly Property Area() As Double
        Get
            ' Sum of all homogenised components with full, not shear-lag, flange areas. It is
            ' cached with 0 as the empty marker, and zG, z0 and CalcolaModuli all build on it.
            If _Area = 0 Then _Area = Aflinf + Aflsup + Aw + Acls + Acop + Afisup + Afiinf
            Return _Area
        End Get
    End Property

    ' Area del concio
    Public ReadOnly Property Area_ShL() As Double
        Get
            ' Shear-lag variant that swaps in Aflinf_ShL and Aflsup_ShL. It is recomputed on every
            ' read.
            Return Aflinf_ShL + Aflsup_ShL + Aw + Acls + Acop + Afisup + Afiinf
        End Get
    End Property

    Private _Sy As Double = 0    ' Momento statico reale
    Public ReadOnly Property Sy() As Double
        Get
            ' First moment of every component about z = 0 at its absolute centroid height; zG = Sy
            ' / Area.
            If _Sy = 0 Then _Sy = Aflinf * zAflinf + Aflsup * zAflsup + Aw * zAw + Acls * zAcls + Acop * zAcop + Afisup * zAfisup + Afiinf * zAfiinf
            Return _Sy
        End Get
    End Property

    Public ReadOnly Property Sy_ShL() As Double
        Get
            Return Aflinf_ShL * zAflinf + Aflsup_ShL * zAflsup + Aw * zAw + Acls * zAcls + Acop * zAcop + Afisup * zAfisup + Afiinf * zAfiinf
        End Get
    End Property

    ' Baricentro della sezione totale
    Private _zG As Double = 0
    Public ReadOnly Property zG() As Double
        Get
            ' Cached only once Area is positive. For example Sy = 1.2e8 with Area = 80 000 gives
            ' zG = 1500. Jy, every zGA* offset, z0, EccESTR_G and all Wy/Ssy depend on it.
            If (_zG = 0 And Area > 0) Then _zG = Sy / Area
            Return _zG
        End Get
    End Property

    Public ReadOnly Property zG_ShL() As Double
        Get
            ' Recomputed on each read from Sy_ShL and Area_ShL; the guard tests Area.
            If Area > 0 Then
                Return Sy_ShL / Area_ShL
            Else
                Return Nothing
            End If
        End Get
    End Property

    ' Momento d'inerzia della sezione metallica , inclua il tratto tra i baricentri superiore e inferiore
    Private _Jy As Double = 0
    Public ReadOnly Property Jy() As Double
        Get
            ' Parallel-axis sum about zG: each component's own inertia plus area × squared offset,
            ' with bars adding only the transfer term. It uses full flange areas and nE-scaled
            ' concrete. The first read, normally in CalcolaModuli, fixes the cached value.
            If _Jy = 0 Then _Jy = Jyflinf + Aflinf * zGAflinf ^ 2 + Jyflsup + Aflsup * zGAflsup ^ 2 + Jyw + Aw * zGAw ^ 2 + Jycls + Acls * zGAcls ^ 2 + Jycop + Acop * zGAcop ^ 2 + Afisup * zGAfisup ^ 2 + Afiinf * zGAfiinf ^ 2
            Return _Jy
        End Get
    End Property

    ' Momento d'inerzia polare
    Public ReadOnly Property Jz() As Double
        Get
            ' Lateral inertia as a sum of rectangles about the vertical axis. It uses nominal
            ' binf, bsup and hwr rather than the panels, with the slab divided by nE.
            Return tinf * binf ^ 3 / 12 + tsup * bsup ^ 3 / 12 + twr ^ 3 * hwr / 12 + tcls * bcls ^ 3 / 12 / nE + Jzcop
        End Get
    End Property

    ' Momento d'inerzia torsionale
    Public ReadOnly Property Jx() As Double
        Get
            ' Thin-walled torsion sum of t³·b/3 for each plate; the slab term uses 1/6 and is
            ' divided by nE.
            Return 1 / 3 * tinf ^ 3 * binf + 1 / 3 * tsup ^ 3 * bsup + 1 / 3 * twr ^ 3 * hwr + 1 / 6 * tcls ^ 3 * bcls / nE
        End Get
    End Property

    ' Area di taglio asse y
    Public ReadOnly Property Asy() As Double
        Get
            ' Flange plate area for shear along y, e.g. 25·600 + 20·800 = 31 000.
            Return tinf * binf + tsup * bsup
        End Get
    End Property

    ' Area di taglio asse z
    Public ReadOnly Property Asz() As Double
        Get
            ' Web shear area from the normal thickness twr and the vertical height hwt.
            Return twr * hwt
        End Get
    End Property

    ' Momenti resistenti della sezione
    Private _Wy(8) As Double
    ''' <summary>
    ''' Default indexer: section(i) reads Wy(i). Valid indices are 0–8 (nine elements), one per
    ''' fibre level set by CalcolaModuli.
    ''' </summary>
    Default Public Property Wy(ByVal i As Integer) As Double
        Get
            Return _Wy(i)
        End Get
        Set(ByVal Value As Double)
            _Wy(i) = Value
        End Set
    End Property

    ' Momenti statici della sezione
    Private _Ssy(8) As Double
    ''' <summary>
    ''' First moments about zG. CalcolaModuli sets only indices 0–4; 5–8 stay 0.
    ''' </summary>
    Public Property Ssy(ByVal i As Integer) As Double
        Get
            Return _Ssy(i)
        End Get
        Set(ByVal Value As Double)
            _Ssy(i) = Value
        End Set
    End Property

    Private _IsTopFlangeDw40 As Boolean
    ''' <summary>
    ''' When True, fyatf asks calc_fy for thickness 40 instead of tsup.
    ''' </summary>
    Public Property IsTopFlangeDw40() As Boolean
        Get
            Return _IsTopFlangeDw40
        End Get
        Set(ByVal value As Boolean)
            _IsTopFlangeDw40 = value
        End Set
    End Property

    Private _IsBottomFlangeDw40 As Boolean
    ''' <summary>
    ''' When True, fyabf asks calc_fy for thickness 40 instead of tinf.
    ''' </summary>
    Public Property IsBottomFlangeDw40() As Boolean
        Get
            Return _IsBottomFlangeDw40
        End Get
        Set(ByVal value As Boolean)
            _IsBottomFlangeDw40 = value
        End Set
    End Property

    Public ReadOnly Property fyabf() As Double
        Get
            ' Not cached, so it follows tinf and the flag directly. It reads AccCarp, which must
            ' already be set.
            If _IsBottomFlangeDw40 = True Then
                Return calc_fy(40, AccCarp.SteelTableBottomFlange)
            Else
                Return calc_fy(_tinf, AccCarp.SteelTableBottomFlange)
            End If
        End Get
    End Property

    Public ReadOnly Property fyatf() As Double
        Get
            ' Top-flange yield, by tsup or 40, from the top-flange table.
            If _IsTopFlangeDw40 = True Then
                Return calc_fy(40, AccCarp.SteelTableTopFlange)
            Else
                Return calc_fy(_tsup, AccCarp.SteelTableTopFlange)
            End If
        End Get
    End Property

    Public ReadOnly Property fyaw() As Double
        Get
            ' Web yield by twr from the web table; there is no Dw40 option for the web.
            Return calc_fy(_twr, AccCarp.SteelTableWeb)
        End Get
    End Property

    ' Resistenza di calcolo dell'acciaio
    Public ReadOnly Property fydabf() As Double
        Get
            ' Design values divide by AccCarp.gammaM0, e.g. 355 / 1.05 ≈ 338.1.
            Return (fyabf / AccCarp.gammaM0)
        End Get
    End Property
    Public ReadOnly Property fydatf() As Double
        Get
            Return (fyatf / AccCarp.gammaM0)
        End Get
    End Property
    Public ReadOnly Property fydaw() As Double
        Get
            Return (fyaw / AccCarp.gammaM0)
        End Get
    End Property


    Public ReadOnly Property eta() As Double
        Get
            ' Returns 1 when the web yield exceeds 460, otherwise AccCarp.etaPlafond.
            If fyaw > 460 Then
                Return 1
            Else
                Return AccCarp.etaPlafond
            End If
        End Get
    End Property

    Public ReadOnly Property fuabf() As Double
        Get
            ' Ultimate strengths always use the actual thickness; the Dw40 flags are not applied
            ' here.
            Return (calc_fu(_tinf, AccCarp.SteelTableBottomFlange))

        End Get
    End Property
    Public ReadOnly Property fuatf() As Double
        Get
            Return (calc_fu(_tsup, AccCarp.SteelTableTopFlange))
        End Get
    End Property

    Public ReadOnly Property fuaw() As Double
        Get
            Return (calc_fu(_twr, AccCarp.SteelTableWeb))
        End Get
    End Property

    ' Resistenze di calcolo del cls e dell'acciaio
    Public ReadOnly Property fcd() As Double
        Get
            ' Both read from the permanent-load concrete held in Cls, whatever the phase.
            Return (Cls.fcd)
        End Get
    End Property
    Public ReadOnly Property fyd() As Double
        Get
            ' fyd comes from the reinforcing steel and is used for the bar forces Nsb and Nst.
            Return (AccArm.fyd) ' Resistenze di calcolo dell'acciaio
        End Get
    End Property

    ' Define epsilon web
    Public ReadOnly Property Epsaw() As Double
        Get
            ' Computed as sqrt(235 / fy): fy = 355 gives 0.814, and fy = 235 gives exactly 1.
            Return (Math.Pow(235 / fyaw, 0.5))
        End Get
    End Property

    ' Define epsilon flange inferiore
    Public ReadOnly Property Epsabf() As Double
        Get
            Return (Math.Pow(235 / fyabf, 0.5))
        End Get
    End Property

    ' Define epsilon flange superiore
    Public ReadOnly Property Epsatf() As Double
        Get
            Return (Math.Pow(235 / fyatf, 0.5))
        End Get
    End Property

    ' Spessore equivalente ferri inferiore
    Public ReadOnly Property teqinf() As Double
        Get
            ' Bottom bar area smeared over the slab width as an equivalent thickness, e.g. 4188 /
            ' 2500 ≈ 1.68. It is 0 without a slab. It sets the gap between the lower and middle
            ' concrete strips.
            If _bcls > 0 Then
                Return Afiinf / _bcls
            Else
                Return 0
            End If
        End Get
    End Property

    ' Spessore equivalente ferri superiore
    Public ReadOnly Property teqsup() As Double
        Get
            ' Top counterpart; it sets the gap between the middle and upper concrete strips.
            If _bcls > 0 Then
                Return Afisup / _bcls
            Else
                Return 0
            End If
        End Get
    End Property

    ' Definisco lo zbaricentro minimo della piattabanda inferiore del concio
    Public ReadOnly Property zabfmin() As Double
        Get
            ' Height bands for the plastic model. The bottom flange spans 0..tinf and the top
            ' flange tinf + hwt..hmet.
            Return 0
        End Get
    End Property

    ' Definisco lo zbaricentro massimo della piattabanda inferiore del concio
    Public ReadOnly Property zabfmax() As Double
        Get
            Return _tinf
        End Get
    End Property

    ' Definisco lo zbaricentro minimo della piattabanda superiore del concio
    Public ReadOnly Property zatfmin() As Double
        Get
            ' hwt is cached, so this band moves only after ResetVariabiliCache.
            Return _tinf + hwt
        End Get
    End Property

    ' Definisco lo zbaricentro massimo della piattabanda superiore del concio
    Public ReadOnly Property zatfmax() As Double
        Get
            Return _hmet
        End Get
    End Property

    ' Definisco lo zbaricentro minimo della coppella del concio
    Public ReadOnly Property zclrmin() As Double
        Get
            ' The slab is split into three concrete strips around the two smeared bar layers.
            ' Example: hmet 2000, hcop 60, tcls 250, cinf = csup = 50, teq 2. That gives the lower
            ' strip 2060–2109, the middle 2111–2259 and the upper 2261–2310.
            Return (_hmet + _hcop)
        End Get
    End Property

    ' Definisco lo zbaricentro massimo della coppella del concio
    Public ReadOnly Property zclrmax() As Double
        Get
            ' The lower strip stops half an equivalent bar thickness below the bottom bars.
            Return _hmet + _hcop + _cinf - teqinf / 2
        End Get
    End Property

    ' Definisco lo zbaricentro minimo della coppella del concio
    Public ReadOnly Property zclurmin() As Double
        Get
            ' The middle strip starts half an equivalent bar thickness above the bottom bars.
            Return _hmet + _hcop + _cinf + teqinf / 2
        End Get
    End Property

    ' Definisco lo zbaricentro massimo della coppella del concio
    Public ReadOnly Property zclurmax() As Double
        Get
            ' The middle strip ends half an equivalent thickness below the top bars.
            Return _hmet + _hcop + _tcls - _csup - teqsup / 2
        End Get
    End Property

    ' Definisco lo zbaricentro minimo della coppella del concio
    Public ReadOnly Property zcurmin() As Double
        Get
            Return _hmet + _hcop + _tcls - _csup + teqsup / 2
        End Get
    End Property

    ' Definisco lo zbaricentro massimo della coppella del concio
    Public ReadOnly Property zcurmax() As Double
        Get
            Return _hmet + _hcop + _tcls
        End Get
    End Property

    Public ReadOnly Property Aclr() As Double
        Get
            ' Gross strip area, not divided by nE: 2500 × 49 = 122 500 in the example. Aclur and
            ' Acur follow the same pattern.
            Return _bcls * (zclrmax - zclrmin)
        End Get
    End Property

    Public ReadOnly Property Aclur() As Double
        Get
            Return _bcls * (zclurmax - zclurmin)
        End Get
    End Property

    Public ReadOnly Property Acur() As Double
        Get
            Return _bcls * (zcurmax - zcurmin)
        End Get
    End Property

    Private _Nabf As Double = 0
    Public ReadOnly Property Nabf() As Double
        Get
            ' Plastic force of the shear-lag reduced bottom flange. It is cached, so betaSLU or
            ' thickness changes need ResetVariabiliCache.
            If _Nabf = 0 Then _Nabf = Aflinf_ShL * fydabf
            Return _Nabf
        End Get
    End Property

    Private _Naw As Double = 0
    Public ReadOnly Property Naw() As Double
        Get
            ' Web plastic force from the full web area at the web design strength.
            If _Naw = 0 Then _Naw = Aw * fydaw
            Return _Naw
        End Get
    End Property

    Private _Natf As Double = 0
    Public ReadOnly Property Natf() As Double
        Get
            ' Top flange plastic force from its shear-lag area.
            If _Natf = 0 Then _Natf = Aflsup_ShL * fydatf
            Return _Natf
        End Get
    End Property

    Private _Ncop As Double = 0
    Public ReadOnly Property Ncop() As Double
        Get
            If _Ncop = 0 Then
                If IsCalcCoppella = True Then
                    ' K_Incr is 0 at Fase1, so the coppella adds nothing there. Otherwise the
                    ' force is the gross trapezoid area × fcd, not divided by nE. A zero result
                    ' stays uncached and is rebuilt on each read.
                    Dim K_Incr As Double = IIf(NomeFase = "Fase1", 0, 1)
                    _Ncop = (_b1 + _bsup) * _hcop / 2 * fcd * K_Incr
                Else
                    _Ncop = 0
                End If
            End If
            Return _Ncop
        End Get
    End Property

    Private _Nclr As Double = 0
    Public ReadOnly Property Nclr() As Double
        Get
            If _Nclr = 0 Then
                ' Every slab and bar force uses the same Fase1 gate, so NplSoletta is 0 at Fase1.
                Dim K_Incr As Double = IIf(NomeFase = "Fase1", 0, 1)
                _Nclr = Aclr * fcd * K_Incr
            End If
            Return _Nclr
        End Get
    End Property

    Private _Nsb As Double = 0
    Public ReadOnly Property Nsb() As Double
        Get
            If _Nsb = 0 Then
                Dim K_Incr As Double = IIf(NomeFase = "Fase1", 0, 1)
                ' Bottom bars yield at fyd of the reinforcing steel. Afiinf is already 0 at Fase1,
                ' so K_Incr only confirms that.
                _Nsb = Afiinf * fyd * K_Incr
            End If
            Return _Nsb
        End Get
    End Property

    Private _Nclur As Double = 0
    Public ReadOnly Property Nclur() As Double
        Get
            If _Nclur = 0 Then
                Dim K_Incr As Double = IIf(NomeFase = "Fase1", 0, 1)
                _Nclur = Aclur * fcd * K_Incr
            End If
            Return _Nclur
        End Get
    End Property

    Private _Nst As Double = 0
    Public ReadOnly Property Nst() As Double
        Get
            If _Nst = 0 Then
                Dim K_Incr As Double = IIf(NomeFase = "Fase1", 0, 1)
                ' Top bars at fyd, with the same gate.
                _Nst = Afisup * fyd * K_Incr
            End If
            Return _Nst
        End Get
    End Property

    Private _Ncur As Double = 0
    Public ReadOnly Property Ncur() As Double
        Get
            If _Ncur = 0 Then
                Dim K_Incr As Double = IIf(NomeFase = "Fase1", 0, 1)
                _Ncur = Acur * fcd * K_Incr
            End If
            Return _Ncur
        End Get
    End Property

    Private _NplSoletta As Double = 0
    Public ReadOnly Property NplSoletta()
        Get
            ' Sum of the six slab forces: coppella, three concrete strips and two bar layers.
            If _NplSoletta = 0 Then _NplSoletta = Ncop() + Nclr() + Nsb() + Nclur() + Nst() + Ncur()
            Return _NplSoletta
        End Get
    End Property

    Public ReadOnly Property zNabf() As Double
        Get
            ' Each force acts at its area centroid. The z* members below give those heights.
            Return zAflinf
        End Get
    End Property

    Public ReadOnly Property zNaw() As Double
        Get
            Return zAw
        End Get
    End Property

    Public ReadOnly Property zNatf() As Double
        Get
            Return zAflsup
        End Get
    End Property

    Public ReadOnly Property zNcop() As Double
        Get
            Return zAcop
        End Get
    End Property

    Public ReadOnly Property zNclr() As Double
        Get
            ' Mid-height of the lower strip: 2060 + 49/2 = 2084.5 in the example.
            Return _hmet + _hcop + (zclrmax - zclrmin) / 2
        End Get
    End Property

    Public ReadOnly Property zNsb() As Double
        Get
            Return zAfiinf
        End Get
    End Property

    Public ReadOnly Property zNclur() As Double
        Get
            ' zAfiinf + teqinf/2 equals zclurmin, so this is the middle strip's mid-height: 2111 +
            ' 74 = 2185.
            Return zAfiinf + teqinf / 2 + (zclurmax - zclurmin) / 2
        End Get
    End Property

    Public ReadOnly Property zNst() As Double
        Get
            Return zAfisup
        End Get
    End Property

    Public ReadOnly Property zNcur() As Double
        Get
            ' Upper strip mid-height from the top bar layer: 2261 + 24.5 = 2285.5.
            Return zAfisup + teqsup / 2 + (zcurmax - zcurmin) / 2
        End Get
    End Property

    ' Forza normal Positiva Plastica resistente Piattabande,Anima,Coppelle
    ' Il metodo  chiamato da VerificheEC4 per ricavare la L eccentrica in VB6
    Public ReadOnly Property Nplpos() As Double
        Get
            ' Steel plates and both bar layers with a positive sign; no concrete term enters.
            Return (Nabf + Naw + Natf + Nsb + Nst)
        End Get
    End Property

    ' Forza normal Plastica resistente Piattabande,Anima,Coppelle non reagenti
    Public ReadOnly Property Nplneg() As Double
        Get
            ' Every steel, bar, coppella and concrete-strip force, summed and returned negative.
            Return (-(Nabf + Naw + Natf + Nsb + Nst + Ncop() + Nclr() + Nclur() + Ncur()))
        End Get
    End Property

    ' Forza normal Plastica resistente ai fini delle classificazione
    Public ReadOnly Property Nplfpos() As Double
        Get
            ' Same as Nplpos but without the web force.
            Return (Nabf + Natf + Nsb + Nst)
        End Get
    End Property

    ' Forza normal Plastica resistente ai fini delle classificazione
    Public ReadOnly Property Nplfneg() As Double
        Get
            ' Same as Nplneg but without the web force.
            Return (-(Nabf + Natf + Nsb + Nst + Ncop() + Nclr() + Nclur() + Ncur()))
        End Get
    End Property

    Private cNcRit As Object
    ''' <summary>
    ''' Held in an Object field, with values converted by the Double accessors. SigmacRit reads it.
    ''' </summary>
    Public Property NcRit() As Double
        Get
            Return cNcRit
        End Get
        Set(ByVal Value As Double)
            cNcRit = Value
        End Set
    End Property

    Public ReadOnly Property SigmacRit() As Double
        Get
            'Controllo se ho inserito la cls senno ovviamente   Sigmac = 0
            If NomeFase = "Fase2b" Or NomeFase = "Fase2b_NoCls" Then
                ' Only Fase2b and Fase2b_NoCls with a slab produce a value: −NcRit over the gross
                ' slab area bcls·tcls. For example NcRit = 1e6 over 625 000 gives −1.6; a positive
                ' force gives a negative stress.
                If bcls > 0 Then
                    Return -NcRit / (bcls * tcls)
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Private cMcRit As Double
    ''' <summary>
    ''' Stored only; no member of this class reads it.
    ''' </summary>
    Public Property McRit() As Double
        Get
            Return cMcRit
        End Get
        Set(ByVal Value As Double)
            cMcRit = Value
        End Set
    End Property

    Private _NcTerm As Object
    ''' <summary>
    ''' Object-backed like NcRit. SigmacTerm reads it.
    ''' </summary>
    Public Property NcTerm() As Double
        Get
            Return _NcTerm
        End Get
        Set(ByVal Value As Double)
            _NcTerm = Value
        End Set
    End Property

    Private _McTerm As Double
    Public Property McTerm() As Double
        Get
            Return _McTerm
        End Get
        Set(ByVal Value As Double)
            _McTerm = Value
        End Set
    End Property

    Public ReadOnly Property SigmacTerm() As Double
        Get
            'Controllo se ho inserito la cls senno ovviamente   Sigmac = 0
            If NomeFase = "Fase3a" Or NomeFase = "Fase3a_NoCls" Then
                ' The Fase3a counterpart of SigmacRit: −NcTerm / (bcls·tcls) for Fase3a and
                ' Fase3a_NoCls, else 0.
                If bcls > 0 Then
                    Return -NcTerm / (bcls * tcls)
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    ' EPS UNIF
    Private _EpsUnifRit As Object
    ''' <summary>
    ''' The four strain values are kept in Object fields and are only stored and returned here.
    ''' </summary>
    Public Property EpsUnifRit() As Double
        Get
            Return _EpsUnifRit
        End Get
        Set(ByVal Value As Double)
            _EpsUnifRit = Value
        End Set
    End Property

    ' EPS Grad all'estradosso della soletta
    Private _EpsGradRit As Object
    Public Property EpsGradRit() As Double
        Get
            Return _EpsGradRit
        End Get
        Set(ByVal Value As Double)
            _EpsGradRit = Value
        End Set
    End Property

    ' EPS UNIF
    Private _EpsUnifTerm As Object
    Public Property EpsUnifTerm() As Double
        Get
            Return _EpsUnifTerm
        End Get
        Set(ByVal Value As Double)
            _EpsUnifTerm = Value
        End Set
    End Property

    ' EPS Grad all'estradosso della soletta
    Private _EpsGradTerm As Object
    Public Property EpsGradTerm() As Double
        Get
            Return _EpsGradTerm
        End Get
        Set(ByVal Value As Double)
            _EpsGradTerm = Value
        End Set
    End Property

    'A aggiunta della soletta
    Private _a As Double
    ''' <summary>
    ''' Copied into each flange panel's a and passed to every stiffener check's Inizializza.
    ''' </summary>
    Public Property a() As Double
        Get
            Return _a
        End Get
        Set(ByVal value As Double)
            _a = value
        End Set
    End Property

    Private _h1 As Double
    ''' <summary>
    ''' Compared with tsup in NPanel and passed, with h1r, to Def_PannelliAnima.
    ''' </summary>
    Public Property h1() As Double
        Get
            Return _h1
        End Get
        Set(ByVal value As Double)
            _h1 = value
        End Set
    End Property

    Private _h2 As Double
    ''' <summary>
    ''' Compared with tsup and h1 in NPanel and passed, with h2r, to Def_PannelliAnima.
    ''' </summary>
    Public Property h2() As Double
        Get
            Return _h2
        End Get
        Set(ByVal value As Double)
            _h2 = value
        End Set
    End Property

    Private _h1r As Double = 0
    Public ReadOnly Property h1r() As Double
        Get
            ' Divided by cos(alfaw) and cached. The web stiffener checks receive h1r − tsupr.
            If _h1r = 0 Then _h1r = _h1 / Math.Cos(alfaw * Math.PI / 180)
            Return _h1r
        End Get
    End Property

    Private _h2r As Double = 0
    Public ReadOnly Property h2r() As Double
        Get
            If _h2r = 0 Then _h2r = _h2 / Math.Cos(alfaw * Math.PI / 180)
            Return _h2r
        End Get
    End Property

    Private _NPanel As Integer = 0
    Public ReadOnly Property NPanel() As Integer
        Get
            ' Panel count from h1 and h2 against tsup. h1 ≤ tsup gives 1; h1 > tsup with h2 < tsup
            ' gives 2; h1 > tsup with h2 > h1 gives 3. For tsup = 20, h1 = 400, h2 = 0 the result
            ' is 2. Other combinations leave 0, which is not cached.
            If _NPanel = 0 Then
                If _h1 <= _tsup Then _NPanel = 1
                If _h1 > _tsup And _h2 < _tsup Then _NPanel = 2
                If _h1 > _tsup And _h2 > _h1 Then _NPanel = 3
            End If
            Return _NPanel
        End Get
    End Property

    ' IRRIGIDIMENTI TRAVERSALI
    Private _bsldx As Double
    ''' <summary>
    ''' Right web stiffener plate width. It enters Asl, Ssl and Isl with positive lever arms.
    ''' </summary>
    Public Property bsldx() As Double
        Get
            Return _bsldx
        End Get
        Set(ByVal Value As Double)
            _bsldx = Value
        End Set
    End Property

    Private _tbsldx As Double
    Public Property tbsldx() As Double
        Get
            Return _tbsldx
        End Get
        Set(ByVal Value As Double)
            _tbsldx = Value
        End Set
    End Property

    Private _hsldx As Double
    Public Property hsldx() As Double
        Get
            Return _hsldx
        End Get
        Set(ByVal Value As Double)
            _hsldx = Value
        End Set
    End Property

    Private _thsldx As Double
    Public Property thsldx() As Double
        Get
            Return _thsldx
        End Get
        Set(ByVal Value As Double)
            _thsldx = Value
        End Set
    End Property

    Private _bslsx As Double
    ''' <summary>
    ''' Left web stiffener plate width. It enters Ssl and Isl with negative lever arms.
    ''' </summary>
    Public Property bslsx() As Double
        Get
            Return _bslsx
        End Get
        Set(ByVal Value As Double)
            _bslsx = Value
        End Set
    End Property

    Private _tbslsx As Double
    Public Property tbslsx() As Double
        Get
            Return _tbslsx
        End Get
        Set(ByVal Value As Double)
            _tbslsx = Value
        End Set
    End Property

    Private _hslsx As Double
    Public Property hslsx() As Double
        Get
            Return _hslsx
        End Get
        Set(ByVal Value As Double)
            _hslsx = Value
        End Set
    End Property

    Private _thslsx As Double
    Public Property thslsx() As Double
        Get
            Return _thslsx
        End Get
        Set(ByVal Value As Double)
            _thslsx = Value
        End Set
    End Property

    Private _IsWebSlsx_NoStiff As Boolean = True
    ''' <summary>
    ''' Defaults to True until Inizializza overwrites it from the caller's flag.
    ''' </summary>
    Public Property IsWebSlsx_NoStiff() As Boolean
        Get
            Return _IsWebSlsx_NoStiff
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSlsx_NoStiff = Value
        End Set
    End Property

    Private _IsWebSlsx_R As Boolean
    Public Property IsWebSlsx_R() As Boolean
        Get
            Return _IsWebSlsx_R
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSlsx_R = Value
        End Set
    End Property

    Private _IsWebSlsx_L As Boolean
    Public Property IsWebSlsx_L() As Boolean
        Get
            Return _IsWebSlsx_L
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSlsx_L = Value
        End Set
    End Property

    Private _IsWebSlsx_T As Boolean
    Public Property IsWebSlsx_T() As Boolean
        Get
            Return _IsWebSlsx_T
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSlsx_T = Value
        End Set
    End Property

    Private _IsWebSldx_NoStiff As Boolean = True
    Public Property IsWebSldx_NoStiff() As Boolean
        Get
            Return _IsWebSldx_NoStiff
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSldx_NoStiff = Value
        End Set
    End Property

    Private _IsWebSldx_R As Boolean
    Public Property IsWebSldx_R() As Boolean
        Get
            Return _IsWebSldx_R
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSldx_R = Value
        End Set
    End Property

    Private _IsWebSldx_L As Boolean
    Public Property IsWebSldx_L() As Boolean
        Get
            Return _IsWebSldx_L
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSldx_L = Value
        End Set
    End Property

    Private _IsWebSldx_T As Boolean
    Public Property IsWebSldx_T() As Boolean
        Get
            Return _IsWebSldx_T
        End Get
        Set(ByVal Value As Boolean)
            _IsWebSldx_T = Value
        End Set
    End Property

    Public ReadOnly Property IsWebStiffSXtoCheck() As Boolean
        Get
            ' Only the plate width is tested; thicknesses and end plates do not matter here.
            If _bslsx > 0 Then Return True Else Return False
        End Get
    End Property

    Public ReadOnly Property IsWebStiffDXtoCheck() As Boolean
        Get
            If _bsldx > 0 Then Return True Else Return False
        End Get
    End Property

    ' Spessore medio dei due irrigidimenti
    Public ReadOnly Property tbsl_average() As Double
        Get
            ' Mean of both thicknesses when both are positive, else the one positive value. For
            ' example 12 and 16 give 14, and 12 and 0 give 12. Two zeros give 0.
            tbsl_average = 0
            If _tbslsx > 0 And _tbsldx > 0 Then tbsl_average = (_tbslsx + _tbsldx) / 2
            If _tbslsx > 0 And _tbsldx = 0 Then tbsl_average = _tbslsx
            If _tbslsx = 0 And _tbsldx > 0 Then tbsl_average = _tbsldx
        End Get
    End Property

    Public ReadOnly Property IsFlangeStiffTopSXtoCheck() As Boolean
        Get
            ' True only with the advanced top-flange option on and a T- or L-shaped left top
            ' panel. Inizializza uses it to decide whether to set up TopFlangeStiffSX.
            If _IsApplyAdvOptTopFlange = True Then
                If TopFlangeSX.IsTshaped = True Or TopFlangeSX.IsLshaped = True Then Return True Else Return False
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property IsFlangeStiffTopDXtoCheck() As Boolean
        Get
            If _IsApplyAdvOptTopFlange = True Then
                If TopFlangeDX.IsTshaped = True Or TopFlangeDX.IsLshaped = True Then Return True Else Return False
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property IsFlangeStiffBotSXtoCheck() As Boolean
        Get
            ' Bottom-flange equivalent, gated by the advanced bottom-flange option.
            If _IsApplyAdvOptBottomFlange = True Then
                If BottomFlangeSX.IsTshaped = True Or BottomFlangeSX.IsLshaped = True Then Return True Else Return False
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property IsFlangeStiffBotDXtoCheck() As Boolean
        Get
            If _IsApplyAdvOptBottomFlange = True Then
                If BottomFlangeDX.IsTshaped = True Or BottomFlangeDX.IsLshaped = True Then Return True Else Return False
            Else
                Return False
            End If
        End Get
    End Property

    Private _IsVertStiffToCheck As Boolean
    ''' <summary>
    ''' Set from Inp_IsVertStiffToCheck; it gates VerticStiff initialisation in Fase3b.
    ''' </summary>
    Public Property IsVertStiffToCheck() As Boolean
        Get
            Return _IsVertStiffToCheck
        End Get
        Set(ByVal Value As Boolean)
            _IsVertStiffToCheck = Value
        End Set
    End Property

    Private _VertStiff_b1 As Double
    ''' <summary>
    ''' Vertical stiffener sizes are passed unchanged to VerticStiff.Inizializza.
    ''' </summary>
    Public Property VertStiff_b1() As Double
        Get
            Return _VertStiff_b1
        End Get
        Set(ByVal Value As Double)
            _VertStiff_b1 = Value
        End Set
    End Property

    Private _VertStiff_t1 As Double
    Public Property VertStiff_t1() As Double
        Get
            Return _VertStiff_t1
        End Get
        Set(ByVal Value As Double)
            _VertStiff_t1 = Value
        End Set
    End Property

    Private _VertStiff_b2 As Double
    Public Property VertStiff_b2() As Double
        Get
            Return _VertStiff_b2
        End Get
        Set(ByVal Value As Double)
            _VertStiff_b2 = Value
        End Set
    End Property

    Private _VertStiff_t2 As Double
    Public Property VertStiff_t2() As Double
        Get
            Return _VertStiff_t2
        End Get
        Set(ByVal Value As Double)
            _VertStiff_t2 = Value
        End Set
    End Property

    Private _VertStiff_IsDouble As Boolean
    ''' <summary>
    ''' Passed as the double-sided flag that only the vertical stiffener check receives.
    ''' </summary>
    Public Property VertStiff_IsDouble() As Boolean
        Get
            Return _VertStiff_IsDouble
        End Get
        Set(ByVal Value As Boolean)
            _VertStiff_IsDouble = Value
        End Set
    End Property

    Private _VertStiff_NoStiff As Boolean = True
    ''' <summary>
    ''' Defaults to True until Inizializza overwrites it.
    ''' </summary>
    Public Property VertStiff_NoStiff() As Boolean
        Get
            Return _VertStiff_NoStiff
        End Get
        Set(ByVal Value As Boolean)
            _VertStiff_NoStiff = Value
        End Set
    End Property

    Private _VertStiff_IsR As Boolean
    Public Property VertStiff_IsR() As Boolean
        Get
            Return _VertStiff_IsR
        End Get
        Set(ByVal Value As Boolean)
            _VertStiff_IsR = Value
        End Set
    End Property

    Private _VertStiff_IsL As Boolean
    Public Property VertStiff_IsL() As Boolean
        Get
            Return _VertStiff_IsL
        End Get
        Set(ByVal Value As Boolean)
            _VertStiff_IsL = Value
        End Set
    End Property

    Private _VertStiff_IsT As Boolean
    Public Property VertStiff_IsT() As Boolean
        Get
            Return _VertStiff_IsT
        End Get
        Set(ByVal Value As Boolean)
            _VertStiff_IsT = Value
        End Set
    End Property

    Private _VertStiff_Nstex As Double
    ''' <summary>
    ''' Passed as the last argument of VerticStiff.Inizializza.
    ''' </summary>
    Public Property VertStiff_Nstex() As Double
        Get
            Return _VertStiff_Nstex
        End Get
        Set(ByVal Value As Double)
            _VertStiff_Nstex = Value
        End Set
    End Property


    '  (EC-211) VALUTAZIONE DELLE SEZIONI RISPETTO ALL'ASSE Y-Y
    ' ------------------------------------------------------------------
    ' Area degli irrigidimenti trasversali
    Private _Asl As Double = 0
    Public ReadOnly Property Asl() As Double
        Get
            ' Both sides' plates (b·tb) plus end plates (h·th). Two 150 × 12 plates without end
            ' plates give 3600.
            If _Asl = 0 Then _Asl = _bsldx * _tbsldx + _hsldx * _thsldx + _bslsx * _tbslsx + _hslsx * _thslsx
            Return _Asl
        End Get
    End Property

    ' Momento statico
    Private _Ssl As Double = 0
    Public ReadOnly Property Ssl() As Double
        Get
            If _Ssl = 0 Then
                _Ssl = 0
                ' First moment about the web mid-plane. Right plates sit at +(b/2 + twr/2), their
                ' end plates at +(b + th/2 + twr/2), and left parts are mirrored negative. With
                ' symmetric plates and twr = 16, 1800·83 − 1800·83 = 0.
                _Ssl += _bsldx * _tbsldx * (_bsldx / 2 + _twr / 2)
                _Ssl += _hsldx * _thsldx * (_bsldx + _thsldx / 2 + _twr / 2)
                _Ssl += _bslsx * _tbslsx * -(_bslsx / 2 + _twr / 2)
                _Ssl += _hslsx * _thslsx * -(_bslsx + _thslsx / 2 + _twr / 2)
            End If
            Return _Ssl
        End Get
    End Property

    ' Baricentro
    Private _esl As Double = 0
    Public ReadOnly Property esl() As Double
        Get
            ' Offset Ssl / Asl. It stays 0 without stiffeners or with symmetric ones, since 0 is
            ' also the not-cached marker.
            If _esl = 0 And Asl > 0 Then _esl = Ssl / Asl
            Return _esl
        End Get
    End Property

    ' Momenti d'inerzia rispetto al baricentro flangia centrale
    Private _Isl As Double = 0
    Public ReadOnly Property Isl() As Double
        Get
            If _Isl = 0 Then
                ' The lever arms are the same as in Ssl: right positive, left negative, measured
                ' from the web mid-plane.
                Dim ZT1 = (_bsldx / 2 + _twr / 2)
                Dim ZT2 = (_bsldx + _thsldx / 2 + _twr / 2)
                Dim ZB1 = -(_bslsx / 2 + _twr / 2)
                Dim ZB2 = -(_bslsx + _thslsx / 2 + _twr / 2)
                ' Own inertias plus parallel-axis terms about esl. Two symmetric 150 × 12 plates
                ' with twr = 16 give 2·(3 375 000 + 1800·83²) = 31 550 400.
                _Isl = _tbsldx * _bsldx ^ 3 / 12 + _tbsldx * _bsldx * (ZT1 - esl) ^ 2 + _
                     +_hsldx * _thsldx ^ 3 / 12 + _hsldx * _thsldx * (ZT2 - esl) ^ 2 + _
                     +_tbslsx * _bslsx ^ 3 / 12 + _bslsx * _tbslsx * (ZB1 - esl) ^ 2 + _
                     +_hslsx * _thslsx ^ 3 / 12 + _hslsx * _thslsx * (ZB2 - esl) ^ 2
            End If
            Return _Isl
        End Get
    End Property

#End Region

#Region "Proprieta' dei materiali"
    ' Evoluzione modulo E
    Public ReadOnly Property Eacc() As Double
        Get
            ' Copied into every flange panel's Eacc during Inizializza.
            Return AccCarp.E
        End Get
    End Property

    Public ReadOnly Property vacc() As Double
        Get
            Return AccCarp.v
        End Get
    End Property

#End Region

#Region " Parametri locali "
    ''' <summary>
    ''' Pre-classification values, per flange and sign of moment, are only stored and returned by
    ''' these accessors.
    ''' </summary>
    Private _preClassTFMpos As Integer
    Public Property preClassTFMpos() As Integer
        Get
            Return _preClassTFMpos
        End Get
        Set(ByVal Value As Integer)
            _preClassTFMpos = Value
        End Set
    End Property

    Private _preClassTFMneg As Integer
    Public Property preClassTFMneg() As Integer
        Get
            Return _preClassTFMneg
        End Get
        Set(ByVal Value As Integer)
            _preClassTFMneg = Value
        End Set
    End Property

    Private _preClassBFMpos As Integer
    Public Property preClassBFMpos() As Integer
        Get
            Return _preClassBFMpos
        End Get
        Set(ByVal Value As Integer)
            _preClassBFMpos = Value
        End Set
    End Property

    Private _preClassBFMneg As Integer
    Public Property preClassBFMneg() As Integer
        Get
            Return _preClassBFMneg
        End Get
        Set(ByVal Value As Integer)
            _preClassBFMneg = Value
        End Set
    End Property

    Private _preClassWMpos As Integer
    Public Property preClassWMpos() As Integer
        Get
            Return _preClassWMpos
        End Get
        Set(ByVal Value As Integer)
            _preClassWMpos = Value
        End Set
    End Property

    Private _preClassWMneg As Integer
    Public Property preClassWMneg() As Integer
        Get
            Return _preClassWMneg
        End Get
        Set(ByVal Value As Integer)
            _preClassWMneg = Value
        End Set
    End Property

    Private _preClassWNpl As Integer
    Public Property preClassWNpl() As Integer
        Get
            Return _preClassWNpl
        End Get
        Set(ByVal Value As Integer)
            _preClassWNpl = Value
        End Set
    End Property

    Private _prePsiWMpos As Double
    Public Property prePsiWMpos() As Double
        Get
            Return _prePsiWMpos
        End Get
        Set(ByVal Value As Double)
            _prePsiWMpos = Value
        End Set
    End Property

    Private _prePsiWMneg As Double
    Public Property prePsiWMneg() As Double
        Get
            Return _prePsiWMneg
        End Get
        Set(ByVal Value As Double)
            _prePsiWMneg = Value
        End Set
    End Property

    Private _preAlfaWMpos As Double
    Public Property preAlfaWMpos() As Double
        Get
            Return _preAlfaWMpos
        End Get
        Set(ByVal Value As Double)
            _preAlfaWMpos = Value
        End Set
    End Property

    Private _preAlfaWMneg As Double
    Public Property preAlfaWMneg() As Double
        Get
            Return _preAlfaWMneg
        End Get
        Set(ByVal Value As Double)
            _preAlfaWMneg = Value
        End Set
    End Property
#End Region

#Region " Pioli "
    Private _dPioli As Double
    ''' <summary>
    ''' Used squared in PRk1 and PRk2 and as the divisor of the h/d ratio in alfaPioli.
    ''' </summary>
    Public Property dPioli() As Double
        Get
            Return _dPioli
        End Get
        Set(ByVal Value As Double)
            _dPioli = Value
        End Set
    End Property

    'altezza del pioli

    Private _hPioli As Double
    ''' <summary>
    ''' Only read through the ratio hPioli / dPioli in alfaPioli.
    ''' </summary>
    Public Property hPioli() As Double
        Get
            Return _hPioli
        End Get
        Set(ByVal Value As Double)
            _hPioli = Value
        End Set
    End Property

    'numero di pioli per metro a cui riferire la forza portata dai pioli
    Private _NPioliMetro As Double
    ''' <summary>
    ''' Stored only. This group and FxelSolettaPioli and LSelSpl below are not read by any member
    ''' here.
    ''' </summary>
    Public Property NPioliMetro() As Double
        Get
            Return _NPioliMetro
        End Get
        Set(ByVal Value As Double)
            _NPioliMetro = Value
        End Set
    End Property

    'sforzo nell'elemento soletta che i pioli devono portare
    Private _FxelSolettaPioli As Double
    Public Property FxelSolettaPioli() As Double
        Get
            Return _FxelSolettaPioli
        End Get
        Set(ByVal Value As Double)
            _FxelSolettaPioli = Value
        End Set
    End Property

    Private _LSelSpl As Double
    Public Property LSelSpl() As Double
        Get
            Return (_LSelSpl)
        End Get
        Set(ByVal Value As Double)
            _LSelSpl = Value
        End Set
    End Property

    ' verifica resistenza tipo 1
    Private _PRk1 As Double = 0
    Public ReadOnly Property PRk1() As Double
        Get
            ' Steel-failure value 0.8·fu·π·d²/4. With fu = 450 and d = 19, 0.8·450·283.5 ≈ 102
            ' 070.
            If _PRk1 = 0 Then _PRk1 = 0.8 * AccPioli.fu * System.Math.PI * _dPioli ^ 2 / 4
            Return (_PRk1)
        End Get
    End Property

    ' verifica resistenza tipo 2
    Private _alfaPioli As Double = 0
    Public ReadOnly Property alfaPioli() As Double
        Get
            If _alfaPioli = 0 Then
                ' 0.2·(h/d + 1) when 3 ≤ h/d ≤ 4, otherwise 1.0. For h = 70 and d = 19, h/d = 3.68
                ' gives 0.937. For h = 100, h/d = 5.26 gives 1.0.
                If _hPioli / dPioli >= 3 And _hPioli / dPioli <= 4 Then
                    _alfaPioli = 0.2 * (_hPioli / dPioli + 1)
                Else
                    _alfaPioli = 1.0#
                End If
            End If
            Return (_alfaPioli)
        End Get
    End Property

    Private _PRk2 As Double = 0
    Public ReadOnly Property PRk2() As Double
        Get
            ' Concrete-failure value 0.29·alfa·d²·√(fck·Ecm) using the permanent concrete. With
            ' alfa 1, d 19, fck 35, Ecm 34 077: 104.69·1092.1 ≈ 114 330.
            If _PRk2 = 0 Then _PRk2 = 0.29 * alfaPioli * _dPioli ^ 2 * Math.Sqrt(Cls.fck * Cls.Ecm)

            Return (_PRk2)
        End Get
    End Property

    Private _PRk As Double = 0
    Public ReadOnly Property PRk() As Double
        Get
            ' The smaller of the two; with the examples above PRk1 ≈ 102 070 governs.
            If _PRk = 0 Then _PRk = IIf(PRk1 <= PRk2, PRk1, PRk2)

            Return _PRk
        End Get
    End Property

    ' resistneza di progetto
    Private _PRd As Double = 0
    Public ReadOnly Property PRd() As Double    ' resistneza di progetto
        Get
            ' Divided by the stud Gammav, e.g. 102 070 / 1.25 ≈ 81 660.
            If _PRd = 0 Then _PRd = PRk / AccPioli.Gammav
            Return _PRd
        End Get
    End Property
#End Region

#Region "Discretizzazione spalmatura coppia Q+- per le verifiche lung. flangia per fase 1"
    ' Stringa per elenco delle altezze della sezione
    Private _StringaElencoSezioni As String
    ''' <summary>
    ''' Space-separated list whose token count NumSezNelConcio returns.
    ''' </summary>
    Public Property StringaElencoSezioni() As String
        Get
            Return _StringaElencoSezioni
        End Get
        Set(ByVal Value As String)
            _StringaElencoSezioni = Value
        End Set
    End Property

    Private _StringaElencohmet As String = "0"
    Public Property StringaElencohmet() As String
        Get
            Return _StringaElencohmet
        End Get
        Set(ByVal Value As String)
            _StringaElencohmet = Value
        End Set
    End Property

    Private _StringaElencobcls As String = "0"
    Public Property StringaElencobcls() As String
        Get
            Return _StringaElencobcls
        End Get
        Set(ByVal Value As String)
            _StringaElencobcls = Value
        End Set
    End Property

    Private _StringaElencobclsSX As String = "0"
    Public Property StringaElencobclsSX() As String
        Get
            Return _StringaElencobclsSX
        End Get
        Set(ByVal Value As String)
            _StringaElencobclsSX = Value
        End Set
    End Property

    ' Stringa per elenco delle tensioni normali sezione 
    Private _StringaElencoAscisse As String = "0"
    Public Property StringaElencoAscisse() As String
        Get
            Return _StringaElencoAscisse
        End Get
        Set(ByVal Value As String)
            _StringaElencoAscisse = Value
        End Set
    End Property

    'Numero di sezioni per questa verifiche
    Public ReadOnly Property NumSezNelConcio() As Integer
        Get
            ' Splits on SepStr and adds 1 to the upper bound: "0 1.5 3" gives 2 + 1 = 3.
            ' Consecutive spaces yield empty tokens that are counted too.
            Return UBound(Split(_StringaElencoSezioni, SepStr)) + 1
        End Get
    End Property

#End Region

#Region "Discretizzazione delle risultanti alla sottrutture lungo la trave principale"

    'Sollecitazione di Taglio caratteristico associato al momento minimo del concio per la verifica della suscettibilit al carrieggio
    Private _vLk As Double
    ''' <summary>
    ''' These values are only stored and returned.
    ''' </summary>
    Public Property vLk() As Double
        Get
            Return _vLk
        End Get
        Set(ByVal Value As Double)
            _vLk = Value
        End Set
    End Property

    Private _vLEdRitVarTerm As Double
    Public Property vLEdRitVarTerm() As Double
        Get
            Return _vLEdRitVarTerm
        End Get
        Set(ByVal Value As Double)
            _vLEdRitVarTerm = Value
        End Set
    End Property

    Private _NpioliRitVarTerm As Double
    Public Property NpioliRitVarTerm() As Double
        Get
            Return _NpioliRitVarTerm
        End Get
        Set(ByVal Value As Double)
            _NpioliRitVarTerm = Value
        End Set
    End Property
#End Region

#Region "Parametri Fatica"
    ' CARRIERGGIO 
    Private _GammaQ As Double
    ''' <summary>
    ''' Fatigue and traffic coefficients in this region are plain stored values unless a getter
    ''' below shows a formula.
    ''' </summary>
    Public Property GammaQ() As Double
        Get
            Return _GammaQ
        End Get
        Set(ByVal Value As Double)
            _GammaQ = Value
        End Set
    End Property

    ' Coefficente di carrieggio fessuristico SLS RARA
    Private _LambdaCarpMom As Double
    Public Property LambdaCarpMom() As Double
        Get
            Return _LambdaCarpMom
        End Get
        Set(ByVal Value As Double)
            _LambdaCarpMom = Value
        End Set
    End Property

    Private _LambdaCarpShear As Double
    Public Property LambdaCarpShear() As Double
        Get
            Return _LambdaCarpShear
        End Get
        Set(ByVal Value As Double)
            _LambdaCarpShear = Value
        End Set
    End Property

    ' FATICA con escursione Massima di TRAFICO 
    Private _Lambda1Mom As Double
    ''' <summary>
    ''' Lambda1Mom and Lambda1Shear are stored from Inizializza but not read here. LambdaMax uses
    ''' only LuceLambda1Mom.
    ''' </summary>
    Public Property Lambda1Mom() As Double
        Get
            Return _Lambda1Mom
        End Get
        Set(ByVal Value As Double)
            _Lambda1Mom = Value
        End Set
    End Property
    Private _LuceLambda1Mom As Double
    Public Property LuceLambda1Mom() As Double
        Get
            Return _LuceLambda1Mom
        End Get
        Set(ByVal Value As Double)
            _LuceLambda1Mom = Value
        End Set
    End Property

    Private _Lambda1Shear As Double
    Public Property Lambda1Shear() As Double
        Get
            Return _Lambda1Shear
        End Get
        Set(ByVal Value As Double)
            _Lambda1Shear = Value
        End Set
    End Property
    Private _LuceLambda1Shear As Double
    Public Property LuceLambda1Shear() As Double
        Get
            Return _LuceLambda1Shear
        End Get
        Set(ByVal Value As Double)
            _LuceLambda1Shear = Value
        End Set
    End Property

    ' Fattore di template dei fattori di carrioggio lambda 1
    Private _IsLam1AutoCalc As Boolean
    ''' <summary>
    ''' Not set by Inizializza and not read by any member of this class.
    ''' </summary>
    Public Property IsLam1AutoCalc() As Boolean
        Get
            Return _IsLam1AutoCalc
        End Get
        Set(ByVal Value As Boolean)
            _IsLam1AutoCalc = Value
        End Set
    End Property


    ' Coefficente di traffico fessuristico SLS RARA
    Private _LambdaS1 As Double
    Public Property LambdaS1() As Double
        Get
            Return _LambdaS1
        End Get
        Set(ByVal Value As Double)
            _LambdaS1 = Value
        End Set
    End Property

    Private _LambdaSArm As Double
    Public Property LambdaSArm() As Double
        Get
            Return _LambdaSArm
        End Get
        Set(ByVal Value As Double)
            _LambdaSArm = Value
        End Set
    End Property

    ' Fattore di traffico per le armature
    Private _FattTrafficoArm As Double
    ''' <summary>
    ''' Defaults to 1 through the optional Inizializza parameter.
    ''' </summary>
    Public Property FattTrafficoArm() As Double
        Get
            Return _FattTrafficoArm
        End Get
        Set(ByVal Value As Double)
            _FattTrafficoArm = Value
        End Set
    End Property

    'SOSTEGNO-MESEZZERIA
    Private _IsSupportxLambda1 As Boolean
    Public Property IsSupportxLambda1() As Boolean
        Get
            Return _IsSupportxLambda1
        End Get
        Set(ByVal Value As Boolean)
            _IsSupportxLambda1 = Value
        End Set
    End Property

    Private _IsMidspanxLambda1 As Boolean
    Public Property IsMidspanxLambda1() As Boolean
        Get
            Return _IsMidspanxLambda1
        End Get
        Set(ByVal Value As Boolean)
            _IsMidspanxLambda1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 2.7 and is replaced by the midspan or support rule when the matching flag is set.
    ''' The support rule runs last, so it wins when both flags are True.
    ''' </summary>
    Public ReadOnly Property LambdaMax()
        Get
            Dim _LambdaMax As Double = 2.7

            ' Midspan rule: 2.5 − 0.5(L − 10)/15 for L ≤ 25 (L = 20 gives 2.167), else 2.0.
            If _IsMidspanxLambda1 = True Then
                If _LuceLambda1Mom <= 25 Then
                    _LambdaMax = 2.5 - 0.5 * (_LuceLambda1Mom - 10) / 15
                Else
                    _LambdaMax = 2
                End If
            End If

            ' Support rule: 1.8 for L ≤ 30, else 1.8 + 0.9(L − 30)/50 (L = 50 gives 2.16). Both
            ' rules use the moment span.
            If _IsSupportxLambda1 = True Then
                If _LuceLambda1Mom <= 30 Then
                    _LambdaMax = 1.8
                Else
                    _LambdaMax = 1.8 + 0.9 * (_LuceLambda1Mom - 30) / 50
                End If
            End If

            Return _LambdaMax
        End Get
    End Property

    'FLANGE PRE-PROCESSATE superiore
    Private _DsigmaRsk_PPsup As Double
    ''' <summary>
    ''' Stored characteristic fatigue resistance; DsigmaRs_PPsup reduces it by ks_PPsup.
    ''' </summary>
    Public Property DsigmaRsk_PPsup() As Double
        Get
            Return _DsigmaRsk_PPsup
        End Get
        Set(ByVal Value As Double)
            _DsigmaRsk_PPsup = Value
        End Set
    End Property

    Private _GammaMf_PPsup As Double
    Public Property GammaMf_PPsup() As Double
        Get
            Return _GammaMf_PPsup
        End Get
        Set(ByVal Value As Double)
            _GammaMf_PPsup = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_PPsup() As Double
        Get
            ' Uses the user value when it is positive, else AccCarp.gammaMf. Every GammaMf_eff_*
            ' member below follows the same fallback.
            Return IIf(_GammaMf_PPsup > 0, _GammaMf_PPsup, AccCarp.gammaMf)
        End Get
    End Property

    Private _tks1_PPsup As Double
    Public Property tks1_PPsup() As Double
        Get
            Return _tks1_PPsup
        End Get
        Set(ByVal Value As Double)
            _tks1_PPsup = Value
        End Set
    End Property

    Private _tks2_PPsup As Double
    Public Property tks2_PPsup() As Double
        Get
            Return _tks2_PPsup
        End Get
        Set(ByVal Value As Double)
            _tks2_PPsup = Value
        End Set
    End Property

    Private _eks_PPsup As Double
    Public Property eks_PPsup() As Double
        Get
            Return _eks_PPsup
        End Get
        Set(ByVal Value As Double)
            _eks_PPsup = Value
        End Set
    End Property

    Public ReadOnly Property ks_PPsup() As Double
        Get
            ' (25/t1)^0.2 / (1 + 6·e/t1 · t1^1.5/(t1^1.5 + t2^1.5)), capped at 1. With e = 0, t1 =
            ' 25 gives 1 and t1 = 50 gives 0.871. A positive eks lowers it further.
            Dim _ks As Double = (25 / _tks1_PPsup) ^ 0.2 / (1 + 6 * _eks_PPsup / _tks1_PPsup * _tks1_PPsup ^ 1.5 / (_tks1_PPsup ^ 1.5 + _tks2_PPsup ^ 1.5))
            Return IIf(_ks < 1, _ks, 1)
        End Get
    End Property

    Public ReadOnly Property DsigmaRs_PPsup() As Double
        Get
            ' Reduced resistance ks × DsigmaRsk, e.g. 0.871 × 80 ≈ 69.7.
            Return ks_PPsup * _DsigmaRsk_PPsup
        End Get
    End Property

    'FLANGE PRE-PROCESSATE inferiore
    Private _DsigmaRsk_PPinf As Double
    Public Property DsigmaRsk_PPinf() As Double
        Get
            Return _DsigmaRsk_PPinf
        End Get
        Set(ByVal Value As Double)
            _DsigmaRsk_PPinf = Value
        End Set
    End Property

    Private _GammaMf_PPinf As Double
    Public Property GammaMf_PPinf() As Double
        Get
            Return _GammaMf_PPinf
        End Get
        Set(ByVal Value As Double)
            _GammaMf_PPinf = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_PPinf() As Double
        Get
            Return IIf(_GammaMf_PPinf > 0, _GammaMf_PPinf, AccCarp.gammaMf)
        End Get
    End Property

    Private _tks1_PPinf As Double
    Public Property tks1_PPinf() As Double
        Get
            Return _tks1_PPinf
        End Get
        Set(ByVal Value As Double)
            _tks1_PPinf = Value
        End Set
    End Property

    Private _tks2_PPinf As Double
    Public Property tks2_PPinf() As Double
        Get
            Return _tks2_PPinf
        End Get
        Set(ByVal Value As Double)
            _tks2_PPinf = Value
        End Set
    End Property

    Private _eks_PPinf As Double
    Public Property eks_PPinf() As Double
        Get
            Return _eks_PPinf
        End Get
        Set(ByVal Value As Double)
            _eks_PPinf = Value
        End Set
    End Property

    Public ReadOnly Property ks_PPinf() As Double
        Get
            ' Bottom counterpart of ks_PPsup; same formula and the same cap at 1.
            Dim _ks As Double = (25 / _tks1_PPinf) ^ 0.2 / (1 + 6 * _eks_PPinf / _tks1_PPinf * _tks1_PPinf ^ 1.5 / (_tks1_PPinf ^ 1.5 + _tks2_PPinf ^ 1.5))
            Return IIf(_ks < 1, _ks, 1)
        End Get
    End Property

    Public ReadOnly Property DsigmaRs_PPinf() As Double
        Get
            Return ks_PPinf * _DsigmaRsk_PPinf
        End Get
    End Property

    ' WPL superiore
    Private _DsigmaRs_WPsup As Double
    ''' <summary>
    ''' From here to the web shear resistance, DsigmaRs values are stored as given, with no
    ''' thickness reduction applied in this class.
    ''' </summary>
    Public Property DsigmaRs_WPsup() As Double
        Get
            Return _DsigmaRs_WPsup
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_WPsup = Value
        End Set
    End Property

    Private _GammaMf_WPsup As Double
    Public Property GammaMf_WPsup() As Double
        Get
            Return _GammaMf_WPsup
        End Get
        Set(ByVal Value As Double)
            _GammaMf_WPsup = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_WPsup() As Double
        Get
            Return IIf(_GammaMf_WPsup > 0, _GammaMf_WPsup, AccCarp.gammaMf)
        End Get
    End Property

    'WPL inferiore
    Private _DsigmaRs_WPinf As Double
    Public Property DsigmaRs_WPinf() As Double
        Get
            Return _DsigmaRs_WPinf
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_WPinf = Value
        End Set
    End Property

    Private _GammaMf_WPinf As Double
    Public Property GammaMf_WPinf() As Double
        Get
            Return _GammaMf_WPinf
        End Get
        Set(ByVal Value As Double)
            _GammaMf_WPinf = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_WPinf() As Double
        Get
            Return IIf(_GammaMf_WPinf > 0, _GammaMf_WPinf, AccCarp.gammaMf)
        End Get
    End Property

    ' Web INT - Il Tratto 1 in tens e libero  SL
    Private _DsigmaRs_Wz1 As Double
    ''' <summary>
    ''' Values for the two web zones are stored as given. z1 and z2 below are likewise only stored.
    ''' </summary>
    Public Property DsigmaRs_Wz1() As Double
        Get
            Return _DsigmaRs_Wz1
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_Wz1 = Value
        End Set
    End Property

    Private _GammaMf_Wz1 As Double
    Public Property GammaMf_Wz1() As Double
        Get
            Return _GammaMf_Wz1
        End Get
        Set(ByVal Value As Double)
            _GammaMf_Wz1 = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_Wz1() As Double
        Get
            Return IIf(_GammaMf_Wz1 > 0, _GammaMf_Wz1, AccCarp.gammaMf)
        End Get
    End Property

    ' Web INT - Il Tratto 2 in tens e un po resistente  SL
    Private _DsigmaRs_Wz2 As Double
    Public Property DsigmaRs_Wz2() As Double
        Get
            Return _DsigmaRs_Wz2
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_Wz2 = Value
        End Set
    End Property

    Private _GammaMf_Wz2 As Double
    Public Property GammaMf_Wz2() As Double
        Get
            Return _GammaMf_Wz2
        End Get
        Set(ByVal Value As Double)
            _GammaMf_Wz2 = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_Wz2() As Double
        Get
            Return IIf(_GammaMf_Wz2 > 0, _GammaMf_Wz2, AccCarp.gammaMf)
        End Get
    End Property
    ' ---------------------------------------------------
    Private _z1 As Double
    Public Property z1() As Double
        Get
            Return _z1
        End Get
        Set(ByVal Value As Double)
            _z1 = Value
        End Set
    End Property

    Private _z2 As Double
    Public Property z2() As Double
        Get
            Return _z2
        End Get
        Set(ByVal Value As Double)
            _z2 = Value
        End Set
    End Property
    ' ---------------------------------------------------
    ' Irrigidimenti Verticali in anima
    ' Tratto in tenzione a livello dell'anima
    Private _DsigmaRs_VStiffW As Double
    ''' <summary>
    ''' Vertical-stiffener detail resistances, per location, are stored as given.
    ''' </summary>
    Public Property DsigmaRs_VStiffW() As Double
        Get
            Return _DsigmaRs_VStiffW
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_VStiffW = Value
        End Set
    End Property

    Private _GammaMf_VStiffW As Double
    Public Property GammaMf_VStiffW() As Double
        Get
            Return _GammaMf_VStiffW
        End Get
        Set(ByVal Value As Double)
            _GammaMf_VStiffW = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_VStiffW() As Double
        Get
            Return IIf(_GammaMf_VStiffW > 0, _GammaMf_VStiffW, AccCarp.gammaMf)
        End Get
    End Property

    ' Tratto in tenzione a livello della Flange superiore
    Private _DsigmaRs_VStiffPsup As Double
    Public Property DsigmaRs_VStiffPsup() As Double
        Get
            Return _DsigmaRs_VStiffPsup
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_VStiffPsup = Value
        End Set
    End Property

    Private _GammaMf_VStiffPsup As Double
    Public Property GammaMf_VStiffPsup() As Double
        Get
            Return _GammaMf_VStiffPsup
        End Get
        Set(ByVal Value As Double)
            _GammaMf_VStiffPsup = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_VStiffPsup() As Double
        Get
            Return IIf(_GammaMf_VStiffPsup > 0, _GammaMf_VStiffPsup, AccCarp.gammaMf)
        End Get
    End Property

    ' Tratto in tenzione a livello della Flange inferiore
    Private _DsigmaRs_VStiffPinf As Double
    Public Property DsigmaRs_VStiffPinf() As Double
        Get
            Return _DsigmaRs_VStiffPinf
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_VStiffPinf = Value
        End Set
    End Property

    Private _GammaMf_VStiffPinf As Double
    Public Property GammaMf_VStiffPinf() As Double
        Get
            Return _GammaMf_VStiffPinf
        End Get
        Set(ByVal Value As Double)
            _GammaMf_VStiffPinf = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_VStiffPinf() As Double
        Get
            Return IIf(_GammaMf_VStiffPinf > 0, _GammaMf_VStiffPinf, AccCarp.gammaMf)
        End Get
    End Property


    ' Irrig Longitud
    ' Anima
    Private _DsigmaRs_LStiffW As Double
    ''' <summary>
    ''' Longitudinal-stiffener and flange detail resistances are stored as given.
    ''' </summary>
    Public Property DsigmaRs_LStiffW() As Double
        Get
            Return _DsigmaRs_LStiffW
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_LStiffW = Value
        End Set
    End Property

    Private _GammaMf_LStiffW As Double
    Public Property GammaMf_LStiffW() As Double
        Get
            Return _GammaMf_LStiffW
        End Get
        Set(ByVal Value As Double)
            _GammaMf_LStiffW = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_LStiffW() As Double
        Get
            Return IIf(_GammaMf_LStiffW > 0, _GammaMf_LStiffW, AccCarp.gammaMf)
        End Get
    End Property

    ' Piattabanda superiore
    Private _DsigmaRs_Psup As Double
    Public Property DsigmaRs_Psup() As Double
        Get
            Return _DsigmaRs_Psup
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_Psup = Value
        End Set
    End Property

    Private _GammaMf_Psup As Double
    Public Property GammaMf_Psup() As Double
        Get
            Return _GammaMf_Psup
        End Get
        Set(ByVal Value As Double)
            _GammaMf_Psup = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_Psup() As Double
        Get
            Return IIf(_GammaMf_Psup > 0, _GammaMf_Psup, AccCarp.gammaMf)
        End Get
    End Property

    ' Piattabanda inferiore
    Private _DsigmaRs_Pinf As Double
    Public Property DsigmaRs_Pinf() As Double
        Get
            Return _DsigmaRs_Pinf
        End Get
        Set(ByVal Value As Double)
            _DsigmaRs_Pinf = Value
        End Set
    End Property

    Private _GammaMf_Pinf As Double
    Public Property GammaMf_Pinf() As Double
        Get
            Return _GammaMf_Pinf
        End Get
        Set(ByVal Value As Double)
            _GammaMf_Pinf = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_Pinf() As Double
        Get
            Return IIf(_GammaMf_Pinf > 0, _GammaMf_Pinf, AccCarp.gammaMf)
        End Get
    End Property

    ' Web TAU
    Private _DTauRs_Web As Double
    ''' <summary>
    ''' Shear fatigue resistance for the web; GammaMf_eff_Web applies the usual fallback.
    ''' </summary>
    Public Property DTauRs_Web() As Double
        Get
            Return _DTauRs_Web
        End Get
        Set(ByVal Value As Double)
            _DTauRs_Web = Value
        End Set
    End Property

    Private _GammaMf_Web As Double
    Public Property GammaMf_Web() As Double
        Get
            Return _GammaMf_Web
        End Get
        Set(ByVal Value As Double)
            _GammaMf_Web = Value
        End Set
    End Property

    Public ReadOnly Property GammaMf_eff_Web() As Double
        Get
            Return IIf(_GammaMf_Web > 0, _GammaMf_Web, AccCarp.gammaMf)
        End Get
    End Property

#End Region

#Region "Armature preverifiche armature trasversali soletta a Fase 3b"

    ' Copriferro equivalente
    Public ReadOnly Property z0() As Double
        Get
            ' Distance from the section centroid up to slab mid-depth, e.g. 2185 − 1500 = 685.
            Return (_hmet + _hcop + _tcls / 2 - zG)
        End Get
    End Property

    ' Coefficente per il calcolo delle armature trasversali in cls
    Public ReadOnly Property kc() As Double
        Get
            ' 1/(1 + (tcls/2)/z0) + 0.3, capped at 1. With tcls 250 and z0 685: 0.846 + 0.3 =
            ' 1.146, capped to 1. With z0 100: 0.444 + 0.3 = 0.744.
            Dim tmp As Double = 1 / (1 + (_tcls / 2) / z0) + 0.3
            If tmp > 1 Then tmp = 1
            Return tmp
        End Get
    End Property

    ' Area soletta
    Public ReadOnly Property Act() As Double
        Get
            ' Gross slab area bcls·tcls, not divided by nE.
            Return _bcls * _tcls
        End Get
    End Property

    'Area minima della soletta
    Public ReadOnly Property Asmin() As Double
        Get
            ' Fase3b only: 0.9·kc·0.8·fctm·Act/fyk. With kc 1, fctm 3, Act 625 000 and fyk 450 the
            ' result is 3000. Other phases return 0.
            If _NomeFase = "Fase3b" Then
                Dim k As Double = 0.9
                Dim Kc0 As Double = 0.8
                Dim fctm As Double = Cls.fctm
                Dim fyk As Double = AccArm.fyk
                Return k * kc * Kc0 * fctm * Act / fyk
            Else
                Return 0
            End If
        End Get
    End Property

    'tens nella soletta a fase 3b di fine soletta per effetto dell'indurimento passante
    Public ReadOnly Property SigS_Areale() As Double
        Get
            ' The same cracking force divided by the total bar area instead of fyk. 1 350 000 /
            ' 8376 ≈ 161.2 in the example.
            If _NomeFase = "Fase3b" Then
                Dim k As Double = 0.9
                Dim Kc0 As Double = 0.8
                Dim fctm As Double = Cls.fctm
                Dim fyk As Double = AccArm.fyk
                Return k * kc * Kc0 * fctm * Act / (Afisup + Afiinf)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Fistar() As Double
        Get
            ' Larger bar diameter scaled by 2.9 / fctm. Fi 16 with fctm 2.9 stays 16; with fctm
            ' 3.2 it becomes 14.5.
            Return IIf(Fisup > Fiinf, Fisup, Fiinf) * 2.9 / Cls.fctm
        End Get
    End Property

    Public ReadOnly Property SigS_Amm_fi() As Double
        Get
            ' Passes Fistar and the permanent concrete's wk to SigmaAmmFessTab71.
            Return SigmaAmmFessTab71(Fistar, Cls.wk)
        End Get
    End Property

    Public ReadOnly Property SigS_Amm_pb() As Double
        Get
            ' Passes the larger of the two bar spacings and wk to SigmaAmmFessTab72.
            Return SigmaAmmFessTab72(IIf(pbsup > pbinf, pbsup, pbinf), Cls.wk)
        End Get
    End Property

#End Region

#Region "Armatura longitudinale soletta"
    ' Alpha S t
    Private _alfaSt As Double
    ''' <summary>
    ''' Stored only, like rhos below.
    ''' </summary>
    Public Property alfaSt() As Double
        Get
            Return _alfaSt
        End Get
        Set(ByVal Value As Double)
            _alfaSt = Value
        End Set
    End Property
    ' Alpha S t
    Private _rhos As Double
    Public Property rhos() As Double
        Get
            Return _rhos
        End Get
        Set(ByVal Value As Double)
            _rhos = Value
        End Set
    End Property
#End Region

#Region "PARAMETRI FATICA"
    ' Differenza di tensione Resistente in MPa
    Private _DeltaSigmaSf_Fat As Double
    ''' <summary>
    ''' Both fatigue stress ranges are only stored and returned.
    ''' </summary>
    Public Property DeltaSigmaSf_Fat() As Double
        Get
            Return _DeltaSigmaSf_Fat
        End Get
        Set(ByVal Value As Double)
            _DeltaSigmaSf_Fat = Value
        End Set
    End Property

    ' Differenza di tensione Resistente in MPa naa fini Shear Lag
    Private _DeltaSigmaSf_Freq As Double
    Public Property DeltaSigmaSf_Freq() As Double
        Get
            Return _DeltaSigmaSf_Freq
        End Get
        Set(ByVal Value As Double)
            _DeltaSigmaSf_Freq = Value
        End Set
    End Property
#End Region

#Region "Parametri aggiuntivi per gestire lo Shear Lag"
    Public ReadOnly Property IsShearLag_SLU() As Boolean
        Get
            ' True as soon as any one of the four panels has a ULS factor below 1.
            If TopFlangeSX.betaSLU < 1 Or TopFlangeDX.betaSLU < 1 Or BottomFlangeSX.betaSLU < 1 Or BottomFlangeDX.betaSLU < 1 Then Return True Else Return False
        End Get
    End Property
    Public ReadOnly Property IsShearLag_SLE() As Boolean
        Get
            ' Same test on the serviceability factors betaSLE.
            If TopFlangeSX.betaSLE < 1 Or TopFlangeDX.betaSLE < 1 Or BottomFlangeSX.betaSLE < 1 Or BottomFlangeDX.betaSLE < 1 Then Return True Else Return False
        End Get
    End Property
    ''' <summary>
    ''' When False, Inizializza resets the panel widths to half flanges and every
    ''' IsFlangeStiff*toCheck returns False.
    ''' </summary>
    Public Property IsApplyAdvOptTopFlange As Boolean
    Public Property IsApplyAdvOptBottomFlange As Boolean
#End Region

#Region "Pannelli piattabande Top e Bottom"
    ''' <summary>
    ''' The four panels are created with the instance and rebuilt by Inizializza. Every flange area,
    ''' centroid, inertia, slenderness and shear-lag member reads them.
    ''' </summary>
    Public TopFlangeSX As New CPannelliFlange
    Public TopFlangeDX As New CPannelliFlange
    Public BottomFlangeSX As New CPannelliFlange
    Public BottomFlangeDX As New CPannelliFlange
#End Region

#Region "Irrigidimenti Trasversali in anima Left"
    ''' <summary>
    ''' Web stiffener checks are initialised only in Fase3b and only for a positive plate width;
    ''' otherwise they stay as constructed.
    ''' </summary>
    Public WebStiffSX As New CStiffenersCheck
    Public WebStiffDX As New CStiffenersCheck

    ''' <summary>
    ''' Flange stiffener checks are initialised only in Fase3b, with the advanced option on and a T-
    ''' or L-shaped panel.
    ''' </summary>
    Public TopFlangeStiffSX As New CStiffenersCheck
    Public TopFlangeStiffDX As New CStiffenersCheck
    Public BotFlangeStiffSX As New CStiffenersCheck
    Public BotFlangeStiffDX As New CStiffenersCheck

    ''' <summary>
    ''' Initialised only in Fase3b when IsVertStiffToCheck is True.
    ''' </summary>
    Public VerticStiff As New CStiffenersCheck
#End Region

#Region "Oggetto delle Sollecitazioni/verifiche"
    ''' <summary>
    ''' Refilled with 20 entries on each Inizializza call, with positions fixed as listed there.
    ''' </summary>
    Public Comb As New List(Of CSollecitazioni)
    ''' <summary>
    ''' 20 entries in Fase3b, 4 in Fase1, and left untouched for other phases.
    ''' </summary>
    Public VerComb As New List(Of CVerifiche)
#End Region

#Region "RESET DELLE VARIABILI RILETE A PROPRIETA DA PROPAGARE alla struttura VERIFICHE "

    ' Funzione utile per ripulire la cache che contiene delle modifiche
    ' dirette delle proprieta virtuali a cui potrebbe avere accessere le funzioni true dal mondo esterno come per esempio l'elevante
    Public Sub ResetVariabiliCache()
        ' Variabili Locali Geometriche della CSezioneFase
        _tinfr = 0
        ' Every lazy cache is zeroed so the next read recomputes from the current inputs, then
        ' each flange panel clears its own. Wy and Ssy are not touched, so CalcolaModuli must run
        ' again for them to follow.
        _tsupr = 0
        _hwr = 0
        _hwt = 0
        _twt = 0

        ' Carrateristiche dimensionali della sezione
        _Area = 0
        ' Area, Sy, zG and Jy are cleared together. zG and Jy were built from the earlier Area and
        ' Sy, so clearing only some would mix old and new values.
        _Sy = 0
        _zG = 0
        _Jy = 0
        ' Sollecitazioni resistenti
        _Nabf = 0
        ' The plastic forces depend on shear-lag areas, strengths and the phase, so they and the
        ' NplSoletta total are cleared.
        _Naw = 0
        _Natf = 0
        _Ncop = 0
        _Nclr = 0
        _Nsb = 0
        _Nclur = 0
        _Nst = 0
        _Ncur = 0
        _NplSoletta = 0
        ' Informazioni sugli irrigidimenti presenti in anima
        _h1r = 0
        ' Inclined web heights, the panel count, and stiffener area, moment, centroid and inertia
        ' are cleared next.
        _h2r = 0
        _NPanel = 0
        ' (EC-211) VALUTAZIONE DELLE SEZIONI RISPETTO ALL'ASSE Y-Y
        ' Area degli irrigidimenti trasversali
        _Asl = 0
        '  Momento statico
        _Ssl = 0
        '  Baricentro
        _esl = 0
        '  Momenti d'inerzia rispetto al baricentro flangia centrale
        _Isl = 0

        ' verifica resistenza tipo 1
        _PRk1 = 0
        ' alfaPioli is cleared with the stud values because PRk2 reads it.
        _alfaPioli = 0
        _PRk2 = 0

        ' verifica resistenza tipo 2
        _PRk = 0

        ' resistneza di progetto
        _PRd = 0

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Ora puliamo anche le flange, della CLASSE CPannelliFlange 
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        TopFlangeSX.resetVariabiliCache()
        ' Each flange panel clears its own caches through resetVariabiliCache.
        TopFlangeDX.resetVariabiliCache()
        BottomFlangeSX.resetVariabiliCache()
        BottomFlangeDX.resetVariabiliCache()
    End Sub

#End Region


#Region "DEFINIZIONE MODULI "
    ''' <summary>
    ''' Fills Wy with Jy / (z − zG) and Ssy with first moments about zG at fixed fibre levels. The
    ''' levels are: 0 steel underside, 1 top of bottom flange, 2 the centroid, 3 top of web, 4 steel
    ''' top, 5 slab underside, 6 bottom bars, 7 top bars, 8 slab top. Reading Jy and zG here caches
    ''' them, so geometry and nE must already be final.
    ''' </summary>
    Public Sub CalcolaModuli()
        ' The bottom fibre lies below zG, so Wy(0) is negative: 5e10 / −1500 ≈ −3.33e7. Nothing
        ' lies below it, so Ssy(0) is 0.
        Wy(0) = Jy / -zG
        Ssy(0) = 0

        ' The bottom flange lies below zG, so −Aflinf·zGAflinf is positive.
        Wy(1) = Jy / (tinf - zG)
        Ssy(1) = -Aflinf * zGAflinf

        ' Level 2 is zG itself, where the distance is zero. 1e300 makes any quotient by it
        ' practically zero.
        Wy(2) = 1.0E300
        ' Adds the web strip from tinf up to zG: twt·(zG − tinf)²/2.
        Ssy(2) = -Aflinf * zGAflinf + twt * (zG - tinf) * (zG - tinf) / 2

        Wy(3) = Jy / (hwt + tinf - zG)
        ' Subtracts the web part above zG up to the web top: twt·(hwt − (zG − tinf))²/2.
        Ssy(3) = (-Aflinf * zGAflinf + twt * (zG - tinf) * (zG - tinf) / 2) - ((hwt - (zG - tinf)) * twt * (hwt - (zG - tinf)) / 2)

        Wy(4) = Jy / (hmet - zG)
        ' Also subtracts the top flange. When zG is the centroid of the steel alone, as in Fase1,
        ' Ssy(4) comes back to about zero.
        Ssy(4) = (-Aflinf * zGAflinf + twt * (zG - tinf) * (zG - tinf) / 2) - ((hwt - (zG - tinf)) * twt * (hwt - (zG - tinf)) / 2) - Aflsup * zGAflsup

        ' Slab levels exist only outside Fase1 and with a slab; otherwise 5–8 are all set to
        ' 1e300.
        If NomeFase <> "Fase1" And bcls > 0 Then
            Wy(5) = Jy / (hmet + hcop - zG)
            ' A bar level also needs a nonzero diameter; without bars of that layer its Wy is set
            ' to 1e300.
            If cFiinf > 0 Then
                Wy(6) = Jy / (hmet + hcop + cinf - zG)
            Else
                Wy(6) = 1.0E300
            End If
            If cFisup > 0 Then
                Wy(7) = Jy / (hmet + hcop + tcls - csup - zG)
            Else
                Wy(7) = 1.0E300
            End If
            Wy(8) = Jy / (hmet + hcop + tcls - zG)
        Else
            Wy(5) = 1.0E300
            Wy(6) = 1.0E300
            Wy(7) = 1.0E300
            Wy(8) = 1.0E300
        End If
    End Sub
#End Region

End Class ' Sezioni
