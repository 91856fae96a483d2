' Computes, for one section and load phase, the effective area, centroid, inertia, section moduli
' and first moments. It then derives elastic longitudinal shear flows over six load phases,
' fatigue stress ranges and ratios for studs, welded details and reinforcement, and stud counts
' for the plastic zone and for shrinkage plus thermal forces. Calc_Caratteristiche_Efficaci fills
' Jyeff and SsyEff on a CSollecitazioni, and CalcolaFlussiElastico reads those fields from
' Comb(idComb) when effective properties apply. CalcolaPioliDeltaTauSigmaFatica stores
' LambdaCarpMom and LambdaCarpShear on the 3b section, which CalcolaParticolariFatica reads, so it
' must run first. Fatigue work uses fixed combination indices: 12 to 15 for studs and steel
' details, 16 to 19 for bars, and 1 for the plastic zone.
Imports System.Math

Partial Module Service

    ' Fibre numbers as in CSezioneFase.CalcolaModuli; Arm = upper bars
    Public Enum EnumZone
        ''' <summary>
        ''' The numeric values 0 to 4 are used directly as array indices into SsyEff, Ssy, DeltaTau,
        ''' DeltaSigmaTotF3 and their effective versions, so they must keep these values.
        ''' </summary>
        fibra0 = 0
        fibra1 = 1
        fibra2 = 2
        fibra3 = 3
        fibra4 = 4
        ''' <summary>
        ''' Arm = 7 is the index read from DeltaSigmaTotF3 and DeltaSigmaEffTotF3 by
        ''' CalcolaArmatureFatica to get the bar stress range.
        ''' </summary>
        Arm = 7
    End Enum

    ''' <summary>
    ''' Only Classe4 is compared in this module: CalcolaFlussiElastico switches to effective
    ''' properties for combinations up to index 3 when the 3b verification has this class.
    ''' </summary>
    Public Enum ClassiSez
        Classe4 = 4
    End Enum

    ''' <summary>
    ''' Adds the area changes held on VrCmb to the gross section of CsezFase. These are the bottom
    ''' flange and top flange changes, plus the web change when IsCalcWebEff is True. The
    ''' parallel-axis theorem then gives the effective centroid and inertia. Section moduli come
    ''' from Jyeff divided by signed fibre distances, and first moments come from the effective
    ''' plate areas. Every result is written to CsezFaseComb, including DeltaM, the extra moment
    ''' from the axial force acting over the centroid shift.
    ''' </summary>
    Public Sub Calc_Caratteristiche_Efficaci(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni, _
                                            ByVal VrCmb As CVerifiche, ByVal IsCalcWebEff As Boolean)
        '************************************************
        '                                               *
        '   PROPRIETà EFFICACE ANIMA IRRIGIDIMENTI      *
        '                                               *
        '                                               *
        '************************************************
        Dim A, Jy, zG As Double
        Dim tinf, tsup As Double
        Dim twt, hwt As Double
        Dim hmet, hcop As Double
        Dim bcls, tcls As Double
        Dim DeltaArea, zDeltaArea, JdeltaArea As Double
        Dim Aeff, zGeff, Jyeff As Double
        Dim Deltatot As Double
        Dim DeltaM As Double


        A = CsezFase.Area
        Jy = CsezFase.Jy
        zG = CsezFase.zG
        tinf = CsezFase.tinf
        tsup = CsezFase.tsup
        twt = CsezFase.twt
        hwt = CsezFase.hwt
        hmet = CsezFase.hmet
        hcop = CsezFase.hcop
        bcls = CsezFase.bcls
        tcls = CsezFase.tcls
        Dim cinf, csup As Double
        cinf = CsezFase.cinf
        csup = CsezFase.csup

        Dim NomeFase As String = CsezFase.NomeFase

        'armature

        Dim ncrit, ncterm As Double

        ncrit = CsezFase.NcRit
        ncterm = CsezFase.NcTerm

        Dim AflinfEff As Double     'area eff soletta inferiore
        Dim AflsupEff As Double     'area eff soletta superiore

        ' The effective flange areas from VrCmb enter only the first moments SsyEff(1) to
        ' SsyEff(3). The area changes below are what alter Aeff, zGeff and Jyeff.
        AflinfEff = VrCmb.AflinfEff
        AflsupEff = VrCmb.AflsupEff

        Dim DeltaAreaBf, zDeltaAreaBf, JDeltaAreaBf As Double
        Dim DeltaAreaTf, zDeltaAreaTf, JDeltaAreaTf As Double

        Dim DeltaAreaWeb, zDeltaAreaWeb, JDeltaAreaWeb As Double


        DeltaAreaBf = VrCmb.DeltaAreaBf
        zDeltaAreaBf = VrCmb.zDeltaAreaBf
        JDeltaAreaBf = VrCmb.JDeltaAreaBf

        DeltaAreaTf = VrCmb.DeltaAreaTf
        zDeltaAreaTf = VrCmb.zDeltaAreaTf
        JDeltaAreaTf = VrCmb.JDeltaAreaTf


        ' With IsCalcWebEff False the web terms are zero, so the web drops out of Aeff, zGeff,
        ' Jyeff and SsyEff(2) alike.
        If IsCalcWebEff = True Then
            DeltaAreaWeb = VrCmb.DeltaArea
            zDeltaAreaWeb = VrCmb.zDeltaArea
            JDeltaAreaWeb = VrCmb.JDeltaArea
        Else
            DeltaAreaWeb = 0
            zDeltaAreaWeb = 0
            JDeltaAreaWeb = 0

        End If

        ' Effective area is the gross area plus the three signed changes. For example, A=1000 with
        ' a web change of -50 and a bottom flange change of -30 gives Aeff=920. Aeff must be
        ' nonzero, since zGeff divides by it.
        Aeff = A + DeltaAreaWeb + DeltaAreaBf + DeltaAreaTf
        CsezFaseComb.Aeff = Aeff

        ' The centroid is the sum of first moments over the effective area. For example, A=1000 at
        ' zG=500 plus a web change of -50 at z=300 gives Aeff=950 and
        ' zGeff=(500000-15000)/950≈510.5.
        zGeff = (A * zG + DeltaAreaWeb * zDeltaAreaWeb + DeltaAreaBf * zDeltaAreaBf + DeltaAreaTf * zDeltaAreaTf) / Aeff
        CsezFaseComb.zGeff = zGeff

        ' Deltatot = zG - zGeff, about 500-510.5=-10.5 in the example above. It is the lever arm
        ' used for DeltaM at the end of the method.
        Deltatot = zG - zGeff
        CsezFaseComb.DeltazG = Deltatot

        ' Parallel-axis sum about the new centroid: each part's own inertia (Jy and the JDelta
        ' terms) plus its area times the squared distance from its centroid to zGeff. With a zero
        ' change, its two terms vanish.
        Jyeff = Jy + A * (zGeff - zG) ^ 2 + JDeltaAreaWeb + DeltaAreaWeb * (zGeff - zDeltaAreaWeb) ^ 2 _
                + JDeltaAreaBf + DeltaAreaBf * (zGeff - zDeltaAreaBf) ^ 2 _
                + JDeltaAreaTf + DeltaAreaTf * (zGeff - zDeltaAreaTf) ^ 2
        CsezFaseComb.Jyeff = Jyeff

        ' Fibre levels are z=0 for fibre 0, tinf for fibre 1, tinf+hwt for fibre 3 and hmet for
        ' fibre 4. Each modulus is Jyeff over (z - zGeff), so fibres with z below zGeff get
        ' negative moduli.
        CsezFaseComb.Wyeff(0) = Jyeff / (-zGeff)                '"soletta sup cls"
        CsezFaseComb.Wyeff(1) = Jyeff / (tinf - zGeff)             '"soletta inf cls"
        ' Slot 2 gets 1.0E+300 so that any M/W stress computed from it is practically zero. Fibres
        ' 5 to 8 use the same value when they are absent.
        CsezFaseComb.Wyeff(2) = 1.0E+300                            'vuota
        CsezFaseComb.Wyeff(3) = Jyeff / (hwt + tinf - zGeff)  '"flangia sup lamiera" eventuale soletta in lamiera
        CsezFaseComb.Wyeff(4) = Jyeff / (hmet - zGeff)              '"flangia sup soletta collab"

        CsezFaseComb.SsyEff(0) = 0            'soletta sup cls
        ' The fibre-1 first moment is the effective lower plate area times its lever arm: the
        ' plate centroid is at tinf/2, measured from zGeff.
        CsezFaseComb.SsyEff(1) = AflinfEff * (zGeff - tinf / 2)                           'soletta inf cls

        ' The web area term enters SsyEff(2) only when WebPannel.Sigmainf is negative, and, as in
        ' Aeff and zGeff, only when IsCalcWebEff is True.
        Dim IsVerW As Boolean = VrCmb.WebPannel.Sigmainf < 0   'Per pannello teso senza presenza compressione

        ' Fibre 2 extends fibre 1 with the web strip from tinf to zGeff, twt*(zGeff-tinf)^2/2. For
        ' example, twt=10 and zGeff-tinf=400 give 800000. The web area change adds its moment only
        ' when IsVerW is True, and it is zero anyway when IsCalcWebEff is False.
        CsezFaseComb.SsyEff(2) = AflinfEff * (zGeff - tinf / 2) + twt * (zGeff - tinf) * (zGeff - tinf) / 2 _
                                    + (zGeff - zDeltaAreaWeb) * DeltaAreaWeb * IIf(IsVerW = True, 1, 0)  'anima '(In Verifica pannelli) 
        'For senza scatolato centrale
        CsezFaseComb.SsyEff(4) = CsezFase.Acls * (CsezFase.zAcls - zGeff) + CsezFase.Acop * (CsezFase.zAcop - zGeff) _
                                    + CsezFase.Afisup * (CsezFase.zAfisup - zGeff) _
                                    + CsezFase.Afiinf * (CsezFase.zAfiinf - zGeff) 'flangia sup soletta collab

        ' SsyEff(3) reuses SsyEff(4), so the fibre-4 statement must stay before this one. Fibres 3
        ' and 4 sum areas as area*(z - zGeff), while fibres 1 and 2 use (zGeff - z).
        CsezFaseComb.SsyEff(3) = CsezFaseComb.SsyEff(4) + AflsupEff * (CsezFase.zAflsup - zGeff)  'flangia sup lamiera su CRisolaCalcoloFlussiElastico  

        ' Fibres 5 to 8, at levels from hmet+hcop upward, get real moduli only when the phase is
        ' not Fase1 and bcls > 0. Fibres 6 and 7 also need Fiinf or Fisup > 0; otherwise 1.0E+300
        ' keeps their stresses negligible.
        If NomeFase <> "Fase1" And bcls > 0 Then
            CsezFaseComb.Wyeff(5) = Jyeff / (hmet + hcop - zGeff)     'gola fase 1

            If CsezFase.Fiinf > 0 Then
                CsezFaseComb.Wyeff(6) = Jyeff / (hmet + hcop + cinf - zGeff)     'calcestruzzo inf
            Else
                CsezFaseComb.Wyeff(6) = 1.0E+300
            End If

            If CsezFase.Fisup > 0 Then
                CsezFaseComb.Wyeff(7) = Jyeff / (hmet + hcop + tcls - csup - zGeff)      'calcestruzzo sup
            Else
                CsezFaseComb.Wyeff(7) = 1.0E+300
            End If

            CsezFaseComb.Wyeff(8) = Jyeff / (hmet + hcop + tcls - zGeff)     'ferri inferiori
        Else

            CsezFaseComb.Wyeff(5) = 1.0E+300 'gola fase 1
            CsezFaseComb.Wyeff(6) = 1.0E+300
            CsezFaseComb.Wyeff(7) = 1.0E+300 'calcestruzzo sup
            CsezFaseComb.Wyeff(8) = 1.0E+300     'ferri inferiori

        End If
        'Setto le coppie N e M
        If NomeFase = "Fase2b" Or NomeFase = "Fase2b_NoCls" Then
            ' Fase2b and its NoCls variant add NcRit times GammaPsiRit to N before multiplying by
            ' Deltatot. For example, N=200, ncrit=100, factor 1.2 and Deltatot=-10 give
            ' DeltaM=(200+120)*(-10)=-3200.
            DeltaM = (CsezFaseComb.N + ncrit * CsezFaseComb.GammaPsiRit) * Deltatot
            CsezFaseComb.DeltaM = DeltaM 'coppia aggiuntiva 
        ElseIf NomeFase = "Fase3a" Or NomeFase = "Fase3a_NoCls" Then
            ' Fase3a and its NoCls variant use NcTerm with GammaPsiTerm in the same way.
            DeltaM = (CsezFaseComb.N + ncterm * CsezFaseComb.GammaPsiTerm) * Deltatot
            CsezFaseComb.DeltaM = DeltaM 'coppia aggiuntiva 
        Else
            ' Any other phase name, Fase1 included, multiplies N alone by the centroid shift.
            DeltaM = CsezFaseComb.N * Deltatot
            CsezFaseComb.DeltaM = DeltaM 'coppia aggiuntiva
        End If

    End Sub

    ''' <summary>
    ''' For one combination index, computes the longitudinal shear flow V*S/J at fibres 1, 3 and 4
    ''' for each of the six phases. The totals are stored on SezFase3b.VerComb(idComb). Fase1 gets
    ''' only fibres 1 and 3. The choice between effective and gross properties is made once, from
    ''' the 3b section, and applies to all six phases.
    ''' </summary>
    Public Sub CalcolaFlussiElastico(ByVal SezFase1 As CSezioneFase,
                                    ByVal SezFase2a As CSezioneFase,
                                    ByVal SezFase2b As CSezioneFase,
                                    ByVal SezFase2c As CSezioneFase,
                                    ByVal SezFase3a As CSezioneFase,
                                    ByVal SezFase3b As CSezioneFase,
                                    ByVal idComb As Integer)
        '*****************************************************
        '                                                    *
        '   CACOLO FLUSSI NELLE DIVERSE FASI                 *
        '                                                    *
        '   :::::::::::::::::::::::::::::::::::::::::::::::: *
        '*****************************************************
        Dim v1 As Double = SezFase1.Comb(idComb).V
        Dim v2a As Double = SezFase2a.Comb(idComb).V
        Dim v2b As Double = SezFase2b.Comb(idComb).V
        Dim v2c As Double = SezFase2c.Comb(idComb).V
        Dim v3a As Double = SezFase3a.Comb(idComb).V
        Dim v3b As Double = SezFase3b.Comb(idComb).V

        ' The 3b section counts as unloaded when IsSezScaricaFlex is True, and then indices up to
        ' 3 use gross properties even for Classe4 or ULS shear lag. Indices above 3 switch on
        ' IsShearLag_SLE alone.
        Dim IsFase3bNonScarica As Boolean = Not SezFase3b.VerComb(idComb).IsSezScaricaFlex

        'Nel caso di sez 4 o di Shear lag , con sez 3b non scarica, occorre calcolare i flussi considerando le caratteristiche eff.
        If (idComb <= 3 And (SezFase3b.VerComb(idComb).Classe = ClassiSez.Classe4 Or SezFase3b.IsShearLag_SLU) And IsFase3bNonScarica) Or _
            (idComb > 3 And SezFase3b.IsShearLag_SLE) Then

            'In verifica SLU e SLE occorre calcolare il flusso elastico, dovuto , rispettivamente , alle quote di taglio 
            'e flesso torsione, in tutte le fasi carichi

            '******************
            'FASE 1 
            '******************
            Dim Jyeff1 = SezFase1.Comb(idComb).Jyeff

            ' Reads Jyeff and SsyEff from Comb(idComb) on each phase, the fields
            ' Calc_Caratteristiche_Efficaci writes on its CSollecitazioni argument. For example,
            ' V=500, S=2.0E+6 and J=1.0E+9 give a flow of 1.0.
            SezFase1.Comb(idComb).vLEd3 = v1 * SezFase1.Comb(idComb).SsyEff(EnumZone.fibra3) / Jyeff1
            SezFase1.Comb(idComb).vLEd1 = v1 * SezFase1.Comb(idComb).SsyEff(EnumZone.fibra1) / Jyeff1

            '******************
            'FASE 2
            '******************

            'CARICO PERMANENTE ANTE
            Dim Jyeff2a = SezFase2a.Comb(idComb).Jyeff

            ' Phases 2a to 3b also compute fibre 4, using the first moment SsyEff(4) of the parts
            ' beyond hmet.
            SezFase2a.Comb(idComb).vLEd4 = v2a * SezFase2a.Comb(idComb).SsyEff(EnumZone.fibra4) / Jyeff2a
            SezFase2a.Comb(idComb).vLEd3 = v2a * SezFase2a.Comb(idComb).SsyEff(EnumZone.fibra3) / Jyeff2a
            SezFase2a.Comb(idComb).vLEd1 = v2a * SezFase2a.Comb(idComb).SsyEff(EnumZone.fibra1) / Jyeff2a


            'CARICO PERMANENTE CRISOLA
            Dim Jyeff2b = SezFase2b.Comb(idComb).Jyeff

            SezFase2b.Comb(idComb).vLEd4 = v2b * SezFase2b.Comb(idComb).SsyEff(EnumZone.fibra4) / Jyeff2b
            SezFase2b.Comb(idComb).vLEd3 = v2b * SezFase2b.Comb(idComb).SsyEff(EnumZone.fibra3) / Jyeff2b
            SezFase2b.Comb(idComb).vLEd1 = v2b * SezFase2b.Comb(idComb).SsyEff(EnumZone.fibra1) / Jyeff2b

            'CARICO VARIABILE URBANISTICo
            Dim Jyeff2c = SezFase2c.Comb(idComb).Jyeff

            SezFase2c.Comb(idComb).vLEd4 = v2c * SezFase2c.Comb(idComb).SsyEff(EnumZone.fibra4) / Jyeff2c
            SezFase2c.Comb(idComb).vLEd3 = v2c * SezFase2c.Comb(idComb).SsyEff(EnumZone.fibra3) / Jyeff2c
            SezFase2c.Comb(idComb).vLEd1 = v2c * SezFase2c.Comb(idComb).SsyEff(EnumZone.fibra1) / Jyeff2c

            '******************
            'FASE 3
            '******************

            'FASE 3B CARICO PERMANENTE PORTANTE SICUREZZA
            Dim Jyeff3a = SezFase3a.Comb(idComb).Jyeff

            SezFase3a.Comb(idComb).vLEd4 = v3a * SezFase3a.Comb(idComb).SsyEff(EnumZone.fibra4) / Jyeff3a
            SezFase3a.Comb(idComb).vLEd3 = v3a * SezFase3a.Comb(idComb).SsyEff(EnumZone.fibra3) / Jyeff3a
            SezFase3a.Comb(idComb).vLEd1 = v3a * SezFase3a.Comb(idComb).SsyEff(EnumZone.fibra1) / Jyeff3a

            'CARICO VARIABILE DA TRAFFICO+VENTO
            Dim Jyeff3b = SezFase3b.Comb(idComb).Jyeff

            SezFase3b.Comb(idComb).vLEd4 = v3b * SezFase3b.Comb(idComb).SsyEff(EnumZone.fibra4) / Jyeff3b
            SezFase3b.Comb(idComb).vLEd3 = v3b * SezFase3b.Comb(idComb).SsyEff(EnumZone.fibra3) / Jyeff3b
            SezFase3b.Comb(idComb).vLEd1 = v3b * SezFase3b.Comb(idComb).SsyEff(EnumZone.fibra1) / Jyeff3b

        Else
            '******************
            'FASE 1 
            '******************
            Dim Jy1 = SezFase1.Jy

            ' The gross branch uses each phase's own Jy and Ssy, which do not depend on idComb;
            ' only the shear V changes between combinations.
            SezFase1.Comb(idComb).vLEd3 = v1 * SezFase1.Ssy(EnumZone.fibra3) / Jy1
            SezFase1.Comb(idComb).vLEd1 = v1 * SezFase1.Ssy(EnumZone.fibra1) / Jy1

            '******************
            'FASE 2
            '******************
            'CARICO PERMANENTE
            Dim Jy2a = SezFase2a.Jy

            SezFase2a.Comb(idComb).vLEd4 = v2a * SezFase2a.Ssy(EnumZone.fibra4) / Jy2a
            SezFase2a.Comb(idComb).vLEd3 = v2a * SezFase2a.Ssy(EnumZone.fibra3) / Jy2a
            SezFase2a.Comb(idComb).vLEd1 = v2a * SezFase2a.Ssy(EnumZone.fibra1) / Jy2a


            'CARICO PERMANENTE CRISOLA
            Dim Jy2b = SezFase2b.Jy

            SezFase2b.Comb(idComb).vLEd4 = v2b * SezFase2b.Ssy(EnumZone.fibra4) / Jy2b
            SezFase2b.Comb(idComb).vLEd3 = v2b * SezFase2b.Ssy(EnumZone.fibra3) / Jy2b
            SezFase2b.Comb(idComb).vLEd1 = v2b * SezFase2b.Ssy(EnumZone.fibra1) / Jy2b

            'CARICO VARIABILE URBANISTICO
            Dim Jy2c = SezFase2c.Jy

            SezFase2c.Comb(idComb).vLEd4 = v2c * SezFase2c.Ssy(EnumZone.fibra4) / Jy2c
            SezFase2c.Comb(idComb).vLEd3 = v2c * SezFase2c.Ssy(EnumZone.fibra3) / Jy2c
            SezFase2c.Comb(idComb).vLEd1 = v2c * SezFase2c.Ssy(EnumZone.fibra1) / Jy2c

            '******************
            'FASE 3
            '******************
            'FASE 3B CARICO PERMANENTE PORTANTE SICUREZZA
            Dim Jy3a = SezFase3a.Jy

            SezFase3a.Comb(idComb).vLEd4 = v3a * SezFase3a.Ssy(EnumZone.fibra4) / Jy3a
            SezFase3a.Comb(idComb).vLEd3 = v3a * SezFase3a.Ssy(EnumZone.fibra3) / Jy3a
            SezFase3a.Comb(idComb).vLEd1 = v3a * SezFase3a.Ssy(EnumZone.fibra1) / Jy3a

            'CARICO VARIABILE DA TRAFFICO+VENTO
            Dim Jy3b = SezFase3b.Jy

            SezFase3b.Comb(idComb).vLEd4 = v3b * SezFase3b.Ssy(EnumZone.fibra4) / Jy3b
            SezFase3b.Comb(idComb).vLEd3 = v3b * SezFase3b.Ssy(EnumZone.fibra3) / Jy3b
            SezFase3b.Comb(idComb).vLEd1 = v3b * SezFase3b.Ssy(EnumZone.fibra1) / Jy3b
        End If

        '******************
        'CALCOLO DEL FLUSSO LONGITUDINALE TOTALE
        '******************
        'le cui componenti sono ora calcolate
        'on veriene considerata la componente N/Utot che non è influenzata
        'dalla fase di montaggio della lamiera grecata in avanti

        'come flusso minimo sarebbe meglio fare la differienza tra il taglio 
        'a breve e e lungo termine        
        SezFase3b.VerComb(idComb).vLEdTot4 = SezFase2a.Comb(idComb).vLEd4 + SezFase2b.Comb(idComb).vLEd4 + SezFase2c.Comb(idComb).vLEd4 + SezFase3a.Comb(idComb).vLEd4 + SezFase3b.Comb(idComb).vLEd4

        ' vLEdTot3 and vLEdTot1 include the Fase1 flow, while the fibre-4 total above starts from
        ' Fase2a because Fase1 never sets vLEd4.
        SezFase3b.VerComb(idComb).vLEdTot3 = SezFase1.Comb(idComb).vLEd3 + SezFase2a.Comb(idComb).vLEd3 + SezFase2b.Comb(idComb).vLEd3 + SezFase2c.Comb(idComb).vLEd3 + SezFase3a.Comb(idComb).vLEd3 + SezFase3b.Comb(idComb).vLEd3
        SezFase3b.VerComb(idComb).vLEdTot1 = SezFase1.Comb(idComb).vLEd1 + SezFase2a.Comb(idComb).vLEd1 + SezFase2b.Comb(idComb).vLEd1 + SezFase2c.Comb(idComb).vLEd1 + SezFase3a.Comb(idComb).vLEd1 + SezFase3b.Comb(idComb).vLEd1

    End Sub

    ''' <summary>
    ''' For fatigue combinations 12 to 15 on the 3b section, converts fibre-4 shear stress ranges
    ''' into stud shear stress ranges and fibre-4 direct stress ranges into steel stress ranges.
    ''' From these it forms three fatigue ratios per combination. It also stores MatPioli.LambdaV
    ''' and the moment and shear damage factors on SezFase3b for CalcolaParticolariFatica.
    ''' </summary>
    Public Sub CalcolaPioliDeltaTauSigmaFatica(ByVal SezFase3b As CSezioneFase, ByVal MatPioli As CAccPioli, ByVal AccCarp As CAcciaioCarpenteria)

        Dim lambdap As Double
        ' The stud damage factor is the product of the four material factors. It is written back
        ' to MatPioli.LambdaV.
        lambdap = MatPioli.LambdaV1 * MatPioli.LambdaV2 * MatPioli.LambdaV3 * MatPioli.LambdaV4
        MatPioli.LambdaV = lambdap

        Dim deltapx, deltapy As Double
        Dim npioli As Double
        Dim bsup As Double
        Dim Ap As Double

        'Dipendentemente che il pannello sia scarico o meno, vengono 
        'presi i valori con/senza correzione per shearlag 
        bsup = SezFase3b.bsup
        ' Stud shank area from the diameter: dPioli=22 gives about 380.1.
        Ap = Math.PI * SezFase3b.dPioli ^ 2 / 4
        ' NPioliMetro is scaled by 1/1000 before it divides the flow. For example, 10 becomes
        ' 0.01.
        npioli = SezFase3b.NPioliMetro / 1000

        'Calcolo delta tau e delta sigma
        Dim DeltaTauF, DeltaSigmaF3 As Double
        Dim DeltaTauF1, DeltaTauF2, DeltaTauF3, DeltaTauF4 As Double
        Dim DeltaSigmaF3_1, DeltaSigmaF3_2, DeltaSigmaF3_3, DeltaSigmaF3_4 As Double

        Dim SigmaMaxEffTotF3_SoletteSLU, SigmaMinEffTotF3_SoletteSLU As Double
        Dim SigmaMaxTotF3_SoletteSLU, SigmaMinTotF3_SoletteSLU As Double


        ' With IsShearLag_SLE the effective-section ranges are read, otherwise the gross ones.
        ' Only fibre 4 is used in both cases.
        If SezFase3b.IsShearLag_SLE Then

            DeltaTauF1 = SezFase3b.Comb(12).DeltaTauEff(EnumZone.fibra4)
            DeltaTauF2 = SezFase3b.Comb(13).DeltaTauEff(EnumZone.fibra4)
            DeltaTauF3 = SezFase3b.Comb(14).DeltaTauEff(EnumZone.fibra4)
            DeltaTauF4 = SezFase3b.Comb(15).DeltaTauEff(EnumZone.fibra4)

            DeltaSigmaF3_1 = SezFase3b.Comb(12).DeltaSigmaEffTotF3(EnumZone.fibra4)
            DeltaSigmaF3_2 = SezFase3b.Comb(13).DeltaSigmaEffTotF3(EnumZone.fibra4)
            DeltaSigmaF3_3 = SezFase3b.Comb(14).DeltaSigmaEffTotF3(EnumZone.fibra4)
            DeltaSigmaF3_4 = SezFase3b.Comb(15).DeltaSigmaEffTotF3(EnumZone.fibra4)

        Else

            DeltaTauF1 = SezFase3b.Comb(12).DeltaTau(EnumZone.fibra4)
            DeltaTauF2 = SezFase3b.Comb(13).DeltaTau(EnumZone.fibra4)
            DeltaTauF3 = SezFase3b.Comb(14).DeltaTau(EnumZone.fibra4)
            DeltaTauF4 = SezFase3b.Comb(15).DeltaTau(EnumZone.fibra4)

            DeltaSigmaF3_1 = SezFase3b.Comb(12).DeltaSigmaTotF3(EnumZone.fibra4)
            DeltaSigmaF3_2 = SezFase3b.Comb(13).DeltaSigmaTotF3(EnumZone.fibra4)
            DeltaSigmaF3_3 = SezFase3b.Comb(14).DeltaSigmaTotF3(EnumZone.fibra4)
            DeltaSigmaF3_4 = SezFase3b.Comb(15).DeltaSigmaTotF3(EnumZone.fibra4)

        End If


        'npioli Numero di pioli metro lineare
        If npioli > 0 Then
            ' Stud range = DeltaTau*bsup (a flow) / studs per unit length / stud area * lambdap.
            ' For example, 0.5*400 / 0.01 / 380.1 * 1 ≈ 52.6.
            SezFase3b.VerComb(12).DTauE_pioli = DeltaTauF1 * bsup / npioli / Ap * lambdap
            SezFase3b.VerComb(13).DTauE_pioli = DeltaTauF2 * bsup / npioli / Ap * lambdap
            SezFase3b.VerComb(14).DTauE_pioli = DeltaTauF3 * bsup / npioli / Ap * lambdap
            SezFase3b.VerComb(15).DTauE_pioli = DeltaTauF4 * bsup / npioli / Ap * lambdap
        Else
            ' With no studs the ranges are set to zero instead of dividing, so CoefSicFatica1 and
            ' the shear part of CoefSicFatica3 also come out zero.
            SezFase3b.VerComb(12).DTauE_pioli = 0
            SezFase3b.VerComb(13).DTauE_pioli = 0
            SezFase3b.VerComb(14).DTauE_pioli = 0
            SezFase3b.VerComb(15).DTauE_pioli = 0
        End If

        Dim LambdaF As Double


        'Se momento ==> calcolo sigma fatica 
        LambdaF = SezFase3b.Lambda1Mom * AccCarp.Lambda2 * AccCarp.Lambda3 * AccCarp.Lambda4

        ' The moment damage factor is capped at LambdaMax before it is stored.
        ' CalcolaParticolariFatica reads this capped value through LambdaCarpMom.
        If LambdaF > SezFase3b.LambdaMax Then LambdaF = SezFase3b.LambdaMax
        SezFase3b.LambdaCarpMom = LambdaF

        SezFase3b.VerComb(12).DSigmaE_pioli = DeltaSigmaF3_1 * LambdaF
        SezFase3b.VerComb(13).DSigmaE_pioli = DeltaSigmaF3_2 * LambdaF
        SezFase3b.VerComb(14).DSigmaE_pioli = DeltaSigmaF3_3 * LambdaF
        SezFase3b.VerComb(15).DSigmaE_pioli = DeltaSigmaF3_4 * LambdaF

        'Se taglio me_area ==> calcolo tau fatica in anima
        'La Sigma nell'irrigidimento è già calcolata
        SezFase3b.LambdaCarpShear = SezFase3b.Lambda1Shear * AccCarp.Lambda2 * AccCarp.Lambda3 * AccCarp.Lambda4


        '''''''''''''''''''''' FORMULA EC3-1:2005 ''''''''''''''''''''''''''''''''''

        Dim DeltaSigmaC, DeltaTauC As Double
        Dim gammaFf As Double
        Dim gammaMfs As Double

        Dim gammaFfCarp As Double
        Dim gammaMfCarp As Double

        DeltaSigmaC = MatPioli.DeltaSigmaC
        DeltaTauC = MatPioli.DeltaTauC
        gammaFf = MatPioli.gammaFf
        gammaMfs = MatPioli.gammaMFs
        gammaFfCarp = AccCarp.gammaFf
        gammaMfCarp = AccCarp.gammaMf

        ' Each ratio is the factored range divided by the design resistance:
        ' gammaFf*range/(DeltaTauC/gammaMfs). A value above 1 means the factored range exceeds the
        ' reduced resistance.
        SezFase3b.VerComb(12).CoefSicFatica1 = gammaFf * SezFase3b.VerComb(12).DTauE_pioli / (DeltaTauC / gammaMfs)
        SezFase3b.VerComb(13).CoefSicFatica1 = gammaFf * SezFase3b.VerComb(13).DTauE_pioli / (DeltaTauC / gammaMfs)
        SezFase3b.VerComb(14).CoefSicFatica1 = gammaFf * SezFase3b.VerComb(14).DTauE_pioli / (DeltaTauC / gammaMfs)
        SezFase3b.VerComb(15).CoefSicFatica1 = gammaFf * SezFase3b.VerComb(15).DTauE_pioli / (DeltaTauC / gammaMfs)

        ' The steel ratio uses the structural steel factors from AccCarp, not the stud factors,
        ' together with MatPioli.DeltaSigmaC.
        SezFase3b.VerComb(12).CoefSicFatica2 = gammaFfCarp * SezFase3b.VerComb(12).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp)
        SezFase3b.VerComb(13).CoefSicFatica2 = gammaFfCarp * SezFase3b.VerComb(13).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp)
        SezFase3b.VerComb(14).CoefSicFatica2 = gammaFfCarp * SezFase3b.VerComb(14).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp)
        SezFase3b.VerComb(15).CoefSicFatica2 = gammaFfCarp * SezFase3b.VerComb(15).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp)

        ' Interaction ratio: the sum of the steel and stud ratios divided by 1.3. For example, 0.8
        ' and 0.5 give 1.3/1.3=1.0.
        SezFase3b.VerComb(12).CoefSicFatica3 = (gammaFfCarp * SezFase3b.VerComb(12).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp) + gammaFf * SezFase3b.VerComb(12).DTauE_pioli / (DeltaTauC / gammaMfs)) / 1.3
        SezFase3b.VerComb(13).CoefSicFatica3 = (gammaFfCarp * SezFase3b.VerComb(13).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp) + gammaFf * SezFase3b.VerComb(13).DTauE_pioli / (DeltaTauC / gammaMfs)) / 1.3
        SezFase3b.VerComb(14).CoefSicFatica3 = (gammaFfCarp * SezFase3b.VerComb(14).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp) + gammaFf * SezFase3b.VerComb(14).DTauE_pioli / (DeltaTauC / gammaMfs)) / 1.3
        SezFase3b.VerComb(15).CoefSicFatica3 = (gammaFfCarp * SezFase3b.VerComb(15).DSigmaE_pioli / (DeltaSigmaC / gammaMfCarp) + gammaFf * SezFase3b.VerComb(15).DTauE_pioli / (DeltaTauC / gammaMfs)) / 1.3


    End Sub

    ''' <summary>
    ''' For combinations 12 to 15 on the 3b section, computes stress ranges and fatigue ratios for
    ''' each listed detail. It reads LambdaCarpMom and LambdaCarpShear, so
    ''' CalcolaPioliDeltaTauSigmaFatica must have run. Ranges at intermediate heights h1, h2, z1 and
    ''' z2 come from max and min stresses interpolated linearly between fibre 4 and fibre 0.
    ''' </summary>
    Public Sub CalcolaParticolariFatica(ByVal SezFase3b As CSezioneFase, ByVal MatPioli As CAccPioli, ByVal AccCarp As CAcciaioCarpenteria)

        'DIFFERENZIALI TENSIONALI SU VARI PARTICOLARI

        Dim DeltaSigmaF3_Axial0, DeltaSigmaF3_Axial1, DeltaSigmaF3_Axial3, DeltaSigmaF3_Axial4 As Double
        Dim DeltaTau As Double
        Dim DeltaSigma_month1, DeltaSigma_month2 As Double
        Dim DeltaSigmaF3_axial0_Azistiff1, DeltaSigmaF3_axial4_Azistiff1 As Double
        Dim DeltaSigmaF3_axial0_Azistiff2, DeltaSigmaF3_axial4_Azistiff2 As Double
        Dim DeltaSigmaF3_axial0_ZSigma1, DeltaSigmaF3_axial4_ZSigma1 As Double
        Dim DeltaSigmaF3_axial0_ZSigma2, DeltaSigmaF3_axial4_ZSigma2 As Double


        Dim LambdaMom, LambdaShear, hcls, gammaFfCarp As Double

        Dim Sigma1Max, Sigma1Min, Sigma2Max, Sigma2Min As Double
        Dim Sigma3Max, Sigma3Min, Sigma4Max, Sigma4Min As Double

        LambdaMom = SezFase3b.LambdaCarpMom
        LambdaShear = SezFase3b.LambdaCarpShear

        ' hmet is the interpolation span between fibres 4 and 0, and it must be nonzero because
        ' every interpolated stress divides by it.
        hcls = SezFase3b.hmet
        gammaFfCarp = AccCarp.gammaFf

        For i_CombF3 As Integer = 12 To 15

            With SezFase3b.Comb(i_CombF3)

                ' IsShearLag_SLE selects effective-section ranges and stresses, otherwise gross
                ' ones. Both branches fill the same locals, so the detail code below is shared.
                If SezFase3b.IsShearLag_SLE Then
                    DeltaSigmaF3_Axial0 = .DeltaSigmaEffTotF3(EnumZone.fibra0)
                    DeltaSigmaF3_Axial1 = .DeltaSigmaEffTotF3(EnumZone.fibra1)
                    DeltaSigmaF3_Axial3 = .DeltaSigmaEffTotF3(EnumZone.fibra3)
                    DeltaSigmaF3_Axial4 = .DeltaSigmaEffTotF3(EnumZone.fibra4)
                    DeltaTau = .DeltaTauEffTotF3(EnumZone.fibra2)

                    ' At height h from fibre 4 the stress is sigma4 - (sigma4 - sigma0)*h/hcls.
                    ' For example, max(4)=100, max(0)=-50, hcls=1000 and h1=200 give
                    ' 100-150*0.2=70.
                    Sigma1Max = .SigmaEffTotF3_max(4) - (.SigmaEffTotF3_max(4) - .SigmaEffTotF3_max(0)) / hcls * SezFase3b.h1
                    Sigma1Min = .SigmaEffTotF3_min(4) - (.SigmaEffTotF3_min(4) - .SigmaEffTotF3_min(0)) / hcls * SezFase3b.h1

                    Sigma2Max = .SigmaEffTotF3_max(4) - (.SigmaEffTotF3_max(4) - .SigmaEffTotF3_max(0)) / hcls * SezFase3b.h2
                    Sigma2Min = .SigmaEffTotF3_min(4) - (.SigmaEffTotF3_min(4) - .SigmaEffTotF3_min(0)) / hcls * SezFase3b.h2

                    Sigma3Max = .SigmaEffTotF3_max(4) - (.SigmaEffTotF3_max(4) - .SigmaEffTotF3_max(0)) / hcls * SezFase3b.z1
                    Sigma3Min = .SigmaEffTotF3_min(4) - (.SigmaEffTotF3_min(4) - .SigmaEffTotF3_min(0)) / hcls * SezFase3b.z1

                    Sigma4Max = .SigmaEffTotF3_max(4) - (.SigmaEffTotF3_max(4) - .SigmaEffTotF3_max(0)) / hcls * SezFase3b.z2
                    Sigma4Min = .SigmaEffTotF3_min(4) - (.SigmaEffTotF3_min(4) - .SigmaEffTotF3_min(0)) / hcls * SezFase3b.z2

                Else
                    DeltaSigmaF3_Axial0 = .DeltaSigmaTotF3(EnumZone.fibra0)
                    DeltaSigmaF3_Axial1 = .DeltaSigmaTotF3(EnumZone.fibra1)
                    DeltaSigmaF3_Axial3 = .DeltaSigmaTotF3(EnumZone.fibra3)
                    DeltaSigmaF3_Axial4 = .DeltaSigmaTotF3(EnumZone.fibra4)
                    DeltaTau = .DeltaTauTotF3(EnumZone.fibra2)

                    Sigma1Max = .SigmaTotF3_max(4) - (.SigmaTotF3_max(4) - .SigmaTotF3_max(0)) / hcls * SezFase3b.h1
                    Sigma1Min = .SigmaTotF3_min(4) - (.SigmaTotF3_min(4) - .SigmaTotF3_min(0)) / hcls * SezFase3b.h1

                    Sigma2Max = .SigmaTotF3_max(4) - (.SigmaTotF3_max(4) - .SigmaTotF3_max(0)) / hcls * SezFase3b.h2
                    Sigma2Min = .SigmaTotF3_min(4) - (.SigmaTotF3_min(4) - .SigmaTotF3_min(0)) / hcls * SezFase3b.h2

                    Sigma3Max = .SigmaTotF3_max(4) - (.SigmaTotF3_max(4) - .SigmaTotF3_max(0)) / hcls * SezFase3b.z1
                    Sigma3Min = .SigmaTotF3_min(4) - (.SigmaTotF3_min(4) - .SigmaTotF3_min(0)) / hcls * SezFase3b.z1

                    Sigma4Max = .SigmaTotF3_max(4) - (.SigmaTotF3_max(4) - .SigmaTotF3_max(0)) / hcls * SezFase3b.z2
                    Sigma4Min = .SigmaTotF3_min(4) - (.SigmaTotF3_min(4) - .SigmaTotF3_min(0)) / hcls * SezFase3b.z2

                End If

                ' The welded end of the transverse stiffener takes the larger of the fibre-1 and
                ' fibre-3 ranges. For example, 40 and 55 give 55.
                DeltaSigma_month1 = IIf(DeltaSigmaF3_Axial1 > DeltaSigmaF3_Axial3, DeltaSigmaF3_Axial1, DeltaSigmaF3_Axial3)

                ' Ranges at the stiffener and Z-section heights are the absolute difference
                ' between interpolated max and min, so the range is never negative whatever the
                ' stress signs.
                DeltaSigmaF3_axial0_Azistiff1 = Abs(Sigma1Max - Sigma1Min)
                DeltaSigmaF3_axial0_Azistiff2 = Abs(Sigma2Max - Sigma2Min)


                DeltaSigmaF3_axial0_ZSigma1 = Abs(Sigma3Max - Sigma3Min)
                DeltaSigmaF3_axial0_ZSigma2 = Abs(Sigma4Max - Sigma4Min)

            End With

            With SezFase3b.VerComb(i_CombF3)

                '********************
                'Point 1: Upper flange, flange plate 1
                .DSigmaE_Psup = DeltaSigmaF3_Axial4 * LambdaMom
                ' Every detail below follows gammaFfCarp*range*lambda/(DsigmaRs/GammaMf_eff), with
                ' its own resistance and partial factor taken from SezFase3b. Fibre 4 ranges serve
                ' the upper points, fibre 0 the lower ones.
                .CfSicFat_Psup = gammaFfCarp * DeltaSigmaF3_Axial4 * LambdaMom / (SezFase3b.DsigmaRs_Psup / SezFase3b.GammaMf_eff_Psup)

                'Point 2:  Web, flange plate 1 and 2
                .DSigmaE_Pinf = DeltaSigmaF3_Axial0 * LambdaMom
                .CfSicFat_Pinf = gammaFfCarp * DeltaSigmaF3_Axial0 * LambdaMom / (SezFase3b.DsigmaRs_Pinf / SezFase3b.GammaMf_eff_Pinf)

                'Point 3: Web
                .DTauE_Web = DeltaTau * LambdaShear
                ' Point 3 is the only detail driven by the shear range at fibre 2 and LambdaShear.
                ' All other points use direct stress ranges with LambdaMom.
                .CfSicFat_Web = gammaFfCarp * DeltaTau * LambdaShear / (SezFase3b.DTauRs_Web / SezFase3b.GammaMf_eff_Web)

                'Point 4:   Upper end of longitudinal stiffener
                .DSigmaE_PPsup = DeltaSigmaF3_Axial4 * LambdaMom
                .CfSicFat_PPsup = gammaFfCarp * DeltaSigmaF3_Axial4 * LambdaMom / (SezFase3b.DsigmaRs_PPsup / SezFase3b.GammaMf_eff_PPsup)

                'Point 5:   Lower end of longitudinal stiffener
                .DSigmaE_PPinf = DeltaSigmaF3_Axial0 * LambdaMom
                .CfSicFat_PPinf = gammaFfCarp * DeltaSigmaF3_Axial0 * LambdaMom / (SezFase3b.DsigmaRs_PPinf / SezFase3b.GammaMf_eff_PPinf)

                'Point 6:   Web at upper end of longitudinal stiffener 
                .DSigmaE_WPsup = DeltaSigmaF3_Axial3 * LambdaMom
                .CfSicFat_WPsup = gammaFfCarp * DeltaSigmaF3_Axial3 * LambdaMom / (SezFase3b.DsigmaRs_WPsup / SezFase3b.GammaMf_eff_WPsup)

                'Point 7.1: Web of Z-section at toe 
                .DSigmaE_Wz1 = DeltaSigmaF3_axial0_ZSigma1 * LambdaMom
                .CfSicFat_Wz1 = gammaFfCarp * DeltaSigmaF3_axial0_ZSigma1 * LambdaMom / (SezFase3b.DsigmaRs_Wz1 / SezFase3b.GammaMf_eff_Wz1)

                'Point 7.2: Web of Z-section at roots            
                .DSigmaE_Wz2 = DeltaSigmaF3_axial0_ZSigma2 * LambdaMom
                .CfSicFat_Wz2 = gammaFfCarp * DeltaSigmaF3_axial0_ZSigma2 * LambdaMom / (SezFase3b.DsigmaRs_Wz2 / SezFase3b.GammaMf_eff_Wz2)

                'Point 8:   Web at lower end of longitudinal stiffener    
                .DSigmaE_WPinf = DeltaSigmaF3_Axial1 * LambdaMom
                .CfSicFat_WPinf = gammaFfCarp * DeltaSigmaF3_Axial1 * LambdaMom / (SezFase3b.DsigmaRs_WPinf / SezFase3b.GammaMf_eff_WPinf)

                'Point 9.1: Welded end of transverse stiffener (caso sotto il momento massimo scegliere il massimo, altrimento il minimo)  
                .DSigmaE_VStiffW = DeltaSigma_month1 * LambdaMom
                .CfSicFat_VStiffW = gammaFfCarp * DeltaSigma_month1 * LambdaMom / (SezFase3b.DsigmaRs_VStiffW / SezFase3b.GammaMf_eff_VStiffW)

                'Point 9.2.a:  Web at the upper end of the transverse stiffener
                .DSigmaE_VStiffPsup = DeltaSigmaF3_Axial3 * LambdaMom
                .CfSicFat_VStiffPsup = gammaFfCarp * DeltaSigmaF3_Axial3 * LambdaMom / (SezFase3b.DsigmaRs_VStiffPsup / SezFase3b.GammaMf_eff_VStiffPsup)

                'Point 9.2.b:  Web at the lower end of the transverse stiffener  (caso sotto il momento massimo scegliere il massimo, altrimento il minimo) 
                .DSigmaE_VStiffPinf = DeltaSigmaF3_Axial1 * LambdaMom
                .CfSicFat_VStiffPinf = gammaFfCarp * DeltaSigmaF3_Axial1 * LambdaMom / (SezFase3b.DsigmaRs_VStiffPinf / SezFase3b.GammaMf_eff_VStiffPinf)

                'Point 10.a:  Connection between transverse and longitudinal stiffener at lower end
                .DSigmaE_LStiff1W = DeltaSigmaF3_axial0_Azistiff1 * LambdaMom
                ' Both stiffener connection points share the resistance DsigmaRs_LStiffW and
                ' GammaMf_eff_LStiffW, and differ only in the interpolation height h1 or h2.
                .CfSicFat_LStiff1W = gammaFfCarp * DeltaSigmaF3_axial0_Azistiff1 * LambdaMom / (SezFase3b.DsigmaRs_LStiffW / SezFase3b.GammaMf_eff_LStiffW)

                'Point 10.b:  Connection between transverse and longitudinal stiffener  at upper end
                .DSigmaE_LStiff2W = DeltaSigmaF3_axial0_Azistiff2 * LambdaMom
                .CfSicFat_LStiff2W = gammaFfCarp * DeltaSigmaF3_axial0_Azistiff2 * LambdaMom / (SezFase3b.DsigmaRs_LStiffW / SezFase3b.GammaMf_eff_LStiffW)


            End With

        Next i_CombF3


    End Sub


    ''' <summary>
    ''' Reinforcement fatigue for combinations 16 to 19 on the 3b section. It reads the bar stress
    ''' range at index Arm (7), effective when IsShearLag_SLE, scales it by the bar damage factor,
    ''' and forms the ratio against DeltaSigmaRsk.
    ''' </summary>
    Public Sub CalcolaArmatureFatica(ByVal SezFase3b As CSezioneFase, ByVal AccOrd As CAcciaioOrdinario)

        Dim DeltaSigmaR As Double
        Dim gammaFf As Double
        Dim gammaMf As Double
        Dim DeltaSigmaF3_Arm As Double
        Dim LambdaArm As Double

        DeltaSigmaR = AccOrd.DeltaSigmaRsk
        gammaFf = AccOrd.gammaFf
        gammaMf = AccOrd.gammaMf

        ' The bar damage factor multiplies the four lambda values by FiFat, and it is stored on
        ' LambdaSArm before the loop. For example, 0.8, 1, 1, 1 and FiFat 1.2 give 0.96.
        LambdaArm = SezFase3b.LambdaS1 * AccOrd.Lambda2 * AccOrd.Lambda3 * AccOrd.Lambda4 * AccOrd.FiFat

        SezFase3b.LambdaSArm = LambdaArm

        For i_CombF3 As Integer = 16 To 19

            If SezFase3b.IsShearLag_SLE Then
                DeltaSigmaF3_Arm = SezFase3b.Comb(i_CombF3).DeltaSigmaEffTotF3(EnumZone.Arm)
            Else
                DeltaSigmaF3_Arm = SezFase3b.Comb(i_CombF3).DeltaSigmaTotF3(EnumZone.Arm)
            End If

            With SezFase3b.VerComb(i_CombF3)
                .DSigE_Arm = DeltaSigmaF3_Arm * LambdaArm
                ' Ratio = gammaFf*range*lambda/(DeltaSigmaRsk/gammaMf), with the resistance read
                ' again from AccOrd.
                .CfSicFat_Arm = gammaFf * DeltaSigmaF3_Arm * LambdaArm / (AccOrd.DeltaSigmaRsk / gammaMf)
            End With

        Next i_CombF3


    End Sub
    ''' <summary>
    ''' Uses combination 1 only. It forms kmin for index 0 and kmax for index 4: the share of the
    ''' step from the SezF1 value to the 3b total stress that fits below fydabf or fydatf. It
    ''' selects one k and the matching elastic moment NdiFb + k*NdiFd. When 0 &lt; k &lt; 1 it
    ''' derives the slab force and the number of studs in the plastic zone; otherwise the count is
    ''' zero.
    ''' </summary>
    Public Sub CalcolaPioliInZonaPlastica(ByVal SezF1 As CSezioneFase, ByVal SezF3b As CSezioneFase)

        Dim kmin, kmax, k As Double
        Dim NdiFb, NdiFd, Nel, NelB, MplEffPio As Double

        'coeff soletta inf
        kmin = (Abs(SezF3b.fydabf) - Abs(SezF1.Comb(1)(0))) / (Abs(SezF3b.Comb(1).SigmaTotF3(0)) - Abs(SezF1.Comb(1)(0)))
        ' k = (|fyd| - |SezF1 value|)/(|3b stress| - |SezF1 value|). For example, fyd 355, SezF1
        ' value 100 and total 400 give 255/300=0.85, so 85% of the increment fits below fyd.
        kmax = (Abs(SezF3b.fydatf) - Abs(SezF1.Comb(1)(4))) / (Abs(SezF3b.Comb(1).SigmaTotF3(4)) - Abs(SezF1.Comb(1)(4)))
        '-----------------------------
        NdiFb = Abs(SezF1.Comb(1).M)
        ' NdiFb is the |M| of SezF1 combination 1, and NdiFd is the remainder of |MEdtot| beyond
        ' it. The elastic moment for the chosen k is NdiFb + k*NdiFd.
        SezF3b.VerComb(1).MEdaPioli = NdiFb

        NdiFd = Abs(SezF3b.VerComb(1).MEdtot) - Abs(SezF1.Comb(1).M)
        SezF3b.VerComb(1).MEdcPioli = NdiFd

        '-----------------------------
        MplEffPio = Abs(SezF3b.VerComb(1).MEdtot)

        ' When both k have the same sign, the smaller one governs and FibraSnervata names its
        ' fibre. For example, kmin=0.85 and kmax=0.9 give bottom, and with NdiFb=1000 and
        ' NdiFd=2000, MelRdPioli=1000+0.85*2000=2700.
        If (kmin > 0 And kmax > 0) Or (kmin < 0 And kmax < 0) Then

            Dim Mel, MelR As Double
            Mel = NdiFb + kmin * NdiFd
            MelR = NdiFb + kmax * NdiFd

            SezF3b.VerComb(1).MelRdPioli = IIf(kmin < kmax, Mel, MelR)
            k = IIf(kmin < kmax, kmin, kmax)
            SezF3b.VerComb(1).k = k


            'Caso piolo in compressione
            SezF3b.VerComb(1).FibraSnervata = IIf(kmin < kmax, "bottom", "top")

        ElseIf kmin > 0 And kmax < 0 Then

            Dim Melscatolato As Double

            'kmin piolo/soletta teso
            'kmax piolo soletta compresso

            Melscatolato = NdiFb + kmin * NdiFd
            SezF3b.VerComb(1).MelRdPioli = Melscatolato
            k = kmin
            SezF3b.VerComb(1).k = kmin

            'Caso piolo teso e soletta compressa -----------
            SezF3b.VerComb(1).FibraSnervata = "bottom"
            '---------------------------------------------

        ElseIf kmin < 0 And kmax > 0 Then
            Dim Melscatolato1 As Double

            'kmin piolo/soletta compressa
            'kmax piolo soletta tesa
            Melscatolato1 = NdiFb + kmax * NdiFd
            SezF3b.VerComb(1).MelRdPioli = Melscatolato1
            k = kmax
            SezF3b.VerComb(1).k = kmax

            'Caso piolo compresso e soletta tesa
            SezF3b.VerComb(1).FibraSnervata = "top"

        End If

        ' If no branch above matched (for example, kmin exactly zero), k keeps its default 0 and
        ' the count falls to the Else branch.
        If k < 1 And k > 0 Then
            '------------------------------
            'CALCOLO Nbf[ MEdf ]
            'Si sceglie Nbf in modo tale che fuori dalla zona scatolare si arrivi a , mentre internamente alla zona scatolare è presente 
            'plasticizzazione (k<1 NbfRd>NbfMed), dimensione
            '------------------------------
            SezF3b.VerComb(1).MEdeqtotPioli = Abs(SezF3b.VerComb(1).MEdtot)

            ' Nel is k times the average of NdiFd/SezF3b(5)/nE and NdiFd/SezF3b(8)/nE, times the
            ' slab area tcls*bcls and 1000. Its absolute value is stored as NelB.
            Nel = k * Abs((NdiFd / SezF3b(5) / SezF3b.nE + NdiFd / SezF3b(8) / SezF3b.nE) / 2) * SezF3b.tcls * SezF3b.bcls * 1000
            SezF3b.VerComb(1).NelB = Abs(Nel)
            '-----------------------------------

            'In first replacement the contribution of the concrete and reinforing bars in the dowel domain near is neglected.
            'The contribution can be quantified as Tmax(Mpl,EffPio-MelRdpioli)/(Elrd-Mfb2)
            NelB = Abs(Nel) + (Abs(SezF3b.NplSoletta) - Abs(Nel)) / (Abs(SezF3b.VerComb(1).Mpl / 1000) - Abs(SezF3b.VerComb(1).MelRdPioli)) * (MplEffPio - Abs(SezF3b.VerComb(1).MelRdPioli))
            ' NelB interpolates linearly from |Nel| at MelRdPioli up to |NplSoletta| at Mpl/1000,
            ' evaluated at MplEffPio. For example, 500 + (1500-500)/(4000-2700)*(3000-2700) ≈
            ' 730.8. The studs needed are then (NelB - |FxelSolettaPioli|)/PRd.
            SezF3b.VerComb(1).NpioliZonaPlastica = (NelB - Abs(SezF3b.FxelSolettaPioli)) / SezF3b.PRd

            SezF3b.VerComb(1).NdiMEdPioli = NelB

        Else
            ' With k outside the open range 0 to 1, no plastic-zone studs are counted.
            SezF3b.VerComb(1).NpioliZonaPlastica = 0
        End If

    End Sub

    ''' <summary>
    ''' The flow per unit width is |NcRit/bcls| for the 2b phase and |NcTerm/bcls| for the 3a phase.
    ''' For example, 600/2000 gives 0.3. Each flow is scaled by its phase's GammaQ and the two are
    ''' summed. The stud count is that sum divided by the 2b PRd times 1000, and both phases receive
    ''' the same flow and count.
    ''' </summary>
    Public Sub CalcolaPioliRitiroTermica(ByVal SezF2b As CSezioneFase, ByVal SezF3a As CSezioneFase)
        SezF2b.vLk = Abs(SezF2b.NcRit / SezF2b.bcls)
        SezF3a.vLk = Abs(SezF3a.NcTerm / SezF3a.bcls)
        SezF2b.vLEdRitVarTerm = SezF2b.GammaQ * SezF2b.vLk + SezF3a.GammaQ * SezF3a.vLk
        SezF2b.NpioliRitVarTerm = SezF2b.vLEdRitVarTerm / SezF2b.PRd * 1000
        SezF3a.vLEdRitVarTerm = SezF2b.vLEdRitVarTerm
        SezF3a.NpioliRitVarTerm = SezF2b.NpioliRitVarTerm
    End Sub

End Module
