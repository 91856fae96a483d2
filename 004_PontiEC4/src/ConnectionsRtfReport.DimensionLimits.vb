' Builds the dimension-limits table of a bolted connection report and writes it to the RTF file
' through RTF_Utils.insertTable. WriteTableDimLim reads the top flange, web and bottom flange
' entries of ConnectTopFl, ConnectWeb and ConnectBotFl at index idCnct, and lays them out as three
' label/value column pairs. The rows hold the minimum, maximum and check result for e1, e2, p1 and
' p2. Two further L rows appear only for the distribution types that need them. Every cell matrix
' is filled first, and the whole table is written in one call at the end.
Imports Lorvilor.Utils.RTF

Partial Module ConnectionsRtfReport

    ''' <summary>
    ''' Parameters are late-bound Objects. FontSize is scaled by ten before use, so a FontSize of 9
    ''' ends up as "Arial;90" in each cell's font string.
    ''' </summary>
    Public Sub WriteTableDimLim(ByVal File, ByVal idCnct, ByVal FontSize)
        FontSize = FontSize * 10
        Dim r As Integer
        Dim c As Integer

        ' The table has 13 rows (a header plus four groups of min, max and check). It grows to 15
        ' when a part needs L rows 13 and 14. The type tests here must match the ones guarding
        ' rows 13 and 14 further down, or those writes fall outside the arrays.
        Dim nRow As Integer = 13
        If ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.RectangularAligned Or ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_2 Or ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Then
            nRow = 15
        End If
        If ConnectWeb(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_1 Then
            nRow = 15
        End If
        If ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.RectangularAligned Or ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_2 Or ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Then
            nRow = 15
        End If
        ' Columns pair up as label and value: 0-1 for the top flange, 2-3 for the web, 4-5 for the
        ' bottom flange.
        Dim nCol As Integer = 6

        Dim mergeMat(nRow - 1, nCol - 1) As Object
        ' contentMat has one more column than the other matrices because each row's first entry
        ' holds the column count, followed by one entry per cell.
        Dim contentMat(nRow - 1, nCol) As Object
        Dim fontName(nRow - 1, nCol - 1) As Object
        Dim colorText(nRow - 1, nCol - 1) As Object
        Dim backColor(nRow - 1, nCol - 1) As Object


        For r = 0 To nRow - 1
            For c = 0 To nCol - 1
                ' Seeding every cell with a space makes any cell not written below print blank.
                ' Examples are the header's value columns and the L rows of a part whose type does
                ' not qualify.
                mergeMat(r, c) = " "

            Next
        Next

        For r = 0 To nRow - 1
            For c = 0 To nCol - 1
                fontName(r, c) = "Arial;" & FontSize
                colorText(r, c) = ""
                backColor(r, c) = ""
            Next
        Next

        For c = 0 To nCol - 1
            ' The header row's font string is replaced outright, so it carries no "Arial;" size
            ' entry.
            fontName(0, c) = "Bold;Italic"
        Next

        mergeMat(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg167 'Top flange
        mergeMat(0, 2) = My.Resources.FormBoltedConnectionsOut_Msg168 'Web
        mergeMat(0, 4) = My.Resources.FormBoltedConnectionsOut_Msg169 'Bot. flange


        'Dimenzioni e1
        For c = 0 To 4 Step 2
            ' Step 2 visits the label columns 0, 2 and 4; the matching values go into the odd
            ' column right after each one.
            mergeMat(1, c) = e1() & "  min = 1.2" & d0() & "  (mm)"
        Next
        ' Math.Round with zero digits gives whole millimetres and rounds halves to even, so 22.5
        ' shows as 22 and 23.5 as 24.
        mergeMat(1, 1) = Math.Round(ConnectTopFl(idCnct).e1LimMin, 0)
        mergeMat(1, 3) = Math.Round(ConnectWeb(idCnct).e1LimMin, 0)
        mergeMat(1, 5) = Math.Round(ConnectBotFl(idCnct).e1LimMin, 0)

        For c = 0 To 4 Step 2
            mergeMat(2, c) = e1() & "  max = 4t+40 (mm)"
        Next
        mergeMat(2, 1) = Math.Round(ConnectTopFl(idCnct).e1LimMax, 0)
        mergeMat(2, 3) = Math.Round(ConnectWeb(idCnct).e1LimMax, 0)
        mergeMat(2, 5) = Math.Round(ConnectBotFl(idCnct).e1LimMax, 0)

        For c = 0 To 4 Step 2
            mergeMat(3, c) = "Check " & e1()
        Next
        ' The check cells take the stored value as is, with no rounding or formatting.
        mergeMat(3, 1) = ConnectTopFl(idCnct).IsCheckDimLime1
        mergeMat(3, 3) = ConnectWeb(idCnct).IsCheckDimLime1
        mergeMat(3, 5) = ConnectBotFl(idCnct).IsCheckDimLime1

        'Dimenzioni e'2
        For c = 0 To 4 Step 2
            mergeMat(4, c) = e2() & "  min = 1.2" & d0() & "  (mm)"
        Next
        mergeMat(4, 1) = Math.Round(ConnectTopFl(idCnct).e2LimMin, 0)
        mergeMat(4, 3) = Math.Round(ConnectWeb(idCnct).e2LimMin, 0)
        mergeMat(4, 5) = Math.Round(ConnectBotFl(idCnct).e2LimMin, 0)

        For c = 0 To 4 Step 2
            mergeMat(5, c) = e2() & "  max = 4t+40 (mm)"
        Next
        mergeMat(5, 1) = Math.Round(ConnectTopFl(idCnct).e2LimMax, 0)
        mergeMat(5, 3) = Math.Round(ConnectWeb(idCnct).e2LimMax, 0)
        mergeMat(5, 5) = Math.Round(ConnectBotFl(idCnct).e2LimMax, 0)

        For c = 0 To 4 Step 2
            mergeMat(6, c) = "Check " & e2()
        Next
        mergeMat(6, 1) = ConnectTopFl(idCnct).IsCheckDimLime2
        mergeMat(6, 3) = ConnectWeb(idCnct).IsCheckDimLime2
        mergeMat(6, 5) = ConnectBotFl(idCnct).IsCheckDimLime2

        'Dimenzioni p1
        For c = 0 To 4 Step 4
            ' The enclosing loop uses Step 4, so only the two flange labels are set here. The web
            ' label depends on the web's distribution type below.
            mergeMat(7, c) = p1() & "  min = 2.2" & d0() & "  (mm)"
        Next
        mergeMat(7, 1) = Math.Round(ConnectTopFl(idCnct).p1LimMin, 0)
        mergeMat(7, 5) = Math.Round(ConnectBotFl(idCnct).p1LimMin, 0)
        ' Only RectangularAligned and RectangularStaggered_1 give the web a p1 label. For any
        ' other web type, cell (7, 2) keeps its blank while the web value in (7, 3) is still
        ' written.
        Select Case ConnectWeb(idCnct).Distrtype
            Case CConnection.DistributionType.RectangularAligned
                mergeMat(7, 2) = p1() & "  min = 2.4" & d0() & "  (mm)"
            Case CConnection.DistributionType.RectangularStaggered_1
                mergeMat(7, 2) = p1() & "  min = 1.2" & d0() & "  (mm)"

        End Select
        mergeMat(7, 3) = Math.Round(ConnectWeb(idCnct).p1LimMin, 0)
        For c = 0 To 4 Step 2
            mergeMat(8, c) = p1() & "  max = min(14t;200) (mm)"
        Next
        mergeMat(8, 1) = Math.Round(ConnectTopFl(idCnct).p1LimMax, 0)
        mergeMat(8, 3) = Math.Round(ConnectWeb(idCnct).p1LimMax, 0)
        mergeMat(8, 5) = Math.Round(ConnectBotFl(idCnct).p1LimMax, 0)

        For c = 0 To 4 Step 2
            mergeMat(9, c) = "Check " & p1()
        Next

        ' "NA" replaces the check when the part has no p1 spacing, meaning p1 is zero or less. IIf
        ' evaluates both arguments, so IsCheckDimLimp1 is read even when "NA" is shown.
        mergeMat(9, 1) = IIf(ConnectTopFl(idCnct).p1 > 0, ConnectTopFl(idCnct).IsCheckDimLimp1, "NA")
        mergeMat(9, 3) = IIf(ConnectWeb(idCnct).p1 > 0, ConnectWeb(idCnct).IsCheckDimLimp1, "NA")
        mergeMat(9, 5) = IIf(ConnectBotFl(idCnct).p1 > 0, ConnectBotFl(idCnct).IsCheckDimLimp1, "NA")

        'Dimenzioni p2
        Select Case ConnectTopFl(idCnct).Distrtype
            ' Aligned flange types get a 2.4 d0 minimum for p2 and staggered types get 1.2 d0. A
            ' flange type in neither list leaves its p2 label blank.
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                mergeMat(10, 0) = p2() & "  min = 2.4" & d0() & "  (mm)"
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                mergeMat(10, 0) = p2() & "  min = 1.2" & d0() & "  (mm)"
        End Select
        Select Case ConnectBotFl(idCnct).Distrtype
            Case CConnection.DistributionType.RectangularAligned, CConnection.DistributionType.TrapezoidalAligned
                mergeMat(10, 4) = p2() & "  min = 2.4" & d0() & "  (mm)"
            Case CConnection.DistributionType.RectangularStaggered_1, CConnection.DistributionType.RectangularStaggered_2, CConnection.DistributionType.TrapezoidalStaggered_1, CConnection.DistributionType.TrapezoidalStaggered_2
                mergeMat(10, 4) = p2() & "  min = 1.2" & d0() & "  (mm)"
        End Select
        ' The web p2 label is fixed at 2.4 d0 whatever the web's distribution type.
        mergeMat(10, 2) = p2() & "  min = 2.4" & d0() & "  (mm)" ' Teoria Ponti  
        mergeMat(10, 1) = Math.Round(ConnectTopFl(idCnct).p2LimMin, 0)
        mergeMat(10, 3) = Math.Round(ConnectWeb(idCnct).p2LimMin, 0)
        mergeMat(10, 5) = Math.Round(ConnectBotFl(idCnct).p2LimMin, 0)

        For c = 0 To 4 Step 2
            mergeMat(11, c) = p2() & "  max = min(14t;200) (mm)"
        Next
        mergeMat(11, 1) = Math.Round(ConnectTopFl(idCnct).p2LimMax, 0)
        mergeMat(11, 3) = Math.Round(ConnectWeb(idCnct).p2LimMax, 0)
        mergeMat(11, 5) = Math.Round(ConnectBotFl(idCnct).p2LimMax, 0)

        For c = 0 To 4 Step 2
            mergeMat(12, c) = "Check " & p2()
        Next
        ' Same "NA" rule as for p1, keyed on p2 being positive.
        mergeMat(12, 1) = IIf(ConnectTopFl(idCnct).p2 > 0, ConnectTopFl(idCnct).IsCheckDimLimp2, "NA")
        mergeMat(12, 3) = IIf(ConnectWeb(idCnct).p2 > 0, ConnectWeb(idCnct).IsCheckDimLimp2, "NA")
        mergeMat(12, 5) = IIf(ConnectBotFl(idCnct).p2 > 0, ConnectBotFl(idCnct).IsCheckDimLimp2, "NA")
        'Termini per aggiunta a p2
        'Teoria Tchouvelzov pp 250 - 251
        'righe aggiunte per connessioni con 3 file
        If ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or
            ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Or ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.RectangularAligned Or
            ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_2 Then
            ' L rows are labelled only for flanges of type TrapezoidalStaggered_1,
            ' TrapezoidalStaggered_2, RectangularAligned or RectangularStaggered_2, and for a web
            ' of type RectangularStaggered_1. These are exactly the cases that raised nRow to 15.
            mergeMat(13, 0) = "L min = 2.4" & d0() & " (mm)"
            mergeMat(14, 0) = "Check L"
        End If
        If ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or
               ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Or ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.RectangularAligned Or
               ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_2 Then
            mergeMat(13, 4) = "L min = 2.4" & d0() & " (mm)"
            mergeMat(14, 4) = "Check L"
        End If

        If ConnectWeb(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_1 Then
            mergeMat(13, 2) = "L min = 2.4" & d0() & " (mm)"
            mergeMat(14, 2) = "Check L"
        End If



        If ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or
              ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Or ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.RectangularAligned Or
              ConnectTopFl(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_2 Then
            ' L is rounded to one decimal place rather than to whole millimetres, so 52.46 shows
            ' as 52.5.
            mergeMat(13, 1) = Math.Round(ConnectTopFl(idCnct).LLimMin, 1)
            mergeMat(14, 1) = ConnectTopFl(idCnct).IsCheckDimLimL
        End If
        If ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 Or
            ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Or ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.RectangularAligned Or
            ConnectBotFl(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_2 Then
            mergeMat(13, 5) = Math.Round(ConnectBotFl(idCnct).LLimMin, 1)
            mergeMat(14, 5) = ConnectBotFl(idCnct).IsCheckDimLimL
        End If

        If ConnectWeb(idCnct).DistrType = CConnection.DistributionType.RectangularStaggered_1 Then
            mergeMat(13, 3) = Math.Round(ConnectWeb(idCnct).LLimMin, 1)
            mergeMat(14, 3) = ConnectWeb(idCnct).IsCheckDimLimL
        End If



        For r = 0 To nRow - 1
            ' In each row the first entry equals nCol. The next six follow the cell columns in
            ' order, giving each label column 2 and each value column 1.
            contentMat(r, 0) = 6
            contentMat(r, 1) = 2
            contentMat(r, 2) = 1
            contentMat(r, 3) = 2
            contentMat(r, 4) = 1
            contentMat(r, 5) = 2
            contentMat(r, 6) = 1
        Next

        ' All five matrices share the row count nRow. The table is written in this single call,
        ' only after every cell has been set.
        RTF_Utils.insertTable(File, mergeMat, contentMat, fontName, colorText, backColor, 100, "LEFT", 0)
    End Sub

End Module
