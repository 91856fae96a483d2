' Assigns preliminary cross-section classes (1 to 4) to the flanges and web of a section phase,
' and computes the plastic neutral axis and plastic moment that the web classification depends on.
' PreClassificazione writes its results into fields of the section objects it is given. It calls
' CalcMpl once for positive and once for negative bending to locate the plastic axis zpl, then
' turns the compressed web fraction into slenderness limits. CalcMpl walks the layers upward from
' the bottom flange, through the web, the top flange and the concrete and bar layers, until the
' axis falls inside one of them. The two flange routines build effective flange area, centroid and
' inertia deltas from two flange panels.
Option Explicit On
Imports System.math
Imports QuadeTro
Imports PontiEC4.LinearAlgebra
Imports System.Runtime.CompilerServices

Partial Module Service

    ''' <summary>
    '''sub per la determinazio della classe della fase
    ''' </summary>
    Public Sub PreClassificazione(ByVal CSezFase As CSezioneFase, ByVal CSezFaseCraked As CSezioneFase)

        ' Reused for two ratios: first from the cracked section's two widths, then from the
        ' uncracked ones.
        Dim psi As Double
        Dim Mpl As Double
        Dim Zpl As Double
        ' alfawm is the fraction of web height on the compressed side of the plastic axis. k holds
        ' the flange slenderness ratio under test.
        Dim alfawm, k As Double

        With CSezFase
            ' Both flange results under positive moment are fixed here rather than computed. Only
            ' the top flange under negative moment and the bottom flange under positive moment are
            ' graded from their ratios.
            .preClassTFMpos = 1  'positivo proponibile 1  in genere non ci sono casi critici per le flange
            ' The four range tests below grade ctrTfMax against 9, 10 and 14 times Epsatf. For
            ' example, with Epsatf = 0.81 and k = 8.5, k exceeds 7.29 and is at most 8.1, so the
            ' class is 2.
            If .IsAlwaysTfCl1 Then
                .preClassTFMneg = 1
            Else
                k = .ctrTfMax
                If k <= .Epsatf * 9 Then .preClassTFMneg = 1
                If k > .Epsatf * 9 And k <= .Epsatf * 10 Then .preClassTFMneg = 2
                If k > .Epsatf * 10 And k <= .Epsatf * 14 Then .preClassTFMneg = 3
                If k > .Epsatf * 14 Then .preClassTFMneg = 4
            End If

            ' Same banding as the top flange, applied to ctrBfMax with Epsabf. Exactly one of the
            ' four tests matches any finite k.
            k = .ctrBfMax
            If k <= .Epsabf * 9 Then .preClassBFMpos = 1
            If k > .Epsabf * 9 And k <= .Epsabf * 10 Then .preClassBFMpos = 2
            If k > .Epsabf * 10 And k <= .Epsabf * 14 Then .preClassBFMpos = 3
            If k > .Epsabf * 14 Then .preClassBFMpos = 4
            'verifico solo caso pi piu sfavorevole cio a M positivo slav per anima agnello
            .preClassBFMneg = 1
        End With

        ' anima psi  sempre positivo in questo momento
        With CSezFaseCraked
            ' Psi is taken from the cracked section's two widths as min/max. With two positive
            ' widths it lies in (0, 1], so the psi > -1 branch further down is taken.
            Dim ValPsi() As Double = {.bsup_ShL, .binf_ShL}
            psi = Min(ValPsi) / Max(ValPsi)
        End With
        ' The ratio is stored on the uncracked phase even though it comes from the cracked object,
        ' so later readers find it with the other positive-moment results.
        CSezFase.prePsiWMpos = psi
        'necessario valore MPoss completo epurato dell'effetto della non linearit calcolato nel caso a disposizione
        ' personalizzo calcmpl in modo che in ingreso abbia MPoss  quindi con shorlag nullo!
        CalcMpl(Mpl, Zpl, 0, CSezFase, "MPos", True)

        ' The plastic axis comes from the uncracked phase, called with zero axial force. The web
        ' test, however, uses the cracked object's tinf, hwt, ctrW and Epsaw, and writes the class
        ' to both objects.
        With CSezFaseCraked
            ' An axis at or below the top of the bottom flange leaves no compressed web in this
            ' formula, so the web is class 1. It also keeps alfawm strictly positive in the Else
            ' branch, so the division by alfawm cannot hit zero.
            If Zpl <= .tinf Then
                .preClassWMpos = 1
                CSezFase.preClassWMpos = 1
            Else
                ' Fraction of web height between the bottom flange and the plastic axis. For
                ' example, with Zpl = tinf + 0.3·hwt, alfawm is 0.3.
                alfawm = (Zpl - .tinf) / .hwt
                CSezFase.preAlfaWMpos = alfawm
                ' Above 0.5 the limits scale with 1/(13α − 1), which is positive for every α >
                ' 0.5. For example, α = 0.75 gives 8.75, so the class 1 limit is 396/8.75 ≈
                ' 45.3·Epsaw and the class 2 limit is 456/8.75 ≈ 52.1·Epsaw.
                If alfawm > 0.5 Then
                    If .ctrW <= 396 * .Epsaw / (13 * alfawm - 1) Then
                        .preClassWMpos = 1
                        CSezFase.preClassWMpos = 1
                    End If
                    If .ctrW > 396 * .Epsaw / (13 * alfawm - 1) And .ctrW <= 456 * .Epsaw / (13 * alfawm - 1) Then
                        .preClassWMpos = 2
                        CSezFase.preClassWMpos = 2
                    End If
                Else
                    ' For α ≤ 0.5 the limits are 36ε/α and 41.5ε/α. For example, α = 0.4 gives 90ε
                    ' for class 1 and 103.75ε for class 2.
                    If .ctrW <= 36 * .Epsaw / alfawm Then
                        .preClassWMpos = 1
                        CSezFase.preClassWMpos = 1
                    End If
                    If .ctrW > 36 * .Epsaw / alfawm And .ctrW <= 41.5 * .Epsaw / alfawm Then
                        .preClassWMpos = 2
                        CSezFase.preClassWMpos = 2
                    End If
                End If


                ' A ratio above the class 2 limit sets nothing above. The class 3/4 test runs only
                ' when the field is neither 1 nor 2 after those checks.
                If .preClassWMpos <> 1 And .preClassWMpos <> 2 Then
                    ' For psi > -1 the class 3 limit is 42ε/(0.67 + 0.33ψ). For example, ψ = 1
                    ' gives 42ε and ψ = 0.5 gives about 50.3ε.
                    If psi > -1 Then
                        If .ctrW <= 42 * .Epsaw / (0.67 + 0.33 * psi) Then
                            .preClassWMpos = 3
                            CSezFase.preClassWMpos = 3
                        Else
                            .preClassWMpos = 4
                            CSezFase.preClassWMpos = 4
                        End If
                    Else
                        ' For ψ ≤ -1 the limit is 62ε(1 − ψ)√(−ψ). For example, ψ = -1 gives 124ε.
                        ' The square root is real here because −ψ ≥ 1.
                        If .ctrW <= 62 * .Epsaw * (1 - psi) * (-psi) ^ 0.5 Then
                            .preClassWMpos = 3
                            CSezFase.preClassWMpos = 3
                        Else
                            .preClassWMpos = 4
                            CSezFase.preClassWMpos = 4
                        End If
                    End If
                End If
            End If
        End With


        'anima M negativo e anche Npl
        With CSezFase
            ' For negative bending, psi is recomputed from the uncracked phase's own widths, and
            ' the web test uses that phase throughout.
            Dim ValPsi()  As Double = {.bsup_ShL, .binf_ShL}
            psi = Min(ValPsi) / Max(ValPsi)
        End With
        CSezFase.prePsiWMneg = psi
        'necessario valore MNegg completo epurato dell'effetto della non linearit calcolato nel caso a disposizione
        CalcMpl(Mpl, Zpl, 0, CSezFase, "MNeg", True)
        With CSezFase
            ' An axis at or above the top of the web (hwt + tinf) leaves no compressed web in this
            ' formula, which makes the web class 1. Otherwise alfawm stays strictly positive.
            If Zpl >= .hwt + .tinf Then
                .preClassWMneg = 1
            Else
                ' Under negative moment the compressed web part is the part above the axis. For
                ' example, Zpl = tinf + 0.25·hwt gives alfawm = 0.75.
                alfawm = (.hwt + .tinf - Zpl) / .hwt
                CSezFase.preAlfaWMneg = alfawm
                If alfawm > 0.5 Then
                    If .ctrW <= 396 * .Epsaw / (13 * alfawm - 1) Then .preClassWMneg = 1
                    If .ctrW > 396 * .Epsaw / (13 * alfawm - 1) And .ctrW <= 456 * .Epsaw / (13 * alfawm - 1) Then .preClassWMneg = 2
                Else
                    If .ctrW <= 36 * .Epsaw / alfawm Then .preClassWMneg = 1
                    If .ctrW > 36 * .Epsaw / alfawm And .ctrW <= 41.5 * .Epsaw / alfawm Then .preClassWMneg = 2
                End If

                ' Same fall-through rule as the positive case: only a field left at neither 1 nor
                ' 2 reaches the class 3/4 choice.
                If .preClassWMneg <> 1 And .preClassWMneg <> 2 Then
                    If psi > -1 Then
                        If .ctrW <= 42 * .Epsaw / (0.67 + 0.33 * psi) Then
                            .preClassWMneg = 3
                        Else
                            .preClassWMneg = 4
                        End If
                    Else
                        If .ctrW <= 62 * .Epsaw * (1 - .Epsaw) * (-psi) ^ 0.5 Then
                            .preClassWMneg = 3
                        Else
                            .preClassWMneg = 4
                        End If
                    End If
                End If
            End If
            ' ANIMA Npl
            .preClassWNpl = 4
            ' The axial-force case is graded as a fully compressed web by forcing ψ = 1 and α = 1.
            ' The limits then reduce to 396/12 = 33ε for class 1, 456/12 = 38ε for class 2 and 42ε
            ' for class 3, so the Else branches below cannot run.
            psi = 1
            alfawm = 1
            If alfawm > 0.5 Then
                If .ctrW <= 396 * .Epsaw / (13 * alfawm - 1) Then .preClassWNpl = 1
                If .ctrW > 396 * .Epsaw / (13 * alfawm - 1) And .ctrW <= 456 * .Epsaw / (13 * alfawm - 1) Then .preClassWNpl = 2
            Else
                If .ctrW <= 36 * .Epsaw / alfawm Then .preClassWNpl = 1
                If .ctrW > 36 * .Epsaw / alfawm And .ctrW <= 41.5 * .Epsaw / alfawm Then .preClassWNpl = 2
            End If

            ' The field is seeded with 4 before the tests, so a ratio above 38ε reaches this check
            ' and is graded 3 or 4 against 42ε.
            If .preClassWNpl <> 1 And .preClassWNpl <> 2 Then
                If psi > -1 Then
                    If .ctrW <= 42 * .Epsaw / (0.67 + 0.33 * psi) Then
                        .preClassWNpl = 3
                    Else
                        .preClassWNpl = 4
                    End If
                Else
                    If .ctrW <= 62 * .Epsaw * (1 - .Epsaw) * (-psi) ^ 0.5 Then
                        .preClassWNpl = 3
                    Else
                        .preClassWNpl = 4
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    '''sub di lettura della sollecitazione di confronto 
    ''' </summary>
    Sub CalcMpl(ByRef Mpl As Double, ByRef zpl As Double, ByVal NEd As Double, ByVal CSezFase As CSezioneFase, ByVal FlagSegno As String, ByVal IsWeb As Boolean)

        ' Naw is the web's contribution to the force balance; it is zeroed when the web is
        ' excluded. Beta is the mean width used for the precast-slab layer.
        Dim Naw As Double
        Dim beta As Double


        If IsWeb Then
            Naw = CSezFase.Naw
        Else
            Naw = 0
        End If

        ' The flange widths and the shear-lag section properties are copied into locals. Every
        ' trial below uses the same pattern: zpl is the root of a force balance within one layer,
        ' and it is accepted only if it falls between that layer's z bounds.
        With CSezFase
            Dim tfsup As Double = .bsup_ShL
            Dim tfinf As Double = .binf_ShL
            Dim Aflsup As Double = .Aflsup_ShL
            Dim Aflinf As Double = .Aflinf_ShL
            Dim Natf As Double = .Natf
            Dim Nabf As Double = .Nabf
            Dim Ast As Double = .Area_ShL
            Dim Sy As Double = .Sy_ShL
            Dim zG As Double = .zG_ShL

            ' Only the exact string "MNeg" selects this branch; any other flag, including "MPos",
            ' runs the Else branch.
            If FlagSegno = "MNeg" Then '/!\ per ora lo chiamo cosi anche se poi che gioca la differenza tra i segni

                ' Trial axis inside the bottom flange. Moving the axis up by dz shifts f·b·dz of
                ' the layer from one side of the balance to the other, hence the 2·fydabf·tfinf
                ' denominator. The numerator sums the resultants of all layers plus NEd.
                zpl = (Nabf + Naw + Natf + .Ncop + .Nclr + .Nsb + .Nclur + .Nst + .Ncur + NEd) / (2 * .fydabf * tfinf)

                ' Rounding can put an axis that belongs at the flange edge just below zero. Values
                ' within 0.001 are snapped to 0 so the zabfmin test can accept them.
                If zpl < 0 And zpl > -0.001 Then zpl = 0 'per evitare catturare i casi in cui + prossimo a  ffinf
                ' Mpl takes the moment about z = 0 of the flange part below the axis with one sign
                ' and the part above with the other, minus every other resultant times its
                ' centroid height zN… and NEd times zG.
                If (zpl > .zabfmin Or IsEqual(zpl, .zabfmin)) And zpl < .zabfmax Then  'cade il lembo inferiore della flangia
                    'calcolo della sollecitazione massima 
                    Mpl = .fydabf * tfinf * zpl * (zpl / 2) - (.tinf - zpl) * tfinf * .fydabf * (zpl + (.tinf - zpl) / 2) - Naw * .zNaw - Natf * .zNatf - .Ncop * .zNcop - .Nclr * .zNclr - .Nsb * .zNsb - .Nclur * .zNclur - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                Else
                    ' When the web is included, the next trial puts the axis in the web. It
                    ' balances Nabf plus the web below zpl against the web above plus all upper
                    ' resultants, so the web term enters through 2·fydaw·twt·tinf − Nabf + Naw.
                    If IsWeb Then
                        zpl = (2 * .fydaw * .twt * .tinf - Nabf + Naw + Natf + .Ncop + .Nclr + .Nsb + .Nclur + .Nst + .Ncur + NEd) / (2 * .fydaw * .twt)
                        If (zpl > .zabfmax Or IsEqual(zpl, .zabfmax)) And zpl < .zatfmin Then   'cade il lembo inferiore dell'anima
                            'calcolo della sollecitazione massima 
                            Mpl = Nabf * .zNabf + .fydaw * .twt * (zpl - .tinf) * (.tinf + (zpl - .tinf) / 2) - .fydaw * .twt * (.hwt - (zpl - .tinf)) * (zpl + (.hwt - (zpl - .tinf)) / 2) - Natf * .zNatf - .Ncop * .zNcop - .Nclr * .zNclr - .Nsb * .zNsb - .Nclur * .zNclur - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                            ' Returns right away so that the top-flange and concrete trials below
                            ' cannot overwrite a web result.
                            Exit Sub
                        End If
                    End If

                    'aggiuntiva per verificare se  sempre in trazione e poi o cade nel ramo dell'asse neutro che segna il passaggio da trazione a compressione
                    zpl = (.fydatf * tfsup * (.hwt + .tinf) + .fydatf * tfsup * .hmet - Nabf - Naw + .Ncop + .Nclr + .Nsb + .Nclur + .Nst + .Ncur + NEd) / (2 * .fydatf * tfsup)

                    ' Without concrete width the top flange is the last layer. An axis landing
                    ' within 0.001 above zatfmax is pulled just under it so the strict upper bound
                    ' test still accepts it.
                    If .bcls = 0 Then
                        If (zpl > .zatfmax Or IsEqual(zpl, .zatfmax)) And zpl < .zatfmax + 0.001 Then zpl = .zatfmax - 0.001
                    End If


                    ' Axis inside the top flange. Everything below it (Nabf, Naw) enters Mpl
                    ' positively, the flange splits at zpl, and the slab and bar layers above are
                    ' subtracted.
                    If (zpl > .zatfmin Or IsEqual(zpl, .zatfmin)) And zpl < .zatfmax Then 'cade asse neutro tra flangia superiore e fine sezione
                        'calcolo della sollecitazione massima
                        Mpl = Nabf * .zNabf + Naw * .zNaw + .fydatf * tfsup * (zpl - (.hwt + .tinf)) * (zpl - (zpl - (.hwt + .tinf)) / 2) - .fydatf * tfsup * (.hmet - zpl) * (zpl + (.hmet - zpl) / 2) - .Ncop * .zNcop - .Nclr * .zNclr - .Nsb * .zNsb - .Nclur * .zNclur - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                    Else
                        ' Phase "Fase1" never tries the concrete and bar layers. If no steel trial
                        ' matched, Mpl keeps the value it came in with and zpl holds the last
                        ' trial.
                        If Not CSezFase.NomeFase = "Fase1" Then  '/!\ da testare con gli altri casi. serve per caso cls teso
                            If .bcls > 0 Then
                                If .IsCalcCoppella Then
                                    ' With the precast-slab option, a width averaged from b1 and
                                    ' the top-flange width is used for a concrete block of depth
                                    ' hmet + hcop. A match here returns before the regular slab
                                    ' layers are tried.
                                    beta = (.b1 + tfsup) / 2
                                    zpl = (.fcd * (.hmet + .hcop) * beta - Nabf - Naw - Natf + .Nclr + .Nsb + .Nclur + .Nst + .Ncur + NEd) / (.fcd * beta)
                                    If (zpl > .zatfmax Or IsEqual(zpl, .zatfmax)) And zpl < .zclrmin Then
                                        Mpl = Nabf * .zNabf + Naw * .zNaw + Natf * .zNatf - .fcd * beta * (.hmet + .hcop - zpl) * (zpl + (.hmet + .hcop - zpl) / 2) - .Nclr * .zNclr - .Nsb * .zNsb - .Nclur * .zNclur - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                                        Exit Sub
                                    End If
                                End If

                                ' Remaining trials climb the slab layers in order. The first is
                                ' concrete with width bcls, using a single fcd·bcls denominator
                                ' because only the compressed part above zpl resists.
                                zpl = (.fcd * .bcls * .zclrmax - Nabf - Naw - Natf + .Nsb + .Nclur + .Nst + .Ncur + NEd) / (.fcd * .bcls)
                                If (zpl > .zclrmin Or IsEqual(zpl, .zclrmin)) And zpl < .zclrmax Then 'Cls parzzializzato
                                    Mpl = Nabf * .zNabf + Naw * .zNaw + Natf * .zNatf - .fcd * .bcls * (.zclrmax - zpl) * (zpl + (.zclrmax - zpl) / 2) - .Nsb * .zNsb - .Nclur * .zNclur - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                                Else
                                    ' Bar layer between zclrmax and zclurmin. Like steel, it works
                                    ' on both sides of the axis with fyd, hence the factor 2 in
                                    ' the denominator.
                                    zpl = (.fyd * .bcls * (.zclrmax + .zclurmin) - Nabf - Naw - Natf + .Nclur + .Nst + .Ncur + NEd) / (2 * .fyd * .bcls)
                                    If (zpl > .zclrmax Or IsEqual(zpl, .zclrmax)) And zpl < .zclurmin Then
                                        Mpl = Nabf * .zNabf + Naw * .zNaw + Natf * .zNatf + .fyd * .bcls * (zpl - .zclrmax) * (zpl - (zpl - .zclrmax) / 2) - .fyd * .bcls * (.zclurmin - zpl) * (zpl + (.zclurmin - zpl) / 2) - .Nclur * .zNclur - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                                    Else
                                        ' Upper concrete layer up to zclurmax. The layers below
                                        ' it, including Nsb, are now subtracted in the balance.
                                        zpl = (.fcd * .bcls * .zclurmax - Nabf - Naw - Natf - .Nsb + .Nst + .Ncur + NEd) / (.fcd * .bcls)
                                        If (zpl > .zclurmin Or IsEqual(zpl, .zclurmin)) And zpl < .zclurmax Then 'Cls parzzializzato
                                            Mpl = Nabf * .zNabf + Naw * .zNaw + Natf * .zNatf + .Nsb * .zNsb - .fcd * .bcls * (.zclurmax - zpl) * (zpl + (.zclurmax - zpl) / 2) - .Nst * .zNst - .Ncur * .zNcur - NEd * zG
                                        Else
                                            zpl = (.fyd * .bcls * (.zclurmax + .zcurmin) - Nabf - Naw - Natf - .Nsb + .Ncur + NEd) / (2 * .fyd * .bcls)
                                            If (zpl > .zclurmax Or IsEqual(zpl, .zclurmax)) And zpl < .zcurmin Then
                                                Mpl = Nabf * .zNabf + Naw * .zNaw + Natf * .zNatf + .Nsb * .zNsb + .fyd * .bcls * (zpl - .zclurmax) * (zpl - (zpl - .zclurmax) / 2) - .fyd * .bcls * (.zcurmin - zpl) * (zpl + (.zcurmin - zpl) / 2) - .Ncur * .zNcur - NEd * zG
                                            Else
                                                zpl = (.fcd * .bcls * .zcurmax - Nabf - Naw - Natf - .Nsb - .Nst + NEd) / (.fcd * .bcls)
                                                ' A top-layer result within 0.001 above zcurmax is
                                                ' clamped onto zcurmax, and both bounds are tested
                                                ' inclusively, so an axis at the very top still
                                                ' yields an Mpl.
                                                If zpl > .zcurmax And zpl < .zcurmax + 0.001 Then zpl = .zcurmax
                                                If (zpl > .zcurmin Or IsEqual(zpl, .zcurmin)) And (zpl < .zcurmax Or IsEqual(zpl, .zcurmax)) Then
                                                    Mpl = Nabf * .zNabf + Naw * .zNaw + Natf * .zNatf + .Nsb * .zNsb + .Nst * .zNst - NEd * zG - .fcd * .bcls * (.zcurmax - zpl) * (zpl + (.zcurmax - zpl) / 2)
                                                End If
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            Else

                ' Positive moment mirrors the negative case with flipped signs, and NEd enters
                ' with a minus sign. Only Nabf, Naw, Natf, Nsb and Nst take part in this first
                ' bottom-flange balance.
                zpl = (Nabf + Naw + Natf + .Nsb + .Nst - NEd) / (2 * .fydabf * tfinf)

                ' Same near-zero snap as in the negative branch, so an axis at the flange edge
                ' lands on zabfmin.
                If zpl < 0 And zpl > -0.001 Then zpl = 0 'per evitare catturare i casi in cui + prossimo a  ffinf

                ' The flange part below the axis is subtracted and the part above added, the
                ' reverse of the negative-moment expression.
                If (zpl > .zabfmin Or IsEqual(zpl, .zabfmin)) And zpl < .zabfmax Then  'cade il lembo inferiore della flangia

                    'calcolo della sollecitazione massima 
                    Mpl = -.fydabf * tfinf * zpl * (zpl / 2) + (.tinf - zpl) * tfinf * .fydabf * (zpl + (.tinf - zpl) / 2) + Naw * .zNaw + Natf * .zNatf + .Nsb * .zNsb + .Nst * .zNst - NEd * zG
                Else
                    If IsWeb Then
                        ' Web trial for positive moment. The moment signs are reversed and the
                        ' branch again returns early to keep the web result.
                        zpl = (2 * .fydaw * .twt * .tinf - Nabf + Naw + Natf + .Nsb + .Nst - NEd) / (2 * .fydaw * .twt)
                        If (zpl > .zabfmax Or IsEqual(zpl, .zabfmax)) And zpl < .zatfmin Then      'cade il lembo inferiore dell'anima
                            'calcolo della sollecitazione massima
                            Mpl = -Nabf * .zNabf - .fydaw * .twt * (zpl - .tinf) * (.tinf + (zpl - .tinf) / 2) + .fydaw * .twt * (.hwt - (zpl - .tinf)) * (zpl + (.hwt - (zpl - .tinf)) / 2) + Natf * .zNatf + .Nsb * .zNsb + .Nst * .zNst - NEd * zG
                            Exit Sub
                        End If
                    End If

                    'aggiuntiva per verificare se  sempre in trazione e poi o cade nel ramo dell'asse neutro che segna il passaggio da trazione a compressione
                    zpl = (.fydatf * tfsup * (.hwt + .tinf) + .fydatf * tfsup * .hmet - Nabf - Naw + .Nsb + .Nst - NEd) / (2 * .fydatf * tfsup)

                    ' Same top-flange clamp as in the negative branch, applied only when there is
                    ' no concrete.
                    If .bcls = 0 Then
                        If (zpl > .zatfmax Or IsEqual(zpl, .zatfmax)) And zpl < .zatfmax + 0.001 Then zpl = .zatfmax - 0.001
                    End If
                    If (zpl > .zatfmin Or IsEqual(zpl, .zatfmin)) And zpl < .zatfmax Then 'cade asse neutro tra flangia superiore e fine sezione
                        'calcolo della sollecitazione massima
                        Mpl = -Nabf * .zNabf - Naw * .zNaw - .fydatf * tfsup * (zpl - (.hwt + .tinf)) * (zpl - (zpl - (.hwt + .tinf)) / 2) + .fydatf * tfsup * (.hmet - zpl) * (zpl + (.hmet - zpl) / 2) + .Nsb * .zNsb + .Nst * .zNst - NEd * zG
                    Else
                        ' As in the negative branch, the concrete layers are skipped for "Fase1",
                        ' and an unmatched trial leaves the incoming Mpl unchanged.
                        If Not CSezFase.NomeFase = "Fase1" Then  '/!\ da testare con gli altri casi. serve per caso cls teso
                            If .bcls > 0 Then
                                If .IsCalcCoppella Then
                                    beta = (.b1 + tfsup) / 2
                                    ' For positive moment the precast-slab block is taken from
                                    ' hmet upward with the averaged width beta. The compressed
                                    ' depth is zpl − hmet.
                                    zpl = (.fcd * .hmet * beta - Nabf - Naw - Natf + .Nsb + .Nst - NEd) / (.fcd * beta)

                                    If (zpl > .zatfmax Or IsEqual(zpl, .zatfmax)) And zpl < .zclrmin Then
                                        Mpl = -Nabf * .zNabf - Naw * .zNaw - Natf * .zNatf - .fcd * beta * (zpl - .hmet) * (zpl - (zpl - .hmet) / 2) + .Nsb * .zNsb + .Nst * .zNst - NEd * zG
                                        Exit Sub
                                    End If
                                End If

                                ' Concrete layer compressed from zclrmin up to zpl. Ncop is
                                ' removed from the balance and subtracted in the moment.
                                zpl = (.fcd * .bcls * .zclrmin - Nabf - Naw - Natf - .Ncop + .Nsb + .Nst - NEd) / (.fcd * .bcls)

                                If (zpl > .zclrmin Or IsEqual(zpl, .zclrmin)) And zpl < .zclrmax Then
                                    Mpl = -Nabf * .zNabf - Naw * .zNaw - Natf * .zNatf - .Ncop * .zNcop - .fcd * .bcls * (zpl - .zclrmin) * (zpl - (zpl - .zclrmin) / 2) + .Nsb * .zNsb + .Nst * .zNst - NEd * zG
                                Else
                                    zpl = (.fyd * .bcls * (.zclrmax + .zclurmin) - Nabf - Naw - Natf - .Nclr - .Ncop + .Nst - NEd) / (2 * .fyd * .bcls)
                                    If (zpl > .zclrmax Or IsEqual(zpl, .zclrmax)) And zpl < .zclurmin Then
                                        Mpl = -Nabf * .zNabf - Naw * .zNaw - Natf * .zNatf - .Ncop * .zNcop - .Nclr * .zNclr - .fyd * .bcls * (zpl - .zclrmax) * (zpl - (zpl - .zclrmax) / 2) + .fyd * .bcls * (.zclurmin - zpl) * (zpl + (.zclurmin - zpl) / 2) + .Nst * .zNst - NEd * zG
                                    Else
                                        zpl = (.fcd * .bcls * .zclurmin - Nabf - Naw - Natf - .Ncop - .Nclr - .Nsb + .Nst - NEd) / (.fcd * .bcls)
                                        If (zpl > .zclurmin Or IsEqual(zpl, .zclurmin)) And zpl < .zclurmax Then 'Cls parzzializzato
                                            Mpl = -Nabf * .zNabf - Naw * .zNaw - Natf * .zNatf - .Ncop * .zNcop - .Nclr * .zNclr - .Nsb * .zNsb - .fcd * .bcls * (zpl - .zclurmin) * (zpl - (zpl - .zclurmin) / 2) + .Nst * .zNst - NEd * zG
                                        Else
                                            zpl = (.fyd * .bcls * (.zclurmax + .zcurmin) - Nabf - Naw - Natf - .Ncop - .Nclr - .Nsb - .Nclur - NEd) / (2 * .fyd * .bcls)
                                            If (zpl > .zclurmax Or IsEqual(zpl, .zclurmax)) And zpl < .zcurmin Then
                                                Mpl = -Nabf * .zNabf - Naw * .zNaw - Natf * .zNatf - .Ncop * .zNcop - .Nclr * .zNclr - .Nsb * .zNsb - .Nclur * .zNclur - .fyd * .bcls * (zpl - .zclurmax) * (zpl - (zpl - .zclurmax) / 2) + .fyd * .bcls * (.zcurmin - zpl) * (zpl + (.zcurmin - zpl) / 2) - NEd * zG
                                            Else
                                                zpl = (.fcd * .bcls * .zcurmin - Nabf - Naw - Natf - .Ncop - .Nclr - .Nsb - .Nclur - .Nst - NEd) / (.fcd * .bcls)

                                                ' Clamp for an axis just above zcurmax, as in the
                                                ' negative branch, so the inclusive top test accepts
                                                ' it.
                                                If zpl > .zcurmax And zpl < .zcurmax + 0.001 Then zpl = .zcurmax
                                                If (zpl > .zcurmin Or IsEqual(zpl, .zcurmin)) And (zpl < .zcurmax Or IsEqual(zpl, .zcurmax)) Then
                                                    Mpl = -Nabf * .zNabf - Naw * .zNaw - Natf * .zNatf - .Ncop * .zNcop - .Nclr * .zNclr - .Nsb * .zNsb - .Nclur * .zNclur - .Nst * .zNst - NEd * zG - .fcd * .bcls * (zpl - .zcurmin) * (zpl - (zpl - .zcurmin) / 2)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End With
    End Sub
    ''' <summary>
    '''Calcolo caratteristiche efficaci di una flangia sottoposta a SLU sup 
    ''' </summary>
    Sub Calc_CarattEfficaciSLU_Flange(ByRef AflEff As Double, ByRef DeltaArea As Double, ByRef zDeltaArea As Double, ByRef JDeltaArea As Double,
                                      ByVal FlangiaSX As CPannelliFlange, ByVal FlangiaDX As CPannelliFlange, ByVal Zrif As Double)
        ' Effective area is the sum, over both panels, of the effective compressed area scaled by
        ' betaSLU. For example, Aceff 80 and beta 0.9 on each side give AflEff = 144.
        AflEff = FlangiaSX.Aceff * FlangiaSX.betaSLU + FlangiaDX.Aceff * FlangiaDX.betaSLU
        ' DeltaArea is negative, minus the area lost from the two gross panel areas. With Altot
        ' 100 each and AflEff 144 it is −56.
        DeltaArea = -(FlangiaSX.Altot + FlangiaDX.Altot - AflEff)
        ' A nonzero Zrif flips each centroid to be measured from Zrif (Zrif − yg). A zero Zrif
        ' keeps the panel's own values.
        Dim yGAltot_SX As Double = IIf(Zrif = 0, FlangiaSX.ygAltot, Zrif - FlangiaSX.ygAltot)
        Dim yGAceff_SX As Double = IIf(Zrif = 0, FlangiaSX.ygAceff, Zrif - FlangiaSX.ygAceff)
        Dim yGAltot_DX As Double = IIf(Zrif = 0, FlangiaDX.ygAltot, Zrif - FlangiaDX.ygAltot)
        Dim yGAceff_DX As Double = IIf(Zrif = 0, FlangiaDX.ygAceff, Zrif - FlangiaDX.ygAceff)

        ' Guards the division. When nothing is lost, zDeltaArea keeps the value the caller passed
        ' in.
        If Not DeltaArea = 0 Then
           ' Centroid of the removed area: the first moment of the gross areas minus that of the
           ' beta-scaled effective areas, divided by the lost area (−DeltaArea, which is
           ' positive).
           zDeltaArea = ((FlangiaSX.Altot * yGAltot_SX - FlangiaSX.betaSLU * FlangiaSX.Aceff * yGAceff_SX) + (FlangiaDX.Altot * yGAltot_DX - FlangiaDX.betaSLU * FlangiaDX.Aceff * yGAceff_DX)) / -DeltaArea
        End If

        ' By the parallel-axis rule, each panel's gross inertia about zDeltaArea minus its
        ' beta-scaled effective inertia about the same axis. The total is negated to match
        ' DeltaArea's sign.
        JDeltaArea = -(FlangiaSX.Jltot + FlangiaSX.Altot * (yGAltot_SX - zDeltaArea) ^ 2 - (FlangiaSX.betaSLU * FlangiaSX.Jceff +
                       FlangiaSX.betaSLU * FlangiaSX.Aceff * (yGAceff_SX - zDeltaArea) ^ 2) + (FlangiaDX.Jltot + FlangiaDX.Altot * (yGAltot_DX - zDeltaArea) ^ 2) - (FlangiaDX.betaSLU * FlangiaDX.Jceff +
                       FlangiaDX.betaSLU * FlangiaDX.Aceff * (yGAceff_DX - zDeltaArea) ^ 2))
    End Sub

    ''' <summary>
    '''Calcolo caratteristiche efficaci di una flangia sottoposta a SLE sup 
    ''' </summary>
    Sub Calc_CarattEfficaciSLE_Flange(ByRef AflEff As Double, ByRef DeltaArea As Double, ByRef zDeltaArea As Double, ByRef JDeltaArea As Double,
                                      ByVal FlangiaSX As CPannelliFlange, ByVal FlangiaDX As CPannelliFlange, ByVal Zrif As Double)
        '/!\ é da valutare. qua non lavora l'anima e la formula complessa è inutile
        AflEff = FlangiaSX.Altot * FlangiaSX.betaSLE + FlangiaDX.Altot * FlangiaDX.betaSLE
        ' SLE scales the gross area by betaSLE rather than using Aceff. For example, two panels of
        ' 100 with beta 0.8 give AflEff 160 and DeltaArea −40.
        DeltaArea = -(FlangiaSX.Altot + FlangiaDX.Altot - AflEff)
        ' Same Zrif convention as the ULS routine, but only the gross-area centroids are needed
        ' here.
        Dim yGAltot_SX As Double = IIf(Zrif = 0, FlangiaSX.ygAltot, Zrif - FlangiaSX.ygAltot)
        Dim yGAltot_DX As Double = IIf(Zrif = 0, FlangiaDX.ygAltot, Zrif - FlangiaDX.ygAltot)

        ' Zero loss, for example betaSLE = 1 on both panels, leaves zDeltaArea as passed in.
        If Not DeltaArea = 0 Then
            ' Each panel contributes (1 − β)·Altot·y. If both panels share the same y, the result
            ' equals that y.
            zDeltaArea = (FlangiaSX.Altot * yGAltot_SX - FlangiaSX.betaSLE * FlangiaSX.Altot * yGAltot_SX + (FlangiaDX.Altot * yGAltot_DX - FlangiaDX.betaSLE * FlangiaDX.Altot * yGAltot_DX)) / -DeltaArea
        End If

        ' Per panel this reduces to (1 − β)·(Jltot + Altot·(y − zDeltaArea)²), summed and negated
        ' like DeltaArea.
        JDeltaArea = -(FlangiaSX.Jltot + FlangiaSX.Altot * (yGAltot_SX - zDeltaArea) ^ 2 - (FlangiaSX.betaSLE * FlangiaSX.Jltot +
                       FlangiaSX.betaSLE * FlangiaSX.Altot * (yGAltot_SX - zDeltaArea) ^ 2) + (FlangiaDX.Jltot + FlangiaDX.Altot * (yGAltot_DX - zDeltaArea) ^ 2) - (FlangiaDX.betaSLE * FlangiaDX.Jltot +
                       FlangiaDX.betaSLE * FlangiaDX.Altot * (yGAltot_DX - zDeltaArea) ^ 2))
    End Sub

End Module
