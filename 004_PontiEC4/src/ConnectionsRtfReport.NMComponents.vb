' Builds the RTF results table for one bolted steel-frame connection under one load combination.
' It lays out three column groups side by side: top flange in columns 0 to 2, web in 3 to 5 and
' bottom flange in 6 to 8. Each group is a label column followed by a left (SX) and a right (DX)
' value column. The routine first sizes the table from the material category and bolt distribution
' of both flanges, then fills parallel arrays of cell text and cell styles, and finally passes
' them with a row-layout array to RTF_Utils.insertTable. It only reads the stored forces,
' resistances and ratios of ConnectTopFl, ConnectBotFl and ConnectWeb at idCnct for combination
' idComb.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Interaction
Imports BluePrint.BSonMenu
Imports BluePrint.BSonAlfa
Imports BluePrint.BSonDXF


Imports PontiEC4.EC4_Profiles
Imports PontiEC4.EC3_Materials
Imports System.Math

Partial Module ConnectionsRtfReport


#Region "Steel FRame"

#Region "Connections table"

    ''' <summary>
    ''' ridimensiona la tabella della bullonatura in funzione della categoria
    ''' e del tipo di distribuzione
    ''' </summary>
    Sub WriteTableResDetailNMcomponent(ByVal File, ByVal idCnct, ByVal idComb, ByVal FontSize)

        ' rw and cl are reused loop counters; in the trapezoidal branches rw is the bolt-row
        ' index, so each block starts at row 4 plus rw times the block size.
        Dim rw, cl As Integer
        ' FontSize arrives untyped and is scaled by ten before it is put into every style string,
        ' so 9 becomes "Arial;90".
        FontSize = FontSize * 10
        ' Cells are Object so they can hold both strings and the numbers returned by Round.
        Dim TableContent(,) As Object
        Dim TableContentSize(,) As Object
        Dim nlr(,), ncl(,), ncr(,) As Object
        ' nrl is the column count: three groups of label, SX and DX.
        Dim nrl As Integer

        ' nrwTop and nrwBot are the rows each flange group needs, and plateHeigt is the final row
        ' count shared by every array.
        Dim nrwTop, nrwBot, plateHeigt As Integer

        ' Sizing keys only on the top flange's material category: categories 0 and 1 give four
        ' rows per bolt row (heading, NEd, Nu,Rd, cuN) and category 2 gives five, adding Nnet,Rd.
        ' Any other category value leaves plateHeigt at zero.
        Select Case ConnectTopFl(idCnct).Materials.IdCategory
            Case 0, 1
                Select Case ConnectTopFl(idCnct).DistrType
                    Case CConnection.DistributionType.RectangularAligned, _
                        CConnection.DistributionType.RectangularStaggered_1, _
                        CConnection.DistributionType.RectangularStaggered_2
                        ' Rectangular layouts report one summary block in rows 4 to 7, so the
                        ' default 11 rows suffice whatever the force sign.
                        nrwTop = 11
                    Case CConnection.DistributionType.TrapezoidalAligned, _
                        CConnection.DistributionType.TrapezoidalStaggered_1, _
                        CConnection.DistributionType.TrapezoidalStaggered_2
                        ' Per-row blocks are written only when at least one side carries positive
                        ' NEd; otherwise a single ratio goes on row 4 and 11 rows are enough.
                        If ConnectTopFl(idCnct).NEdSX(idComb) > 0 Or (ConnectTopFl(idCnct).NEdDX(idComb) > 0) Then
                            ' Rows 0 to 3 are title, spacer, headers and Npl,Rd, then four rows
                            ' per bolt row: with Nfile = 3 this gives 4 + 12 = 16 rows, the last
                            ' block spanning rows 12 to 15.
                            nrwTop = 4 + ConnectTopFl(idCnct).Nfile * 4
                        Else
                            nrwTop = 11
                        End If
                End Select
                ' The bottom flange is sized from its own distribution and forces, but with the
                ' top flange's category.
                Select Case ConnectBotFl(idCnct).DistrType
                    Case CConnection.DistributionType.RectangularAligned, _
                        CConnection.DistributionType.RectangularStaggered_1, _
                        CConnection.DistributionType.RectangularStaggered_2
                        nrwBot = 11
                    Case CConnection.DistributionType.TrapezoidalAligned, _
                        CConnection.DistributionType.TrapezoidalStaggered_1, _
                        CConnection.DistributionType.TrapezoidalStaggered_2
                        If ConnectBotFl(idCnct).NEdSX(idComb) > 0 Or (ConnectBotFl(idCnct).NEdDX(idComb) > 0) Then
                            nrwBot = 4 + ConnectBotFl(idCnct).Nfile * 4
                        Else
                            nrwBot = 11
                        End If
                End Select
                ' Never fewer than 11 rows, since the web group always fills rows 3 to 10.
                plateHeigt = Max(11, nrwTop, nrwBot)

            Case 2

                Select Case ConnectTopFl(idCnct).DistrType
                    Case CConnection.DistributionType.RectangularAligned, _
                        CConnection.DistributionType.RectangularStaggered_1, _
                        CConnection.DistributionType.RectangularStaggered_2
                        nrwTop = 11
                    Case CConnection.DistributionType.TrapezoidalAligned, _
                        CConnection.DistributionType.TrapezoidalStaggered_1, _
                        CConnection.DistributionType.TrapezoidalStaggered_2
                        If ConnectTopFl(idCnct).NEdSX(idComb) > 0 Or (ConnectTopFl(idCnct).NEdDX(idComb) > 0) Then
                            ' Five rows per bolt row here: with Nfile = 3 this gives 4 + 15 = 19
                            ' rows, the last block spanning rows 14 to 18.
                            nrwTop = 4 + ConnectTopFl(idCnct).Nfile * 5
                        Else
                            nrwTop = 11
                        End If
                End Select
                Select Case ConnectBotFl(idCnct).DistrType
                    Case CConnection.DistributionType.RectangularAligned, _
                        CConnection.DistributionType.RectangularStaggered_1, _
                        CConnection.DistributionType.RectangularStaggered_2
                        nrwBot = 11
                    Case CConnection.DistributionType.TrapezoidalAligned, _
                        CConnection.DistributionType.TrapezoidalStaggered_1, _
                        CConnection.DistributionType.TrapezoidalStaggered_2
                        If ConnectBotFl(idCnct).NEdSX(idComb) > 0 Or (ConnectBotFl(idCnct).NEdDX(idComb) > 0) Then
                            nrwBot = 4 + ConnectBotFl(idCnct).Nfile * 5
                        Else
                            nrwBot = 11
                        End If
                End Select
                plateHeigt = Max(11, nrwTop, nrwBot)

        End Select


        ' TableContentSize gets one column more than the table, because its entry 0 per row is set
        ' below to the cell count (1 for the title row, 9 elsewhere) and the widths follow in
        ' entries 1 to 9.
        nrl = 9
        ReDim TableContent(plateHeigt - 1, nrl - 1)
        ReDim TableContentSize(plateHeigt - 1, nrl)

        ReDim nlr(plateHeigt - 1, nrl - 1)
        ReDim ncl(plateHeigt - 1, nrl - 1)
        ReDim ncr(plateHeigt - 1, nrl - 1)

        For rw = 0 To plateHeigt - 1
            For cl = 0 To nrl - 1
                ' Every cell starts with the plain font string; later assignments of "Bold" or
                ' "Bold;Italic" replace the whole string, so those cells carry only the style
                ' keyword.
                nlr(rw, cl) = "Arial;" & FontSize
                ncl(rw, cl) = ""
                ncr(rw, cl) = ""
            Next
        Next

        ' The title cell is bold, and row 2, the header row, is bold italic across all nine
        ' columns.
        nlr(0, 0) = "Bold"
        For cl = 0 To nrl - 1
            nlr(2, cl) = "Bold;Italic"
        Next

        For rw = 0 To plateHeigt - 1
            For cl = 0 To nrl - 1
                ' Every cell is preset to a single space, so cells that no branch writes, such as
                ' all of row 1 and unused value cells, still hold text rather than Nothing.
                TableContent(rw, cl) = " "

            Next
        Next

        TableContent(0, 0) = My.Resources.FormBoltedConnectionsOut_Msg53 'titolo tavola
        ' cl takes 1, 4 and 7, so each group's SX and DX columns get the same pair of header
        ' captions.
        For cl = 1 To 7 Step 3
            TableContent(2, cl) = My.Resources.FormBoltedConnectionsOut_Msg170 'modo di verifica
            TableContent(2, cl + 1) = My.Resources.FormBoltedConnectionsOut_Msg171 'modo di verifica
        Next
        TableContent(2, 0) = My.Resources.FormBoltedConnectionsOut_Msg167 'titolo
        TableContent(2, 3) = My.Resources.FormBoltedConnectionsOut_Msg168 'titolo
        TableContent(2, 6) = My.Resources.FormBoltedConnectionsOut_Msg169 'titolo
        ' Row 3 of the flange groups carries Npl,Rd per side, whatever the distribution type or
        ' force sign.
        TableContent(3, 0) = Npl_Rd() & " (N)" 'titolo
        Dim NumOfCnctTypeInTable As Integer
        ' Same stride as in the sizing above: 4 rows per bolt row for categories 0 and 1, 5 for
        ' category 2.
        Select Case ConnectTopFl(idCnct).Materials.IdCategory
            Case 0, 1
                NumOfCnctTypeInTable = 4
            Case 2
                NumOfCnctTypeInTable = 5
        End Select

        ' The top flange label column is laid out from whether either side is in tension, while
        ' the value columns below test each side separately. With only one side positive, the
        ' other side's single ratio lands on row 4 beside the heading.
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, _
                CConnection.DistributionType.RectangularStaggered_1, _
                CConnection.DistributionType.RectangularStaggered_2
                ' Rectangular with tension: one heading built from NbxfilaMax, then Nu,Rd, then
                ' Nnet,Rd for category 2 only, then the ratio on the following row.
                If ConnectTopFl(idCnct).NEdSX(idComb) > 0 Or (ConnectTopFl(idCnct).NEdDX(idComb) > 0) Then
                    TableContent(4, 0) = My.Resources.FormBoltedConnectionsOut_Msg200 &
                    My.Resources.FormBoltedConnectionsOut_Msg201 & ConnectTopFl(idCnct).NbxfilaMax & _
                    My.Resources.FormBoltedConnectionsOut_Msg202
                    nlr(4, 0) = "Bold"
                    TableContent(5, 0) = Nu_Rd() & "  (N)"
                    If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
                        TableContent(6, 0) = Nnet_Rd() & "  (N)"
                        TableContent(7, 0) = cuN() & " (N\sub Ed \nosupersub >0)"


                    Else
                        TableContent(6, 0) = cuN() & " (N\sub Ed \nosupersub >0)"


                    End If
                Else
                    ' With no tension on either side, only the ratio row is labelled, marked for
                    ' NEd < 0.
                    TableContent(4, 0) = cuN() & " (N\sub Ed \nosupersub <0)"
                End If
            Case CConnection.DistributionType.TrapezoidalAligned, _
                CConnection.DistributionType.TrapezoidalStaggered_1, _
                CConnection.DistributionType.TrapezoidalStaggered_2
                If ConnectTopFl(idCnct).NEdSX(idComb) > 0 Or (ConnectTopFl(idCnct).NEdDX(idComb) > 0) Then
                    ' One block per bolt row; the RTF control words \sub and \nosupersub make
                    ' subscripts, and rw + 1 is appended to each symbol, so the second row reads
                    ' "N\sub Ed,2".
                    For rw = 0 To ConnectTopFl(idCnct).Nfile - 1


                        ' The heading for bolt row rw + 1 embeds the value read from
                        ' ConnectTopFl(idCnct)(rw) between the two resource strings.
                        TableContent(4 + rw * NumOfCnctTypeInTable, 0) = My.Resources.FormBoltedConnectionsOut_Msg200 & _
                        " n. " & rw + 1 & _
                        My.Resources.FormBoltedConnectionsOut_Msg201 & ConnectTopFl(idCnct)(rw) & _
                        My.Resources.FormBoltedConnectionsOut_Msg202
                        nlr(4 + rw * NumOfCnctTypeInTable, 0) = "Bold"
                        TableContent(5 + rw * NumOfCnctTypeInTable, 0) = "N\sub Ed," & rw + 1 & _
                        "\nosupersub  (N)"
                        TableContent(6 + rw * NumOfCnctTypeInTable, 0) = "N\sub u,Rd," & rw + 1 & _
                        "\nosupersub  (N)"

                        If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
                            TableContent(7 + rw * NumOfCnctTypeInTable, 0) = "N\sub net,Rd," & rw + 1 & _
                            "\nosupersub  (N)"
                            TableContent(8 + rw * NumOfCnctTypeInTable, 0) = "cu\sub N," & rw + 1 & _
                            "\nosupersub  (N\sub Ed \nosupersub >0)"

                        Else
                            ' Without the Nnet,Rd row the ratio moves up from offset 8 to offset
                            ' 7, matching the four-row stride.
                            TableContent(7 + rw * NumOfCnctTypeInTable, 0) = "cu\sub N," & rw + 1 & _
                            "\nosupersub  (N\sub Ed \nosupersub >0)"

                        End If
                    Next


                Else
                    TableContent(4, 0) = cuN() & " (N\sub Ed \nosupersub <0)"
                End If

        End Select
        ' Npl,Rd values go in row 3 for both sides regardless of loading.
        TableContent(3, 1) = EngFmt(ConnectTopFl(idCnct).NyRdSX, 3) 'valore Npl sx
        TableContent(3, 2) = EngFmt(ConnectTopFl(idCnct).NyRdDX, 3) 'valore Npl dx
        Select Case ConnectTopFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, _
             CConnection.DistributionType.RectangularStaggered_1, _
             CConnection.DistributionType.RectangularStaggered_2
                ' Forces and resistances are formatted with EngFmt, while utilisation ratios are
                ' rounded to three decimals with Round.
                If ConnectTopFl(idCnct).NEdSX(idComb) > 0 Then
                    ' For rectangular layouts the smallest resistances (Min) and the largest ratio
                    ' (Max) are reported, giving a single block whatever the number of bolt rows.
                    TableContent(5, 1) = EngFmt(ConnectTopFl(idCnct).NuRdSXMin, 3)
                    If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
                        TableContent(6, 1) = EngFmt(ConnectTopFl(idCnct).NnetRdSXMin, 3)
                        TableContent(7, 1) = Round(ConnectTopFl(idCnct).cuNSXMax(idComb), 3)
                    Else
                        TableContent(6, 1) = Round(ConnectTopFl(idCnct).cuNSXMax(idComb), 3)
                    End If
                Else
                    ' Without tension on the left side only its governing ratio is shown, on row
                    ' 4.
                    TableContent(4, 1) = Round(ConnectTopFl(idCnct).cuNSXMax(idComb), 3)
                End If

                If ConnectTopFl(idCnct).NEdDX(idComb) > 0 Then
                    TableContent(5, 2) = EngFmt(ConnectTopFl(idCnct).NuRdDXMin, 3)
                    If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
                        TableContent(6, 2) = EngFmt(ConnectTopFl(idCnct).NnetRdDXMin, 3)
                        TableContent(7, 2) = Round(ConnectTopFl(idCnct).cuNDXMax(idComb), 3)
                    Else
                        TableContent(6, 2) = Round(ConnectTopFl(idCnct).cuNDXMax(idComb), 3)
                    End If
                Else
                    TableContent(4, 2) = Round(ConnectTopFl(idCnct).cuNDXMax(idComb), 3)
                End If

            Case CConnection.DistributionType.TrapezoidalAligned, _
                CConnection.DistributionType.TrapezoidalStaggered_1, _
                CConnection.DistributionType.TrapezoidalStaggered_2
                ' Each side is tested on its own sign, so SX may show the per-row block while DX
                ' shows one ratio on row 4, or the reverse.
                If ConnectTopFl(idCnct).NEdSX(idComb) > 0 Then
                    For rw = 0 To ConnectTopFl(idCnct).Nfile - 1
                        ' The per-row design force NEdFlSXLine(idComb, rw) sits beside the label
                        ' "N Ed, rw+1"; resistances per row come from NuRdSX(rw) and, for category
                        ' 2, NnetRdSX(rw).
                        TableContent(5 + rw * NumOfCnctTypeInTable, 1) =
                            EngFmt(ConnectTopFl(idCnct).NEdFlSXLine(idComb, rw), 3)
                        TableContent(6 + rw * NumOfCnctTypeInTable, 1) =
                             EngFmt(ConnectTopFl(idCnct).NuRdSX(rw), 3)
                        If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
                            TableContent(7 + rw * NumOfCnctTypeInTable, 1) =
                            EngFmt(ConnectTopFl(idCnct).NnetRdSX(rw), 3)
                            TableContent(8 + rw * NumOfCnctTypeInTable, 1) = Round(ConnectTopFl(idCnct).cuNSX(idComb, rw), 3)
                        Else
                            TableContent(7 + rw * NumOfCnctTypeInTable, 1) = _
                             Round(ConnectTopFl(idCnct).cuNSX(idComb, rw), 3)
                        End If
                    Next
                Else
                    TableContent(4, 1) = Round(ConnectTopFl(idCnct).cuNSXMax(idComb), 3)
                End If

                If ConnectTopFl(idCnct).NEdDX(idComb) > 0 Then
                    For rw = 0 To ConnectTopFl(idCnct).Nfile - 1
                        TableContent(5 + rw * NumOfCnctTypeInTable, 2) = EngFmt(ConnectTopFl(idCnct).NEdFlDXLine(idComb, rw), 3)
                        TableContent(6 + rw * NumOfCnctTypeInTable, 2) = _
                         EngFmt(ConnectTopFl(idCnct).NuRdDX(rw), 3)

                        If ConnectTopFl(idCnct).Materials.IdCategory = 2 Then
                            TableContent(7 + rw * NumOfCnctTypeInTable, 2) = _
                             EngFmt(ConnectTopFl(idCnct).NnetRdDX(rw), 3)
                            TableContent(8 + rw * NumOfCnctTypeInTable, 2) = Round(ConnectTopFl(idCnct).cuNDX(idComb, rw), 3)
                        Else
                            TableContent(7 + rw * NumOfCnctTypeInTable, 2) = _
                                Round(ConnectTopFl(idCnct).cuNDX(idComb, rw), 3)
                        End If
                    Next
                Else
                    TableContent(4, 2) = Round(ConnectTopFl(idCnct).cuNDXMax(idComb), 3)
                End If
        End Select


        ' The bottom flange group mirrors the top flange logic with ConnectBotFl. The block stride
        ' still comes from the top flange's category, while the choice of the Nnet,Rd row follows
        ' the bottom flange's own category.
        TableContent(3, 6) = Npl_Rd() & " (N)" 'titolo
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, _
                CConnection.DistributionType.RectangularStaggered_1, _
               CConnection.DistributionType.RectangularStaggered_2
                If ConnectBotFl(idCnct).NEdSX(idComb) > 0 Or (ConnectBotFl(idCnct).NEdDX(idComb) > 0) Then
                    TableContent(4, 6) = My.Resources.FormBoltedConnectionsOut_Msg200 &
                    My.Resources.FormBoltedConnectionsOut_Msg201 & ConnectBotFl(idCnct).NbxfilaMax & _
                    My.Resources.FormBoltedConnectionsOut_Msg202
                    nlr(4, 6) = "Bold"
                    TableContent(5, 6) = Nu_Rd() & "  (N)"
                    If ConnectBotFl(idCnct).Materials.IdCategory = 2 Then
                        TableContent(6, 6) = Nnet_Rd() & "  (N)"
                        TableContent(7, 6) = cuN() & " (N\sub Ed \nosupersub >0)"

                    Else
                        TableContent(6, 6) = cuN() & " (N\sub Ed \nosupersub >0)"


                    End If
                Else
                    TableContent(4, 6) = cuN() & " (N\sub Ed \nosupersub <0)"
                End If

            Case CConnection.DistributionType.TrapezoidalAligned, _
                CConnection.DistributionType.TrapezoidalStaggered_1, _
                CConnection.DistributionType.TrapezoidalStaggered_2
                If ConnectBotFl(idCnct).NEdSX(idComb) > 0 Or (ConnectBotFl(idCnct).NEdDX(idComb) > 0) Then
                    ' Per-row labels use the same offsets as the top flange, so blocks with the
                    ' same index line up on the same table rows.
                    For rw = 0 To ConnectBotFl(idCnct).Nfile - 1
                        TableContent(4 + rw * NumOfCnctTypeInTable, 6) = My.Resources.FormBoltedConnectionsOut_Msg200 & _
                                    " n. " & rw + 1 & _
                                    My.Resources.FormBoltedConnectionsOut_Msg201 & ConnectBotFl(idCnct)(rw) & _
                        My.Resources.FormBoltedConnectionsOut_Msg202
                        nlr(4 + rw * NumOfCnctTypeInTable, 6) = "Bold"

                        TableContent(5 + rw * NumOfCnctTypeInTable, 6) = "N\sub Ed," & rw + 1 & _
                            "\nosupersub  (N)"
                        TableContent(6 + rw * NumOfCnctTypeInTable, 6) = "N\sub u,Rd," & rw + 1 & _
                            "\nosupersub  (N)"

                        If ConnectBotFl(idCnct).Materials.IdCategory = 2 Then
                            TableContent(7 + rw * NumOfCnctTypeInTable, 6) = "N\sub net,Rd," & rw + 1 & _
                            "\nosupersub  (N)"
                            TableContent(8 + rw * NumOfCnctTypeInTable, 6) = "cu\sub N," & rw + 1 & _
                            "\nosupersub  (N\sub Ed \nosupersub >0)"

                        Else
                            TableContent(7 + rw * NumOfCnctTypeInTable, 6) = "cu\sub N," & rw + 1 & _
                            "\nosupersub  (N\sub Ed \nosupersub >0)"

                        End If
                    Next
                Else
                    TableContent(4, 6) = cuN() & " (N\sub Ed \nosupersub <0)"
                End If

        End Select
        ' Npl,Rd of the bottom flange per side, in row 3 beside the label set in column 6.
        TableContent(3, 7) = EngFmt(ConnectBotFl(idCnct).NyRdSX, 3) 'valore Npl sx
        TableContent(3, 8) = EngFmt(ConnectBotFl(idCnct).NyRdDX, 3) 'valore Npl dx
        Select Case ConnectBotFl(idCnct).DistrType
            Case CConnection.DistributionType.RectangularAligned, _
               CConnection.DistributionType.RectangularStaggered_1, _
              CConnection.DistributionType.RectangularStaggered_2
                ' Bottom flange values go in columns 7 (SX) and 8 (DX), under the same per-side
                ' test on positive NEd.
                If ConnectBotFl(idCnct).NEdSX(idComb) > 0 Then
                    TableContent(5, 7) = EngFmt(ConnectBotFl(idCnct).NuRdSXMin, 3)
                    If ConnectBotFl(idCnct).Materials.IdCategory = 2 Then
                        TableContent(6, 7) = EngFmt(ConnectBotFl(idCnct).NnetRdSXMin, 3)
                        TableContent(7, 7) = Round(ConnectBotFl(idCnct).cuNSXMax(idComb), 3)
                    Else
                        TableContent(6, 7) = Round(ConnectBotFl(idCnct).cuNSXMax(idComb), 3)
                    End If
                Else
                    TableContent(4, 7) = Round(ConnectBotFl(idCnct).cuNSXMax(idComb), 3)
                End If

                If ConnectBotFl(idCnct).NEdDX(idComb) > 0 Then
                    TableContent(5, 8) = EngFmt(ConnectBotFl(idCnct).NuRdDXMin, 3)
                    If ConnectBotFl(idCnct).Materials.IdCategory = 2 Then
                        TableContent(6, 8) = EngFmt(ConnectBotFl(idCnct).NnetRdDXMin, 3)
                        TableContent(7, 8) = Round(ConnectBotFl(idCnct).cuNDXMax(idComb), 3)
                    Else
                        TableContent(6, 8) = Round(ConnectBotFl(idCnct).cuNDXMax(idComb), 3)
                    End If
                Else
                    TableContent(4, 8) = Round(ConnectBotFl(idCnct).cuNDXMax(idComb), 3)
                End If

            Case CConnection.DistributionType.TrapezoidalAligned, _
                CConnection.DistributionType.TrapezoidalStaggered_1, _
                CConnection.DistributionType.TrapezoidalStaggered_2
                If ConnectBotFl(idCnct).NEdSX(idComb) > 0 Then
                    ' Loops over the bottom flange's own Nfile; its rows fit because the table
                    ' height took the larger of the two flanges' needs.
                    For rw = 0 To ConnectBotFl(idCnct).Nfile - 1
                        TableContent(5 + rw * NumOfCnctTypeInTable, 7) = _
                        EngFmt(ConnectBotFl(idCnct).NEdFlSXLine(idComb, rw), 3)
                        TableContent(6 + rw * NumOfCnctTypeInTable, 7) = _
                         EngFmt(ConnectBotFl(idCnct).NuRdSX(rw), 3)
                        If ConnectBotFl(idCnct).Materials.IdCategory = 2 Then
                            TableContent(7 + rw * NumOfCnctTypeInTable, 7) = _
                            EngFmt(ConnectBotFl(idCnct).NnetRdSX(rw), 3)
                            TableContent(8 + rw * NumOfCnctTypeInTable, 7) = Round(ConnectBotFl(idCnct).cuNSX(idComb, rw), 3)
                        Else
                            TableContent(7 + rw * NumOfCnctTypeInTable, 7) =
                             Round(ConnectBotFl(idCnct).cuNSX(idComb, rw), 3)
                        End If
                    Next
                Else
                    TableContent(4, 7) = Round(ConnectBotFl(idCnct).cuNSXMax(idComb), 3)
                End If

                If ConnectBotFl(idCnct).NEdDX(idComb) > 0 Then
                    For rw = 0 To ConnectBotFl(idCnct).Nfile - 1
                        TableContent(5 + rw * NumOfCnctTypeInTable, 8) = _
                        EngFmt(ConnectBotFl(idCnct).NEdFlDXLine(idComb, rw), 3)
                        TableContent(6 + rw * NumOfCnctTypeInTable, 8) = _
                         EngFmt(ConnectBotFl(idCnct).NuRdDX(rw), 3)
                        If ConnectBotFl(idCnct).Materials.IdCategory = 2 Then
                            TableContent(7 + rw * NumOfCnctTypeInTable, 8) = _
                            EngFmt(ConnectBotFl(idCnct).NnetRdDX(rw), 3)
                            TableContent(8 + rw * NumOfCnctTypeInTable, 8) =
                                Round(ConnectBotFl(idCnct).cuNDX(idComb, rw), 3)
                        Else
                            TableContent(7 + rw * NumOfCnctTypeInTable, 8) = Round(ConnectBotFl(idCnct).cuNDX(idComb, rw), 3)
                        End If


                    Next
                Else
                    TableContent(4, 8) = Round(ConnectBotFl(idCnct).cuNDXMax(idComb), 3)
                End If

        End Select


        ' The web group uses fixed rows 3 to 10 whatever the distribution type or force sign. Row
        ' 3 is the heading, then net axial and bending resistances, net section modulus, reduced
        ' yield strength, combined N-M ratio, net shear resistance and shear ratio.
        TableContent(3, 3) = My.Resources.FormBoltedConnectionsOut_Msg200 &
                        My.Resources.FormBoltedConnectionsOut_Msg201 & ConnectWeb(idCnct).NbxfilaMax & _
        My.Resources.FormBoltedConnectionsOut_Msg202
        nlr(3, 3) = "Bold"
        TableContent(4, 3) = Nnet_Rd() & "  (N)"
        TableContent(5, 3) = Mnet_Rd() & "  (N*mm)"
        TableContent(6, 3) = Wnet() & mm3()
        TableContent(7, 3) = fykRed() & N_per_mm2()
        TableContent(8, 3) = cuNM()
        TableContent(9, 3) = VplnetRd() & " (N)"
        TableContent(10, 3) = cuVnet()

        TableContent(4, 4) = EngFmt(ConnectWeb(idCnct).NnetRdSXMin, 3)
        TableContent(4, 5) = EngFmt(ConnectWeb(idCnct).NnetRdDXMin, 3)
        ' Net bending resistance, reduced yield strength and the two ratios are read per
        ' combination idComb; the other web values are not.
        TableContent(5, 4) = EngFmt(ConnectWeb(idCnct).MnetRdSXMin(idComb), 3)
        TableContent(5, 5) = EngFmt(ConnectWeb(idCnct).MnetRdDXMin(idComb), 3)
        TableContent(6, 4) = EngFmt(ConnectWeb(idCnct).WnetSXMin, 3)
        TableContent(6, 5) = EngFmt(ConnectWeb(idCnct).WnetDXMin, 3)
        TableContent(7, 4) = _
            Round(ConnectWeb(idCnct).fyRedSXMin(idComb), 3)
        TableContent(7, 5) = _
           Round(ConnectWeb(idCnct).fyRedDXMin(idComb), 3)
        TableContent(8, 4) = Round(ConnectWeb(idCnct).cuNMSXMax(idComb), 3)
        TableContent(8, 5) = Round(ConnectWeb(idCnct).cuNMDXMax(idComb), 3)
        TableContent(9, 4) = EngFmt(ConnectWeb(idCnct).VyRdSXMin, 3)
        TableContent(9, 5) = EngFmt(ConnectWeb(idCnct).VyRdDXMin, 3)
        TableContent(10, 4) = Round(ConnectWeb(idCnct).cuVSXMax(idComb), 3)
        TableContent(10, 5) = Round(ConnectWeb(idCnct).cuVDXMax(idComb), 3)

        ' Row 0 has one cell with width 12, holding the title across the full table.
        TableContentSize(0, 0) = 1
        TableContentSize(0, 1) = 12
        ' Every other row has 9 cells with widths 2, 1, 1 per group, a wider label and two narrow
        ' value columns, which also sum to 12.
        For rw = 1 To plateHeigt - 1
            ' definizione delle dimensioni delle colonne
            TableContentSize(rw, 0) = 9
            TableContentSize(rw, 1) = 2
            TableContentSize(rw, 2) = 1
            TableContentSize(rw, 3) = 1
            TableContentSize(rw, 4) = 2
            TableContentSize(rw, 5) = 1
            TableContentSize(rw, 6) = 1
            TableContentSize(rw, 7) = 2
            TableContentSize(rw, 8) = 1
            TableContentSize(rw, 9) = 1
        Next
        ' Content, row layout and the three per-cell style arrays are passed together, all
        ' dimensioned from plateHeigt above.
        RTF_Utils.insertTable(File, TableContent, TableContentSize, nlr, ncl, ncr, 100, "LEFT", 0)


    End Sub


#End Region

#End Region

End Module
