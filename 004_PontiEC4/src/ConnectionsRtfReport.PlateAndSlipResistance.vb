' Builds two result tables for a bolted connection report and writes each into an RTF file through
' RTF_Utils.insertTable. Both subs take the same steps: size parallel arrays for text, borders,
' fonts, colors and backgrounds, fill default styles, set a title and a header row, fill formula
' labels with values read from ConnectTopFl, ConnectWeb and ConnectBotFl at index idCnct, then
' hand all arrays to insertTable. Columns come in three groups of three: top flange in 0–2, web in
' 3–5, bottom flange in 6–8, each a label column followed by two value columns headed by Msg170
' and Msg171. Per-combination results are read at idComb, so the connection results must be
' computed before either table is written.
Imports Lorvilor.Utils.RTF

Partial Module ConnectionsRtfReport

    ''' <summary>
    ''' Writes the plate resistance table of 12 rows by 9 columns. FontSize is scaled by ten before
    ''' going into the font strings, so 9 becomes "Arial;90".
    ''' </summary>
    Public Sub WriteTableResDetailPlatesRes(File, idCnct, idComb, FontSize)

        FontSize = FontSize * 10

        Dim i, j As Integer
        Dim RowsNum As Integer = 12
        Dim ColsNum As Integer = 9

        Dim TextData(RowsNum - 1, ColsNum - 1) As Object
        ' BorderData is one column wider than the other arrays. In each row the first entry equals
        ' the number of values after it: 1 then one value for the title row, and 9 then nine
        ' values for the other rows.
        Dim BorderData(RowsNum - 1, ColsNum) As Object
        Dim FontData(RowsNum - 1, ColsNum - 1) As Object
        Dim ColorData(RowsNum - 1, ColsNum - 1) As Object
        Dim BkgTable(RowsNum - 1, ColsNum - 1) As Object

        ' Gives every cell the same font and empty color and background strings, so only the
        ' exceptions need to be set afterwards.
        For i = 0 To RowsNum - 1
            For j = 0 To 8
                FontData(i, j) = "Arial;" & FontSize
                ColorData(i, j) = ""
                BkgTable(i, j) = ""
            Next
        Next

        ' Only the title cell is bold. Row 2 is the column header row, so all nine of its cells
        ' are bold italic.
        FontData(0, 0) = "Bold"
        For j = 0 To 8
            FontData(2, j) = "Bold;Italic"
        Next

        'modifico le dimensioni
        For i = 0 To RowsNum - 1
            For j = 0 To ColsNum - 1
                ' Fills every text cell with a space, so cells left unset below still have
                ' content.
                TextData(i, j) = " "
            Next
        Next

        TextData(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg50

        ' j takes 1, 4 and 7, so the two value headers land on columns 1–2, 4–5 and 7–8, next to
        ' each group's label column.
        For j = 1 To 7 Step 3
            TextData(2, j) = My.Resources.FormBoltedConnectionsOut_Msg170
            TextData(2, j + 1) = My.Resources.FormBoltedConnectionsOut_Msg171
        Next

        TextData(2, 0) = My.Resources.FormBoltedConnectionsOut_Msg167
        TextData(2, 3) = My.Resources.FormBoltedConnectionsOut_Msg168
        TextData(2, 6) = My.Resources.FormBoltedConnectionsOut_Msg169

        ' The web label uses NpyRd_eq2 and shows NpnetRd, while both flanges use NpyRd_eq1 and
        ' show their own NpyRd.
        TextData(3, 0) = NpyRd() & "  = " & NpyRd_eq1() & "  (N)"
        TextData(3, 3) = NpyRd() & "  = " & NpyRd_eq2() & "  (N)"
        TextData(3, 6) = NpyRd() & "  = " & NpyRd_eq1() & "  (N)"
        TextData(3, 1) = EngFmt(ConnectTopFl(idCnct).NpyRd, 3)
        TextData(3, 4) = EngFmt(ConnectWeb(idCnct).NpnetRd, 3)
        TextData(3, 7) = EngFmt(ConnectBotFl(idCnct).NpyRd, 3)
        TextData(4, 0) = NpuRd() & "  = " & NpuRd_eq() & "  (N)"
        TextData(4, 6) = NpuRd() & "  = " & NpuRd_eq() & "  (N)"
        TextData(4, 1) = EngFmt(ConnectTopFl(idCnct).NpuRd, 3)
        TextData(4, 7) = EngFmt(ConnectBotFl(idCnct).NpuRd, 3)
        ' \sub and \nosupersub are RTF control words that put the p in subscript inside the label.
        TextData(4, 3) = Wnp() & "  = " & Jnp() & "/(h\sub p\nosupersub/2)" & mm3()
        ' The section modulus is JcWeb divided by half of hpWeb. For example, JcWeb = 8,000,000
        ' and hpWeb = 400 give 8,000,000 / 200 = 40,000.
        TextData(4, 4) = EngFmt(ConnectWeb(idCnct).JcWeb / (ConnectWeb(idCnct).hpWeb / 2), 3)

        ' The net-section row appears only when the top flange category is 2, and that same test
        ' also governs the bottom flange cells. Otherwise the row keeps its blank spaces.
        If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
            TextData(5, 0) = NpNetRd() & "  = " & NpNetRd_eq() & "  (N)"
            TextData(5, 6) = NpNetRd() & "  = " & NpNetRd_eq() & "  (N)"
            TextData(5, 1) = EngFmt(ConnectTopFl(idCnct).NpnetRd, 3)
            TextData(5, 7) = EngFmt(ConnectBotFl(idCnct).NpnetRd, 3)
        End If

        TextData(5, 3) = MpyRd() & "  = " & MpyRd_eq() & "  (N*mm)"
        TextData(5, 4) = EngFmt(ConnectWeb(idCnct).MpnetRd, 3)

        TextData(6, 3) = fypRed() & " (" & fypRed_eq1() & ")" & N_per_mm2()

        ' The web value is shown only while the shear ratio on that side is below 1.0; from 1.0
        ' up, message Msg85 replaces it. For example, cuVcSX = 0.6 shows fypRedSX rounded to an
        ' integer, while 1.0 shows Msg85. Rows 7 to 9 apply the same test to each web cell.
        If ConnectWeb(idCnct).cuVcSX(idComb) < 1.0# Then
            TextData(6, 4) = System.Math.Round(ConnectWeb(idCnct).fypRedSX(idComb), 0)
        Else
            TextData(6, 4) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If
        If ConnectWeb(idCnct).cuVcDX(idComb) < 1.0# Then
            TextData(6, 5) = System.Math.Round(ConnectWeb(idCnct).fypRedDX(idComb), 0)
        Else
            TextData(6, 5) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        ' The flange label depends on the axial forces. If both sides are negative it uses
        ' cuNp_eq2; otherwise it uses cuNp_eq1 for categories below 2 and cuNp_eq4 for the rest.
        ' The bottom flange follows the same rule with its own values.
        If ConnectTopFl(idCnct).NEdSX(idComb) < 0.0# And ConnectTopFl(idCnct).NEdDX(idComb) < 0.0# Then
            TextData(7, 0) = cuNp() & "  = " & cuNp_eq2()
        Else
            If ConnectTopFl(idCnct).Materials.IdCategory < 2 Then
                TextData(7, 0) = cuNp() & "  = " & cuNp_eq1()
            Else
                TextData(7, 0) = cuNp() & "  = " & cuNp_eq4()
            End If
        End If
        TextData(7, 1) = System.Math.Round(ConnectTopFl(idCnct).cuNcSX(idComb), 3)
        TextData(7, 2) = System.Math.Round(ConnectTopFl(idCnct).cuNcDX(idComb), 3)
        TextData(7, 3) = cuNp() & "  = " & cuNp_eq3()
        If ConnectWeb(idCnct).cuVcSX(idComb) < 1.0# Then
            TextData(7, 4) = System.Math.Round(ConnectWeb(idCnct).cuNcSX(idComb), 3)
        Else
            TextData(7, 4) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If
        If ConnectWeb(idCnct).cuVcDX(idComb) < 1.0# Then
            TextData(7, 5) = System.Math.Round(ConnectWeb(idCnct).cuNcDX(idComb), 3)
        Else
            TextData(7, 5) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If
        If ConnectBotFl(idCnct).NEdSX(idComb) < 0.0# And ConnectBotFl(idCnct).NEdDX(idComb) < 0.0# Then
            TextData(7, 6) = cuNp() & "  = " & cuNp_eq2()
        Else
            If ConnectBotFl(idCnct).Materials.IdCategory < 2 Then
                TextData(7, 6) = cuNp() & "  = " & cuNp_eq1()
            Else
                TextData(7, 6) = cuNp() & "  = " & cuNp_eq4()
            End If
        End If
        TextData(7, 7) = System.Math.Round(ConnectBotFl(idCnct).cuNcSX(idComb), 3)
        TextData(7, 8) = System.Math.Round(ConnectBotFl(idCnct).cuNcDX(idComb), 3)

        TextData(8, 3) = cuMp() & "  = " & cuMp_eq()
        If ConnectWeb(idCnct).cuVcSX(idComb) < 1.0# Then
            TextData(8, 4) = System.Math.Round(ConnectWeb(idCnct).cuMcSX(idComb), 3)
        Else
            TextData(8, 4) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If
        If ConnectWeb(idCnct).cuVcDX(idComb) < 1.0# Then
            TextData(8, 5) = System.Math.Round(ConnectWeb(idCnct).cuMcDX(idComb), 3)
        Else
            TextData(8, 5) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        TextData(9, 3) = cuNMp_eq()
        If ConnectWeb(idCnct).cuVcSX(idComb) < 1.0# Then
            TextData(9, 4) = System.Math.Round(ConnectWeb(idCnct).cuNMcSX(idComb), 3)
        Else
            TextData(9, 4) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If
        If ConnectWeb(idCnct).cuVcDX(idComb) < 1.0# Then
            TextData(9, 5) = System.Math.Round(ConnectWeb(idCnct).cuNMcDX(idComb), 3)
        Else
            TextData(9, 5) = My.Resources.FormBoltedConnectionsOut_Msg85
        End If

        TextData(10, 3) = VpyRd_eq() & " (N)"
        TextData(10, 4) = EngFmt(ConnectWeb(idCnct).VpyRd, 3)

        TextData(11, 3) = cuVp_eq()
        ' Row 11 shows the shear ratios themselves without the 1.0 test, so the reader can see why
        ' the web cells above show Msg85.
        TextData(11, 4) = System.Math.Round(ConnectWeb(idCnct).cuVcSX(idComb), 3)
        TextData(11, 5) = System.Math.Round(ConnectWeb(idCnct).cuVcDX(idComb), 3)


        'modifico le dimensioni
        BorderData(0, 0) = 1
        ' The title row holds a single border entry after its count.
        BorderData(0, 1) = 12

        ' Rows 1 to 11 repeat the pattern 2, 1, 1 once for each of the three column groups.
        For i = 1 To RowsNum - 1
            BorderData(i, 0) = 9
            BorderData(i, 1) = 2
            BorderData(i, 2) = 1
            BorderData(i, 3) = 1
            BorderData(i, 4) = 2
            BorderData(i, 5) = 1
            BorderData(i, 6) = 1
            BorderData(i, 7) = 2
            BorderData(i, 8) = 1
            BorderData(i, 9) = 1
        Next

        ' Hands the five arrays to insertTable, which writes the table into File.
        RTF_Utils.insertTable(File, TextData, BorderData, FontData, ColorData, BkgTable, 100, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' Writes the slip resistance table, 6 rows by 12 columns, using the same three column groups
    ''' and the same scaled font size as the plate table.
    ''' </summary>
    Public Sub WriteTableResDetailSlipRes(File, idCnct, idComb, FontSize)

        FontSize = FontSize * 10

        Dim i, j As Integer
        Dim RowsNum As Integer = 6
        Dim ColsNum As Integer = 12

        Dim TextData(RowsNum - 1, ColsNum - 1) As Object
        Dim BorderData(RowsNum - 1, ColsNum) As Object
        Dim FontData(RowsNum - 1, ColsNum - 1) As Object
        Dim ColorData(RowsNum - 1, ColsNum - 1) As Object
        Dim BkgTable(RowsNum - 1, ColsNum - 1) As Object

        For i = 0 To RowsNum - 1
            For j = 0 To 8
                FontData(i, j) = "Arial;" & FontSize
                ColorData(i, j) = ""
                BkgTable(i, j) = ""
            Next
        Next

        FontData(0, 0) = "Bold"
        For j = 0 To 8
            FontData(2, j) = "Bold;Italic"
        Next

        'modifico le dimensioni
        For j = 0 To 8
            ' Row 1 holds only spaces and separates the title from the header row.
            TextData(1, j) = "  "
        Next

        ' Columns 2, 5 and 8 are blanked in rows 3 and 4, since those rows have one value per
        ' group.
        For j = 2 To 8 Step 3
            TextData(3, j) = "  "
            TextData(4, j) = "  "
        Next

        ' The title depends on the top flange category: Msg51 for 1 and Msg52 for 2. For any other
        ' category the title cell is not set.
        If ConnectTopFl(idCnct).Materials.IdCategory = 1 Then
            TextData(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg51
        ElseIf ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
            TextData(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg52
        End If
        For j = 1 To 7 Step 3
            TextData(2, j) = My.Resources.FormBoltedConnectionsOut_Msg170
            TextData(2, j + 1) = My.Resources.FormBoltedConnectionsOut_Msg171
        Next
        TextData(2, 0) = My.Resources.FormBoltedConnectionsOut_Msg167
        TextData(2, 3) = My.Resources.FormBoltedConnectionsOut_Msg168
        TextData(2, 6) = My.Resources.FormBoltedConnectionsOut_Msg169

        For j = 0 To 6 Step 3
            ' j takes 0, 3 and 6, putting the same formula label in each group's label column.
            TextData(3, j) = FpCd_eq() & "  (N)"
        Next
        TextData(3, 1) = EngFmt(ConnectTopFl(idCnct).FpCd, 3)
        TextData(3, 4) = EngFmt(ConnectWeb(idCnct).FpCd, 3)
        TextData(3, 7) = EngFmt(ConnectBotFl(idCnct).FpCd, 3)

        For j = 0 To 6 Step 3
            TextData(4, j) = FsRd_eq() & "  (N)"
        Next
        ' The top flange category picks the resistance for all three groups: FsRdSLE for category
        ' 1 and FsRdSLU for category 2.
        If ConnectTopFl(idCnct).Materials.IdCategory = 1 Then
            TextData(4, 1) = EngFmt(ConnectTopFl(idCnct).FsRdSLE, 3)
            TextData(4, 4) = EngFmt(ConnectWeb(idCnct).FsRdSLE, 3)
            TextData(4, 7) = EngFmt(ConnectBotFl(idCnct).FsRdSLE, 3)
        ElseIf ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
            TextData(4, 1) = EngFmt(ConnectTopFl(idCnct).FsRdSLU, 3)
            TextData(4, 4) = EngFmt(ConnectWeb(idCnct).FsRdSLU, 3)
            TextData(4, 7) = EngFmt(ConnectBotFl(idCnct).FsRdSLU, 3)
        End If

        For j = 0 To 6 Step 3
            TextData(5, j) = cuFs_eq()
        Next
        If ConnectTopFl(idCnct).Materials.IdCategory = 1 Then
            ' SLE ratios are read at idComb + 4 and SLU ratios at idComb. For example, idComb = 0
            ' reads SLE index 4 but SLU index 0.
            TextData(5, 1) = System.Math.Round(ConnectTopFl(idCnct).cuFsSxSLE(idComb + 4), 3)
            TextData(5, 2) = System.Math.Round(ConnectTopFl(idCnct).cuFsDxSLE(idComb + 4), 3)

            TextData(5, 4) = System.Math.Round(ConnectWeb(idCnct).cuFsSxSLE(idComb + 4), 3)
            TextData(5, 5) = System.Math.Round(ConnectWeb(idCnct).cuFsDxSLE(idComb + 4), 3)

            TextData(5, 7) = System.Math.Round(ConnectBotFl(idCnct).cuFsSxSLE(idComb + 4), 3)
            TextData(5, 8) = System.Math.Round(ConnectBotFl(idCnct).cuFsDxSLE(idComb + 4), 3)
        ElseIf ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
            TextData(5, 1) = System.Math.Round(ConnectTopFl(idCnct).cuFsSxSLU(idComb), 3)
            TextData(5, 2) = System.Math.Round(ConnectTopFl(idCnct).cuFsDxSLU(idComb), 3)

            TextData(5, 4) = System.Math.Round(ConnectWeb(idCnct).cuFsSxSLU(idComb), 3)
            TextData(5, 5) = System.Math.Round(ConnectWeb(idCnct).cuFsDxSLU(idComb), 3)

            TextData(5, 7) = System.Math.Round(ConnectBotFl(idCnct).cuFsSxSLU(idComb), 3)
            TextData(5, 8) = System.Math.Round(ConnectBotFl(idCnct).cuFsDxSLU(idComb), 3)
        End If

        'modifico le dimensioni
        BorderData(0, 0) = 1
        ' Same border layout as the plate table, applied to rows 1 to 5.
        BorderData(0, 1) = 12

        For i = 1 To RowsNum - 1
            BorderData(i, 0) = 9
            BorderData(i, 1) = 2
            BorderData(i, 2) = 1
            BorderData(i, 3) = 1
            BorderData(i, 4) = 2
            BorderData(i, 5) = 1
            BorderData(i, 6) = 1
            BorderData(i, 7) = 2
            BorderData(i, 8) = 1
            BorderData(i, 9) = 1
        Next

        ' Writes the slip table into File with the same layout arguments as the plate table.
        RTF_Utils.insertTable(File, TextData, BorderData, FontData, ColorData, BkgTable, 100, "LEFT", 0)

    End Sub

End Module
