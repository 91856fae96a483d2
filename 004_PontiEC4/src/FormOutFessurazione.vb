Public Class FormOutFessurazione
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' Counts activations. The first Activated event, raised when the form is first shown, finds
    ''' the counter at 0 and does nothing, so the checks, analysis and table filling start only from
    ''' the second activation on.
    ''' </summary>
    Private contatoreAccessi As Integer = 0
    Private Sub FormOutFessurazione_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The counter is incremented at the end of this handler whether or not this block runs,
        ' including when the parent form is closing.
        If contatoreAccessi > 0 And Not CType(MdiParent, FormPrincipale).IsClosing Then

            Dim frmPrinc As FormPrincipale = CType(MdiParent, FormPrincipale)
            'Disattivazione della voce del menù: Opzioni outpout (affinchè si possano fare delle prime considerazioni in fase di analisi sulla copertina dell'Output, esempio presenza di Flambaggio puntuale
            frmPrinc.OptionsToolStripMenuItem.Enabled = False

            If contatoreAccessi > 0 And Not CType(MdiParent, FormPrincipale).IsClosing Then
                'sull'evento activated cicla solo se NecessarioRicalcolo = true, 
                'in questo modo può riciclare dopo una modifica alle operazioni di input ma non fa passaggi inutili dopo un semplice accesso a frmOutput
                If CType(MdiParent, FormPrincipale).NecessarioRicalcolo = True Then

                    ' Seconds since midnight from DateAndTime.Timer; the same reading is taken
                    ' again after the analysis, and the difference is formatted into the status
                    ' bar message.
                    Dim MyStartTimer As Object = DateAndTime.Timer
                    frmPrinc.ToolStripStatusLabel.Text = My.Resources.MsgInfoAnalysis
                    ' Forces the status strip to repaint now, so the analysis message is visible
                    ' before the long calculation keeps the UI thread busy.
                    frmPrinc.StatusStrip.Refresh()

                    ' The flag and the text list are handed to all three checks below, and only
                    ' their final state decides between aborting and running the analysis.
                    Dim DatiInputOK As Boolean = True
                    Dim ListDatiErrati As String = ""

                    ' Computed once and reused: steel-only sections skip the concrete specimen
                    ' checks, and the flag is also passed to the steel check.
                    Dim isSteelSection As Boolean = Service.IsAllSegmentsOnlySteel(frmPrinc.frmGeometria.ConcioInput)
                    Dim StringLuciInput As String = ""
                    ' The spans string is read only from the first element of SezCarattBeff; with
                    ' an empty list an empty string goes to the geometry check.
                    If CType(MdiParent, FormPrincipale).SezCarattBeff.Count > 0 Then
                        StringLuciInput = CType(MdiParent, FormPrincipale).SezCarattBeff.Item(0).StringaLuci
                    End If
                    'verifiche formali GEOMETRIA DEL CONCIO
                    Service.CheckGeometricData(frmPrinc.frmGeometria.ConcioInput, StringLuciInput, DatiInputOK, ListDatiErrati)

                    'verifiche formali su provini cls
                    If Not isSteelSection Then
                        Service.CheckClsInput(frmPrinc.frmMateriali.ClsPermInput, frmPrinc.frmMateriali.ClsRitInput, frmPrinc.frmMateriali.ClsDefImpInput,
                        DatiInputOK, ListDatiErrati)
                    End If

                    'Verifiche formali input acciaio da carpenteria- rete - pioli
                    Service.CheckAcciaio(isSteelSection, frmPrinc.frmMateriali.AccCarpInput, frmPrinc.frmMateriali.AccOrdInput, frmPrinc.frmMateriali.AccPioliInput,
                                         DatiInputOK, ListDatiErrati)

                    '****** GESTIONE MODIFICHE PER IMPORT/ EXPORT DA XML
                    If Not DatiInputOK Then
                        ' On an abort, NecessarioRicalcolo stays True, so the next activation
                        ' repeats the checks; Exit Sub also skips FillTabellaFess, so the grid
                        ' keeps its previous contents.
                        MsgBox(My.Resources.MsgInfoPEC4AbortList + vbLf + ListDatiErrati, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.NomeApp)
                        frmPrinc.ToolStripStatusLabel.Text = My.Resources.MsgInfoPEC4Abort
                        Exit Sub
                    Else
                        ' Input data are collected from the forms before Main runs the analysis.
                        frmPrinc.GetDatiDiInput()
                        frmPrinc.Main()

                        Dim MyStopTimer As Object = DateAndTime.Timer
                        frmPrinc.ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg35 & Funzioni.hhmmss(MyStopTimer - MyStartTimer)
                        ' Cleared only after a successful run, so later activations without input
                        ' changes go straight to refilling the table.
                        CType(MdiParent, FormPrincipale).NecessarioRicalcolo = False

                    End If
                End If

                ' Reached after a successful analysis and also when no recalculation was needed,
                ' so every later activation rebuilds the grid.
                FillTabellaFess() 'Richiama sub popolamento tabella output

            End If
            frmPrinc = Nothing
        End If
        contatoreAccessi += 1
    End Sub
    Private Sub FillTabellaFess()
        'Gestione dello stile e dell'evidenziaziona delle verifiche:

        Dim frmPrinc As FormPrincipale = CType(Me.MdiParent, FormPrincipale)

        ' Rows are cleared and then one row is added per SezioneF3b entry, so grid row i always
        ' shows section i.
        DGVFess.Rows.Clear()
        ' Cracking threshold equals twice fctm of Perm, e.g. fctm 2.9 gives 5.8; the
        ' rare-combination stress is compared against it.
        Dim fess_a As Double = frmPrinc.Perm.fctm * 2.0

        For i As Integer = 0 To frmPrinc.SezioneF3b.Count - 1
            DGVFess.Rows.Add()
        Next

        For i As Integer = 0 To frmPrinc.SezioneF3b.Count - 1
            Dim SezioneOutput As CSezioneFase = frmPrinc.SezioneF3b(i)
            Dim Dafi_f As Double = SezioneOutput.DeltaSigmaSf_Freq
            'Colonne Identificative Sezione
            DGVFess.Item("Sezione", i).Value = SezioneOutput.Nome
            DGVFess.Item("Sezione1", i).Value = SezioneOutput.Nome

            'Verifica a fessurazione se la sezione è solo in acciaio non entro, se c'è almeno una soletta non in acciaio entra
            If SezioneOutput.bcls > 0 Then
                DGVFess.Item("z0", i).Value = Math.Round(SezioneOutput.z0, 0)
                DGVFess.Item("kc", i).Value = Math.Round(SezioneOutput.kc, 0)
                DGVFess.Item("Act", i).Value = Math.Round(SezioneOutput.Act, 0)
                DGVFess.Item("Asmin", i).Value = Math.Round(SezioneOutput.Asmin, 0)
                Dim AsReale As Double = SezioneOutput.Afiinf + SezioneOutput.Afisup
                Dim Amin As Double = SezioneOutput.Asmin
                DGVFess.Item("Asreale", i).Value = Math.Round(AsReale, 0)
                ' Strict comparison: reinforcement exactly equal to Asmin is shown as NO in red.
                DGVFess.Item("ChkAmin", i).Value = IIf(AsReale > Amin, "SI", "NO")
                DGVFess.Item("ChkAmin", i).Style.ForeColor = IIf(AsReale > Amin, Color.Green, Color.Red)
                ' The larger bar diameter and the larger spacing are chosen independently and
                ' joined by a backslash. For example, Fisup 16, Fiinf 20, pbsup 150 and pbinf 200
                ' give "20\200", so the two values can come from different layers.
                DGVFess.Item("fi_p", i).Value = IIf((SezioneOutput.Fisup > SezioneOutput.Fiinf), SezioneOutput.Fisup, SezioneOutput.Fiinf) & "\" & IIf((SezioneOutput.pbsup > SezioneOutput.pbinf), SezioneOutput.pbsup, SezioneOutput.pbinf)
                'Verifiche stati limite
                'COMBINAZIONE RARA
                Dim SigmacRara As Double
                SigmacRara = SezioneOutput.Comb(4).SigmaTot(8)
                DGVFess.Item("SigmacRara", i).Value = Math.Round(SigmacRara, 2)

                ' Strict >: a stress equal to fess_a counts as not cracked.
                Dim Fess As Boolean = SigmacRara > fess_a
                DGVFess.Item("Stato_F_NF", i).Value = IIf(Fess = True, "Fess.", "Non Fess.")
                DGVFess.Item("Fistar", i).Value = Math.Round(SezioneOutput.Fistar, 2)
                DGVFess.Item("SigSAmm71", i).Value = Math.Round(SezioneOutput.SigS_Amm_fi, 0)
                DGVFess.Item("SigSAmm72", i).Value = Math.Round(SezioneOutput.SigS_Amm_pb, 0)


                ' Only cracked sections are checked. The ratio SigS_Areale / SigS_Amm_fi is shown
                ' with the verdict, e.g. 180 / 200 gives "SI (0.9)". Uncracked sections show
                ' dashes.
                If Fess = True Then
                    DGVFess.Item("SigS", i).Value = Math.Round(SezioneOutput.SigS_Areale, 0)

                    Dim ridurre As Double = (SezioneOutput.SigS_Areale / SezioneOutput.SigS_Amm_fi)
                    'verifica su direttamente i valori della tensione sigS,IsR rispetto alle tensioni ammissibili quindi sia su carichi indiretti che diretti sf = 0
                    DGVFess.Item("ChkCarichiIndiretti", i).Value = IIf(SezioneOutput.SigS_Areale < SezioneOutput.SigS_Amm_fi, "SI (" & Math.Round(ridurre, 2) & ")", "NO (" & Math.Round(ridurre, 2) & ")")
                    DGVFess.Item("ChkCarichiIndiretti", i).Style.ForeColor = IIf(SezioneOutput.SigS_Areale < SezioneOutput.SigS_Amm_fi, Color.Green, Color.Red)
                Else
                    DGVFess.Item("SigS", i).Value = "----"
                    DGVFess.Item("ChkCarichiIndiretti", i).Value = "----"
                End If


                'COMBINAZIONE FREQUENTE
                Dim SigmatRef As Double
                SigmatRef = SezioneOutput.Comb(8).SigmaTotF3(7)
                DGVFess.Item("SigsMaxFreq", i).Value = Math.Round(SigmatRef, 0)

                Dim SigsdSigDafi As Double = 0
                ' Sum of the frequent-combination stress and DeltaSigmaSf_Freq; this sum is
                ' checked against both admissible stresses below.
                SigsdSigDafi = SigmatRef + Dafi_f
                'Nota quando le varibanili sono NaN non effettua il calcolo
                'verifica della tensione rispetto a caso indiretto e diretto
                Dim condizione As Boolean
                Dim RidCarichiTens As Double
                With SezioneOutput
                    ' Only positive stresses are checked. Zero, negative or NaN values fail this
                    ' test, because any comparison with NaN is False, and they show dashes.
                    If SigmatRef > 0.0 Then

                        DGVFess.Item("Ds_tensStiff", i).Value = Math.Round(Dafi_f, 0)
                        DGVFess.Item("SigDSig", i).Value = Math.Round(SigmatRef + Dafi_f, 0)

                        ' Passes if either limit is above the sum. The ratio shown is the smaller
                        ' of the two, i.e. against the larger limit. For example, sum 240 with
                        ' limits 200 and 260 gives ratios 1.2 and 0.92, shown as "SI (0.92)".
                        condizione = SigsdSigDafi < SezioneOutput.SigS_Amm_fi Or SigsdSigDafi < SezioneOutput.SigS_Amm_pb

                        RidCarichiTens = IIf(SigsdSigDafi / SezioneOutput.SigS_Amm_fi < SigsdSigDafi / SezioneOutput.SigS_Amm_pb, SigsdSigDafi / SezioneOutput.SigS_Amm_fi, SigsdSigDafi / SezioneOutput.SigS_Amm_pb)

                        DGVFess.Item("ChkSigCarichiDiretti", i).Value = IIf(condizione = True, "SI (" & Math.Round(RidCarichiTens, 2) & ")", "NO (" & Math.Round(RidCarichiTens, 2) & ")")
                        DGVFess.Item("ChkSigCarichiDiretti", i).Style.ForeColor = IIf(condizione = True, Color.Green, Color.Red)
                    Else
                        DGVFess.Item("Ds_tensStiff", i).Value = "----"
                        DGVFess.Item("SigDSig", i).Value = "----"
                        DGVFess.Item("ChkSigCarichiDiretti", i).Value = "----"
                    End If

                End With
            Else
                ' For sections without a slab, the grid columns at positions 1 to 18 get dashes,
                ' addressed by index rather than by name.
                For j = 1 To 18
                    DGVFess(j, i).Value = "---"
                Next
            End If
            SezioneOutput = Nothing
        Next  'i to Sezionef3bCount -1

        frmPrinc = Nothing

    End Sub




    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        ' Copies the grid contents through the shared helper.
        Funzioni.CopyDatagridView(DGVFess)
    End Sub


    ''' <summary>
    ''' InitializeComponent must run first, so that the controls exist before any language setup.
    ''' </summary>
    Public Sub New(ByVal Language As String)


        InitializeComponent()
        InitializeLanguage(Language)
    End Sub
    Private Sub InitializeLanguage(ByVal Language As String)

    End Sub


    Private Sub FormOutFessurazione_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps the grid at 98% of the form width, e.g. a 1000 px form gives a 980 px grid.
        DGVFess.Width = CInt(0.98 * Me.Size.Width)
    End Sub
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim Params As CreateParams = MyBase.CreateParams

            ' Disabilita la voce "Chiudi" del menu principale
            Const CS_NOCLOSE As Integer = &H200
            ' OR adds the no-close style while keeping every class style set by the base form, so
            ' this child window cannot be closed by the user from its window frame.
            Params.ClassStyle = Params.ClassStyle Or CS_NOCLOSE

            Return Params
        End Get
    End Property
End Class
