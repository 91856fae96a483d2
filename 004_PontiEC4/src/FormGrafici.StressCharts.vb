' Fills the chart control Grafico and the grid DGVXYgrafico with stress, flow and coefficient
' diagrams, one point per entry of the MDI parent's SezioneF3b list. Every routine follows the
' same path: set the title and axis captions, reset grid rows and choose which Val1–Val4 columns
' show, gather per-section values into parallel arrays, pass each abscissa array with its value
' array to BubbleSort and the names to BubbleSortString, then fill series and rows in that order.
' Series are created by CreateSeries and addressed by index from 0 in creation order. Grid rows
' are addressed by position, so a row must exist before its cells are written.
Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Series 0–1 take point 4 of combinations idComb and idComb+1, that is 0 and 1. Series 2–3
    ''' take the mean of points 3 and 4 for the same two combinations. For each combination, the
    ''' section's VerComb Classe picks the source: below 4 it is SigmaTotF3, otherwise
    ''' SigmaEffTotF3.
    ''' </summary>
    Private Sub SLUSigmaEstradosso()

        '03 CATENARIA SLU
        Dim idComb As Integer = 0
        Grafico.Titolo = My.Resources.FormGrafici_Msg14
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg15

        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        DGVXYgrafico.Columns("Val3").Visible = True
        DGVXYgrafico.Columns("Val4").Visible = True
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61

        DGVXYgrafico.Columns("Val1").HeaderText = "Sig4,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val2").HeaderText = "Sig4,Mmin (N/mm^2)"
        DGVXYgrafico.Columns("Val3").HeaderText = "Sig34,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val4").HeaderText = "Sig34,Mmin (N/mm^2)"

        ' There is one array per series for X and for Y, each sized to the section count. An empty
        ' list gives zero-length arrays, so both loops are skipped and Redraw shows empty series.
        Dim Xmax(p.SezioneF3b.Count - 1) As Double
        Dim Xmin(p.SezioneF3b.Count - 1) As Double
        Dim X34max(p.SezioneF3b.Count - 1) As Double
        Dim X34min(p.SezioneF3b.Count - 1) As Double

        Dim Ymax(p.SezioneF3b.Count - 1) As Double
        Dim Ymin(p.SezioneF3b.Count - 1) As Double
        Dim Y34max(p.SezioneF3b.Count - 1) As Double
        Dim Y34min(p.SezioneF3b.Count - 1) As Double

        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim AscissaMax(p.SezioneF3b.Count - 1) As Double

        ' Four series are created here and addressed as 0–3 below. Each legend index must follow
        ' the same creation order.
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, "Sig4,Mmax", Color(0))
        Grafico.AddStringLegend(1, "Sig4,Mmin", Color(1))
        Grafico.AddStringLegend(2, "Sig34,Mmax", Color(2))
        Grafico.AddStringLegend(3, "Sig34,Mmin", Color(3))

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            With p.SezioneF3b(i)
                'F1
                If .VerComb(idComb).Classe < 4 Then
                    Ymax(i) = p.SezioneF3b(i).Comb(idComb).SigmaTotF3(4)
                    Y34max(i) = 0.5 * (p.SezioneF3b(i).Comb(idComb).SigmaTotF3(3) + p.SezioneF3b(i).Comb(idComb).SigmaTotF3(4))
                Else
                    Ymax(i) = p.SezioneF3b(i).Comb(idComb).SigmaEffTotF3(4)
                    Y34max(i) = 0.5 * (p.SezioneF3b(i).Comb(idComb).SigmaEffTotF3(3) + p.SezioneF3b(i).Comb(idComb).SigmaEffTotF3(4))
                End If
                ' Combination idComb+1 feeds the Mmin curves, and its Classe is checked on its
                ' own. One section can therefore mix gross and effective values between its max
                ' and min points.
                If .VerComb(idComb + 1).Classe < 4 Then
                    Ymin(i) = p.SezioneF3b(i).Comb(idComb + 1).SigmaTotF3(4)
                    Y34min(i) = 0.5 * (p.SezioneF3b(i).Comb(idComb + 1).SigmaTotF3(3) + p.SezioneF3b(i).Comb(idComb + 1).SigmaTotF3(4))
                Else
                    Ymin(i) = p.SezioneF3b(i).Comb(idComb + 1).SigmaEffTotF3(4)
                    Y34min(i) = 0.5 * (p.SezioneF3b(i).Comb(idComb + 1).SigmaEffTotF3(3) + p.SezioneF3b(i).Comb(idComb + 1).SigmaEffTotF3(4))
                End If


                Xmax(i) = .X
                Xmin(i) = .X
                X34max(i) = .X
                X34min(i) = .X
                AscissaMax(i) = .X
                NomeSez(i) = .Nome
                ' Rows are only appended here and are filled after sorting. Row i then receives
                ' the i-th sorted point rather than the i-th section of the list.
                DGVXYgrafico.Rows.Add()

            End With
        Next

        ' Each abscissa array goes to BubbleSort with its own value array. All of them start as
        ' copies of the same .X values, so the single Ascissa column taken from Xmax lines up with
        ' every Val column only if the sorts leave them in matching order.
        Call BubbleSort(Xmax, Ymax)
        Call BubbleSort(Xmin, Ymin)
        Call BubbleSort(X34max, Y34max)
        Call BubbleSort(X34min, Y34min)
        ' The names are reordered against AscissaMax, another copy of the abscissae, so that
        ' NomeSez follows the same order as the plotted points.
        Call BubbleSortString(AscissaMax, NomeSez)

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, Xmax(i), Ymax(i))
            DGVXYgrafico.Item("Val1", i).Value = Ymax(i)
            DGVXYgrafico.Item("Ascissa", i).Value = Xmax(i)

            Grafico.AddPointToSeries(1, Xmin(i), Ymin(i))
            DGVXYgrafico.Item("Val2", i).Value = Ymin(i)
            Grafico.AddPointToSeries(2, X34max(i), Y34max(i))
            DGVXYgrafico.Item("Val3", i).Value = Y34max(i)
            Grafico.AddPointToSeries(3, X34min(i), Y34min(i))
            DGVXYgrafico.Item("Val4", i).Value = Y34min(i)

            DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
        Next
        ' This clears only the local reference; the parent form and its section list are
        ' untouched.
        p = Nothing
        ' Redraw is called once, after every series holds all its points.
        Grafico.Redraw()

    End Sub

    ''' <summary>
    ''' Same flow as SLUSigmaEstradosso, but for combinations 4 and 5, with two series from point 4
    ''' only. Values always come from SigmaTotF3. No Classe check is made here, so class-4 sections
    ''' still show SigmaTotF3 values.
    ''' </summary>
    Private Sub SLESigmaEstradosso()

        '03 CATENARIA SLE PAR
        Dim idComb As Integer = 4
        Grafico.Titolo = My.Resources.FormGrafici_Msg67
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg15

        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        ' Val3 and Val4 are hidden because only two series are filled; their cells in the new rows
        ' stay empty.
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61

        DGVXYgrafico.Columns("Val1").HeaderText = "Sig4,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val2").HeaderText = "Sig4,Mmin (N/mm^2)"

        Dim Xmax(p.SezioneF3b.Count - 1) As Double
        Dim Xmin(p.SezioneF3b.Count - 1) As Double

        Dim Ymax(p.SezioneF3b.Count - 1) As Double
        Dim Ymin(p.SezioneF3b.Count - 1) As Double

        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim AscissaMax(p.SezioneF3b.Count - 1) As Double
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, "Sig4,Mmax", Color(0))
        Grafico.AddStringLegend(1, "Sig4,Mmin", Color(1))
        For i As Integer = 0 To p.SezioneF3b.Count - 1
            With p.SezioneF3b(i)

                Ymax(i) = p.SezioneF3b(i).Comb(idComb).SigmaTotF3(4)
                Ymin(i) = p.SezioneF3b(i).Comb(idComb + 1).SigmaTotF3(4)


                Xmax(i) = .X
                Xmin(i) = .X
                AscissaMax(i) = .X
                NomeSez(i) = .Nome
                DGVXYgrafico.Rows.Add()
            End With
        Next

        Call BubbleSort(Xmax, Ymax)
        Call BubbleSort(Xmin, Ymin)
        Call BubbleSortString(AscissaMax, NomeSez)

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, Xmax(i), Ymax(i))
            DGVXYgrafico.Item("Val1", i).Value = Ymax(i)
            DGVXYgrafico.Item("Ascissa", i).Value = Xmax(i)
            Grafico.AddPointToSeries(1, Xmin(i), Ymin(i))
            DGVXYgrafico.Item("Val2", i).Value = Ymin(i)

            DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
        Next
        p = Nothing
        Grafico.Redraw()
    End Sub
    ''' <summary>
    ''' idComb selects the combination. For 0 and 1, SigmaTot or SigmaEffTot is chosen by Classe;
    ''' for 4 and 5, SigmaTot is always used. Only 0, 1, 4 and 5 set the title, headers and legend
    ''' labels. Any other value keeps the previous title and headers, but data are still read from
    ''' Comb(idComb).
    ''' </summary>
    Private Sub SigmaSoletta(ByVal idComb As Integer)


        '10 SOLETTA
        Select Case idComb
            Case 0
                Grafico.Titolo = My.Resources.FormGrafici_Msg20
            Case 1
                Grafico.Titolo = My.Resources.FormGrafici_Msg64
            Case 4
                Grafico.Titolo = My.Resources.FormGrafici_Msg62
            Case 5
                Grafico.Titolo = My.Resources.FormGrafici_Msg63
        End Select
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg15

        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        DGVXYgrafico.Columns("Val3").Visible = True
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
        Select Case idComb
            Case 0, 4
                DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg21 & " (N/mm^2)"
                DGVXYgrafico.Columns("Val2").HeaderText = My.Resources.FormGrafici_Msg22 & " (N/mm^2)"
                DGVXYgrafico.Columns("Val3").HeaderText = My.Resources.FormGrafici_Msg23 & " (N/mm^2)"
            Case 1, 5
                DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg68 & " (N/mm^2)"
                DGVXYgrafico.Columns("Val2").HeaderText = My.Resources.FormGrafici_Msg69 & " (N/mm^2)"
                DGVXYgrafico.Columns("Val3").HeaderText = My.Resources.FormGrafici_Msg70 & " (N/mm^2)"
        End Select


        Dim Xs(p.SezioneF3b.Count - 1) As Double
        Dim Xi(p.SezioneF3b.Count - 1) As Double
        Dim X(p.SezioneF3b.Count - 1) As Double

        Dim Ys(p.SezioneF3b.Count - 1) As Double
        Dim Yi(p.SezioneF3b.Count - 1) As Double
        Dim Y(p.SezioneF3b.Count - 1) As Double

        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim AscissaMax(p.SezioneF3b.Count - 1) As Double
        ' Three series are created: series 0 for point 5, series 1 for point 8, and series 2 for
        ' their mean.
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Select Case idComb
            Case 0, 4
                Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg21, Color(0))
                Grafico.AddStringLegend(1, My.Resources.FormGrafici_Msg22, Color(1))
                Grafico.AddStringLegend(2, My.Resources.FormGrafici_Msg23, Color(2))

            Case 1, 5
                Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg68, Color(0))
                Grafico.AddStringLegend(1, My.Resources.FormGrafici_Msg69, Color(1))
                Grafico.AddStringLegend(2, My.Resources.FormGrafici_Msg70, Color(2))

        End Select


        For i As Integer = 0 To p.SezioneF3b.Count - 1
            ' One row is added per section before any value is known; cells are written only after
            ' the sort.
            DGVXYgrafico.Rows.Add()
            ' Example: with idComb 0, Classe 2, SigmaTot(5) = -3 and SigmaTot(8) = -1, the result
            ' is Ys = -3, Yi = -1 and Y = (-3 + -1)/2 = -2.
            If idComb = 0 Or idComb = 1 Then
                If p.SezioneF3b(i).VerComb(idComb).Classe < 4 Then
                    Ys(i) = p.SezioneF3b(i).Comb(idComb).SigmaTot(5)
                    Yi(i) = p.SezioneF3b(i).Comb(idComb).SigmaTot(8)
                Else
                    Ys(i) = p.SezioneF3b(i).Comb(idComb).SigmaEffTot(5)
                    Yi(i) = p.SezioneF3b(i).Comb(idComb).SigmaEffTot(8)
                End If

            Else
                Ys(i) = p.SezioneF3b(i).Comb(idComb).SigmaTot(5)
                Yi(i) = p.SezioneF3b(i).Comb(idComb).SigmaTot(8)
            End If
            Y(i) = (Ys(i) + Yi(i)) / 2

            ' Xc is copied into four arrays, so no abscissa array is passed to more than one sort
            ' call.
            Dim Xc As Double = p.SezioneF3b(i).X
            Xs(i) = Xc
            Xi(i) = Xc
            X(i) = Xc
            AscissaMax(i) = Xc
            NomeSez(i) = p.SezioneF3b(i).Nome
        Next

        Call BubbleSort(Xs, Ys)
        Call BubbleSort(Xi, Yi)
        Call BubbleSort(X, Y)
        Call BubbleSortString(AscissaMax, NomeSez)

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, Xs(i), Ys(i))
            Grafico.AddPointToSeries(1, Xi(i), Yi(i))
            Grafico.AddPointToSeries(2, X(i), Y(i))
            ' Ascissa is taken from Xs alone. The Yi and Y columns beside it rely on their sorts
            ' giving the same order.
            DGVXYgrafico.Item("Ascissa", i).Value = Xs(i)
            DGVXYgrafico.Item("Val1", i).Value = Ys(i)
            DGVXYgrafico.Item("Val2", i).Value = Yi(i)
            DGVXYgrafico.Item("Val3", i).Value = Y(i)

            DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
        Next
        p = Nothing
        Grafico.Redraw()

    End Sub

    ''' <summary>
    ''' For idComb 0, points 6 and 7 come from SigmaTotF3 or SigmaEffTotF3, chosen by
    ''' VerComb(0).Classe. Any other idComb reads SigId(6) and SigId(7) from VerComb(idComb), with
    ''' no class check. A title is set only for 0 and 4; other values keep the previous title.
    ''' </summary>
    Private Sub SigmaArmatura(ByVal idComb As Integer)


        '11 ARMATURA
        Select Case idComb
            Case 0
                Grafico.Titolo = My.Resources.FormGrafici_Msg65
            Case 4
                Grafico.Titolo = My.Resources.FormGrafici_Msg86
        End Select
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg15

        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61

        DGVXYgrafico.Columns("Val1").HeaderText = "Sig7,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val2").HeaderText = "Sig6,Mmax (N/mm^2)"


        Dim Xs(p.SezioneF3b.Count - 1) As Double
        Dim Xi(p.SezioneF3b.Count - 1) As Double

        Dim Ys(p.SezioneF3b.Count - 1) As Double
        Dim Yi(p.SezioneF3b.Count - 1) As Double

        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim AscissaMax(p.SezioneF3b.Count - 1) As Double
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, "Sig7,Mmax", Color(0))
        Grafico.AddStringLegend(1, "Sig6,Mmax", Color(1))


        For i As Integer = 0 To p.SezioneF3b.Count - 1
            With p.SezioneF3b(i)
                'F1
                If idComb = 0 Then
                    If p.SezioneF3b(i).VerComb(0).Classe < 4 Then
                        Ys(i) = p.SezioneF3b(i).Comb(idComb).SigmaTotF3(6)
                        Yi(i) = p.SezioneF3b(i).Comb(idComb).SigmaTotF3(7)
                    Else
                        Ys(i) = p.SezioneF3b(i).Comb(idComb).SigmaEffTotF3(6)
                        Yi(i) = p.SezioneF3b(i).Comb(idComb).SigmaEffTotF3(7)
                    End If
                Else
                    Ys(i) = p.SezioneF3b(i).VerComb(idComb).SigId(6)
                    Yi(i) = p.SezioneF3b(i).VerComb(idComb).SigId(7)
                End If
                Xs(i) = .X
                Xi(i) = .X
                AscissaMax(i) = .X
                NomeSez(i) = .Nome
                DGVXYgrafico.Rows.Add()

            End With
        Next

        Call BubbleSort(Xs, Ys)
        Call BubbleSort(Xi, Yi)
        Call BubbleSortString(AscissaMax, NomeSez)


        For i As Integer = 0 To p.SezioneF3b.Count - 1
            ' Series 0 and Val1 take the index-7 values (Yi), and series 1 and Val2 take the
            ' index-6 values (Ys). This matches the Sig7 and Sig6 labels set above; swapping Ys
            ' and Yi here would mislabel both curves.
            Grafico.AddPointToSeries(0, Xi(i), Yi(i))
            DGVXYgrafico.Item("Val1", i).Value = Yi(i)
            DGVXYgrafico.Item("Ascissa", i).Value = Xi(i)
            Grafico.AddPointToSeries(1, Xs(i), Ys(i))
            DGVXYgrafico.Item("Val2", i).Value = Ys(i)


            DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
        Next
        p = Nothing
        Grafico.Redraw()

    End Sub

    ''' <summary>
    ''' For each section, the plotted value is the largest absolute vLEdTot1 (series 0) and vLEdTot3
    ''' (series 1) over VerComb 0 to 3. Values are gathered and sorted before the grid is cleared
    ''' and the series are created, so rows are added in the plotting loop.
    ''' </summary>
    Private Sub SLU_FlussiWebFlange()


        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        Dim W(p.SezioneF3b.Count - 1) As Double
        Dim W3(p.SezioneF3b.Count - 1) As Double
        Dim X(p.SezioneF3b.Count - 1) As Double
        Dim X3(p.SezioneF3b.Count - 1) As Double
        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim Xs(p.SezioneF3b.Count - 1) As Double

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            ' The running maxima start from combination 0, and the inner loop compares
            ' combinations 1 to 3, using W(i) and W3(i) as scratch. Example: vLEdTot1 values of
            ' -50, 30, 70, -20 give w1 = 70. Signs are dropped, so a value of -90 would beat 70.
            Dim w1 As Double = Math.Abs(p.SezioneF3b(i).VerComb(0).vLEdTot1)
            Dim w3max As Double = Math.Abs(p.SezioneF3b(i).VerComb(0).vLEdTot3)
            For j As Integer = 1 To 3
                W(i) = Math.Abs(p.SezioneF3b(i).VerComb(j).vLEdTot1)
                W3(i) = Math.Abs(p.SezioneF3b(i).VerComb(j).vLEdTot3)

                If W(i) > w1 Then w1 = W(i)
                If W3(i) > w3max Then w3max = W3(i)
            Next
            ' The scratch values are replaced by the maxima before sorting.
            W(i) = w1
            W3(i) = w3max


            X(i) = p.SezioneF3b(i).X
            X3(i) = p.SezioneF3b(i).X
            Xs(i) = p.SezioneF3b(i).X
            NomeSez(i) = p.SezioneF3b(i).Nome
        Next

        Call BubbleSort(X, W)
        Call BubbleSort(X3, W3)
        Call BubbleSortString(Xs, NomeSez)

        Grafico.Titolo = My.Resources.FormGrafici_Msg24
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg25

        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg26 & " (N/mm)"
        DGVXYgrafico.Columns("Val2").HeaderText = My.Resources.FormGrafici_Msg27() & " (N/mm)"


        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg26, Color(0))
        Grafico.CreateSeries()
        Grafico.AddStringLegend(1, My.Resources.FormGrafici_Msg27, Color(1))

        For i As Integer = 0 To p.SezioneF3b.Count - 1

            Grafico.AddPointToSeries(0, X(i), W(i))
            Grafico.AddPointToSeries(1, X3(i), W3(i))
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = X(i)
            DGVXYgrafico.Item("Val1", i).Value = W(i)
            DGVXYgrafico.Item("Val2", i).Value = W3(i)
            DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
        Next

        p = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' The method makes two passes, j = 0 and j = 1, and each pass adds two series. One is vLEdTot4
    ''' of VerComb(j + 2); the other is a bound built from PRd and NPioliMetro, positive in the
    ''' first pass and negative in the second. Series 2*j and 2*j+1 belong to pass j, and the grid
    ''' columns are Val1–Val2 in the first pass and Val3–Val4 in the second.
    ''' </summary>
    Private Sub SLU_FlussiSlab_Flangia()

        Grafico.Titolo = My.Resources.FormGrafici_Msg28
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg29
        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        DGVXYgrafico.Columns("Val3").Visible = True
        DGVXYgrafico.Columns("Val4").Visible = True
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61

        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg30 & " (N/mm)"
        DGVXYgrafico.Columns("Val2").HeaderText = My.Resources.FormGrafici_Msg31 & " (N/mm)"
        DGVXYgrafico.Columns("Val3").HeaderText = My.Resources.FormGrafici_Msg32 & " (N/mm)"
        DGVXYgrafico.Columns("Val4").HeaderText = My.Resources.FormGrafici_Msg33 & " (N/mm)"

        Dim Xs1(p.SezioneF3b.Count - 1) As Double
        Dim Xi1(p.SezioneF3b.Count - 1) As Double
        Dim Xs2(p.SezioneF3b.Count - 1) As Double
        Dim Xi2(p.SezioneF3b.Count - 1) As Double

        Dim Ys1(p.SezioneF3b.Count - 1) As Double
        Dim Yi1(p.SezioneF3b.Count - 1) As Double
        Dim Ys2(p.SezioneF3b.Count - 1) As Double
        Dim Yi2(p.SezioneF3b.Count - 1) As Double

        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim Xs(p.SezioneF3b.Count - 1) As Double

        For j As Integer = 0 To 1
            Grafico.CreateSeries()
            ' Legend text comes from Msg with offsets 30 and 31 in the first pass and 32 and 33 in
            ' the second.
            Grafico.AddStringLegend(0 + 2 * j, Msg(30 + 2 * j), Color(0 + 2 * j))
            Grafico.CreateSeries()
            Grafico.AddStringLegend(1 + 2 * j, Msg(31 + 2 * j), Color(1 + 2 * j))

            For i As Integer = 0 To p.SezioneF3b.Count - 1

                If j = 0 Then
                    Ys1(i) = p.SezioneF3b(i).VerComb(j + 2).vLEdTot4
                    Xs1(i) = p.SezioneF3b(i).X
                    ' Rows are added only in the first pass. The second pass writes Val3 and Val4
                    ' into those same rows, so both passes must cover the same number of sections.
                    DGVXYgrafico.Rows.Add()
                Else
                    Ys2(i) = p.SezioneF3b(i).VerComb(j + 2).vLEdTot4
                    Xs2(i) = p.SezioneF3b(i).X
                End If

                ' The bound per section is 1.1 * PRd * NPioliMetro / 1000. Example: PRd = 80000
                ' and NPioliMetro = 10 give 1.1*80000*10/1000 = 880, so Yi1 = 880 and Yi2 = -880.
                ' It is recomputed the same way in both passes.
                Dim prd As Double = 1.1 * p.SezioneF3b(i).PRd * p.SezioneF3b(i).NPioliMetro / 1000

                Yi1(i) = prd
                Yi2(i) = -prd


                Xi1(i) = p.SezioneF3b(i).X
                Xi2(i) = p.SezioneF3b(i).X
                Xs(i) = p.SezioneF3b(i).X

                NomeSez(i) = p.SezioneF3b(i).Nome
            Next

            ' All four pairs are sorted in each pass, including arrays the current pass did not
            ' fill. In the first pass, Xs2 and Ys2 still hold their initial zeros.
            Call BubbleSort(Xs1, Ys1)
            Call BubbleSort(Xs2, Ys2)
            Call BubbleSort(Xi1, Yi1)
            Call BubbleSort(Xi2, Yi2)
            Call BubbleSortString(Xs, NomeSez)
            For i As Integer = 0 To p.SezioneF3b.Count - 1
                If j = 0 Then
                    Grafico.AddPointToSeries(0 + 2 * j, Xs1(i), Ys1(i))
                    ' The bound curve is plotted at the Xs1 abscissae, not Xi1, so it follows the
                    ' same order as the Ys1 curve.
                    Grafico.AddPointToSeries(1 + 2 * j, Xs1(i), Yi1(i))
                    DGVXYgrafico.Item("Ascissa", i).Value = Xs1(i)
                    DGVXYgrafico.Item("Val1", i).Value = Ys1(i)
                    DGVXYgrafico.Item("Val2", i).Value = Yi1(i)
                Else
                    ' In the second pass, the curve and its negative bound use the Xs2 abscissae.
                    ' Ascissa was already written in the first pass and is not rewritten.
                    Grafico.AddPointToSeries(0 + 2 * j, Xs2(i), Ys2(i))
                    Grafico.AddPointToSeries(1 + 2 * j, Xs2(i), Yi2(i))
                    DGVXYgrafico.Item("Val3", i).Value = Ys2(i)
                    DGVXYgrafico.Item("Val4", i).Value = Yi2(i)
                End If

                DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
            Next
        Next

        p = Nothing
        Grafico.Redraw()

    End Sub

    ''' <summary>
    ''' For each section, this plots the highest CoefSigIdMAX over VerComb 4 to 7. The running
    ''' maximum starts at -1, so if every coefficient is -1 or lower, the plotted value is -1.
    ''' Example: 0.6, 0.9, 0.7 and 0.8 give 0.9.
    ''' </summary>
    Private Sub SLEcuTensioni()

        Dim p As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        Dim Ys(p.SezioneF3b.Count - 1) As Double
        Dim X(p.SezioneF3b.Count - 1) As Double
        Dim NomeSez(p.SezioneF3b.Count - 1) As String
        Dim Xs(p.SezioneF3b.Count - 1) As Double

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            Dim cId As Double = -1
            For j As Integer = 4 To 7
                ' Ys(i) holds each candidate in turn and is overwritten with the maximum after the
                ' loop.
                Ys(i) = p.SezioneF3b(i).VerComb(j).CoefSigIdMAX
                If Ys(i) > cId Then
                    cId = Ys(i)
                End If
            Next
            Ys(i) = cId
            X(i) = p.SezioneF3b(i).X
            Xs(i) = p.SezioneF3b(i).X
            NomeSez(i) = p.SezioneF3b(i).Nome
        Next

        Call BubbleSort(X, Ys)
        Call BubbleSortString(Xs, NomeSez)

        Grafico.Titolo = My.Resources.FormGrafici_Msg34
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg4

        ' The grid is rebuilt only after the data are sorted, and only Val1 is shown.
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg35

        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg35, Color(0))

        For i As Integer = 0 To p.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, X(i), Ys(i))
            ' Each row is added just before its cells are written, so row i matches sorted point
            ' i.
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = X(i)
            DGVXYgrafico.Item("Val1", i).Value = Ys(i)

            DGVXYgrafico.Item("NomeSez", i).Value = NomeSez(i)
        Next
        p = Nothing
        Grafico.Redraw()
    End Sub

End Class
