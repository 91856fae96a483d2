' Builds the serviceability and fatigue charts, plus two geometry charts, for the cross sections
' listed in SezioneF3b on the parent FormPrincipale. Each result chart follows the same path. It
' reduces a per-section quantity over a fixed range of combination indices to one maximum, pairs
' it with the section abscissa X and its name, and passes the arrays to the sort helpers. It then
' resets the Grafico chart (title, axes, series and legends) and refills the DGVXYgrafico grid
' with one row per point before calling Redraw. Grafico and DGVXYgrafico are shared by every
' method, so each one clears the rows and shows only the Val columns it fills. A series must be
' created before its index takes a legend or points, and rows must be cleared before they are
' written by index.
Imports System.Math

Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

#Region "SLE"

    ''' <summary>
    ''' Ecu Studs Utilization
    ''' </summary>
    Private Sub SLEcuStuds()
        ' Every chart method works inside a With block on MdiParent cast to FormPrincipale, so a
        ' leading dot reads the parent form's data. If the form is not hosted by such a parent,
        ' the first access fails.
        With CType(MdiParent, FormPrincipale)
            ' Arrays are sized for every section. valxx is a second copy of the abscissas, so the
            ' name array gets its own key array in the second sort call and valx stays paired with
            ' vals.
            Dim vals(.SezioneF3b.Count - 1) As Double
            Dim valx(.SezioneF3b.Count - 1) As Double
            Dim vstr(.SezioneF3b.Count - 1) As String
            Dim valxx(.SezioneF3b.Count - 1) As Double
            Dim val1, xmax As Double
            Dim Pred As Double
            ' n counts the sections that have studs and is the next free slot, so kept sections
            ' are packed at the front of each array. Like any uninitialised VB Integer, it starts
            ' at 0.
            Dim n As Integer
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                ' Sections without studs are skipped here and left out of the arrays, so they get
                ' no point and no table row below.
                If (.SezioneF3b(i).NPioliMetro > 0) Then
                    ' resistenza pioli da normativa mista
                    ' vado allo SLU perche' allo SLE Pred=Pled
                    xmax = -1
                    ' Resistance per metre is ks times PRd times studs per metre, divided by 1000.
                    ' For example, ks 1, PRd 80000 and 5 studs per metre give 400, so a vLEdTot4
                    ' of 200 gives a ratio of 0.5.
                    Pred = .FerroPioli.ks * .SezioneF3b(i).PRd * .SezioneF3b(i).NPioliMetro / 1000
                    ' Combinations 4 to 7 are the ones scanned for this chart. The section keeps
                    ' the largest of the four ratios.
                    For j As Integer = 4 To 7
                        ' Abs makes every ratio non-negative, so the -1 seed is always replaced.
                        ' vals(i) is scratch; the maximum is stored at vals(n) after the loop.
                        val1 = Math.Abs(.SezioneF3b(i).VerComb(j).vLEdTot4 / Pred)
                        vals(i) = val1
                        If (vals(i) > xmax) Then xmax = vals(i)
                    Next
                    ' Writing at n never overwrites an earlier kept section, because n is at most
                    ' i.
                    vals(n) = xmax ' max
                    valx(n) = .SezioneF3b(i).X
                    valxx(n) = .SezioneF3b(i).X
                    vstr(n) = .SezioneF3b(i).Nome
                    n += 1
                End If
            Next
            ' Arrays are trimmed to the kept count. If no section has studs, n is 0, the upper
            ' bound becomes -1 and each array becomes empty, so the drawing loop adds nothing.
            ReDim Preserve vals(n - 1)
            ReDim Preserve valx(n - 1)
            ReDim Preserve vstr(n - 1)
            ReDim Preserve valxx(n - 1)
            ' The two sort calls get identical key arrays. The rows below pair valx(i), vals(i)
            ' and vstr(i) by index, which holds as long as both calls order equal keys the same
            ' way.
            BubbleSort(valx, vals)
            BubbleSortString(valxx, vstr)
            Grafico.Titolo = My.Resources.FormGrafici_Msg37
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg4

            ' Rows are cleared first so that the row added in iteration i has index i, which the
            ' named-column indexer below relies on.
            DGVXYgrafico.Rows.Clear()
            ' Only Val1 and the section-name column are shown. The other value columns are hidden,
            ' since they may still be visible from an earlier chart that used this grid.
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = False
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").Visible = True
            DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
            DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg11
            ' A series must exist before index 0 can receive a legend or points.
            Grafico.CreateSeries()
            Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg11, Color(0)) ' Pioli
            ' The loop bound is n, not the section count, because the arrays were trimmed to the
            ' kept sections.
            For i As Integer = 0 To n - 1 ' Ciclo sui conci trasversali
                Grafico.AddPointToSeries(0, valx(i), vals(i))
                DGVXYgrafico.Rows.Add()
                DGVXYgrafico("Ascissa", i).Value = valx(i)
                DGVXYgrafico("Val1", i).Value = vals(i)
                DGVXYgrafico("NomeSez", i).Value = vstr(i)
            Next
        End With
        ' Redraw runs after all points are added, so the chart is painted once with the complete
        ' series.
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Web Breathing
    ''' </summary>
    Private Sub SLEcuWebBreathing()
        With CType(MdiParent, FormPrincipale)
            Dim vals(.SezioneF3b.Count - 1) As Double
            Dim valx(.SezioneF3b.Count - 1) As Double
            Dim vstr(.SezioneF3b.Count - 1) As String
            Dim valxx(.SezioneF3b.Count - 1) As Double
            Dim val1, xmax As Double
            ' Unlike the stud chart, every section is kept, so arrays are filled at i and no
            ' trimming is needed.
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                ' The coefficients of combinations 8 to 11 are not passed through Abs. If all four
                ' are below -1, the -1 seed stays as the section's value.
                xmax = -1
                For j As Integer = 8 To 11
                    val1 = .SezioneF3b(i).VerComb(j).WebBreathingCoeff
                    vals(i) = val1
                    If (vals(i) > xmax) Then xmax = vals(i)
                Next
                vals(i) = xmax ' max
                valx(i) = .SezioneF3b(i).X
                valxx(i) = .SezioneF3b(i).X
                vstr(i) = .SezioneF3b(i).Nome
            Next
            ' As in the stud chart, valx/vals and valxx/vstr each go to their own sort call with
            ' identical X keys, and rows are then paired by index.
            BubbleSort(valx, vals)
            BubbleSortString(valxx, vstr)
            Grafico.Titolo = My.Resources.FormGrafici_Msg38
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg4

            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = False
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").Visible = True
            DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
            DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg39
            Grafico.CreateSeries()
            Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg39, Color(0)) ' Breathing
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                Grafico.AddPointToSeries(0, valx(i), vals(i))
                DGVXYgrafico.Rows.Add()
                DGVXYgrafico("Ascissa", i).Value = valx(i)
                DGVXYgrafico("Val1", i).Value = vals(i)
                DGVXYgrafico("NomeSez", i).Value = vstr(i)
            Next
        End With

        Grafico.Redraw()
    End Sub


    ''' <summary>
    ''' Sigma ad un valore di : idFibra
    ''' </summary>
    ''' <param name="Islambda">Amplifico per tener coniode della Snellezza</param>
    Private Sub SLF_DelaSig(ByVal idFibra As Integer, ByVal MsgTitolo As String, ByVal MsgLegenda As String, ByVal Islambda As Boolean)
        With CType(MdiParent, FormPrincipale)
            Dim vals(.SezioneF3b.Count - 1) As Double
            Dim valx(.SezioneF3b.Count - 1) As Double
            Dim vstr(.SezioneF3b.Count - 1) As String
            Dim valxx(.SezioneF3b.Count - 1) As Double
            Dim val1, xmax As Double
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                ' The maximum is seeded with combination 12's own value rather than a constant, so
                ' it covers combinations 12 to 15 whatever their sign. idFibra picks the fibre in
                ' DeltaSigmaTotF3.
                xmax = .SezioneF3b(i).Comb(12).DeltaSigmaTotF3(idFibra)
                ' relativa alla trave
                For j As Integer = 13 To 15
                    val1 = .SezioneF3b(i).Comb(j).DeltaSigmaTotF3(idFibra)
                    vals(i) = val1
                    If (vals(i) > xmax) Then xmax = vals(i)
                Next
                ' When Islambda is set, the maximum is multiplied by LambdaCarpMom times gammaFf;
                ' for example, 40 with 1.2 and 1.15 gives 55.2. Otherwise it is multiplied by 1.
                ' IIf evaluates both branches, so the section and steel values are read either
                ' way.
                vals(i) = xmax * IIf(Islambda, .SezioneF3b(i).LambdaCarpMom * .Acciaio.gammaFf, 1) ' max
                valx(i) = .SezioneF3b(i).X
                valxx(i) = .SezioneF3b(i).X
                vstr(i) = .SezioneF3b(i).Nome
            Next
            BubbleSort(valx, vals)
            BubbleSortString(valxx, vstr)
            Grafico.Titolo = MsgTitolo
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg15 ' "Delta sigma (N/mm^2)"

            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = False
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").Visible = True
            DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
            ' The column header gets the unit appended, while the legend shows the bare text
            ' passed in.
            DGVXYgrafico.Columns("Val1").HeaderText = MsgLegenda & " (N/mm^2)"
            Grafico.CreateSeries()
            Grafico.AddStringLegend(0, MsgLegenda, Color(0))
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                Grafico.AddPointToSeries(0, valx(i), vals(i))
                DGVXYgrafico.Rows.Add()
                DGVXYgrafico("Ascissa", i).Value = valx(i)
                DGVXYgrafico("Val1", i).Value = vals(i)
                DGVXYgrafico("NomeSez", i).Value = vstr(i)
            Next
        End With
        Grafico.Redraw()
    End Sub


    ''' <summary>
    ''' Delta Tau 1 2 3
    ''' </summary>
    ''' <param name="Islambda">Amplifico per tener conto della Snellezza</param>
    Private Sub SLF_DelaTau2(ByVal MsgTitolo As String, ByVal Islambda As Boolean)
        With CType(MdiParent, FormPrincipale)
            Dim vals1(.SezioneF3b.Count - 1) As Double
            Dim vals2(.SezioneF3b.Count - 1) As Double
            Dim vals3(.SezioneF3b.Count - 1) As Double
            Dim valx1(.SezioneF3b.Count - 1) As Double
            Dim valx2(.SezioneF3b.Count - 1) As Double
            Dim valx3(.SezioneF3b.Count - 1) As Double
            Dim vstr(.SezioneF3b.Count - 1) As String
            Dim valxx(.SezioneF3b.Count - 1) As Double
            Dim val1, val2, val3 As Double
            Dim xmax1, xmax2, xmax3 As Double
            ' Fibres 1 to 3 of DeltaTauTotF3 are reduced separately. Each is seeded with its
            ' combination 12 value and raised by combinations 13 to 15.
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                xmax1 = .SezioneF3b(i).Comb(12).DeltaTauTotF3(1)
                xmax2 = .SezioneF3b(i).Comb(12).DeltaTauTotF3(2)
                xmax3 = .SezioneF3b(i).Comb(12).DeltaTauTotF3(3)
                ' relativa alla trave
                For j As Integer = 13 To 15
                    'relativa alla trave
                    val1 = .SezioneF3b(i).Comb(j).DeltaTauTotF3(1)
                    val2 = .SezioneF3b(i).Comb(j).DeltaTauTotF3(2)
                    val3 = .SezioneF3b(i).Comb(j).DeltaTauTotF3(3)
                    vals1(i) = val1
                    vals2(i) = val2
                    vals3(i) = val3
                    If (vals1(i) > xmax1) Then xmax1 = vals1(i)
                    If (vals2(i) > xmax2) Then xmax2 = vals2(i)
                    If (vals3(i) > xmax3) Then xmax3 = vals3(i)
                Next
                ' Shear ranges are scaled with LambdaCarpShear, not the LambdaCarpMom used for
                ' stress ranges, with the same gammaFf factor and the same IIf behaviour.
                vals1(i) = xmax1 * IIf(Islambda, .SezioneF3b(i).LambdaCarpShear * .Acciaio.gammaFf, 1) ' max
                vals2(i) = xmax2 * IIf(Islambda, .SezioneF3b(i).LambdaCarpShear * .Acciaio.gammaFf, 1) ' max
                vals3(i) = xmax3 * IIf(Islambda, .SezioneF3b(i).LambdaCarpShear * .Acciaio.gammaFf, 1) ' max
                valx1(i) = .SezioneF3b(i).X
                valx2(i) = .SezioneF3b(i).X
                valx3(i) = .SezioneF3b(i).X
                valxx(i) = .SezioneF3b(i).X
                vstr(i) = .SezioneF3b(i).Nome
            Next
            ' Each series is sorted with its own identical copy of X. The grid then takes the
            ' abscissa from valx1 for all three values on a row.
            BubbleSort(valx1, vals1)
            BubbleSort(valx2, vals2)
            BubbleSort(valx3, vals3)
            BubbleSortString(valxx, vstr)
            Grafico.Titolo = MsgTitolo
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg15 ' "Delta sigma (N/mm^2)"

            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = True
            DGVXYgrafico.Columns("Val3").Visible = True
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").Visible = True
            DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
            DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg84 & " (N/mm^2)"
            DGVXYgrafico.Columns("Val2").HeaderText = My.Resources.FormGrafici_Msg49 & " (N/mm^2)"
            DGVXYgrafico.Columns("Val3").HeaderText = My.Resources.FormGrafici_Msg85 & " (N/mm^2)"
            ' Series are created one at a time and used as indices 0, 1 and 2 in creation order.
            ' Each legend and point call targets a series created earlier.
            Grafico.CreateSeries()
            Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg84, Color(0)) ' "Delta Tau 1"
            Grafico.CreateSeries()
            Grafico.AddStringLegend(1, My.Resources.FormGrafici_Msg49, Color(1)) ' Tw,NEd
            Grafico.CreateSeries()
            Grafico.AddStringLegend(2, My.Resources.FormGrafici_Msg85, Color(2)) ' Delta Tau 3
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                Grafico.AddPointToSeries(0, valx1(i), vals1(i))
                Grafico.AddPointToSeries(1, valx2(i), vals2(i))
                Grafico.AddPointToSeries(2, valx3(i), vals3(i))

                DGVXYgrafico.Rows.Add()
                ' A single Ascissa column serves the three values because all three key arrays
                ' hold the same abscissas.
                DGVXYgrafico("Ascissa", i).Value = valx1(i)
                DGVXYgrafico("Val1", i).Value = vals1(i)
                DGVXYgrafico("Val2", i).Value = vals2(i)
                DGVXYgrafico("Val3", i).Value = vals3(i)
                DGVXYgrafico("NomeSez", i).Value = vstr(i)
            Next
        End With
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Delta Sigma ad un valore di z o y*
    ''' </summary>
    ''' <param name="Islambda">Amplifico per tener coniode della Snellezza</param>
    Private Sub SLF_DSig_hz(ByVal MsgTitolo As String, ByVal MsgVal1 As String, ByVal MsgVal2 As String, ByVal TypeGraph As String, ByVal Islambda As Boolean)
        With CType(MdiParent, FormPrincipale)
            Dim vals1(.SezioneF3b.Count - 1) As Double
            Dim vals2(.SezioneF3b.Count - 1) As Double
            Dim valx1(.SezioneF3b.Count - 1) As Double
            Dim valx2(.SezioneF3b.Count - 1) As Double
            Dim valxx(.SezioneF3b.Count - 1) As Double
            Dim vstr(.SezioneF3b.Count - 1) As String
            Dim vY_Max(.SezioneF3b.Count - 1) As Double
            Dim val1, val2 As Double
            Dim smin1, smin2, smax1, smax2 As Double
            Dim xmax1, xmax2 As Double
            ' For each section, combinations 12 to 15 are scanned and two stress ranges are kept,
            ' one for each of the two depths chosen by TypeGraph.
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                ' The -1 seeds are always replaced, because both ranges come from Abs and are at
                ' least 0.
                xmax1 = -1
                xmax2 = -1
                ' relativa alla trave
                For j As Integer = 12 To 15
                    ' The inner With switches the leading dot to the section, so .Comb, .hmet, .h1
                    ' and the rest are the section's members. End With restores the parent form
                    ' for the lines after it.
                    With .SezioneF3b(i)
                        Dim h As Double = .hmet
                        ' Only "LStiff" (depths h1 and h2) and "UserZ1Z2" (depths z1 and z2) are
                        ' handled. With any other string, val1 and val2 keep their previous
                        ' values, which are 0 on the first pass, and those values are what gets
                        ' plotted.
                        Select Case TypeGraph
                            Case "LStiff"
                                ' Sections flagged for shear lag at SLE use the effective stress
                                ' arrays SigmaEffTotF3. The others use SigmaTotF3 with the same
                                ' interpolation.
                                If .IsShearLag_SLE = True Then
                                    ' This is a linear interpolation between fibre 4 and fibre 0
                                    ' over the height hmet, with depth measured from fibre 4:
                                    ' depth 0 gives the fibre 4 stress and depth h gives the fibre
                                    ' 0 stress. For example, fibre 4 at 100, fibre 0 at -50, h 2
                                    ' and h1 0.5 give 100 - 150 / 2 * 0.5 = 62.5. If hmet is 0,
                                    ' the Double division gives Infinity or NaN rather than an
                                    ' exception.
                                    smax1 = (.Comb(j).SigmaEffTotF3_max(4) _
                                         - (.Comb(j).SigmaEffTotF3_max(4) - .Comb(j).SigmaEffTotF3_max(0)) / h * .h1)
                                    smin1 = (.Comb(j).SigmaEffTotF3_min(4) _
                                         - (.Comb(j).SigmaEffTotF3_min(4) - .Comb(j).SigmaEffTotF3_min(0)) / h * .h1)
                                    smax2 = (.Comb(j).SigmaEffTotF3_max(4) _
                                         - (.Comb(j).SigmaEffTotF3_max(4) - .Comb(j).SigmaEffTotF3_max(0)) / h * .h2)
                                    smin2 = (.Comb(j).SigmaEffTotF3_min(4) _
                                         - (.Comb(j).SigmaEffTotF3_min(4) - .Comb(j).SigmaEffTotF3_min(0)) / h * .h2)
                                Else
                                    smax1 = (.Comb(j).SigmaTotF3_max(4) _
                                         - (.Comb(j).SigmaTotF3_max(4) - .Comb(j).SigmaTotF3_max(0)) / h * .h1)
                                    smin1 = (.Comb(j).SigmaTotF3_min(4) _
                                         - (.Comb(j).SigmaTotF3_min(4) - .Comb(j).SigmaTotF3_min(0)) / h * .h1)
                                    smax2 = (.Comb(j).SigmaTotF3_max(4) _
                                         - (.Comb(j).SigmaTotF3_max(4) - .Comb(j).SigmaTotF3_max(0)) / h * .h2)
                                    smin2 = (.Comb(j).SigmaTotF3_min(4) _
                                         - (.Comb(j).SigmaTotF3_min(4) - .Comb(j).SigmaTotF3_min(0)) / h * .h2)
                                End If
                                ' The range at each depth is the gap between the max and min
                                ' envelopes at that depth, taken as a positive value.
                                val1 = Abs(smax1 - smin1)
                                val2 = Abs(smax2 - smin2)
                            ' This branch is the same as LStiff, with the depths taken from z1 and
                            ' z2 instead of h1 and h2.
                            Case "UserZ1Z2"
                                If .IsShearLag_SLE = True Then
                                    smax1 = (.Comb(j).SigmaEffTotF3_max(4) _
                                         - (.Comb(j).SigmaEffTotF3_max(4) - .Comb(j).SigmaEffTotF3_max(0)) / h * .z1)
                                    smin1 = (.Comb(j).SigmaEffTotF3_min(4) _
                                         - (.Comb(j).SigmaEffTotF3_min(4) - .Comb(j).SigmaEffTotF3_min(0)) / h * .z1)
                                    smax2 = (.Comb(j).SigmaEffTotF3_max(4) _
                                         - (.Comb(j).SigmaEffTotF3_max(4) - .Comb(j).SigmaEffTotF3_max(0)) / h * .z2)
                                    smin2 = (.Comb(j).SigmaEffTotF3_min(4) _
                                         - (.Comb(j).SigmaEffTotF3_min(4) - .Comb(j).SigmaEffTotF3_min(0)) / h * .z2)

                                Else
                                    smax1 = (.Comb(j).SigmaTotF3_max(4) _
                                         - (.Comb(j).SigmaTotF3_max(4) - .Comb(j).SigmaTotF3_max(0)) / h * .z1)
                                    smin1 = (.Comb(j).SigmaTotF3_min(4) _
                                         - (.Comb(j).SigmaTotF3_min(4) - .Comb(j).SigmaTotF3_min(0)) / h * .z1)
                                    smax2 = (.Comb(j).SigmaTotF3_max(4) _
                                         - (.Comb(j).SigmaTotF3_max(4) - .Comb(j).SigmaTotF3_max(0)) / h * .z2)
                                    smin2 = (.Comb(j).SigmaTotF3_min(4) _
                                         - (.Comb(j).SigmaTotF3_min(4) - .Comb(j).SigmaTotF3_min(0)) / h * .z2)
                                End If
                                val1 = Abs(smax1 - smin1)
                                val2 = Abs(smax2 - smin2)
                        End Select
                    End With
                    ' vals1(i) and vals2(i) hold the current combination only as scratch. The
                    ' section maximum overwrites them after the loop.
                    vals1(i) = val1
                    vals2(i) = val2
                    If (vals1(i) > xmax1) Then xmax1 = vals1(i)
                    If (vals2(i) > xmax2) Then xmax2 = vals2(i)
                Next
                ' Stress ranges are scaled by LambdaCarpMom times gammaFf when Islambda is set, as
                ' in SLF_DelaSig.
                vals1(i) = xmax1 * IIf(Islambda, .SezioneF3b(i).LambdaCarpMom * .Acciaio.gammaFf, 1) ' max
                vals2(i) = xmax2 * IIf(Islambda, .SezioneF3b(i).LambdaCarpMom * .Acciaio.gammaFf, 1) ' max
                valx1(i) = .SezioneF3b(i).X
                valx2(i) = .SezioneF3b(i).X
                valxx(i) = .SezioneF3b(i).X
                vstr(i) = .SezioneF3b(i).Nome
            Next
            ' Each series gets its own copy of X for sorting, and the grid takes the abscissa from
            ' valx1 for both values on a row.
            BubbleSort(valx1, vals1)
            BubbleSort(valx2, vals2)
            BubbleSortString(valxx, vstr)
            Grafico.Titolo = MsgTitolo
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg15 ' "Delta sigma (N/mm^2)"

            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("NomeSez").Visible = True
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = True
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
            DGVXYgrafico.Columns("Val1").HeaderText = MsgVal1 & " (N/mm^2)"
            DGVXYgrafico.Columns("Val2").HeaderText = MsgVal2 & " (N/mm^2)"

            Grafico.CreateSeries()
            Grafico.AddStringLegend(0, MsgVal1, Color(0))
            Grafico.CreateSeries()
            Grafico.AddStringLegend(1, MsgVal2, Color(1))

            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                Grafico.AddPointToSeries(0, valx1(i), vals1(i))
                Grafico.AddPointToSeries(1, valx2(i), vals2(i))
                DGVXYgrafico.Rows.Add()
                DGVXYgrafico("Ascissa", i).Value = valx1(i)
                DGVXYgrafico("Val1", i).Value = vals1(i)
                DGVXYgrafico("Val2", i).Value = vals2(i)
                DGVXYgrafico("NomeSez", i).Value = vstr(i)
            Next
        End With
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Shear Connection Degree
    ''' </summary>
    Private Sub SLF_Pioli()
        With CType(MdiParent, FormPrincipale)
            Dim vals(.SezioneF3b.Count - 1) As Double
            Dim valx(.SezioneF3b.Count - 1) As Double
            Dim vstr(.SezioneF3b.Count - 1) As String
            Dim valxx(.SezioneF3b.Count - 1) As Double
            Dim val1, val21, val22, xmax As Double
            Dim n As Integer
            For i As Integer = 0 To .SezioneF3b.Count - 1 ' Ciclo sui conci trasversali
                ' Only sections with studs are kept, packed at index n as in SLEcuStuds, and
                ' trimmed after the loop.
                If (.SezioneF3b(i).NPioliMetro > 0) Then
                    xmax = -1
                    For j As Integer = 12 To 15
                        ' CoefSicFatica1 always enters the comparison. CoefSicFatica2 and
                        ' CoefSicFatica3 enter only when the larger of the two fibre-4 SigmaTotF3
                        ' extremes for this combination is positive.
                        val1 = .SezioneF3b(i).VerComb(j).CoefSicFatica1
                        ' A fresh cast of MdiParent reaches the same section list as the enclosing
                        ' With block.
                        Dim s1 As Double = CType(MdiParent, FormPrincipale).SezioneF3b(i).Comb(j).SigmaTotF3_max(4)
                        Dim s2 As Double = CType(MdiParent, FormPrincipale).SezioneF3b(i).Comb(j).SigmaTotF3_min(4)
                        If IIf(s1 > s2, s1, s2) > 0 Then
                            val21 = .SezioneF3b(i).VerComb(j).CoefSicFatica2
                            val22 = .SezioneF3b(i).VerComb(j).CoefSicFatica3
                        Else
                            ' -1 marks the two other coefficients as not applicable for this
                            ' combination, so they are still passed to Max without their real
                            ' values.
                            val21 = -1
                            val22 = -1
                        End If
                        ' Max receives the three candidates as one array. Its result for this
                        ' combination is then compared against xmax.
                        vals(i) = Max(New Double() {val1, val21, val22})
                        If (vals(i) > xmax) Then xmax = vals(i)
                    Next
                    vals(n) = xmax ' max
                    valx(n) = .SezioneF3b(i).X
                    valxx(n) = .SezioneF3b(i).X
                    vstr(n) = .SezioneF3b(i).Nome
                    n += 1
                End If
            Next
            ' Arrays are trimmed to the kept count as in SLEcuStuds. If no section has studs, the
            ' arrays are empty and the series gets no points.
            ReDim Preserve vals(n - 1)
            ReDim Preserve valx(n - 1)
            ReDim Preserve vstr(n - 1)
            ReDim Preserve valxx(n - 1)
            BubbleSort(valx, vals)
            BubbleSortString(valxx, vstr)
            Grafico.Titolo = My.Resources.FormGrafici_Msg55
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg4

            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = False
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").Visible = True
            DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
            DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg56
            Grafico.CreateSeries()
            Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg56, Color(0)) ' Pioli
            For i As Integer = 0 To n - 1 ' Ciclo sui conci trasversali
                Grafico.AddPointToSeries(0, valx(i), vals(i))
                DGVXYgrafico.Rows.Add()
                DGVXYgrafico("Ascissa", i).Value = valx(i)
                DGVXYgrafico("Val1", i).Value = vals(i)
                DGVXYgrafico("NomeSez", i).Value = vstr(i)
            Next
        End With
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Height structural steel
    ''' </summary>
    Private Sub HeightStructuralSteel()
        With CType(MdiParent, FormPrincipale)
            Grafico.Titolo = My.Resources.FormGrafici_Msg77
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg78
            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = False
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            ' This chart has no section names, so the name column is hidden. The grid lists only
            ' the SectionHeights points.
            DGVXYgrafico.Columns("NomeSez").Visible = False
            DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg78

            ' count is the index of the next series: 0 when SectionHeights is empty, and 1 after
            ' that curve is drawn. This way the per-section series gets the right index either
            ' way.
            Dim count As Integer = 0
            If (.SectionHeights.Count > 0) Then
                Grafico.CreateSeries()
                Grafico.AddStringLegend(count, My.Resources.FormGrafici_Msg79, Color(0))
                For i As Integer = 0 To .SectionHeights.Count - 1
                    ' Heights are negated so the steel depth plots below the x axis, while the
                    ' grid shows the positive value.
                    Grafico.AddPointToSeries(count, .SectionHeights(i).X, -.SectionHeights(i).h)
                    DGVXYgrafico.Rows.Add()
                    DGVXYgrafico("Ascissa", i).Value = .SectionHeights(i).X
                    DGVXYgrafico("Val1", i).Value = .SectionHeights(i).h
                Next
                count += 1
            End If

            Grafico.CreateSeries()
            Grafico.AddStringLegend(count, My.Resources.FormGrafici_Msg80, Color(1))
            For i As Integer = 0 To .SezioneF3b.Count - 1
                ' Each section is plotted at -hmet. IsGrafDiscreto and lrett are set inside the
                ' loop, to the same values on every pass.
                Grafico.AddPointToSeries(count, .SezioneF3b(i).X, -.SezioneF3b(i).hmet)
                Grafico.Datasets(count).IsGrafDiscreto = True
                Grafico.lrett = 4
            Next
            ' An extra point at (0, 0) is added after the sections, so this series contains the
            ' origin even when there are no sections.
            Grafico.AddPointToSeries(count, 0, 0)

            Grafico.Redraw()
        End With
    End Sub

    ''' <summary>
    ''' Width concrete slab
    ''' </summary>
    Private Sub LarghCollSoletta()
        With CType(MdiParent, FormPrincipale)
            Grafico.Titolo = My.Resources.FormGrafici_Msg58
            Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
            Grafico.TitAsseY = My.Resources.FormGrafici_Msg59
            DGVXYgrafico.Rows.Clear()
            DGVXYgrafico.Columns("Val1").Visible = True
            DGVXYgrafico.Columns("Val2").Visible = False
            DGVXYgrafico.Columns("Val3").Visible = False
            DGVXYgrafico.Columns("Val4").Visible = False
            DGVXYgrafico.Columns("NomeSez").Visible = False
            DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg59

            Dim count As Integer = 0
            ' This follows the same layout as the steel height chart: an optional beff curve
            ' first, then the discrete per-section bcls values on the next series index.
            If (.SezCarattBeff.Count > 0) Then
                Grafico.CreateSeries()
                Grafico.AddStringLegend(count, My.Resources.FormGrafici_Msg59, Color(0))
                For i As Integer = 0 To .SezCarattBeff.Count - 1
                    ' Widths are plotted as positive values, unlike the negated heights, and no
                    ' (0, 0) point is added.
                    Grafico.AddPointToSeries(count, .SezCarattBeff(i).X, .SezCarattBeff(i).beff)
                    DGVXYgrafico.Rows.Add()
                    DGVXYgrafico("Ascissa", i).Value = .SezCarattBeff(i).X
                    DGVXYgrafico("Val1", i).Value = .SezCarattBeff(i).beff
                Next
                count += 1
            End If

            Grafico.CreateSeries()
            Grafico.AddStringLegend(count, My.Resources.FormGrafici_Msg60, Color(1))
            For i As Integer = 0 To .SezioneF3b.Count - 1
                ' The per-section series is marked discrete with lrett 4 inside the loop, as in
                ' the height chart. These points do not go into the grid.
                Grafico.AddPointToSeries(count, .SezioneF3b(i).X, .SezioneF3b(i).bcls)
                Grafico.Datasets(count).IsGrafDiscreto = True
                Grafico.lrett = 4
            Next

            Grafico.Redraw()
        End With
    End Sub
#End Region

    Private Sub CmdUnzoom_Click(sender As Object, e As EventArgs) Handles CmdUnzoom.Click
        ' Unzoom only redraws the chart from the series already loaded. Nothing is recomputed from
        ' the sections.
        Grafico.Redraw()
    End Sub

    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        ' This uses the same helper as Ctrl+C in the grid, so copying from the menu and from the
        ' keyboard gives the same output.
        Funzioni.CopyDatagridView(Me.DGVXYgrafico)
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVXYgrafico.KeyDown
        ' Verify that the pressed key was Control+C
        If e.Control Then
            ' Only Ctrl+C is handled. Other Ctrl combinations fall through with Handled left false
            ' and keep their default behaviour.
            Select Case e.KeyCode
                Case Keys.C
                    ' Copy.
                    Funzioni.CopyDatagridView(CType(sender, DataGridView))
                    ' Mark the event as handled, so the control's native Copy logic is suppressed.
                    e.Handled = True
            End Select
        End If
    End Sub

End Class
