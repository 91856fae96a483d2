' Builds one RTF table of bolt shear checks for connection idCnct under load combination idComb
' and writes it into File through RTF_Utils.insertTable. The grid has three side-by-side groups of
' three columns (label, SX value, DX value): columns 0–2 draw on ConnectTopFl, 3–5 on ConnectWeb
' and 6–8 on ConnectBotFl. Rows 2 to 4 and 13 to 15 fill all three groups, while rows 5 to 12 hold
' web-only quantities and leave the flange groups blank. Per-combination arrays are read at
' idComb, but AlfaV, Betap, Jp and FvRd take no combination index.
Imports PontiEC4.Funzioni
Imports Lorvilor.Utils.RTF


Partial Module ConnectionsRtfReport

    Public Sub WriteTableResDetailShearRes(ByVal File, ByVal idCnct, ByVal idComb, ByVal FontSize)

        ' The scaled size goes into every default style string, so a FontSize of 9 produces
        ' "Arial;90".
        FontSize = FontSize * 10

        Dim ii As Integer
        Dim jj As Integer

        Dim iRow As Integer = 16
        Dim iCol As Integer = 13 - 1

        ' With iRow 16 and iCol 12, the content arrays are 16 by 12, but only columns 0 to 8 are
        ' filled. Merge has one more column, holding a leading count plus nine spans.
        Dim strTabTxt(iRow - 1, iCol - 1) As Object
        Dim Merge(iRow - 1, iCol) As Object
        Dim TabStyle(iRow - 1, iCol - 1) As Object
        Dim TabContent(iRow - 1, iCol - 1) As Object
        Dim TabSymbol(iRow - 1, iCol - 1) As Object

        'Creazione matrici
        For ii = 0 To iRow - 1
            ' Defaults cover columns 0 to 8 only. The later Bold assignments replace the font
            ' string in those cells instead of adding to it.
            For jj = 0 To 8
                TabStyle(ii, jj) = "Arial" & ";" & FontSize
                TabContent(ii, jj) = ""
                TabSymbol(ii, jj) = ""
            Next
        Next

        'Style titolo tabella
        TabStyle(0, 0) = "Bold"

        For jj = 0 To 8
            TabStyle(2, jj) = "Bold;Italic"
        Next


        'Content degli spazi vuoti
        For jj = 0 To 8
            ' Row 1 is a row of blank cells between the title and the headers.
            strTabTxt(1, jj) = "  "
        Next
        ' Row 3 shows one alpha value per plate in the SX column, so the DX columns 2, 5 and 8 are
        ' blanked.
        For jj = 2 To 8 Step 3
            strTabTxt(3, jj) = "  "
        Next

        ' Jp has no SX/DX pair, so the web DX cell of row 6 stays blank.
        strTabTxt(6, 5) = "  "

        ' Rows 5 to 12 hold web-only results, so the flange groups are blanked in those rows.
        For ii = 5 To 13 - 1
            For jj = 0 To 2
                strTabTxt(ii, jj) = "  "
            Next
            For jj = 6 To 8
                strTabTxt(ii, jj) = "  "
            Next
        Next

        'Content delle prime 8 colonne riportate due volte
        'Content 1° Parte tabella
        'titolo tabella
        strTabTxt(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg43

        'riga 1
        For jj = 1 To 7 Step 3
            ' Msg170 goes to columns 1, 4 and 7 and Msg171 to columns 2, 5 and 8, repeating the
            ' same pair of headers over each group.
            strTabTxt(2, jj) = My.Resources.FormBoltedConnectionsOut_Msg170 'Top
            strTabTxt(2, jj + 1) = My.Resources.FormBoltedConnectionsOut_Msg171 'Bottom
        Next
        strTabTxt(2, 0) = My.Resources.FormBoltedConnectionsOut_Msg167
        strTabTxt(2, 3) = My.Resources.FormBoltedConnectionsOut_Msg168
        strTabTxt(2, 6) = My.Resources.FormBoltedConnectionsOut_Msg169

        For jj = 0 To 6 Step 3
            strTabTxt(3, jj) = AlphaV()
        Next

        strTabTxt(3, 1) = Math.Round(ConnectTopFl(idCnct).Materials.AlfaV, 3)
        strTabTxt(3, 4) = Math.Round(ConnectWeb(idCnct).Materials.AlfaV, 3)
        strTabTxt(3, 7) = Math.Round(ConnectBotFl(idCnct).Materials.AlfaV, 3)

        For jj = 0 To 6 Step 3
            strTabTxt(4, jj) = Betap_eq()
        Next

        'SX
        strTabTxt(4, 1) = Math.Round(ConnectTopFl(idCnct).Betap(ConnectTopFl(idCnct).d, ConnectTopFl(idCnct).timbSX), 3)
        strTabTxt(4, 2) = Math.Round(ConnectTopFl(idCnct).Betap(ConnectTopFl(idCnct).d, ConnectTopFl(idCnct).timbDX), 3)
        strTabTxt(4, 4) = Math.Round(ConnectWeb(idCnct).Betap(ConnectWeb(idCnct).d, ConnectWeb(idCnct).timbSX), 3)
        strTabTxt(4, 5) = Math.Round(ConnectWeb(idCnct).Betap(ConnectWeb(idCnct).d, ConnectWeb(idCnct).timbDX), 3)
        strTabTxt(4, 7) = Math.Round(ConnectBotFl(idCnct).Betap(ConnectBotFl(idCnct).d, ConnectBotFl(idCnct).timbSX), 3)
        strTabTxt(4, 8) = Math.Round(ConnectBotFl(idCnct).Betap(ConnectBotFl(idCnct).d, ConnectBotFl(idCnct).timbDX), 3)

        'Content 2° parte tabella
        'riga 1
        strTabTxt(5, 3) = Mb_eq()
        ' Moments are divided by 1000 before formatting, so a stored 25000 reaches EngFmt as 25.
        strTabTxt(5, 4) = EngFmt(ConnectWeb(idCnct).MbWebSX(idComb) / 1000, 3)
        strTabTxt(5, 5) = EngFmt(ConnectWeb(idCnct).MbWebDX(idComb) / 1000, 3)

        strTabTxt(6, 3) = Jb() + mm2()
        strTabTxt(6, 4) = EngFmt(ConnectWeb(idCnct).Jp, 3)

        strTabTxt(7, 3) = V1b_eq()
        strTabTxt(7, 4) = EngFmt(ConnectWeb(idCnct).V1bSX(idComb), 3)
        strTabTxt(7, 5) = EngFmt(ConnectWeb(idCnct).V1bDX(idComb), 3)

        strTabTxt(8, 3) = V2b_eq()
        strTabTxt(8, 4) = EngFmt(ConnectWeb(idCnct).V2bSX(idComb), 3)
        strTabTxt(8, 5) = EngFmt(ConnectWeb(idCnct).V2bDX(idComb), 3)

        strTabTxt(9, 3) = Vb_eq()
        strTabTxt(9, 4) = EngFmt(ConnectWeb(idCnct).VbSX(idComb), 3)
        strTabTxt(9, 5) = EngFmt(ConnectWeb(idCnct).VbDX(idComb), 3)

        strTabTxt(10, 3) = H1b_eq()
        strTabTxt(10, 4) = EngFmt(ConnectWeb(idCnct).H1bSX(idComb), 3)
        strTabTxt(10, 5) = EngFmt(ConnectWeb(idCnct).H1bDX(idComb), 3)

        strTabTxt(11, 3) = H2b_eq()
        strTabTxt(11, 4) = EngFmt(ConnectWeb(idCnct).H2bSX(idComb), 3)
        strTabTxt(11, 5) = EngFmt(ConnectWeb(idCnct).H2bDX(idComb), 3)

        strTabTxt(12, 3) = Hb_eq()
        strTabTxt(12, 4) = EngFmt(ConnectWeb(idCnct).HbSX(idComb), 3)
        strTabTxt(12, 5) = EngFmt(ConnectWeb(idCnct).HbDX(idComb), 3)

        For jj = 0 To 6
            ' The loop writes the flange label into columns 0 to 6. The next statement and the
            ' value assignments then overwrite columns 1 to 5, leaving the flange label only in
            ' columns 0 and 6. Moving the web label above the loop would let the loop erase it.
            strTabTxt(13, jj) = FvEd_Flanges_eq()
        Next
        strTabTxt(13, 3) = FvEd_Web_eq()

        'SX Top
        strTabTxt(13, 1) = EngFmt(ConnectTopFl(idCnct).FvEdSX(idComb), 3)
        strTabTxt(13, 2) = EngFmt(ConnectTopFl(idCnct).FvEdDX(idComb), 3)
        strTabTxt(13, 4) = EngFmt(ConnectWeb(idCnct).FvEdSX(idComb), 3)
        strTabTxt(13, 5) = EngFmt(ConnectWeb(idCnct).FvEdDX(idComb), 3)
        strTabTxt(13, 7) = EngFmt(ConnectBotFl(idCnct).FvEdSX(idComb), 3)
        strTabTxt(13, 8) = EngFmt(ConnectBotFl(idCnct).FvEdDX(idComb), 3)

        For jj = 0 To 6 Step 3
            strTabTxt(14, jj) = FvRd_eq()
        Next
        strTabTxt(14, 1) = EngFmt(ConnectTopFl(idCnct).FvRdSX, 3)
        strTabTxt(14, 2) = EngFmt(ConnectTopFl(idCnct).FvRdDX, 3)
        strTabTxt(14, 4) = EngFmt(ConnectWeb(idCnct).FvRdSX, 3)
        strTabTxt(14, 5) = EngFmt(ConnectWeb(idCnct).FvRdDX, 3)
        strTabTxt(14, 7) = EngFmt(ConnectBotFl(idCnct).FvRdSX, 3)
        strTabTxt(14, 8) = EngFmt(ConnectBotFl(idCnct).FvRdDX, 3)

        For jj = 0 To 6 Step 3
            strTabTxt(15, jj) = cuFv_eq()
        Next
        ' Rows 3, 4 and 15 store rounded numbers, while the other value rows store EngFmt output.
        strTabTxt(15, 1) = Math.Round(ConnectTopFl(idCnct).cuFvSX(idComb), 3)
        strTabTxt(15, 2) = Math.Round(ConnectTopFl(idCnct).cuFvDX(idComb), 3)
        strTabTxt(15, 4) = Math.Round(ConnectWeb(idCnct).cuFvSX(idComb), 3)
        strTabTxt(15, 5) = Math.Round(ConnectWeb(idCnct).cuFvDX(idComb), 3)

        strTabTxt(15, 7) = Math.Round(ConnectBotFl(idCnct).cuFvSX(idComb), 3)
        strTabTxt(15, 8) = Math.Round(ConnectBotFl(idCnct).cuFvDX(idComb), 3)


        ' APRI E/O CHIUDI TABELLA, definisci merge
        Merge(0, 0) = 1
        ' Row 0 gets a count of 1 and a span of 12. Every other row gets a count of 9 and spans of
        ' 2, 1, 1 per group, which also total 12.
        Merge(0, 1) = 12
        For ii = 1 To iRow - 1
            Merge(ii, 0) = 9
            Merge(ii, 1) = 2 : Merge(ii, 2) = 1 : Merge(ii, 3) = 1
            Merge(ii, 4) = 2 : Merge(ii, 5) = 1 : Merge(ii, 6) = 1
            Merge(ii, 7) = 2 : Merge(ii, 8) = 1 : Merge(ii, 9) = 1
        Next

        'Costruzione tabella
        RTF_Utils.insertTable(File, strTabTxt, Merge, TabStyle, TabContent, TabSymbol, 100, "LEFT", 0)

    End Sub

End Module
