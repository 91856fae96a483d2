' Builds two 13-row RTF summary tables for one bolted connection and passes them to
' RTF_Utils.insertTable. The values come from the ConnectTopFl, ConnectWeb and ConnectBotFl
' entries at index idCon, and each table is held as parallel per-cell arrays. Row 0 holds the
' column headers. Rows 1 to 12 hold four load combinations times three components, each
' combination taking three consecutive rows in top flange, web, bottom flange order.
' WriteTableResSummary picks its columns from the connection category, and WriteTableFatSummary
' adds a bolt fatigue column only when the top flange bolt material qualifies. Option Strict Off
' lets the Object parameters be used in arithmetic and lets rounded Doubles be stored in String
' arrays by implicit conversion.
Option Strict Off
Option Explicit On

Imports Lorvilor.Utils.RTF

Partial Module ConnectionsRtfReport

    ''' <summary>
    ''' Writes the resistance summary: column 0 holds the dimensional check flags, columns 1 and 2
    ''' the combination and component labels, and the remaining columns the rounded ratios chosen by
    ''' idCnctCategory.
    ''' </summary>
    Public Sub WriteTableResSummary(ByVal File As Object, ByVal idCon As Object, ByVal idCnctCategory As Object, ByVal FontSize As Object)
        '-----------------------------------------------------------------
        'Creazione della tabella RTF con l'indice di sfruttamento
        '-----------------------------------------------------------------
        Dim i As Integer
        Dim j As Integer
        Dim NRow As Integer
        Dim NCol As Integer

        ' FontSize 9 becomes 90 here, so each cell's font entry reads "Arial;90".
        FontSize = FontSize * 10
        ''inizializzo le variabili
        NRow = 13
        ' NCol is set only for categories 0, 1 and 2; category 1 gets three extra columns for the
        ' second combination set and the SLE slip ratios.
        Select Case idCnctCategory
            Case 0
                NCol = 9
            Case 1
                NCol = 12
            Case 2
                NCol = 9
        End Select

        ' All per-cell arrays share the 13 by NCol shape, except CellMerge, which has one extra
        ' column.
        Dim CellText(NRow - 1, NCol - 1) As Object
        Dim CellMerge(NRow - 1, NCol) As Object                                 ' 0 = nessun merge, _
                                                                                ' 1 = Merge Row (se applicata su ogni cella della riga)
        Dim CellFontSize(NRow - 1, NCol - 1) As Object                          ' in pixel, oppure: decidere valori standard in salaAcca da usare al posto dei numeri
        Dim CellBackColor(NRow - 1, NCol - 1) As Object
        Dim CellStyle(NRow - 1, NCol - 1) As Object                             ' stringa contenente tutti gli stili applicati contemporaneamente, _
                                                                                ' per ora uso questa, ma consentirsi di definire cose tipo Font Times New Roman ecc

        Dim Comb1(), Comb2(), Dim_Check(), Comp(), FvEd_Div_FvRd_Val(), FbEd_Div_FbRd_Val(), VEd_Div_VyRd_Val(), VEd_Div_VpyRd_Val(), N_MEd_Div_N_MpRd_Val(), FvEd_Div_FsRd_Msg3() As String

        ' Every cell starts with the same font string and an empty back colour and style.
        For i = 0 To NRow - 1
            For j = 0 To NCol - 1
                CellFontSize(i, j) = "Arial;" & FontSize
                CellBackColor(i, j) = ""
                CellStyle(i, j) = ""
            Next
        Next
        ' The header row's font entry is replaced by "Bold", overwriting the "Arial;" string just
        ' set for row 0.
        For j = 0 To NCol - 1
            CellFontSize(0, j) = "Bold"
        Next

        ' Only rows 1 to 3 carry data: each component label followed by ":" and its IsCheckDimLim
        ' value, so the flags appear once rather than once per combination.
        ReDim Dim_Check(12)
        Dim_Check(0) = "Dim_Check"
        Dim_Check(1) = My.Resources.FormBoltedConnectionsOut_Msg8 & ":" & ConnectTopFl(idCon).IsCheckDimLim
        Dim_Check(2) = My.Resources.FormBoltedConnectionsOut_Msg9 & ":" & ConnectWeb(idCon).IsCheckDimLim
        Dim_Check(3) = My.Resources.FormBoltedConnectionsOut_Msg10 & ":" & ConnectBotFl(idCon).IsCheckDimLim
        For i = 4 To NRow - 1
            Dim_Check(i) = " "
        Next

        ' Combination labels sit at rows 1, 4, 7 and 10, the first row of each three-row block;
        ' the loop blanks the other two rows of every block (i=2 gives rows 2, 5, 8, 11; i=3 gives
        ' 3, 6, 9, 12).
        ReDim Comb1(12)
        Comb1(0) = "Comb."
        Comb1(1) = My.Resources.FormBoltedConnectionsOut_Msg0
        Comb1(4) = My.Resources.FormBoltedConnectionsOut_Msg1
        Comb1(7) = My.Resources.FormBoltedConnectionsOut_Msg2
        Comb1(10) = My.Resources.FormBoltedConnectionsOut_Msg3
        For i = 2 To 3
            Comb1(i) = " "
            Comb1(i + 3) = " "
            Comb1(i + 6) = " "
            Comb1(i + 9) = " "
        Next

        ReDim Comb2(12)
        Comb2(0) = "Comb."
        Comb2(1) = My.Resources.FormBoltedConnectionsOut_Msg4
        Comb2(4) = My.Resources.FormBoltedConnectionsOut_Msg5
        Comb2(7) = My.Resources.FormBoltedConnectionsOut_Msg6
        Comb2(10) = My.Resources.FormBoltedConnectionsOut_Msg7
        For i = 2 To 3
            Comb2(i) = " "
            Comb2(i + 3) = " "
            Comb2(i + 6) = " "
            Comb2(i + 9) = " "
        Next

        ' The three component labels repeat in every block, in the same order as the three
        ' IsCheckDimLim lines above.
        ReDim Comp(12)
        Comp(0) = "Comp."
        For i = 1 To 10 Step 3
            Comp(i) = My.Resources.FormBoltedConnectionsOut_Msg8
            Comp(i + 1) = My.Resources.FormBoltedConnectionsOut_Msg9
            Comp(i + 2) = My.Resources.FormBoltedConnectionsOut_Msg10
        Next

        ' Row 0 takes its header text from FvEd_Div_FvRd(). For combination i, the top flange, web
        ' and bottom flange values go to rows 3i+1, 3i+2 and 3i+3, each rounded to three decimals;
        ' for example, i=2 fills rows 7, 8 and 9.
        ReDim FvEd_Div_FvRd_Val(12)
        FvEd_Div_FvRd_Val(0) = FvEd_Div_FvRd()
        For i = 0 To 3
            FvEd_Div_FvRd_Val(3 * i + 1) = Math.Round(ConnectTopFl(idCon).cuFvMax(i), 3)
            FvEd_Div_FvRd_Val(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuFvMax(i), 3)
            FvEd_Div_FvRd_Val(3 * i + 3) = Math.Round(ConnectBotFl(idCon).cuFvMax(i), 3)
        Next

        ReDim FbEd_Div_FbRd_Val(12)
        FbEd_Div_FbRd_Val(0) = FbEd_Div_FbRd()
        For i = 0 To 3
            FbEd_Div_FbRd_Val(3 * i + 1) = Math.Round(ConnectTopFl(idCon).cuFbMax(i), 3)
            FbEd_Div_FbRd_Val(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuFbMax(i), 3)
            FbEd_Div_FbRd_Val(3 * i + 3) = Math.Round(ConnectBotFl(idCon).cuFbMax(i), 3)
        Next

        ' Only the web has values for this shear ratio; the flange rows show "-".
        ReDim VEd_Div_VyRd_Val(12)
        VEd_Div_VyRd_Val(0) = VEd_Div_VyRd()
        For i = 0 To 3
            VEd_Div_VyRd_Val(3 * i + 1) = "-"
            VEd_Div_VyRd_Val(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuVMax(i), 3)
            VEd_Div_VyRd_Val(3 * i + 3) = "-"
        Next

        ' Like the row above, only the web is filled, here from cuVcMax, which also gates the web
        ' cell of the next array.
        ReDim VEd_Div_VpyRd_Val(12)
        VEd_Div_VpyRd_Val(0) = VEd_Div_VpyRd()
        For i = 0 To 3
            VEd_Div_VpyRd_Val(3 * i + 1) = "-"
            VEd_Div_VpyRd_Val(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuVcMax(i), 3)
            VEd_Div_VpyRd_Val(3 * i + 3) = "-"
        Next

        ReDim N_MEd_Div_N_MpRd_Val(12)
        N_MEd_Div_N_MpRd_Val(0) = N_MEd_Div_N_MpRd()
        For i = 0 To 3
            N_MEd_Div_N_MpRd_Val(3 * i + 1) = Math.Round(ConnectTopFl(idCon).cuNcMax(i), 3)
            ' The web cell shows the cuNMcMax value only while cuVcMax for that combination is
            ' below 1; for example, a cuVcMax(1) of 1.2 puts the Msg85 resource text in row 5
            ' instead.
            If ConnectWeb(idCon).cuVcMax(i) < 1 Then N_MEd_Div_N_MpRd_Val(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuNMcMax(i), 3) Else N_MEd_Div_N_MpRd_Val(3 * i + 2) = My.Resources.FormBoltedConnectionsOut_Msg85
            N_MEd_Div_N_MpRd_Val(3 * i + 3) = Math.Round(ConnectBotFl(idCon).cuNcMax(i), 3)
        Next

        ' Reads cuFsSLEMax at indices 4 to 7, so combination i uses element i+4, whereas the other
        ' result arrays start at element 0.
        ReDim FvEd_Div_FsRd_Msg3(12)
        FvEd_Div_FsRd_Msg3(0) = FvEd_Div_FsRd()
        For i = 0 To 3
            FvEd_Div_FsRd_Msg3(3 * i + 1) = Math.Round(ConnectTopFl(idCon).cuFsSLEMax(i + 4), 3)
            FvEd_Div_FsRd_Msg3(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuFsSLEMax(i + 4), 3)
            FvEd_Div_FsRd_Msg3(3 * i + 3) = Math.Round(ConnectBotFl(idCon).cuFsSLEMax(i + 4), 3)
        Next

        ' UltimeLimitStates
        Dim FvEd_Div_FsPRd_Msg3(), NMEd_Div_NMRd_Msgo() As String
        ' Uses the same header as the SLE array but is filled from cuFsSLUMax indices 0 to 3; only
        ' category 2 shows it.
        ReDim FvEd_Div_FsPRd_Msg3(12)
        FvEd_Div_FsPRd_Msg3(0) = FvEd_Div_FsRd()
        For i = 0 To 3
            FvEd_Div_FsPRd_Msg3(3 * i + 1) = Math.Round(ConnectTopFl(idCon).cuFsSLUMax(i), 3)
            FvEd_Div_FsPRd_Msg3(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuFsSLUMax(i), 3)
            FvEd_Div_FsPRd_Msg3(3 * i + 3) = Math.Round(ConnectBotFl(idCon).cuFsSLUMax(i), 3)
        Next

        ReDim NMEd_Div_NMRd_Msgo(12)
        NMEd_Div_NMRd_Msgo(0) = NMEd_Div_NMRd()
        For i = 0 To 3
            NMEd_Div_NMRd_Msgo(3 * i + 1) = Math.Round(ConnectTopFl(idCon).cuNMmax(i), 3)
            NMEd_Div_NMRd_Msgo(3 * i + 2) = Math.Round(ConnectWeb(idCon).cuNMmax(i), 3)
            NMEd_Div_NMRd_Msgo(3 * i + 3) = Math.Round(ConnectBotFl(idCon).cuNMmax(i), 3)
        Next

        '' Aggiorno il contenuto delle variabili subroutine
        For i = 0 To NRow - 1
            ' Columns 0 to 2 are the same in every category.
            CellText(i, 0) = Dim_Check(i)
            CellText(i, 1) = Comb1(i)
            CellText(i, 2) = Comp(i)
        Next
        ' Category 1 repeats the category 0 columns and appends Comb2, Comp and the SLE slip
        ' ratios in columns 9 to 11. Category 2 puts the bearing ratio in column 3 and the SLU
        ' slip ratio in column 4, so the FvEd_Div_FvRd column is dropped.
        Select Case idCnctCategory
            Case 0
                For i = 0 To NRow - 1
                    CellText(i, 3) = FvEd_Div_FvRd_Val(i)
                    CellText(i, 4) = FbEd_Div_FbRd_Val(i)
                    CellText(i, 5) = VEd_Div_VyRd_Val(i)
                    CellText(i, 6) = NMEd_Div_NMRd_Msgo(i)
                    CellText(i, 7) = VEd_Div_VpyRd_Val(i)
                    CellText(i, 8) = N_MEd_Div_N_MpRd_Val(i)
                Next
            Case 1
                For i = 0 To NRow - 1
                    CellText(i, 3) = FvEd_Div_FvRd_Val(i)
                    CellText(i, 4) = FbEd_Div_FbRd_Val(i)
                    CellText(i, 5) = VEd_Div_VyRd_Val(i)
                    CellText(i, 6) = NMEd_Div_NMRd_Msgo(i)
                    CellText(i, 7) = VEd_Div_VpyRd_Val(i)
                    CellText(i, 8) = N_MEd_Div_N_MpRd_Val(i)
                    CellText(i, 9) = Comb2(i)
                    CellText(i, 10) = Comp(i)
                    CellText(i, 11) = FvEd_Div_FsRd_Msg3(i)
                Next
            Case 2 'Non scivola
                For i = 0 To NRow - 1
                    CellText(i, 3) = FbEd_Div_FbRd_Val(i)
                    CellText(i, 4) = FvEd_Div_FsPRd_Msg3(i)
                    CellText(i, 5) = VEd_Div_VyRd_Val(i)
                    CellText(i, 6) = NMEd_Div_NMRd_Msgo(i)
                    CellText(i, 7) = VEd_Div_VpyRd_Val(i)
                    CellText(i, 8) = N_MEd_Div_N_MpRd_Val(i)
                Next
        End Select

        ' Column 0 of each CellMerge row holds the column count, and columns 1 to NCol hold 1, the
        ' per-cell value the declaration comment gives for a merged row.
        For i = 0 To NRow - 1
            CellMerge(i, 0) = NCol
        Next
        For i = 0 To NRow - 1
            For j = 1 To NCol
                CellMerge(i, j) = 1
            Next
        Next

        ' The seventh argument is 100 for the 12-column category 1 table and 70 for the 9-column
        ' tables.
        Select Case idCnctCategory
            Case 0
                RTF_Utils.insertTable(File, CellText, CellMerge, CellFontSize, CellBackColor, CellStyle, 70, "LEFT", 0)
            Case 1
                RTF_Utils.insertTable(File, CellText, CellMerge, CellFontSize, CellBackColor, CellStyle, 100, "LEFT", 0)
            Case 2
                RTF_Utils.insertTable(File, CellText, CellMerge, CellFontSize, CellBackColor, CellStyle, 70, "LEFT", 0)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the fatigue summary: combination and component labels in columns 0 and 1, then the
    ''' ratios from CuFat and CuFatplates, plus CuFatboltes when the bolt material qualifies.
    ''' </summary>
    Public Sub WriteTableFatSummary(ByVal File As Object, ByVal idCon As Object, ByVal idCnctCategory As Object, ByVal FontSize As Object)
        '-----------------------------------------------------------------
        'Creazione della tabella RTF con l'indice di sfruttamento
        '-----------------------------------------------------------------

        FontSize = FontSize * 10
        Dim i As Integer
        Dim j As Integer
        Dim NRow As Integer
        Dim NCol As Integer
        Dim ResisteRisultatiFatica As Boolean

        ' If connettori classe 5.6, 8.8 o 10.9
        If (ConnectTopFl(idCon).Materials.IdCategory = 0 Or ConnectTopFl(idCon).Materials.IdCategory = 1) And ConnectTopFl(idCon).Materials.IsTaglioParteFilet = False And (ConnectTopFl(idCon).Materials.Classe = "5.6" Or ConnectTopFl(idCon).Materials.Classe = "8.8" Or ConnectTopFl(idCon).Materials.Classe = "10.9") Then
            ResisteRisultatiFatica = True
        Else
            ResisteRisultatiFatica = False
        End If

        ''inizializzo le variabili
        NRow = 13
        If ResisteRisultatiFatica Then
            NCol = 5
        Else
            NCol = 4
        End If

        Dim CellText(NRow - 1, NCol - 1) As Object
        Dim CellMerge(NRow - 1, NCol) As Object                                 ' 0 = nessun merge, _
                                                                                ' 1 = Merge Row (se applicata su ogni cella della riga)
        Dim CellFontSize(NRow - 1, NCol - 1) As Object                          ' in pixel, oppure: decidere valori standard in salaAcca da usare al posto dei numeri
        Dim CellBackColor(NRow - 1, NCol - 1) As Object
        Dim CellStyle(NRow - 1, NCol - 1) As Object                             ' stringa contenente tutti gli stili applicati contemporaneamente, _
                                                                                ' per ora uso questa, ma consentirsi di definire cose tipo Font Times New Roman ecc

        Dim Comb1(), Comp(), DsigRd(), DsigRdp(), DtauRd() As String

        For i = 0 To NRow - 1
            For j = 0 To NCol - 1
                CellFontSize(i, j) = "Arial;" & FontSize
                CellBackColor(i, j) = ""
                CellStyle(i, j) = ""
            Next
        Next
        For j = 0 To NCol - 1
            CellFontSize(0, j) = "Bold"
        Next

        ' Uses the same three-row block layout as the resistance table, with the "a" variants of
        ' the combination labels.
        ReDim Comb1(12)
        Comb1(0) = "Comb."
        Comb1(1) = My.Resources.FormBoltedConnectionsOut_Msg4a
        Comb1(4) = My.Resources.FormBoltedConnectionsOut_Msg5a
        Comb1(7) = My.Resources.FormBoltedConnectionsOut_Msg6a
        Comb1(10) = My.Resources.FormBoltedConnectionsOut_Msg7a
        For i = 2 To 3
            Comb1(i) = " "
            Comb1(i + 3) = " "
            Comb1(i + 6) = " "
            Comb1(i + 9) = " "
        Next

        ReDim Comp(12)
        Comp(0) = "Comp."
        For i = 1 To 10 Step 3
            Comp(i) = My.Resources.FormBoltedConnectionsOut_Msg8
            Comp(i + 1) = My.Resources.FormBoltedConnectionsOut_Msg9
            Comp(i + 2) = My.Resources.FormBoltedConnectionsOut_Msg10
        Next

        ' The fatigue arrays are read at indices 12 to 15, so combination i uses element i+12.
        ReDim DsigRd(12)
        DsigRd(0) = DsigEd_div_DsigRd()
        For i = 0 To 3
            DsigRd(3 * i + 1) = Math.Round(ConnectTopFl(idCon).CuFat(i + 12), 3)
            DsigRd(3 * i + 2) = Math.Round(ConnectWeb(idCon).CuFat(i + 12), 3)
            DsigRd(3 * i + 3) = Math.Round(ConnectBotFl(idCon).CuFat(i + 12), 3)
        Next

        ReDim DsigRdp(12)
        DsigRdp(0) = DsigEdp_div_DsigRdp()
        For i = 0 To 3
            DsigRdp(3 * i + 1) = Math.Round(ConnectTopFl(idCon).CuFatplates(i + 12), 3)
            DsigRdp(3 * i + 2) = Math.Round(ConnectWeb(idCon).CuFatplates(i + 12), 3)
            DsigRdp(3 * i + 3) = Math.Round(ConnectBotFl(idCon).CuFatplates(i + 12), 3)
        Next

        ReDim DtauRd(12)
        ' When the material does not qualify, DtauRd stays unfilled; column 4 does not exist in
        ' that case, so it is never read.
        If ResisteRisultatiFatica Then
            DtauRd(0) = DtauEd_div_DtauRd()
            For i = 0 To 3
                DtauRd(3 * i + 1) = Math.Round(ConnectTopFl(idCon).CuFatboltes(i + 12), 3)
                DtauRd(3 * i + 2) = Math.Round(ConnectWeb(idCon).CuFatboltes(i + 12), 3)
                DtauRd(3 * i + 3) = Math.Round(ConnectBotFl(idCon).CuFatboltes(i + 12), 3)
            Next
        End If

        For i = 0 To NRow - 1
            CellText(i, 0) = Comb1(i)
            CellText(i, 1) = Comp(i)
            CellText(i, 2) = DsigRd(i)
            CellText(i, 3) = DsigRdp(i)
        Next
        If ResisteRisultatiFatica Then
            For i = 0 To NRow - 1
                CellText(i, 4) = DtauRd(i)
            Next
        End If

        ' Same merge layout as the resistance table: NCol in column 0 and 1 in columns 1 to NCol.
        For i = 0 To NRow - 1
            CellMerge(i, 0) = NCol
        Next
        For i = 0 To NRow - 1
            For j = 1 To NCol
                CellMerge(i, j) = 1
            Next
        Next

        ' A single call with 50 as the seventh argument, whether the table has four or five
        ' columns.
        RTF_Utils.insertTable(File, CellText, CellMerge, CellFontSize, CellBackColor, CellStyle, 50, "LEFT", 0)

    End Sub

End Module
