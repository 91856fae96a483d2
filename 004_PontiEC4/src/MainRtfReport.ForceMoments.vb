' Builds the RTF report tables that show one structural section across its construction phases.
' WriteForceMoments fills a 10-by-5 string grid with localized row and column labels and the N, V,
' M and T values for one load combination in each phase. It sets the format of every cell, writes
' a heading line and then emits the table through RTFUtils. FillGeometricProperties fills 17-by-7
' arrays supplied by the caller with either gross or effective section properties for six phases,
' and it writes nothing itself. The caller must size those arrays and insert the table afterwards.
Option Strict Off
Option Explicit On

Imports Lorvilor.Utils.RTF
Imports QuadeTro
Imports System.IO
Imports System.Math
Imports PontiEC4.Funzioni

Partial Module MainRtfReport

#Region "Stampa caratteristiche geometriche"

#Region "Output per fasi - Fase Fessurata"

#Region "CollaboranteCompleto - Ass3"

    ''' <summary>
    ''' Row 0 holds the column headers and column 0 holds the row labels. Rows 1 to 9 come from
    ''' SezF1, SezF2a, SezF2b, a row derived from SezF2b, SezF2c, SezF3aCr, SezF3a and two rows from
    ''' SezF3b. idComb must be a valid index into Comb for every phase object. It must also be valid
    ''' for SezF3b.VerComb when IsFatigue is False.
    ''' </summary>
    Sub WriteForceMoments(ByVal RTF As StreamWriter, ByVal resCult As Globalization.CultureInfo, _
                          ByVal idComb As Integer, _
                          ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, _
                          ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, _
                          ByVal SezF3a As CSezioneFase, ByVal SezF3aCr As CSezioneFase, _
                          ByVal SezF3b As CSezioneFase, _
                          Optional ByVal IsFatigue As Boolean = False, _
                          Optional ByVal StrInfo As String = "")

        ' Every grid array is dimensioned from these two counts. Adding a row means changing them
        ' together with the label, value and format assignments below.
        Dim NRows As Integer = 10
        Dim NCols As Integer = 5

        ' Format parameters
        Dim DataTable(NRows - 1, NCols - 1) As String
        Dim cellContentsFormatting(NRows - 1, NCols - 1) As String
        Dim cellBorderStyle(NRows - 1, NCols - 1) As String
        Dim cellShadingPattern(NRows - 1, NCols - 1) As String
        ' This array has one more column (0 to NCols) than the data grid, and the loop further
        ' down fills every one of those columns.
        Dim ColumnWidths(NRows - 1, NCols) As Object
        Dim s As String

        DataTable(0, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_03", resCult)
        DataTable(0, 1) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_04", resCult)
        DataTable(0, 2) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_05", resCult)
        DataTable(0, 3) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_06", resCult)
        DataTable(0, 4) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_07", resCult)

        DataTable(1, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_08", resCult)
        DataTable(2, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_09", resCult)
        DataTable(3, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_10", resCult)
        DataTable(4, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_11", resCult)
        DataTable(5, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_12", resCult)
        DataTable(6, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_13", resCult)
        DataTable(7, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_14", resCult)
        ' In fatigue mode rows 8 and 9 share the same label resource and show the maximum and
        ' minimum values. Otherwise row 8 shows the SezF3b combination and row 9 shows the totals
        ' from VerComb.
        If IsFatigue Then
            DataTable(8, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_30", resCult)
            DataTable(9, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_30", resCult)
        Else
            DataTable(8, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_15", resCult)
            DataTable(9, 0) = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_16", resCult)
        End If

        DataTable(1, 1) = EngFmt(SezF1.Comb(idComb).N, 2)
        DataTable(2, 1) = EngFmt(SezF2a.Comb(idComb).N, 2)
        DataTable(3, 1) = EngFmt(SezF2b.Comb(idComb).N, 2)
        ' Row 4 has no Comb entry of its own. Its N is NcRit times GammaPsiRit, so NcRit 100 with
        ' GammaPsiRit 1.2 displays 120. Its V and T cells are the literal "0".
        DataTable(4, 1) = EngFmt(SezF2b.NcRit * SezF2b.Comb(idComb).GammaPsiRit, 2)
        DataTable(5, 1) = EngFmt(SezF2c.Comb(idComb).N, 2)
        DataTable(6, 1) = EngFmt(SezF3aCr.Comb(idComb).N, 2)
        ' Row 7 adds a term contribution to the combination value of SezF3a. For example, N 50,
        ' NcTerm 20 and GammaPsiTerm 1.5 give 50 + 30 = 80.
        DataTable(7, 1) = EngFmt(SezF3a.Comb(idComb).N + SezF3a.NcTerm * SezF3a.Comb(idComb).GammaPsiTerm, 2)
        If IsFatigue Then
            DataTable(8, 1) = EngFmt(SezF3b.Comb(idComb).N_max, 2)
            DataTable(9, 1) = EngFmt(SezF3b.Comb(idComb).N_min, 2)
        Else
            DataTable(8, 1) = EngFmt(SezF3b.Comb(idComb).N, 2)
            DataTable(9, 1) = EngFmt(SezF3b.VerComb(idComb).NEdtot, 2)
        End If

        DataTable(1, 2) = EngFmt(SezF1.Comb(idComb).V, 2)
        DataTable(2, 2) = EngFmt(SezF2a.Comb(idComb).V, 2)
        DataTable(3, 2) = EngFmt(SezF2b.Comb(idComb).V, 2)
        DataTable(4, 2) = "0"
        DataTable(5, 2) = EngFmt(SezF2c.Comb(idComb).V, 2)
        DataTable(6, 2) = EngFmt(SezF3aCr.Comb(idComb).V, 2)
        DataTable(7, 2) = EngFmt(SezF3a.Comb(idComb).V, 2)
        If IsFatigue Then
            DataTable(8, 2) = EngFmt(SezF3b.Comb(idComb).V_max, 2)
            DataTable(9, 2) = EngFmt(SezF3b.Comb(idComb).V_min, 2)
        Else
            DataTable(8, 2) = EngFmt(SezF3b.Comb(idComb).V, 2)
            DataTable(9, 2) = EngFmt(SezF3b.VerComb(idComb).VEdtot, 2)
        End If

        DataTable(1, 3) = EngFmt(SezF1.Comb(idComb).M, 2)
        DataTable(2, 3) = EngFmt(SezF2a.Comb(idComb).M, 2)
        DataTable(3, 3) = EngFmt(SezF2b.Comb(idComb).M, 2)
        ' McRit is divided by 1000 before the factor is applied, although NcRit above is not. For
        ' example, McRit 2000000 with GammaPsiRit 1 displays 2000.
        DataTable(4, 3) = EngFmt(SezF2b.McRit / 1000 * SezF2b.Comb(idComb).GammaPsiRit, 2)
        DataTable(5, 3) = EngFmt(SezF2c.Comb(idComb).M, 2)
        DataTable(6, 3) = EngFmt(SezF3aCr.Comb(idComb).M, 2)
        ' The same divide-by-1000 is applied to McTerm before it is scaled and added. M 10 with
        ' McTerm 4000 and GammaPsiTerm 1.5 gives 10 + 6 = 16.
        DataTable(7, 3) = EngFmt(SezF3a.Comb(idComb).M + SezF3a.McTerm / 1000 * SezF3a.Comb(idComb).GammaPsiTerm, 2)
        If IsFatigue Then
            DataTable(8, 3) = EngFmt(SezF3b.Comb(idComb).M_max, 2)
            DataTable(9, 3) = EngFmt(SezF3b.Comb(idComb).M_min, 2)
        Else
            DataTable(8, 3) = EngFmt(SezF3b.Comb(idComb).M, 2)
            DataTable(9, 3) = EngFmt(SezF3b.VerComb(idComb).MEdtot, 2)
        End If

        DataTable(1, 4) = EngFmt(SezF1.Comb(idComb).T, 2)
        DataTable(2, 4) = EngFmt(SezF2a.Comb(idComb).T, 2)
        DataTable(3, 4) = EngFmt(SezF2b.Comb(idComb).T, 2)
        DataTable(4, 4) = "0"
        DataTable(5, 4) = EngFmt(SezF2c.Comb(idComb).T, 2)
        DataTable(6, 4) = EngFmt(SezF3aCr.Comb(idComb).T, 2)
        DataTable(7, 4) = EngFmt(SezF3a.Comb(idComb).T, 2)
        If IsFatigue Then
            DataTable(8, 4) = EngFmt(SezF3b.Comb(idComb).T_max, 2)
            DataTable(9, 4) = EngFmt(SezF3b.Comb(idComb).T_min, 2)
        Else
            DataTable(8, 4) = EngFmt(SezF3b.Comb(idComb).T, 2)
            DataTable(9, 4) = EngFmt(SezF3b.VerComb(idComb).TEdtot, 2)
        End If

        ' Each format string is semicolon-separated: font name, font size times 10, alignment,
        ' then style flags. The header row is centered and italic. The column-0 loop that follows
        ' overwrites cell (0,0), so that corner ends up left-aligned and not italic.
        For i As Integer = 0 To NCols - 1
            cellContentsFormatting(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
            cellBorderStyle(0, i) = "TBLR"
            cellShadingPattern(0, i) = ""
        Next

        For i As Integer = 0 To NRows - 1
            cellContentsFormatting(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
            cellBorderStyle(i, 0) = "TBLR"
            cellShadingPattern(i, 0) = ""
        Next

        ' Every numeric cell is right-aligned. The loops start at 1 so that the header row and
        ' label column keep the formats set above.
        For i As Integer = 1 To NRows - 1
            For j As Integer = 1 To NCols - 1
                cellContentsFormatting(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
                cellBorderStyle(i, j) = "TBLR"
                cellShadingPattern(i, j) = ""
            Next
        Next

        For i As Integer = 0 To NRows - 1
            ColumnWidths(i, 0) = 5
            For j As Integer = 1 To NCols
                ColumnWidths(i, j) = 1
            Next
        Next

        ' The heading joins the resource text, StrInfo and the combination description with single
        ' spaces. When StrInfo is empty, two consecutive spaces appear.
        s = My.Resources.ResourceManager.GetString("RtfSLUClassFlexStr_02", resCult) & " " & StrInfo & " " & GetStrComb(idComb, resCult)

        RTFUtils.writeLine(RTF, s, True, False, False, False, "", True, True)

        RTFUtils.insertTable(RTF, DataTable, ColumnWidths, cellContentsFormatting, cellBorderStyle, cellShadingPattern, 50, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' All arrays are filled in place and must have at least 17 rows and 7 columns, and
    ''' ColumnWidths needs 8 columns. idcomb is read only when IsGrossSection is False. Column 0
    ''' holds the labels and columns 1 to 6 hold, in order, SezF1, SezF2a, SezF2b, SezF2c, SezF3b
    ''' and SezCracked.
    ''' </summary>
    Sub FillGeometricProperties(ByVal DataTable As String(,), ByVal cellContentsFormatting As String(,), ByVal cellBorderStyle As String(,), ByVal cellShadingPattern As String(,), _
                           ByVal ColumnWidths As Object(,), ByVal resCult As Globalization.CultureInfo, _
                           ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, _
                           ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, _
                           ByVal SezF3b As CSezioneFase, ByVal SezCracked As CSezioneFase, _
                           Optional ByVal IsGrossSection As Boolean = True, _
                           Optional ByVal idcomb As Integer = 0)

        Dim NRows As Integer = 17
        Dim NCols As Integer = 7

        ' The gross layout ends with an nE row. The effective layout instead inserts a DeltaZGeff
        ' row at row 3, which shifts every later label down one row and pushes the last Syeff
        ' label into row 16. Both layouts skip modulus index 2, matching the values filled below.
        If IsGrossSection Then

            DataTable(0, 0) = ""
            DataTable(1, 0) = "A " & mm2()
            DataTable(2, 0) = zG() & mm()
            DataTable(3, 0) = Jy() & mm4()
            DataTable(4, 0) = Wy(0) & mm3()
            DataTable(5, 0) = Wy(1) & mm3()
            DataTable(6, 0) = Wy(3) & mm3()
            DataTable(7, 0) = Wy(4) & mm3()
            DataTable(8, 0) = Wy(5) & mm3()
            DataTable(9, 0) = Wy(6) & mm3()
            DataTable(10, 0) = Wy(7) & mm3()
            DataTable(11, 0) = Wy(8) & mm3()
            DataTable(12, 0) = Sy(1) & mm3()
            DataTable(13, 0) = Sy(2) & mm3()
            DataTable(14, 0) = Sy(3) & mm3()
            DataTable(15, 0) = Sy(4) & mm3()
            DataTable(16, 0) = "n\\sub E\\nosupersub "

        Else

            DataTable(0, 0) = ""
            DataTable(1, 0) = "A " & mm2()
            DataTable(2, 0) = zG() & mm()
            DataTable(3, 0) = DeltaZGeff() & mm()
            DataTable(4, 0) = Jyeff() & mm4()
            DataTable(5, 0) = Wyeff(0) & mm3()
            DataTable(6, 0) = Wyeff(1) & mm3()
            DataTable(7, 0) = Wyeff(3) & mm3()
            DataTable(8, 0) = Wyeff(4) & mm3()
            DataTable(9, 0) = Wyeff(5) & mm3()
            DataTable(10, 0) = Wyeff(6) & mm3()
            DataTable(11, 0) = Wyeff(7) & mm3()
            DataTable(12, 0) = Wyeff(8) & mm3()
            DataTable(13, 0) = Syeff(1) & mm3()
            DataTable(14, 0) = Syeff(2) & mm3()
            DataTable(15, 0) = Syeff(3) & mm3()
            DataTable(16, 0) = Syeff(4) & mm3()

        End If

        ' Cell (0,0) is blanked again here, so both label branches end with the same header row.
        DataTable(0, 0) = ""
        DataTable(0, 1) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase1", resCult)
        DataTable(0, 2) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase2a", resCult)
        DataTable(0, 3) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase2b", resCult)
        DataTable(0, 4) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase2c", resCult)
        DataTable(0, 5) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Phase3", resCult)
        DataTable(0, 6) = My.Resources.ResourceManager.GetString("FormInpSollecitazioni_Cracked", resCult)

        ' The Select Case replaces the SezF3b default for every i from 1 to 6, so each column
        ' reads its own phase object.
        For i As Integer = 1 To NCols - 1

            If IsGrossSection Then

                Dim CurrSez As CSezioneFase = SezF3b

                Select Case i
                    Case 1 : CurrSez = SezF1
                    Case 2 : CurrSez = SezF2a
                    Case 3 : CurrSez = SezF2b
                    Case 4 : CurrSez = SezF2c
                    Case 5 : CurrSez = SezF3b
                    Case 6 : CurrSez = SezCracked
                End Select

                DataTable(1, i) = EngFmt(CurrSez.Area, 3)
                ' zG and nE are rounded to 3 decimals instead of passing through EngFmt. The
                ' Double result is stored in a String cell through the implicit conversion that
                ' Option Strict Off allows, so it uses the current culture rather than resCult.
                DataTable(2, i) = Round(CurrSez.zG, 3)
                DataTable(3, i) = EngFmt(CurrSez.Jy, 3)
                ' CurrSez(0) uses the default indexed property of CSezioneFase. Indices 0, 1 and 3
                ' to 8 line up with the Wy labels in rows 4 to 11.
                DataTable(4, i) = EngFmt(CurrSez(0), 3)
                DataTable(5, i) = EngFmt(CurrSez(1), 3)
                DataTable(6, i) = EngFmt(CurrSez(3), 3)
                DataTable(7, i) = EngFmt(CurrSez(4), 3)
                DataTable(8, i) = EngFmt(CurrSez(5), 3)
                DataTable(9, i) = EngFmt(CurrSez(6), 3)
                DataTable(10, i) = EngFmt(CurrSez(7), 3)
                DataTable(11, i) = EngFmt(CurrSez(8), 3)
                DataTable(12, i) = EngFmt(CurrSez.Ssy(1), 3)
                DataTable(13, i) = EngFmt(CurrSez.Ssy(2), 3)
                DataTable(14, i) = EngFmt(CurrSez.Ssy(3), 3)
                DataTable(15, i) = EngFmt(CurrSez.Ssy(4), 3)
                DataTable(16, i) = Round(CurrSez.nE, 3)


            Else


                ' The effective values come from the CSollecitazioni at idcomb for each phase
                ' rather than from the phase object itself. DeltazG is rounded to 2 decimals,
                ' while the other values use 3.
                Dim CorrCurrSez As CSollecitazioni = SezF3b.Comb(idcomb)

                Select Case i
                    Case 1 : CorrCurrSez = SezF1.Comb(idcomb)
                    Case 2 : CorrCurrSez = SezF2a.Comb(idcomb)
                    Case 3 : CorrCurrSez = SezF2b.Comb(idcomb)
                    Case 4 : CorrCurrSez = SezF2c.Comb(idcomb)
                    Case 5 : CorrCurrSez = SezF3b.Comb(idcomb)
                    Case 6 : CorrCurrSez = SezCracked.Comb(idcomb)
                End Select

                DataTable(1, i) = EngFmt(CorrCurrSez.Aeff, 3)
                DataTable(2, i) = Round(CorrCurrSez.zGeff, 3)
                DataTable(3, i) = Round(CorrCurrSez.DeltazG, 2)
                DataTable(4, i) = EngFmt(CorrCurrSez.Jyeff, 3)
                DataTable(5, i) = EngFmt(CorrCurrSez.Wyeff(0), 3)
                DataTable(6, i) = EngFmt(CorrCurrSez.Wyeff(1), 3)
                DataTable(7, i) = EngFmt(CorrCurrSez.Wyeff(3), 3)
                DataTable(8, i) = EngFmt(CorrCurrSez.Wyeff(4), 3)
                DataTable(9, i) = EngFmt(CorrCurrSez.Wyeff(5), 3)
                DataTable(10, i) = EngFmt(CorrCurrSez.Wyeff(6), 3)
                DataTable(11, i) = EngFmt(CorrCurrSez.Wyeff(7), 3)
                DataTable(12, i) = EngFmt(CorrCurrSez.Wyeff(8), 3)
                DataTable(13, i) = EngFmt(CorrCurrSez.SsyEff(1), 3)
                DataTable(14, i) = EngFmt(CorrCurrSez.SsyEff(2), 3)
                DataTable(15, i) = EngFmt(CorrCurrSez.SsyEff(3), 3)
                DataTable(16, i) = EngFmt(CorrCurrSez.SsyEff(4), 3)

            End If

        Next


        ' Column 0 gets width 7 and columns 1 to NCols get width 1, which fills the extra
        ' ColumnWidths column as well.
        For j As Integer = 0 To NRows - 1
            ColumnWidths(j, 0) = 7
            For i As Integer = 1 To NCols
                ColumnWidths(j, i) = 1
            Next
        Next

        'row 0
        For i As Integer = 0 To NCols - 1
            cellContentsFormatting(0, i) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Center;Italic;NoStrikeout;NoUnderline"
            cellBorderStyle(0, i) = "TBLR"
            cellShadingPattern(0, i) = ""
        Next

        ' col 0
        For i As Integer = 0 To NRows - 1
            ' This loop runs after the header-row loop, so cell (0,0) ends up left-aligned and not
            ' italic, matching the layout of WriteForceMoments.
            cellContentsFormatting(i, 0) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Left;NoStrikeout;NoUnderline"
            cellBorderStyle(i, 0) = "TBLR"
            cellShadingPattern(i, 0) = ""
        Next
        ' Data cells are right-aligned. Starting at 1 keeps the header and label formats set by
        ' the two loops above.
        For i As Integer = 1 To NRows - 1
            For j As Integer = 1 To NCols - 1
                cellContentsFormatting(i, j) = RepSettings.Body_FontName & ";" & RepSettings.Body_FontSize * 10 & ";Right;NoStrikeout;NoUnderline"
                cellBorderStyle(i, j) = "TBLR"
                cellShadingPattern(i, j) = ""
            Next
        Next


    End Sub
#End Region

#End Region

#End Region


End Module
