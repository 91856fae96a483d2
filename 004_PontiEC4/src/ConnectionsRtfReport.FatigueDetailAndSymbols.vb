' Builds the RTF fatigue-check table for one connection and one load combination, and provides the
' RTF fragments for the symbols and formulas used in the report. WriteTableFatDetail fills five
' parallel 2-D arrays: cell text, row layout, character formats, paragraph formats and cell
' formats. It reads values from ConnectTopFl, ConnectWeb and ConnectBotFl at index idCnct and
' passes everything to RTF_Utils.insertTable in one call at the end. The helpers return strings
' with RTF subscript/superscript control words, and Greek letters in a group set to the font id
' RTF_Utils.getFontTableID returns for "symbol". The equation helpers concatenate the smaller
' symbol helpers, so a change to one symbol changes every formula that uses it.
Partial Module ConnectionsRtfReport

    ''' <summary>
    ''' Lays out a title row, a blank row, a header row and two or three blocks of four rows. Each
    ''' block has one heading row and three formula rows. There are three column groups of three
    ''' columns each, starting at columns 0, 3 and 6: one label column followed by an SX value and a
    ''' DX value. idComb indexes the per-combination arrays of all three connection objects.
    ''' </summary>
    Public Sub WriteTableFatDetail(ByVal File, ByVal idCnct, ByVal idComb, ByVal FontSize)
        Dim i As Integer
        Dim k As Integer
        Dim CuFatokFlag As Boolean
        ' The size is scaled by 10 before it goes into the "Arial;<size>" format string, so a
        ' FontSize of 9 becomes "Arial;90".
        FontSize *= 10
        ' The bolt-shear block is added only when the category is 0 or 1, IsTaglioParteFilet is
        ' False, and Classe exactly equals "5.6", "8.8" or "10.9". The checks use only
        ' ConnectTopFl's Materials, but the result controls the rows for all three groups. And/Or
        ' do not short-circuit, so every property is read.
        If (((ConnectTopFl(idCnct).Materials.IdCategory = 0) Or (ConnectTopFl(idCnct).Materials.IdCategory = 1)) _
        And (Not ConnectTopFl(idCnct).Materials.IsTaglioParteFilet) _
        And ((ConnectTopFl(idCnct).Materials.Classe = "5.6") Or (ConnectTopFl(idCnct).Materials.Classe = "8.8") Or (ConnectTopFl(idCnct).Materials.Classe = "10.9"))) = True Then
            CuFatokFlag = True
        Else
            CuFatokFlag = False
        End If
        Dim rowsCount As Integer
        ' With the shear block the table has 15 rows (rows 11–14 hold the bolt shear check);
        ' without it, it has 11 rows. Every later write to rows 11–14 must stay inside a
        ' CuFatokFlag test, or it falls outside the array.
        If CuFatokFlag = True Then
            rowsCount = 15
        Else
            rowsCount = 11
        End If
        Dim colsCount = 9
        ' tProperties has one more column than the other arrays because column 0 holds the number
        ' of cells in the row. The entries after it total 12 in both row layouts used below.
        Dim tCells(rowsCount - 1, colsCount - 1) As Object, tProperties(rowsCount - 1, colsCount) As Object, tCharFormats(rowsCount - 1, colsCount - 1) As Object, tParFormats(rowsCount - 1, colsCount - 1) As Object, tCellFormats(rowsCount - 1, colsCount - 1) As Object
        Dim gammaFfValue As Double, gammaMfValue As Double
        ' Every cell starts with the scaled Arial format and empty paragraph and cell formats. The
        ' assignments below replace these entries; they are not appended to them.
        For i = 0 To rowsCount - 1
            For k = 0 To colsCount - 1
                tCharFormats(i, k) = "Arial;" & FontSize
                tParFormats(i, k) = ""
                tCellFormats(i, k) = ""
            Next
        Next
        ' The title cell's Arial/size entry is replaced by "Bold" alone.
        tCharFormats(0, 0) = "Bold"
        For k = 0 To colsCount - 1
            tCharFormats(2, k) = "Bold;Italic"
        Next
        ' i takes 0, 3 and 6, the label column of each group. Rows 3, 7 and 11 are the block
        ' heading rows.
        For i = 0 To 6 Step 3
            tCharFormats(3, i) = "Bold"
            tCharFormats(7, i) = "Bold"
            If CuFatokFlag Then
                tCharFormats(11, i) = "Bold"
            End If
        Next
        ' Every cell defaults to a single space, so cells never filled below, including all of row
        ' 1, still hold non-empty text.
        For i = 0 To rowsCount - 1
            For k = 0 To colsCount - 1
                tCells(i, k) = " "
            Next
        Next
        tCells(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg53a
        ' k takes 1, 4 and 7, so each group gets a header in its SX column (k) and its DX column
        ' (k+1). The label columns 0, 3 and 6 get group names just after.
        For k = 1 To 7 Step 3
            tCells(2, k) = My.Resources.FormBoltedConnectionsOut_Msg170
            tCells(2, k + 1) = My.Resources.FormBoltedConnectionsOut_Msg171
        Next
        tCells(2, 0) = My.Resources.FormBoltedConnectionsOut_Msg167
        tCells(2, 3) = My.Resources.FormBoltedConnectionsOut_Msg168
        tCells(2, 6) = My.Resources.FormBoltedConnectionsOut_Msg169
        ' Each group's label column repeats the same heading and three equation strings for both
        ' blocks. Only the value columns differ between the blocks.
        For i = 0 To 6 Step 3
            tCells(3, i) = My.Resources.FormBoltedConnectionsOut_Msg25
            tCells(4, i) = DsigEd_eq()
            tCells(5, i) = DsigRd_eq()
            tCells(6, i) = cuFatSig_eq()
            tCells(7, i) = My.Resources.FormBoltedConnectionsOut_Msg20
            tCells(8, i) = DsigEd_eq()
            tCells(9, i) = DsigRd_eq()
            tCells(10, i) = cuFatSig_eq()
        Next
        If CuFatokFlag Then
            For i = 0 To 6 Step 3
                tCells(11, i) = My.Resources.FormBoltedConnectionsOut_Msg15
                tCells(12, i) = DtauEd_eq()
                tCells(13, i) = DtauRd_eq()
                tCells(14, i) = cuFatTau_eq()
            Next
        End If
        ' The partial factors come from ConnectTopFl alone and are applied to the web and bottom
        ' values as well.
        gammaFfValue = ConnectTopFl(idCnct).SezL.AccCarp.gammaFf
        gammaMfValue = ConnectTopFl(idCnct).SezL.AccCarp.gammaMf

        ' The design stress range is the stored range times gammaFf, rounded to one decimal. For
        ' example, 38.47 × 1.0 gives 38.5. Math.Round's default sends exact midpoints to the even
        ' digit.
        tCells(4, 1) = Math.Round(ConnectTopFl(idCnct).DeltaSigFatSX(idComb) * gammaFfValue, 1)
        tCells(4, 2) = Math.Round(ConnectTopFl(idCnct).DeltaSigFatDX(idComb) * gammaFfValue, 1)
        tCells(4, 4) = Math.Round(ConnectWeb(idCnct).DeltaSigFatSX(idComb) * gammaFfValue, 1)
        tCells(4, 5) = Math.Round(ConnectWeb(idCnct).DeltaSigFatDX(idComb) * gammaFfValue, 1)
        tCells(4, 7) = Math.Round(ConnectBotFl(idCnct).DeltaSigFatSX(idComb) * gammaFfValue, 1)
        tCells(4, 8) = Math.Round(ConnectBotFl(idCnct).DeltaSigFatDX(idComb) * gammaFfValue, 1)

        ' All six resistance cells use ConnectTopFl's DSigmaSec divided by gammaMf, so the row
        ' holds a single value. For example, 112 / 1.35 = 82.96…, which rounds to 83.
        tCells(5, 1) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaSec / gammaMfValue, 1)
        tCells(5, 2) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaSec / gammaMfValue, 1)
        tCells(5, 4) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaSec / gammaMfValue, 1)
        tCells(5, 5) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaSec / gammaMfValue, 1)
        tCells(5, 7) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaSec / gammaMfValue, 1)
        tCells(5, 8) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaSec / gammaMfValue, 1)

        ' The utilisation ratios are read from the stored CuFat arrays to three decimals, not
        ' recomputed from rows 4 and 5. Because of that, they can differ slightly from the
        ' quotient of the rounded numbers shown above them.
        tCells(6, 1) = Math.Round(ConnectTopFl(idCnct).CuFatSX(idComb), 3)
        tCells(6, 2) = Math.Round(ConnectTopFl(idCnct).CuFatDX(idComb), 3)
        tCells(6, 4) = Math.Round(ConnectWeb(idCnct).CuFatSX(idComb), 3)
        tCells(6, 5) = Math.Round(ConnectWeb(idCnct).CuFatDX(idComb), 3)
        tCells(6, 7) = Math.Round(ConnectBotFl(idCnct).CuFatSX(idComb), 3)
        tCells(6, 8) = Math.Round(ConnectBotFl(idCnct).CuFatDX(idComb), 3)

        ' The plate block mirrors rows 4–6, using the "plates" arrays and ConnectTopFl's
        ' DSigmaPlate for the resistance row.
        tCells(8, 1) = Math.Round(ConnectTopFl(idCnct).DeltaSigFatSXplates(idComb) * gammaFfValue, 1)
        tCells(8, 2) = Math.Round(ConnectTopFl(idCnct).DeltaSigFatDXplates(idComb) * gammaFfValue, 1)
        tCells(8, 4) = Math.Round(ConnectWeb(idCnct).DeltaSigFatSXplates(idComb) * gammaFfValue, 1)
        tCells(8, 5) = Math.Round(ConnectWeb(idCnct).DeltaSigFatDXplates(idComb) * gammaFfValue, 1)
        tCells(8, 7) = Math.Round(ConnectBotFl(idCnct).DeltaSigFatSXplates(idComb) * gammaFfValue, 1)
        tCells(8, 8) = Math.Round(ConnectBotFl(idCnct).DeltaSigFatDXplates(idComb) * gammaFfValue, 1)

        tCells(9, 1) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaPlate / gammaMfValue, 1)
        tCells(9, 2) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaPlate / gammaMfValue, 1)
        tCells(9, 4) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaPlate / gammaMfValue, 1)
        tCells(9, 5) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaPlate / gammaMfValue, 1)
        tCells(9, 7) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaPlate / gammaMfValue, 1)
        tCells(9, 8) = Math.Round(ConnectTopFl(idCnct).Materials.DSigmaPlate / gammaMfValue, 1)

        tCells(10, 1) = Math.Round(ConnectTopFl(idCnct).CuFatSXplates(idComb), 3)
        tCells(10, 2) = Math.Round(ConnectTopFl(idCnct).CuFatDXplates(idComb), 3)
        tCells(10, 4) = Math.Round(ConnectWeb(idCnct).CuFatSXplates(idComb), 3)
        tCells(10, 5) = Math.Round(ConnectWeb(idCnct).CuFatDXplates(idComb), 3)
        tCells(10, 7) = Math.Round(ConnectBotFl(idCnct).CuFatSXplates(idComb), 3)
        tCells(10, 8) = Math.Round(ConnectBotFl(idCnct).CuFatDXplates(idComb), 3)

        If CuFatokFlag Then
            ' The shear stress range is each object's own force range divided by its own AV, then
            ' multiplied by gammaFf (evaluated left to right). For example, 20000 / 245 × 1.0 =
            ' 81.63…, shown as 81.6.
            tCells(12, 1) = Math.Round(ConnectTopFl(idCnct).Delta_Fat_FvEdSX(idComb) / ConnectTopFl(idCnct).AV * gammaFfValue, 1)
            tCells(12, 2) = Math.Round(ConnectTopFl(idCnct).Delta_Fat_FvEdDX(idComb) / ConnectTopFl(idCnct).AV * gammaFfValue, 1)
            tCells(12, 4) = Math.Round(ConnectWeb(idCnct).Delta_Fat_FvEdSX(idComb) / ConnectWeb(idCnct).AV * gammaFfValue, 1)
            tCells(12, 5) = Math.Round(ConnectWeb(idCnct).Delta_Fat_FvEdDX(idComb) / ConnectWeb(idCnct).AV * gammaFfValue, 1)
            tCells(12, 7) = Math.Round(ConnectBotFl(idCnct).Delta_Fat_FvEdSX(idComb) / ConnectBotFl(idCnct).AV * gammaFfValue, 1)
            tCells(12, 8) = Math.Round(ConnectBotFl(idCnct).Delta_Fat_FvEdDX(idComb) / ConnectBotFl(idCnct).AV * gammaFfValue, 1)

            ' As in the other resistance rows, ConnectTopFl's DtauBolt divided by gammaMf fills
            ' every value cell.
            tCells(13, 1) = Math.Round(ConnectTopFl(idCnct).Materials.DtauBolt / gammaMfValue, 1)
            tCells(13, 2) = Math.Round(ConnectTopFl(idCnct).Materials.DtauBolt / gammaMfValue, 1)
            tCells(13, 4) = Math.Round(ConnectTopFl(idCnct).Materials.DtauBolt / gammaMfValue, 1)
            tCells(13, 5) = Math.Round(ConnectTopFl(idCnct).Materials.DtauBolt / gammaMfValue, 1)
            tCells(13, 7) = Math.Round(ConnectTopFl(idCnct).Materials.DtauBolt / gammaMfValue, 1)
            tCells(13, 8) = Math.Round(ConnectTopFl(idCnct).Materials.DtauBolt / gammaMfValue, 1)

            tCells(14, 1) = Math.Round(ConnectTopFl(idCnct).CuFatSXbolts(idComb), 3)
            tCells(14, 2) = Math.Round(ConnectTopFl(idCnct).CuFatDXbolts(idComb), 3)
            tCells(14, 4) = Math.Round(ConnectWeb(idCnct).CuFatSXbolts(idComb), 3)
            tCells(14, 5) = Math.Round(ConnectWeb(idCnct).CuFatDXbolts(idComb), 3)
            tCells(14, 7) = Math.Round(ConnectBotFl(idCnct).CuFatSXbolts(idComb), 3)
            tCells(14, 8) = Math.Round(ConnectBotFl(idCnct).CuFatDXbolts(idComb), 3)
        End If

        ' The title row is one cell with entry 12. Each other row is nine cells with entries 2,1,1
        ' for each group, which also total 12, so the widest entry falls on each group's label
        ' column.
        tProperties(0, 0) = 1
        tProperties(0, 1) = 12
        For i = 1 To rowsCount - 1
            tProperties(i, 0) = 9
            tProperties(i, 1) = 2
            tProperties(i, 2) = 1
            tProperties(i, 3) = 1
            tProperties(i, 4) = 2
            tProperties(i, 5) = 1
            tProperties(i, 6) = 1
            tProperties(i, 7) = 2
            tProperties(i, 8) = 1
            tProperties(i, 9) = 1
        Next

        ' insertTable gets the finished arrays in one call. All five arrays must keep matching row
        ' counts, so adding a row means resizing each of them together.
        RTF_Utils.insertTable(File, tCells, tProperties, tCharFormats, tParFormats, tCellFormats, 100, "LEFT", 0)
    End Sub

    ''' <summary>
    ''' "\sub" begins subscript text and "\nosupersub" returns to normal baseline; all the plain
    ''' subscript helpers below follow this pattern.
    ''' </summary>
    Public Function d0() As String
        d0 = "d\sub 0\nosupersub"
    End Function

    Public Function Anomb() As String
        Anomb = "A\sub nomb\nosupersub"
    End Function

    Public Function Aresb() As String
        Aresb = "A\sub resb\nosupersub"
    End Function

    Public Function AVb() As String
        AVb = "A\sub Vb\nosupersub"
    End Function

    Public Function fyb() As String
        fyb = "f\sub yb\nosupersub"
    End Function

    Public Function fub() As String
        fub = "f\sub ub\nosupersub"
    End Function

    Public Function fy() As String
        fy = "f\sub y\nosupersub"
    End Function

    Public Function fyp() As String
        fyp = "f\sub yp\nosupersub"
    End Function

    Public Function fu() As String
        fu = "f\sub u\nosupersub"
    End Function

    Public Function fup() As String
        fup = "f\sub up\nosupersub"
    End Function

    Public Function Ap() As String
        Ap = "A\sub p\nosupersub"
    End Function

    Public Function Anp() As String
        Anp = "A\sub np\nosupersub"
    End Function

    Public Function Jnp() As String
        Jnp = "J\sub np\nosupersub"
    End Function

    Public Function Anet() As String
        Anet = "A\sub net\nosupersub"
    End Function

    Public Function Aneti() As String
        Aneti = "A\sub net,i\nosupersub"
    End Function

    Public Function Jnet() As String
        Jnet = "J\sub net\nosupersub"
    End Function

    ''' <summary>
    ''' In the Symbol font, "g" shows as gamma. The braces keep the font switch inside the group, so
    ''' the subscript after it returns to the surrounding font. Only GammaM0 ends with a space,
    ''' which RTF absorbs as the delimiter after the control word.
    ''' </summary>
    Public Function GammaM0() As String
        GammaM0 = "{\f" & RTF_Utils.getFontTableID("symbol") & "g}" & "\sub M0\nosupersub "
    End Function

    Public Function GammaM2() As String
        GammaM2 = "{\f" & RTF_Utils.getFontTableID("symbol") & "g}" & "\sub M2\nosupersub"
    End Function

    Public Function GammaM3() As String
        GammaM3 = "{\f" & RTF_Utils.getFontTableID("symbol") & "g}" & "\sub M3\nosupersub"
    End Function

    Public Function GammaMf() As String
        GammaMf = "{\f" & RTF_Utils.getFontTableID("symbol") & "g}" & "\sub Mf\nosupersub"
    End Function

    Public Function GammaFf() As String
        GammaFf = "{\f" & RTF_Utils.getFontTableID("symbol") & "g}" & "\sub Ff\nosupersub"
    End Function


    ''' <summary>
    ''' Lambda has no subscript. Lambdai to Lambda4 add a subscript after the same Symbol-font "l".
    ''' </summary>
    Public Function Lambda() As String
        Lambda = "{\f" & RTF_Utils.getFontTableID("symbol") & "l}"
    End Function

    Public Function Lambdai() As String
        Lambdai = "{\f" & RTF_Utils.getFontTableID("symbol") & "l}\sub i\nosupersub"
    End Function

    Public Function Lambda1() As String
        Lambda1 = "{\f" & RTF_Utils.getFontTableID("symbol") & "l}\sub 1\nosupersub"
    End Function

    Public Function Lambda2() As String
        Lambda2 = "{\f" & RTF_Utils.getFontTableID("symbol") & "l}\sub 2\nosupersub"
    End Function

    Public Function Lambda3() As String
        Lambda3 = "{\f" & RTF_Utils.getFontTableID("symbol") & "l}\sub 3\nosupersub"
    End Function

    Public Function Lambda4() As String
        Lambda4 = "{\f" & RTF_Utils.getFontTableID("symbol") & "l}\sub 4\nosupersub"
    End Function

    ''' <summary>
    ''' In the Symbol font, "D" and "s" show as Delta and sigma; the Dtau helpers below use "D" and
    ''' "t" for Delta tau.
    ''' </summary>
    Public Function Dsigf() As String
        Dsigf = "{\f" & RTF_Utils.getFontTableID("symbol") & "Ds}" & "\sub f\nosupersub"
    End Function
    Public Function Dsigc() As String
        Dsigc = "{\f" & RTF_Utils.getFontTableID("symbol") & "Ds}" & "\sub c\nosupersub"
    End Function
    Public Function DsigEd() As String
        DsigEd = "{\f" & RTF_Utils.getFontTableID("symbol") & "Ds}" & "\sub Ed\nosupersub"
    End Function
    Public Function DsigRd() As String
        DsigRd = "{\f" & RTF_Utils.getFontTableID("symbol") & "Ds}" & "\sub Rd\nosupersub"
    End Function
    Public Function DsigEd_div_DsigRd() As String
        DsigEd_div_DsigRd = DsigEd() & "/" & DsigRd()
    End Function
    ''' <summary>
    ''' A second subscript "p" follows the first one after it closes, so each term shows two
    ''' separate subscripts. The space before "/" is eaten as the control-word delimiter.
    ''' </summary>
    Public Function DsigEdp_div_DsigRdp() As String
        DsigEdp_div_DsigRdp = DsigEd() & "\sub p\nosupersub /" & DsigRd() & "\sub p\nosupersub"
    End Function
    ''' <summary>
    ''' Unlike the Greek helpers, this writes plain letters "cu" with the subscript, in the current
    ''' font.
    ''' </summary>
    Public Function cuFat() As String
        cuFat = "cu\sub Fat\nosupersub"
    End Function
    Public Function Dtauf() As String
        Dtauf = "{\f" & RTF_Utils.getFontTableID("symbol") & "Dt}" & "\sub f\nosupersub"
    End Function
    Public Function Dtauc() As String
        Dtauc = "{\f" & RTF_Utils.getFontTableID("symbol") & "Dt}" & "\sub c\nosupersub"
    End Function
    Public Function DtauEd() As String
        DtauEd = "{\f" & RTF_Utils.getFontTableID("symbol") & "Dt}" & "\sub Ed\nosupersub"
    End Function
    Public Function DtauRd() As String
        DtauRd = "{\f" & RTF_Utils.getFontTableID("symbol") & "Dt}" & "\sub Rd\nosupersub"
    End Function
    Public Function DtauEd_div_DtauRd() As String
        DtauEd_div_DtauRd = DtauEd() & "/" & DtauRd()
    End Function


    ''' <summary>
    ''' These equation strings fill the label columns in WriteTableFatDetail. Each helper ends in
    ''' "\nosupersub", so any text appended directly must start with a non-letter such as a space,
    ''' "/" or "*"; a following letter would merge into the control word's name.
    ''' </summary>
    Public Function DsigEd_eq() As String
        DsigEd_eq = DsigEd() & " = " & GammaFf() & "*" & Lambda() & "*" & Dsigf() & " " & N_per_mm2()
    End Function
    Public Function DsigRd_eq() As String
        DsigRd_eq = DsigRd() & " = " & Dsigc() & "/" & GammaMf() & " " & N_per_mm2()
    End Function
    ''' <summary>
    ''' cuFatSig_eq is the label for rows 6 and 10, and cuFatTau_eq for row 14; both show the ratio
    ''' written as DsigEd/DsigRd or DtauEd/DtauRd.
    ''' </summary>
    Public Function cuFatSig_eq() As String
        cuFatSig_eq = cuFat() & " = " & DsigEd() & "/" & DsigRd()
    End Function

    Public Function DtauEd_eq() As String
        DtauEd_eq = DtauEd() & " = " & GammaFf() & "*" & Lambda() & "*" & Dtauf() & " " & N_per_mm2()
    End Function
    Public Function DtauRd_eq() As String
        DtauRd_eq = DtauRd() & " = " & Dtauc() & "/" & GammaMf() & " " & N_per_mm2()
    End Function
    Public Function cuFatTau_eq() As String
        cuFatTau_eq = cuFat() & " = " & DtauEd() & "/" & DtauRd()
    End Function


    ''' <summary>
    ''' The Symbol font shows "m" as mu.
    ''' </summary>
    Public Function mu() As String
        mu = "{\f" & RTF_Utils.getFontTableID("symbol") & "m}"
    End Function

    Public Function e1() As String
        e1 = "e\sub 1\nosupersub"
    End Function
    Public Function e1I() As String
        e1I = "e\sub 1I\nosupersub"
    End Function
    Public Function e1II() As String
        e1II = "e\sub 1II\nosupersub"
    End Function
    Public Function e2() As String
        e2 = "e\sub 2\nosupersub"
    End Function
    Public Function e2I() As String
        e2I = "e\sub 2I\nosupersub"
    End Function
    Public Function e2II() As String
        e2II = "e\sub 2II\nosupersub"
    End Function
    Public Function p1() As String
        p1 = "p\sub 1\nosupersub"
    End Function
    Public Function p2() As String
        p2 = "p\sub 2\nosupersub"
    End Function
    ''' <summary>
    ''' Each subscript here includes a trailing space inside it ("1 "), which gives the visible gap
    ''' before "min" and "max". The space after "\nosupersub" is consumed as a delimiter. "|"
    ''' separates the alternative distances that all must lie within the range.
    ''' </summary>
    Public Function e1ChkEq() As String
        e1ChkEq = "e\sub 1 \nosupersub min <= e\sub 1 \nosupersub | e\sub 1I \nosupersub | e\sub 1II \nosupersub <= e\sub 1 \nosupersub max"
    End Function
    Public Function e2ChkEq() As String
        e2ChkEq = "e\sub 2 \nosupersub min <= e\sub 2 \nosupersub | e\sub 2I \nosupersub | e\sub 2II \nosupersub <= e\sub 2 \nosupersub max"
    End Function
    Public Function p1ChkEq() As String
        p1ChkEq = "p\sub 1 \nosupersub min <= p\sub 1 \nosupersub <= p\sub 1 \nosupersub max"
    End Function
    Public Function p2ChkEq() As String
        p2ChkEq = "p\sub 2 \nosupersub min <= p\sub 2 \nosupersub <= p\sub 2 \nosupersub max"
    End Function


    ''' <summary>
    ''' The force symbols below follow the same subscript pattern; the "_Div_" and ratio helpers
    ''' join two of them with "/".
    ''' </summary>
    Public Function FvEd() As String
        FvEd = "F\sub vEd\nosupersub"
    End Function
    Public Function FvEd_Flanges_eq() As String
        ' The bars show NEd as an absolute value, and a unit label "(N)" is appended after the two
        ' spaces.
        FvEd_Flanges_eq = FvEd() & "  = |" & NEd() & "|/2/Nb (N)"
    End Function
    Public Function FvEd_Web_eq() As String
        ' "\super" opens superscript text that "\nosupersub" also closes, so the squares and the
        ' 0.5 exponent render raised.
        FvEd_Web_eq = FvEd() & "  = ((" & Vb() & "\super 2\nosupersub+" & Hb() & "\super 2\nosupersub)\super 0.5\nosupersub)/2 (N)"
    End Function
    Public Function FvRd() As String
        FvRd = "F\sub vRd\nosupersub"
    End Function
    Public Function FvRd_eq() As String
        ' Built from Betap, AlphaV, fub, AVb and GammaM2; changing any of those helpers changes
        ' this formula text.
        FvRd_eq = FvRd() & "  = " & Betap() & "*" & AlphaV() & "*" & fub() & "*" & AVb() & "/" & GammaM2() & "  (N)"
    End Function
    Public Function FbEd() As String
        FbEd = "F\sub bEd\nosupersub"
    End Function
    Public Function FbRd() As String
        FbRd = "F\sub bRd\nosupersub"
    End Function
    Public Function VEd() As String
        VEd = "V\sub Ed\nosupersub"
    End Function
    ''' <summary>
    ''' Both limits share one string, separated by a comma, with the subscript closed before each
    ''' "max"/"min" word.
    ''' </summary>
    Public Function VEdMaxMin() As String
        VEdMaxMin = "V\sub Ed\nosupersub max, V\sub Ed\nosupersub min"
    End Function
    Public Function VpyRd() As String
        VpyRd = "V\sub pyRd\nosupersub"
    End Function
    Public Function N_MEd() As String
        N_MEd = "N-M\sub Ed\nosupersub"
    End Function
    Public Function N_MpRd() As String
        N_MpRd = "N-M\sub pRd\nosupersub"
    End Function
    Public Function FsRd() As String
        FsRd = "F\sub sRd\nosupersub"
    End Function
    Public Function Nnet_Rd() As String
        Nnet_Rd = "N\sub net,Rd\nosupersub"
    End Function
    Public Function NEd() As String
        NEd = "N\sub Ed\nosupersub"
    End Function
    Public Function NEdMaxMin() As String
        NEdMaxMin = "N\sub Ed\nosupersub max, N\sub Ed\nosupersub min"
    End Function
    Public Function NEd_i() As String
        NEd_i = "N\sub Ed,i\nosupersub"
    End Function
    Public Function MEd() As String
        MEd = "M\sub Ed\nosupersub"
    End Function
    Public Function MEdMaxMin() As String
        MEdMaxMin = "M\sub Ed\nosupersub max, M\sub Ed\nosupersub min"
    End Function
    Public Function FvEd_Div_FvRd() As String
        FvEd_Div_FvRd = FvEd() & "/" & FvRd()
    End Function
    Public Function FbEd_Div_FbRd() As String
        FbEd_Div_FbRd = FbEd() & "/" & FbRd()
    End Function
    Public Function VEd_Div_VpyRd() As String
        VEd_Div_VpyRd = VEd() & "/" & VpyRd()
    End Function
    Public Function VEd_Div_VyRd() As String
        ' The denominator is a literal "V\sub plnetRd " rather than the VpyRd helper, so changing
        ' VpyRd does not affect this label.
        VEd_Div_VyRd = VEd() & "/" & "V\sub plnetRd \nosupersub"
    End Function
    Public Function N_MEd_Div_N_MpRd() As String
        N_MEd_Div_N_MpRd = N_MEd() & "/" & N_MpRd()
    End Function
    Public Function FvEd_Div_FsRd() As String
        FvEd_Div_FsRd = FvEd() & "/" & FsRd()
    End Function
    Public Function NMEd_Div_NMRd() As String
        ' The denominator is a literal with subscript "RD " in capitals; it does not reuse N_MpRd,
        ' whose subscript is "pRd".
        NMEd_Div_NMRd = N_MEd() & "/" & "N-M\sub RD \nosupersub"
    End Function

End Module
