' Writes three RTF report sections for a composite section: a fatigue check of the reinforcing
' bars, the shear-stud data with their design resistances, and an elastic check of the stud
' connection for one load combination. Each routine fills a string table of labels and values,
' plus font, border and back-colour arrays of the same size and an Object array with one extra
' column, then writes a heading with RTFUtils.writeLine and passes the arrays to
' RTFUtils.insertTable. Most figures are read ready-made from the CSezioneFase, material and stud
' objects, and only a few intermediate values are computed here. Labels come from the resource
' manager in resCult, but numbers joined with & are converted using the thread's current culture.
Imports Lorvilor.Utils.RTF

Partial Module MainRtfReport

    ''' <summary>
    ''' Builds a six-row, two-column fatigue table for combination idComb, with the formula in
    ''' column 0 and its numeric substitution in column 1. SezF3b supplies the uncracked stresses
    ''' and stored check results, SezF3bCrked supplies the cracked stresses used when tension
    ''' stiffening applies, and AccOrd supplies the material factors. Rows: 0 safety ratio, 1
    ''' verdict, 2 steel stress range, 3 stress difference, 4 max stress, 5 min stress.
    ''' </summary>
    Public Sub FatigueBars(ByVal RTF As IO.StreamWriter, ByVal resCult As System.Globalization.CultureInfo, ByVal AccOrd As CAcciaioOrdinario, ByVal idComb As Integer, ByVal SezF3b As CSezioneFase, ByVal SezF3bCrked As CSezioneFase)

        Dim nR As Integer = 6
        Dim nC As Integer = 2
        Dim TableStr(nR - 1, nC - 1) As String

        ' Formula texts are assembled from the symbol helper functions; row 1 is left for the
        ' verdict chosen below.
        TableStr(0, 0) = GammaFf() & DeltaSigE() & "/(" & DeltaSigRsk() & "/" & GammaMf() & ")"
        TableStr(2, 0) = DeltaSigE() & "=" & Lambda_s() & "*" & DeltaSigma()
        TableStr(3, 0) = DeltaSigma() & "=" & Sigmasmaxf() & " - " & Sigmasminf()
        TableStr(4, 0) = Sigmasmaxf() & "=" & Sigmasmaxf0() & "+" & DeltaSigsf() & "(*)"
        TableStr(5, 0) = Sigmasminf() & "=" & Sigmasminf0() & "+" & DeltaSigsf() & "(**)"

        Dim str1, str2 As String
        str1 = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        str2 = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)
        ' A ratio of exactly 1.0 still counts as satisfied, which is the same boundary used for
        ' the "<1.00"/">1.00" suffix in row 0.
        TableStr(1, 0) = IIf(SezF3b.VerComb(idComb).CfSicFat_Arm <= 1.0, str1, str2)


        Dim DeltaSigmaRsk As Double = AccOrd.DeltaSigmaRsk
        Dim gamma_Ff As Double = AccOrd.gammaFf
        Dim gamma_Mf As Double = AccOrd.gammaMf
        Dim LambdaS_Arm As Double = SezF3b.LambdaSArm
        Dim FiFat As Double = AccOrd.FiFat
        Dim Lambda_S1 As Double = SezF3b.LambdaS1
        Dim Lambda2 As Double = AccOrd.Lambda2
        Dim Lambda3 As Double = AccOrd.Lambda3
        Dim Lambda4 As Double = AccOrd.Lambda4

        ' Product of the four lambda factors and FiFat, e.g. 1.2*1.0*0.9*1.0*1.0 = 1.08. It is
        ' only displayed in row 2, because the result it multiplies to there, DeltaSigmaSf_Arm, is
        ' taken ready-made from VerComb.
        Dim Fi_TOT As Double = Lambda_S1 * Lambda2 * Lambda3 * Lambda4 * FiFat

        ' Index 7 is read from every stress array, for both the uncracked and the cracked section,
        ' so all four stresses refer to the same entry.
        Dim SigmaTot_max As Double = SezF3b.Comb(idComb).SigmaTot_max(7)
        Dim SigmaTot_min As Double = SezF3b.Comb(idComb).SigmaTot_min(7)
        Dim SigmaTotCrk_max As Double = SezF3bCrked.Comb(idComb).SigmaTot_max(7)
        Dim SigmaTotCrk_min As Double = SezF3bCrked.Comb(idComb).SigmaTot_min(7)

        ' Read from the section rather than formed from the two partial stresses below, so row 3
        ' prints this stored value next to the partial values.
        Dim DeltaSigmaTot As Double = SezF3b.Comb(idComb).DeltaSigmaTotF3(7)
        Dim DeltaSigmaSf_Arm As Double = SezF3b.VerComb(idComb).DSigE_Arm
        Dim alfaSt As Double = SezF3b.alfaSt
        Dim rhos As Double = SezF3b.rhos
        Dim DeltaSigmaSf As Double = SezF3b.DeltaSigmaSf_Fat
        Dim rateo As Double = SezF3b.Comb(idComb).McEdminMcEdmaxRatio

        Dim EspConvergenza As String = ""
        Dim EspConvergenza2 As String = ""

        Dim ParzDeltaSigmaSf1, ParzDeltaSigmaSf2 As Double

        Dim ParzDeltaSigmaSf1_Str, ParzDeltaSigmaSf2_Str As String
        Dim CfSicFat_Arm As Double = SezF3b.VerComb(idComb).CfSicFat_Arm

        ' Under tension stiffening at the max side, the cracked stress is raised by DeltaSigmaSf.
        ' Otherwise the uncracked stress is used unchanged and the text shows "+ 0.00", so both
        ' branches keep the "a + b = c" shape. Example: 120.456 and 30.2 print "120.46 + 30.2 =
        ' 150.66". The (*) footnote text is picked in the same branch.
        If SezF3b.Comb(idComb).IsTensionStiffening_max Then
            EspConvergenza = My.Resources.FormOutput_Msg78
            ParzDeltaSigmaSf1 = SigmaTotCrk_max + DeltaSigmaSf
            ParzDeltaSigmaSf1_Str = Math.Round(SigmaTotCrk_max, 2) & " + " & Math.Round(DeltaSigmaSf, 2) & " = " & Math.Round(ParzDeltaSigmaSf1, 2)
        Else
            EspConvergenza = My.Resources.FormOutput_Msg79
            ParzDeltaSigmaSf1 = SigmaTot_max
            ParzDeltaSigmaSf1_Str = Math.Round(SigmaTot_max, 2) & " + 0.00 = " & Math.Round(ParzDeltaSigmaSf1, 2)
        End If
      

        ' Mirrors the max side but scales DeltaSigmaSf by rateo. Example: cracked min 40,
        ' DeltaSigmaSf 30.24, rateo 0.5 give 55.12, printed "40 + 30.2*0.5 = 55.12". The factors
        ' are rounded for display, with DeltaSigmaSf to one decimal, while the result is computed
        ' from unrounded values.
        If SezF3b.Comb(idComb).IsTensionStiffening_min Then
            EspConvergenza2 = My.Resources.FormOutput_Msg80
            ParzDeltaSigmaSf2 = SigmaTotCrk_min + rateo * DeltaSigmaSf
            ParzDeltaSigmaSf2_Str = Math.Round(SigmaTotCrk_min, 2) & " + " & Math.Round(DeltaSigmaSf, 1) & "*" & Math.Round(rateo, 2) & " = " & Math.Round(ParzDeltaSigmaSf2, 2)
        Else
            EspConvergenza2 = My.Resources.FormOutput_Msg81
            ParzDeltaSigmaSf2 = SigmaTot_min
            ParzDeltaSigmaSf2_Str = Math.Round(SigmaTot_min, 2) & " + 0.00 = " & Math.Round(ParzDeltaSigmaSf2, 2)
        End If

        ' The displayed ratio is the stored CfSicFat_Arm, not recomputed from the rounded factors
        ' beside it, e.g. "1*80/(162.5/1.15) =0.57<1.00". A ratio of exactly 1 gets "<1.00".
        Dim CoeffStr_SU As String = Math.Round(gamma_Ff, 2) & "*" & Math.Round(DeltaSigmaSf_Arm, 2) & "/(" & Math.Round(DeltaSigmaRsk, 2) & "/" & Math.Round(gamma_Mf, 2) & ") =" & Math.Round(CfSicFat_Arm, 2) & IIf(CfSicFat_Arm <= 1, "<1.00", ">1.00")

        Dim DeltaSigmaSf_str, DeltaSigmaTot_str, DeltaSigmaSfArm_str As String

        ' The unit suffix is appended to every substitution string; ParzDeltaSigmaSf2_Str is
        ' extended in place rather than copied.
        DeltaSigmaSfArm_str = Math.Round(Fi_TOT, 2) & "*" & Math.Round(DeltaSigmaTot, 2) & "=" & Math.Round(DeltaSigmaSf_Arm, 2) & N_mm2()
        DeltaSigmaTot_str = Math.Round(ParzDeltaSigmaSf1, 2) & "-" & Math.Round(ParzDeltaSigmaSf2, 2) & "=" & Math.Round(DeltaSigmaTot, 2) & N_mm2()
        DeltaSigmaSf_str = ParzDeltaSigmaSf1_Str & N_mm2()
        ParzDeltaSigmaSf2_Str = ParzDeltaSigmaSf2_Str & N_mm2()

        ' Each value cell starts with "=" so a row reads formula = substitution; cell (1,1) is
        ' never assigned.
        TableStr(0, 1) = "=" & CoeffStr_SU
        TableStr(2, 1) = "=" & DeltaSigmaSfArm_str
        TableStr(3, 1) = "=" & DeltaSigmaTot_str
        TableStr(4, 1) = "=" & DeltaSigmaSf_str
        TableStr(5, 1) = "=" & ParzDeltaSigmaSf2_Str

        Dim FontStr(nR - 1, nC - 1) As String
        Dim BorderStr(nR - 1, nC - 1) As String
        Dim BackColorStr(nR - 1, nC - 1) As String

        For iRow As Integer = 0 To nR - 1
            For jCol As Integer = 0 To nC - 1
                ' The font descriptor is a semicolon-separated string of name, size times ten,
                ' alignment and style flags; every cell here is centred.
                FontStr(iRow, jCol) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Center;" & "NoStrikeout;NoUnderline"
                'stringhe composte da T=Top border, B= bottom border, L=Left border, R=  Right border
                BorderStr(iRow, jCol) = "TBLR"
                BackColorStr(iRow, jCol) = ""
            Next
        Next

        ' Only the verdict row is bold.
        FontStr(1, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Center;Bold;NoStrikeout;NoUnderline"

        Dim FalseTrue(,) As Object
        ' Dimensioned with nC + 1 columns, one entry per table column plus one more. Formula rows
        ' get (2, 2, 1) and the verdict row (1, 1, 0), matching its separate font.
        ReDim FalseTrue(nR - 1, nC)
        For iRow As Integer = 0 To nR - 1
            FalseTrue(iRow, 0) = 2
            FalseTrue(iRow, 1) = 2
            FalseTrue(iRow, 2) = 1
        Next
        FalseTrue(1, 0) = 1
        FalseTrue(1, 1) = 1
        FalseTrue(1, 2) = 0

        ' Heading text is a resource string plus the combination description from GetStrComb. The
        ' footnotes are written after the table so the (*) and (**) marks in rows 4 and 5 are
        ' explained directly beneath it.
        Dim Strtmp As String = My.Resources.ResourceManager.GetString("RtfFatigue_12", resCult) & GetStrComb(idComb, resCult)
        RTFUtils.writeLine(RTF, Strtmp, True, False, False, False, "", True, True)
        RTFUtils.insertTable(RTF, TableStr, FalseTrue, FontStr, BorderStr, BackColorStr, 80.0#, "LEFT", 0)

        RTFUtils.writeLine(RTF, "(*) " & EspConvergenza, False, False, False, False, "", False, False)
        RTFUtils.writeLine(RTF, "(**) " & EspConvergenza2, False, False, False, False, "", False, False)

        ' A blank line keeps the next section apart from the footnotes.
        RTFUtils.newLine(RTF)

    End Sub

    ''' <summary>
    ''' Writes an eight-row stud data table (studs per metre, diameter, height, alfa, gamma_v, fu,
    ''' Ecm, fck) and then a three-row resistance table. Geometry and resistances come from SezF3b,
    ''' gamma_v and fu from AccPioli, and the concrete properties from clsPerm.
    ''' </summary>
    Public Sub MainDataStuds(ByVal RTF As IO.StreamWriter, ByVal resCult As System.Globalization.CultureInfo, ByVal SezF3b As CSezioneFase, ByVal AccPioli As CAccPioli, ByVal clsPerm As cCls)

        Dim str1, str2, str3, str4, str5, str6, str7, str8 As String

        str1 = My.Resources.ResourceManager.GetString("RtfStuds_02", resCult) 'n
        str2 = My.Resources.ResourceManager.GetString("RtfStuds_03", resCult) 'd
        str3 = My.Resources.ResourceManager.GetString("RtfStuds_04", resCult) 'hsc
        str4 = My.Resources.ResourceManager.GetString("RtfStuds_05", resCult) 'alfa
        str5 = My.Resources.ResourceManager.GetString("RtfStuds_06", resCult) 'gammav
        str6 = My.Resources.ResourceManager.GetString("RtfStuds_07", resCult) 'fu
        str7 = My.Resources.ResourceManager.GetString("RtfStuds_08", resCult) 'Ecm
        str8 = My.Resources.ResourceManager.GetString("RtfStuds_09", resCult) 'fck

        Dim nR As Integer = 8
        Dim nC As Integer = 2
        Dim TableStr(nR - 1, nC - 1) As String
        TableStr(0, 0) = str1 & " n " & Invm()
        TableStr(1, 0) = str2 & " d " & mm()
        TableStr(2, 0) = str3 & " h " & mm()
        TableStr(3, 0) = str4 & alfa()
        TableStr(4, 0) = str5 & GammaV()
        TableStr(5, 0) = str6 & fu() & bN_mm2()
        TableStr(6, 0) = str7 & Ecm() & bN_mm2()
        TableStr(7, 0) = str8 & fck() & bN_mm2()

        ' Values assigned to String cells are converted by VB using the current culture and full
        ' precision; only Ecm is explicitly rounded, to whole units.
        TableStr(0, 1) = SezF3b.NPioliMetro
        TableStr(1, 1) = SezF3b.dPioli
        TableStr(2, 1) = SezF3b.hPioli
        TableStr(3, 1) = SezF3b.alfaPioli
        TableStr(4, 1) = AccPioli.Gammav
        TableStr(5, 1) = AccPioli.fu
        TableStr(6, 1) = Math.Round(clsPerm.Ecm, 0)
        TableStr(7, 1) = clsPerm.fck

        Dim FontStr(nR - 1, nC - 1) As String
        Dim BorderStr(nR - 1, nC - 1) As String
        Dim BackColorStr(nR - 1, nC - 1) As String

        For iRow As Integer = 0 To nR - 1
            For jCol As Integer = 0 To nC - 1
                FontStr(iRow, jCol) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";" & "NoStrikeout;NoUnderline"
                'stringhe composte da T=Top border, B= bottom border, L=Left border, R=  Right border
                BorderStr(iRow, jCol) = "TBLR"
                BackColorStr(iRow, jCol) = ""
            Next
        Next
        Dim FalseTrue(,) As Object
        ' Same nC + 1 layout as the fatigue table, but every row gets (2, 2, 1) because this table
        ' has no verdict row.
        ReDim FalseTrue(nR - 1, nC)
        For iRow As Integer = 0 To nR - 1
            FalseTrue(iRow, 0) = 2
            FalseTrue(iRow, 1) = 2
            FalseTrue(iRow, 2) = 1

        Next


        'Inserimento prospetto passaggio rigidezze
        Dim str09, str10, str11, str12 As String

        str09 = My.Resources.ResourceManager.GetString("RtfStuds_11", resCult)
        str10 = My.Resources.ResourceManager.GetString("RtfStuds_12", resCult)
        str11 = My.Resources.ResourceManager.GetString("RtfStuds_13", resCult)
        str12 = My.Resources.ResourceManager.GetString("RtfStuds_14", resCult)

        ' Despite the names, nC01 (3) is the row count and nR01 (2) the column count: the arrays
        ' are dimensioned (nC01 - 1, nR01 - 1) and the loops take rows from nC01.
        Dim nC01 As Integer = 3
        Dim nR01 As Integer = 2
        Dim TableStr01(nC01 - 1, nR01 - 1) As String
        TableStr01(0, 0) = str10 & PRd1() & "=0.8 " & fu() & " " & pi() & " " & dq() & "/4/" & GammaV() & ", (N)"
        ' "\super 0.5 \nosupersub" are RTF control words embedded in the cell text, so the bracket
        ' prints with exponent 0.5.
        TableStr01(1, 0) = str11 & PRd2() & "=0.29 " & alfa() & " " & dq() & "(" & fck() & " " & Ecm() & ") \super 0.5 \nosupersub /" & GammaV() & ", (N)"
        TableStr01(2, 0) = str12 & PRd() & "= Min( " & PRd1() & "," & PRd2() & "), (N)"

        ' Design values are characteristic values divided by Gammav, e.g. PRk1 = 100000 N with
        ' Gammav = 1.25 gives 80000. Row 2 shows the stored SezF3b.PRd, not a minimum taken from
        ' the two rounded values above.
        TableStr01(0, 1) = Math.Round(SezF3b.PRk1 / AccPioli.Gammav, 2)
        TableStr01(1, 1) = Math.Round(SezF3b.PRk2 / AccPioli.Gammav, 2)
        TableStr01(2, 1) = Math.Round(SezF3b.PRd, 2)

        Dim FontStr01(nC01 - 1, nR01 - 1) As String
        Dim BorderStr01(nC01 - 1, nR01 - 1) As String
        Dim BackColorStr01(nC01 - 1, nR01 - 1) As String

        For iRow As Integer = 0 To nC01 - 1
            For jCol As Integer = 0 To nR01 - 1
                FontStr01(iRow, jCol) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";" & "NoStrikeout;NoUnderline"
                'stringhe composte da T=Top border, B= bottom border, L=Left border, R=  Right border
                BorderStr01(iRow, jCol) = "TBLR"
                BackColorStr01(iRow, jCol) = ""
            Next
        Next

        Dim FalseTrue01(,) As Object
        ' Each row gets (2, 4, 1), so the middle entry differs from the 2 used in the data table.
        ReDim FalseTrue01(nC01 - 1, nR01)
        For iRow As Integer = 0 To nC01 - 1
            FalseTrue01(iRow, 0) = 2
            FalseTrue01(iRow, 1) = 4
            FalseTrue01(iRow, 2) = 1

        Next

        ' Output order is heading, data table, then the str09 heading and the resistance table;
        ' the two tables use widths 80 and 90.
        RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfStuds_10", resCult), True, False, False, False, "", True, True)
        RTFUtils.insertTable(RTF, TableStr, FalseTrue, FontStr, BorderStr, BackColorStr, 80.0#, "LEFT", 0)

        RTFUtils.writeLine(RTF, str09, True, False, False, False, "", True, True)
        RTFUtils.insertTable(RTF, TableStr01, FalseTrue01, FontStr01, BorderStr01, BackColorStr01, 90.0#, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' Writes the elastic stud check for idComb: a five-row table comparing the total longitudinal
    ''' shear flow with the connection resistance, then a seven-row breakdown for phases 2a, 2b, 2c,
    ''' 3a and 3b. IsULS picks the fixed factor 1.1 instead of AccPioli.ks, together with the
    ''' matching label text.
    ''' </summary>
    Public Sub StudsElastiCheck(ByVal RTF As IO.StreamWriter, ByVal resCult As System.Globalization.CultureInfo, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal idComb As Integer, ByVal AccPioli As CAccPioli, Optional ByVal IsULS As Boolean = True)

        Dim str1, str2, str3, str4 As String
        Dim str7, str8 As String

        str1 = My.Resources.ResourceManager.GetString("RtfStuds_15", resCult)
        ' RtfStuds_16b is used for the ULS label and RtfStuds_16a otherwise.
        str2 = IIf(IsULS = True, My.Resources.ResourceManager.GetString("RtfStuds_16b", resCult), My.Resources.ResourceManager.GetString("RtfStuds_16a", resCult))
        str3 = My.Resources.ResourceManager.GetString("RtfStuds_21", resCult)
        str4 = My.Resources.ResourceManager.GetString("RtfStuds_17", resCult)
        str7 = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        str8 = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)

        Dim nR As Integer = 5
        Dim nC As Integer = 2
        Dim TableStr(nR - 1, nC - 1) As String
        TableStr(0, 0) = str1 & nuRd() & "= n " & PRd() & " " & ks() & N_mm()
        TableStr(1, 0) = str2 & ks()
        TableStr(2, 0) = str3 & nuEd() & N_mm()
        TableStr(3, 0) = str4 & nuEd() & "/" & nuRd()

        'Verifica
        Dim VPioliElasulSTUD As Double

        If IsULS Then
            ' Resistance per unit length is factor * PRd (N) * studs per metre / 1000, giving N/mm
            ' as in the row label. Example: PRd 80000, 10 studs/m, ULS gives 1.1*80000*10/1000 =
            ' 880.
            VPioliElasulSTUD = 1.1 * SezF3b.PRd * SezF3b.NPioliMetro / 1000
        Else
            VPioliElasulSTUD = AccPioli.ks * SezF3b.PRd * SezF3b.NPioliMetro / 1000
        End If

        Dim bCompVerif As Boolean = False
        ' The sign of the shear flow is ignored, so -600 passes against 880, and equality also
        ' passes.
        bCompVerif = (Math.Abs(SezF3b.VerComb(idComb).vLEdTot4) <= VPioliElasulSTUD)

        TableStr(4, 0) = IIf(bCompVerif, str7, str8)

        ' Utilisation ratio shown to three decimals, e.g. 600/880 = 0.682. With zero resistance,
        ' Double division gives Infinity, or NaN when the shear flow is also 0, and not an
        ' exception.
        Dim FSicElas As Double = Math.Abs(SezF3b.VerComb(idComb).vLEdTot4) / VPioliElasulSTUD

        TableStr(0, 1) = Math.Round(VPioliElasulSTUD, 1)
        If IsULS Then
            ' The ULS case prints the literal "1.10" to match the factor hard-coded in the
            ' resistance.
            TableStr(1, 1) = "1.10"
        Else
            TableStr(1, 1) = Math.Round(AccPioli.ks, 2)
        End If
        ' The table shows the signed shear flow, while the check above uses its absolute value.
        TableStr(2, 1) = Math.Round(SezF3b.VerComb(idComb).vLEdTot4, 1)
        TableStr(3, 1) = Math.Round(FSicElas, 3)

        Dim FontStr(nR - 1, nC - 1) As String
        Dim BorderStr(nR - 1, nC - 1) As String
        Dim BackColorStr(nR - 1, nC - 1) As String

        For iRow As Integer = 0 To nR - 1
            For jCol As Integer = 0 To nC - 1
                FontStr(iRow, jCol) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";" & "NoStrikeout;NoUnderline"
                'stringhe composte da T=Top border, B= bottom border, L=Left border, R=  Right border
                BorderStr(iRow, jCol) = "TBLR"
                BackColorStr(iRow, jCol) = ""
            Next
        Next

        ' The verdict row is bold and centred.
        FontStr(4, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";bold;center;NoStrikeout;NoUnderline"

        Dim FalseTrue(,) As Object
        ' Rows 0 to 3 get (2, 3, 1); the verdict row sets only its first two entries, to (1, 1).
        ReDim FalseTrue(nR - 1, nC)
        For iRow As Integer = 0 To nR - 2
            FalseTrue(iRow, 0) = 2
            FalseTrue(iRow, 1) = 3
            FalseTrue(iRow, 2) = 1
        Next
        FalseTrue(4, 0) = 1
        FalseTrue(4, 1) = 1

        'Verifica Tensioni

        'tabella
        Dim nR1 As Integer = 7
        Dim nC1 As Integer = 5

        Dim TableStr01(nR1 - 1, nC1 - 1) As String
        TableStr01(0, 0) = My.Resources.ResourceManager.GetString("RtfStuds_18", resCult)
        TableStr01(1, 0) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase2a", resCult)
        TableStr01(2, 0) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase2b", resCult)
        TableStr01(3, 0) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase2c", resCult)
        TableStr01(4, 0) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase3a", resCult)
        TableStr01(5, 0) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase3b", resCult)
        TableStr01(6, 0) = My.Resources.ResourceManager.GetString("RtfStuds_22", resCult)


        TableStr01(0, 1) = VEd() & " (N)"
        TableStr01(1, 1) = Funzioni.EngFmt(SezF2a.Comb(idComb).V, 3)
        TableStr01(2, 1) = Funzioni.EngFmt(SezF2b.Comb(idComb).V, 3)
        TableStr01(3, 1) = Funzioni.EngFmt(SezF2c.Comb(idComb).V, 3)
        TableStr01(4, 1) = Funzioni.EngFmt(SezF3a.Comb(idComb).V, 3)
        TableStr01(5, 1) = Funzioni.EngFmt(SezF3b.Comb(idComb).V, 3)

        ' Effective properties are used for combinations up to 3 when the section is class 4 or
        ' SLU shear lag applies, and for later combinations when SLE shear lag applies. VB's
        ' And/Or do not short-circuit, so VerComb(idComb) and every flag are read for any idComb.
        If (idComb <= 3 And (SezF3b.VerComb(idComb).Classe = 4 Or SezF3b.IsShearLag_SLU)) Or (idComb > 3 And SezF3b.IsShearLag_SLE) Then
            ' Effective values are taken per combination from Comb(idComb), whereas the gross
            ' values in the Else branch belong to each phase section and do not depend on idComb.
            ' Index 4 is used in both branches.
            TableStr01(0, 2) = Syeff(4) & mm3()
            TableStr01(1, 2) = Funzioni.EngFmt(SezF2a.Comb(idComb).SsyEff(4), 3)
            TableStr01(2, 2) = Funzioni.EngFmt(SezF2b.Comb(idComb).SsyEff(4), 3)
            TableStr01(3, 2) = Funzioni.EngFmt(SezF2c.Comb(idComb).SsyEff(4), 3)
            TableStr01(4, 2) = Funzioni.EngFmt(SezF3a.Comb(idComb).SsyEff(4), 3)
            TableStr01(5, 2) = Funzioni.EngFmt(SezF3b.Comb(idComb).SsyEff(4), 3)

            TableStr01(0, 3) = Jyeff() & mm4()
            TableStr01(1, 3) = Funzioni.EngFmt(SezF2a.Comb(idComb).Jyeff, 3)
            TableStr01(2, 3) = Funzioni.EngFmt(SezF2b.Comb(idComb).Jyeff, 3)
            TableStr01(3, 3) = Funzioni.EngFmt(SezF2c.Comb(idComb).Jyeff, 3)
            TableStr01(4, 3) = Funzioni.EngFmt(SezF3a.Comb(idComb).Jyeff, 3)
            TableStr01(5, 3) = Funzioni.EngFmt(SezF3b.Comb(idComb).Jyeff, 3)
        Else
            TableStr01(0, 2) = Sy(4) & mm3()
            TableStr01(1, 2) = Funzioni.EngFmt(SezF2a.Ssy(4), 3)
            TableStr01(2, 2) = Funzioni.EngFmt(SezF2b.Ssy(4), 3)
            TableStr01(3, 2) = Funzioni.EngFmt(SezF2c.Ssy(4), 3)
            TableStr01(4, 2) = Funzioni.EngFmt(SezF3a.Ssy(4), 3)
            TableStr01(5, 2) = Funzioni.EngFmt(SezF3b.Ssy(4), 3)

            TableStr01(0, 3) = Jy() & mm4()
            TableStr01(1, 3) = Funzioni.EngFmt(SezF2a.Jy, 3)
            TableStr01(2, 3) = Funzioni.EngFmt(SezF2b.Jy, 3)
            TableStr01(3, 3) = Funzioni.EngFmt(SezF2c.Jy, 3)
            TableStr01(4, 3) = Funzioni.EngFmt(SezF3a.Jy, 3)
            TableStr01(5, 3) = Funzioni.EngFmt(SezF3b.Jy, 3)
        End If

        ' The last column is each phase's shear flow; the total row below uses the VerComb total,
        ' which is the same value checked in the first table.
        TableStr01(0, 4) = VEd() & N_mm()
        TableStr01(1, 4) = Math.Round(SezF2a.Comb(idComb).vLEd4, 1)
        TableStr01(2, 4) = Math.Round(SezF2b.Comb(idComb).vLEd4, 1)
        TableStr01(3, 4) = Math.Round(SezF2c.Comb(idComb).vLEd4, 1)
        TableStr01(4, 4) = Math.Round(SezF3a.Comb(idComb).vLEd4, 1)
        TableStr01(5, 4) = Math.Round(SezF3b.Comb(idComb).vLEd4, 1)

        ' The total row fills only column 1, leaving columns 2 to 4 empty.
        TableStr01(6, 1) = Math.Round(SezF3b.VerComb(idComb).vLEdTot4, 1)

        Dim FontStr01(nR1 - 1, nC1 - 1) As String
        Dim BorderStr01(nR1 - 1, nC1 - 1) As String
        Dim BackColorStr01(nR1 - 1, nC1 - 1) As String

        For iRow As Integer = 0 To nR1 - 1
            For jCol As Integer = 0 To nC1 - 1
                ' The header row is italic and centred, and the other rows are plain; the total
                ' label is right-aligned below.
                If iRow = 0 Then
                    FontStr01(iRow, jCol) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";italic;center;NoStrikeout;NoUnderline"
                Else
                    FontStr01(iRow, jCol) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";" & "NoStrikeout;NoUnderline"
                End If
                'stringhe composte da T=Top border, B= bottom border, L=Left border, R=  Right border
                BorderStr01(iRow, jCol) = "TBLR"
                BackColorStr01(iRow, jCol) = ""
            Next
        Next
        FontStr01(6, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";right;NoStrikeout;NoUnderline"
        Dim FalseTrue01(,) As Object
        ReDim FalseTrue01(nR1 - 1, nC1)

        ' Rows 0 to 5 get 5 followed by five 1s, while the total row gets (2, 4, 1) and its
        ' remaining entries stay Nothing.
        For iRow As Integer = 0 To nR1 - 2
            FalseTrue01(iRow, 0) = 5 'ES di Default
            For jCol As Integer = 1 To nC1
                FalseTrue01(iRow, jCol) = 1
            Next
        Next

        FalseTrue01(6, 0) = 2
        FalseTrue01(6, 1) = 4
        FalseTrue01(6, 2) = 1

        Dim Strtmp As String
        ' The check-table heading reuses RtfStuds_17, the same resource as row 3's label, and the
        ' breakdown heading reuses RtfStuds_21 like row 2's label.
        Strtmp = My.Resources.ResourceManager.GetString("RtfStuds_17", resCult) & GetStrComb(idComb, resCult)
        RTFUtils.writeLine(RTF, Strtmp, True, False, False, False, "", True, True)
        RTFUtils.insertTable(RTF, TableStr, FalseTrue, FontStr, BorderStr, BackColorStr, 80.0#, "LEFT", 0)

        Strtmp = My.Resources.ResourceManager.GetString("RtfStuds_21", resCult) & GetStrComb(idComb, resCult)
        RTFUtils.writeLine(RTF, Strtmp, True, False, False, False, "", True, True)
        RTFUtils.insertTable(RTF, TableStr01, FalseTrue01, FontStr01, BorderStr01, BackColorStr01, 80.0#, "LEFT", 0)

    End Sub

End Module
