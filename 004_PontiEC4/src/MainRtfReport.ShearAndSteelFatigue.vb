Imports System.Globalization
Imports System.IO
Imports Lorvilor.Utils.RTF

Partial Module MainRtfReport

    ''' <summary>
    ''' Fibre of SigmaTotF3_max/min read by the stud fatigue check: the top of the steel section
    ''' (fibre 4), where the studs are.
    ''' </summary>
    Public Enum SigTf3
        Studs = 4
    End Enum

    ''' <summary>
    ''' Writes the shear check of ULS combination idComb (0-3): the shear buckling test, the shear
    ''' resistance (plastic, or VbRd = VbwRd + VbfRd with shear buckling), eta3 and, where it
    ''' applies, the shear-bending interaction, as FormOutput shows them.
    ''' </summary>
    Public Sub Shear(ByVal RfAppPath As String, ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF3b As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase)
        ' The OK and not-OK labels are fetched once and reused for the outcome rows of both the
        ' shear check and the interaction check, so both verdicts read the same.
        Dim StrOK As String = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        Dim StrNotOK As String = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)
        ' The heading joins the localised shear title with the label GetStrComb gives for idComb,
        ' so each combination gets its own section heading.
        Dim strTitle As String = My.Resources.ResourceManager.GetString("RtfShear_00", resCult) & GetStrComb(idComb, resCult)

        RTFUtils.writeLine(RTF, strTitle, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
        RTFUtils.newLine(RTF)

        With SezF3b
            ' Every value shown below is read from the results already stored for this combination
            ' in VC or on the section; this method only formats and writes them.
            Dim VC As CVerifiche = .VerComb(idComb)
            ' The buckling case follows the stored flag, where any non-zero value counts as true;
            ' it is not recomputed from the slenderness shown in the table.
            Dim IsShBuck As Boolean = VC.IsToEvalShearBuckling <> 0
            ' The expression evaluates left to right as (31/eta)*Epsaw*Sqrt(Ktau). For example,
            ' eta=1.2, Epsaw=0.81 and Ktau=5.34 give 25.833*0.81*2.311, about 48.35.
            Dim LimCheckSB As Double = 31 / .eta * .Epsaw * Math.Sqrt(VC.Ktau)

            'SHEAR BUCKLING TEST
            Dim Tab1(6, 1) As String
            Tab1(0, 0) = hw() & "/" & tw()
            ' The comparison sign comes from IsShBuck, not from comparing the two numbers. With
            ' hwr=1000 and twr=12 the row reads "83.33 > 48.35" when the flag is set.
            Tab1(0, 1) = Math.Round(.hwr / .twr, 2) & IIf(IsShBuck, " > ", " < ") & Math.Round(LimCheckSB, 2)
            Tab1(1, 0) = "31/" & eta() & EpsW() & "(" & Ktau() & ")\super 0.5\nosupersub"
            Tab1(1, 1) = Math.Round(LimCheckSB, 2)
            Tab1(2, 0) = "a/" & hw()
            Tab1(2, 1) = Math.Round(.a / .hwr, 3)
            Tab1(3, 0) = eta() & ", " & EpsW()
            Tab1(3, 1) = Math.Round(.eta, 3) & ", " & Math.Round(.Epsaw, 3)
            Tab1(4, 0) = Ktau()
            Tab1(4, 1) = Math.Round(VC.Ktau, 3)
            Tab1(5, 0) = Ktausl()
            Tab1(5, 1) = Math.Round(VC.Ktausl, 3)
            ' The last row holds only the verdict text, with an empty value cell, so
            ' InsertShearTable writes it as one bold, centred cell.
            Tab1(6, 0) = My.Resources.ResourceManager.GetString(IIf(IsShBuck, "RtfShear_02", "RtfShear_03"), resCult)
            Tab1(6, 1) = ""
            RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfShear_01", resCult), True, False, False, False, "", True, True)
            InsertShearTable(RTF, Tab1)

            'SHEAR RESISTANCE
            RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfShear_05", resCult), True, False, False, False, "", True, True)
            ' The picture of the resistance formula matches the branch chosen below: one image for
            ' shear buckling and another for plastic resistance only.
            RTFUtils.appendImage(RTF, RfAppPath & "/Bmp/" & IIf(IsShBuck, "VRdShBuck.jpg", "VRdNOShBuck.jpg"), 3)
            RTFUtils.newLine(RTF)

            ' The table is sized in the branch: ten rows for the buckling case (VplRd through VRd)
            ' and two rows otherwise (VplRd and VRd).
            Dim Tab2(,) As String
            If IsShBuck Then
                ReDim Tab2(9, 1)
                Tab2(0, 0) = VplRd() & " (N)"
                Tab2(0, 1) = EngFmt(VC.VplRd, 3)
                Tab2(1, 0) = taucr() & bN_mm2()
                Tab2(1, 1) = Math.Round(VC.taucr, 2)
                Tab2(2, 0) = Lambdawsg()
                Tab2(2, 1) = Math.Round(VC.lambdawsg, 3)
                Tab2(3, 0) = chiW()
                Tab2(3, 1) = Math.Round(VC.chiw, 3) & " (" & My.Resources.ResourceManager.GetString(IIf(.IsRigidEndPost, "RtfShear_06", "RtfShear_07"), resCult) & ")"
                Tab2(4, 0) = VbwRd() & " (N)"
                Tab2(4, 1) = EngFmt(VC.VbwRd, 3)
                Tab2(5, 0) = "c " & mm()
                Tab2(5, 1) = Math.Round(VC.c, 1)
                ' Cross sections of class 1 or 2 show MEd; higher classes show the equivalent
                ' moment MEdeq. The same test picks the numerator in the next row.
                Tab2(6, 0) = IIf(VC.Classe <= 2, MEd(), MEdeq()) & "/" & MfRd()
                ' Only MEdtot is multiplied by 1000 before it is divided by Mplf; MEdtoteq is
                ' divided as it is.
                Tab2(6, 1) = Math.Round(IIf(VC.Classe <= 2, VC.MEdtot * 1000, VC.MEdtoteq) / VC.Mplf, 3)
                Tab2(7, 0) = VbfRd() & " (N)"
                Tab2(7, 1) = EngFmt(VC.VbfRd, 3)
                Tab2(8, 0) = VbRd() & " = " & VbwRd() & " + " & VbfRd() & " (N)"
                Tab2(8, 1) = EngFmt(VC.VbRd, 3)
                Tab2(9, 0) = VRd() & " (N)"
                Tab2(9, 1) = EngFmt(VC.VRd, 3)
            Else
                ReDim Tab2(1, 1)
                Tab2(0, 0) = VplRd() & " (N)"
                Tab2(0, 1) = EngFmt(VC.VplRd, 3)
                Tab2(1, 0) = VRd() & " (N)"
                Tab2(1, 1) = EngFmt(VC.VRd, 3)
            End If
            InsertShearTable(RTF, Tab2)

            'CHECK
            Dim Tab3(2, 1) As String
            Tab3(0, 0) = VEd() & " (N)"
            Tab3(0, 1) = EngFmt(VC.VEdtot, 3)
            Tab3(1, 0) = eta3() & " = |" & VEd() & "|/" & VRd()
            ' The limit is inclusive, so an eta3 of exactly 1 prints "<= 1" and is reported as OK
            ' in the next row.
            Tab3(1, 1) = Math.Round(VC.eta3, 3) & IIf(VC.eta3 <= 1, " <= 1", " > 1")
            Tab3(2, 0) = IIf(VC.eta3 <= 1, StrOK, StrNotOK)
            Tab3(2, 1) = ""
            RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfShear_08", resCult), True, False, False, False, "", True, True)
            InsertShearTable(RTF, Tab3)

            'SHEAR - BENDING INTERACTION
            RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfShear_09", resCult), True, False, False, False, "", True, True)
            ' When the stored flag says no shear-bending interaction is needed, only a text line
            ' is written in place of the image and table.
            If VC.IsShearBendInteraction Then
                RTFUtils.appendImage(RTF, RfAppPath & "/Bmp/" & IIf(VC.Classe <= 2, "InterazioneVMpl.jpg", "InterazioneVMel.jpg"), 3)
                RTFUtils.newLine(RTF)
                Dim Tab4(3, 1) As String
                ' Class 1 and 2 sections use eta1sg with the plastic interaction image; higher
                ' classes use eta1 with the elastic image.
                Tab4(0, 0) = IIf(VC.Classe <= 2, eta1sg(), eta1())
                Tab4(0, 1) = Math.Round(IIf(VC.Classe <= 2, VC.eta1sg, VC.eta1), 3)
                Tab4(1, 0) = eta3sg()
                Tab4(1, 1) = Math.Round(VC.eta3sg, 3)
                Tab4(2, 0) = My.Resources.ResourceManager.GetString("RtfShear_10", resCult)
                ' As with eta3, a value of exactly 1 counts as satisfied.
                Tab4(2, 1) = Math.Round(VC.chkInteractVM, 3) & IIf(VC.chkInteractVM <= 1, " <= 1", " > 1")
                Tab4(3, 0) = IIf(VC.chkInteractVM <= 1, StrOK, StrNotOK)
                Tab4(3, 1) = ""
                InsertShearTable(RTF, Tab4)
            Else
                RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfShear_11", resCult), False, False, False, False, "", True, True)
                RTFUtils.newLine(RTF)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Two-column table of the shear check; a row with an empty second cell is one bold, centred
    ''' cell (the outcome or the test result).
    ''' </summary>
    Private Sub InsertShearTable(ByVal RTF As StreamWriter, ByVal StrTable(,) As String)
        ' The row count comes from the first dimension of the table, so the same routine serves
        ' the 7, 10 or 2, 3 and 4 row tables of Shear.
        Dim RowN As Integer = StrTable.GetUpperBound(0) + 1
        Dim FontStyle(RowN - 1, 1) As String
        Dim BorderStyle(RowN - 1, 1) As String
        Dim VertAlign(RowN - 1, 1) As String
        ' Each row gets three entries. The way they are filled suggests the first is the number of
        ' cells in the row and the rest are relative widths: (2,1,1) for two equal cells, (1,1)
        ' for a single cell.
        Dim ColWidthsPerc(RowN - 1, 2) As Object

        For i As Integer = 0 To RowN - 1
            For j As Integer = 0 To 1
                ' The style string carries the body font and ten times its size, separated by
                ' semicolons. Both cells of every row start with the plain style.
                FontStyle(i, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";NoStrikeout;NoUnderline"
                BorderStyle(i, j) = "TBLR"
                VertAlign(i, j) = ""
            Next
            ' An empty value cell marks an outcome row. Its first cell is made bold and centred
            ' and given one cell of full width, so the empty cell is not drawn.
            If StrTable(i, 1) = "" Then
                FontStyle(i, 0) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & ";Center;Bold;NoStrikeout;NoUnderline"
                ColWidthsPerc(i, 0) = 1
                ColWidthsPerc(i, 1) = 1
            Else
                ColWidthsPerc(i, 0) = 2
                ColWidthsPerc(i, 1) = 1
                ColWidthsPerc(i, 2) = 1
            End If
        Next

        RTFUtils.insertTable(RTF, StrTable, ColWidthsPerc, FontStyle, BorderStyle, VertAlign, 80, "LEFT", 0)
        RTFUtils.newLine(RTF)
    End Sub

    ''' <summary>
    ''' Writes the fatigue check of the structural steel details for fatigue combination idComb
    ''' (12-15): one row per detail that has a reference strength (DsigmaRs > 0), as the fatigue
    ''' summary judges them; the web detail is checked in shear.
    ''' </summary>
    Sub FatigueSteelDetailCheck(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF3b As CSezioneFase, ByVal AccCarp As CAcciaioCarpenteria, ByVal AccPioli As CAccPioli)
        Dim StrOK As String = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        Dim StrNotOK As String = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)
        Dim Dettagli As New List(Of String())

        ' Each entry from FatigueSteelDetails holds name, stress range, reference strength,
        ' gammaMf and ratio, in that order. DeltaTau() is passed so that the web row is labelled
        ' with the shear stress range.
        For Each Det As Object() In FatigueSteelDetails(SezF3b, idComb, DeltaTau())
            ' A reference strength of zero or less leaves the detail out of the table entirely,
            ' whatever its stress range or ratio.
            If Det(2) > 0.0# Then
                ' The rounded numbers become strings in the String array. The verdict is
                ' inclusive: a ratio of 1.0 is OK, and 1.004 prints as 1.004 and is not OK.
                Dettagli.Add(New String() {Det(0), Math.Round(Det(1), 2), Math.Round(Det(2), 2), Math.Round(Det(3), 2), _
                                           Math.Round(Det(4), 3), IIf(Det(4) <= 1.0#, StrOK, StrNotOK)})
            End If
        Next

        Dim Intest As String = My.Resources.ResourceManager.GetString("RtfFatigue_12", resCult) & GetStrComb(idComb, resCult)
        RTFUtils.writeLine(RTF, Intest, True, False, False, False, "", True, True)

        ' If no detail passed the filter, no table and no gammaFf line are written; only the
        ' heading and the closing note appear.
        If Dettagli.Count > 0 Then
            ' One extra row holds the column headings above the detail rows.
            Dim RowN As Integer = Dettagli.Count + 1
            Dim ColN As Integer = 6
            Dim StrTable(RowN - 1, ColN - 1) As String
            StrTable(0, 0) = My.Resources.ResourceManager.GetString("RtfFatigue_01", resCult)
            StrTable(0, 1) = DeltaSigE2() & bN_mm2()
            StrTable(0, 2) = DeltaSigC() & bN_mm2()
            StrTable(0, 3) = GammaMf()
            ' The ratio heading spells out the checked quantity,
            ' gammaFf*DeltaSigE2/(DeltaSigC/gammaMf).
            StrTable(0, 4) = GammaFf() & DeltaSigE2() & "/(" & DeltaSigC() & "/" & GammaMf() & ")"
            StrTable(0, 5) = My.Resources.ResourceManager.GetString("RtfFatigue_02", resCult)
            For i As Integer = 0 To Dettagli.Count - 1
                For j As Integer = 0 To ColN - 1
                    ' Data rows are shifted down by one to leave row 0 for the headings.
                    StrTable(i + 1, j) = Dettagli(i)(j)
                Next
            Next

            Dim FontStyle(RowN - 1, ColN - 1) As String
            Dim BorderStyle(RowN - 1, ColN - 1) As String
            Dim VertAlign(RowN - 1, ColN - 1) As String
            ' Widths need ColN+1 columns because the first entry of each row is the cell count,
            ' the same pattern as in InsertShearTable.
            Dim ColWidthsPerc(RowN - 1, ColN) As Object
            For i As Integer = 0 To RowN - 1
                For j As Integer = 0 To ColN - 1
                    ' Only the header row (i = 0) gets the Bold token.
                    FontStyle(i, j) = RepSettings.Body_FontName & ";" & (RepSettings.Body_FontSize * 10) & IIf(i = 0, ";Bold", "") & ";NoStrikeout;NoUnderline"
                    BorderStyle(i, j) = "TBLR"
                    VertAlign(i, j) = ""
                Next
                ' The cell count of 6 is followed by relative widths 4,1,1,1,2,2, so the name
                ' column is the widest.
                ColWidthsPerc(i, 0) = ColN
                ColWidthsPerc(i, 1) = 4
                ColWidthsPerc(i, 2) = 1
                ColWidthsPerc(i, 3) = 1
                ColWidthsPerc(i, 4) = 1
                ColWidthsPerc(i, 5) = 2
                ColWidthsPerc(i, 6) = 2
            Next
            RTFUtils.insertTable(RTF, StrTable, ColWidthsPerc, FontStyle, BorderStyle, VertAlign, 100, "LEFT", 1)
            ' gammaFf is printed once under the table, taken from the structural steel data rather
            ' than from each detail.
            RTFUtils.writeLine(RTF, GammaFf() & " = " & Math.Round(AccCarp.gammaFf, 2), False, False, False, False, "", False, False)
        End If
        ' The closing note is written for every combination, whether or not a table was produced.
        RTFUtils.writeLine(RTF, My.Resources.ResourceManager.GetString("RtfFatigue_11", resCult), False, False, False, False, "", False, False)
        RTFUtils.newLine(RTF)

    End Sub

    ''' <summary>
    ''' The structural steel details of fatigue combination idComb (12-15): name, stress range,
    ''' reference strength, gammaMf, ratio; order and names of Service.CalcolaCarpenteriaFatica.
    ''' StrTau names the shear stress range of the web detail.
    ''' </summary>
    Function FatigueSteelDetails(ByVal SezF3b As CSezioneFase, ByVal idComb As Integer, ByVal StrTau As String) As Object()()
        With SezF3b
            ' The stress ranges and ratios come from the results of this combination (VC). The
            ' reference strengths and gammaMf values are read from the section itself, so they are
            ' the same for every combination.
            Dim VC As CVerifiche = .VerComb(idComb)
            ' There are fourteen fixed entries, each with five fields. Only the web entry uses
            ' shear values (DTauE_Web, DTauRs_Web). Entries 10.a and 10.b share one reference
            ' strength and one gammaMf but keep separate stress ranges and ratios.
            Return New Object()() { _
                New Object() {"1 - Upper flange, flange plate", VC.DSigmaE_Psup, .DsigmaRs_Psup, .GammaMf_eff_Psup, VC.CfSicFat_Psup}, _
                New Object() {"2 - Lower flange, flange plate", VC.DSigmaE_Pinf, .DsigmaRs_Pinf, .GammaMf_eff_Pinf, VC.CfSicFat_Pinf}, _
                New Object() {"3 - Web (" & StrTau & ")", VC.DTauE_Web, .DTauRs_Web, .GammaMf_eff_Web, VC.CfSicFat_Web}, _
                New Object() {"4 - Upper end of longitudinal stiffener", VC.DSigmaE_PPsup, .DsigmaRs_PPsup, .GammaMf_eff_PPsup, VC.CfSicFat_PPsup}, _
                New Object() {"5 - Lower end of longitudinal stiffener", VC.DSigmaE_PPinf, .DsigmaRs_PPinf, .GammaMf_eff_PPinf, VC.CfSicFat_PPinf}, _
                New Object() {"6 - Web at upper end of longitudinal stiffener", VC.DSigmaE_WPsup, .DsigmaRs_WPsup, .GammaMf_eff_WPsup, VC.CfSicFat_WPsup}, _
                New Object() {"7.1 - Web of Z-section at toe", VC.DSigmaE_Wz1, .DsigmaRs_Wz1, .GammaMf_eff_Wz1, VC.CfSicFat_Wz1}, _
                New Object() {"7.2 - Web of Z-section at roots", VC.DSigmaE_Wz2, .DsigmaRs_Wz2, .GammaMf_eff_Wz2, VC.CfSicFat_Wz2}, _
                New Object() {"8 - Web at lower end of longitudinal stiffener", VC.DSigmaE_WPinf, .DsigmaRs_WPinf, .GammaMf_eff_WPinf, VC.CfSicFat_WPinf}, _
                New Object() {"9.1 - Welded end of transverse stiffener", VC.DSigmaE_VStiffW, .DsigmaRs_VStiffW, .GammaMf_eff_VStiffW, VC.CfSicFat_VStiffW}, _
                New Object() {"9.2.a - Web at upper end of transverse stiffener", VC.DSigmaE_VStiffPsup, .DsigmaRs_VStiffPsup, .GammaMf_eff_VStiffPsup, VC.CfSicFat_VStiffPsup}, _
                New Object() {"9.2.b - Web at lower end of transverse stiffener", VC.DSigmaE_VStiffPinf, .DsigmaRs_VStiffPinf, .GammaMf_eff_VStiffPinf, VC.CfSicFat_VStiffPinf}, _
                New Object() {"10.a - Transverse to longitudinal stiffener, lower end", VC.DSigmaE_LStiff1W, .DsigmaRs_LStiffW, .GammaMf_eff_LStiffW, VC.CfSicFat_LStiff1W}, _
                New Object() {"10.b - Transverse to longitudinal stiffener, upper end", VC.DSigmaE_LStiff2W, .DsigmaRs_LStiffW, .GammaMf_eff_LStiffW, VC.CfSicFat_LStiff2W}}
        End With
    End Function

End Module
