' Fills the summary grid of the bolted-connections output form with the rounded check ratios of
' each connection, one row per component per combination, and colours each ratio green when it
' does not exceed 1.0 and red otherwise. The three collections ConnectTopFl, ConnectWeb and
' ConnectBotFl are walked in parallel by one index, so entry i of each belongs to the same
' connection, and the web and bottom collections must hold at least as many entries as the top
' one. Rows are allocated first. A first pass then writes labels, values and colours in 12-row
' blocks. A second pass writes the dimension-limit check into the first three rows of each block.
Partial Public Class FormBoltedConnectionsOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the grid before filling it, so calling it again after the connection data changes
    ''' replaces the earlier rows instead of appending to them.
    ''' </summary>
    Public Sub FillSummary()


        DGVSummary.Rows.Clear()
        ' Allocates 4 rows per entry across all three collections; with equal counts that equals
        ' the 12 rows per connection written below, e.g. 2 connections give 4*(2+2+2) = 24 rows,
        ' rows 0-11 for the first and 12-23 for the second. Fewer than 12 rows per top-flange
        ' entry would make the indexed writes below throw an out-of-range exception.
        For i = 0 To 4 * (ConnectTopFl.Count + ConnectWeb.Count + ConnectBotFl.Count) - 1
            DGVSummary.Rows.Add()
        Next

        ' Four combination labels for the Comb column; the inner loop index j picks the same
        ' position in msg1, msg2 and msg4, so all three arrays must keep four entries in matching
        ' order.
        Dim msg1() As String = {My.Resources.FormBoltedConnectionsOut_Msg0, _
             My.Resources.FormBoltedConnectionsOut_Msg1, _
             My.Resources.FormBoltedConnectionsOut_Msg2, _
             My.Resources.FormBoltedConnectionsOut_Msg3}

        Dim msg2() As String = {My.Resources.FormBoltedConnectionsOut_Msg4, _
             My.Resources.FormBoltedConnectionsOut_Msg5, _
             My.Resources.FormBoltedConnectionsOut_Msg6, _
             My.Resources.FormBoltedConnectionsOut_Msg7}

        Dim msg4() As String = {My.Resources.FormBoltedConnectionsOut_Msg4a, _
             My.Resources.FormBoltedConnectionsOut_Msg5a, _
             My.Resources.FormBoltedConnectionsOut_Msg6a, _
             My.Resources.FormBoltedConnectionsOut_Msg7a}

        ' Component labels for the three rows of each combination: position 0 goes with the
        ' top-flange row, 1 with the web row and 2 with the bottom-flange row, matching the order
        ' in which the ratios are written.
        Dim msg3() As String = {My.Resources.FormBoltedConnectionsOut_Msg8, _
             My.Resources.FormBoltedConnectionsOut_Msg9, _
            My.Resources.FormBoltedConnectionsOut_Msg10}


        ' Row cursor shared by every write of the first pass; it advances by 3 per combination, so
        ' it equals 12 times i when connection i starts.
        Dim cont = 0
        For i = 0 To ConnectTopFl.Count - 1
            ' The connection name appears only on the first row of its 12-row block; the other
            ' eleven rows keep an empty name cell.
            DGVSummary.Item("ConnectName", cont).Value = ConnectTopFl(i).Nome

            ' UBound(msg1) is 3, so j runs 0 to 3 and drives both the label choice and the index
            ' into each per-combination ratio array.
            For j = 0 To UBound(msg1)
                ' Combination labels go on the top-flange row only, while the component labels
                ' below fill all three rows.
                DGVSummary.Item("Comb", cont).Value = msg1(j)
                DGVSummary.Item("CombSLE", cont).Value = msg2(j)
                DGVSummary.Item("CombFLS", cont).Value = msg4(j)

                DGVSummary.Item("Component", cont).Value = msg3(0)
                DGVSummary.Item("Component", cont + 1).Value = msg3(1)
                DGVSummary.Item("Component", cont + 2).Value = msg3(2)

                DGVSummary.Item("ComponentSLE", cont).Value = msg3(0)
                DGVSummary.Item("ComponentSLE", cont + 1).Value = msg3(1)
                DGVSummary.Item("ComponentSLE", cont + 2).Value = msg3(2)

                DGVSummary.Item("CompFLS", cont).Value = msg3(0)
                DGVSummary.Item("CompFLS", cont + 1).Value = msg3(1)
                DGVSummary.Item("CompFLS", cont + 2).Value = msg3(2)


                ' Each ratio is rounded to 3 decimals for display only; the colour tests further
                ' down compare the unrounded values, so a ratio of 1.0004 shows as 1 yet is
                ' coloured red.
                DGVSummary.Item("cuFv", cont).Value = Math.Round(ConnectTopFl(i).cuFvMax(j), 3)
                DGVSummary.Item("cuFv", cont + 1).Value = Math.Round(ConnectWeb(i).cuFvMax(j), 3)
                DGVSummary.Item("cuFv", cont + 2).Value = Math.Round(ConnectBotFl(i).cuFvMax(j), 3)

                DGVSummary.Item("cuFb", cont).Value = Math.Round(ConnectTopFl(i).cuFbMax(j), 3)
                DGVSummary.Item("cuFb", cont + 1).Value = Math.Round(ConnectWeb(i).cuFbMax(j), 3)
                DGVSummary.Item("cuFb", cont + 2).Value = Math.Round(ConnectBotFl(i).cuFbMax(j), 3)

                DGVSummary.Item("cuFsSLU", cont).Value = Math.Round(ConnectTopFl(i).cuFsSLUMax(j), 3)
                DGVSummary.Item("cuFsSLU", cont + 1).Value = Math.Round(ConnectWeb(i).cuFsSLUMax(j), 3)
                DGVSummary.Item("cuFsSLU", cont + 2).Value = Math.Round(ConnectBotFl(i).cuFsSLUMax(j), 3)

                ' These ratios are read at j + 4, so combination j = 0 takes entry 4 and j = 3
                ' takes entry 7; cuFsSLEMax of each component must therefore hold at least 8
                ' entries.
                DGVSummary.Item("cuFsSLE", cont).Value = Math.Round(ConnectTopFl(i).cuFsSLEMax(j + 4), 3)
                DGVSummary.Item("cuFsSLE", cont + 1).Value = Math.Round(ConnectWeb(i).cuFsSLEMax(j + 4), 3)
                DGVSummary.Item("cuFsSLE", cont + 2).Value = Math.Round(ConnectBotFl(i).cuFsSLEMax(j + 4), 3)

                DGVSummary.Item("cuNnet", cont).Value = Math.Round(ConnectTopFl(i).cuNMmax(j), 3)
                DGVSummary.Item("cuNnet", cont + 1).Value = Math.Round(ConnectWeb(i).cuNMmax(j), 3)
                DGVSummary.Item("cuNnet", cont + 2).Value = Math.Round(ConnectBotFl(i).cuNMmax(j), 3)

                ' Top and bottom flange rows have no value for these two columns and show a dash;
                ' only the web row carries cuVcMax and cuVMax.
                DGVSummary.Item("cuVpl", cont).Value = "-"
                DGVSummary.Item("cuVpl", cont + 1).Value = Math.Round(ConnectWeb(i).cuVcMax(j), 3)
                DGVSummary.Item("cuVpl", cont + 2).Value = "-"

                DGVSummary.Item("cuVmax", cont).Value = "-"
                DGVSummary.Item("cuVmax", cont + 1).Value = Math.Round(ConnectWeb(i).cuVMax(j), 3)
                DGVSummary.Item("cuVmax", cont + 2).Value = "-"

                ' Only the top-flange cuNMpl cell is set here; the web and bottom cells are
                ' written after the fatigue colouring, and the web cell depends on the cuVcMax
                ' test.
                DGVSummary.Item("cuNMpl", cont).Value = Math.Round(ConnectTopFl(i).cuNcMax(j), 3)

                ' The three fatigue arrays are read at j + 12, entries 12 to 15, so each must hold
                ' at least 16 entries per component.
                DGVSummary.Item("cuDSigFat", cont).Value = Math.Round(ConnectTopFl(i).CuFat(j + 12), 3)
                DGVSummary.Item("cuDSigFat", cont + 1).Value = Math.Round(ConnectWeb(i).CuFat(j + 12), 3)
                DGVSummary.Item("cuDSigFat", cont + 2).Value = Math.Round(ConnectBotFl(i).CuFat(j + 12), 3)

                DGVSummary.Item("cuDSigFatPlates", cont).Value = Math.Round(ConnectTopFl(i).CuFatplates(j + 12), 3)
                DGVSummary.Item("cuDSigFatPlates", cont + 1).Value = Math.Round(ConnectWeb(i).CuFatplates(j + 12), 3)
                DGVSummary.Item("cuDSigFatPlates", cont + 2).Value = Math.Round(ConnectBotFl(i).CuFatplates(j + 12), 3)

                DGVSummary.Item("cuDTauFatBolts", cont).Value = Math.Round(ConnectTopFl(i).CuFatboltes(j + 12), 3)
                DGVSummary.Item("cuDTauFatBolts", cont + 1).Value = Math.Round(ConnectWeb(i).CuFatboltes(j + 12), 3)
                DGVSummary.Item("cuDTauFatBolts", cont + 2).Value = Math.Round(ConnectBotFl(i).CuFatboltes(j + 12), 3)

                ' Same rule for the two-colour cells from here on: green when the unrounded ratio
                ' is at most 1.0, red when it is above.
                If ConnectTopFl(i).CuFatboltes(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDTauFatBolts", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDTauFatBolts", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).CuFatboltes(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDTauFatBolts", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDTauFatBolts", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).CuFatboltes(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDTauFatBolts", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDTauFatBolts", cont + 2).Style.ForeColor = Color.Red
                End If

                If ConnectTopFl(i).CuFatplates(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDSigFatPlates", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDSigFatPlates", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).CuFatplates(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDSigFatPlates", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDSigFatPlates", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).CuFatplates(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDSigFatPlates", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDSigFatPlates", cont + 2).Style.ForeColor = Color.Red
                End If

                If ConnectTopFl(i).CuFat(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDSigFat", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDSigFat", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).CuFat(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDSigFat", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDSigFat", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).CuFat(j + 12) <= 1.0 Then
                    DGVSummary.Item("cuDSigFat", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuDSigFat", cont + 2).Style.ForeColor = Color.Red
                End If


                ' When the web cuVcMax ratio is below 1.0 the web row shows its cuNMcMax ratio;
                ' otherwise it shows the resource message in place of a number. At exactly 1.0 the
                ' message is shown, while the cuVpl colouring below treats 1.0 as orange.
                If ConnectWeb(i).cuVcMax(j) < 1.0 Then
                    DGVSummary.Item("cuNMpl", cont + 1).Value = Math.Round(ConnectWeb(i).cuNMcMax(j), 3)
                Else
                    DGVSummary.Item("cuNMpl", cont + 1).Value = My.Resources.FormBoltedConnectionsOut_Msg85
                End If
                ' The bottom-flange row uses cuNcMax, the same ratio as the top-flange row.
                DGVSummary.Item("cuNMpl", cont + 2).Value = Math.Round(ConnectBotFl(i).cuNcMax(j), 3)


                If ConnectTopFl(i).cuFvMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFv", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFv", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).cuFvMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFv", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFv", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).cuFvMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFv", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFv", cont + 2).Style.ForeColor = Color.Red
                End If

                If ConnectTopFl(i).cuFbMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFb", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFb", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).cuFbMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFb", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFb", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).cuFbMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFb", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFb", cont + 2).Style.ForeColor = Color.Red
                End If

                If ConnectTopFl(i).cuFsSLUMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFsSLU", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFsSLU", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).cuFsSLUMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFsSLU", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFsSLU", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).cuFsSLUMax(j) <= 1.0 Then
                    DGVSummary.Item("cuFsSLU", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFsSLU", cont + 2).Style.ForeColor = Color.Red
                End If

                If ConnectTopFl(i).cuFsSLEMax(j + 4) <= 1.0 Then
                    DGVSummary.Item("cuFsSLE", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFsSLE", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).cuFsSLEMax(j + 4) <= 1.0 Then
                    DGVSummary.Item("cuFsSLE", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFsSLE", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).cuFsSLEMax(j + 4) <= 1.0 Then
                    DGVSummary.Item("cuFsSLE", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuFsSLE", cont + 2).Style.ForeColor = Color.Red
                End If

                If ConnectTopFl(i).cuNMmax(j) <= 1.0 Then
                    DGVSummary.Item("cuNnet", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuNnet", cont).Style.ForeColor = Color.Red
                End If

                If ConnectWeb(i).cuNMmax(j) <= 1.0 Then
                    DGVSummary.Item("cuNnet", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuNnet", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).cuNMmax(j) <= 1.0 Then
                    DGVSummary.Item("cuNnet", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuNnet", cont + 2).Style.ForeColor = Color.Red
                End If

                ' The flange dash cells of cuVpl are coloured green unconditionally; the cuVmax
                ' dash cells get no colour at all.
                DGVSummary.Item("cuVpl", cont).Style.ForeColor = Color.Green

                ' Web cuVcMax uses three bands instead of two: below 0.5 green, 0.5 to 1.0
                ' inclusive orange, above 1.0 red, so both 0.5 and 1.0 come out orange. The three
                ' tests are separate Ifs, so a NaN value matches none of them and the cell keeps
                ' the colour it already had.
                If ConnectWeb(i).cuVcMax(j) < 0.5 Then
                    DGVSummary.Item("cuVpl", cont + 1).Style.ForeColor = Color.Green
                End If

                If ConnectWeb(i).cuVcMax(j) >= 0.5 And ConnectWeb(i).cuVcMax(j) <= 1.0 Then
                    DGVSummary.Item("cuVpl", cont + 1).Style.ForeColor = Color.Orange
                End If

                If ConnectWeb(i).cuVcMax(j) > 1.0 Then
                    DGVSummary.Item("cuVpl", cont + 1).Style.ForeColor = Color.Red
                End If

                DGVSummary.Item("cuVpl", cont + 2).Style.ForeColor = Color.Green

                If ConnectTopFl(i).cuNcMax(j) <= 1.0 Then
                    DGVSummary.Item("cuNMpl", cont).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuNMpl", cont).Style.ForeColor = Color.Red
                End If


                ' The web cuNMpl colour follows the same split as its value above: when cuVcMax is
                ' 1.0 or more the message cell is red regardless of cuNMcMax.
                If ConnectWeb(i).cuVcMax(j) < 1.0 Then
                    If ConnectWeb(i).cuNMcMax(j) <= 1.0 Then
                        DGVSummary.Item("cuNMpl", cont + 1).Style.ForeColor = Color.Green
                    Else
                        DGVSummary.Item("cuNMpl", cont + 1).Style.ForeColor = Color.Red
                    End If
                Else
                    DGVSummary.Item("cuNMpl", cont + 1).Style.ForeColor = Color.Red
                End If

                If ConnectBotFl(i).cuNcMax(j) <= 1.0 Then
                    DGVSummary.Item("cuNMpl", cont + 2).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuNMpl", cont + 2).Style.ForeColor = Color.Red
                End If

                ' Only the web row of cuVmax is coloured, matching the only numeric cell in that
                ' column.
                If ConnectWeb(i).cuVMax(j) <= 1.0 Then
                    DGVSummary.Item("cuVmax", cont + 1).Style.ForeColor = Color.Green
                Else
                    DGVSummary.Item("cuVmax", cont + 1).Style.ForeColor = Color.Red
                End If

                ' Moves to the next combination's three rows; after four combinations the cursor
                ' sits at the start of the next connection's block.
                cont += 3

            Next

        Next

        ' The second pass resets the cursor and steps 12 rows per connection. The dimension check
        ' therefore lands on the first three rows of each block, those of combination j = 0, and
        ' the rows of the other three combinations keep empty DimCheck cells.
        cont = 0
        For i = 0 To ConnectTopFl.Count - 1
            ' Each cell joins the component label, a colon and CStr of the Boolean, which gives
            ' True or False, e.g. the top-flange label followed by :True.
            DGVSummary.Item("DimCheck", cont).Value = My.Resources.FormBoltedConnectionsOut_Msg8 & ":" & CStr(ConnectTopFl(i).IsCheckDimLim)
            DGVSummary.Item("DimCheck", cont + 1).Value = My.Resources.FormBoltedConnectionsOut_Msg9 & ":" & CStr(ConnectWeb(i).IsCheckDimLim)
            DGVSummary.Item("DimCheck", cont + 2).Value = My.Resources.FormBoltedConnectionsOut_Msg10 & ":" & CStr(ConnectBotFl(i).IsCheckDimLim)

            ' Green when the component passes the dimension-limit check, red when it does not;
            ' each component is tested on its own.
            If ConnectTopFl(i).IsCheckDimLim = True Then
                DGVSummary.Item("DimCheck", cont).Style.ForeColor = Color.Green
            Else
                DGVSummary.Item("DimCheck", cont).Style.ForeColor = Color.Red
            End If

            If ConnectWeb(i).IsCheckDimLim = True Then
                DGVSummary.Item("DimCheck", cont + 1).Style.ForeColor = Color.Green
            Else
                DGVSummary.Item("DimCheck", cont + 1).Style.ForeColor = Color.Red
            End If

            If ConnectBotFl(i).IsCheckDimLim = True Then
                DGVSummary.Item("DimCheck", cont + 2).Style.ForeColor = Color.Green
            Else
                DGVSummary.Item("DimCheck", cont + 2).Style.ForeColor = Color.Red
            End If

            ' The step of 12 must match the 4 combinations times 3 components used by the first
            ' pass, or the check would drift into another connection's rows.
            cont = cont + 12
        Next
    End Sub


End Class
