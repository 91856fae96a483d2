' Builds the legend and input-data tables of the bolted-connection calculation report and writes
' each one into an RTF file through RTF_Utils.insertTable. Every Sub follows the same pattern. It
' fills five parallel arrays sized nRow by nCol (cell text, format, style and border), plus a
' merge array that is one column wider. It then hands all of them to insertTable in a single call.
' Legend tables split StrOutMsg entries at a colon into label and value. Input tables take labels
' from resources and symbol helpers, and values from the module-level Materials and ConnectTopFl.
' The subs share no state with each other, so each can be called on its own.
Imports Lorvilor.Utils.RTF

Partial Module ConnectionsRtfReport

#Region "RelazioneCalcoloConnessioni"

    ''' <summary>
    ''' Writes one legend row per index in IdOutMsg, in order; for example, IdOutMsg = {3, 7} gives
    ''' two rows taken from StrOutMsg(3) and StrOutMsg(7).
    ''' </summary>
    Sub WriteTableLegInputData(ByVal File, ByVal StrOutMsg, IdOutMsg, ByVal FontSize)

        ' The font size is scaled tenfold before it goes into the "Arial;<size>" format string, so
        ' 9 becomes "Arial;90"; only the local copy of the argument changes.
        FontSize = FontSize * 10


        ' UBound gives the highest index, so adding 1 gives the row count: one row per message
        ' index.
        Dim nRow As Integer = UBound(IdOutMsg) + 1
        Dim nCol As Integer = 5

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        ' Entry 0 of each merge row holds the number of cells in that row, and the following
        ' entries hold their spans, which add up to nCol; here that is 2 cells spanning 1 and 4
        ' columns.
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)


        Dim testo() As String

        Dim row As Integer
        Dim col As Integer

        ' Only columns 0 and 1 are formatted because each row is laid out as just two cells.
        For row = 0 To nRow - 1
            For col = 0 To 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next

        For row = 0 To nRow - 1
            ' Each message must contain a colon: the text before it is the label and the text
            ' after it is the value. A message without one leaves testo(1) out of range, and any
            ' text after a second colon is dropped.
            testo = StrOutMsg(IdOutMsg(row)).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next

        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 2
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 4
        Next

        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 100, "LEFT", 0)
    End Sub

    ''' <summary>
    ''' Writes a fixed five-row legend from consecutive messages StrOutMsg(83) through
    ''' StrOutMsg(87), using the offset 83.
    ''' </summary>
    Sub WriteTableLegDimLim(ByVal File, ByVal StrOutMsg, ByVal FontSize)
        FontSize = FontSize * 10
        Dim nRow As Integer = 5
        Dim nCol As Integer = 5

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)

        Dim testo() As String

        Dim row As Integer
        Dim col As Integer

        For row = 0 To nRow - 1
            For col = 0 To 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next

        For row = 0 To nRow - 1
            testo = StrOutMsg(row + 83).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next


        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 2
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 4
        Next

        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 100, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' Writes a twelve-row legend collected from two separate message ranges.
    ''' </summary>
    Sub WriteTableLegResSum(ByVal File, ByVal StrOutMsg, ByVal FontSize)
        FontSize = FontSize * 10
        Dim nRow As Integer = 12
        Dim nCol As Integer = 5

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)

        Dim testo() As String

        Dim row As Integer
        Dim col As Integer

        For row = 0 To nRow - 1
            For col = 0 To 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next

        ' Rows 0 to 8 come from StrOutMsg(88) through StrOutMsg(96); row 0 reads index 0 + 88.
        For row = 0 To nRow - 4
            testo = StrOutMsg(row + 88).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next

        ' Rows 9 to 11 come from a second range: 9 + 178 reads StrOutMsg(187), up to
        ' StrOutMsg(189).
        For row = nRow - 3 To nRow - 1
            testo = StrOutMsg(row + 178).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next

        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 2
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 4
        Next

        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 100, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' Collects 91 rows from scattered StrOutMsg ranges and two resources, so the row order on the
    ''' page differs from the message order.
    ''' </summary>
    Sub WriteTableLegResDet(ByVal File, ByVal StrOutMsg, ByVal FontSize)

        FontSize = FontSize * 10

        Dim nRow As Integer = 91
        Dim nCol As Integer = 5

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)

        Dim testo() As String

        Dim row As Integer
        Dim col As Integer


        For row = 0 To nRow - 1
            For col = 0 To 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next

        ' These rows are bold. Rows 7, 21, 49, 61, 65 and 83 are also merged to full width further
        ' down, while row 0 stays bold but keeps the two-cell layout.
        DataFormatFrm(0, 0) = "Bold"
        DataFormatFrm(7, 0) = "Bold"
        DataFormatFrm(21, 0) = "Bold"
        DataFormatFrm(49, 0) = "Bold"
        DataFormatFrm(61, 0) = "Bold"
        DataFormatFrm(65, 0) = "Bold"
        DataFormatFrm(83, 0) = "Bold"

        ' Rows 0 to 3 come from StrOutMsg(97) through StrOutMsg(100).
        For row = 0 To 3   'da  97 a 100
            testo = StrOutMsg(row + 97).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next


        Dim idTop As Integer

        'Top Flange
        idTop = 4

        ' Rows 4 to 6 come from StrOutMsg(190), (191) and (192). The variable row is reused here
        ' as a message index, and the following For loop resets it.
        testo = StrOutMsg(190).Split(":")
        strData(idTop, 0) = testo(0)
        strData(idTop, 1) = testo(1)


        row = 191
        testo = StrOutMsg(row).Split(":")
        strData(idTop + 1, 0) = testo(0)
        strData(idTop + 1, 1) = testo(1)


        row = 192
        testo = StrOutMsg(row).Split(":")
        strData(idTop + 2, 0) = testo(0)
        strData(idTop + 2, 1) = testo(1)


        ' The target is shifted by 3 to leave room for rows 4 to 6: loop value 4 writes strData
        ' row 7 from StrOutMsg(101), and loop value 62 writes row 65 from StrOutMsg(159).
        For row = 4 To 62    'da  101-97 a 159-97
            testo = StrOutMsg(row + 97).Split(":")
            strData(row + 3, 0) = testo(0)
            strData(row + 3, 1) = testo(1)
        Next

        ' Row 66 is taken out of sequence, from StrOutMsg(177), between the two consecutive
        ' blocks.
        row = 177
        testo = StrOutMsg(row).Split(":")
        strData(66, 0) = testo(0)
        strData(66, 1) = testo(1)


        ' The shift grows to 4 because of row 66: loop value 63 writes row 67 from StrOutMsg(160),
        ' up to row 78 from StrOutMsg(171).
        For row = 63 To 74  'da  160-97 a 171-97
            testo = StrOutMsg(row + 97).Split(":")
            strData(row + 4, 0) = testo(0)
            strData(row + 4, 1) = testo(1)
        Next

        'Infill
        row = 178
        ' Rows 79 and 80 come from StrOutMsg(178) and (179), before the earlier messages 172 and
        ' 173 that follow them in the table.
        testo = StrOutMsg(row).Split(":")
        strData(79, 0) = testo(0)
        strData(79, 1) = testo(1)

        row = 179
        testo = StrOutMsg(row).Split(":")
        strData(80, 0) = testo(0)
        strData(80, 1) = testo(1)

        ' Rows 81 and 82 come from StrOutMsg(172) and (173), since 81 + 91 = 172.
        For row = 81 To 82
            testo = StrOutMsg(row + 91).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next

        'BOTTOM FLANGE 

        strData(83, 0) = My.Resources.FormBoltedConnectionsOut_Msg193

        ' Row 83 holds only the resource heading, with no value cell, and is merged to full width.
        ' Rows 84 to 89 come from StrOutMsg(194) through StrOutMsg(199), since 84 + 110 = 194.
        For row = 84 To 89
            testo = StrOutMsg(row + 110).Split(":")
            strData(row, 0) = testo(0)
            strData(row, 1) = testo(1)
        Next

        ' The last row comes from a resource string instead of StrOutMsg and is split the same
        ' way, so that string must also contain a colon.
        testo = My.Resources.FormBoltedConnectionsOut_Msg199a.Split(":")
        strData(90, 0) = testo(0)
        strData(90, 1) = testo(1)
        

        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 2
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 4
        Next

        ' A merge entry of 1 cell spanning all 5 columns turns the row into a single full-width
        ' heading cell.
        mergeCellData(7, 0) = 1 : mergeCellData(7, 1) = 5
        mergeCellData(21, 0) = 1 : mergeCellData(21, 1) = 5
        mergeCellData(49, 0) = 1 : mergeCellData(49, 1) = 5
        mergeCellData(61, 0) = 1 : mergeCellData(61, 1) = 5
        mergeCellData(65, 0) = 1 : mergeCellData(65, 1) = 5
        mergeCellData(83, 0) = 1 : mergeCellData(83, 1) = 5


        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 100, "LEFT", 0)

    End Sub

    ''' <summary>
    ''' Writes the two-column table of common input data: bolt material, friction data, fatigue
    ''' coefficients, and the partial safety factors at the end.
    ''' </summary>
    Sub WriteTableInputCommonData(ByVal File, ByVal FontSize)
        FontSize = FontSize * 10

        Dim boolTauc As Boolean

        ' The shear fatigue row is added only when the first connection's bolt category is 0 or 1,
        ' IsTaglioParteFilet is False, and the class is 5.6, 8.8 or 10.9.
        If (ConnectTopFl(0).Materials.IdCategory = 0 Or ConnectTopFl(0).Materials.IdCategory = 1) And Not ConnectTopFl(0).Materials.IsTaglioParteFilet And (ConnectTopFl(0).Materials.Classe = "5.6" Or ConnectTopFl(0).Materials.Classe = "8.8" Or ConnectTopFl(0).Materials.Classe = "10.9") Then
            boolTauc = True
        Else
            boolTauc = False
        End If

        Dim nRow As Integer
        If boolTauc Then
            ' The optional row is placed at index 18, and every later row is addressed as 15 +
            ' nRow - 19, which is nRow - 4, so the tail moves down by one when the row is present.
            nRow = 23
        Else
            nRow = 22
        End If

        Dim nCol As Integer = 2

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)

        Dim row As Integer
        Dim col As Integer

        For row = 0 To nRow - 1
            For col = 0 To nCol - 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next

        DataFormatFrm(0, 0) = "Bold"
        DataFormatFrm(2, 0) = "Bold"
        DataFormatFrm(7, 0) = "Bold"
        DataFormatFrm(10, 0) = "Bold"
        ' Worked example: with 23 rows, the heading lands at 19 and the gamma rows at 20 to 22.
        ' With 22 rows, the heading takes row 18, which the skipped Dtauc line leaves free, and
        ' the gamma rows take 19 to 21.
        DataFormatFrm(15 + nRow - 19, 0) = "Bold"

        'Material properties for bolts 
        strData(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg12
        strData(1, 0) = My.Resources.FormBoltedConnectionsOut_Msg13

        strData(2, 0) = My.Resources.FormBoltedConnectionsOut_Msg15

        strData(3, 0) = My.Resources.FormBoltedConnectionsOut_Msg16

        strData(4, 0) = My.Resources.FormBoltedConnectionsOut_Msg17


        ' Labels are built from symbol helper functions followed by the unit text.
        strData(5, 0) = fyb() & N_per_mm2()
        strData(6, 0) = fub() & N_per_mm2()


        strData(7, 0) = My.Resources.FormBoltedConnectionsOut_Msg28

        strData(8, 0) = ks()
        strData(9, 0) = mu()

        strData(10, 0) = My.Resources.FormBoltedConnectionsOut_Msg28a

        strData(11, 0) = Lambda() & " = " & Lambda1() & "*" & Lambda2() & "*" & Lambda3() & "*" & Lambda4()
        strData(12, 0) = GammaFf()
        strData(13, 0) = GammaMf()


        strData(14, 0) = Dsigc() & " " & My.Resources.FormBoltedConnectionsOut_Msg25 & " " & N_per_mm2()
        strData(15, 0) = Dsigc() & My.Resources.FormBoltedConnectionsOut_Msg28b
        strData(16, 0) = Dsigc() & " " & My.Resources.FormBoltedConnectionsOut_Msg20 & " " & N_per_mm2()
        strData(17, 0) = Dsigc() & My.Resources.FormBoltedConnectionsOut_Msg28c


        If boolTauc = True Then
            strData(18, 0) = Dtauc() & " " & My.Resources.FormBoltedConnectionsOut_Msg15 & " " & N_per_mm2()
        End If

        strData(15 + nRow - 19, 0) = My.Resources.FormBoltedConnectionsOut_Msg29

        strData(16 + nRow - 19, 0) = GammaM2()
        strData(17 + nRow - 19, 0) = GammaM3() & My.Resources.FormBoltedConnectionsOut_Msg165
        strData(18 + nRow - 19, 0) = GammaM3() & My.Resources.FormBoltedConnectionsOut_Msg166

        strData(0, 1) = " "
        ' Category, class, ks, mu, fatigue values and gamma factors are read from the module-level
        ' Materials, while fyb, ftb and the section data are read from ConnectTopFl(0). That makes
        ' element 0 of ConnectTopFl a precondition.
        strData(1, 1) = Materials.Category
        strData(2, 1) = " "

        strData(3, 1) = Materials.Classe
        strData(4, 1) = My.Resources.FormBoltedConnectionsOut_Msg40
        strData(5, 1) = Math.Round(ConnectTopFl(0).Materials.fyb, 0)
        strData(6, 1) = Math.Round(ConnectTopFl(0).Materials.ftb, 0)
        strData(7, 1) = " "

        strData(8, 1) = Math.Round(Materials.ks, 2)
        strData(9, 1) = Math.Round(Materials.mu, 2)

        strData(10, 1) = " "

        strData(11, 1) = Math.Round(ConnectTopFl(0).SezL.LambdaCarpMom, 2)
        strData(12, 1) = ConnectTopFl(0).SezL.AccCarp.gammaFf
        strData(13, 1) = ConnectTopFl(0).SezL.AccCarp.gammaMf

        strData(14, 1) = Math.Round(Materials.DSigmaSec, 0)
        ' The flag selects which of two resource texts describes the section stress range; the
        ' plate range below uses the same two texts.
        If Materials.IsGrossSection = True Then
            strData(15, 1) = My.Resources.FormBoltedConnectionsOut_Msg40a
        Else
            strData(15, 1) = My.Resources.FormBoltedConnectionsOut_Msg41a

        End If

        strData(16, 1) = Math.Round(Materials.DSigmaPlate, 0)
        If Materials.IsGrossPlate = True Then
            strData(17, 1) = My.Resources.FormBoltedConnectionsOut_Msg40a
        Else
            strData(17, 1) = My.Resources.FormBoltedConnectionsOut_Msg41a
        End If



        If boolTauc = True Then
            strData(18, 1) = Math.Round(Materials.DtauBolt, 0)
        End If

        strData(15 + nRow - 19, 1) = " "
        strData(16 + nRow - 19, 1) = Math.Round(Materials.GammaM2, 2)
        strData(17 + nRow - 19, 1) = Math.Round(Materials.GammaM3SLU, 2)
        strData(18 + nRow - 19, 1) = Math.Round(Materials.GammaM3SLE, 2)


        ' Each row has two cells spanning one column each.
        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 2
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 1
        Next

        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 80, "LEFT", 0)


    End Sub
    ''' <summary>
    ''' Writes the plate steel table: the grade, then a yield strength per thickness range, then an
    ''' ultimate strength per thickness range.
    ''' </summary>
    Sub WriteTableInputCommonDataMaterial(ByVal File, ByVal FontSize)
        FontSize = FontSize * 10

        Dim nRow1 As Integer = Materials.SteelTablePlates.fy.Count
        Dim nRow2 As Integer = Materials.SteelTablePlates.fu.Count

        ' The 3 extra rows are the heading, the grade row and the separator row that carries the
        ' fu label. For example, 2 fy ranges and 3 fu ranges give 2 + 2 + 3 + 1 = 8 rows.
        Dim nRow As Integer = nRow1 + 2 + nRow2 + 1

        Dim nCol As Integer = 2

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)

        Dim row As Integer
        Dim col As Integer

        For row = 0 To nRow - 1
            For col = 0 To nCol - 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next

        DataFormatFrm(0, 0) = "Bold"

        strData(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg20
        strData(1, 0) = Materials.SteelTablePlates.SteelGrade

        For row = 0 To nRow1 - 1
            ' Each range reads as "tmin<t<=tmax mm". tmin_fy and tmax_fy are read with the same
            ' index as fy, so they need at least as many entries; the same holds for the fu lists
            ' below.
            strData(row + 2, 0) = Materials.SteelTablePlates.tmin_fy(row) & "<t<=" & Materials.SteelTablePlates.tmax_fy(row) & " mm"
        Next
        ' The separator row leaves column 0 empty while column 1 shows the fu label, so the fu
        ' ranges start at row nRow1 + 3.
        strData(2 + nRow1, 0) = ""


        For row = 0 To nRow2 - 1
            strData(row + nRow1 + 3, 0) = Materials.SteelTablePlates.tmin_fu(row) & "<t<=" & Materials.SteelTablePlates.tmax_fu(row) & " mm"
        Next

        strData(0, 1) = ""
        strData(1, 1) = fy() & N_per_mm2()

        For row = 0 To nRow1 - 1
            strData(row + 2, 1) = Materials.SteelTablePlates.fy(row)
        Next

        strData(2 + nRow1, 1) = fu() & N_per_mm2()

        For row = 0 To nRow2 - 1
            strData(row + nRow1 + 3, 1) = Materials.SteelTablePlates.fu(row)
        Next

        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 2
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 1
        Next

        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 80, "LEFT", 0)


    End Sub
    ''' <summary>
    ''' Writes a two-row, three-column table: a bold heading row, then a row naming the sections on
    ''' each side of connection idCon.
    ''' </summary>
    Sub WriteTable1GeneralData(ByVal File, ByVal idCon, ByVal FontSize)

        FontSize = FontSize * 10
        Dim nRow As Integer = 2
        Dim nCol As Integer = 3

        Dim strData(0 To nRow - 1, 0 To nCol - 1)
        Dim mergeCellData(0 To nRow - 1, 0 To nCol)
        Dim DataFormatFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataStyleFrm(0 To nRow - 1, 0 To nCol - 1)
        Dim DataBorderFrm(0 To nRow - 1, 0 To nCol - 1)

        Dim row As Integer
        Dim col As Integer

        For row = 0 To nRow - 1
            For col = 0 To nCol - 1
                DataFormatFrm(row, col) = "Arial;" & FontSize
                DataStyleFrm(row, col) = ""
                DataBorderFrm(row, col) = ""
            Next
        Next
        DataFormatFrm(0, 0) = "Bold"

        strData(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg12
        strData(1, 0) = My.Resources.FormBoltedConnectionsOut_Msg14

        strData(0, 1) = " "
        ' idCon selects the entry of ConnectTopFl whose left and right section names are shown,
        ' each followed by its resource suffix.
        strData(1, 1) = ConnectTopFl(idCon).NameSzL & My.Resources.FormBoltedConnectionsOut_Msg162

        strData(0, 2) = " "
        strData(1, 2) = ConnectTopFl(idCon).NameSzR & My.Resources.FormBoltedConnectionsOut_Msg163


        ' Each row has three cells spanning one column each, so all three columns stay separate.
        For row = 0 To nRow - 1
            mergeCellData(row, 0) = 3
            mergeCellData(row, 1) = 1
            mergeCellData(row, 2) = 1
            mergeCellData(row, 3) = 1
        Next

        RTF_Utils.insertTable(File, strData, mergeCellData, DataFormatFrm, DataStyleFrm, DataBorderFrm, 80, "LEFT", 0)


    End Sub

#End Region

End Module
