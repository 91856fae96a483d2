' Writes three sections of an RTF report from results already stored on CSezioneFase objects: a
' check of studs in the plastic zone, a check of studs at deck ends, and a web breathing check.
' Each public routine uses the same pattern. It fetches localized labels through the resource
' manager with resCult, fills parallel two-dimensional arrays (captions, options, formats,
' justification and copy strings), writes a title, and hands the arrays to RTFUtils.insertTable.
' The options array always has one column more than the caption array. SLEWebBreathing first
' writes force and moment output and section stresses through WriteForceMoments and SectionStress.
' It then fills one column per sub-panel by calling FillSubPanelsWebBreathingTable on a single
' reused buffer.
Option Strict Off
Option Explicit On

Imports Lorvilor.Utils.RTF
Imports System.Globalization
Imports System.IO

Partial Module MainRtfReport

    ''' <summary>
    ''' Reports the stud check for combination 1 only. It builds two tables up front, but only the
    ''' first is always written. The second is written only when k lies in [0,1]; otherwise the
    ''' RtfStuds_37 message takes its place.
    ''' </summary>
    Public Sub StudsPlasticCheck(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal RfAppPath As String, ByVal SezF3b As CSezioneFase)
        ' For n from 0 to 12, index n holds resource RtfStuds_(24+n); index 13 holds RtfStuds_02.
        ' Captions below pick labels by these indices, so reordering the lookups changes which
        ' label sits on which row.
        Dim strStStrings(13) As String
        Dim intStudsRows, intStudsCols, intNStudsRows, intNStudsCols As Integer
        Dim strStudsCaps(,), strNStudsCaps(,), strStudsCopy(,), strNStudsCopy(,) As String
        Dim objStudsOpt(,), objNStudsOpt(,) As Object
        Dim strStudsFmts(,), strStudsJust(,), strNStudsFmts(,), strNStudsJust(,) As String

        ' Fixed at 1, so every VerComb value and the combination caption in this routine come from
        ' combination 1.
        Dim k = 1
        Dim strCaption, strTitle, strFile As String

        'STUDS STRINGS ARRAY
        With My.Resources.ResourceManager
            strStStrings(0) = .GetString("RtfStuds_24", resCult)
            strStStrings(1) = .GetString("RtfStuds_25", resCult)
            strStStrings(2) = .GetString("RtfStuds_26", resCult)
            strStStrings(3) = .GetString("RtfStuds_27", resCult)
            strStStrings(4) = .GetString("RtfStuds_28", resCult)
            strStStrings(5) = .GetString("RtfStuds_29", resCult)
            strStStrings(6) = .GetString("RtfStuds_30", resCult)
            strStStrings(7) = .GetString("RtfStuds_31", resCult)
            strStStrings(8) = .GetString("RtfStuds_32", resCult)
            strStStrings(9) = .GetString("RtfStuds_33", resCult)
            strStStrings(10) = .GetString("RtfStuds_34", resCult)
            strStStrings(11) = .GetString("RtfStuds_35", resCult)
            strStStrings(12) = .GetString("RtfStuds_36", resCult)
            strStStrings(13) = .GetString("RtfStuds_02", resCult)
        End With

        'STUDS TABLE
        intStudsRows = 4
        intStudsCols = 2
        ReDim strStudsCaps(intStudsRows - 1, intStudsCols - 1)
        ' The caption shows the formula MelRd = MaEd + k*McEd, built from symbol helpers; row 3
        ' reports the k used in it.
        strStudsCaps(0, 0) = strStStrings(3) & MelRd() & "=" & MaEd() & "+k*" & McEd() & " (Nm)"
        strStudsCaps(1, 0) = strStStrings(5) & MaEd() & " (Nm)"
        strStudsCaps(2, 0) = strStStrings(6) & McEd() & " (Nm)"
        strStudsCaps(3, 0) = strStStrings(7)

        ' Moment values go through EngFmt with 3, while k on row 3 is only rounded to 3 decimals,
        ' so the two kinds of cell are formatted differently.
        strStudsCaps(0, 1) = EngFmt(SezF3b.VerComb(k).MelRdPioli, 3)
        strStudsCaps(1, 1) = EngFmt(SezF3b.VerComb(k).MEdaPioli, 3)
        strStudsCaps(2, 1) = EngFmt(SezF3b.VerComb(k).MEdcPioli, 3)
        strStudsCaps(3, 1) = Math.Round(SezF3b.VerComb(k).k, 3)

        ' Indices 0 to 2 per row, one more than the two caption columns, as insertTable receives
        ' them.
        ReDim objStudsOpt(intStudsRows - 1, intStudsCols)

        'CAPTION
        For i = 0 To intStudsRows - 1
            objStudsOpt(i, 0) = 2
            objStudsOpt(i, 1) = 6
            objStudsOpt(i, 2) = 1
        Next

        ReDim strStudsFmts(intStudsRows - 1, intStudsCols - 1)
        ReDim strStudsJust(intStudsRows - 1, intStudsCols - 1)
        ReDim strStudsCopy(intStudsRows - 1, intStudsCols - 1)

        For j = 0 To intStudsRows - 1
            For i = 0 To intStudsCols - 1
                ' Font size is scaled by 10 inside the format string, so a Body_FontSize of 9
                ' gives "...;90;NoStrikeout;NoUnderline".
                strStudsFmts(j, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";NoStrikeout;NoUnderline"
                strStudsJust(j, i) = "TBLR"
                strStudsCopy(j, i) = ""
            Next i
        Next j

        'N STUDS TABLE
        intNStudsRows = 10
        intNStudsCols = 2
        ReDim strNStudsCaps(intNStudsRows - 1, intNStudsCols - 1)
        strNStudsCaps(0, 0) = strStStrings(4) & MelRd() & ", " & NelB() & " (N)"
        strNStudsCaps(1, 0) = strStStrings(8) & MplRd() & " (Nm)"
        strNStudsCaps(2, 0) = strStStrings(9) & MplRd() & ", " & NplB() & " (N)"
        strNStudsCaps(3, 0) = strStStrings(10) & NA() & " (N)"
        strNStudsCaps(4, 0) = strStStrings(1) & MEd() & " (Nm)"
        strNStudsCaps(5, 0) = strStStrings(2) & MEd() & ", " & NB() & " (N)"
        strNStudsCaps(6, 0) = strStStrings(11)
        strNStudsCaps(7, 0) = strStStrings(12) & NumStudplFormula()
        strNStudsCaps(8, 0) = strStStrings(13) & " n " & Invm()

        strNStudsCaps(0, 1) = EngFmt(SezF3b.VerComb(k).NelB, 3)
        ' The sign of Mpl is dropped and the magnitude is divided by 1000 before formatting,
        ' unlike the other values in this table.
        strNStudsCaps(1, 1) = EngFmt(Math.Abs(SezF3b.VerComb(k).Mpl) / 1000.0#, 3)
        strNStudsCaps(2, 1) = EngFmt(SezF3b.NplSoletta, 3)
        strNStudsCaps(3, 1) = EngFmt(SezF3b.FxelSolettaPioli, 3)
        strNStudsCaps(4, 1) = EngFmt(SezF3b.VerComb(k).MEdeqtotPioli, 3)
        strNStudsCaps(5, 1) = EngFmt(SezF3b.VerComb(k).NdiMEdPioli, 3)
        strNStudsCaps(6, 1) = Math.Round(SezF3b.LSelSpl, 3)
        ' Studs required in the plastic zone per unit of LSelSpl, read from VerComb(1), the same
        ' combination as k. For example, 12 / 2.5 gives 4.8. If LSelSpl is 0, Double division
        ' gives Infinity or NaN, and the comparison below then fails.
        Dim plasticlim As Double = SezF3b.VerComb(1).NpioliZonaPlastica / SezF3b.LSelSpl
        strNStudsCaps(7, 1) = Math.Round(plasticlim, 1)
        strNStudsCaps(8, 1) = SezF3b.NPioliMetro

        Dim aboveOK = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        Dim belowOK = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)
        ' Continuing the example, 5 studs per metre against 4.8 gives aboveOK, and 4 gives
        ' belowOK. Equality counts as satisfied.
        strNStudsCaps(9, 0) = IIf(SezF3b.NPioliMetro >= plasticlim, aboveOK, belowOK)

        ReDim objNStudsOpt(intNStudsRows - 1, intNStudsCols)

        'CAPTION
        For i = 0 To intNStudsRows - 2
            ' Rows 0 to 8 get the same three option values. The verdict row is set separately
            ' below.
            objNStudsOpt(i, 0) = 2
            objNStudsOpt(i, 1) = 6
            objNStudsOpt(i, 2) = 1
        Next
        ' Only the first two option cells of the verdict row are set, so its third option cell
        ' stays Nothing.
        objNStudsOpt(intNStudsRows - 1, 0) = 1
        objNStudsOpt(intNStudsRows - 1, 1) = 8

        ReDim strNStudsFmts(intNStudsRows - 1, intNStudsCols - 1)
        ReDim strNStudsJust(intNStudsRows - 1, intNStudsCols - 1)
        ReDim strNStudsCopy(intNStudsRows - 1, intNStudsCols - 1)

        For j = 0 To intNStudsRows - 1
            For i = 0 To intNStudsCols - 1
                strNStudsFmts(j, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";NoStrikeout;NoUnderline"
                strNStudsJust(j, i) = "TBLR"
                strNStudsCopy(j, i) = ""
            Next i
        Next j
        ' Overrides the verdict cell's plain format, set by the loop above, with a centered bold
        ' format. This line must stay after that loop.
        strNStudsFmts(intNStudsRows - 1, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Bold;NoStrikeout;NoUnderline"

        'TITLE AND SUBTITLE
        strTitle = My.Resources.ResourceManager.GetString("RtfStuds_23", resCult)
        RTFUtils.writeLine(RTF, strTitle, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
        RTFUtils.newLine(RTF)

        'VERIFICATION
        strCaption = My.Resources.ResourceManager.GetString("RtfStuds_24", resCult) & GetStrComb(k, resCult)
        RTFUtils.WriteLine(RTF, strCaption, False, False, False, False, "", True, True)
        RTFUtils.newLine(RTF)

        'PIOLI ZONA PLASTICA
        strFile = RfAppPath & "/Bmp/PioliZonaPlastica.jpg"
        ' The image path joins RfAppPath and a fixed relative path with forward slashes.
        RTFUtils.appendImage(RTF, strFile, 3)
        RTFUtils.newLine(RTF)

        'STUDS TABLE
        RTFUtils.insertTable(RTF, strStudsCaps, objStudsOpt, strStudsFmts, strStudsJust, strStudsCopy, 100, "LEFT", 0)
        ' When k is outside [0,1], the second table is not written. For example, k = 1 writes the
        ' table, while k = 1.2 or k = -0.1 writes the message instead.
        If SezF3b.VerComb(k).k > 1.0# Or SezF3b.VerComb(k).k < 0.0# Then
            strCaption = My.Resources.ResourceManager.GetString("RtfStuds_37", resCult)
            RTFUtils.writeLine(RTF, strCaption, False, False, False, False, "", True, True)
            RTFUtils.newLine(RTF)
        Else
            'N STUDS TABLE
            RTFUtils.insertTable(RTF, strNStudsCaps, objNStudsOpt, strNStudsFmts, strNStudsJust, strNStudsCopy, 100, "LEFT", 0)
        End If


    End Sub
    ''' <summary>
    ''' Writes a 5×2 table for the studs at the deck ends. It compares the studs required by SezF2b
    ''' with the studs provided per metre, and shows vLk from SezF2b and SezF3a and their factored
    ''' sum.
    ''' </summary>
    Public Sub StudsDeckEnds(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal SezF2b As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal AccPioli As CAccPioli, Optional ByVal IsULS As Boolean = True)
        Dim strStStrings, strTitle As String
        Dim strNStudFunc, strNStudFunc1, strNStudFunc2, strNStudFunc3 As String
        Dim intNumRows, intNumCols As Integer

        'STRINGS
        strTitle = My.Resources.ResourceManager.GetString("RtfStuds_38", resCult)

        strNStudFunc1 = My.Resources.ResourceManager.GetString("RtfStuds_39", resCult)
        strNStudFunc2 = My.Resources.ResourceManager.GetString("RtfStuds_40", resCult)
        strNStudFunc3 = My.Resources.ResourceManager.GetString("RtfStuds_41", resCult)
        ' This label heads row 3, which compares the required and provided stud counts.
        strNStudFunc = My.Resources.ResourceManager.GetString("RtfStuds_42", resCult)
        Dim aboveOK = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        Dim belowOK = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)
        Dim notOK = My.Resources.ResourceManager.GetString("RtfShear_43", resCult)

        'TABLE
        intNumRows = 5
        intNumCols = 2

        Dim strNStudStr(,) As String
        ReDim strNStudStr(intNumRows - 1, intNumCols - 1)
        ' Rows 0 and 1 show the two vLk values. Row 2 shows how the design value is combined from
        ' them.
        strNStudStr(0, 0) = strNStudFunc1 & vLk() & N_mm()
        strNStudStr(1, 0) = strNStudFunc2 & vLk() & N_mm()
        strNStudStr(2, 0) = strNStudFunc3 & vLEd() & N_mm()
        strNStudStr(3, 0) = strNStudFunc & "n min " & Invm()
        ' True when the magnitude of the required count does not exceed the provided count per
        ' metre. NPioliMetro passes through a string conversion and back to Double before the
        ' comparison. For example, -3.4 against 5 gives 3.4 ≤ 5, which is True.
        Dim NpioliOK = Math.Abs(SezF2b.NpioliRitVarTerm) <= CDbl(CStr(SezF2b.NPioliMetro))

        ' The verdict sits in column 0 of the last row, and column 1 of that row stays Nothing.
        strNStudStr(4, 0) = IIf(NpioliOK, aboveOK, belowOK)

        strNStudStr(0, 1) = Math.Round(SezF2b.vLk, 0)
        strNStudStr(1, 1) = Math.Round(SezF3a.vLk, 0)
        ' Shows GammaQ*vLk + GammaQ*vLk with the rounded inputs. The total on the right is
        ' vLEdRitVarTerm read from SezF2b, not the sum computed here.
        strNStudStr(2, 1) = SezF2b.GammaQ & "*" & Math.Round(SezF2b.vLk, 0) & " + " & SezF3a.GammaQ & "*" & Math.Round(SezF3a.vLk, 0) & " = " & Math.Round(SezF2b.vLEdRitVarTerm, 0)
        ' The sign shown follows NpioliOK, not a fresh comparison. For example, 3.44 and 5 give
        ' "3.4 < 5", and equal counts also show " < ".
        strNStudStr(3, 1) = Math.Round(SezF2b.NpioliRitVarTerm, 1) & IIf(NpioliOK, " < ", " > ") & Math.Round(SezF2b.NPioliMetro, 0)

        Dim objStudsOpt(,) As Object

        Dim fmtStr(,), justStr(,), copyStr(,) As String
        ReDim fmtStr(intNumRows - 1, intNumCols - 1)
        ReDim justStr(intNumRows - 1, intNumCols - 1)
        ReDim copyStr(intNumRows - 1, intNumCols - 1)

        For ii = 0 To intNumRows - 1
            For jj = 0 To intNumCols - 1
                fmtStr(ii, jj) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";NoStrikeout;NoUnderline"
                justStr(ii, jj) = "TBLR"
                copyStr(ii, jj) = ""
            Next jj
        Next ii
        ' The verdict cell gets a bold, centered format in place of the plain one from the loop.
        fmtStr(4, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";bold;center;NoStrikeout;NoUnderline"

        ReDim objStudsOpt(intNumRows - 1, intNumCols)

        'CAPTION
        For i = 0 To intNumRows - 2
            objStudsOpt(i, 0) = 2
            objStudsOpt(i, 1) = 3
            objStudsOpt(i, 2) = 1
        Next
        objStudsOpt(intNumRows - 1, 0) = 1
        objStudsOpt(intNumRows - 1, 1) = 1

        'WRITE
        'TITLE AND SUBTITLE
        RTFUtils.writeLine(RTF, strTitle, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
        RTFUtils.newLine(RTF)
        strStStrings = My.Resources.ResourceManager.GetString("RtfStuds_43", resCult)
        ' The subtitle is written just before the table, which is 80 wide where the plastic-zone
        ' tables use 100.
        RTFUtils.writeLine(RTF, strStStrings, True, False, False, False, "", True, True)

        RTFUtils.insertTable(RTF, strNStudStr, objStudsOpt, fmtStr, justStr, copyStr, 80, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' Writes the web breathing section for combination idComb. It writes a heading, the force and
    ''' moment output and the section stresses, then a 16×2 table for the whole web panel. When
    ''' SezF3b has more than one panel, a second table with one column per sub-panel follows. All
    ''' values are read from SezF3b.VerComb(idComb); the other phases are only passed on to the two
    ''' helper writers.
    ''' </summary>
    Public Sub SLEWebBreathing(ByVal RTF As StreamWriter, ByVal resCult As CultureInfo, ByVal idComb As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF2aCrkd As CSezioneFase, ByVal SezF2bCrkd As CSezioneFase, ByVal SezF2cCrkd As CSezioneFase, ByVal SezF3aCrkd As CSezioneFase, ByVal SezF3bCrkd As CSezioneFase, ByVal ClsPerm As CCls)
        Dim strTitle As String
        Dim strTitlePanels As String

        'get strings
        strTitle = My.Resources.ResourceManager.GetString("RtfWebBreating_00", resCult) & GetStrComb(idComb, resCult)

        Dim aboveOK = My.Resources.ResourceManager.GetString("RtfShear_16", resCult)
        Dim belowOK = My.Resources.ResourceManager.GetString("RtfShear_17", resCult)

        'nRows
        Dim intRows As Integer = 16
        Dim intCols As Integer = 2
        ' Declared with fixed bounds, so row 0 is the header and rows 1 to 15 pair a symbol label
        ' with its value.
        Dim strTableCaptionsWebBreathing(intRows - 1, intCols - 1) As String
        Dim strTableFormatsWebBreathing(intRows - 1, intCols - 1) As String
        Dim strTableJustysWebBreathing(intRows - 1, intCols - 1) As String
        Dim strTableCopiesWebBreathing(intRows - 1, intCols - 1) As String
        Dim objTableOptsWebBreathing(intRows - 1, intCols) As Object

        'web breathing caption strings
        strTableCaptionsWebBreathing(0, 0) = " "
        strTableCaptionsWebBreathing(0, 1) = My.Resources.ResourceManager.GetString("RtfMainPropStr_3", resCult)

        strTableCaptionsWebBreathing(1, 0) = "b (mm)"

        strTableCaptionsWebBreathing(2, 0) = SigmaSup() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(3, 0) = SigmaInf() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(4, 0) = SigmaEd() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(5, 0) = Ksigma() & "   "

        strTableCaptionsWebBreathing(6, 0) = Sigcr0E() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(7, 0) = TauEd() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(8, 0) = SigCrP() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(9, 0) = SigCrC() & " (" & N_mm2() & ")"


        strTableCaptionsWebBreathing(10, 0) = csi() & "   "

        strTableCaptionsWebBreathing(11, 0) = SigCr() & " (" & N_mm2() & ")"

        strTableCaptionsWebBreathing(12, 0) = Ktau() & "   "

        strTableCaptionsWebBreathing(13, 0) = Ktausl() & "   "

        strTableCaptionsWebBreathing(14, 0) = My.Resources.ResourceManager.GetString("RtfFatigue_12", resCult)


        strTableCaptionsWebBreathing(15, 0) = My.Resources.ResourceManager.GetString("FormOutput_Msg94", resCult)

        ' Rows 8 to 13 read values stored on the combination itself; the other value rows read its
        ' WebPannel.
        Dim vc As CVerifiche = SezF3b.VerComb(idComb)
        strTableCaptionsWebBreathing(1, 1) = Math.Round(vc.WebPannel.b, 1)
        strTableCaptionsWebBreathing(2, 1) = Math.Round(vc.WebPannel.Sigmasup, 2)
        strTableCaptionsWebBreathing(3, 1) = Math.Round(vc.WebPannel.Sigmainf, 2)
        strTableCaptionsWebBreathing(4, 1) = Math.Round(vc.WebPannel.SigmaEd, 2)
        strTableCaptionsWebBreathing(5, 1) = Math.Round(vc.WebPannel.Ksigma, 2)
        strTableCaptionsWebBreathing(6, 1) = Math.Round(vc.WebPannel.Sigmacr0E, 2)
        strTableCaptionsWebBreathing(7, 1) = Math.Round(vc.WebPannel.TauEd, 2)

        strTableCaptionsWebBreathing(8, 1) = Math.Round(vc.SigmacrPlate, 2)
        strTableCaptionsWebBreathing(9, 1) = Math.Round(vc.SigmacrColumn, 2)

        strTableCaptionsWebBreathing(10, 1) = Math.Round(vc.csi, 3)
        strTableCaptionsWebBreathing(11, 1) = Math.Round(vc.SigmaCr, 2)
        strTableCaptionsWebBreathing(12, 1) = Math.Round(vc.Ktau, 2)
        strTableCaptionsWebBreathing(13, 1) = Math.Round(vc.Ktausl, 2)
        strTableCaptionsWebBreathing(14, 1) = Math.Round(vc.WebPannel.WebBreathingCoeff, 3)


        ' Row 15 holds the verdict, and the verdict text goes in the value column, unlike the stud
        ' tables.
        strTableCaptionsWebBreathing(15, 1) = IIf(vc.WebPannel.WebBreathingCheck, aboveOK, belowOK)


        vc = Nothing

        'captions formats
        For j = 0 To intCols - 1
            ' The three format passes overwrite one another in order. Cell (0,0) ends up
            ' left-aligned, cell (0,1) keeps the centered italic header format, and every cell in
            ' rows 1 to 15 ends up right-aligned. Reordering the loops changes the result.
            strTableFormatsWebBreathing(0, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
            strTableJustysWebBreathing(0, j) = "TBLR"
            strTableCopiesWebBreathing(0, j) = ""
        Next j
        For i = 0 To intRows - 1
            strTableFormatsWebBreathing(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
            strTableJustysWebBreathing(i, 0) = "TBLR"
            strTableCopiesWebBreathing(i, 0) = ""
        Next i

        For i = 1 To intRows - 1
            For j = 0 To intCols - 1
                ' This pass also overwrites the left alignment set on column 0 for rows 1 and
                ' below.
                strTableFormatsWebBreathing(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
                strTableJustysWebBreathing(i, j) = "TBLR"
                strTableCopiesWebBreathing(i, j) = ""
            Next j
        Next i

        'CAPTION
        For i = 0 To intRows - 1
            ' Column 0 of every row gets option 2, and columns 1 to intCols get 1. The options
            ' array is one column wider than the captions.
            objTableOptsWebBreathing(i, 0) = 2
            For j = 1 To intCols
                objTableOptsWebBreathing(i, j) = 1
            Next j
        Next i



        'web breathing subpanel table
        Dim nrows_webBreathing_subpan As Integer = 14
        ' Two sub-panels give 3 columns, a label column plus two values; any other count gives 4.
        ' The arrays are sized here even when NPanel is 1, but they are filled and written only
        ' when NPanel is greater than 1.
        Dim ncols_webBreathing_subpan As Integer = IIf(SezF3b.NPanel = 2, 3, 4)
        Dim strCaptionsWebBreathingSubPanels(nrows_webBreathing_subpan - 1, ncols_webBreathing_subpan - 1) As String
        Dim strFormatsWebBreathingSubPanels(nrows_webBreathing_subpan - 1, ncols_webBreathing_subpan - 1) As String
        Dim strJustysWebBreathingSubPanels(nrows_webBreathing_subpan - 1, ncols_webBreathing_subpan - 1) As String
        Dim strCopiesWebBreathingSubPanels(nrows_webBreathing_subpan - 1, ncols_webBreathing_subpan - 1) As String
        Dim objOptsWebBreathingSubPanels(nrows_webBreathing_subpan - 1, ncols_webBreathing_subpan) As Object

        If SezF3b.NPanel > 1 Then
            'captions strings
            strCaptionsWebBreathingSubPanels(0, 0) = " "
            strCaptionsWebBreathingSubPanels(0, 1) = My.Resources.ResourceManager.GetString("RtfEffectiveStress_20", resCult)
            strCaptionsWebBreathingSubPanels(0, 2) = My.Resources.ResourceManager.GetString("RtfEffectiveStress_21", resCult)
            ' Column 3 gets a header and values only when NPanel is exactly 3.
            If SezF3b.NPanel = 3 Then strCaptionsWebBreathingSubPanels(0, 3) = My.Resources.ResourceManager.GetString("RtfEffectiveStress_22", resCult)

            strCaptionsWebBreathingSubPanels(1, 0) = "b (mm)"

            strCaptionsWebBreathingSubPanels(2, 0) = SigmaSup() & " (" & N_mm2() & ")"

            strCaptionsWebBreathingSubPanels(3, 0) = SigmaInf() & " (" & N_mm2() & ")"

            strCaptionsWebBreathingSubPanels(4, 0) = SigmaEd() & " (" & N_mm2() & ")"

            strCaptionsWebBreathingSubPanels(5, 0) = TauEd() & " (" & N_mm2() & ")"

            strCaptionsWebBreathingSubPanels(6, 0) = Sigcr0E() & " (" & N_mm2() & ")"

            strCaptionsWebBreathingSubPanels(7, 0) = Psi() & "   "

            strCaptionsWebBreathingSubPanels(8, 0) = Ksigma() & "   "

            strCaptionsWebBreathingSubPanels(9, 0) = SigCr() & " (" & N_mm2() & ")"

            strCaptionsWebBreathingSubPanels(10, 0) = Ktau() & "   "

            strCaptionsWebBreathingSubPanels(11, 0) = taucr() & "   "

            strCaptionsWebBreathingSubPanels(12, 0) = My.Resources.ResourceManager.GetString("RtfFatigue_12", resCult)

            strCaptionsWebBreathingSubPanels(13, 0) = My.Resources.ResourceManager.GetString("FormOutput_Msg94", resCult)

            ' The 14-element buffer is shared across sub-panels. Each fill overwrites indices 1 to
            ' 13, so each column must be copied out before the next call. Index 0 is never
            ' written.
            Dim clmn(13) As String
            ' The array reference is passed, so the values the helper writes into clmn are visible
            ' here.
            FillSubPanelsWebBreathingTable(SezF3b.VerComb(idComb).SubPannel1, clmn, resCult)
            For i = 1 To 13
                strCaptionsWebBreathingSubPanels(i, 1) = clmn(i)
            Next

            FillSubPanelsWebBreathingTable(SezF3b.VerComb(idComb).SubPannel2, clmn, resCult)
            For i = 1 To 13
                strCaptionsWebBreathingSubPanels(i, 2) = clmn(i)
            Next

            If SezF3b.NPanel = 3 Then
                FillSubPanelsWebBreathingTable(SezF3b.VerComb(idComb).SubPannel3, clmn, resCult)
                For i = 1 To 13
                    strCaptionsWebBreathingSubPanels(i, 3) = clmn(i)
                Next
            End If

            'captions formats
            For j = 0 To ncols_webBreathing_subpan - 1
                ' As in the panel table, later passes overwrite earlier ones. The header keeps
                ' italic centering except in column 0, and rows 1 and below are right-aligned.
                strFormatsWebBreathingSubPanels(0, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
                strJustysWebBreathingSubPanels(0, j) = "TBLR"
                strCopiesWebBreathingSubPanels(0, j) = ""
            Next j
            For i = 0 To nrows_webBreathing_subpan - 1
                strFormatsWebBreathingSubPanels(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
                strJustysWebBreathingSubPanels(i, 0) = "TBLR"
                strCopiesWebBreathingSubPanels(i, 0) = ""
            Next i

            For i = 1 To nrows_webBreathing_subpan - 1
                For j = 0 To ncols_webBreathing_subpan - 1
                    strFormatsWebBreathingSubPanels(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
                    strJustysWebBreathingSubPanels(i, j) = "TBLR"
                    strCopiesWebBreathingSubPanels(i, j) = ""
                Next j
            Next i

            'Caption
            For i = 0 To nrows_webBreathing_subpan - 1
                ' Option 0 of each row equals the column count of this table: 3 for two
                ' sub-panels, otherwise 4.
                If SezF3b.NPanel = 2 Then
                    objOptsWebBreathingSubPanels(i, 0) = 3
                Else
                    objOptsWebBreathingSubPanels(i, 0) = 4
                End If

                For j = 1 To ncols_webBreathing_subpan
                    objOptsWebBreathingSubPanels(i, j) = 1
                Next j
            Next i


        End If

        'WRITE 

        RTFUtils.writeLine(RTF, strTitle, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
        RTFUtils.newLine(RTF)
        ' Output order is heading, force and moment output, section stresses, panel table, then
        ' the sub-panel table. SezF3aCrkd is passed among the phase sections here.
        WriteForceMoments(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3aCrkd, SezF3b, False, "")

        SectionStress(RTF, resCult, idComb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCrkd, SezF2bCrkd, SezF2cCrkd, SezF3aCrkd, SezF3bCrkd, ClsPerm, False, False, False, "", False, False)

        strTitlePanels = My.Resources.ResourceManager.GetString("RtfWebBreating_01", resCult) & " " & GetStrComb(idComb, resCult)

        RTFUtils.writeLine(RTF, strTitlePanels, True, False, False, False, "", True, True)

        ' The panel table is written for every panel count. The sub-panel table below depends on
        ' the same NPanel test used when its arrays were filled.
        RTFUtils.insertTable(RTF, strTableCaptionsWebBreathing, objTableOptsWebBreathing, strTableFormatsWebBreathing, strTableJustysWebBreathing, strTableCopiesWebBreathing, 50, "LEFT", 0)


        If SezF3b.NPanel > 1 Then
            strTitlePanels = My.Resources.ResourceManager.GetString("RtfWebBreating_02", resCult) & " " & GetStrComb(idComb, resCult)

            RTFUtils.writeLine(RTF, strTitlePanels, True, False, False, False, "", True, True)

            ' Writes arrays that were filled only under the NPanel > 1 test above, so the two
            ' conditions must stay the same.
            RTFUtils.insertTable(RTF, strCaptionsWebBreathingSubPanels, objOptsWebBreathingSubPanels, strFormatsWebBreathingSubPanels, strJustysWebBreathingSubPanels, strCopiesWebBreathingSubPanels, 50, "LEFT", 0)

        End If
    End Sub

    ''' <summary>
    ''' Fills indices 1 to 13 of Clmn, in the row order of the sub-panel table in SLEWebBreathing,
    ''' from one web sub-panel, and leaves index 0 untouched. Clmn needs at least 14 elements. The
    ''' array is passed by value, but its elements are shared with the caller, so the writes reach
    ''' the caller's buffer.
    ''' </summary>
    Public Sub FillSubPanelsWebBreathingTable(ByVal Panel As CPannelliAnima, ByVal Clmn() As String, ByVal resCult As CultureInfo)
        With Panel
            Clmn(1) = Math.Round(.b, 1)
            Clmn(2) = Math.Round(.Sigmasup, 2)
            Clmn(3) = Math.Round(.Sigmainf, 2)
            Clmn(4) = Math.Round(.SigmaEd, 2)
            Clmn(5) = Math.Round(.TauEd, 2)
            Clmn(6) = Math.Round(.Sigmacr0E, 2)
            ' Rounding precision differs by row. psi and the coefficient keep 3 decimals, and
            ' Ksigma keeps only 1. Math.Round rounds halves to even, so 0.125 to two decimals
            ' gives 0.12.
            Clmn(7) = Math.Round(.psi, 3)
            Clmn(8) = Math.Round(.Ksigma, 1)
            Clmn(9) = Math.Round(.SigmacrPlate, 2)
            Clmn(10) = Math.Round(.Ktau, 2)
            Clmn(11) = Math.Round(.taucr, 2)
            Clmn(12) = Math.Round(.WebBreathingCoeff, 3)
            ' The verdict labels are looked up again on each call, using the same keys as the
            ' panel table.
            Clmn(13) = IIf(.WebBreathingCheck, My.Resources.ResourceManager.GetString("RtfShear_16", resCult), My.Resources.ResourceManager.GetString("RtfShear_17", resCult))

        End With
    End Sub

End Module
