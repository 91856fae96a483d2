' Builds a 13-row, 9-column table of forces for one connection index idCnct and one combination
' index idComb, and writes it to File through RTF_Utils.insertTable. The columns form three groups
' of three: a label, then a left (SX) and a right (DX) value, read from ConnectTopFl, ConnectWeb
' and ConnectBotFl in that order. Row 0 holds headers, rows 1-3 read combination idComb, rows 4-6
' read idComb + 4, and rows 7-12 read the max and min fields at idComb + 12. Moment and shear rows
' are filled only for the ConnectWeb group; the other groups get blank "  " cells there. The
' value, Format, SymbPre and SymbPos arrays must share the same row and column bounds before they
' are passed together.
Partial Module ConnectionsRtfReport

    Public Sub WriteTableResDetailStress(ByVal File, ByVal idCnct, ByVal idComb, ByVal FontSize)

        Dim i, j As Integer

        ' The parameters are untyped, so they bind late; a FontSize of 9 becomes 90 here and is
        ' written into each cell's format as "Arial;90".
        FontSize *= 10

        '------------------------------------------
        ' dimensiono e inizializzo le matrici
        '------------------------------------------
        Dim NRow As Integer = 13
        Dim NCol As Integer = 9
        Dim value(NRow - 1, NCol - 1) As Object
        ' Allign has one more column than the other arrays, and the alignment loop at the end
        ' fills that extra index 9.
        Dim Allign(NRow - 1, NCol) As Object
        Dim Format(NRow - 1, NCol - 1) As Object
        Dim SymbPre(NRow - 1, NCol - 1) As Object
        Dim SymbPos(NRow - 1, NCol - 1) As Object
        For i = 0 To NRow - 1
            ' The literal 8 equals NCol - 1, so every cell starts with the Arial format and empty
            ' prefix and suffix symbols.
            For j = 0 To 8
                Format(i, j) = "Arial;" & FontSize
                SymbPre(i, j) = ""
                SymbPos(i, j) = ""
            Next
        Next

        For j = 0 To 8
            ' Header cells drop the "Arial;size" string and use only "Bold;Italic".
            Format(0, j) = "Bold;Italic"
        Next j

        ' With Step 3, j takes the values 1, 4 and 7, so Msg170 and Msg171 head the SX and DX
        ' columns of each group. Columns 0, 3 and 6 get their own titles on the next lines.
        For j = 1 To 7 Step 3
            value(0, j) = My.Resources.FormBoltedConnectionsOut_Msg170 'TESTO ALL'INTERNO DELLA TABELLA
            value(0, j + 1) = My.Resources.FormBoltedConnectionsOut_Msg171 'TESTO ALL'INTERNO DELLA TABELLA
        Next j
        value(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg167 'TESTO ALL'INTERNO DELLA TABELLA
        value(0, 3) = My.Resources.FormBoltedConnectionsOut_Msg168 'TESTO ALL'INTERNO DELLA TABELLA
        value(0, 6) = My.Resources.FormBoltedConnectionsOut_Msg169 'TESTO ALL'INTERNO DELLA TABELLA

        For j = 0 To 6 Step 3
            value(1, j) = NEd() & " " & My.Resources.FormBoltedConnectionsOut_Msg165 & " (N)" 'TESTO ALL'INTERNO DELLA TABELLA
        Next j

        ' EngFmt is always called with 3 as its second argument. SX values go in columns 1, 4 and
        ' 7, and DX values in columns 2, 5 and 8.
        value(1, 1) = EngFmt(ConnectTopFl(idCnct).NEdSX(idComb), 3)
        value(1, 2) = EngFmt(ConnectTopFl(idCnct).NEdDX(idComb), 3)
        value(1, 4) = EngFmt(ConnectWeb(idCnct).NEdSX(idComb), 3)
        value(1, 5) = EngFmt(ConnectWeb(idCnct).NEdDX(idComb), 3)
        value(1, 7) = EngFmt(ConnectBotFl(idCnct).NEdSX(idComb), 3)
        value(1, 8) = EngFmt(ConnectBotFl(idCnct).NEdDX(idComb), 3)
        For j = 0 To 2
            ' j + 6 covers columns 6 to 8, so together these blank out the first and last groups,
            ' which have no moment row.
            value(2, j) = "  "
            value(2, j + 6) = "  "
        Next j
        value(2, 3) = MEd() & " " & My.Resources.FormBoltedConnectionsOut_Msg165 & " (N*m)" 'TESTO ALL'INTERNO DELLA TABELLA
        ' Moments are divided by 1000 before formatting, so a stored 2500000 is shown as 2500.
        value(2, 4) = EngFmt(ConnectWeb(idCnct).MEdSX(idComb) / 1000, 3)
        value(2, 5) = EngFmt(ConnectWeb(idCnct).MEdDX(idComb) / 1000, 3)

        For j = 0 To 2
            value(3, j) = "  "
            value(3, j + 6) = "  "
        Next j
        value(3, 3) = "|" & VEd() & "|" & My.Resources.FormBoltedConnectionsOut_Msg165 & " (N)"
        ' The shear row reads the absVEd fields, matching the |VEd| label.
        value(3, 4) = EngFmt(ConnectWeb(idCnct).absVEdSX(idComb), 3)
        value(3, 5) = EngFmt(ConnectWeb(idCnct).absVEdDX(idComb), 3)

        For j = 0 To 6 Step 3
            value(4, j) = NEd() & " " & My.Resources.FormBoltedConnectionsOut_Msg166 & " (N)"  'TESTO ALL'INTERNO DELLA TABELLA
        Next j

        ' Rows 4-6 repeat the layout of rows 1-3 with label Msg166 and combination index idComb +
        ' 4. That index must lie within the bounds of each NEdSX, NEdDX, MEdSX, MEdDX, absVEdSX
        ' and absVEdDX array.
        value(4, 1) = EngFmt(ConnectTopFl(idCnct).NEdSX(idComb + 4), 3)
        value(4, 2) = EngFmt(ConnectTopFl(idCnct).NEdDX(idComb + 4), 3)
        value(4, 4) = EngFmt(ConnectWeb(idCnct).NEdSX(idComb + 4), 3)
        value(4, 5) = EngFmt(ConnectWeb(idCnct).NEdDX(idComb + 4), 3)
        value(4, 7) = EngFmt(ConnectBotFl(idCnct).NEdSX(idComb + 4), 3)
        value(4, 8) = EngFmt(ConnectBotFl(idCnct).NEdDX(idComb + 4), 3)
        For j = 0 To 2
            value(5, j) = "  "
            value(5, j + 6) = "  "
        Next j
        value(5, 3) = MEd() & " " & My.Resources.FormBoltedConnectionsOut_Msg166 & " (N*m)" 'TESTO ALL'INTERNO DELLA TABELLA
        value(5, 4) = EngFmt(ConnectWeb(idCnct).MEdSX(idComb + 4) / 1000, 3)
        value(5, 5) = EngFmt(ConnectWeb(idCnct).MEdDX(idComb + 4) / 1000, 3)

        For j = 0 To 2
            value(6, j) = "  "
            value(6, j + 6) = "  "
        Next j
        value(6, 3) = "|" & VEd() & "|" & My.Resources.FormBoltedConnectionsOut_Msg166 & " (N)"
        value(6, 4) = EngFmt(ConnectWeb(idCnct).absVEdSX(idComb + 4), 3)
        value(6, 5) = EngFmt(ConnectWeb(idCnct).absVEdDX(idComb + 4), 3)

        For j = 0 To 6 Step 3
            value(7, j) = NEd() & " max " & My.Resources.FormBoltedConnectionsOut_Msg166a & " (N)"  'TESTO ALL'INTERNO DELLA TABELLA
        Next j

        ' Rows 7-12 read the max and min fields at idComb + 12, so idComb + 12 must also be a
        ' valid index.
        value(7, 1) = EngFmt(ConnectTopFl(idCnct).Fat_NEdSXmax(idComb + 12), 3)
        value(7, 2) = EngFmt(ConnectTopFl(idCnct).Fat_NEdDXmax(idComb + 12), 3)
        value(7, 4) = EngFmt(ConnectWeb(idCnct).Fat_NEdSXmax(idComb + 12), 3)
        value(7, 5) = EngFmt(ConnectWeb(idCnct).Fat_NEdDXmax(idComb + 12), 3)
        value(7, 7) = EngFmt(ConnectBotFl(idCnct).Fat_NEdSXmax(idComb + 12), 3)
        value(7, 8) = EngFmt(ConnectBotFl(idCnct).Fat_NEdDXmax(idComb + 12), 3)
        For j = 0 To 2
            value(8, j) = "  "
            value(8, j + 6) = "  "
        Next j
        value(8, 3) = MEd() & " max " & My.Resources.FormBoltedConnectionsOut_Msg166a & " (N*m)" 'TESTO ALL'INTERNO DELLA TABELLA
        ' These moments are scaled by 1000 just like those in rows 2 and 5.
        value(8, 4) = EngFmt(ConnectWeb(idCnct).Fat_MEdSXmax(idComb + 12) / 1000, 3)
        value(8, 5) = EngFmt(ConnectWeb(idCnct).Fat_MEdDXmax(idComb + 12) / 1000, 3)

        For j = 0 To 2
            value(9, j) = "  "
            value(9, j + 6) = "  "
        Next j
        value(9, 3) = VEd() & " max " & My.Resources.FormBoltedConnectionsOut_Msg166a & " (N)"
        ' Shear extremes come from the SezL and SezR section records, whose Comb(idComb +
        ' 12).V_max and V_min fill the SX and DX columns, not from a field on ConnectWeb itself.
        value(9, 4) = EngFmt(ConnectWeb(idCnct).SezL.Comb(idComb + 12).V_max, 3)
        value(9, 5) = EngFmt(ConnectWeb(idCnct).SezR.Comb(idComb + 12).V_max, 3)

        For j = 0 To 6 Step 3
            value(10, j) = NEd() & " min " & My.Resources.FormBoltedConnectionsOut_Msg166a & " (N)"  'TESTO ALL'INTERNO DELLA TABELLA
        Next j

        ' The min rows mirror the max rows above, swapping the max fields for the min fields.
        value(10, 1) = EngFmt(ConnectTopFl(idCnct).Fat_NEdSXmin(idComb + 12), 3)
        value(10, 2) = EngFmt(ConnectTopFl(idCnct).Fat_NEdDXmin(idComb + 12), 3)
        value(10, 4) = EngFmt(ConnectWeb(idCnct).Fat_NEdSXmin(idComb + 12), 3)
        value(10, 5) = EngFmt(ConnectWeb(idCnct).Fat_NEdDXmin(idComb + 12), 3)
        value(10, 7) = EngFmt(ConnectBotFl(idCnct).Fat_NEdSXmin(idComb + 12), 3)
        value(10, 8) = EngFmt(ConnectBotFl(idCnct).Fat_NEdDXmin(idComb + 12), 3)
        For j = 0 To 2
            value(11, j) = "  "
            value(11, j + 6) = "  "
        Next j
        value(11, 3) = MEd() & " min " & My.Resources.FormBoltedConnectionsOut_Msg166a & " (N*m)" 'TESTO ALL'INTERNO DELLA TABELLA
        value(11, 4) = EngFmt(ConnectWeb(idCnct).Fat_MEdSXmin(idComb + 12) / 1000, 3)
        value(11, 5) = EngFmt(ConnectWeb(idCnct).Fat_MEdDXmin(idComb + 12) / 1000, 3)

        For j = 0 To 2
            value(12, j) = "  "
            value(12, j + 6) = "  "
        Next j
        value(12, 3) = VEd() & " min " & My.Resources.FormBoltedConnectionsOut_Msg166a & " (N)"
        value(12, 4) = EngFmt(ConnectWeb(idCnct).SezL.Comb(idComb + 12).V_min, 3)
        value(12, 5) = EngFmt(ConnectWeb(idCnct).SezR.Comb(idComb + 12).V_min, 3)

        For i = 0 To NRow - 1
            ' Every row gets the same alignment codes: 9 in column 0, 2 in columns 1, 4 and 7, and
            ' 1 elsewhere. The finished arrays then go to RTF_Utils.insertTable with 100, "LEFT"
            ' and 0.
            Allign(i, 0) = 9
            Allign(i, 1) = 2
            Allign(i, 2) = 1
            Allign(i, 3) = 1
            Allign(i, 4) = 2
            Allign(i, 5) = 1
            Allign(i, 6) = 1
            Allign(i, 7) = 2
            Allign(i, 8) = 1
            Allign(i, 9) = 1
        Next

        '--------------------------------------------
        ' inserimento della tabella nel file .RTF
        '--------------------------------------------
        RTF_Utils.insertTable(File, value, Allign, Format, SymbPre, SymbPos, 100, "LEFT", 0)

    End Sub

End Module
