' Builds and drives the chart page of the analysis results. On load it fills the chart-selection
' combo with 40 titles and the four secondary combos from the MsgEnvelope, MsgFase, MsgSollRif and
' MsgSollPlot arrays. Each selection resets the chart defaults and then dispatches on the combo
' index to a plotting routine. Each activation after the first can rerun input validation and the
' full analysis through the MDI parent when it flags a recalculation. Entries 37 and 38 enable the
' secondary combos, whose handlers redraw only once every selection they need is made;
' SollecitazioniTotali plots one quantity per section, sorted by abscissa, and mirrors it in the
' grid.
Imports QuadeTro

Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' Counts activations so the first one, which happens when the form is first shown, skips the
    ''' recalculation check in FormGrafici_Activated.
    ''' </summary>
    Private contatoreAccessi As Integer = 0
    ''' <summary>
    ''' Bounds are upper indices, so the arrays hold 74, 4, 6, 4 and 4 strings; the load loops use
    ''' UBound, so every element becomes a combo item, and combo indices are later used directly as
    ''' indices into these arrays.
    ''' </summary>
    Dim Msg(73), MsgEnvelope(3), MsgFase(5), MsgSollRif(3), MsgSollPlot(3) As String
    ''' <summary>
    ''' Pens for chart series, rebuilt on every chart reset; index 0 is the pen used by
    ''' SollecitazioniTotali.
    ''' </summary>
    Private Color As New List(Of Pen)

    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist before InitializeLanguage is
    ''' called with the chosen language.
    ''' </summary>
    Public Sub New(ByVal Language As String)
        InitializeComponent()
        InitializeLanguage(Language)
    End Sub

    ''' <summary>
    ''' Recalculates only when this is not the first activation and the parent is not closing; the
    ''' work itself runs only if the parent's NecessarioRicalcolo flag is set.
    ''' </summary>
    Private Sub FormGrafici_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If contatoreAccessi > 0 And Not (CType(Me.MdiParent, FormPrincipale).IsClosing) Then
            ' t1 holds DateAndTime.Timer seconds, so t3 - t1 on success is the elapsed analysis
            ' time passed to hhmmss.
            Dim t1
            t1 = DateAndTime.Timer
            Dim mf As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

            If CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo Then
                mf.ToolStripStatusLabel.Text = My.Resources.MsgInfoAnalysis
                mf.StatusStrip.Refresh()

                ' When every segment is steel only, the concrete input check below is skipped and
                ' the result is passed to CheckAcciaio.
                Dim IsAccAccop As Boolean = IsAllSegmentsOnlySteel(mf.frmGeometria.ConcioInput)
                Dim IsOk As Boolean = True
                Dim msgErr As String = ""
                Dim LStStringa As String = ""
                ' With no SezCarattBeff entries the geometry check receives an empty string;
                ' otherwise it gets the first entry's StringaLuci.
                If mf.SezCarattBeff.Count > 0 Then LStStringa = mf.SezCarattBeff(0).StringaLuci
                ' The same IsOk and msgErr are passed to each check in turn, and only IsOk is
                ' tested after all of them have run.
                CheckGeometricData(mf.frmGeometria.ConcioInput, LStStringa, IsOk, msgErr)
                If Not (IsAccAccop) Then
                    CheckClsInput(mf.frmMateriali.ClsPermInput, mf.frmMateriali.ClsRitInput, mf.frmMateriali.ClsDefImpInput, IsOk, msgErr)
                End If
                CheckAcciaio(IsAccAccop, mf.frmMateriali.AccCarpInput, mf.frmMateriali.AccOrdInput, mf.frmMateriali.AccPioliInput, IsOk, msgErr)
                ' On failure NecessarioRicalcolo is left True, so the next activation runs the
                ' checks again.
                If Not (IsOk) Then
                    MsgBox(My.Resources.AnalysisError + vbLf + msgErr, MsgBoxStyle.Critical, NomeApp)
                    mf.ToolStripStatusLabel.Text = My.Resources.StatusErrorMess
                Else
                    ' Input data is gathered before Main runs, and the flag is cleared only after
                    ' both succeed.
                    mf.GetDatiDiInput()
                    mf.Main()
                    Dim t3 = DateAndTime.Timer
                    mf.ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg35 & hhmmss(t3 - t1)
                    CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo = False
                End If
            End If
            mf = Nothing
        End If

        ' Incremented on every activation, including the first, so any later activation is
        ' eligible for recalculation.
        contatoreAccessi += 1

        ' CmbListaGrafici_SelectedIndexChanged also handles Activated and writes the same status
        ' label, so both handlers set it on each activation.
        If Me.CmbListaGrafici.SelectedIndex > -1 Then
            CType(Me.MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormGrafici_Msg36
        End If
    End Sub

    ''' <summary>
    ''' The 40 items are added in index order 0 to 39, matching the Select Case in
    ''' CmbListaGrafici_SelectedIndexChanged; the resource suffixes differ from the indices, e.g.
    ''' index 20 is Msg40, the title Case 20 passes to SLF_DelaSig.
    ''' </summary>
    Private Sub FormGrafici_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg0)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg1)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg2)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg8)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg10)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg13)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg14)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg20)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg64)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg65)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg24)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg28)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg34)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg66)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg67)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg62)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg63)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg86)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg37)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg38)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg40)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg41)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg42)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg43)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg87)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg88)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg48)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg50)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg51)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg52)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg53)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg89)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg90)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg54)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg55)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg58)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg77)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg57)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg71)
        CmbListaGrafici.Items.Add(My.Resources.FormGrafici_Msg73)
        For i As Integer = 0 To UBound(MsgEnvelope)
            CmbEnvelope.Items.Add(MsgEnvelope(i))
        Next
        For i As Integer = 0 To UBound(MsgFase)
            CmbFase.Items.Add(MsgFase(i))
        Next
        For i As Integer = 0 To UBound(MsgSollRif)
            CmbSollRif.Items.Add(MsgSollRif(i))
        Next
        For i As Integer = 0 To UBound(MsgSollPlot)
            CmbSollPlot.Items.Add(MsgSollPlot(i))
        Next
        ' Changing from no selection to index 0 raises SelectedIndexChanged, so the first chart is
        ' drawn on load, after the secondary combos are filled.
        CmbListaGrafici.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Resets the chart before each plot: clears datasets, sets font sizes, label decimals and
    ''' formats and axis thickness, and recreates four pens.
    ''' </summary>
    Private Sub ImpostazioniDefaultGrafico()
        ' font size
        Grafico.Datasets.Clear()
        Grafico.FontAssiLegendaBase = 7
        Grafico.FontTitoloBase = 8

        ' decimal places under mouse position
        Grafico.NumDecimaliLabelx = 1
        Grafico.IsEngFmtLabelx = False
        ' decimal places under mouse position
        Grafico.NumDecimaliLabely = 2
        Grafico.IsEngFmtLabely = False
        ' axis thickness
        Grafico.SpessoreAssiBase = 1

        ' Pens hold GDI resources, so the old ones are disposed before the list is cleared and
        ' refilled.
        For Each p As Pen In Color
            p.Dispose()
        Next
        Color.Clear()
        ' Used as the pen width for all four series colours.
        Dim DefaultScale As Single = 1.2

        Color.Add(New Pen(System.Drawing.Color.Red, DefaultScale))
        Color.Add(New Pen(System.Drawing.Color.Green, DefaultScale))
        Color.Add(New Pen(System.Drawing.Color.Blue, DefaultScale))
        Color.Add(New Pen(System.Drawing.Color.Magenta, DefaultScale))
    End Sub

    ''' <summary>
    ''' Also handles Activated, so the selected chart is rebuilt each time the form is activated as
    ''' well as on selection.
    ''' </summary>
    Private Sub CmbListaGrafici_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbListaGrafici.SelectedIndexChanged, Me.Activated
        ImpostazioniDefaultGrafico()

        ' All four secondary combos start disabled and only cases 37 and 38 enable them; LblWtot
        ' is cleared for every chart.
        CmbEnvelope.Enabled = False
        CmbFase.Enabled = False
        CmbSollRif.Enabled = False
        CmbSollPlot.Enabled = False
        LblWtot.Text = ""
        ' There is no Case Else, so an index of -1 or above 39 draws nothing after the chart
        ' reset.
        Select Case CmbListaGrafici.SelectedIndex
            Case 0
                SLUcuFlex_Ass()
            Case 1
                SLUcuFlex_El()
            Case 2
                SLUcuFlex_Pl()
            Case 3
                SLUcuShear()
            Case 4
                SLUcuStuds()
            Case 5
                SLUSigmaIntradosso()
            Case 6
                SLUSigmaEstradosso()
            Case 7
                SigmaSoletta(0)
            Case 8
                SigmaSoletta(1)
            Case 9
                SigmaArmatura(0)
            Case 10
                SLU_FlussiWebFlange()
            Case 11
                SLU_FlussiSlab_Flangia()
            Case 12
                SLEcuTensioni()
            Case 13
                SLESigmaIntradosso()
            Case 14
                SLESigmaEstradosso()
            Case 15
                SigmaSoletta(4)
            Case 16
                SigmaSoletta(5)
            Case 17
                SigmaArmatura(4)
            Case 18
                SLEcuStuds()
            Case 19
                SLEcuWebBreathing()
            Case 20
                ' Cases 20-26 and 27-33 call the same routines with the same arguments apart from
                ' the title and the final Boolean, which is True in the first group and False in
                ' the second.
                SLF_DelaSig(0, My.Resources.FormGrafici_Msg40, My.Resources.FormGrafici_Msg44, True)
            Case 21
                SLF_DelaSig(4, My.Resources.FormGrafici_Msg41, My.Resources.FormGrafici_Msg47, True)
            Case 22
                SLF_DelaSig(1, My.Resources.FormGrafici_Msg42, My.Resources.FormGrafici_Msg45, True)
            Case 23
                SLF_DelaSig(3, My.Resources.FormGrafici_Msg43, My.Resources.FormGrafici_Msg46, True)
            Case 24
                SLF_DSig_hz(My.Resources.FormGrafici_Msg87, My.Resources.FormGrafici_Msg91, My.Resources.FormGrafici_Msg92, "UserZ1Z2", True)
            Case 25
                SLF_DSig_hz(My.Resources.FormGrafici_Msg88, My.Resources.FormGrafici_Msg93, My.Resources.FormGrafici_Msg94, "LStiff", True)
            Case 26
                SLF_DelaTau2(My.Resources.FormGrafici_Msg48, True)
            Case 27
                SLF_DelaSig(0, My.Resources.FormGrafici_Msg50, My.Resources.FormGrafici_Msg44, False)
            Case 28
                SLF_DelaSig(4, My.Resources.FormGrafici_Msg51, My.Resources.FormGrafici_Msg47, False)
            Case 29
                SLF_DelaSig(1, My.Resources.FormGrafici_Msg52, My.Resources.FormGrafici_Msg45, False)
            Case 30
                SLF_DelaSig(3, My.Resources.FormGrafici_Msg53, My.Resources.FormGrafici_Msg46, False)
            Case 31
                SLF_DSig_hz(My.Resources.FormGrafici_Msg89, My.Resources.FormGrafici_Msg91, My.Resources.FormGrafici_Msg92, "UserZ1Z2", False)
            Case 32
                SLF_DSig_hz(My.Resources.FormGrafici_Msg90, My.Resources.FormGrafici_Msg93, My.Resources.FormGrafici_Msg94, "LStiff", False)
            Case 33
                SLF_DelaTau2(My.Resources.FormGrafici_Msg54, False)
            Case 34
                SLF_Pioli()
            Case 35
                LarghCollSoletta()
            Case 36
                HeightStructuralSteel()
            Case 37
                ' Drawing happens here only if all four combos already have a selection; otherwise
                ' the chart stays cleared until the combo handlers below draw it.
                CmbEnvelope.Enabled = True
                CmbFase.Enabled = True
                CmbSollRif.Enabled = True
                CmbSollPlot.Enabled = True
                If CmbEnvelope.SelectedIndex > -1 And CmbFase.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then Sollecitazioni(CmbEnvelope.SelectedIndex, CmbFase.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
            Case 38
                CmbEnvelope.Enabled = True
                ' The totals chart takes no phase, so CmbFase stays disabled and is not needed in
                ' the test below.
                CmbFase.Enabled = False
                CmbSollRif.Enabled = True
                CmbSollPlot.Enabled = True

                If CmbEnvelope.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                    SollecitazioniTotali(CmbEnvelope.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
                End If
            Case 39
                GirderWeight()
        End Select
        ' Shows the selected chart's title in the parent's status bar.
        CType(Me.MdiParent, FormPrincipale).ToolStripStatusLabel.Text = CmbListaGrafici.Text
    End Sub

    ''' <summary>
    ''' A phase change matters only for entry 37; these handlers bypass the main dispatcher, so they
    ''' reset the chart defaults themselves before drawing.
    ''' </summary>
    Private Sub CmbFase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFase.SelectedIndexChanged
        If CmbListaGrafici.SelectedIndex = 37 Then
            If CmbEnvelope.SelectedIndex > -1 And CmbFase.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                ImpostazioniDefaultGrafico()
                Sollecitazioni(CmbEnvelope.SelectedIndex, CmbFase.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Envelope, reference and plotted-quantity changes redraw entry 37 with all four selections,
    ''' or entry 38 with three selections and no phase.
    ''' </summary>
    Private Sub CmbEnvelope_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEnvelope.SelectedIndexChanged
        If CmbListaGrafici.SelectedIndex = 37 Then
            If CmbEnvelope.SelectedIndex > -1 And CmbFase.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                ImpostazioniDefaultGrafico()
                Sollecitazioni(CmbEnvelope.SelectedIndex, CmbFase.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
            End If
        Else
            If CmbListaGrafici.SelectedIndex = 38 Then
                If CmbEnvelope.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                    ImpostazioniDefaultGrafico()
                    SollecitazioniTotali(CmbEnvelope.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the envelope handler, triggered by the reference selection.
    ''' </summary>
    Private Sub CmbSollRif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSollRif.SelectedIndexChanged
        If CmbListaGrafici.SelectedIndex = 37 Then
            If CmbEnvelope.SelectedIndex > -1 And CmbFase.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                ImpostazioniDefaultGrafico()
                Sollecitazioni(CmbEnvelope.SelectedIndex, CmbFase.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
            End If
        Else
            If CmbListaGrafici.SelectedIndex = 38 Then
                If CmbEnvelope.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                    ImpostazioniDefaultGrafico()
                    SollecitazioniTotali(CmbEnvelope.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the envelope handler, triggered by the plotted-quantity selection.
    ''' </summary>
    Private Sub CmbSollPlot_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSollPlot.SelectedIndexChanged
        If CmbListaGrafici.SelectedIndex = 37 Then
            If CmbEnvelope.SelectedIndex > -1 And CmbFase.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                ImpostazioniDefaultGrafico()
                Sollecitazioni(CmbEnvelope.SelectedIndex, CmbFase.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
            End If
        Else
            If CmbListaGrafici.SelectedIndex = 38 Then
                If CmbEnvelope.SelectedIndex > -1 And CmbSollRif.SelectedIndex > -1 And CmbSollPlot.SelectedIndex > -1 Then
                    ImpostazioniDefaultGrafico()
                    SollecitazioniTotali(CmbEnvelope.SelectedIndex, CmbSollRif.SelectedIndex, CmbSollPlot.SelectedIndex)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plots, for every section in SezioneF3b, one quantity from the combination picked by envelope
    ''' and reference, against the section abscissa, and lists abscissa, value and section name in
    ''' the grid.
    ''' </summary>
    Private Sub SollecitazioniTotali(ByVal idEnv As Integer, ByVal idSollRif As Integer, ByVal idSollPlot As Integer)
        ' Overrides the y-label defaults just set by ImpostazioniDefaultGrafico, switching to
        ' engineering format.
        Grafico.NumDecimaliLabely = 2
        Grafico.IsEngFmtLabely = True
        Dim mf As FormPrincipale = CType(Me.MdiParent, FormPrincipale)
        Grafico.Titolo = My.Resources.FormGrafici_Msg71 + ": " + MsgEnvelope(idEnv) + ". " + MsgSollRif(idSollRif)
        Grafico.TitAsseX = My.Resources.FormGrafici_Msg3
        Dim TitoloY As String = MsgSollPlot(idSollPlot)
        Grafico.TitAsseY = TitoloY
        DGVXYgrafico.Rows.Clear()
        ' Only one value column and the section-name column are shown, since a single series is
        ' plotted.
        DGVXYgrafico.Columns("Val1").Visible = True
        DGVXYgrafico.Columns("Val2").Visible = False
        DGVXYgrafico.Columns("Val3").Visible = False
        DGVXYgrafico.Columns("Val4").Visible = False
        DGVXYgrafico.Columns("NomeSez").Visible = True
        DGVXYgrafico.Columns("NomeSez").HeaderText = My.Resources.FormGrafici_Msg61
        DGVXYgrafico.Columns("Val1").HeaderText = TitoloY

        ' With no sections the upper bound is -1, the arrays are empty, no loop runs and an empty
        ' series is drawn.
        Dim Ascisse(mf.SezioneF3b.Count - 1) As Double
        Dim Valori(mf.SezioneF3b.Count - 1) As Double
        Dim NomiSezioni(mf.SezioneF3b.Count - 1) As String
        ' Values and names are sorted in separate calls, and each call gets its own copy of the
        ' abscissas as keys.
        Dim AscisseNomi(mf.SezioneF3b.Count - 1) As Double
        For i As Integer = 0 To mf.SezioneF3b.Count - 1
            Ascisse(i) = mf.SezioneF3b(i).X
            AscisseNomi(i) = mf.SezioneF3b(i).X
            NomiSezioni(i) = mf.SezioneF3b(i).Nome
            ' MsgSollPlot has four entries, so idSollPlot is 0 to 3; any other value would leave
            ' Valori(i) at 0.
            Select Case idSollPlot
                Case 0
                    ' VerComb is grouped four per envelope, one per reference entry: idEnv 1 with
                    ' idSollRif 2 reads VerComb(6), and idEnv 3 with idSollRif 3 reads
                    ' VerComb(15).
                    Valori(i) = mf.SezioneF3b(i).VerComb(4 * idEnv + idSollRif).NEdtotGraph
                Case 1
                    Valori(i) = mf.SezioneF3b(i).VerComb(4 * idEnv + idSollRif).MEdtotGraph
                Case 2
                    Valori(i) = mf.SezioneF3b(i).VerComb(4 * idEnv + idSollRif).VEdtot
                Case 3
                    Valori(i) = mf.SezioneF3b(i).VerComb(4 * idEnv + idSollRif).TEdtot
            End Select
        Next
        BubbleSort(Ascisse, Valori)
        BubbleSortString(AscisseNomi, NomiSezioni)

        ' Datasets were cleared by the chart reset, so the legend and every point go to series 0
        ' with the first pen, which is red.
        Grafico.CreateSeries()
        Grafico.AddStringLegend(0, MsgSollPlot(idSollPlot), Color(0))
        For i As Integer = 0 To mf.SezioneF3b.Count - 1
            Grafico.AddPointToSeries(0, Ascisse(i), Valori(i))
            ' The grid was cleared above, so each new row's index equals i and the cell writes
            ' land on the row just added.
            DGVXYgrafico.Rows.Add()
            DGVXYgrafico("Ascissa", i).Value = Ascisse(i)
            DGVXYgrafico("Val1", i).Value = EngFmt(Valori(i), 3)
            DGVXYgrafico("NomeSez", i).Value = NomiSezioni(i)
        Next
        ' Redrawn once, after all points have been added.
        Grafico.Redraw()
        mf = Nothing
    End Sub
End Class
