' Adds up stage-by-stage stresses into fatigue stress ranges, and checks the web panels of a
' section for stability. The two fatigue routines sum normal and shear stresses over nine points
' for each phase section, once for the uncracked sections and once for the cracked ones. For each
' combination they then use CheckCLSIsInCompression to choose which set feeds the final-phase
' results, adding a scaled SezF3b.DeltaSigmaSf_Fat term at point 7 when the cracked set is chosen.
' The first routine works on combinations 12 to 19 with the plain arrays; the second works on one
' caller-given combination with the Eff arrays. Calc_Pannelli splits the web into panels with
' interpolated edge stresses and can also combine normal and shear ratios into web-breathing
' coefficients. Every result is written back into the objects passed in, so the phase inputs must
' be filled before any of these calls.
Imports System.Data.OleDb
Imports System.Math
Imports PontiEC4.CeAcc3
Imports Lorvilor.LPFile
Imports VB = Microsoft.VisualBasic
Imports Lorvilor.Utils.RTF
Imports Microsoft.Office.Interop
Imports PontiEC4.Funzioni
Imports ClosedXML.Excel
Imports System.Linq
Imports PontiEC4.FitnessFunction
Imports Word = Microsoft.Office.Interop.Word
Imports System.Windows.Forms
Imports PontiEC4.CenterConstants


