' Computes fibre normal stresses, shear stresses, elastic neutral-axis depths and summed internal
' actions for a section one phase at a time, reading geometry from a CSezioneFase and writing
' every result into the CSollecitazioni passed in. Each stress routine fills nine normal-stress
' fibres (0–8) and five shear points (0–4); fibres 5 and 8 are divided by nE. The stress routines
' for Fase2b and Fase3a read NcRit/McRit and NcTerm/McTerm, so CalcNcMcRit and CalcNcMcTerm need
' to have run on the same phase objects first. The neutral-axis routines read SigmaTotF3 and
' SigmaEffTotF3, which none of these routines write.
Partial Module Service

    Private Msg(51) As String
    Private SepStr As String = " "

    '---------------------------------------------------------------------------
    ' CALCOLO DELLE TENSIONI SULLE FIBRE
    '---------------------------------------------------------------------------
    Sub CalcolaTensioni(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni)

        Dim N As [Double]
        Dim M As [Double]
        Dim V As [Double]
        Dim i As Integer
        ' M is multiplied by 1000 in every bending term while McRit and McTerm are not, so M is
        ' carried in a unit 1000 times larger than those two.
        N = CsezFaseComb.N
        M = CsezFaseComb.M
        V = CsezFaseComb.V

        With CsezFase
            ' The NoCls variant uses the same formula but coeff 0 removes the NcRit/McRit
            ' contribution, keeping only its own N and M.
            If .NomeFase = "Fase2b" Or .NomeFase = "Fase2b_NoCls" Then

                Dim coeff As [Double] = CType(IIf(.NomeFase = "Fase2b", 1, 0), [Double])
                For i = 0 To 8
                    If i <= 4 Or i = 6 Or i = 7 Then
                        ' Example for a fibre in this group: N = -2000, Area = 100, M = 5, Wy(i) =
                        ' 500 gives -20 + 5000/500 = -10, plus the shrinkage term scaled by
                        ' GammaPsiRit when coeff is 1.
                        CsezFaseComb.Sigma(i) = N / .Area + (M * 1000 / .Wy(i)) + (.NcRit / .Area + .McRit / .Wy(i)) * CsezFaseComb.GammaPsiRit * coeff
                    Else
                        ' Fibres 5 and 8: the whole N/M term and the shrinkage resultants are
                        ' divided by nE, while SigmacRit is added after the division, so it is
                        ' already in the divided units.
                        CsezFaseComb.Sigma(i) = ((N / .Area + (M * 1000 / .Wy(i))) / .nE + ((.NcRit / .Area + .McRit / .Wy(i)) / .nE + .SigmacRit) * coeff * CsezFaseComb.GammaPsiRit)
                    End If
                Next i


            ' Unlike Fase2b, fibres 6 and 7 get their own rule: SigmacTerm is multiplied by nE
            ' there, matching fibres 5 and 8 where it is added after dividing by nE.
            ElseIf .NomeFase = "Fase3a" Or .NomeFase = "Fase3a_NoCls" Then

                Dim coeffG3a As [Double] = CType(IIf(.NomeFase = "Fase3a", 1, 0), [Double])
                For i = 0 To 8
                    If i <= 4 Then
                        CsezFaseComb.Sigma(i) = N / .Area + (M * 1000 / .Wy(i)) + (.NcTerm / .Area + .McTerm / .Wy(i)) * CsezFaseComb.GammaPsiTerm * coeffG3a
                    ElseIf i = 6 Or i = 7 Then
                        CsezFaseComb.Sigma(i) = N / .Area + (M * 1000 / .Wy(i)) + (.NcTerm / .Area + .McTerm / .Wy(i) + .SigmacTerm * .nE) * coeffG3a * CsezFaseComb.GammaPsiTerm
                    Else
                        CsezFaseComb.Sigma(i) = ((N / .Area + (M * 1000 / .Wy(i))) / .nE + ((.NcTerm / .Area + .McTerm / .Wy(i)) / .nE + .SigmacTerm) * coeffG3a * CsezFaseComb.GammaPsiTerm)
                    End If
                Next i

            Else
                ' Any other phase name takes the plain N/Area + M/Wy stress, with no shrinkage or
                ' thermal term.
                For i = 0 To 8
                    If i <= 4 Or i = 6 Or i = 7 Then
                        CsezFaseComb.Sigma(i) = N / .Area + (M * 1000 / .Wy(i))
                    Else
                        CsezFaseComb.Sigma(i) = (N / .Area + (M * 1000 / .Wy(i))) / .nE
                    End If
                Next i

            End If

            'Calcolo delle tensioni tangenziali
            CsezFaseComb.Tau(0) = 0
            ' Shear follows V·S/(J·t): points 1–3 divide by twt and point 4 by bsup. Example: V =
            ' 100, Ssy = 2e6, Jy = 1e9, twt = 10 gives 0.02.
            CsezFaseComb.Tau(1) = V * .Ssy(1) / .Jy / .twt
            CsezFaseComb.Tau(2) = V * .Ssy(2) / .Jy / .twt
            CsezFaseComb.Tau(3) = V * .Ssy(3) / .Jy / .twt
            CsezFaseComb.Tau(4) = V * .Ssy(4) / .Jy / .bsup

            '----------------
            If .bcls <= 0 Then
                'in caso di impalcato in semplice acciaio
                For i = 5 To 8
                    ' Runs after the phase branches, so it overrides every value already computed
                    ' for fibres 5–8, including 6 and 7.
                    CsezFaseComb.Sigma(i) = 0
                Next i
            End If
            '----------------

        End With

    End Sub

    ''' <summary>
    ''' Fills Sigma_max/Sigma_min and Tau_max/Tau_min from the max and min action pairs with the
    ''' same nE rule as CalcolaTensioni, but adds no shrinkage or thermal term and does not zero
    ''' fibres 5–8 when bcls is not positive.
    ''' </summary>
    Sub CalcolaTensioniFase3bFatica(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni)

        Dim N_max As [Double]
        Dim M_max As [Double]
        Dim N_min As [Double]
        Dim M_min As [Double]
        Dim V_max As [Double]
        Dim V_min As [Double]
        Dim i As Integer

        N_max = CsezFaseComb.N_max
        M_max = CsezFaseComb.M_max
        N_min = CsezFaseComb.N_min
        M_min = CsezFaseComb.M_min
        V_max = CsezFaseComb.V_max
        V_min = CsezFaseComb.V_min

        With CsezFase
            For i = 0 To 8
                If i <= 4 Or i = 6 Or i = 7 Then
                    CsezFaseComb.Sigma_max(i) = N_max / .Area + (M_max * 1000 / .Wy(i))
                    CsezFaseComb.Sigma_min(i) = N_min / .Area + (M_min * 1000 / .Wy(i))
                Else
                    CsezFaseComb.Sigma_max(i) = (N_max / .Area + (M_max * 1000 / .Wy(i))) / .nE
                    CsezFaseComb.Sigma_min(i) = (N_min / .Area + (M_min * 1000 / .Wy(i))) / .nE
                End If
            Next i


            'Calcolo delle tensioni tangenziali
            CsezFaseComb.Tau_max(0) = 0
            ' Max and min shear use the same V·S/(J·t) rule and the same widths as
            ' CalcolaTensioni.
            CsezFaseComb.Tau_max(1) = V_max * .Ssy(1) / .Jy / .twt
            CsezFaseComb.Tau_max(2) = V_max * .Ssy(2) / .Jy / .twt
            CsezFaseComb.Tau_max(3) = V_max * .Ssy(3) / .Jy / .twt
            CsezFaseComb.Tau_max(4) = V_max * .Ssy(4) / .Jy / .bsup

            CsezFaseComb.Tau_min(0) = 0
            CsezFaseComb.Tau_min(1) = V_min * .Ssy(1) / .Jy / .twt
            CsezFaseComb.Tau_min(2) = V_min * .Ssy(2) / .Jy / .twt
            CsezFaseComb.Tau_min(3) = V_min * .Ssy(3) / .Jy / .twt
            CsezFaseComb.Tau_min(4) = V_min * .Ssy(4) / .Jy / .bsup
            '----------------

        End With

    End Sub

    '---------------------------------------------------------------------------
    ' CALCOLO DELLE TENSIONI EFFICACI
    '---------------------------------------------------------------------------
    Sub CalcolaTensioniEfficaci(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni, ByVal bsupeff As [Double])

        Dim N As [Double]
        Dim M As [Double]
        Dim V As [Double]
        Dim i As Integer

        N = CsezFaseComb.N
        ' DeltaM is scaled by 1/1000 before adding; e.g. M = 2 and DeltaM = 500 give M = 2.5,
        ' which becomes 2500 in the bending term.
        M = CsezFaseComb.M + CsezFaseComb.DeltaM / 1000
        V = CsezFaseComb.V

        ' With a total moment of zero, including M and DeltaM cancelling, SigmaEff and TauEff keep
        ' whatever values they already held; N and V alone never trigger a recalculation.
        If M = 0 Then
            Return
        End If

        With CsezFaseComb
            ' Effective area, section moduli, static moments and inertia come from the
            ' combination, not the phase, so they can differ per combination; nE, twt, bcls and
            ' the shrinkage/thermal values still come from the phase.
            Dim Aeff = .Aeff
            Dim nE As [Double] = CsezFase.nE
            Dim Wy_eff(8) As [Double]
            For i = 0 To 8
                Wy_eff(i) = .Wyeff(i)
            Next i

            ' Same three branches as CalcolaTensioni, but the shrinkage and thermal resultants are
            ' also divided by the effective Aeff and Wy_eff.
            Select Case CsezFase.NomeFase
                Case "Fase2b", "Fase2b_NoCls"
                    Dim coeffG2b As [Double] = CType(IIf(CsezFase.NomeFase = "Fase2b", 1, 0), [Double])
                    For i = 0 To 8
                        If i <= 4 Or i = 6 Or i = 7 Then
                            .SigmaEff(i) = N / Aeff + (M * 1000 / Wy_eff(i)) + (CsezFase.NcRit / Aeff + CsezFase.McRit / Wy_eff(i)) * CsezFaseComb.GammaPsiRit * coeffG2b
                        Else
                            .SigmaEff(i) = ((N / Aeff + (M * 1000 / Wy_eff(i))) / nE + ((CsezFase.NcRit / Aeff + CsezFase.McRit / Wy_eff(i)) / nE + CsezFase.SigmacRit) * coeffG2b * CsezFaseComb.GammaPsiRit)
                        End If
                    Next i


                Case "Fase3a", "Fase3a_NoCls"

                    Dim coeffG3bEff As [Double] = CType(IIf(CsezFase.NomeFase = "Fase3a", 1, 0), [Double])
                    For i = 0 To 8
                        If i <= 4 Then
                            .SigmaEff(i) = N / Aeff + (M * 1000 / Wy_eff(i)) + (CsezFase.NcTerm / Aeff + CsezFase.McTerm / Wy_eff(i)) * CsezFaseComb.GammaPsiTerm * coeffG3bEff
                        ElseIf i = 6 Or i = 7 Then
                            .SigmaEff(i) = N / Aeff + (M * 1000 / Wy_eff(i)) + (CsezFase.NcTerm / Aeff + CsezFase.McTerm / Wy_eff(i) + CsezFase.SigmacTerm * nE) * coeffG3bEff * CsezFaseComb.GammaPsiTerm
                        Else
                            .SigmaEff(i) = ((N / Aeff + (M * 1000 / Wy_eff(i))) / nE + ((CsezFase.NcTerm / Aeff + CsezFase.McTerm / Wy_eff(i)) / nE + CsezFase.SigmacTerm) * coeffG3bEff * CsezFaseComb.GammaPsiTerm)
                        End If
                    Next i

                Case Else
                    For i = 0 To 8
                        If i <= 4 Or i = 6 Or i = 7 Then
                            .SigmaEff(i) = N / Aeff + (M * 1000 / Wy_eff(i))
                        Else
                            .SigmaEff(i) = (N / Aeff + (M * 1000 / Wy_eff(i))) / nE

                        End If
                    Next i

            End Select

            'Calcolo delle tensioni tangenziali
            '-----------------------------------------
            .TauEff(0) = 0

            .TauEff(1) = V * .SsyEff(1) / .Jyeff / CsezFase.twt
            .TauEff(2) = V * .SsyEff(2) / .Jyeff / CsezFase.twt
            .TauEff(3) = V * .SsyEff(3) / .Jyeff / CsezFase.twt
            ' Point 4 uses the caller-supplied bsupeff instead of the phase's bsup.
            .TauEff(4) = V * .SsyEff(4) / .Jyeff / bsupeff

            '----------------
            If CsezFase.bcls <= 0 Then
                'in caso di impalcato in semplice acciaio
                For i = 5 To 8
                    .SigmaEff(i) = 0
                Next i
            End If
            '----------------

        End With

    End Sub

    ''' <summary>
    ''' Effective counterpart of CalcolaTensioniFase3bFatica: properties come from the combination,
    ''' point 4 shear uses beffF3b, and there is no zero-moment early return and no zeroing of
    ''' fibres 5–8.
    ''' </summary>
    Sub CalcolaTensioniEfficaciFase3bFatica(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni, ByVal beffF3b As [Double])

        Dim N_max As [Double]
        Dim M_max As [Double]
        Dim N_min As [Double]
        Dim M_min As [Double]
        Dim V_max As [Double]
        Dim V_min As [Double]
        Dim i As Integer

        N_max = CsezFaseComb.N_max
        M_max = CsezFaseComb.M_max
        N_min = CsezFaseComb.N_min
        M_min = CsezFaseComb.M_min
        V_max = CsezFaseComb.V_max
        V_min = CsezFaseComb.V_min

        With CsezFase
            For i = 0 To 8
                If i <= 4 Or i = 6 Or i = 7 Then
                    CsezFaseComb.Sigma_maxEff(i) = N_max / CsezFaseComb.Aeff + (M_max * 1000 / CsezFaseComb.Wyeff(i))
                    CsezFaseComb.Sigma_minEff(i) = N_min / CsezFaseComb.Aeff + (M_min * 1000 / CsezFaseComb.Wyeff(i))
                Else
                    CsezFaseComb.Sigma_maxEff(i) = (N_max / CsezFaseComb.Aeff + (M_max * 1000 / CsezFaseComb.Wyeff(i))) / .nE
                    CsezFaseComb.Sigma_minEff(i) = (N_min / CsezFaseComb.Aeff + (M_min * 1000 / CsezFaseComb.Wyeff(i))) / .nE
                End If
            Next i

            'Calcolo delle tensioni tangenziali
            CsezFaseComb.Tau_maxEff(0) = 0
            CsezFaseComb.Tau_maxEff(1) = V_max * CsezFaseComb.SsyEff(1) / CsezFaseComb.Jyeff / .twt
            CsezFaseComb.Tau_maxEff(2) = V_max * CsezFaseComb.SsyEff(2) / CsezFaseComb.Jyeff / .twt
            CsezFaseComb.Tau_maxEff(3) = V_max * CsezFaseComb.SsyEff(3) / CsezFaseComb.Jyeff / .twt
            CsezFaseComb.Tau_maxEff(4) = V_max * CsezFaseComb.SsyEff(4) / CsezFaseComb.Jyeff / beffF3b

            CsezFaseComb.Tau_minEff(0) = 0
            CsezFaseComb.Tau_minEff(1) = V_min * CsezFaseComb.SsyEff(1) / CsezFaseComb.Jyeff / .twt
            CsezFaseComb.Tau_minEff(2) = V_min * CsezFaseComb.SsyEff(2) / CsezFaseComb.Jyeff / .twt
            CsezFaseComb.Tau_minEff(3) = V_min * CsezFaseComb.SsyEff(3) / CsezFaseComb.Jyeff / .twt
            CsezFaseComb.Tau_minEff(4) = V_min * CsezFaseComb.SsyEff(4) / CsezFaseComb.Jyeff / beffF3b
            '----------------

        End With

    End Sub

    '----------------------------------------------------------------------------
    ' CALCOLO DELLA POSIZIONE DELL'ASSE NEUTRO ELASTICO LORDO
    '----------------------------------------------------------------------------

    Sub CalcolaAsseNeutroElasticoLordo(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni)

        Dim Sbb As [Double]

        With CsezFaseComb
            ' Each fibre pair is tested for a sign change and the zero is placed by linear
            ' interpolation as a depth from the top; later tests overwrite earlier ones, so the
            ' last matching pair in this order wins. A product of exactly zero, a zero stress at a
            ' fibre, does not count as a change.
            If .SigmaTotF3(0) * .SigmaTotF3(1) < 0 Then
                .zANel =
                CsezFase.tcls + CsezFase.hcop + CsezFase.tsup + CsezFase.hwt +
                CsezFase.tinf * Math.Abs(.SigmaTotF3(1)) / (Math.Abs(.SigmaTotF3(0)) + Math.Abs(.SigmaTotF3(1)))
            End If

            If .SigmaTotF3(1) * .SigmaTotF3(3) < 0 Then
                ' Example: hwt = 1000, SigmaTotF3(3) = -50, SigmaTotF3(1) = 150 gives a point
                ' 1000·50/200 = 250 below depth tcls + hcop + tsup.
                .zANel =
                CsezFase.tcls + CsezFase.hcop + CsezFase.tsup +
                CsezFase.hwt * Math.Abs(.SigmaTotF3(3)) / (Math.Abs(.SigmaTotF3(1)) + Math.Abs(.SigmaTotF3(3)))
            End If

            If .SigmaTotF3(3) * .SigmaTotF3(4) < 0 Then
                .zANel =
                CsezFase.tcls + CsezFase.hcop +
                CsezFase.tsup * Math.Abs(.SigmaTotF3(4)) / (Math.Abs(.SigmaTotF3(3)) + Math.Abs(.SigmaTotF3(4)))
            End If

            If CsezFase.IsCalcCoppella Then
                ' Sbb extrapolates the fibre 8 to 5 gradient a further hcop below fibre 5, so a
                ' zero between fibre 5 and that depth can be found when IsCalcCoppella is set.
                Sbb = .SigmaTotF3(5) - (.SigmaTotF3(8) - .SigmaTotF3(5)) * CsezFase.hcop / CsezFase.tcls
                If Sbb * .SigmaTotF3(5) < 0 Then
                    .zANel =
                    CsezFase.tcls +
                    CsezFase.hcop * Math.Abs(.SigmaTotF3(5)) / (Math.Abs(.SigmaTotF3(5)) + Math.Abs(Sbb))
                End If
            End If

            If .SigmaTotF3(5) * .SigmaTotF3(8) < 0 Then
                ' Fibre 8 sits at depth 0 and fibre 5 at depth tcls in these formulas, so this
                ' places the zero within the first tcls from the top.
                .zANel = CsezFase.tcls * Math.Abs(.SigmaTotF3(8)) / (Math.Abs(.SigmaTotF3(8)) + Math.Abs(.SigmaTotF3(5)))
            End If

            ' Converts the depth from the top into a height measured up from depth tcls + hcop +
            ' hmet.
            .zANel = CsezFase.tcls + CsezFase.hcop + CsezFase.hmet - .zANel

        End With

    End Sub

    '----------------------------------------------------------------------------
    ' CALCOLO DELLA POSIZIONE DELL'ASSE NEUTRO ELASTICO EFFICACE
    '----------------------------------------------------------------------------

    Sub CalcolaAsseNeutroElasticoEfficace(ByVal CsezFase As CSezioneFase, ByVal CsezFaseComb As CSollecitazioni)

        Dim Sbb As [Double]

        With CsezFaseComb
            ' Same sign-change scan as CalcolaAsseNeutroElasticoLordo, applied to SigmaEffTotF3
            ' and stored in zANelEff; the last matching pair wins.
            If .SigmaEffTotF3(0) * .SigmaEffTotF3(1) < 0 Then
                .zANelEff =
                CsezFase.tcls + CsezFase.hcop + CsezFase.tsup + CsezFase.hwt +
                CsezFase.tinf * Math.Abs(.SigmaEffTotF3(1)) / (Math.Abs(.SigmaEffTotF3(0)) + Math.Abs(.SigmaEffTotF3(1)))
            End If

            If .SigmaEffTotF3(1) * .SigmaEffTotF3(3) < 0 Then
                .zANelEff =
                CsezFase.tcls + CsezFase.hcop + CsezFase.tsup +
                CsezFase.hwt * Math.Abs(.SigmaEffTotF3(3)) / (Math.Abs(.SigmaEffTotF3(1)) + Math.Abs(.SigmaEffTotF3(3)))
            End If

            If .SigmaEffTotF3(3) * .SigmaEffTotF3(4) < 0 Then
                .zANelEff =
                CsezFase.tcls + CsezFase.hcop +
                CsezFase.tsup * Math.Abs(.SigmaEffTotF3(4)) / (Math.Abs(.SigmaEffTotF3(3)) + Math.Abs(.SigmaEffTotF3(4)))
            End If

            If CsezFase.IsCalcCoppella Then
                ' Same linear extrapolation below fibre 5 as in the gross routine, using the
                ' effective stresses.
                Sbb = .SigmaEffTotF3(5) - (.SigmaEffTotF3(8) - .SigmaEffTotF3(5)) * CsezFase.hcop / CsezFase.tcls
                If Sbb * .SigmaEffTotF3(5) < 0 Then
                    .zANelEff =
                    CsezFase.tcls +
                    CsezFase.hcop * Math.Abs(.SigmaEffTotF3(5)) / (Math.Abs(.SigmaEffTotF3(5)) + Math.Abs(Sbb))
                End If
            End If

            If .SigmaEffTotF3(5) * .SigmaEffTotF3(8) < 0 Then
                .zANelEff = CsezFase.tcls * Math.Abs(.SigmaEffTotF3(8)) / (Math.Abs(.SigmaEffTotF3(8)) + Math.Abs(.SigmaEffTotF3(5)))
            End If

            ' Converts the effective depth from the top into a height measured up from depth tcls
            ' + hcop + hmet.
            .zANelEff = CsezFase.tcls + CsezFase.hcop + CsezFase.hmet - .zANelEff

        End With

    End Sub

    '----------------------------------------------------------------------------
    ' CALCOLO DELLE SOLLECITAZIONI TOTALI SULLE DIVERSE SEZIONI
    '----------------------------------------------------------------------------

    Sub CalcSollTotali(ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase)

        Dim i As Integer

        For i = 0 To 15
            ' For each of the 16 combinations, adds every phase's N plus the NcRit and NcTerm
            ' resultants scaled by their GammaPsi factors; both N_max and N_min of Fase3b are
            ' added. Every phase's Comb needs at least 16 entries.
            SezF3b.VerComb(i).NEdtot = SezF1.Comb(i).N + SezF2a.Comb(i).N + SezF2b.Comb(i).N + SezF2b.NcRit * SezF2b.Comb(i).GammaPsiRit + SezF2c.Comb(i).N +
                            SezF3a.Comb(i).N + SezF3a.NcTerm * SezF3a.Comb(i).GammaPsiTerm + SezF3b.Comb(i).N + SezF3b.Comb(i).N_max +
                            SezF3b.Comb(i).N_min
            ' McRit and McTerm are divided by 1000 to match the unit of M, the reverse of the
            ' ×1000 used in the stress routines.
            SezF3b.VerComb(i).MEdtot = SezF1.Comb(i).M + SezF2a.Comb(i).M + SezF2b.Comb(i).M + SezF2b.McRit / 1000 * SezF2b.Comb(i).GammaPsiRit + SezF2c.Comb(i).M +
                             SezF3a.Comb(i).M + SezF3a.McTerm / 1000 * SezF3a.Comb(i).GammaPsiTerm + SezF3b.Comb(i).M + SezF3b.Comb(i).M_max +
                             SezF3b.Comb(i).M_min
            ' Shear and torsion sums have no shrinkage or thermal term.
            SezF3b.VerComb(i).VEdtot = SezF1.Comb(i).V + SezF2a.Comb(i).V + SezF2b.Comb(i).V + SezF2c.Comb(i).V + SezF3a.Comb(i).V + SezF3b.Comb(i).V +
                            SezF3b.Comb(i).V_max + SezF3b.Comb(i).V_min
            SezF3b.VerComb(i).TEdtot = SezF1.Comb(i).T + SezF2a.Comb(i).T + SezF2b.Comb(i).T + SezF2c.Comb(i).T + SezF3a.Comb(i).T + SezF3b.Comb(i).T +
                            SezF3b.Comb(i).T_max + SezF3b.Comb(i).T_min
        Next i

        For i = 0 To 3
            ' Only the first four SezF1 combinations get MEdtot, taken from Fase1 alone.
            SezF1.VerComb(i).MEdtot = SezF1.Comb(i).M
        Next i

        For i = 0 To 15
            ' The Graph totals repeat the sums above without the NcRit/McRit and NcTerm/McTerm
            ' contributions.
            SezF3b.VerComb(i).NEdtotGraph = SezF1.Comb(i).N + SezF2a.Comb(i).N + SezF2b.Comb(i).N + SezF2c.Comb(i).N + SezF3a.Comb(i).N + SezF3b.Comb(i).N +
                                SezF3b.Comb(i).N_max + SezF3b.Comb(i).N_min
            SezF3b.VerComb(i).MEdtotGraph = SezF1.Comb(i).M + SezF2a.Comb(i).M + SezF2b.Comb(i).M + SezF2c.Comb(i).M + SezF3a.Comb(i).M + SezF3b.Comb(i).M +
                                 SezF3b.Comb(i).M_max + SezF3b.Comb(i).M_min
        Next i

    End Sub

    '----------------------------------------------------------------------------
    ' CALCOLO DI NcTerm E McTerm
    '----------------------------------------------------------------------------

    Sub CalcNcMcTerm(ByVal matCls As CCls, ByVal matAccCarp As CAcciaioCarpenteria, ByVal SezF3a As CSezioneFase, ByVal SezF3aCraked As CSezioneFase)

        ' Example: EpsTermica = 1e-4, bcls = 3000, tcls = 250, E = 210000, nE = 6 gives
        ' 1e-4·750000·210000/6 = 2,625,000.
        SezF3a.NcTerm = matCls.EpsTermica * SezF3a.bcls * SezF3a.tcls * matAccCarp.E / SezF3a.nE

        ' The cracked-section object gets no thermal resultant, so thermal terms computed from it
        ' stay zero.
        SezF3aCraked.NcTerm = 0

        ' McTerm has to follow NcTerm, since it is that force times zGAcls.
        SezF3a.McTerm = SezF3a.NcTerm * SezF3a.zGAcls

        SezF3aCraked.McTerm = 0

        ' Uniform and gradient strains divide the resultants by E·Area and E·Jy of the uncracked
        ' section.
        SezF3a.EpsUnifTerm = SezF3a.NcTerm / (SezF3a.Area * matAccCarp.E)
        SezF3a.EpsGradTerm = SezF3a.McTerm / (SezF3a.Jy * matAccCarp.E)

    End Sub

    '----------------------------------------------------------------------------
    ' CALCOLO DI NcRit E McRit
    '----------------------------------------------------------------------------

    Sub CalcNcMcRit(ByVal matCls As CCls, ByVal matAccCarp As CAcciaioCarpenteria, ByVal SezF2b As CSezioneFase, ByVal SezF2bCraked As CSezioneFase)

        ' Only the automatic strain is negated; the directly entered value is used with the sign
        ' it was entered with. IIf evaluates both properties either way.
        Dim epstto_aux As [Double] = CType(IIf(matCls.IsCalcRitAuto = True, -matCls.epstto, matCls.epsttoInpDir), [Double])
        ' Same force formula as the thermal case, with the selected strain in place of EpsTermica.
        SezF2b.NcRit = epstto_aux * SezF2b.bcls * SezF2b.tcls * matAccCarp.E / SezF2b.nE

        ' The cracked-section object gets no shrinkage resultant, so shrinkage terms computed from
        ' it stay zero.
        SezF2bCraked.NcRit = 0

        ' McRit has to follow NcRit, since it is that force times zGAcls.
        SezF2b.McRit = SezF2b.NcRit * SezF2b.zGAcls

        SezF2bCraked.McRit = 0

        ' Uniform and gradient shrinkage strains divide the resultants by E·Area and E·Jy of the
        ' uncracked section.
        SezF2b.EpsUnifRit = SezF2b.NcRit / (SezF2b.Area * matAccCarp.E)
        SezF2b.EpsGradRit = SezF2b.McRit / (SezF2b.Jy * matAccCarp.E)

    End Sub

End Module
