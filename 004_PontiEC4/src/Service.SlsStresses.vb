' Builds serviceability stresses for a composite section by adding per-phase stresses into running
' totals and rating those totals against strength limits. Both stress routines sum phase 1 (points
' 0–4 only) and phases 2a–2c and 3a–3b at nine check points, for both the uncracked and the Craked
' sections. They then keep one of the two sets, chosen by CheckCLSIsInCompression on points 8 and
' 5, and write utilisations, ideal stresses and safety ratios onto SezF3b. The equivalent-moment
' routine reads those results, so it runs after them. The tension-stiffening routine sets
' DeltaSigmaSf_Freq, which the stress routines add when asked.
Partial Module Service

    ''' <summary>
    ''' For each of the 12 combinations, builds cumulative gross totals at nine points, picks
    ''' cracked or uncracked totals, then fills eta1iLrd, SigId, CoefSicSigId and psi on
    ''' SezF3b.VerComb(i). Every section's Comb must expose combinations 0–11 with nine points each,
    ''' SezF1's included. When IsAddTensionStiffening is True, DeltaSigmaSf_Freq must already hold a
    ''' value, for example from Calcola_DeltaSigmaf_TensionSitffening.
    ''' </summary>
    Public Sub CalcolaTensioniElasticheTotali(ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, _
                                              ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, _
                                              ByVal SezF2aCraked As CSezioneFase, ByVal SezF2bCraked As CSezioneFase, ByVal SezF2cCraked As CSezioneFase, _
                                              ByVal SezF3aCraked As CSezioneFase, ByVal SezF3bCraked As CSezioneFase, _
                                              ByVal AccCarp As CAcciaioCarpenteria, ByVal AccOrd As CAcciaioOrdinario, ByVal Cls As CCls, Optional IsAddTensionStiffening As Boolean = False)

        ' fcteff and wait are only passed on to CheckCLSIsInCompression, whose result decides
        ' between the uncracked and the Craked section values.
        Dim fcteff As Double = Cls.fcteff
        Dim wait As Boolean = Cls.chkTopBottom
        Dim SigmaMax As Double
        Dim SigmaMin As Double
        ' ListaSig is reused for the two-strength minima in the utilisation checks and, at the
        ' end, for the psi pair.
        Dim ListaSig As Double()
        ' Stato limite di esercizio (SLE) - Categoria - 8.5.2 - comma 4a
        For i = 0 To 11 ' loop sulle combinazioni

            'Spezzatto delle sollecitazioni della combination 7,8,9,10
            For j = 0 To 8 ' loop sulle verifiche

                Dim Sigm1, Sigm2a, Sigm2b, Sigm2c, Sigm3a, Sigm3b As Double
                ' IIf is an ordinary function, so SezF1.Comb(i)(j) is still read for j from 5 to 8
                ' and must exist. Only its value is replaced by 0, so phase 1 adds nothing at
                ' points 5–8 (j = 6 gives Sigm1 = 0 whatever SezF1 holds).
                Sigm1 = IIf(j <= 4, SezF1.Comb(i)(j), 0.0)
                Sigm2a = SezF2a.Comb(i)(j)
                Sigm2b = SezF2b.Comb(i)(j)
                Sigm2c = SezF2c.Comb(i)(j)
                Sigm3a = SezF3a.Comb(i)(j)
                Sigm3b = SezF3b.Comb(i)(j)

                Dim Sigm2aCraked, Sigm2bCraked, Sigm2cCraked, Sigm3aCraked, Sigm3bCraked As Double
                Sigm2aCraked = SezF2aCraked.Comb(i)(j)
                Sigm2bCraked = SezF2bCraked.Comb(i)(j)
                Sigm2cCraked = SezF2cCraked.Comb(i)(j)
                Sigm3aCraked = SezF3aCraked.Comb(i)(j)
                Sigm3bCraked = SezF3bCraked.Comb(i)(j)

                'Spezzato delle sollecitazioni Tangeziali della combination 7,8,9,10
                Dim tau1, tau2a, tau2b, tau2c, tau3ai, tau3bi As Double
                ' Same rule for shear: tau1 counts only at points 0–4, though the index is still
                ' read for the others.
                tau1 = IIf(j <= 4, SezF1.Comb(i).Tau(j), 0.0)
                tau2a = SezF2a.Comb(i).Tau(j)
                tau2b = SezF2b.Comb(i).Tau(j) ' For continuita materiale ?
                tau2c = SezF2c.Comb(i).Tau(j)
                tau3ai = SezF3a.Comb(i).Tau(j)
                tau3bi = SezF3b.Comb(i).Tau(j) ' For continuita materiale ?

                Dim tau2aCraked, tau2bCraked, tau2cCraked, tau3aiCraked, tau3biCraked As Double
                tau2aCraked = SezF2aCraked.Comb(i).Tau(j)
                tau2bCraked = SezF2bCraked.Comb(i).Tau(j) ' For continuita materiale ?
                tau2cCraked = SezF2cCraked.Comb(i).Tau(j)
                tau3aiCraked = SezF3aCraked.Comb(i).Tau(j)
                tau3biCraked = SezF3bCraked.Comb(i).Tau(j) ' For continuita materiale ?

                'Somma delle sollecitazioni della combination 7,8,9,10
                SezF1.Comb(i).SigmaTot(j) = Sigm1 '1
                ' Each phase stores the sum of all phases up to and including itself, so one pass
                ' per point is enough. Example: Sigm1 −50, Sigm2a −10, Sigm2b −5 and Sigm2c 20
                ' give −50, −60, −65 and −45 for F1, F2a, F2b and F2c.
                SezF2a.Comb(i).SigmaTot(j) = Sigm1 + Sigm2a
                SezF2b.Comb(i).SigmaTot(j) = Sigm1 + Sigm2a + Sigm2b
                SezF2c.Comb(i).SigmaTot(j) = Sigm1 + Sigm2a + Sigm2b + Sigm2c
                ' Shear totals are kept only at the end of phase 2 (F2c) and phase 3 (F3b), the
                ' two states the selection loops below read.
                SezF2c.Comb(i).TauTot(j) = tau1 + tau2a + tau2b + tau2c ' perchè tutto resiste a taglio

                SezF3a.Comb(i).SigmaTot(j) = Sigm1 + Sigm2a + Sigm2b + Sigm2c + Sigm3a
                SezF3b.Comb(i).SigmaTot(j) = Sigm1 + Sigm2a + Sigm2b + Sigm2c + Sigm3a + Sigm3b
                SezF3b.Comb(i).TauTot(j) = tau1 + tau2a + tau2b + tau2c + tau3ai + tau3bi

                ' The cracked chain starts from the same Sigm1 as the uncracked one, since phase 1
                ' has no Craked section here.
                SezF2aCraked.Comb(i).SigmaTot(j) = Sigm1 + Sigm2aCraked
                SezF2bCraked.Comb(i).SigmaTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked
                SezF2cCraked.Comb(i).SigmaTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked + Sigm2cCraked
                SezF2cCraked.Comb(i).TauTot(j) = tau1 + tau2aCraked + tau2bCraked + tau2cCraked ' perchè tutto resiste a taglio

                SezF3aCraked.Comb(i).SigmaTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked + Sigm2cCraked + Sigm3aCraked
                SezF3bCraked.Comb(i).SigmaTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked + Sigm2cCraked + Sigm3aCraked + Sigm3bCraked
                SezF3bCraked.Comb(i).TauTot(j) = tau1 + tau2aCraked + tau2bCraked + tau2cCraked + tau3aiCraked + tau3biCraked

            Next

            ' Calcolo per ogni tratto in 3 l'atteggiamento della sezione - linea di conterminazione
            For j = 0 To 8 ' loop sulle sezioni 1(0,1,2,3,4) 2 (5,6,7) 3a(8)
                ' This loop must run after the summing loop has finished all nine points, because
                ' the test reads totals at points 8 and 5, and point 8 is written last. The test
                ' does not depend on j, so all nine points come from the same section.
                If CheckCLSIsInCompression(SezF2c.Comb(i).SigmaTot(8), SezF2c.Comb(i).SigmaTot(5), wait, fcteff) Then
                    ' Sezione compressa
                    SezF3b.Comb(i).SigmaTotF2(j) = SezF2c.Comb(i).SigmaTot(j)
                    SezF3b.Comb(i).TauTotF2(j) = SezF2c.Comb(i).TauTot(j)
                Else
                    ' Sezione tesa
                    SezF3b.Comb(i).SigmaTotF2(j) = SezF2cCraked.Comb(i).SigmaTot(j)
                    ' The F2 totals are stored on SezF3b but are not read again in this method;
                    ' every check below uses only the F3 values.
                    SezF3b.Comb(i).TauTotF2(j) = SezF2cCraked.Comb(i).TauTot(j)
                End If
            Next

            For j = 0 To 8 ' loop sulle sezioni 1(0,1,2,3,4) 2 (5,6,7) 3a(8)
                ' Same choice for the end of phase 3, decided by the uncracked F3b totals at
                ' points 8 and 5.
                If CheckCLSIsInCompression(SezF3b.Comb(i).SigmaTot(8), SezF3b.Comb(i).SigmaTot(5), wait, fcteff) Then
                    ' Sezione compressa
                    SezF3b.Comb(i).SigmaTotF3(j) = SezF3b.Comb(i).SigmaTot(j)
                    SezF3b.Comb(i).TauTotF3(j) = SezF3b.Comb(i).TauTot(j)
                Else
                    ' Sezione tesa
                    SezF3b.Comb(i).SigmaTotF3(j) = SezF3bCraked.Comb(i).SigmaTot(j)
                    SezF3b.Comb(i).TauTotF3(j) = SezF3bCraked.Comb(i).TauTot(j)
                End If
            Next

            For j = 0 To 8 ' loop sulle verifiche

                Select Case j

                    Case 0 ' GIUNTO TESO
                        ' Utilisation is |selected total stress| / design strength, with one
                        ' strength assigned to each point. The division is in Double, so a zero
                        ' strength gives Infinity (or NaN for 0/0) rather than an exception.
                        SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / SezF3b.fydabf)

                    Case 1 ' GIUNTO TESO
                        ListaSig = {SezF3b.fydabf, SezF3b.fydaw}
                        ' Points 1 and 3 divide by the lower of two strengths: for example, fydabf
                        ' 338 and fydaw 320 give the divisor 320.
                        SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / Funzioni.Min(ListaSig))
                    Case 2 ' GIUNTO TESO
                        SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / SezF3b.fydaw)

                    Case 3 ' GIUNTO TESO
                        ListaSig = {SezF3b.fydatf, SezF3b.fydaw}
                        SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / Funzioni.Min(ListaSig))
                    Case 4 ' GIUNTO TESO
                        SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / SezF3b.fydatf)

                    Case 5, 8 ' COMPRESSO CAMPO e SOLETTA
                        ' Calcolo tensioni circolazioni
                        If SezF3b.fcd <> 0.0 Then
                            ' Reached only for a nonzero fcd. A zero fcd sets the utilisation to
                            ' 0, so these points never divide by zero.
                            SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / SezF3b.fcd)
                        Else
                            SezF3b.VerComb(i).eta1iLrd(j) = 0.0
                        End If
                    Case 6, 7 ' ARMATURE INFERIORE  E SUPERIORE
                        If SezF3b.fyd <> 0.0 Then
                            SezF3b.VerComb(i).eta1iLrd(j) = Math.Abs(SezF3b.Comb(i).SigmaTotF3(j) / SezF3b.fyd)
                        Else
                            SezF3b.VerComb(i).eta1iLrd(j) = 0.0
                        End If
                End Select
            Next

            ' Only combinations 0, 1 and 2 also get a phase-1-only check on SezF1. It uses that
            ' section's own per-phase stresses rather than the sums, and points 5–8 are set to 0.
            If i < 3 Then
                ' Sezione di sola fase 1
                For j = 0 To 8 ' loop sulle verifiche
                    Select Case j

                        Case 0 ' GIUNTO TESO
                            SezF1.VerComb(i).eta1iLrd(j) = Math.Abs(SezF1.Comb(i)(j) / SezF1.fydabf)

                        Case 1 ' GIUNTO TESO
                            ListaSig = {SezF1.fydabf, SezF1.fydaw}
                            SezF1.VerComb(i).eta1iLrd(j) = Math.Abs(SezF1.Comb(i)(j) / Funzioni.Min(ListaSig))
                        Case 2 ' GIUNTO TESO
                            SezF1.VerComb(i).eta1iLrd(j) = Math.Abs(SezF1.Comb(i)(j) / SezF1.fydaw)

                        Case 3 ' GIUNTO TESO
                            ListaSig = {SezF1.fydatf, SezF1.fydaw}
                            SezF1.VerComb(i).eta1iLrd(j) = Math.Abs(SezF1.Comb(i)(j) / Funzioni.Min(ListaSig))
                        Case 4 ' GIUNTO TESO
                            SezF1.VerComb(i).eta1iLrd(j) = Math.Abs(SezF1.Comb(i)(j) / SezF1.fydatf)

                        Case 5, 8 ' COMPRESSO CAMPO e SOLETTA
                            SezF1.VerComb(i).eta1iLrd(j) = 0.0
                        Case 6, 7 ' ARMATURE INFERIORE  E SUPERIORE
                            SezF1.VerComb(i).eta1iLrd(j) = 0.0
                    End Select
                Next
            End If

            ' tipo di verifiche
            ' 1 GIUNTO TESO - Fatica
            ' 2 GIUNTO TESO - SLE
            ' 3 GIUNTO TESO - Fatica
            ' 4 GIUNTO TESO - SLE
            ' 5 GIUNTO TESO - Fatica
            ' 6 SOLETTA INFERIORE - Fatica
            ' 7 SOLETTA SUPERIORE - Fatica
            ' 8 CLS SOLETTA SUPERIORE - SLE
            ' 9 CLS SOLETTA SUPERIORE - SLE

            For j = 0 To 8 ' loop sulle verifiche STATO LIMITE D'ESERCIZIO
                'Tensione ideale
                ' stato limite di esercizio
                SezF3b.VerComb(i).SigId(j) = Math.Sqrt((SezF3b.Comb(i).SigmaTotF3(j)) ^ 2 + 3 * ((SezF3b.Comb(i).TauTotF3(j)) ^ 2))
            Next

            ' SigId was just rebuilt as sqrt(σ² + 3τ²) from the F3 values (σ 200 and τ 50 give
            ' about 217.9). This test is the negation of the one that picked the F3 values, so
            ' points 6 and 7 get the increment exactly when cracked values were chosen. Because
            ' SigId is recomputed on every call, the increment does not pile up. VB's And
            ' evaluates the check even when the flag is False.
            If IsAddTensionStiffening = True And CheckCLSIsInCompression(SezF3b.Comb(i).SigmaTot(8), SezF3b.Comb(i).SigmaTot(5), wait, fcteff) = False Then
                ' Modifica del 23/02/2011 Tension Stiffening in Camp cls
                SezF3b.VerComb(i).SigId(6) += SezF3b.DeltaSigmaSf_Freq
                SezF3b.VerComb(i).SigId(7) += SezF3b.DeltaSigmaSf_Freq
            End If

            For j = 0 To 8 ' loop sulle verifiche
                Select Case j

                    Case 0 ' GIUNTO TESO
                        ' Safety ratio is the ideal stress divided by (yield strength /
                        ' gammaMser). Example: SigId 217.9, fyabf 355 and gammaMser 1.05 give
                        ' 217.9 / 338.1 ≈ 0.64.
                        SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (SezF3b.fyabf / AccCarp.gammaMser))

                    Case 1 ' GIUNTO TESO
                        Dim Tens() As Double = {SezF3b.fyabf, SezF3b.fyaw}
                        ' Points 1 and 3 again take the lower of the two yield strengths before
                        ' dividing by gammaMser.
                        SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (Funzioni.Min(Tens) / AccCarp.gammaMser))
                    Case 2 ' GIUNTO TESO
                        SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (SezF3b.fyaw / AccCarp.gammaMser))

                    Case 3 ' GIUNTO TESO
                        Dim Tens() As Double = {SezF3b.fyatf, SezF3b.fyaw}
                        SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (Funzioni.Min(Tens) / AccCarp.gammaMser))
                    Case 4 ' GIUNTO TESO
                        SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (SezF3b.fyatf / AccCarp.gammaMser))

                    Case 5, 8 ' COMPRESSO CAMPO e SOLETTA
                        ' Calcolo tensioni circolazioni
                        If SezF3b.bcls > 0 Then  ' assieme con SigmaMin3bBis
                            ' The concrete limit is 0.6·fck: fck 35 gives 21, so SigId 12 yields
                            ' about 0.57. The gate here is bcls > 0, not the fcd test used for the
                            ' utilisation.
                            SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (0.6 * Cls.fck))
                        Else
                            SezF3b.VerComb(i).CoefSicSigId(j) = 0.0
                        End If
                    Case 6, 7 ' ARMATURE INFERIORE  E SUPERIORE
                        If SezF3b.bcls > 0 Then
                            ' The reinforcement limit is 0.8·fyk: fyk 450 gives 360. When bcls is
                            ' not positive, the ratio is 0.
                            SezF3b.VerComb(i).CoefSicSigId(j) = Math.Abs(SezF3b.VerComb(i).SigId(j) / (0.8 * AccOrd.fyk))
                        Else
                            SezF3b.VerComb(i).CoefSicSigId(j) = 0.0
                        End If
                End Select

            Next

            ' impongo che uno "psi di segno opposto" sia il minimo assoluto
            ListaSig = {SezF3b.Comb(i).SigmaTotF3(1), SezF3b.Comb(i).SigmaTotF3(3)}
            ' psi is the algebraically larger stress of points 1 and 3 divided by the smaller.
            ' With opposite signs the negative one is the divisor: 100 and −150 give −0.667, while
            ' 100 and 150 give 1.5.
            SigmaMax = Funzioni.Max(ListaSig)
            SigmaMin = Funzioni.Min(ListaSig)
            ' A zero minimum skips the assignment, so psi keeps the value it already had for this
            ' combination.
            If Not SigmaMin = 0 Then SezF3b.VerComb(i).psi = SigmaMax / SigmaMin
        Next

    End Sub

    ''' <summary>
    ''' Single-combination counterpart of the method above, working on SigmaEff and TauEff and
    ''' writing the Eff fields; it computes no psi and no phase-1-only check. It should run before
    ''' CalcolaMomentiElasticiTotaliEquivalenti, which reads eta1iEff and SigmaEffTot when Classe is
    ''' above 3.
    ''' </summary>
    Public Sub CalcolaTensioniElasticheTotaliEfficaci(ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, _
                                                      ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, _
                                                      ByVal SezF2aCraked As CSezioneFase, ByVal SezF2bCraked As CSezioneFase, ByVal SezF2cCraked As CSezioneFase, _
                                                      ByVal SezF3aCraked As CSezioneFase, ByVal SezF3bCraked As CSezioneFase, ByVal idComb As Integer, _
                                                      ByVal cls As CCls, ByVal AccCarp As CAcciaioCarpenteria, ByVal AccOrd As CAcciaioOrdinario, Optional IsAddTensionStiffening As Boolean = False)

        ' STATO LIMITA DI ESERCIZIO (SLE) Categoria 8.5.2 - comma 4a
        Dim ListaSig As Double()

        Dim fcteff As Double = cls.fcteff
        Dim wait As Boolean = cls.chkTopBottom
        ' A zero MEdtot for idComb skips the whole body, leaving every Eff field of that
        ' combination as it was.
        If SezF3b.VerComb(idComb).MEdtot <> 0 Then  '(ponti e passerelle) 

            '---------------------------------------------------------------------
            ' Stato limite di esercizio (SLE) - Rare  - 9.2.2 - comma 2
            '---------------------------------------------------------------------
            For j = 0 To 8 ' loop sulle verifiche

                Dim Sigm1, Sigm2a, Sigm2b, Sigm2c, Sigm3a, Sigm3b As Double
                ' As in the gross method, SigmaEff(j) of SezF1 is still read for j > 4, and its
                ' value is then discarded.
                Sigm1 = IIf(j <= 4, SezF1.Comb(idComb).SigmaEff(j), 0.0)
                Sigm2a = SezF2a.Comb(idComb).SigmaEff(j)
                Sigm2b = SezF2b.Comb(idComb).SigmaEff(j)
                Sigm2c = SezF2c.Comb(idComb).SigmaEff(j)
                Sigm3a = SezF3a.Comb(idComb).SigmaEff(j)
                Sigm3b = SezF3b.Comb(idComb).SigmaEff(j)

                Dim Sigm2aCraked, Sigm2bCraked, Sigm2cCraked, Sigm3aCraked, Sigm3bCraked As Double
                Sigm2aCraked = SezF2aCraked.Comb(idComb).SigmaEff(j)
                Sigm2bCraked = SezF2bCraked.Comb(idComb).SigmaEff(j)
                Sigm2cCraked = SezF2cCraked.Comb(idComb).SigmaEff(j)
                Sigm3aCraked = SezF3aCraked.Comb(idComb).SigmaEff(j)
                Sigm3bCraked = SezF3bCraked.Comb(idComb).SigmaEff(j)

                'Spezzatto delle sollecitazioni Tangeziali della combination 7,8,9,10
                Dim tau1, tau2a, tau2b, tau2c, tau3ai, tau3bi As Double
                tau1 = IIf(j <= 4, SezF1.Comb(idComb).TauEff(j), 0.0)
                tau2a = SezF2a.Comb(idComb).TauEff(j)
                tau2b = SezF2b.Comb(idComb).TauEff(j) ' For continuita materiale ?
                tau2c = SezF2c.Comb(idComb).TauEff(j)
                tau3ai = SezF3a.Comb(idComb).TauEff(j)
                tau3bi = SezF3b.Comb(idComb).TauEff(j) ' For continuita materiale ?

                Dim tau2aCraked, tau2bCraked, tau2cCraked, tau3aiCraked, tau3biCraked As Double
                tau2aCraked = SezF2aCraked.Comb(idComb).TauEff(j)
                tau2bCraked = SezF2bCraked.Comb(idComb).TauEff(j) ' For continuita materiale ?
                tau2cCraked = SezF2cCraked.Comb(idComb).TauEff(j)
                tau3aiCraked = SezF3aCraked.Comb(idComb).TauEff(j)
                tau3biCraked = SezF3bCraked.Comb(idComb).TauEff(j) ' For continuita materiale ?

                SezF1.Comb(idComb).SigmaEffTot(j) = Sigm1 '1
                SezF2a.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2a
                SezF2b.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2a + Sigm2b
                SezF2c.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2a + Sigm2b + Sigm2c
                SezF2c.Comb(idComb).TauTotEff(j) = tau1 + tau2a + tau2b + tau2c ' perchè tutto resiste a taglio

                SezF3a.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2a + Sigm2b + Sigm2c + Sigm3a
                ' Same cumulative chain as the gross totals: each phase holds the sum of every
                ' phase up to itself.
                SezF3b.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2a + Sigm2b + Sigm2c + Sigm3a + Sigm3b
                SezF3b.Comb(idComb).TauTotEff(j) = tau1 + tau2a + tau2b + tau2c + tau3ai + tau3bi

                SezF2aCraked.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2aCraked
                SezF2bCraked.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked
                SezF2cCraked.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked + Sigm2cCraked
                SezF2cCraked.Comb(idComb).TauTotEff(j) = tau1 + tau2aCraked + tau2bCraked + tau2cCraked ' perchè tutto resiste a taglio

                SezF3aCraked.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked + Sigm2cCraked + Sigm3aCraked
                SezF3bCraked.Comb(idComb).SigmaEffTot(j) = Sigm1 + Sigm2aCraked + Sigm2bCraked + Sigm2cCraked + Sigm3aCraked + Sigm3bCraked
                SezF3bCraked.Comb(idComb).TauTotEff(j) = tau1 + tau2aCraked + tau2bCraked + tau2cCraked + tau3aiCraked + tau3biCraked
            Next

            ' Calcolo per ogni tratto in 3 l'atteggiamento della sezione - linea di conterminazione
            For j = 0 To 8 ' loop sulle sezioni 1(0,1,2,3,4) 2 (5,6,7) 3a(8)
                ' Needs all nine SigmaEffTot values written first. The choice uses points 8 and 5
                ' and is the same for every j.
                If CheckCLSIsInCompression(SezF2c.Comb(idComb).SigmaEffTot(8), SezF2c.Comb(idComb).SigmaEffTot(5), wait, fcteff) Then
                    ' Sezione compressa
                    SezF3b.Comb(idComb).SigmaEffTotF2(j) = SezF2c.Comb(idComb).SigmaEffTot(j)
                    SezF3b.Comb(idComb).TauTotEffF2(j) = SezF2c.Comb(idComb).TauTotEff(j)
                Else
                    ' Sezione tesa
                    SezF3b.Comb(idComb).SigmaEffTotF2(j) = SezF2cCraked.Comb(idComb).SigmaEffTot(j)
                    SezF3b.Comb(idComb).TauTotEffF2(j) = SezF2cCraked.Comb(idComb).TauTotEff(j)
                End If
            Next

            For j = 0 To 8 ' loop sulle sezioni 1(0,1,2,3,4) 2 (5,6,7) 3a(8)
                ' Phase-3 choice, decided by the uncracked effective F3b totals at points 8 and 5.
                If CheckCLSIsInCompression(SezF3b.Comb(idComb).SigmaEffTot(8), SezF3b.Comb(idComb).SigmaEffTot(5), wait, fcteff) Then
                    ' Sezione compressa
                    SezF3b.Comb(idComb).SigmaEffTotF3(j) = SezF3b.Comb(idComb).SigmaEffTot(j)
                    SezF3b.Comb(idComb).TauTotEffF3(j) = SezF3b.Comb(idComb).TauTotEff(j)
                Else
                    ' Sezione tesa
                    SezF3b.Comb(idComb).SigmaEffTotF3(j) = SezF3bCraked.Comb(idComb).SigmaEffTot(j)
                    SezF3b.Comb(idComb).TauTotEffF3(j) = SezF3bCraked.Comb(idComb).TauTotEff(j)
                End If
            Next

            For j = 0 To 8 ' loop sulle verifiche
                ' tipo di verifiche
                ' 1 GIUNTO TESO - SLE
                ' 2 GIUNTO TESO - SLE
                ' 3 GIUNTO TESO - Fatica
                ' 4 GIUNTO TESO - SLE
                ' 5 GIUNTO TESO - Fatica
                ' 6 SOLETTA INFERIORE - Fatica
                ' 7 SOLETTA SUPERIORE - Fatica
                ' 8 CLS SOLETTA SUPERIORE - SLE
                ' 9 CLS SOLETTA SUPERIORE - SLE
                Select Case j

                    Case 0 ' GIUNTO TESO
                        ' Same point-to-strength mapping as eta1iLrd, applied to the selected
                        ' effective stresses.
                        SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / SezF3b.fydabf)

                    Case 1 ' GIUNTO TESO
                        ListaSig = {SezF3b.fydabf, SezF3b.fydaw}
                        SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / Funzioni.Min(ListaSig))
                    Case 2 ' GIUNTO TESO
                        SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / SezF3b.fydaw)

                    Case 3 ' GIUNTO TESO
                        ListaSig = {SezF3b.fydatf, SezF3b.fydaw}
                        SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / Funzioni.Min(ListaSig))
                    Case 4 ' GIUNTO TESO
                        SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / SezF3b.fydatf)

                    Case 5, 8 ' COMPRESSO CAMPO e SOLETTA
                        ' Calcolo tensioni circolazioni
                        If SezF3b.fcd <> 0.0 Then
                            SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / SezF3b.fcd)
                        Else
                            SezF3b.VerComb(idComb).eta1iEff(j) = 0.0
                        End If
                    Case 6, 7 ' ARMATURE INFERIORE  E SUPERIORE
                        If SezF3b.fyd <> 0.0 Then
                            SezF3b.VerComb(idComb).eta1iEff(j) = Math.Abs(SezF3b.Comb(idComb).SigmaEffTotF3(j) / SezF3b.fyd)
                        Else
                            SezF3b.VerComb(idComb).eta1iEff(j) = 0.0
                        End If
                End Select
            Next

            For j = 0 To 8 ' loop sulle verifiche STATO LIMITE D'ESERCIZIO
                'Tensione ideale
                SezF3b.VerComb(idComb).SigIdEff(j) = Math.Sqrt((SezF3b.Comb(idComb).SigmaEffTotF3(j)) ^ 2 + 3 * ((SezF3b.Comb(idComb).TauTotEffF3(j)) ^ 2))
            Next

            ' Adds the same DeltaSigmaSf_Freq to SigIdEff at points 6 and 7, only when the
            ' effective F3b totals make CheckCLSIsInCompression false, which matches the cracked
            ' branch chosen above.
            If IsAddTensionStiffening = True And CheckCLSIsInCompression(SezF3b.Comb(idComb).SigmaEffTot(8), SezF3b.Comb(idComb).SigmaEffTot(5), wait, fcteff) = False Then
                ' Modifica del 23/02/2011 Tension Stiffening in Camp cls
                SezF3b.VerComb(idComb).SigIdEff(6) += SezF3b.DeltaSigmaSf_Freq
                SezF3b.VerComb(idComb).SigIdEff(7) += SezF3b.DeltaSigmaSf_Freq
            End If

            ' Material values are read once. The ratios use the same limits as CoefSicSigId:
            ' strength / gammaMser for steel, 0.6·fck for concrete and 0.8·fyk for reinforcement.
            Dim gammaM As Double = AccCarp.gammaMser
            Dim Cls_fck As Double = cls.fck
            Dim Acciaio_fyk As Double = AccOrd.fyk

            For j = 0 To 8 ' loop sulle verifiche
                Select Case j

                    Case 0 ' GIUNTO TESO
                        SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (SezF3b.fyabf / gammaM))

                    Case 1 ' GIUNTO TESO
                        Dim Tens() As Double = {SezF3b.fyabf, SezF3b.fyaw}
                        SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (Funzioni.Min(Tens) / gammaM))
                    Case 2 ' GIUNTO TESO
                        SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (SezF3b.fyaw / gammaM))

                    Case 3 ' GIUNTO TESO
                        Dim Tens() As Double = {SezF3b.fyatf, SezF3b.fyaw}
                        SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (Funzioni.Min(Tens) / gammaM))
                    Case 4 ' GIUNTO TESO
                        SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (SezF3b.fyatf / gammaM))

                    Case 5, 8 ' COMPRESSO CAMPO e SOLETTA
                        ' Calcolo tensioni circolazioni
                        If SezF3b.bcls > 0 Then  ' assieme con SigmaMin3bBis
                            SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (0.6 * Cls_fck))
                        Else
                            SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = 0.0
                        End If
                    Case 6, 7 ' ARMATURE INFERIORE  E SUPERIORE
                        If SezF3b.bcls > 0 Then
                            SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = Math.Abs(SezF3b.VerComb(idComb).SigIdEff(j) / (0.8 * Acciaio_fyk))
                        Else
                            SezF3b.VerComb(idComb).CoefSicSigIdEff(j) = 0.0
                        End If
                End Select
            Next

        End If

    End Sub

    ''' <summary>
    ''' Picks an equivalent elastic moment for idComb as stress × modulus at point 0 or point 4,
    ''' whichever has the higher utilisation. It reads totals and eta values written by the two
    ''' stress methods, so those must have run for this combination.
    ''' </summary>
    Public Sub CalcolaMomentiElasticiTotaliEquivalenti(ByVal SezF3b As CSezioneFase, ByVal SezF3bCraked As CSezioneFase, ByVal cls As CCls, ByVal idComb As Integer)

        Dim fcteff As Double = cls.fcteff
        Dim wait As Boolean = cls.chkTopBottom
        ' When Classe is above 3, it uses effective stresses with Wyeff; otherwise it uses gross
        ' stresses with the section's default indexer at the same points.
        If (SezF3b.VerComb(idComb).Classe > 3) Then
            ' momento elastico sulla sezione efficace
            Dim MEdtot1eq As Double
            Dim MEdtot2eq As Double

            ' The section state is decided on SezF3b's totals, but the cracked branch multiplies
            ' the cracked section's own stress by its own Wyeff.
            If (CheckCLSIsInCompression(SezF3b.Comb(idComb).SigmaEffTot(8), SezF3b.Comb(idComb).SigmaEffTot(5), wait, fcteff)) Then
                MEdtot1eq = SezF3b.Comb(idComb).SigmaEffTot(0) * SezF3b.Comb(idComb).Wyeff(0)
                MEdtot2eq = SezF3b.Comb(idComb).SigmaEffTot(4) * SezF3b.Comb(idComb).Wyeff(4)
            Else
                MEdtot1eq = SezF3bCraked.Comb(idComb).SigmaEffTot(0) * SezF3bCraked.Comb(idComb).Wyeff(0)
                MEdtot2eq = SezF3bCraked.Comb(idComb).SigmaEffTot(4) * SezF3bCraked.Comb(idComb).Wyeff(4)
            End If

            ' Ties go to point 0. Example: eta1iEff 0.8 at point 0 and 0.6 at point 4 keep
            ' MEdtot1eq.
            If (SezF3b.VerComb(idComb).eta1iEff(0) >= SezF3b.VerComb(idComb).eta1iEff(4)) Then
                SezF3b.VerComb(idComb).MEdtoteq = MEdtot1eq
            Else
                SezF3b.VerComb(idComb).MEdtoteq = MEdtot2eq
            End If
        Else

            ' momento elastico sulla sezione lorda
            Dim MEdtot1eq As Double
            Dim MEdtot2eq As Double

            If (CheckCLSIsInCompression(SezF3b.Comb(idComb).SigmaTot(8), SezF3b.Comb(idComb).SigmaTot(5), wait, fcteff)) Then
                ' The gross branch uses SezF3b(0) and SezF3b(4), the default indexer at the same
                ' points, in place of Wyeff.
                MEdtot1eq = SezF3b.Comb(idComb).SigmaTot(0) * SezF3b(0)
                MEdtot2eq = SezF3b.Comb(idComb).SigmaTot(4) * SezF3b(4)
            Else
                MEdtot1eq = SezF3bCraked.Comb(idComb).SigmaTot(0) * SezF3bCraked(0)
                MEdtot2eq = SezF3bCraked.Comb(idComb).SigmaTot(4) * SezF3bCraked(4)
            End If

            ' The gross case compares eta1iLrd, filled by CalcolaTensioniElasticheTotali, with the
            ' same tie rule.
            If (SezF3b.VerComb(idComb).eta1iLrd(0) >= SezF3b.VerComb(idComb).eta1iLrd(4)) Then
                SezF3b.VerComb(idComb).MEdtoteq = MEdtot1eq
            Else
                SezF3b.VerComb(idComb).MEdtoteq = MEdtot2eq
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the tension-stiffening increments that the stress methods read, so it must run before
    ''' them when IsAddTensionStiffening is True. Without concrete width (bcls not positive), the
    ''' increments are zeroed.
    ''' </summary>
    Public Sub Calcola_DeltaSigmaf_TensionSitffening(ByVal SezF1 As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF3bCraked As CSezioneFase, ByVal Cls As CCls)
        If SezF3b.bcls > 0 Then

            ' alfaSt is area × inertia of the cracked section divided by area × inertia of the
            ' phase-1 section.
            Dim alfaSt As Double = (SezF3bCraked.Area * SezF3bCraked.Jy) / (SezF1.Area * SezF1.Jy)
            SezF3b.alfaSt = alfaSt

            ' The reinforcement ratio is the total bar area over (Acls + Acop) scaled by nE.
            Dim RapporArm As Double = (SezF3b.Afiinf + SezF3b.Afisup) / ((SezF3b.Acls + SezF3b.Acop) * SezF3b.nE)
            SezF3b.rhos = RapporArm

            ' Example: fctm 3.2, alfaSt 1.2 and rhos 0.01 give 0.2·3.2 / 0.012 ≈ 53.3 for fatigue
            ' and 106.7 for the frequent value. Only the frequent value is added by the methods
            ' above.
            SezF3b.DeltaSigmaSf_Fat = 0.2 * Cls.fctm / (alfaSt * RapporArm)
            SezF3b.DeltaSigmaSf_Freq = 0.4 * Cls.fctm / (alfaSt * RapporArm)
        Else
            ' rhos is not reset in this branch and keeps its previous value.
            SezF3b.alfaSt = 0.0
            SezF3b.DeltaSigmaSf_Fat = 0.0
            SezF3b.DeltaSigmaSf_Freq = 0.0
        End If

    End Sub

End Module
