Imports Lorvilor.LRFD
Imports System.Math
Imports System.Linq
Imports System.Drawing.Printing

Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the chart and the table with one force component along all deck sections. idEnv picks
    ''' the limit-state envelope (0 SLU max, 1 SLSc, 2 SLSf, 3 SLF). idFase picks the phase (0 F1, 1
    ''' F2a, 2 F2b, 3 F2c, 4 F3a, 5 F3b). idSollRif picks the governing record (0 Mmax, 1 Mmin, 2
    ''' Vmax, 3 Vmin). idSollPlot picks the plotted component (0 N, 1 M, 2 V, 3 T). The sections
    ''' always come from SezioneF3b, whatever the phase. Each call clears and rebuilds both the
    ''' chart series and the table.
    ''' </summary>
    Private Sub Sollecitazioni(ByVal idEnv As Integer, _
     ByVal idFase As Integer, _
      ByVal idSollRif As Integer, _
       ByVal idSollPlot As Integer)


        ' These label settings apply only to the Y axis of the chart. They do not affect the
        ' table, which formats its values separately.
        Grafico.NumDecimaliLabely = 2
        ' Both Y label settings are assigned on every call, so a label format left on Grafico by
        ' an earlier plot never carries over into this one. They are set before the parent form is
        ' fetched, so they are already applied even if the conversion on the next statement fails.
        Grafico.IsEngFmtLabely = True

        ' The section list and all the result arrays are read through the MDI parent. This form
        ' must be shown as an MDI child of a FormPrincipale. Otherwise frm is Nothing, and the
        ' first use of frm.SezioneF3b throws.
        Dim frm As FormPrincipale
        ' The assignment implicitly converts the parent Form to FormPrincipale. If the parent is
        ' some other Form type, that conversion throws here, before the title, the axes or the
        ' grid are touched. Every array read below is reached through this one reference, so a
        ' single call never mixes data from two different parents.
        frm = Me.MdiParent
        ' The title is built from the same idEnv, idFase and idSollRif that choose the data branch
        ' below. A new case added to the Select blocks needs a matching entry in MsgEnvelope,
        ' MsgFase and MsgSollRif, so the title still names what is plotted.
        Grafico.Titolo = My.Resources.FormGrafici_Msg57 & ": " & MsgEnvelope(idEnv) & ". " & MsgFase(idFase) & ". " & MsgSollRif(idSollRif)
        ' The X axis title does not depend on any of the four ids. This matches the data, because
        ' the abscissa always comes from SezioneF3b(K).X. Only the Y side of the chart changes
        ' between envelopes, phases, record kinds and components.
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        ' The Y axis title and the table's value header (set below) both come from
        ' MsgSollPlot(idSollPlot), so the chart and the table name the same component.
        Grafico.TitAsseY = MsgSollPlot(idSollPlot)

        ' The rows are cleared before any are added. The loop below writes with Item(column, K),
        ' which assumes the row just added has index K. Leftover rows from an earlier call would
        ' shift every value down.
        DGVXYgrafico.Rows.Clear()
        ' This plot fills only Val1. Val2 to Val4 get no values here, so they are hidden rather
        ' than left as empty columns.
        DGVXYgrafico.Columns("Val1").Visible = True
        ' Val1 is made visible explicitly instead of being assumed visible. The value column
        ' therefore appears even if the grid was last left with it hidden.
        DGVXYgrafico.Columns("Val2").Visible = False
        ' Hiding changes only what is displayed. The rows were already cleared and no Val2 cell is
        ' written below, so this column holds nothing from this call in any case.
        DGVXYgrafico.Columns("Val3").Visible = False
        ' All four Val columns get an explicit Visible value on each call. The column layout shown
        ' therefore depends on this method alone, and not on which plots were drawn before it.
        DGVXYgrafico.Columns("Val4").Visible = False

        ' The section name column is shown so that each row can be matched to a named section, not
        ' just to its abscissa.
        DGVXYgrafico.Columns("NomeSez").Visible = True
        ' The header of the name column comes from a fixed resource string, unlike the value
        ' header on the next line, which changes with idSollPlot. Only the Val1 header has to
        ' follow a change of plotted component.
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
        ' MsgSollPlot(idSollPlot) is also passed to AddStringLegend further down. This header, the
        ' Y axis title and the legend entry therefore always carry the same text, and any change
        ' to what MsgSollPlot returns for an id shows up in all three at once.
        DGVXYgrafico.Columns("Val1").HeaderText = MsgSollPlot(idSollPlot)

        ' Every result array is indexed by K from 0 to SezioneF3b.Count - 1, in every phase, F1
        ' included. Each array read below must have at least that many entries. Entry K must
        ' describe the same section as SezioneF3b(K), or the wrong value is plotted at a position.
        ' With zero sections, Dim X(-1) gives empty arrays, the loop does not run, and the chart
        ' and table come out empty.
        Dim X(frm.SezioneF3b.Count - 1) As Double
        ' Y starts with every element at 0.0, the Double default, and nothing else resets it. A
        ' branch that assigns nothing leaves exactly that 0.0, which is then sorted, plotted and
        ' written to the table like any real value.
        Dim Y(frm.SezioneF3b.Count - 1) As Double
        ' NomeSez holds one name per section, in the same order as X before sorting. It is
        ' reordered later, so that each name stays on its section's row.
        Dim NomeSez(frm.SezioneF3b.Count - 1) As String

        ' XX is a second copy of the positions, used only as the sort key for NomeSez in
        ' BubbleSortString. X already serves as the key for Y, so the names need a key of their
        ' own.
        Dim XX(frm.SezioneF3b.Count - 1) As Double

        ' The Select chain is evaluated for every K, but the ids do not change inside the loop. So
        ' every section takes the same branch, and only the index into the chosen array varies.
        For K As Integer = 0 To frm.SezioneF3b.Count - 1
            ' X(K), Y(K) and NomeSez(K) are all filled from the same index K in one pass. Before
            ' sorting they share one index per section: for K = 2, all three describe
            ' SezioneF3b(2).
            X(K) = frm.SezioneF3b(K).X
            ' XX receives the same number as X(K) but lives in its own array, allocated by its own
            ' Dim. After BubbleSort(X, Y) has rearranged X, XX still holds the order in which
            ' NomeSez was filled. That unsorted order is the key BubbleSortString needs to move
            ' each name to the right place.
            XX(K) = frm.SezioneF3b(K).X
            ' The name is read whatever the ids are, so the name column is filled even when no
            ' branch matches and Y(K) stays 0. If any array read further down in this loop is too
            ' short, the exception leaves the method before CreateSeries, AddPointToSeries or
            ' Redraw run. The grid is then left with no rows but with its new headers, and Grafico
            ' keeps its new titles.
            NomeSez(K) = frm.SezioneF3b(K).Nome

            ' An id outside its cases matches no branch, so Y(K) keeps its default of 0. The
            ' section is then plotted and listed as zero rather than raising an error. This
            ' applies at every level: idEnv 0 to 3, idFase 0 to 5, idSollRif 0 to 3, idSollPlot 0
            ' to 3.
            Select Case idEnv

                ' Each envelope reads its own family of arrays by prefix: SLUf_ here, then SLSc_,
                ' SLSf_ and SLF_ in the cases that follow.
                Case 0 'SLU max
                    ' idFase picks the phase suffix of the array name: F1, F2a, F2b, F2c, F3a or
                    ' F3b. The same six cases repeat under each envelope.
                    Select Case idFase

                        ' For idEnv = 0 and idFase = 0, the only candidates are
                        ' SLUf_InpSollF1_Mmax, _Mmin, _Vmax and _Vmin. Of the 96 record arrays
                        ' named in this method, exactly one is indexed for any valid set of ids.
                        ' The other 95 have no effect on the plot and are never indexed, so their
                        ' lengths do not matter for this call.
                        Case 0 'F1
                            ' idSollRif picks which of the four stored records per section is
                            ' read: Mmax, Mmin, Vmax or Vmin. The same four-way split repeats
                            ' under every envelope and phase.
                            Select Case idSollRif

                                ' Choosing idSollRif = 0 means that only SLUf_InpSollF1_Mmax must
                                ' reach index SezioneF3b.Count - 1 on this call. If it is one
                                ' entry short, the last K raises an index error and the method
                                ' stops inside the loop.
                                Case 0 'Mmax
                                    ' idSollPlot only picks a field (N, M, V or T) of the record
                                    ' chosen by idSollRif. For example, idSollRif = 0 with
                                    ' idSollPlot = 0 plots the N stored with the Mmax record at
                                    ' each section. That is not an envelope of N itself.
                                    Select Case idSollPlot
                                        Case 0 'N
                                            ' Worked case: with idEnv = 0, idFase = 0, idSollRif =
                                            ' 0, idSollPlot = 0 and three sections, this line runs
                                            ' for K = 0, 1 and 2. Y becomes the N of
                                            ' SLUf_InpSollF1_Mmax(0), (1) and (2), still in
                                            ' section list order until the sort.
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmax(K).N
                                        Case 1 'M
                                            ' idSollRif = 0 with idSollPlot = 1 is the pairing
                                            ' where the plotted field is the one the record kind
                                            ' is named after. The other three fields of this
                                            ' record are the values stored alongside it in the
                                            ' same entry.
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmax(K).T
                                    End Select

                                ' Only the record array changes from the case above, to
                                ' SLUf_InpSollF1_Mmin. idSollPlot 0 to 3 still maps to N, M, V and
                                ' T in that order, and every branch of the method uses the same
                                ' mapping. A change to the mapping must therefore be made in all
                                ' 96 idSollPlot blocks.
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Mmin(K).T
                                    End Select

                                ' With idSollRif = 2 and idSollPlot = 1, the chart shows the M
                                ' held in the Vmax record at each section. The result is a line of
                                ' moments, but it is not a moment envelope.
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmax(K).T
                                    End Select
                                ' An idSollRif past 3 reads no array at all, so it can never raise
                                ' an index error here, even when the arrays are short. Such a call
                                ' shows up only as a flat zero curve, with a title still built
                                ' from MsgSollRif of the same id.
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmin(K).V
                                        Case 3 'T
                                            ' Each assignment replaces Y(K) outright. The Select
                                            ' branches exclude one another, so at most one
                                            ' assignment runs per K and no earlier value needs
                                            ' clearing.
                                            Y(K) = frm.frmSollec.SLUf_InpSollF1_Vmin(K).T
                                    End Select
                            End Select

                        ' idFase = 1 switches to the F2a arrays. Example: idEnv = 0, idSollRif = 1
                        ' and idSollPlot = 3 set every Y(K) to SLUf_InpSollF2a_Mmin(K).T.
                        Case 1 'F2a
                            ' Each phase block indexes only the array chosen here. A short
                            ' SLUf_InpSollF2a_Vmin, for instance, would raise an error only when
                            ' idSollRif = 3 is asked for, and the other three F2a choices would
                            ' still plot normally.
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Mmin(K).T
                                    End Select
                                ' Switching idSollRif between 2 and 3 changes only the array read,
                                ' SLUf_InpSollF2a_Vmax against _Vmin. X and NomeSez are the same
                                ' in both cases, so two such plots share their abscissas and their
                                ' row names.
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2a_Vmin(K).T
                                    End Select
                            End Select

                        ' idFase = 2 reads the F2b family. For idSollRif = 2 and idSollPlot = 2,
                        ' the value copied is SLUf_InpSollF2b_Vmax(K).V, the V field of the Vmax
                        ' record.
                        Case 2 'F2b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Mmin(K).T
                                    End Select
                                ' Under F2b, idSollRif = 2 moves from the _Mmax and _Mmin arrays
                                ' to SLUf_InpSollF2b_Vmax. The title still uses MsgSollRif(2), so
                                ' the label and the array read stay matched only because both come
                                ' from the same id.
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmax(K).T
                                    End Select
                                ' The four record kinds are never combined: a Vmin plot takes
                                ' nothing from the Vmax array. At each section, only the record
                                ' matching idSollRif contributes to the curve.
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2b_Vmin(K).T
                                    End Select
                            End Select

                        ' idFase = 3 reads the F2c arrays. For example, idSollRif = 0 and
                        ' idSollPlot = 2 give Y(K) = SLUf_InpSollF2c_Mmax(K).V, the V stored in
                        ' the Mmax record.
                        Case 3 'F2c
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Mmin(K).T
                                    End Select
                                ' Worked numbers: suppose SLUf_InpSollF2c_Vmax holds T values of
                                ' 1.5, -0.2 and 0.0 for sections 0 to 2, and idSollPlot = 3. Y
                                ' becomes {1.5, -0.2, 0.0}, and the negative value is plotted as
                                ' it is.
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmax(K).T
                                    End Select
                                ' The field names N, M, V and T are read from every record array
                                ' in the method. Each element type read here must therefore expose
                                ' all four fields, even when only one of them is ever plotted.
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF2c_Vmin(K).T
                                    End Select
                            End Select

                        ' idFase = 4 reads the F3a family. With idSollRif = 3 and idSollPlot = 0,
                        ' each Y(K) is SLUf_InpSollF3a_Vmin(K).N.
                        Case 4 'F3a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmax(K).T
                                    End Select
                                ' Worked numbers: take sections listed at X = 0, 12.5 and 25, with
                                ' idSollRif = 1 and idSollPlot = 2. The chart gets three points at
                                ' those abscissas, carrying the V values of
                                ' SLUf_InpSollF3a_Mmin(0), (1) and (2).
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3a_Vmin(K).T
                                    End Select
                            End Select

                        ' idFase = 5 reads the F3b family. Under this envelope the names keep the
                        ' single suffix, as in SLUf_InpSollF3b_Mmax, so this block and the SLF F3b
                        ' block differ by more than the prefix.
                        Case 5 'F3b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmin(K).V
                                        Case 3 'T
                                            ' This is the last assignment in the SLU block. After
                                            ' it, control leaves every enclosing Select and moves
                                            ' to the next K, so no other envelope block is
                                            ' consulted once idEnv = 0 has matched.
                                            Y(K) = frm.frmSollec.SLUf_InpSollF3b_Vmin(K).T
                                    End Select
                            End Select
                    End Select

                ' Same layout as the SLU case: six phases, four governing records, four
                ' components, read from the SLSc_ arrays.
                Case 1 'SLSc
                    ' idEnv = 1 keeps the phase, record and field splits exactly as under SLU and
                    ' changes only the prefix. For example, idFase = 4, idSollRif = 2 and
                    ' idSollPlot = 0 set Y(K) to SLSc_InpSollF3a_Vmax(K).N.
                    Select Case idFase

                        ' F1 under SLSc reads one of SLSc_InpSollF1_Mmax, _Mmin, _Vmax or _Vmin.
                        ' Whichever one is chosen needs SezioneF3b.Count entries, because the same
                        ' K bound applies here as in every other phase.
                        Case 0 'F1
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmax(K).T
                                    End Select
                                ' idSollRif = 1 here gives SLSc_InpSollF1_Mmin. With idSollPlot =
                                ' 1 and sections carrying M values of -12.0, -8.5 and -3.0, Y is
                                ' {-12.0, -8.5, -3.0} before sorting, copied with no change of
                                ' sign or scale.
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmax(K).T
                                    End Select
                                ' In the Vmin case, idSollPlot = 1 gives the M of
                                ' SLSc_InpSollF1_Vmin. That moment belongs to the Vmin record, so
                                ' it can differ from the M shown for the same section when
                                ' idSollRif = 1 is chosen.
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF1_Vmin(K).T
                                    End Select
                            End Select

                        ' idFase = 1 under SLSc reads the SLSc_InpSollF2a arrays. idSollRif = 2
                        ' with idSollPlot = 3 copies SLSc_InpSollF2a_Vmax(K).T.
                        Case 1 'F2a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2a_Vmin(K).T
                                    End Select
                            End Select

                        ' F2b under SLSc: idSollRif = 1 and idSollPlot = 0 copy
                        ' SLSc_InpSollF2b_Mmin(K).N. If that array has fewer entries than
                        ' SezioneF3b, the error comes at the first missing K, after Y has already
                        ' been partly filled.
                        Case 2 'F2b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2b_Vmin(K).T
                                    End Select
                            End Select

                        ' F2c under SLSc: idSollRif = 3 and idSollPlot = 1 give Y(K) =
                        ' SLSc_InpSollF2c_Vmin(K).M, the moment stored in the Vmin record rather
                        ' than a minimum moment.
                        Case 3 'F2c
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF2c_Vmin(K).T
                                    End Select
                            End Select

                        ' F3a under SLSc reads the SLSc_InpSollF3a arrays. A fifth record kind
                        ' added as a new idSollRif case would have to go into this block and into
                        ' every other phase block of every envelope, 24 idSollRif blocks in all.
                        ' Any phase block without it would plot zeros for the new id.
                        Case 4 'F3a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3a_Vmin(K).T
                                    End Select
                            End Select

                        ' F3b under SLSc keeps the single suffix, as in SLSc_InpSollF3b_Vmax.
                        ' idSollRif = 2 with idSollPlot = 2 copies SLSc_InpSollF3b_Vmax(K).V.
                        Case 5 'F3b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSc_InpSollF3b_Vmin(K).T
                                    End Select
                            End Select
                    End Select


                ' Same layout again, read from the SLSf_ arrays.
                Case 2 'SLSf

                    ' idEnv = 2 reads the SLSf_ family with the same nesting. For instance, idFase
                    ' = 0, idSollRif = 0 and idSollPlot = 1 give Y(K) = SLSf_InpSollF1_Mmax(K).M.
                    Select Case idFase

                        Case 0 'F1
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF1_Vmin(K).T
                                    End Select
                            End Select

                        ' F2a under SLSf: with idSollRif = 1 and idSollPlot = 2, each Y(K) is
                        ' SLSf_InpSollF2a_Mmin(K).V, the V stored in the Mmin record.
                        Case 1 'F2a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2a_Vmin(K).T
                                    End Select
                            End Select

                        ' F2b under SLSf: idSollRif = 3 and idSollPlot = 3 read
                        ' SLSf_InpSollF2b_Vmin(K).T. Each of the four SLSf F2b arrays is read only
                        ' when its own idSollRif is chosen, so their lengths matter one at a time.
                        Case 2 'F2b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2b_Vmin(K).T
                                    End Select
                            End Select

                        ' F2c under SLSf: idSollRif = 0 and idSollPlot = 0 give
                        ' SLSf_InpSollF2c_Mmax(K).N. The title for that call combines
                        ' MsgEnvelope(2), MsgFase(3) and MsgSollRif(0).
                        Case 3 'F2c
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF2c_Vmin(K).T
                                    End Select
                            End Select

                        ' F3a under SLSf: idSollRif = 2 and idSollPlot = 1 give
                        ' SLSf_InpSollF3a_Vmax(K).M.
                        Case 4 'F3a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3a_Vmin(K).T
                                    End Select
                            End Select

                        ' F3b under SLSf still uses the single suffix, as in SLSf_InpSollF3b_Mmin.
                        ' The doubled suffix appears only in the SLF envelope that follows.
                        Case 5 'F3b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLSf_InpSollF3b_Vmin(K).T
                                    End Select
                            End Select

                    End Select


                ' Same layout again, read from the SLF_ arrays.
                Case 3 'SLF

                    ' idEnv = 3 reads the SLF_ family. Its prefix has no letter after SLF, unlike
                    ' SLUf_ and SLSf_. Example: idFase = 1, idSollRif = 0 and idSollPlot = 3 give
                    ' SLF_InpSollF2a_Mmax(K).T.
                    Select Case idFase

                        ' F1 under SLF: with four sections, idSollRif = 1 and idSollPlot = 1, Y(0)
                        ' to Y(3) receive SLF_InpSollF1_Mmin(0).M to SLF_InpSollF1_Mmin(3).M. That
                        ' array must therefore hold at least four entries.
                        Case 0 'F1
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF1_Vmin(K).T
                                    End Select
                            End Select

                        ' F2a under SLF: idSollRif = 3 and idSollPlot = 2 give
                        ' SLF_InpSollF2a_Vmin(K).V.
                        Case 1 'F2a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2a_Vmin(K).T
                                    End Select
                            End Select

                        ' F2b under SLF: idSollRif = 2 and idSollPlot = 0 give
                        ' SLF_InpSollF2b_Vmax(K).N, the N stored in the Vmax record.
                        Case 2 'F2b
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2b_Vmin(K).T
                                    End Select
                            End Select

                        ' F2c under SLF reads the SLF_InpSollF2c arrays. idSollRif = 0 and
                        ' idSollPlot = 1 give SLF_InpSollF2c_Mmax(K).M.
                        Case 3 'F2c
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF2c_Vmin(K).T
                                    End Select
                            End Select

                        ' F3a under SLF still uses the single suffix, as in SLF_InpSollF3a_Vmin.
                        ' Only the next phase switches to the doubled names.
                        Case 4 'F3a
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3a_Vmin(K).T
                                    End Select
                            End Select

                        ' In the SLF envelope, the F3b arrays carry a doubled suffix (_Mmax_Mmax,
                        ' _Mmin_Mmin, _Vmax_Vmax, _Vmin_Vmin). The other phases and envelopes use
                        ' the single suffix. The names are used here exactly as they stand.
                        Case 5 'F3b
                            ' The doubled names follow the same order as everywhere else:
                            ' idSollRif 0 to 3 map to _Mmax_Mmax, _Mmin_Mmin, _Vmax_Vmax and
                            ' _Vmin_Vmin. Example: idSollRif = 2 and idSollPlot = 3 give
                            ' SLF_InpSollF3b_Vmax_Vmax(K).T.
                            Select Case idSollRif

                                Case 0 'Mmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmax_Mmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmax_Mmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmax_Mmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmax_Mmax(K).T
                                    End Select
                                Case 1 'Mmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmin_Mmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmin_Mmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmin_Mmin(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Mmin_Mmin(K).T
                                    End Select
                                Case 2 'Vmax
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmax_Vmax(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmax_Vmax(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmax_Vmax(K).V
                                        Case 3 'T
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmax_Vmax(K).T
                                    End Select
                                Case 3 'Vmin
                                    Select Case idSollPlot
                                        Case 0 'N
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmin_Vmin(K).N
                                        Case 1 'M
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmin_Vmin(K).M
                                        Case 2 'V
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmin_Vmin(K).V
                                        Case 3 'T
                                            ' This is the last array read in the method. Whether a
                                            ' branch ran or none matched, control then reaches
                                            ' Next, and the same three ids are tested again for
                                            ' the following K.
                                            Y(K) = frm.frmSollec.SLF_InpSollF3b_Vmin_Vmin(K).T
                                    End Select
                            End Select

                    End Select

            End Select

        Next

        ' BubbleSort reorders Y together with X, so each value stays paired with its position. The
        ' plot and the table then run in increasing abscissa.
        BubbleSort(X, Y)
        ' The names are sorted separately, keyed on XX. The table loop below reads X(K), Y(K) and
        ' NomeSez(K) with one index K. So this sort must put the sections in the same order as the
        ' X/Y sort, or a name ends up on another section's row. Two sections at the same abscissa
        ' are where the two orders could differ.
        BubbleSortString(XX, NomeSez)

        ' The series is created before the legend and the points are added. The calls below all
        ' address it as series 0.
        Grafico.CreateSeries()

        ' The legend entry and the points both use series index 0. Color(0) gives this series its
        ' colour.
        Grafico.AddStringLegend(0, MsgSollPlot(idSollPlot), Color(0))
        ' Points are added in sorted order. For a line series, this makes the curve run from the
        ' smallest abscissa to the largest, without doubling back.
        For K As Integer = 0 To frm.SezioneF3b.Count - 1
            ' The bound is again frm.SezioneF3b.Count - 1, taken from the section list rather than
            ' from the length of X. The two agree as long as the list keeps the count it had when
            ' X was sized. Worked example: positions {10, 0, 5} with values {a, b, c} arrive here
            ' as X = {0, 5, 10} and Y = {b, c, a}, so the points are added left to right.
            Grafico.AddPointToSeries(0, X(K), Y(K))

            ' One row is added per section, in the same pass that adds the chart point. After the
            ' loop, row K of the table and point K of series 0 describe the same section.
            DGVXYgrafico.Rows.Add()

            ' The abscissa goes into the cell as a raw Double, unlike the value column, which is
            ' formatted text.
            DGVXYgrafico.Item("Ascissa", K).Value = X(K)
            ' The table shows the value through EngFmt with 3 as its argument. The chart's Y
            ' labels use NumDecimaliLabely = 2 instead. The two displays may therefore show
            ' different precision for the same number.
            DGVXYgrafico.Item("Val1", K).Value = EngFmt(Y(K), 3)
            ' Continuing the example, names {S1, S2, S3} keyed on XX = {10, 0, 5} come out as {S2,
            ' S3, S1}. Row 0 then shows 0, b and S2, the same section that the chart point at
            ' abscissa 0 stands for.
            DGVXYgrafico.Item("NomeSez", K).Value = NomeSez(K)
        Next

        ' Redraw is called once, after every point is in the series, so the chart reflects the
        ' complete data set.
        Grafico.Redraw()

        ' This only clears the local reference. The parent form itself stays open and unchanged.
        frm = Nothing


    End Sub


End Class