Partial Module Service

    ''' <summary>
    ''' Overwrites the cumulative totals, the selected final-phase totals and the ranges for
    ''' combinations 12 through 19 in place. Before the call, each passed section needs Comb entries
    ''' at those indices holding M (and M_min/M_max on the phase 3b sections), plus stress and shear
    ''' arrays readable at indices 0 to 8.
    ''' </summary>
    Public Sub CalcolaTensioniElasticheTotaliFatica(SezF1 As CSezioneFase, SezF2a As CSezioneFase, SezF2b As CSezioneFase, SezF2c As CSezioneFase, SezF3a As CSezioneFase, SezF3b As CSezioneFase, SezF2aCraked As CSezioneFase, SezF2bCraked As CSezioneFase, SezF2cCraked As CSezioneFase, SezF3aCraked As CSezioneFase, SezF3bCraked As CSezioneFase, AccCarp As CAcciaioCarpenteria, AccOrd As CAcciaioOrdinario, Cls As CCls)
        Dim ratioMinMax As Double
        Dim ratioMaxMin As Double
        Dim sigmaCf1 As Double
        Dim sigmaCf2a As Double
        Dim sigmaCf2b As Double
        Dim sigmaCf2c As Double
        Dim sigmaCf3a As Double
        Dim sigmaCf3bmax As Double
        Dim sigmaCf3bmin As Double
        Dim sigmaCf2acrk As Double
        Dim sigmaCf2bcrk As Double
        Dim sigmaCf2ccrk As Double
        Dim sigmaCf3acrk As Double
        Dim sigmaCf3bmaxcrk As Double
        Dim sigmaCf3bmincrk As Double

        Dim tauCf1 As Double
        Dim tauCf2a As Double
        Dim tauCf2b As Double
        Dim tauCf2c As Double
        Dim tauCf3a As Double
        Dim tauCf3bmax As Double
        Dim tauCf3bmin As Double
        Dim tauCf2acrk As Double
        Dim tauCf2bcrk As Double
        Dim tauCf2ccrk As Double
        Dim tauCf3acrk As Double
        Dim tauCf3bmaxcrk As Double
        Dim tauCf3bmincrk As Double

        ' Read once before the loop, so the same concrete setting and strength apply to every
        ' combination and point checked below.
        Dim ChkTopBottom As Boolean = Cls.ChkTopBottom
        Dim fcteff As Double = Cls.fcteff

        ' Read once from the last uncracked phase. It is added only at point 7, and only when the
        ' cracked totals are selected, scaled by that combination's moment ratio.
        Dim DeltaSigmaSqrt As Double = SezF3b.DeltaSigmaSf_Fat

        Dim imax As Integer
        Dim imin As Integer
        Dim idcomb As Integer


        ' The bounds are inclusive, so eight combinations are processed and each must exist in
        ' every Comb collection used.
        imin = 12
        imax = 19

        For idcomb = imin To imax
            Dim MF2CAR As Double
            ' The moment from phases 2a to 3a is shared by both extremes, and only the phase 3b
            ' part differs between min and max; the phase 1 moment is not part of this sum.
            MF2CAR = SezF2a.Comb(idcomb).M + SezF2b.Comb(idcomb).M + SezF2c.Comb(idcomb).M + SezF3a.Comb(idcomb).M

            Dim McEdmin As Double
            McEdmin = MF2CAR + SezF3b.Comb(idcomb).M_min
            SezF3b.Comb(idcomb).McEdmin = McEdmin

            Dim McEdmax As Double
            McEdmax = MF2CAR + SezF3b.Comb(idcomb).M_max
            SezF3b.Comb(idcomb).McEdmax = McEdmax

            ' When the max moment is the larger one, ratioMinMax is pinned at 1 and ratioMaxMin
            ' becomes min over max. Example: McEdmax 200 and McEdmin 50 give ratioMaxMin 0.25. A
            ' zero divisor yields 0 instead of a division.
            If McEdmax > McEdmin Then
                ratioMinMax = 1
                If McEdmax <> 0 Then
                    ratioMaxMin = (McEdmin / McEdmax)
                Else
                    ratioMaxMin = 0
                End If
                ' A mixed-sign pair gives a negative quotient, which is clamped. Example: 200 and
                ' -50 give -0.25, which becomes 0.
                If ratioMaxMin < 0 Then ratioMaxMin = 0
                SezF3b.Comb(idcomb).McEdminMcEdmaxRatio = ratioMaxMin
            Else
                If McEdmin <> 0 Then
                    ratioMinMax = (McEdmax / McEdmin)
                Else
                    ratioMinMax = 0
                End If
                ratioMaxMin = 1
                If ratioMinMax < 0 Then ratioMinMax = 0
                SezF3b.Comb(idcomb).McEdminMcEdmaxRatio = ratioMinMax
            End If

            ' Nine points are computed, but phase 1 contributes only at points 0 to 4 and is taken
            ' as zero at 5 to 8. IIf evaluates both arguments, so the phase-1 indexer is still
            ' read at 5 to 8 and must accept those indices.
            For Coord = 0 To 8
                sigmaCf1 = IIf(Coord <= 4, SezF1.Comb(idcomb)(Coord), 0)
                sigmaCf2a = SezF2a.Comb(idcomb)(Coord)
                sigmaCf2b = SezF2b.Comb(idcomb)(Coord)
                sigmaCf2c = SezF2c.Comb(idcomb)(Coord)
                sigmaCf3a = SezF3a.Comb(idcomb)(Coord)

                sigmaCf3bmax = SezF3b.Comb(idcomb).Sigma_max(Coord)
                sigmaCf3bmin = SezF3b.Comb(idcomb).Sigma_min(Coord)

                '*** Tensioni normali SEZ CRAKED ***
                sigmaCf2acrk = SezF2aCraked.Comb(idcomb)(Coord)
                sigmaCf2bcrk = SezF2bCraked.Comb(idcomb)(Coord)
                sigmaCf2ccrk = SezF2cCraked.Comb(idcomb)(Coord)
                sigmaCf3acrk = SezF3aCraked.Comb(idcomb)(Coord)
                sigmaCf3bmaxcrk = SezF3bCraked.Comb(idcomb).Sigma_max(Coord)
                sigmaCf3bmincrk = SezF3bCraked.Comb(idcomb).Sigma_min(Coord)

                '*** Sforzi normali TOTALI SEZ NON CRAKED ***
                SezF1.Comb(idcomb).SigmaTot(Coord) = sigmaCf1
                ' Each phase total is the running sum of all phases up to and including it.
                ' Example: phase stresses 10, 5 and 3 give totals of 10, 15 and 18 for phases 1,
                ' 2a and 2b.
                SezF2a.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2a
                SezF2b.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b
                SezF2c.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c
                SezF3a.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c + sigmaCf3a
                SezF3b.Comb(idcomb).SigmaTot_max(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c + sigmaCf3a + sigmaCf3bmax
                SezF3b.Comb(idcomb).SigmaTot_min(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c + sigmaCf3a + sigmaCf3bmin

                '*** Tensioni normali TOTALI SEZ CRAKED ***
                SezF2aCraked.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2acrk
                ' The cracked totals start from the same uncracked phase-1 stress, because no
                ' cracked phase-1 section is passed in.
                SezF2bCraked.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk
                SezF2cCraked.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk
                SezF3aCraked.Comb(idcomb).SigmaTot(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk + sigmaCf3acrk
                SezF3bCraked.Comb(idcomb).SigmaTot_max(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk + sigmaCf3acrk + sigmaCf3bmaxcrk
                SezF3bCraked.Comb(idcomb).SigmaTot_min(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk + sigmaCf3acrk + sigmaCf3bmincrk

                '*** Sforzi TAGLIANTI TOTALI SEZ NON CRAKED ***
                tauCf1 = IIf(Coord <= 4, SezF1.Comb(idcomb).Tau(Coord), 0)
                tauCf2a = SezF2a.Comb(idcomb).Tau(Coord)
                tauCf2b = SezF2b.Comb(idcomb).Tau(Coord)
                tauCf2c = SezF2c.Comb(idcomb).Tau(Coord)
                tauCf3a = SezF3a.Comb(idcomb).Tau(Coord)
                tauCf3bmax = SezF3b.Comb(idcomb).Tau_max(Coord)
                tauCf3bmin = SezF3b.Comb(idcomb).Tau_min(Coord)

                '*** Tensioni TAGLIANTI TOTALI SEZ CRAKED ***
                tauCf2acrk = SezF2aCraked.Comb(idcomb).Tau(Coord)
                tauCf2bcrk = SezF2bCraked.Comb(idcomb).Tau(Coord)
                tauCf2ccrk = SezF2cCraked.Comb(idcomb).Tau(Coord)
                tauCf3acrk = SezF3aCraked.Comb(idcomb).Tau(Coord)
                tauCf3bmaxcrk = SezF3bCraked.Comb(idcomb).Tau_max(Coord)
                tauCf3bmincrk = SezF3bCraked.Comb(idcomb).Tau_min(Coord)

                ' Only the final phase keeps shear totals, as separate max and min sums; the
                ' intermediate phases get no shear total here.
                SezF3b.Comb(idcomb).TauTot_max(Coord) = tauCf1 + tauCf2a + tauCf2b + tauCf2c + tauCf3a + tauCf3bmax
                SezF3b.Comb(idcomb).TauTot_min(Coord) = tauCf1 + tauCf2a + tauCf2b + tauCf2c + tauCf3a + tauCf3bmin

                '*** Sforzi TAGLIANTI TOTALI SEZ CRAKED ***
                SezF3bCraked.Comb(idcomb).TauTot_max(Coord) = tauCf1 + tauCf2acrk + tauCf2bcrk + tauCf2ccrk + tauCf3acrk + tauCf3bmaxcrk
                SezF3bCraked.Comb(idcomb).TauTot_min(Coord) = tauCf1 + tauCf2acrk + tauCf2bcrk + tauCf2ccrk + tauCf3acrk + tauCf3bmincrk
            Next

            'Check if tension stadtion SIGMF3 for maximum condition is smaller than CRACHING resistance considering TENSION-STIFFENING effect
            For CoordFlg = 0 To 8
                ' The arguments are entries 8 and 5 of the max totals and do not depend on
                ' CoordFlg, so every point of a combination takes the same branch. This loop must
                ' run after the accumulation loop above, because it reads the totals that loop
                ' just wrote.
                If CheckCLSIsInCompression(SezF3b.Comb(idcomb).SigmaTot_max(8),
                                       SezF3b.Comb(idcomb).SigmaTot_max(5),
                                       ChkTopBottom,
                                       fcteff) Then
                    SezF3b.Comb(idcomb).SigmaTotF3_max(CoordFlg) = SezF3b.Comb(idcomb).SigmaTot_max(CoordFlg)
                    SezF3b.Comb(idcomb).TauTotF3_max(CoordFlg) = SezF3b.Comb(idcomb).TauTot_max(CoordFlg)
                    ' The flag is written only once per combination, on point 7, and it records
                    ' which branch was taken for the max side.
                    If CoordFlg = 7 Then SezF3b.Comb(idcomb).IsTensionStiffening_max = False
                Else
                    ' The cracked totals are copied into the uncracked final-phase object, so
                    ' later code reads one set of F3 arrays whichever section state was chosen.
                    SezF3b.Comb(idcomb).SigmaTotF3_max(CoordFlg) = SezF3bCraked.Comb(idcomb).SigmaTot_max(CoordFlg)
                    SezF3b.Comb(idcomb).TauTotF3_max(CoordFlg) = SezF3bCraked.Comb(idcomb).TauTot_max(CoordFlg)
                    If CoordFlg = 7 Then
                        SezF3b.Comb(idcomb).IsTensionStiffening_max = True
                        ' Example: DeltaSigmaSqrt 20 with ratioMinMax 1 adds 20 to point 7, while
                        ' ratioMinMax 0.5 would add 10. The ratio is the one computed for this
                        ' combination at the top of the loop.
                        SezF3b.Comb(idcomb).SigmaTotF3_max(CoordFlg) = SezF3b.Comb(idcomb).SigmaTotF3_max(CoordFlg) + DeltaSigmaSqrt * ratioMinMax
                    End If
                End If


                ' The min side tests its own totals at entries 8 and 5, so it can pick a different
                ' section state from the max side within the same combination.
                If CheckCLSIsInCompression(SezF3b.Comb(idcomb).SigmaTot_min(8),
                                       SezF3b.Comb(idcomb).SigmaTot_min(5),
                                       ChkTopBottom,
                                       fcteff) Then
                    SezF3b.Comb(idcomb).SigmaTotF3_min(CoordFlg) = SezF3b.Comb(idcomb).SigmaTot_min(CoordFlg)
                    SezF3b.Comb(idcomb).TauTotF3_min(CoordFlg) = SezF3b.Comb(idcomb).TauTot_min(CoordFlg)
                    If CoordFlg = 7 Then SezF3b.Comb(idcomb).IsTensionStiffening_min = False
                Else
                    SezF3b.Comb(idcomb).SigmaTotF3_min(CoordFlg) = SezF3bCraked.Comb(idcomb).SigmaTot_min(CoordFlg)
                    SezF3b.Comb(idcomb).TauTotF3_min(CoordFlg) = SezF3bCraked.Comb(idcomb).TauTot_min(CoordFlg)
                    If CoordFlg = 7 Then
                        SezF3b.Comb(idcomb).IsTensionStiffening_min = True
                        ' The min side scales by ratioMaxMin, the complement of the ratio used on
                        ' the max side. Example: McEdmax 200 and McEdmin 50 add 0.25 ×
                        ' DeltaSigmaSqrt here but the full DeltaSigmaSqrt on the max side.
                        SezF3b.Comb(idcomb).SigmaTotF3_min(CoordFlg) = SezF3b.Comb(idcomb).SigmaTotF3_min(CoordFlg) + DeltaSigmaSqrt * ratioMaxMin
                    End If
                End If
            Next
            'End check

            'Correzione EC4
            For CoordCalc = 0 To 8
                ' The range is an absolute difference, so the order of max and min does not
                ' matter. Example: 120 and -30 give 150.
                SezF3b.Comb(idcomb).DeltaSigmaTotF3(CoordCalc) = Abs(SezF3b.Comb(idcomb).SigmaTotF3_max(CoordCalc) - SezF3b.Comb(idcomb).SigmaTotF3_min(CoordCalc))
                SezF3b.Comb(idcomb).DeltaTauTotF3(CoordCalc) = Abs(SezF3b.Comb(idcomb).TauTotF3_max(CoordCalc) - SezF3b.Comb(idcomb).TauTotF3_min(CoordCalc))
                ' DeltaTau uses the totals from before selection, so it ignores the cracked or
                ' uncracked choice, unlike DeltaTauTotF3.
                SezF3b.Comb(idcomb).DeltaTau(CoordCalc) = Abs(SezF3b.Comb(idcomb).TauTot_max(CoordCalc) - SezF3b.Comb(idcomb).TauTot_min(CoordCalc))
            Next

        Next

    End Sub
    ''' <summary>
    ''' Does the same work as the routine above, but for one combination given by idcomb and using
    ''' the Eff arrays. It writes Eff totals, Eff ranges and the Eff tension-stiffening flags, and
    ''' leaves the plain arrays untouched. idcomb must be a valid index in every Comb collection
    ''' passed.
    ''' </summary>
    Public Sub CalcolaTensioniElasticheTotaliFaticaEfficaci(SezF1 As CSezioneFase, SezF2a As CSezioneFase, SezF2b As CSezioneFase, SezF2c As CSezioneFase, SezF3a As CSezioneFase, SezF3b As CSezioneFase, SezF2aCraked As CSezioneFase, SezF2bCraked As CSezioneFase, SezF2cCraked As CSezioneFase, SezF3aCraked As CSezioneFase, SezF3bCraked As CSezioneFase, idcomb As Integer, cls As CCls, AccCarp As CAcciaioCarpenteria, AccOrd As CAcciaioOrdinario)
        Dim ratioMinMax As Double
        Dim ratioMaxMin As Double
        Dim sigmaCf1 As Double
        Dim sigmaCf2a As Double
        Dim sigmaCf2b As Double
        Dim sigmaCf2c As Double
        Dim sigmaCf3a As Double
        Dim sigmaCf3bmax As Double
        Dim sigmaCf3bmin As Double
        Dim sigmaCf2acrk As Double
        Dim sigmaCf2bcrk As Double
        Dim sigmaCf2ccrk As Double
        Dim sigmaCf3acrk As Double
        Dim sigmaCf3bmaxcrk As Double
        Dim sigmaCf3bmincrk As Double

        Dim tauCf1 As Double
        Dim tauCf2a As Double
        Dim tauCf2b As Double
        Dim tauCf2c As Double
        Dim tauCf3a As Double
        Dim tauCf3bmax As Double
        Dim tauCf3bmin As Double
        Dim tauCf2acrk As Double
        Dim tauCf2bcrk As Double
        Dim tauCf2ccrk As Double
        Dim tauCf3acrk As Double
        Dim tauCf3bmaxcrk As Double
        Dim tauCf3bmincrk As Double

        Dim McEdmin As Double
        Dim McEdmax As Double
        Dim MF2CAR As Double
        Dim ChkTopBottom As Boolean
        Dim fcteff As Double

        ChkTopBottom = cls.ChkTopBottom
        fcteff = cls.fcteff

        Dim DeltaSigmaSqrt As Double

        ' This is the same DeltaSigmaSf_Fat value the plain routine uses, so both variants add the
        ' same base term at point 7.
        DeltaSigmaSqrt = SezF3b.DeltaSigmaSf_Fat

        ' Only the moments are shared with the plain routine; the ratio below and McEdmin/McEdmax
        ' are recomputed and overwritten for this idcomb.
        MF2CAR = SezF2a.Comb(idcomb).M + SezF2b.Comb(idcomb).M + SezF2c.Comb(idcomb).M + SezF3a.Comb(idcomb).M

        McEdmin = MF2CAR + SezF3b.Comb(idcomb).M_min
        SezF3b.Comb(idcomb).McEdmin = McEdmin

        McEdmax = MF2CAR + SezF3b.Comb(idcomb).M_max
        SezF3b.Comb(idcomb).McEdmax = McEdmax

        ' Same rule as the plain routine: the larger extreme sets the other ratio to 1, a zero
        ' divisor gives 0, and negative quotients are clamped to 0.
        If McEdmax > McEdmin Then
            ratioMinMax = 1
            If McEdmax <> 0 Then
                ratioMaxMin = (McEdmin / McEdmax)
            Else
                ratioMaxMin = 0
            End If
            If ratioMaxMin < 0 Then ratioMaxMin = 0
            SezF3b.Comb(idcomb).McEdminMcEdmaxRatio = ratioMaxMin
        Else
            If McEdmin <> 0 Then
                ratioMinMax = (McEdmax / McEdmin)
            Else
                ratioMinMax = 0
            End If
            ratioMaxMin = 1
            If ratioMinMax < 0 Then ratioMinMax = 0
            SezF3b.Comb(idcomb).McEdminMcEdmaxRatio = ratioMinMax
        End If

        For Coord = 0 To 8
            ' Phase 1 again contributes only at points 0 to 4, and IIf still reads its SigmaEff
            ' entry at 5 to 8.
            sigmaCf1 = IIf(Coord <= 4, SezF1.Comb(idcomb).SigmaEff(Coord), 0)
            sigmaCf2a = SezF2a.Comb(idcomb).SigmaEff(Coord)
            sigmaCf2b = SezF2b.Comb(idcomb).SigmaEff(Coord)
            sigmaCf2c = SezF2c.Comb(idcomb).SigmaEff(Coord)
            sigmaCf3a = SezF3a.Comb(idcomb).SigmaEff(Coord)

            sigmaCf3bmax = SezF3b.Comb(idcomb).Sigma_maxEff(Coord)
            sigmaCf3bmin = SezF3b.Comb(idcomb).Sigma_minEff(Coord)

            '*** Tensioni normali SEZ CRAKED ***
            sigmaCf2acrk = SezF2aCraked.Comb(idcomb).SigmaEff(Coord)
            sigmaCf2bcrk = SezF2bCraked.Comb(idcomb).SigmaEff(Coord)
            sigmaCf2ccrk = SezF2cCraked.Comb(idcomb).SigmaEff(Coord)
            sigmaCf3acrk = SezF3aCraked.Comb(idcomb).SigmaEff(Coord)
            sigmaCf3bmaxcrk = SezF3bCraked.Comb(idcomb).Sigma_maxEff(Coord)
            sigmaCf3bmincrk = SezF3bCraked.Comb(idcomb).Sigma_minEff(Coord)

            '*** Sforzi normali TOTALI SEZ NON CRAKED ***
            SezF1.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1
            ' These are the cumulative Eff sums, built the same way as the plain totals. Example:
            ' SigmaEff values of 8 and 4 for phases 1 and 2a give an F2a total of 12.
            SezF2a.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2a
            SezF2b.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b
            SezF2c.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c
            SezF3a.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c + sigmaCf3a
            SezF3b.Comb(idcomb).SigmaEffTot_max(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c + sigmaCf3a + sigmaCf3bmax
            SezF3b.Comb(idcomb).SigmaEffTot_min(Coord) = sigmaCf1 + sigmaCf2a + sigmaCf2b + sigmaCf2c + sigmaCf3a + sigmaCf3bmin

            '*** Tensioni normali TOTALI SEZ CRAKED ***
            SezF2aCraked.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2acrk
            SezF2bCraked.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk
            SezF2cCraked.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk
            SezF3aCraked.Comb(idcomb).SigmaEffTot(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk + sigmaCf3acrk
            SezF3bCraked.Comb(idcomb).SigmaEffTot_max(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk + sigmaCf3acrk + sigmaCf3bmaxcrk
            SezF3bCraked.Comb(idcomb).SigmaEffTot_min(Coord) = sigmaCf1 + sigmaCf2acrk + sigmaCf2bcrk + sigmaCf2ccrk + sigmaCf3acrk + sigmaCf3bmincrk

            '*** Sforzi TAGLIANTI TOTALI SEZ NON CRAKED ***
            tauCf1 = IIf(Coord <= 4, SezF1.Comb(idcomb).TauEff(Coord), 0)
            tauCf2a = SezF2a.Comb(idcomb).TauEff(Coord)
            tauCf2b = SezF2b.Comb(idcomb).TauEff(Coord)
            tauCf2c = SezF2c.Comb(idcomb).TauEff(Coord)
            tauCf3a = SezF3a.Comb(idcomb).TauEff(Coord)
            tauCf3bmax = SezF3b.Comb(idcomb).Tau_maxEff(Coord)
            tauCf3bmin = SezF3b.Comb(idcomb).Tau_minEff(Coord)

            '*** Tensioni TAGLIANTI TOTALI SEZ CRAKED ***
            tauCf2acrk = SezF2aCraked.Comb(idcomb).TauEff(Coord)
            tauCf2bcrk = SezF2bCraked.Comb(idcomb).TauEff(Coord)
            tauCf2ccrk = SezF2cCraked.Comb(idcomb).TauEff(Coord)
            tauCf3acrk = SezF3aCraked.Comb(idcomb).TauEff(Coord)
            tauCf3bmaxcrk = SezF3bCraked.Comb(idcomb).Tau_maxEff(Coord)
            tauCf3bmincrk = SezF3bCraked.Comb(idcomb).Tau_minEff(Coord)

            SezF3b.Comb(idcomb).TauEffTot_max(Coord) = tauCf1 + tauCf2a + tauCf2b + tauCf2c + tauCf3a + tauCf3bmax
            SezF3b.Comb(idcomb).TauEffTot_min(Coord) = tauCf1 + tauCf2a + tauCf2b + tauCf2c + tauCf3a + tauCf3bmin

            '*** Sforzi TAGLIANTI TOTALI SEZ CRAKED ***
            SezF3bCraked.Comb(idcomb).TauEffTot_max(Coord) = tauCf1 + tauCf2acrk + tauCf2bcrk + tauCf2ccrk + tauCf3acrk + tauCf3bmaxcrk
            SezF3bCraked.Comb(idcomb).TauEffTot_min(Coord) = tauCf1 + tauCf2acrk + tauCf2bcrk + tauCf2ccrk + tauCf3acrk + tauCf3bmincrk
        Next


        'Check if tension stadtion SIGMF3 for maximum condition is smaller than CRACHING resistance considering TENSION-STIFFENING effect
        For CoordFlg = 0 To 8
            ' The decision uses entries 8 and 5 of the Eff max totals, so it can differ from the
            ' plain routine's choice for the same combination.
            If CheckCLSIsInCompression(SezF3b.Comb(idcomb).SigmaEffTot_max(8),
                                       SezF3b.Comb(idcomb).SigmaEffTot_max(5),
                                       ChkTopBottom,
                                       fcteff) Then
                SezF3b.Comb(idcomb).SigmaEffTotF3_max(CoordFlg) = SezF3b.Comb(idcomb).SigmaEffTot_max(CoordFlg)
                SezF3b.Comb(idcomb).TauEffTotF3_max(CoordFlg) = SezF3b.Comb(idcomb).TauEffTot_max(CoordFlg)
                If CoordFlg = 7 Then SezF3b.Comb(idcomb).IsTensionStiffening_maxEff = False
            Else
                SezF3b.Comb(idcomb).SigmaEffTotF3_max(CoordFlg) = SezF3bCraked.Comb(idcomb).SigmaEffTot_max(CoordFlg)
                SezF3b.Comb(idcomb).TauEffTotF3_max(CoordFlg) = SezF3bCraked.Comb(idcomb).TauEffTot_max(CoordFlg)
                If CoordFlg = 7 Then
                    SezF3b.Comb(idcomb).IsTensionStiffening_maxEff = True
                    ' Example: DeltaSigmaSqrt 20 with ratioMinMax 1 adds 20 to the Eff stress at
                    ' point 7.
                    SezF3b.Comb(idcomb).SigmaEffTotF3_max(CoordFlg) = SezF3b.Comb(idcomb).SigmaEffTotF3_max(CoordFlg) + DeltaSigmaSqrt * ratioMinMax
                End If
            End If

            If CheckCLSIsInCompression(SezF3b.Comb(idcomb).SigmaEffTot_min(8),
                                       SezF3b.Comb(idcomb).SigmaEffTot_min(5),
                                       ChkTopBottom,
                                       fcteff) Then
                SezF3b.Comb(idcomb).SigmaEffTotF3_min(CoordFlg) = SezF3b.Comb(idcomb).SigmaEffTot_min(CoordFlg)
                SezF3b.Comb(idcomb).TauEffTotF3_min(CoordFlg) = SezF3b.Comb(idcomb).TauEffTot_min(CoordFlg)
                If CoordFlg = 7 Then SezF3b.Comb(idcomb).IsTensionStiffening_minEff = False
            Else
                SezF3b.Comb(idcomb).SigmaEffTotF3_min(CoordFlg) = SezF3bCraked.Comb(idcomb).SigmaEffTot_min(CoordFlg)
                SezF3b.Comb(idcomb).TauEffTotF3_min(CoordFlg) = SezF3bCraked.Comb(idcomb).TauEffTot_min(CoordFlg)
                If CoordFlg = 7 Then
                    SezF3b.Comb(idcomb).IsTensionStiffening_minEff = True
                    ' The min side uses ratioMaxMin; for McEdmin 0 and McEdmax 100 that ratio is
                    ' 0, so nothing is added.
                    SezF3b.Comb(idcomb).SigmaEffTotF3_min(CoordFlg) = SezF3b.Comb(idcomb).SigmaEffTotF3_min(CoordFlg) + DeltaSigmaSqrt * ratioMaxMin
                End If
            End If
        Next
        'End check

        'Correzione EC4
        For CoordCalc = 0 To 8
            ' This is the Eff range for each point, taken from the selected totals.
            SezF3b.Comb(idcomb).DeltaSigmaEffTotF3(CoordCalc) = Abs(SezF3b.Comb(idcomb).SigmaEffTotF3_max(CoordCalc) - SezF3b.Comb(idcomb).SigmaEffTotF3_min(CoordCalc))
            SezF3b.Comb(idcomb).DeltaTauEffTotF3(CoordCalc) = Abs(SezF3b.Comb(idcomb).TauEffTotF3_max(CoordCalc) - SezF3b.Comb(idcomb).TauEffTotF3_min(CoordCalc))
            ' As in the plain routine, this range uses the Eff shear totals from before the
            ' cracked selection.
            SezF3b.Comb(idcomb).DeltaTauEff(CoordCalc) = Abs(SezF3b.Comb(idcomb).TauEffTot_max(CoordCalc) - SezF3b.Comb(idcomb).TauEffTot_min(CoordCalc))
        Next

    End Sub

#Region "Pannelli"

    ''' <summary>
    ''' Sets up the whole-web panel check, plus up to three subpanel checks depending on the section
    ''' geometry, in VrCmb. When IsCalcWebBreathing is True, it also fills per-panel web-breathing
    ''' coefficients and pass flags, then a combined flag and the value returned by Funzioni.Max
    ''' over the coefficients.
    ''' </summary>
    Public Sub Calc_Pannelli(Sez As CSezioneFase, VrCmb As CVerifiche, WebSigSup As Double, WebSigInf As Double, TauMedia As Double, IsCalcWebBreathing As Boolean)

        'Verifica CRITICO LOCALE
        'Verifica IMBOZZAMENTO PANNELLI
        'Verifica WEB-breathing EC4-EC3

        Dim Hwr As Double = Sez.hwr
        Dim Twr As Double = Sez.twr
        Dim Hwt As Double = Sez.hwt
        Dim Twt As Double = Sez.twt
        Dim H1 As Double = Sez.h1
        Dim H2 As Double = Sez.h2
        Dim H1r As Double = Sez.h1r
        Dim H2r As Double = Sez.h2r
        Dim psiSup As Double
        Dim psiInf As Double
        Dim Asup As Double = Sez.a
        Dim tsup As Double = Sez.tsup
        Dim tsupr As Double = Sez.tsupr

        'Verifiche Imbozzamento PANNELLO:
        Dim fyd As Double = Funzioni.Max(Sez.fyatf, Sez.fyaw, Sez.fyabf)

        ' The whole web panel gets the raw top and bottom stresses. fyd is whatever Funzioni.Max
        ' returns for the top-flange, web and bottom-flange yield strengths.
        psiSup = WebSigSup
        psiInf = WebSigInf
        VrCmb.WebPannel.Inizializza(Asup, Hwr, Twr, psiSup, psiInf, fyd, TauMedia)

        ' This case gives two subpanels, split at H1. It cannot be true together with the
        ' three-panel case below, because H2 < tsup < H1 rules out H2 > H1.
        If H1 > tsup And H2 < tsup Then
            psiSup = WebSigSup
            ' This is the stress at depth H1 - tsup below the web top, taken on a straight line
            ' from WebSigSup down to WebSigInf over Hwt. Example: 100 and -50 with Hwt 1000 at
            ' depth 380 give 100 - 150 × 0.38 = 43.
            psiInf = (WebSigSup - WebSigInf) * (Hwt - (H1 - tsup)) / Hwt + WebSigInf

            ' The subpanel heights use the r-suffixed dimensions, while the stress interpolation
            ' uses H1, tsup and Hwt. The two heights here add up to Hwr.
            VrCmb.SubPannel1.Inizializza(Asup, H1r - tsupr, Twr, psiSup, psiInf, fyd, TauMedia)

            ' The lower edge stress of one subpanel becomes the upper edge stress of the next, so
            ' neighbouring panels share their boundary value.
            psiSup = psiInf
            psiInf = WebSigInf

            VrCmb.SubPannel2.Inizializza(Asup, Hwr - (H1r - tsupr), Twr, psiSup, psiInf, fyd, TauMedia)
        End If


        ' This case gives three subpanels, split at H1 and H2. If neither condition holds, only
        ' WebPannel is initialized in this routine.
        If (H1 > tsup And H2 > H1) Then
            psiSup = WebSigSup
            psiInf = (WebSigSup - WebSigInf) * (Hwt - (H1 - tsup)) / Hwt + WebSigInf

            VrCmb.SubPannel1.Inizializza(Asup, H1r - tsupr, Twr, psiSup, psiInf, fyd, TauMedia)

            psiSup = psiInf
            ' This uses the same straight-line rule at depth H2 - tsup, written as a negated
            ' difference. Example: 100 and -50 with Hwt 1000 at depth 680 give 100 - 102 = -2.
            psiInf = -((WebSigSup - WebSigInf) * (H2 - tsup) / Hwt - WebSigSup)

            VrCmb.SubPannel2.Inizializza(Asup, H2r - H1r, Twr, psiSup, psiInf, fyd, TauMedia)

            psiSup = psiInf
            psiInf = WebSigInf

            ' The three heights, (H1r - tsupr), (H2r - H1r) and the remainder, add up to Hwr.
            VrCmb.SubPannel3.Inizializza(Asup, Hwr - (H2r - tsupr), Twr, psiSup, psiInf, fyd, TauMedia)
        End If


        If IsCalcWebBreathing Then
            'Calcola EC4-EC3
            VrCmb.WebPannel.WebBreathingCoeff = Sqrt(((VrCmb.WebPannel.SigmaEd / VrCmb.SigmaCr) ^ 2 + (1.1 * VrCmb.WebPannel.TauEd / (VrCmb.Ktau * VrCmb.WebPannel.Sigmacr0E)) ^ 2))
            VrCmb.WebPannel.WebBreathingCheck = IIf(VrCmb.WebPannel.WebBreathingCoeff <= 1.1, True, False)

            ' The panel count comes from Sez.NPanel, not from the geometry tests above, so
            ' subpanels are read here whether or not this routine initialized them.
            Select Case Sez.NPanel
                Case 2
                    VrCmb.SubPannel1.WebBreathingCoeff = Sqrt(((VrCmb.SubPannel1.SigmaEd / (VrCmb.SubPannel1.Ksigma * VrCmb.SubPannel1.Sigmacr0E)) ^ 2 + (1.1 * VrCmb.SubPannel1.TauEd / (VrCmb.SubPannel1.Ktau * VrCmb.SubPannel1.Sigmacr0E)) ^ 2))
                    VrCmb.SubPannel1.WebBreathingCheck = IIf(VrCmb.SubPannel1.WebBreathingCoeff <= 1.1, True, False)

                    VrCmb.SubPannel2.WebBreathingCoeff = Sqrt(((VrCmb.SubPannel2.SigmaEd / (VrCmb.SubPannel2.Ksigma * VrCmb.SubPannel2.Sigmacr0E)) ^ 2 + (1.1 * VrCmb.SubPannel2.TauEd / (VrCmb.SubPannel2.Ktau * VrCmb.SubPannel2.Sigmacr0E)) ^ 2))
                    VrCmb.SubPannel2.WebBreathingCheck = IIf(VrCmb.SubPannel2.WebBreathingCoeff <= 1.1, True, False)

                Case 3
                    VrCmb.SubPannel1.WebBreathingCoeff = Sqrt(((VrCmb.SubPannel1.SigmaEd / (VrCmb.SubPannel1.Ksigma * VrCmb.SubPannel1.Sigmacr0E)) ^ 2 + (1.1 * VrCmb.SubPannel1.TauEd / (VrCmb.SubPannel1.Ktau * VrCmb.SubPannel1.Sigmacr0E)) ^ 2))
                    VrCmb.SubPannel1.WebBreathingCheck = IIf(VrCmb.SubPannel1.WebBreathingCoeff <= 1.1, True, False)

                    VrCmb.SubPannel2.WebBreathingCoeff = Sqrt(((VrCmb.SubPannel2.SigmaEd / (VrCmb.SubPannel2.Ksigma * VrCmb.SubPannel2.Sigmacr0E)) ^ 2 + (1.1 * VrCmb.SubPannel2.TauEd / (VrCmb.SubPannel2.Ktau * VrCmb.SubPannel2.Sigmacr0E)) ^ 2))
                    VrCmb.SubPannel2.WebBreathingCheck = IIf(VrCmb.SubPannel2.WebBreathingCoeff <= 1.1, True, False)

                    VrCmb.SubPannel3.WebBreathingCoeff = Sqrt(((VrCmb.SubPannel3.SigmaEd / (VrCmb.SubPannel3.Ksigma * VrCmb.SubPannel3.Sigmacr0E)) ^ 2 + (1.1 * VrCmb.SubPannel3.TauEd / (VrCmb.SubPannel3.Ktau * VrCmb.SubPannel3.Sigmacr0E)) ^ 2))
                    VrCmb.SubPannel3.WebBreathingCheck = IIf(VrCmb.SubPannel3.WebBreathingCoeff <= 1.1, True, False)

            End Select
            Dim WebBreathingCheck As Boolean
            ' This array starts empty. If NPanel is not 1, 2 or 3, it stays empty and
            ' WebBreathingCheck keeps its default value of False.
            Dim DimVrWebBreathingCoeff() As Double = {}

            If Sez.NPanel = 1 Then
                WebBreathingCheck = VrCmb.WebPannel.WebBreathingCheck
                ReDim Preserve DimVrWebBreathingCoeff(0)
                DimVrWebBreathingCoeff(0) = VrCmb.WebPannel.WebBreathingCoeff
            End If

            If Sez.NPanel = 2 Then
                ' The combined check passes only when the whole panel and every subpanel pass.
                WebBreathingCheck = IIf(VrCmb.WebPannel.WebBreathingCheck And VrCmb.SubPannel1.WebBreathingCheck And VrCmb.SubPannel2.WebBreathingCheck, True, False)
                ' ReDim with an upper bound of 2 gives three slots: the whole panel plus two
                ' subpanels.
                ReDim Preserve DimVrWebBreathingCoeff(2)
                DimVrWebBreathingCoeff(0) = VrCmb.WebPannel.WebBreathingCoeff
                DimVrWebBreathingCoeff(1) = VrCmb.SubPannel1.WebBreathingCoeff
                DimVrWebBreathingCoeff(2) = VrCmb.SubPannel2.WebBreathingCoeff
            End If

            If Sez.NPanel = 3 Then
                WebBreathingCheck = IIf(VrCmb.WebPannel.WebBreathingCheck And VrCmb.SubPannel1.WebBreathingCheck And VrCmb.SubPannel2.WebBreathingCheck And VrCmb.SubPannel3.WebBreathingCheck, True, False)
                ReDim Preserve DimVrWebBreathingCoeff(3)
                DimVrWebBreathingCoeff(0) = VrCmb.WebPannel.WebBreathingCoeff
                DimVrWebBreathingCoeff(1) = VrCmb.SubPannel1.WebBreathingCoeff
                DimVrWebBreathingCoeff(2) = VrCmb.SubPannel2.WebBreathingCoeff
                DimVrWebBreathingCoeff(3) = VrCmb.SubPannel3.WebBreathingCoeff
            End If

            VrCmb.WebBreathingCheck = WebBreathingCheck
            ' The reported coefficient is Funzioni.Max applied to every coefficient collected for
            ' this panel count.
            VrCmb.WebBreathingCoeff = Funzioni.Max(DimVrWebBreathingCoeff)
        End If
    End Sub

#End Region

End Module
