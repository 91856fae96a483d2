' Plots one diagram per routine along the girder axis: for each section of the main MDI form it
' takes a single value, or a few, and shows them in both the chart Grafico and the grid
' DGVXYgrafico. Each routine reads the section list, reducing the four verification combinations
' VerComb(0..3) to a maximum where needed, and stores one value and one name per abscissa X in
' parallel arrays. It then reorders values and names by X through BubbleSort and BubbleSortString,
' sets titles and visible grid columns, creates series and legends, and adds chart points and grid
' rows in the same index order. Each routine ends with Grafico.Redraw. Grid rows are always
' cleared before rows are added, so row index i matches array index i.
Imports System.Math
Imports QuadeTro
Imports Lorvilor.Utils.RTF

Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the weight diagram along the girder and integrates it into a total mass shown in
    ''' LblWtot.
    ''' </summary>
    Private Sub GirderWeight()
        Dim Fm As FormPrincipale = MdiParent
        ' The arrays are sized from SezioneF3b.Count but filled from SezioneF1 by the same index,
        ' so SezioneF1 must hold at least that many entries.
        Dim LabReference(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray2(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray4(Fm.SezioneF3b.Count - 1) As Double
        Dim i As Integer

        For i = 0 To Fm.SezioneF3b.Count - 1
            Dim tmpX As CSezioneFase = Fm.SezioneF1(i)
            ' Asl is counted once for each of h1 and h2 that is positive, so it adds zero, one or
            ' two times Asl.
            Dim StudWeigth As Double = tmpX.Asl * (IIf(tmpX.h1 > 0, 1, 0) + IIf(tmpX.h2 > 0, 1, 0))
            Dim LongRebar As Double = tmpX.TopFlangeSX.AslTot + tmpX.TopFlangeDX.AslTot +
                                      tmpX.BottomFlangeSX.AslTot + tmpX.BottomFlangeDX.AslTot

            ' Steel area, stud term and longitudinal rebar are summed, divided by 1,000,000 and
            ' multiplied by 7850. For example, a total of 20000 gives 0.02 * 7850 = 157.
            tmpArray2(i) = ((tmpX.Area + StudWeigth + LongRebar) / 1000000) * 7850
            tmpArray4(i) = tmpX.X
            ' The X values are kept in two arrays because each sort gets its own key array. Values
            ' and names are each ordered against an unsorted copy of the abscissas.
            LabReference(i) = tmpX.X
            tmpArray3(i) = tmpX.Nome
            tmpX = Nothing
        Next

        ' Weights are reordered with tmpArray4 as key, names with LabReference. Both keys hold the
        ' same X values, so the i-th weight and i-th name refer to the same section afterwards.
        BubbleSort(tmpArray4, tmpArray2)
        BubbleSortString(LabReference, tmpArray3)

        Grafico.Titolo = My.Resources.FormGrafici_Msg73 'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg74 'TitAssY
        'Attivo le colonne necessarie
        DGVXYgrafico.Rows.Clear()
        ' Only Val1 and NomeSez are shown; Val2 to Val4 are hidden, because this diagram has a
        ' single curve.
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg75 'Val1

        'Imposto le label delle curve.
        Grafico.CreateSeries()
        ' Series 0 must exist, through CreateSeries, before its legend and points are set.
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg75, Color(0)) 'Val1


        'Riempio i dati sulle sole ordinate
        Dim Wtot As Double = 0
        For i = 0 To Fm.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, tmpArray4(i), tmpArray2(i))
            'Aggiungo i punti al datagrid
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = tmpArray4(i)
            DGVXYgrafico.Item("Val1", i).Value = tmpArray2(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray3(i)
            ' Trapezoidal integration over consecutive abscissas, which relies on the sorted X
            ' order. For example, with X 0 and 10 and weights 150 and 170, the step adds 10 * (150
            ' + 170) / 2 = 1600. The total is rounded to whole units for LblWtot.
            If i > 0 Then Wtot += ((tmpArray4(i) - tmpArray4(i - 1)) * (tmpArray2(i) + tmpArray2(i - 1))) / 2
        Next

        'Stampo la massa totale
        LblWtot.Text = My.Resources.FormGrafici_Msg76 & " " & Math.Round(Wtot, 0)

        Fm = Nothing
        ' Redraw comes after all points are added so the chart shows the complete series.
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' For every section, plots the largest utilisation ratio among the four combinations. Classe
    ''' below 3 uses bending and axial ratios; other classes use eta1. The shear interaction check
    ''' is added when flagged.
    ''' </summary>
    Private Sub SLUcuFlex_Ass()
        Dim Fm As FormPrincipale = MdiParent
        Dim LabReference(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray1(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray2(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray4(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray5(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(Fm.SezioneF3b.Count - 1) As Double

        Dim tmpMax As Double
        Dim i, j As Integer

        For i = 0 To Fm.SezioneF3b.Count - 1
            ' Seeding with -1 makes any ratio of -1 or more replace it. If every combination gives
            ' less, the section is plotted at -1.
            tmpMax = -1
            For j = 0 To 3
                ' For Classe 1 and 2, the check compares MEdtot with Mpl and MplN0, both divided
                ' by 1000 before use. For example, MEdtot 500 with Mpl 1,000,000 gives 500 / 1000
                ' = 0.5.
                If Fm.SezioneF3b(i).VerComb(j).Classe < 3 Then
                    tmpArray2(i) = Fm.SezioneF3b(i).VerComb(j).MEdtot / (Fm.SezioneF3b(i).VerComb(j).Mpl / 1000)
                    'Nt
                    If Fm.SezioneF3b(i).VerComb(j).NEdtot <= 0 Then
                        ' Non-positive axial force is divided by Nplneg and positive force by
                        ' Nplpos, so each sign is measured against its own resistance.
                        tmpArray3(i) = (Fm.SezioneF3b(i).VerComb(j).NEdtot / Fm.SezioneF3b(i).Nplneg)
                    Else
                        tmpArray3(i) = (Fm.SezioneF3b(i).VerComb(j).NEdtot / Fm.SezioneF3b(i).Nplpos)
                    End If
                    'Nc
                    tmpArray4(i) = Fm.SezioneF3b(i).VerComb(j).MEdtot / (Fm.SezioneF3b(i).VerComb(j).MplN0 / 1000)
                    ' When shear-bending interaction applies, chkInteractVM joins the candidates.
                    ' A governing shear interaction can then exceed the pure bending and axial
                    ' ratios.
                    If Fm.SezioneF3b(i).VerComb(j).IsShearBendInteraction Then
                        tmpArray1(i) = Max({tmpArray2(i), tmpArray3(i), tmpArray4(i), Fm.SezioneF3b(i).VerComb(j).chkInteractVM})
                    Else
                        tmpArray1(i) = Max({tmpArray2(i), tmpArray3(i), tmpArray4(i)})
                    End If
                Else
                    ' Classe 3 and above take eta1 directly instead of the three plastic ratios,
                    ' still combined with chkInteractVM when interaction applies.
                    If Fm.SezioneF3b(i).VerComb(j).IsShearBendInteraction Then
                        tmpArray1(i) = Max({Fm.SezioneF3b(i).VerComb(j).eta1, Fm.SezioneF3b(i).VerComb(j).chkInteractVM})
                    Else
                        tmpArray1(i) = Fm.SezioneF3b(i).VerComb(j).eta1
                    End If
                End If
                If tmpArray1(i) > tmpMax Then
                    tmpMax = tmpArray1(i)
                End If
            Next
            ' tmpArray1(i) is overwritten on every combination. Only the maximum found over j =
            ' 0..3 is kept.
            tmpArray1(i) = tmpMax
            LabReference(i) = Fm.SezioneF3b(i).X
            tmpArray6(i) = Fm.SezioneF3b(i).X
            tmpArray5(i) = Fm.SezioneF3b(i).Nome
        Next
        ' Ratios are ordered by LabReference and names by tmpArray6, two copies of the same X
        ' values.
        BubbleSort(LabReference, tmpArray1)
        BubbleSortString(tmpArray6, tmpArray5)

        Grafico.Titolo = My.Resources.FormGrafici_Msg0  'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg4 'TitAssY
        'Attivo le colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg5 'Val1

        'Imposto le label delle curve.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg5, Color(0)) 'Val1

        'Riempio i dati sulle sole ordinate
        For i = 0 To Fm.SezioneF3b.Count - 1
            ' The same LabReference value is used as chart abscissa and as grid Ascissa, so chart
            ' and grid rows correspond.
            Grafico.AddPointToSeries(0, LabReference(i), tmpArray1(i))
            'Aggiungo i punti al datagrid
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = LabReference(i)
            DGVXYgrafico.Item("Val1", i).Value = tmpArray1(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray5(i)
        Next

        Fm = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Plots, for every section, the largest eta1 of the four combinations. It adds a horizontal
    ''' reference line at 1 across the whole girder length.
    ''' </summary>
    Private Sub SLUcuFlex_El()
        Dim Fm As FormPrincipale = MdiParent
        Dim LabReference(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray1(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(Fm.SezioneF3b.Count - 1) As Double

        Dim tmpMax As Double
        Dim i, j As Integer
        Dim xmin, xmax As Double

        For i = 0 To Fm.SezioneF3b.Count - 1
            tmpMax = -1
            For j = 0 To 3
                ' Only eta1 is read here. There is no class test and no shear interaction, unlike
                ' SLUcuFlex_Ass.
                tmpArray1(i) = Fm.SezioneF3b(i).VerComb(j).eta1
                If tmpArray1(i) > tmpMax Then
                    tmpMax = tmpArray1(i)
                End If
            Next
            tmpArray1(i) = tmpMax
            LabReference(i) = Fm.SezioneF3b(i).X
            tmpArray6(i) = Fm.SezioneF3b(i).X
            tmpArray3(i) = Fm.SezioneF3b(i).Nome
        Next
        BubbleSort(LabReference, tmpArray1)
        BubbleSortString(tmpArray6, tmpArray3)

        Grafico.Titolo = My.Resources.FormGrafici_Msg1  'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg4 'TitAssY
        'Attivo le colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg6 'Val1

        'Imposto le label delle curve.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg6, Color(0)) 'Val1

        'Riempio i dati sulle sole ordinate
        For i = 0 To Fm.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, LabReference(i), tmpArray1(i))
            'Aggiungo i punti al datagrid
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = LabReference(i)
            DGVXYgrafico.Item("Val1", i).Value = tmpArray1(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray3(i)
        Next

        ' The range scan starts from LabReference(0), so at least one section is required. It
        ' finds xmin and xmax explicitly rather than taking the first and last entries.
        xmax = LabReference(0)
        xmin = LabReference(0)

        For i = 1 To UBound(LabReference)
            If LabReference(i) > xmax Then
                xmax = LabReference(i)
            End If
            If LabReference(i) < xmin Then
                xmin = LabReference(i)
            End If
        Next

        ' A second series holds just two points, (xmin, 1) and (xmax, 1), drawing the limit line
        ' at ordinate 1 from the first to the last section.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(1, My.Resources.FormGrafici_Msg12, Color(1)) 'Elastic limit
        Grafico.AddPointToSeries(1, xmin, 1)
        Grafico.AddPointToSeries(1, xmax, 1)

        Fm = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Plots, for every section, the largest of the three plastic ratios over the four
    ''' combinations. All sections are treated this way regardless of Classe, and no shear
    ''' interaction is included.
    ''' </summary>
    Private Sub SLUcuFlex_Pl()
        Dim Fm As FormPrincipale = MdiParent
        Dim LabReference(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray1(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray2(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray4(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray5(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(Fm.SezioneF3b.Count - 1) As Double

        Dim tmpMax As Double
        Dim i, j As Integer
        For i = 0 To Fm.SezioneF3b.Count - 1
            tmpMax = -1
            For j = 0 To 3
                'M
                tmpArray2(i) = Fm.SezioneF3b(i).VerComb(j).MEdtot / (Fm.SezioneF3b(i).VerComb(j).Mpl / 1000)
                'Nt
                If Fm.SezioneF3b(i).VerComb(j).NEdtot <= 0 Then
                    ' Same sign rule as in SLUcuFlex_Ass: non-positive NEdtot against Nplneg,
                    ' positive against Nplpos.
                    tmpArray3(i) = (Fm.SezioneF3b(i).VerComb(j).NEdtot / Fm.SezioneF3b(i).Nplneg)
                Else
                    tmpArray3(i) = (Fm.SezioneF3b(i).VerComb(j).NEdtot / Fm.SezioneF3b(i).Nplpos)
                End If
                'Nc
                tmpArray4(i) = Fm.SezioneF3b(i).VerComb(j).MEdtot / (Fm.SezioneF3b(i).VerComb(j).MplN0 / 1000)
                ' The three ratios of the current combination are grouped so their Max can be
                ' compared with the running maximum tmpMax.
                Dim tmpArray7() As Double = {tmpArray2(i), tmpArray3(i), tmpArray4(i)}
                If Max(tmpArray7) > tmpMax Then
                    tmpMax = Max(tmpArray7)
                End If
            Next
            ' Only the maximum over the four combinations is stored. tmpArray2 to tmpArray4 keep
            ' just the last combination's ratios and are not plotted.
            tmpArray1(i) = tmpMax
            LabReference(i) = Fm.SezioneF3b(i).X
            tmpArray6(i) = Fm.SezioneF3b(i).X
            tmpArray5(i) = Fm.SezioneF3b(i).Nome
        Next
        BubbleSort(LabReference, tmpArray1)
        BubbleSortString(tmpArray6, tmpArray5)

        Grafico.Titolo = My.Resources.FormGrafici_Msg2  'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg4 'TitAssY
        'Attivo le colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg7 'Val1

        'Imposto le label delle curve.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg7, Color(0)) 'Val1

        'Riempio i dati sulle sole ordinate
        For i = 0 To Fm.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, LabReference(i), tmpArray1(i))
            'Aggiungo i punti al datagrid
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = LabReference(i)
            DGVXYgrafico.Item("Val1", i).Value = tmpArray1(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray5(i)
        Next

        Fm = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Plots, for every section, the largest eta3 of the four combinations, using the same sort,
    ''' grid and chart steps as the other single-curve diagrams.
    ''' </summary>
    Private Sub SLUcuShear()
        Dim Fm As FormPrincipale = MdiParent
        Dim LabReference(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray1(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(Fm.SezioneF3b.Count - 1) As Double

        Dim tmpMax As Double
        Dim i, j As Integer

        For i = 0 To Fm.SezioneF3b.Count - 1
            tmpMax = -1
            For j = 0 To 3
                ' tmpArray1(i) serves as scratch for each combination. It is replaced by tmpMax
                ' once the four values are compared.
                tmpArray1(i) = Fm.SezioneF3b(i).VerComb(j).eta3
                If tmpArray1(i) > tmpMax Then
                    tmpMax = tmpArray1(i)
                End If
            Next
            tmpArray1(i) = tmpMax
            LabReference(i) = Fm.SezioneF3b(i).X
            tmpArray6(i) = Fm.SezioneF3b(i).X
            tmpArray3(i) = Fm.SezioneF3b(i).Nome
        Next

        BubbleSort(LabReference, tmpArray1)
        BubbleSortString(tmpArray6, tmpArray3)

        Grafico.Titolo = My.Resources.FormGrafici_Msg8 'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg4 'TitAssY
        'Attivo le colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg9 'Val1

        'Imposto le label delle curve.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg9, Color(0)) 'Val1

        'Riempio i dati sulle sole ordinate
        For i = 0 To Fm.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, LabReference(i), tmpArray1(i))
            'Aggiungo i punti al datagrid
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = LabReference(i)
            DGVXYgrafico.Item("Val1", i).Value = tmpArray1(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray3(i)
        Next

        Fm = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Plots the connector usage ratio only for sections with NPioliMetro greater than zero. Arrays
    ''' are compacted with counter n, which starts at zero by default.
    ''' </summary>
    Private Sub SLUcuStuds()
        Dim fm As FormPrincipale = MdiParent
        Dim LabReference(fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray1(fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(fm.SezioneF3b.Count - 1) As Double

        Dim tmpMax As Double
        Dim i, j, n As Integer

        For i = 0 To fm.SezioneF3b.Count - 1
            'Calcolo solo se sono presenti connettori
            If fm.SezioneF3b(i).NPioliMetro > 0 Then
                ' The -1 seed is always exceeded, because the ratios below are absolute values.
                tmpMax = -1
                ' Connector resistance per length is 1.1 * PRd * NPioliMetro / 1000. For example,
                ' PRd 80000 and 10 connectors give 1.1 * 80000 * 10 / 1000 = 880.
                Dim prd As Double = 1.1 * fm.SezioneF3b(i).PRd * fm.SezioneF3b(i).NPioliMetro / 1000
                For j = 0 To 3
                    ' The sign of vLEdTot4 is dropped, so -440 against 880 plots as 0.5.
                    Dim tmp As Double = Abs(fm.SezioneF3b(i).VerComb(j).vLEdTot4 / prd)
                    tmpArray1(i) = tmp
                    If tmpArray1(i) > tmpMax Then
                        tmpMax = tmpArray1(i)
                    End If
                Next
                ' Writes at index n, not i, so sections without connectors leave no gaps. The
                ' first n entries hold only the qualifying sections, in their original order.
                tmpArray1(n) = tmpMax
                LabReference(n) = fm.SezioneF3b(i).X
                tmpArray6(n) = fm.SezioneF3b(i).X
                tmpArray3(n) = fm.SezioneF3b(i).Nome
                n += 1
            End If
        Next
        ' Arrays are trimmed to the n filled entries before sorting. If no section has connectors,
        ' n - 1 is -1 and the arrays become empty, so nothing is plotted.
        ReDim Preserve LabReference(n - 1)
        ReDim Preserve tmpArray1(n - 1)
        ReDim Preserve tmpArray3(n - 1)
        ReDim Preserve tmpArray6(n - 1)
        BubbleSort(LabReference, tmpArray1)
        BubbleSortString(tmpArray6, tmpArray3)

        Grafico.Titolo = My.Resources.FormGrafici_Msg10 'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg4 'TitAssY
        'Attivo le colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").HeaderText = My.Resources.FormGrafici_Msg11 'Val1

        'Imposto le label delle curve.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, My.Resources.FormGrafici_Msg11, Color(0)) 'Val1

        'Riempio i dati sulle sole ordinate
        For i = 0 To n - 1
            ' The loop runs to n - 1 because only qualifying sections are in the arrays and the
            ' grid.
            Grafico.AddPointToSeries(0, LabReference(i), tmpArray1(i))
            'Aggiungo i punti al datagrid
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico.Item("Ascissa", i).Value = LabReference(i)
            DGVXYgrafico.Item("Val1", i).Value = tmpArray1(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray3(i)
        Next

        fm = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Plots bottom-flange stresses for combinations Comb and Comb + 1 as four curves. Two curves
    ''' hold the stress at point 0, and two hold the mean of points 0 and 1.
    ''' </summary>
    Private Sub SLUSigmaIntradosso()

        ' Comb = 0 selects Comb(0) for the Mmax curves and Comb(1) for the Mmin curves.
        Dim Comb As Integer = 0

        Grafico.Titolo = My.Resources.FormGrafici_Msg13 'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg15   'TitAssY
        Dim Fm As FormPrincipale = MdiParent
        'Attivazione delle colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        DGVXYgrafico.Columns("Val3").Visible = True
        DGVXYgrafico.Columns("Val4").Visible = True
        DGVXYgrafico.Columns("Val1").HeaderText = "Sig0,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val2").HeaderText = "Sig0,Mmin (N/mm^2)"
        DGVXYgrafico.Columns("Val3").HeaderText = "Sig01,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val4").HeaderText = "Sig01,Mmin (N/mm^2)"

        'Creazione dell'array di lavoro
        Dim tmpArray1(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray2(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray4(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray5(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(Fm.SezioneF3b.Count - 1) As Double

        Dim tmpSig0(Fm.SezioneF3b.Count - 1) As Double      'sigma0max
        Dim tmpSig1(Fm.SezioneF3b.Count - 1) As Double      'sigma0min
        Dim tmpSig01(Fm.SezioneF3b.Count - 1) As Double     'sigma0+1max
        Dim tmpSig11(Fm.SezioneF3b.Count - 1) As Double     'sigma0+1min
        Dim i As Integer

        ' Four series are created in order so indices 0 to 3 exist before their legends and points
        ' are set.
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.CreateSeries()
        Grafico.CreateSeries()

        Grafico.AddStringLegend(0, "Sig0,Mmax", Color(0))
        Grafico.AddStringLegend(1, "Sig0,Mmin", Color(1))
        Grafico.AddStringLegend(2, "Sig01,Mmax", Color(2))
        Grafico.AddStringLegend(3, "Sig01,Mmin", Color(3))

        'Ciclo di riempimento dati
        For i = 0 To Fm.SezioneF3b.Count - 1
            ' The section class is read from VerComb(0) and VerComb(1) by fixed index, while
            ' stresses use Comb(Comb) and Comb(Comb + 1). Changing Comb therefore does not move
            ' the class test. Classe 4 uses SigmaEffTotF3; other classes use SigmaTotF3.
            If Fm.SezioneF3b(i).VerComb(0).Classe < 4 Then
                tmpSig0(i) = Fm.SezioneF3b(i).Comb(Comb).SigmaTotF3(0)
                ' Sig01 is the mean of points 0 and 1. For example, 100 and 120 give 0.5 * (100 +
                ' 120) = 110.
                tmpSig01(i) = 0.5 * (Fm.SezioneF3b(i).Comb(Comb).SigmaTotF3(0) + Fm.SezioneF3b(i).Comb(Comb).SigmaTotF3(1))
            Else
                tmpSig0(i) = Fm.SezioneF3b(i).Comb(Comb).SigmaEffTotF3(0)
                tmpSig01(i) = 0.5 * (Fm.SezioneF3b(i).Comb(Comb).SigmaEffTotF3(0) + Fm.SezioneF3b(i).Comb(Comb).SigmaEffTotF3(1))
            End If

            If Fm.SezioneF3b(i).VerComb(1).Classe < 4 Then
                tmpSig1(i) = Fm.SezioneF3b(i).Comb(Comb + 1).SigmaTotF3(0)
                tmpSig11(i) = 0.5 * (Fm.SezioneF3b(i).Comb(Comb + 1).SigmaTotF3(0) + Fm.SezioneF3b(i).Comb(Comb + 1).SigmaTotF3(1))
            Else
                tmpSig1(i) = Fm.SezioneF3b(i).Comb(Comb + 1).SigmaEffTotF3(0)
                tmpSig11(i) = 0.5 * (Fm.SezioneF3b(i).Comb(Comb + 1).SigmaEffTotF3(0) + Fm.SezioneF3b(i).Comb(Comb + 1).SigmaEffTotF3(1))
            End If

            ' Each curve gets its own copy of the X values as sort key, because every BubbleSort
            ' call reorders its own pair of arrays.
            tmpArray1(i) = Fm.SezioneF3b(i).X
            tmpArray2(i) = Fm.SezioneF3b(i).X
            tmpArray3(i) = Fm.SezioneF3b(i).X
            tmpArray4(i) = Fm.SezioneF3b(i).X
            tmpArray6(i) = Fm.SezioneF3b(i).X
            tmpArray5(i) = Fm.SezioneF3b(i).Nome
            ' Rows are added here before sorting and filled by index in the second loop. The row
            ' count must equal the section count.
            DGVXYgrafico.Rows.Add()

        Next

        ' Each stress array is ordered by its own X copy. All copies start equal, so index i
        ' refers to the same section in every curve and in the names.
        BubbleSort(tmpArray1, tmpSig0)        'sigma0max
        BubbleSort(tmpArray2, tmpSig1)        'sigma0min
        BubbleSort(tmpArray3, tmpSig01)        'sigma0+1max
        BubbleSort(tmpArray4, tmpSig11)        'sigma0+1min
        BubbleSortString(tmpArray6, tmpArray5)

        ' Every series takes its abscissa from its own sorted copy. Grid column Ascissa uses
        ' tmpArray1 for all four values on a row.
        For i = 0 To Fm.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, tmpArray1(i), tmpSig0(i))
            DGVXYgrafico.Item("Val1", i).Value = tmpSig0(i)
            DGVXYgrafico.Item("Ascissa", i).Value = tmpArray1(i)
            Grafico.AddPointToSeries(1, tmpArray2(i), tmpSig1(i))
            DGVXYgrafico.Item("Val2", i).Value = tmpSig1(i)
            Grafico.AddPointToSeries(2, tmpArray3(i), tmpSig01(i))
            DGVXYgrafico.Item("Val3", i).Value = tmpSig01(i)
            Grafico.AddPointToSeries(3, tmpArray4(i), tmpSig11(i))
            DGVXYgrafico.Item("Val4", i).Value = tmpSig11(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray5(i)
        Next

        Fm = Nothing
        Grafico.Redraw()
    End Sub

    ''' <summary>
    ''' Plots the bottom-flange stress at point 0 for combinations Comb and Comb + 1 as two curves,
    ''' without the averaged curves of SLUSigmaIntradosso.
    ''' </summary>
    Private Sub SLESigmaIntradosso()

        ' Comb = 4 reads Comb(4) for the Mmax curve and Comb(5) for the Mmin curve.
        Dim Comb As Integer = 4

        Grafico.Titolo = My.Resources.FormGrafici_Msg66 'TitoloGraf
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3 'TitAssX
        Grafico.TitAsseY = My.Resources.FormGrafici_Msg15   'TitAssY
        Dim Fm As FormPrincipale = MdiParent
        'Attivazione delle colonne necessarie
        DGVXYgrafico.Rows.Clear()
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61  'NomeSez
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = True
        ' Val3 and Val4 are hidden because only two curves are plotted.
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("Val1").HeaderText = "Sig0,Mmax (N/mm^2)"
        DGVXYgrafico.Columns("Val2").HeaderText = "Sig0,Mmin (N/mm^2)"

        'Creazione dell'array di lavoro
        Dim LabReference(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray1(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpArray3(Fm.SezioneF3b.Count - 1) As String
        Dim tmpArray6(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpSig0(Fm.SezioneF3b.Count - 1) As Double
        Dim tmpSig1(Fm.SezioneF3b.Count - 1) As Double
        Dim i As Integer

        Grafico.CreateSeries()
        Grafico.CreateSeries()

        Grafico.AddStringLegend(0, "Sig0,Mmax", Color(0))
        Grafico.AddStringLegend(1, "Sig0,Mmin", Color(1))

        'Ciclo di riempimento dati
        For i = 0 To Fm.SezioneF3b.Count - 1
            ' Always reads SigmaTotF3. No section-class test chooses SigmaEffTotF3 here.
            tmpSig0(i) = Fm.SezioneF3b(i).Comb(Comb).SigmaTotF3(0)
            tmpSig1(i) = Fm.SezioneF3b(i).Comb(Comb + 1).SigmaTotF3(0)
            LabReference(i) = Fm.SezioneF3b(i).X
            tmpArray1(i) = Fm.SezioneF3b(i).X
            tmpArray6(i) = Fm.SezioneF3b(i).X
            tmpArray3(i) = Fm.SezioneF3b(i).Nome
            ' One grid row is added per section before sorting. The rows are filled by index in
            ' the loop after the sorts.
            DGVXYgrafico.Rows.Add()
        Next

        ' LabReference and tmpArray1 start with the same X values, so after sorting the Mmax and
        ' Mmin values for a row belong to the same section.
        BubbleSort(LabReference, tmpSig0)        'sigma0max
        BubbleSort(tmpArray1, tmpSig1)        'sigma0min
        BubbleSortString(tmpArray6, tmpArray3)

        For i = 0 To Fm.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, LabReference(i), tmpSig0(i))
            DGVXYgrafico.Item("Val1", i).Value = tmpSig0(i)
            DGVXYgrafico.Item("Ascissa", i).Value = LabReference(i)
            Grafico.AddPointToSeries(1, tmpArray1(i), tmpSig1(i))
            DGVXYgrafico.Item("Val2", i).Value = tmpSig1(i)
            DGVXYgrafico.Item("NomeSez", i).Value = tmpArray3(i)
        Next

        Fm = Nothing
        Grafico.Redraw()
    End Sub

End Class
