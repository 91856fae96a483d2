' Writes the fatigue sections of an RTF report: one routine builds a general-data table of fatigue
' coefficients and parameters, the other writes one check table for a given combination. Each
' routine fills a two-dimensional string array row by row, then builds font, border and alignment
' arrays and a column-width array with the same row count, and passes them all to
' RTFUtils.insertTable after a heading written with RTFUtils.writeLine. Label texts come from the
' resource manager in the culture passed in. Values are read from the CSezioneFase,
' CAcciaioCarpenteria, CAccPioli and CAcciaioOrdinario objects the caller supplies.
Imports System.Globalization
Imports System.IO
Imports System.Math
Imports Lorvilor.Utils.RTF

Partial Module MainRtfReport

  '= FATICA =================================================================

  Sub FatigueGeneralData(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal SezF3b As CSezioneFase, ByVal AccCarp As CAcciaioCarpenteria, ByVal AccPioli As CAccPioli, ByVal AccOrd As CAcciaioOrdinario, _
                         Optional ByVal IsSteel As Boolean = False, Optional ByVal IsStuds As Boolean = False, Optional ByVal IsBars As Boolean = False)

    ' Labels are looked up by key in resCult. If a key is missing, GetString returns Nothing, and
    ' VB concatenation then treats that label as an empty string.
    Dim strLambdaTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_13", resCult)
    Dim strGammaFTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_14", resCult)
    Dim strGammaMTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_15", resCult)
    Dim strDMaxTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_16", resCult)
    Dim strLaGainTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_17", resCult)
    Dim strPa As String = My.Resources.ResourceManager.GetString("RtfFatigue_18", resCult)
    Dim strct As String = My.Resources.ResourceManager.GetString("RtfFatigue_19", resCult)
    Dim strTldTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_20", resCult)
    Dim strTrafficTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_21", resCult)
    Dim strDistributionTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_22", resCult)
    Dim strSelectionTable As String = My.Resources.ResourceManager.GetString("RtfFatigue_23", resCult)
    Dim strLambdaMSd As String = My.Resources.ResourceManager.GetString("RtfFatigue_24", resCult)
    Dim strLambdaQSd As String = My.Resources.ResourceManager.GetString("RtfFatigue_25", resCult)
    Dim strMidspan As String = My.Resources.ResourceManager.GetString("RtfFatigue_26", resCult)
    Dim strGeneralDataTitle As String = My.Resources.ResourceManager.GetString("RtfFatigue_27", resCult)
    Dim strFormString1 As String = My.Resources.ResourceManager.GetString("RtfFatigue_28", resCult)
    Dim strFormString2 As String = My.Resources.ResourceManager.GetString("RtfFatigue_29", resCult)
    Dim strFormString3 As String = My.Resources.ResourceManager.GetString("RtfFatigue_30", resCult)
    Dim strBarResMaxSigma As String = My.Resources.ResourceManager.GetString("RtfFatigue_33", resCult)

    'GENERAL DATA


    Dim RowN As Integer = 0
    ' The row count depends on the flags: 16 rows if IsSteel or IsStuds, 3 more for IsStuds, and 3
    ' more for IsBars. For example, IsStuds with IsBars gives 16+3+3 = 22 rows.
    If IsSteel Or IsStuds Then RowN += 16
    If IsStuds Then RowN += 3
    If IsBars Then RowN += 3

    Dim ColN As Integer = 3
    ' Column 0 holds the parameter text, column 1 the symbol and column 2 the value. The array
    ' bounds are inclusive, so the sizes are reduced by one.
    Dim StrTable(RowN - 1, ColN - 1) As String
    ' RowId tracks the first free row, so the bar block can move. It lands at 0 with bars alone,
    ' at 16 with steel only, or at 19 when IsStuds is set.
    Dim RowId As Integer = 0
    If IsSteel Or IsStuds Then
      StrTable(0, 0) = strLambdaTable & strFormString1
      StrTable(1, 0) = ""
      StrTable(2, 0) = strGammaFTable & strFormString1
      StrTable(3, 0) = strGammaMTable & strFormString1
      StrTable(4, 0) = strDMaxTable & Lambda1()
      StrTable(5, 0) = ""
      StrTable(6, 0) = ""
      ' With IsStuds, rows 7 and 13 name the LambdaV2 and LambdaV3 symbols next to Lambda2 and
      ' Lambda3.
      If IsStuds Then
        StrTable(7, 0) = strDMaxTable & Lambda2() & ", " & LambdaV2()
      Else
        StrTable(7, 0) = strDMaxTable & Lambda2()
      End If
      StrTable(8, 0) = ""
      StrTable(9, 0) = ""
      StrTable(10, 0) = ""
      StrTable(11, 0) = ""
      StrTable(12, 0) = ""
      If IsStuds Then
        StrTable(13, 0) = strDMaxTable & Lambda3() & ", " & LambdaV3()
      Else
        StrTable(13, 0) = strDMaxTable & Lambda3()
      End If
      StrTable(14, 0) = strDMaxTable & GammaMf() & strFormString1
      StrTable(15, 0) = ""
      RowId += 16
    End If

    ' Rows 16 to 18 can use fixed indices because IsStuds always adds the first 16 rows as well.
    If IsStuds Then
      StrTable(16, 0) = strFormString3 & strFormString2
      StrTable(17, 0) = strLambdaTable & strFormString2
      StrTable(18, 0) = ""
      RowId += 3
    End If

    If IsBars Then
      StrTable(RowId, 0) = strFormString3 & strBarResMaxSigma
      StrTable(RowId + 1, 0) = strLambdaTable & strBarResMaxSigma
      StrTable(RowId + 2, 0) = ""
    End If

    If IsSteel Or IsStuds Then
      StrTable(0, 1) = GammaFf()
      StrTable(1, 1) = GammaMf()
      StrTable(2, 1) = LambdaProduct()
      StrTable(3, 1) = LambdaProduct()
      StrTable(4, 1) = strLaGainTable
      StrTable(5, 1) = strPa
      StrTable(6, 1) = strct
      StrTable(7, 1) = Q0()
      StrTable(8, 1) = N0()
      StrTable(9, 1) = Nobs()

      ' IIf is an ordinary function, so Qmlv() is called even when IsStuds is False. Only the
      ' appended text depends on the flag.
      StrTable(10, 1) = Qml() & IIf(IsStuds, " ," & Qmlv(), "")
      StrTable(11, 1) = strTldTable
      StrTable(12, 1) = strTrafficTable
      StrTable(13, 1) = strDistributionTable
      StrTable(14, 1) = strSelectionTable
      StrTable(15, 1) = strLambdaMSd
    End If


    If IsStuds Then
      StrTable(16, 1) = LambdaVProduct()
      StrTable(17, 1) = GammaFf()
      StrTable(18, 1) = GammaMf()
    End If

    If IsBars Then
      StrTable(RowId, 1) = LambdaSProduct()
      StrTable(RowId + 1, 1) = GammaFf()
      StrTable(RowId + 2, 1) = GammaMf()
    End If

    ' Everything from here to the table fill runs whatever the flags are. So SezF3b, AccCarp,
    ' AccPioli and AccOrd must all be non-null even when their rows are not printed.
    Dim F3b As CSezioneFase = SezF3b
    Dim AccS As CAcciaioCarpenteria = AccCarp
    Dim l1Mom As Double = F3b.LambdaMax
    ' The moment factor is the product of the section's Lambda1Mom and the steel's Lambda2,
    ' Lambda3 and Lambda4.
    Dim sectCoeffMom As Double = F3b.Lambda1Mom * AccS.Lambda2 * AccS.Lambda3 * AccS.Lambda4

    Dim StrCoeffMom As String = Math.Round(F3b.Lambda1Mom, 3) & " x " & Math.Round(AccS.Lambda2, 3) & " x " & Math.Round(AccS.Lambda3, 3) & " x " & Math.Round(AccS.Lambda4, 3) & " = " & Math.Round(sectCoeffMom, 3)
    ' Only the displayed text compares the product with LambdaMax; sectCoeffMom itself is never
    ' capped. For example, 1.2 x 1.0 x 1.1 x 1.0 = 1.32 against a LambdaMax of 1.4 prints "=
    ' 1.32<1.4". A product of 1.5 would print ">1.4=>1.4". The text then ends with the label
    ' chosen by IsMidspanxLambda1.
    StrCoeffMom &= IIf(sectCoeffMom > l1Mom, ">" & l1Mom & "=>" & l1Mom, "<" & l1Mom) & IIf(F3b.IsMidspanxLambda1, strLambdaQSd, strMidspan)

    Dim sectCoeffShear As Double = F3b.Lambda1Shear * AccS.Lambda2 * AccS.Lambda3 * AccS.Lambda4

    Dim StrCoeffShear As String = Math.Round(F3b.Lambda1Shear, 3) & " x " & Math.Round(AccS.Lambda2, 3) & " x " & Math.Round(AccS.Lambda3, 3) & " x " & Math.Round(AccS.Lambda4, 3) & " = " & Math.Round(sectCoeffShear, 3)
    ' The shear product is shown without any comparison against LambdaMax.
    StrCoeffShear &= IIf(F3b.IsMidspanxLambda1, strLambdaQSd, strMidspan)


    'Pioli's coefficient
    Dim Pio As CAccPioli = AccPioli
    ' This product of the four LambdaV factors appears only in the IsStuds block.
    Dim l2Pioli As Double = Pio.LambdaV1 * Pio.LambdaV2 * Pio.LambdaV3 * Pio.LambdaV4


    Dim StrPl2Pioli As String = Math.Round(Pio.LambdaV1, 3) & " x " & Math.Round(Pio.LambdaV2, 3) & " x " & Math.Round(Pio.LambdaV3, 3) & " x " & Math.Round(Pio.LambdaV4, 3) & " = " & Math.Round(l2Pioli, 3)

    'Pioli's distribution
    Dim StrTraffic As String = ""

    ' Ids outside 1 to 5 leave the traffic text empty.
    Select Case AccPioli.IdCategoriaTraffico
      Case 1
        StrTraffic = "Roads and motorways with 2 or more lanes per direction with high flow rates of lorries"
      Case 2
        StrTraffic = "Roads and motorways with medium flow rates of lorries"
      Case 3
        StrTraffic = "Main roads with low flow rates of lorries"
      Case 4
        StrTraffic = "Local roads with low flow rates of lorries"
      Case 5
        StrTraffic = "User input"
    End Select

    Dim StrDistributionTraffic As String = ""

    Select Case AccPioli.IdDistribuzioneTraffico
      Case 1
        StrDistributionTraffic = "Long distance"
      Case 2
        StrDistributionTraffic = "Medium distance"
      Case 3
        StrDistributionTraffic = "Local traffic"
      Case 4
        StrDistributionTraffic = "User"

    End Select
    ' PercQ must hold at least five entries, read as fractions. For example, 0.2 prints as "20%
    ' Q1". Each value is rounded to one decimal after scaling by 100.
    StrDistributionTraffic &= " (" & Math.Round(AccPioli.PercQ(0) * 100, 1) & "% Q1, " & Math.Round(AccPioli.PercQ(1) * 100, 1) & "% Q2, " & Math.Round(AccPioli.PercQ(2) * 100, 1) & "% Q3, " & Math.Round(AccPioli.PercQ(3) * 100, 1) & "% Q4, " & Math.Round(AccPioli.PercQ(4) * 100, 1) & "% Q5)"

    'Carpenteria's material for detail
    Dim StrMatCarp As String = ""
    Dim StrLoadPathCarp As String = ""

    ' A single IdGammaMf value sets both texts. The first of the pair fills row 14 and the second
    ' fills row 15. Ids outside 1 to 4 leave both rows empty.
    Select Case AccCarp.IdGammaMf
      Case 1
        StrMatCarp = "Damage tolerant"
        StrLoadPathCarp = "Low consequence"
      Case 2
        StrMatCarp = "Damage tolerant"
        StrLoadPathCarp = "High consequence"
      Case 3
        StrMatCarp = "Safe life"
        StrLoadPathCarp = "Low consequence"
      Case 4
        StrMatCarp = "Safe life"
        StrLoadPathCarp = "High consequence"
    End Select

    'Lambdas for rebars
    Dim AccOr As CAcciaioOrdinario = AccOrd
    Dim Lambda1S As Double = F3b.LambdaS1
    ' Unlike the steel products, the bar factor has FiFat as a fifth multiplier.
    Dim sectCoeffS As Double = Lambda1S * AccOr.Lambda2 * AccOr.Lambda3 * AccOr.Lambda4 * AccOr.FiFat

    Dim StrSectCoeffS As String = Math.Round(F3b.LambdaS1, 3) & " x " & Math.Round(AccOr.Lambda2, 3) & " x " & Math.Round(AccOr.Lambda3, 3) & " x " & Math.Round(AccOr.Lambda4, 3) & " x " & Math.Round(AccOr.FiFat, 3) & " = " & Math.Round(sectCoeffS, 3)


    'Insert table
    If IsSteel Or IsStuds Then
      ' Numbers assigned to the string array are converted implicitly. Those conversions use the
      ' thread's current culture, not resCult.
      StrTable(0, 2) = Math.Round(AccCarp.gammaFf, 2)
      StrTable(1, 2) = Math.Round(AccCarp.gammaMf, 2)
      StrTable(2, 2) = StrCoeffMom
      StrTable(3, 2) = StrCoeffShear
      StrTable(4, 2) = IIf(F3b.IsMidspanxLambda1, strLambdaQSd, strMidspan)
      StrTable(5, 2) = F3b.LuceLambda1Mom
      StrTable(6, 2) = F3b.LuceLambda1Shear

      ' Q0 is divided by 1000 without rounding, while Qml and Qmlv in row 10 are rounded to two
      ' decimals after the same scaling.
      StrTable(7, 2) = AccPioli.Q0 / 1000
      StrTable(8, 2) = AccPioli.N0
      StrTable(9, 2) = AccPioli.Nobs

      StrTable(10, 2) = Math.Round(AccPioli.Qml / 1000, 2) & IIf(IsStuds, " ," & Math.Round(AccPioli.Qmlv / 1000, 2), "")
      StrTable(11, 2) = StrTraffic
      StrTable(12, 2) = StrDistributionTraffic
      StrTable(13, 2) = AccPioli.tLd
      StrTable(14, 2) = StrMatCarp
      StrTable(15, 2) = StrLoadPathCarp
    End If
    If IsStuds Then
      StrTable(16, 2) = StrPl2Pioli
      StrTable(17, 2) = Math.Round(AccPioli.gammaFf, 2)
      StrTable(18, 2) = Math.Round(AccPioli.gammaMFs, 2)
    End If


    If IsBars Then
      StrTable(RowId, 2) = StrSectCoeffS
      StrTable(RowId + 1, 2) = Math.Round(AccOrd.gammaFf, 2)
      StrTable(RowId + 2, 2) = Math.Round(AccOrd.gammaMf, 2)
    End If

    Dim FontStyle(RowN - 1, ColN - 1) As String
    Dim BorderStyle(RowN - 1, ColN - 1) As String
    Dim VertAlign(RowN - 1, ColN - 1) As String
    Dim i, j As Integer

    For i = 0 To RowN - 1
      For j = 0 To ColN - 1
        ' The font spec is built as name;size*10;flags. Every cell starts with the same body font
        ' and a full TBLR border.
        FontStyle(i, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";NoStrikeout;NoUnderline"
        BorderStyle(i, j) = "TBLR"
        VertAlign(i, j) = ""
      Next
    Next i

    ' Each row gets ColN+1 entries (3, 1, 1, 2). These go to insertTable together with the 100 and
    ' "LEFT" arguments.
    Dim ColWidthsPerc(RowN - 1, ColN) As Object
    For i = 0 To RowN - 1
      ColWidthsPerc(i, 0) = 3
      ColWidthsPerc(i, 1) = 1
      ColWidthsPerc(i, 2) = 1
      ColWidthsPerc(i, 3) = 2

    Next i

    RTFUtils.writeLine(RTF, strGeneralDataTitle, True, False, False, False, "", True, True)
    ' When all three flags are False, RowN is 0 and an empty table is passed.
    RTFUtils.insertTable(RTF, StrTable, ColWidthsPerc, FontStyle, BorderStyle, VertAlign, 100, "LEFT", 0)

  End Sub


  Sub FatigueStuds(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF3b As CSezioneFase, ByVal AccCarp As CAcciaioCarpenteria, ByVal AccPioli As CAccPioli)

    'VERIFICHE IN PRODUZIONE
    '----------------------------------------------------------------------
    Dim RowN As Integer = 4
    Dim ColN As Integer = 2
    Dim StrTable(RowN - 1, ColN - 1) As String
    ' Both header formulas use the GammaFf() symbol. The numeric checks below still read gammaFf
    ' from two different objects.
    Dim strPioli As String = GammaFf() & DeltaTauE2() & "/(" & DeltaTauC() & "/" & GammaMfs() & ")"
    Dim strLead As String = GammaFf() & DeltaSigE2() & "/(" & DeltaSigC() & "/" & GammaMf() & ")"
    StrTable(0, 0) = strPioli & " <=1"
    StrTable(1, 0) = strLead & " <=1"
    StrTable(2, 0) = strPioli & "+" & strLead & " <=1.3"

    Dim l2 As Double = SezF3b.Lambda1Mom
    Dim l3 As Double = AccCarp.Lambda2
    Dim l4 As Double = AccCarp.Lambda3
    Dim l5 As Double = AccCarp.Lambda4
    Dim l6 As Double = AccPioli.LambdaV1
    Dim l7 As Double = AccPioli.LambdaV2
    Dim l8 As Double = AccPioli.LambdaV3
    Dim l9 As Double = AccPioli.LambdaV4

    ' The stress ranges are read from the verification results at idComb, and the resistances from
    ' the CAccPioli settings.
    Dim DSigE As Double = SezF3b.VerComb(idComb).DSigmaE_pioli
    Dim DTauE As Double = SezF3b.VerComb(idComb).DTauE_pioli
    Dim DSigC As Double = AccPioli.DeltaSigmaC
    Dim DTauC As Double = AccPioli.DeltaTauC

    Dim sigTf3Max As Double = SezF3b.Comb(idComb).SigmaTotF3_max(SigTf3.Studs)
    Dim sigTf3Min As Double = SezF3b.Comb(idComb).SigmaTotF3_min(SigTf3.Studs)
    ' SigAbs is the larger of the maximum and minimum SigmaTotF3 values for studs. Its sign
    ' decides whether the combined check applies.
    Dim SigAbs As Double = IIf(sigTf3Max > sigTf3Min, sigTf3Max, sigTf3Min)

    Dim GamFf As Double = AccPioli.gammaFf
    Dim GamFfS As Double = AccCarp.gammaFf
    Dim GamMfs As Double = AccPioli.gammaMFs
    Dim GamMfp As Double = AccCarp.gammaMf

    Dim PiuCombinato As Boolean = False

    If SigAbs > 0 Then 'C'è tensione di trazione
      ' With SigAbs above zero, all three conditions must hold: the CAccPioli ratio within its
      ' resistance, the CAcciaioCarpenteria ratio within its resistance, and their sum strictly
      ' below 1.3. For example, GamFfS=1.0, DSigE=70, DSigC=80 and GamMfp=1.15 gives 70 > 69.57,
      ' so row 3 gets the RtfSectionStress_29 text.
      If GamFf * DTauE <= DTauC / GamMfs And GamFfS * DSigE <= DSigC / GamMfp And GamFfS * DSigE / (DSigC / GamMfp) + GamFf * DTauE / (DTauC / GamMfs) < 1.3 Then
        StrTable(3, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_28", resCult)
      Else
        StrTable(3, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_29", resCult)
      End If
      PiuCombinato = True
    Else
      ' With no positive SigAbs, only the CAccPioli ratio decides the outcome text.
      If GamFf * DTauE <= DTauC / GamMfs Then
        StrTable(3, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_28", resCult)
      Else
        StrTable(3, 0) = My.Resources.ResourceManager.GetString("RtfSectionStress_29", resCult)
      End If
      PiuCombinato = False
    End If

    ' The printed results come from the stored CoefSicFatica values, not from the ratios just
    ' recomputed.
    Dim strPioliVal As String = Math.Round(GamFf, 2) & "*" & Math.Round(DTauE, 2) & "/(" & Math.Round(DTauC, 2) & "/" & Math.Round(GamMfs, 2) & ") =" & Math.Round(SezF3b.VerComb(idComb).CoefSicFatica1, 3)
    Dim strLeadVal As String = Math.Round(GamFfS, 2) & "*" & Math.Round(DSigE, 2) & "/(" & Math.Round(DSigC, 2) & "/" & Math.Round(GamMfp, 2) & ") =" & Math.Round(SezF3b.VerComb(idComb).CoefSicFatica2, 3)


    StrTable(0, 1) = "=" & strPioliVal
    ' When the combined check was not applied, rows 1 and 2 carry "(*)". This ties them to the
    ' footnote written after the table.
    StrTable(1, 1) = "=" & strLeadVal & IIf(PiuCombinato, "", "(*)")
    ' The third figure is CoefSicFatica3 multiplied by 1.3, so it can be compared with the 1.3
    ' limit printed in row 2.
    StrTable(2, 1) = "=" & Math.Round(SezF3b.VerComb(idComb).CoefSicFatica1, 3) & "+" & Math.Round(SezF3b.VerComb(idComb).CoefSicFatica2, 3) & "=" & Math.Round(SezF3b.VerComb(idComb).CoefSicFatica3 * 1.3, 3) & IIf(PiuCombinato, "", "(*)")

    Dim FontStyle(RowN - 1, ColN - 1) As String
    Dim BorderStyle(RowN - 1, ColN - 1) As String
    Dim VertAlign(RowN - 1, ColN - 1) As String

    Dim i, j As Integer

    For i = 0 To RowN - 1
      For j = 0 To ColN - 1
        FontStyle(i, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";NoStrikeout;NoUnderline"
        BorderStyle(i, j) = "TBLR"
        VertAlign(i, j) = ""
      Next
    Next i

    'FontStyle intestazione tabella
    FontStyle(3, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Center;Bold;NoStrikeout;NoUnderline"

    Dim ColWidthsPerc(RowN - 1, ColN) As Object
    ' Width rows 0 to 2 get three entries (2, 2, 1).
    For i = 0 To RowN - 2
      ColWidthsPerc(i, 0) = 2
      ColWidthsPerc(i, 1) = 2
      ColWidthsPerc(i, 2) = 1

    Next i

    'Larghezze intestazioni tabella e legenda unità di misura
    ColWidthsPerc(3, 0) = 1
    ' Row 3, the outcome row, gets its own widths of 1 and 1. Its third entry is left as Nothing.
    ColWidthsPerc(3, 1) = 1

    Dim Intest As String
    ' The heading is the RtfFatigue_12 text followed by the description that GetStrComb gives for
    ' idComb.
    Intest = My.Resources.ResourceManager.GetString("RtfFatigue_12", resCult) & GetStrComb(idComb, resCult)

    RTFUtils.writeLine(RTF, Intest, True, False, False, False, "", True, True)

    ' This table is passed 80 where the general-data table passes 100.
    RTFUtils.insertTable(RTF, StrTable, ColWidthsPerc, FontStyle, BorderStyle, VertAlign, 80, "LEFT", 0)

    ' The footnote appears only when the "(*)" marks were added, that is, when SigAbs was not
    ' above zero.
    If PiuCombinato = False Then
      Dim rowN1Str As String = "(*) " & My.Resources.ResourceManager.GetString("RtfFatigue_31", resCult)
      RTFUtils.writeLine(RTF, rowN1Str, False, False, False, False, "", False, False)
      RTFUtils.newLine(RTF)
    End If

  End Sub

End Module
