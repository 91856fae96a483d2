Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the input screens into the calculation objects: the materials, and for every section of
    ''' every segment one CSezioneFase per phase (cracked phases included) with the load effects of
    ''' that section and phase. Main runs on what this fills.
    ''' </summary>
    Public Sub GetDatiDiInput()

        'Materiali: i dati comuni del cls stanno in ClsPermInput, quelli di fase nei tre oggetti di input
        With frmMateriali
            ' Perm, Rit and DefImp are rebuilt as new CCls objects on every call, so changes made
            ' on the materials form since the last run reach the calculation.
            Perm = GetCls(.ClsPermInput)
            Rit = GetCls(.ClsRitInput)
            DefImp = GetCls(.ClsDefImpInput)
            ' These fields are not CCls constructor arguments, so they are copied onto the new
            ' objects afterwards. DeltaT lives only on Perm, and the shrinkage settings live only
            ' on Rit.
            Perm.DeltaT = .ClsPermInput.DeltaT
            Rit.IsCalcRitAuto = .ClsRitInput.IsCalcRitAuto
            Rit.epsttoInpDir = .ClsRitInput.epsttoInpDir
            Acciaio = .AccCarpInput
            Ferro = .AccOrdInput
            FerroPioli = .AccPioliInput
        End With

        ' The eleven lists are indexed in parallel with Fasi and GammaQ. Entries 0-5 are phases 1
        ' to 3b, and entries 6-10 are the cracked versions of 2a to 3b in the same order. Both
        ' loops over f = 0 To 10 below rely on this order.
        Dim Liste() As List(Of CSezioneFase) = {SezioneF1, SezioneF2a, SezioneF2b, SezioneF2c, SezioneF3a, SezioneF3b,
                                                SezioneF2aCraked, SezioneF2bCraked, SezioneF2cCraked, SezioneF3aCraked, SezioneF3bCraked}
        Dim Fasi() As String = {"Fase1", "Fase2a", "Fase2b", "Fase2c", "Fase3a", "Fase3b", "NoCls", "Fase2b_NoCls", "NoCls", "Fase3a_NoCls", "NoCls"}
        ' Only phase 2b (index 2 and its cracked copy 7) gets the shrinkage GammaQ, and only phase
        ' 3a (4 and 9) gets the permanent one. Every other phase passes 0 to Inizializza.
        Dim GammaQ() As Double = {0, 0, Rit.GammaQ, 0, Perm.GammaQ, 0, 0, Rit.GammaQ, 0, Perm.GammaQ, 0}
        ' The lists are emptied first, so a new run replaces the sections instead of appending to
        ' those of the previous run.
        For Each Lista As List(Of CSezioneFase) In Liste
            Lista.Clear()
        Next

        'Sezioni: una per fase per ogni sezione di ogni concio
        For Each c As CSezioneFase In frmGeometria.ConcioInput
            ' Each string holds one value per section, separated by SepStr. Nomi(j), joined to the
            ' segment name with an underscore, gives the section name that LeggeFileInput also
            ' passes to AddClassiInpSoll.
            Dim Nomi() As String = Split(c.StringaElencoSezioni, SepStr)
            Dim Xs() As String = Split(c.StringaElencoAscisse, SepStr)
            Dim hs() As String = Split(c.StringaElencohmet, SepStr)
            Dim bs() As String = Split(c.StringaElencobcls, SepStr)
            Dim bsx() As String = Split(c.StringaElencobclsSX, SepStr)

            For j As Integer = 0 To c.NumSezNelConcio - 1
                Dim X As Double = 0
                ' A missing or empty abscissa leaves X at 0. For example, with three sections and
                ' only two abscissae, the third section gets X = 0.
                If j <= UBound(Xs) AndAlso Len(Xs(j)) > 0 Then X = CDbl(Xs(j))
                ' A list with a single value applies it to every section of the segment. With one
                ' height listed, UBound is 0 and each j reads index 0; otherwise section j reads
                ' entry j.
                Dim hmet As Double = CDbl(hs(IIf(UBound(hs) = 0, 0, j)))
                Dim bcls As Double = CDbl(bs(IIf(UBound(bs) = 0, 0, j)))
                Dim bclsSX As Double = CDbl(bsx(IIf(UBound(bsx) = 0, 0, j)))

                ' The values entered for the segment are the defaults; they are replaced below
                ' when the automatic calculation applies.
                Dim Lam1Mom As Double = c.Lambda1Mom
                Dim LuceMom As Double = c.LuceLambda1Mom
                Dim Lam1Shear As Double = c.Lambda1Shear
                Dim LuceShear As Double = c.LuceLambda1Shear
                Dim IsMidspan As Boolean = c.IsMidspanxLambda1
                Dim IsSupport As Boolean = c.IsSupportxLambda1
                ' The automatic case needs the span list of the first effective-width entry, so
                ' with no SezCarattBeff entries the entered values stay. The two flags are reset
                ' to False before the call, and whatever the variables hold after it is what
                ' Inizializza receives.
                If c.IsLam1AutoCalc And SezCarattBeff.Count > 0 Then
                    IsMidspan = False
                    IsSupport = False
                    CalcHighwaysLambda1(SezCarattBeff(0).StringaLuci, X, LuceMom, LuceShear, IsMidspan, IsSupport, Lam1Mom, Lam1Shear)
                End If

                ' One CSezioneFase is built per entry of Liste from the same geometry and
                ' materials. Only the phase name Fasi(f) and GammaQ(f) change with f.
                For f As Integer = 0 To 10
                    Dim Sez As New CSezioneFase
                    Sez.Inizializza(j, Fasi(f), c.Nome & "_" & Nomi(j),
                                    hmet, c.binf, c.tinf, c.bsup, c.tsup, c.twr,
                                    c.hcop, c.b1, c.IsCalcCoppella, c.alfaw,
                                    bcls, bclsSX, c.tcls, c.csup, c.cinf, c.pbsup, c.pbinf,
                                    c.Fisup, c.Fiinf,
                                    Rit, Perm, DefImp,
                                    Acciaio, Ferro, FerroPioli,
                                    c.a, c.IsRigidEndPost, c.h1, c.h2,
                                    c.bsldx, c.tbsldx, c.hsldx, c.thsldx,
                                    c.bslsx, c.tbslsx, c.hslsx, c.thslsx,
                                    c.dPioli, c.hPioli, c.NPioliMetro, c.LSelSpl,
                                    c.FxelSolettaPioli,
                                    Lam1Mom, LuceMom, Lam1Shear, LuceShear,
                                    IsMidspan, IsSupport, X,
                                    c.IsAlwaysTfCl1, c.IsTopFlangeDw40, c.IsBottomFlangeDw40,
                                    c.TopFlangeSX, c.TopFlangeDX, c.BottomFlangeSX, c.BottomFlangeDX,
                                    c.IsApplyAdvOptTopFlange, c.IsApplyAdvOptBottomFlange,
                                    c.IsWebSlsx_NoStiff, c.IsWebSlsx_R, c.IsWebSlsx_L, c.IsWebSlsx_T,
                                    c.IsWebSldx_NoStiff, c.IsWebSldx_R, c.IsWebSldx_L, c.IsWebSldx_T,
                                    c.IsVertStiffToCheck,
                                    c.VertStiff_b1, c.VertStiff_t1, c.VertStiff_b2, c.VertStiff_t2,
                                    c.VertStiff_IsDouble,
                                    c.VertStiff_NoStiff, c.VertStiff_IsR, c.VertStiff_IsL, c.VertStiff_IsT, c.VertStiff_Nstex,
                                    GammaQ(f), c.FattTrafficoArm)
                    ' Every list gains one entry per section in the same order, so the k-th entry
                    ' of each list is the same section. The load copying below and the k counter
                    ' of LeggeFileInput both rely on this index.
                    Liste(f).Add(Sez)
                Next

                'Dettagli a fatica, letti dalle verifiche di fase 3b
                With SezioneF3b(SezioneF3b.Count - 1)
                    .IsLam1AutoCalc = c.IsLam1AutoCalc
                    .LambdaS1 = c.LambdaS1
                    .DsigmaRs_Psup = c.DsigmaRs_Psup
                    .GammaMf_Psup = c.GammaMf_Psup
                    .DsigmaRs_Pinf = c.DsigmaRs_Pinf
                    .GammaMf_Pinf = c.GammaMf_Pinf
                    .DTauRs_Web = c.DTauRs_Web
                    .GammaMf_Web = c.GammaMf_Web
                    .DsigmaRsk_PPsup = c.DsigmaRsk_PPsup
                    .GammaMf_PPsup = c.GammaMf_PPsup
                    .tks1_PPsup = c.tks1_PPsup
                    .tks2_PPsup = c.tks2_PPsup
                    .eks_PPsup = c.eks_PPsup
                    .DsigmaRsk_PPinf = c.DsigmaRsk_PPinf
                    .GammaMf_PPinf = c.GammaMf_PPinf
                    .tks1_PPinf = c.tks1_PPinf
                    .tks2_PPinf = c.tks2_PPinf
                    .eks_PPinf = c.eks_PPinf
                    .DsigmaRs_WPsup = c.DsigmaRs_WPsup
                    .GammaMf_WPsup = c.GammaMf_WPsup
                    .DsigmaRs_WPinf = c.DsigmaRs_WPinf
                    .GammaMf_WPinf = c.GammaMf_WPinf
                    .DsigmaRs_Wz1 = c.DsigmaRs_Wz1
                    .GammaMf_Wz1 = c.GammaMf_Wz1
                    .z1 = c.z1
                    .DsigmaRs_Wz2 = c.DsigmaRs_Wz2
                    .GammaMf_Wz2 = c.GammaMf_Wz2
                    .z2 = c.z2
                    .DsigmaRs_VStiffW = c.DsigmaRs_VStiffW
                    .GammaMf_VStiffW = c.GammaMf_VStiffW
                    .DsigmaRs_VStiffPsup = c.DsigmaRs_VStiffPsup
                    .GammaMf_VStiffPsup = c.GammaMf_VStiffPsup
                    .DsigmaRs_VStiffPinf = c.DsigmaRs_VStiffPinf
                    .GammaMf_VStiffPinf = c.GammaMf_VStiffPinf
                    .DsigmaRs_LStiffW = c.DsigmaRs_LStiffW
                    .GammaMf_LStiffW = c.GammaMf_LStiffW
                End With
            Next
        Next

        'Sollecitazioni: combinazioni 0-3 SLU, 4-7 SLS caratt., 8-11 SLS freq., 12-15 fatica, 16-19 fatica armature
        With frmSollec
            ' There is one row per uncracked phase, in the order of the first six entries of
            ' Liste, with combinations in the order of the comment above. The phase 3b row stops
            ' at index 11 because its fatigue loads come as max/min pairs, handled below.
            Dim Soll()() As List(Of CSollecitazioni) = {
                New List(Of CSollecitazioni)() {.SLUf_InpSollF1_Mmax, .SLUf_InpSollF1_Mmin, .SLUf_InpSollF1_Vmax, .SLUf_InpSollF1_Vmin, .SLSc_InpSollF1_Mmax, .SLSc_InpSollF1_Mmin, .SLSc_InpSollF1_Vmax, .SLSc_InpSollF1_Vmin,
                                                .SLSf_InpSollF1_Mmax, .SLSf_InpSollF1_Mmin, .SLSf_InpSollF1_Vmax, .SLSf_InpSollF1_Vmin, .SLF_InpSollF1_Mmax, .SLF_InpSollF1_Mmin, .SLF_InpSollF1_Vmax, .SLF_InpSollF1_Vmin},
                New List(Of CSollecitazioni)() {.SLUf_InpSollF2a_Mmax, .SLUf_InpSollF2a_Mmin, .SLUf_InpSollF2a_Vmax, .SLUf_InpSollF2a_Vmin, .SLSc_InpSollF2a_Mmax, .SLSc_InpSollF2a_Mmin, .SLSc_InpSollF2a_Vmax, .SLSc_InpSollF2a_Vmin,
                                                .SLSf_InpSollF2a_Mmax, .SLSf_InpSollF2a_Mmin, .SLSf_InpSollF2a_Vmax, .SLSf_InpSollF2a_Vmin, .SLF_InpSollF2a_Mmax, .SLF_InpSollF2a_Mmin, .SLF_InpSollF2a_Vmax, .SLF_InpSollF2a_Vmin},
                New List(Of CSollecitazioni)() {.SLUf_InpSollF2b_Mmax, .SLUf_InpSollF2b_Mmin, .SLUf_InpSollF2b_Vmax, .SLUf_InpSollF2b_Vmin, .SLSc_InpSollF2b_Mmax, .SLSc_InpSollF2b_Mmin, .SLSc_InpSollF2b_Vmax, .SLSc_InpSollF2b_Vmin,
                                                .SLSf_InpSollF2b_Mmax, .SLSf_InpSollF2b_Mmin, .SLSf_InpSollF2b_Vmax, .SLSf_InpSollF2b_Vmin, .SLF_InpSollF2b_Mmax, .SLF_InpSollF2b_Mmin, .SLF_InpSollF2b_Vmax, .SLF_InpSollF2b_Vmin},
                New List(Of CSollecitazioni)() {.SLUf_InpSollF2c_Mmax, .SLUf_InpSollF2c_Mmin, .SLUf_InpSollF2c_Vmax, .SLUf_InpSollF2c_Vmin, .SLSc_InpSollF2c_Mmax, .SLSc_InpSollF2c_Mmin, .SLSc_InpSollF2c_Vmax, .SLSc_InpSollF2c_Vmin,
                                                .SLSf_InpSollF2c_Mmax, .SLSf_InpSollF2c_Mmin, .SLSf_InpSollF2c_Vmax, .SLSf_InpSollF2c_Vmin, .SLF_InpSollF2c_Mmax, .SLF_InpSollF2c_Mmin, .SLF_InpSollF2c_Vmax, .SLF_InpSollF2c_Vmin},
                New List(Of CSollecitazioni)() {.SLUf_InpSollF3a_Mmax, .SLUf_InpSollF3a_Mmin, .SLUf_InpSollF3a_Vmax, .SLUf_InpSollF3a_Vmin, .SLSc_InpSollF3a_Mmax, .SLSc_InpSollF3a_Mmin, .SLSc_InpSollF3a_Vmax, .SLSc_InpSollF3a_Vmin,
                                                .SLSf_InpSollF3a_Mmax, .SLSf_InpSollF3a_Mmin, .SLSf_InpSollF3a_Vmax, .SLSf_InpSollF3a_Vmin, .SLF_InpSollF3a_Mmax, .SLF_InpSollF3a_Mmin, .SLF_InpSollF3a_Vmax, .SLF_InpSollF3a_Vmin},
                New List(Of CSollecitazioni)() {.SLUf_InpSollF3b_Mmax, .SLUf_InpSollF3b_Mmin, .SLUf_InpSollF3b_Vmax, .SLUf_InpSollF3b_Vmin, .SLSc_InpSollF3b_Mmax, .SLSc_InpSollF3b_Mmin, .SLSc_InpSollF3b_Vmax, .SLSc_InpSollF3b_Vmin,
                                                .SLSf_InpSollF3b_Mmax, .SLSf_InpSollF3b_Mmin, .SLSf_InpSollF3b_Vmax, .SLSf_InpSollF3b_Vmin}}
            ' F3bMax(n) and F3bMin(n) pair the maximum and the minimum list of the same phase 3b
            ' fatigue combination n, in the order Mmax, Mmin, Vmax, Vmin.
            Dim F3bMax() As List(Of CSollecitazioni) = {.SLF_InpSollF3b_Mmax_Mmax, .SLF_InpSollF3b_Mmin_Mmax, .SLF_InpSollF3b_Vmax_Vmax, .SLF_InpSollF3b_Vmin_Vmax}
            Dim F3bMin() As List(Of CSollecitazioni) = {.SLF_InpSollF3b_Mmax_Mmin, .SLF_InpSollF3b_Mmin_Mmin, .SLF_InpSollF3b_Vmax_Vmin, .SLF_InpSollF3b_Vmin_Vmin}

            For f As Integer = 0 To 10
                ' For example, f = 9 (SezioneF3aCraked) gives fs = 4 and so reads the phase 3a
                ' row.
                Dim fs As Integer = IIf(f < 6, f, f - 5)   'le fasi fessurate prendono le sollecitazioni della fase 2a..3b
                For n As Integer = 0 To UBound(Soll(fs))
                    ' n is the combination slot within each section. Fatigue combinations 12-15
                    ' are also copied into slots 16-19, so n = 13 fills both slot 13 and slot 17.
                    Clona_DA_Inpsoll_A_SezFaseComb(Soll(fs)(n), Liste(f), n)
                    If n >= 12 Then Clona_DA_Inpsoll_A_SezFaseComb(Soll(fs)(n), Liste(f), n + 4)
                Next
                ' fs = 5 holds for f = 5 and for f = 10, so both phase 3b lists get fatigue slots
                ' 12-15 and 16-19 from the max/min pairs. The second set is copied with the True
                ' flag.
                If fs = 5 Then
                    For n As Integer = 0 To 3
                        Clona_DA_Inpsoll_A_SezFase3bFatica(F3bMax(n), F3bMin(n), Liste(f), 12 + n)
                        Clona_DA_Inpsoll_A_SezFase3bFatica(F3bMax(n), F3bMin(n), Liste(f), 16 + n, True)
                    Next
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Concrete of one phase: the common data of ClsPermInput with t0, psi, nEtt0 and GammaQ of
    ''' ClsFase; E and v are those of the structural steel.
    ''' </summary>
    Private Function GetCls(ByVal ClsFase As CCls) As CCls
        ' E and v come from the structural steel and nE0_inpdir from the permanent-load concrete,
        ' so all three phases share them; only the ClsFase arguments differ between phases.
        With frmMateriali.ClsPermInput
            Return New CCls(.fck, .gammac, .RH, .tipo, .tipoInerti, ClsFase.t0, .ts, .t, .Aesposta, .Uesposto,
                            frmMateriali.AccCarpInput.E, ClsFase.psi, frmMateriali.AccCarpInput.v, .AlfaTerm, .fcteff,
                            .chkTopBottom, .wk, .IsCoeffOmogInputDir, .nE0_inpdir, ClsFase.nEtt0_inpdir, ClsFase.GammaQ)
        End With
    End Function

End Class
