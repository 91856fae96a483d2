' Builds the output form's list of bridge sections when the form is activated, validates the
' geometry and material input, and reruns the analysis if the main form marks it as needed. It
' also fills the result panels for the section and load combination picked in the two lists. The
' Activated handler rebuilds LstSezioni in the same order as the main form's SezioneF* arrays, so
' every Aggiorna* routine can use the list's SelectedIndex directly as the array index. Each
' display routine does nothing, or blanks its labels, when either list has no selection. The shear
' routines show data only for the first four combination indices.
Imports System.Math
Imports PontiEC4.CFinestra
Imports PontiEC4.Funzioni
Imports System.Threading
Imports LicenceManager.NET
Imports Lorvilor.Utils.RTF
Imports PontiEC4.ReportEngineering


Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every activation. Labels are always cleared and the Options menu is always disabled.
    ''' The rebuild, validation and recalculation run only after the first activation, because
    ''' contatoreAccessi is still 0 the first time, and only while the main form is not closing.
    ''' </summary>
    Private Sub FormOutput_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        ResetLabelText()

        Application.DoEvents()

        CType(Me.MdiParent, FormPrincipale).OptionsToolStripMenuItem.Enabled = False

        If contatoreAccessi > 0 And Not CType(Me.MdiParent, FormPrincipale).IsClosing Then

            ' The timer starts before the list is rebuilt and the input is validated, so the
            ' elapsed time shown after a recalculation also covers those steps.
            Dim startTime = DateAndTime.Timer

            With CType(Me.MdiParent, FormPrincipale)

                'Lista delle sezioni
                Dim i As Integer
                Dim j As Integer
                Dim NomeSez As String
                Dim a As Object
                ' Each segment adds NumSezNelConcio entries named segment name, "_" and the j-th
                ' token of its SepStr-separated section string. For example, segment "C1" with
                ' tokens "A" and "B" and a count of 2 gives "C1_A" and "C1_B". The string must
                ' hold at least NumSezNelConcio tokens. The list position becomes the idSez index
                ' used by the other routines.
                LstSezioni.Items.Clear()
                For i = 0 To .frmGeometria.ConcioInput.Count - 1
                    a = Split(.frmGeometria.ConcioInput(i).StringaElencoSezioni, SepStr)
                    For j = 0 To .frmGeometria.ConcioInput(i).NumSezNelConcio - 1
                        NomeSez = .frmGeometria.ConcioInput(i).Nome & "_" & a(j)
                        LstSezioni.Items.Add(NomeSez)
                    Next
                Next

                'Verifica se g.geometriche e materiali sono stati definiti
                Dim AllSegmentsOnlySteel As Boolean = IsAllSegmentsOnlySteel(.frmGeometria.ConcioInput)

                ' isOkToContinue and ErrValidityList are handed to each Check* routine in turn.
                ' Their final values pick the branch below and supply the text of the error box.
                Dim isOkToContinue As Boolean = True
                Dim ErrValidityList As String = String.Empty
                Dim ErrValiditySuggestList As String = String.Empty
                ' The suggestion list is seeded from the first effective-width section's
                ' StringaLuci only when that collection is not empty; otherwise the geometry check
                ' gets an empty string.
                If .SezCarattBeff.Count > 0 Then
                    ErrValiditySuggestList = .SezCarattBeff.Item(0).StringaLuci
                End If

                CheckGeometricData(.frmGeometria.ConcioInput, ErrValiditySuggestList, isOkToContinue, ErrValidityList)

                CheckStructuralSteelThickness(.frmGeometria.ConcioInput, .frmMateriali.AccCarpInput, isOkToContinue, ErrValidityList)

                ' Concrete inputs are validated only when at least one segment is not steel-only.
                If Not AllSegmentsOnlySteel Then
                    CheckClsInput(.frmMateriali.ClsPermInput, .frmMateriali.ClsRitInput, .frmMateriali.ClsDefImpInput, isOkToContinue, ErrValidityList)
                End If

                CheckAcciaio(AllSegmentsOnlySteel, .frmMateriali.AccCarpInput, .frmMateriali.AccOrdInput, .frmMateriali.AccPioliInput, isOkToContinue, ErrValidityList)

                If isOkToContinue Then

                    'Rendo disponibile il form di output
                    LstSezioni.Enabled = True
                    ListComb.Enabled = True
                    Me.Enabled = True

                    'La diagnostica verifica se è necessario procedere con la ridefinizione dei dati di input e ricalcolare il ponte
                    If .NecessarioRicalcolo Then

                        .ToolStripStatusLabel.Text = My.Resources.MsgInfoAnalysis
                        .StatusStrip.Refresh()

                        'Aggiorna Dati di input
                        .GetDatiDiInput()

                        'Esegue analisi di calcolo
                        .Main()

                        '-----------------
                        'Chiusura (fase 5)
                        Dim EndTime = DateAndTime.Timer
                        .ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg35 & hhmmss(EndTime - startTime)

                        .NecessarioRicalcolo = False

                    End If

                Else

                    ' On failed validation the collected messages follow the fixed resource text.
                    ' The lists are disabled so no result routine can index section data that was
                    ' never computed.
                    MsgBox(My.Resources.FormOutput_Msg36 & ControlChars.Lf & ErrValidityList, vbCritical, NomeApp)

                    .ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg37

                    'Non rendo disponibile il form di output
                    LstSezioni.Enabled = False
                    ListComb.Enabled = False

                End If

            End With


            'visualizza le info nell'indice combo e sez
            If (LastIdSezSelected > -1) AndAlso LastIdSezSelected <= LstSezioni.Items.Count - 1 Then
                LstSezioni.SelectedIndex = LastIdSezSelected
            End If

        End If

        contatoreAccessi += 1

    End Sub

    ''' <summary>
    ''' Blanks every result label and hides the result tables and grids, so no values from an
    ''' earlier section or combination stay visible after activation.
    ''' </summary>
    Private Sub ResetLabelText()

        LblRiga0.Text = ""
        LblRiga1.Text = ""
        LblRiga2.Text = ""

        LblRiga5.Text = ""
        LblRiga5ter.Text = ""
        LblRiga6.Text = ""
        LblRiga7.Text = ""

        LblRiga9.Text = ""
        LblRiga10.Text = ""

        LblClasseTf.Text = ""
        LblctrTf.Text = ""
        LblClasseW.Text = ""
        LblctrW.Text = ""
        LblZpl.Text = ""
        Lblalfa.Text = ""
        Lblpsi.Text = ""

        LBlClasseBf.Text = ""
        LblctrBf.Text = ""
        LblClasse.Text = ""
        LblSiNoVerPlastica.Text = ""

        LblInfoChekF1.Text = ""
        LblInfoClasseFase1.Text = ""

        lblNEd.Text = ""
        lblNRd.Text = ""
        LblrN.Text = ""
        lblNEd1.Text = ""
        lblMEd1.Text = ""
        LblMRd1.Text = ""
        LblrM1.Text = ""
        LblMEd.Text = ""
        LblMRd.Text = ""
        LblrM.Text = ""
        LblChkVerPlastica.Text = ""

        LblChkVerElasticaFase1.Text = ""
        LblChkVerElastica.Text = ""

        LblEpsRit.Text = ""
        LblEpsVarTerm.Text = ""

        LblNrit.Text = ""
        LblNVarTerm.Text = ""
        LblMrit.Text = ""
        LblMVarTerm.Text = ""
        LblGamPsiRit.Text = ""
        LblGamPsiVarTerm.Text = ""

        LblCrakF1.Text = ""
        LblUnCrakF1.Text = ""
        LblCrakF2a.Text = ""
        LblUnCrakF2a.Text = ""
        LblCrakF2b.Text = ""
        LblUnCrakF2b.Text = ""
        LblCrakF2c.Text = ""
        LblUnCrakF2c.Text = ""
        LblCrakF3a.Text = ""
        LblUnCrakF3a.Text = ""
        LblCrakF3b.Text = ""
        LblUnCrakF3b.Text = ""

        TblLayoutTaglioPlastico.Visible = False
        TblVerificaTaglio.Visible = False
        TblInterazioneVM.Visible = False

        TblChekInterazioneVM.Visible = False
        TblLayoutEta1.Visible = False

        Lblahratio.Text = ""
        LblEta.Text = ""
        LblIsl.Text = ""
        LblKtausl.Text = ""
        LblKtau.Text = ""
        Lblhtratio.Text = ""
        LblChkShBuck.Text = ""
        LblChkShBuckSymb.Text = ""
        LblNeedShearBuck.Text = ""
        LblEpsaw.Text = ""

        LblVbRd.Text = ""
        LblVbwRd.Text = ""
        LblVbfRd.Text = ""
        Lblchiw.Text = ""
        LblTaucr.Text = ""
        LblLambdaw.Text = ""
        Lblc.Text = ""
        LblMEdsh.Text = ""
        LblMfRd.Text = ""
        LblMeMfratio.Text = ""
        LblRigidEndPost.Text = ""


        LblVplRd.Text = ""
        Lblfyaw.Text = ""
        LblGammaM0.Text = ""
        TblLayoutShearBuck2.Visible = False
        TblLayoutShearBuck1.Visible = False

        LblEta3.Text = ""
        LblEta1sg.Text = ""
        LblMedMfplratio.Text = ""
        LblEta3sg.Text = ""
        LblInterazValue.Text = ""
        LblRhoC.Text = ""
        LblCsi.Text = ""
        LblEsitoInteraz.Text = ""
        LblSiNoInterazioneVM.Text = ""

        LblKs.Text = ""
        LblDpioli.Text = ""
        LblHpioli.Text = ""
        LblNpioli.Text = ""
        LblAlfaPioli.Text = ""
        LblFckPioli.Text = ""
        LblEcmPioli.Text = ""
        LblEcmPioli.Text = ""
        LblfuPioli.Text = ""
        LblPRd1.Text = ""
        LblPRd2.Text = ""
        LblVLEd.Text = ""
        LblGammavpioli.Text = ""
        LblCheckFlussoEl.Text = ""
        LblNPrd.Text = ""
        LblPioliSluOk.Text = ""

        LblNpioliMetroZonapl.Text = ""
        LblNplB.Text = ""
        LlbNB.Text = ""
        LblNelB.Text = ""
        LblMaEd.Text = ""
        Lblkpioli.Text = ""
        LblMplRd.Text = ""
        LblMEdpioli.Text = ""
        LblMelRd.Text = ""
        LblMcEd.Text = ""

        LblFlussoRitiro.Text = ""
        LblFlussoVarTermica.Text = ""
        LblFlussoTotProgetto.Text = ""
        LblTotPioliRitTermica.Text = ""
        LblInfoPioliRitVarTerm.Text = ""

        LblPioliDeckEndsIsOk.Text = ""

        GrbPioliFatica.Visible = False

        DGVCoeffBuckFlange.Visible = False

        LblIvstG.Text = ""
        LblInfoah.Text = ""
        LblCheckIstmin.Text = ""
        Label26.Text = ""
        Label9.Text = ""
        Label11.Text = ""
        LblCheckVertStiff.Text = ""
        LblInfoah.Text = ""
        LblTBchekNotAv.Text = ""

        DGV_LTBStiff.Visible = False

    End Sub

    ''' <summary>
    ''' Refills the shared OutRiepilogoSoll list for the selected section and combination.
    ''' ResetBindings(False) is needed because the binding source already holds the same list
    ''' object, and only its contents changed.
    ''' </summary>
    Private Sub AggiornaRiepilogoSoll()

        'Riepilogo soll per verifiche sezione

        Dim idComb As Integer = ListComb.SelectedIndex                 'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        If idComb > -1 And idSez > -1 Then
            'Carica e Visualizza tabella degli output
            CaricaOutputRiepilogoSoll(OutRiepilogoSoll, CType(Me.MdiParent, FormPrincipale).SezioneF1(idSez), CType(Me.MdiParent, FormPrincipale).SezioneF2a(idSez), CType(Me.MdiParent, FormPrincipale).SezioneF2b(idSez), CType(Me.MdiParent, FormPrincipale).SezioneF2c(idSez), CType(Me.MdiParent, FormPrincipale).SezioneF3a(idSez), CType(Me.MdiParent, FormPrincipale).SezioneF3aCraked(idSez), CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez), idComb)
            CRiepSollOutBindingSource.DataSource = OutRiepilogoSoll
            CRiepSollOutBindingSource.ResetBindings(False)
        End If

    End Sub

    ''' <summary>
    ''' Clears the list and rebuilds nine rows, one per analysis phase plus derived rows, reading
    ''' combination idComb from each phase's section. idComb must be a valid index into every
    ''' section's Comb collection.
    ''' </summary>
    Private Sub CaricaOutputRiepilogoSoll(ByVal OutRiepSoll As List(Of CRiepilogSollOut), _
                                         ByVal SezF1 As CSezioneFase,
                                         ByVal SezF2a As CSezioneFase, _
                                         ByVal SezF2b As CSezioneFase, _
                                         ByVal SezF2c As CSezioneFase, _
                                         ByVal SezF3a As CSezioneFase, _
                                         ByVal SezF3aCr As CSezioneFase, _
                                         ByVal SezF3b As CSezioneFase, ByVal idComb As Integer)

        OutRiepSoll.Clear()
        Dim i As Integer
        For i = 0 To 8
            OutRiepSoll.Add(New CRiepilogSollOut)
        Next

        ' Plain phase rows copy the section's N, V, M and T for this combination unchanged.
        OutRiepSoll(0).LabelRiga = " 1"
        OutRiepSoll(0).N = SezF1.Comb(idComb).N
        OutRiepSoll(0).V = SezF1.Comb(idComb).V
        OutRiepSoll(0).M = SezF1.Comb(idComb).M
        OutRiepSoll(0).T = SezF1.Comb(idComb).T

        OutRiepSoll(1).LabelRiga = "2a"
        OutRiepSoll(1).N = SezF2a.Comb(idComb).N
        OutRiepSoll(1).V = SezF2a.Comb(idComb).V
        OutRiepSoll(1).M = SezF2a.Comb(idComb).M
        OutRiepSoll(1).T = SezF2a.Comb(idComb).T

        OutRiepSoll(2).LabelRiga = "2b"
        OutRiepSoll(2).N = SezF2b.Comb(idComb).N
        OutRiepSoll(2).V = SezF2b.Comb(idComb).V
        OutRiepSoll(2).M = SezF2b.Comb(idComb).M
        OutRiepSoll(2).T = SezF2b.Comb(idComb).T

        ' The row combines the phase 2b section with its own values: N is NcRit times GammaPsiRit,
        ' and M is McRit divided by 1000 times GammaPsiRit, both formatted to 2 digits. For
        ' example, McRit = 5000 and GammaPsiRit = 1.2 give M = 6. Shear and torsion are set to
        ' zero.
        OutRiepSoll(3).LabelRiga = "2b Iso"
        OutRiepSoll(3).N = EngFmt(SezF2b.NcRit * SezF2b.Comb(idComb).GammaPsiRit, 2)
        OutRiepSoll(3).V = 0
        OutRiepSoll(3).M = EngFmt(SezF2b.McRit / 1000 * SezF2b.Comb(idComb).GammaPsiRit, 2)
        OutRiepSoll(3).T = 0


        OutRiepSoll(4).LabelRiga = "2c"
        OutRiepSoll(4).N = SezF2c.Comb(idComb).N
        OutRiepSoll(4).V = SezF2c.Comb(idComb).V
        OutRiepSoll(4).M = SezF2c.Comb(idComb).M
        OutRiepSoll(4).T = SezF2c.Comb(idComb).T

        ' Row 3a reads the cracked phase 3a section. The next row uses the uncracked one.
        OutRiepSoll(5).LabelRiga = "3a"
        OutRiepSoll(5).N = SezF3aCr.Comb(idComb).N
        OutRiepSoll(5).V = SezF3aCr.Comb(idComb).V
        OutRiepSoll(5).M = SezF3aCr.Comb(idComb).M
        OutRiepSoll(5).T = SezF3aCr.Comb(idComb).T

        ' N and M add the thermal terms to the uncracked 3a values. For example, N = 100, NcTerm =
        ' 20 and GammaPsiTerm = 0.5 give 100 + 20 × 0.5 = 110. The moment term is divided by 1000
        ' first. V and T are copied without change.
        OutRiepSoll(6).LabelRiga = "3a+Iso"
        OutRiepSoll(6).N = EngFmt((SezF3a.Comb(idComb).N + SezF3a.NcTerm * SezF3a.Comb(idComb).GammaPsiTerm), 2)
        OutRiepSoll(6).V = SezF3a.Comb(idComb).V
        OutRiepSoll(6).M = EngFmt((SezF3a.Comb(idComb).M + SezF3a.McTerm / 1000 * SezF3a.Comb(idComb).GammaPsiTerm), 2)
        OutRiepSoll(6).T = SezF3a.Comb(idComb).T

        ' Combination indices up to 11 show the single 3b result and the verification totals from
        ' VerComb. Higher indices show the 3b max and min envelope values instead.
        If idComb <= 11 Then
            OutRiepSoll(7).LabelRiga = "3b"
            OutRiepSoll(7).N = SezF3b.Comb(idComb).N
            OutRiepSoll(7).V = SezF3b.Comb(idComb).V
            OutRiepSoll(7).M = SezF3b.Comb(idComb).M
            OutRiepSoll(7).T = SezF3b.Comb(idComb).T

            OutRiepSoll(8).LabelRiga = My.Resources.FormOutput_Msg128
            OutRiepSoll(8).N = SezF3b.VerComb(idComb).NEdtot
            OutRiepSoll(8).V = SezF3b.VerComb(idComb).VEdtot
            OutRiepSoll(8).M = SezF3b.VerComb(idComb).MEdtot
            OutRiepSoll(8).T = SezF3b.VerComb(idComb).TEdtot
        Else
            OutRiepSoll(7).LabelRiga = "3bMax"
            OutRiepSoll(7).N = SezF3b.Comb(idComb).N_max
            OutRiepSoll(7).V = SezF3b.Comb(idComb).V_max
            OutRiepSoll(7).M = SezF3b.Comb(idComb).M_max
            OutRiepSoll(7).T = SezF3b.Comb(idComb).T_max

            OutRiepSoll(8).LabelRiga = "3bMin"
            OutRiepSoll(8).N = SezF3b.Comb(idComb).N_min
            OutRiepSoll(8).V = SezF3b.Comb(idComb).V_min
            OutRiepSoll(8).M = SezF3b.Comb(idComb).M_min
            OutRiepSoll(8).T = SezF3b.Comb(idComb).T_min
        End If

    End Sub
    ''' <summary>
    ''' Shows each phase's DeltaM divided by 1000, to 2 digits, for the uncracked and cracked
    ''' section variants. Phase 1 fills both of its labels from the same uncracked SezioneF1 value.
    ''' </summary>
    Private Sub AggiornaDeltaM()

        Dim idComb As Integer = ListComb.SelectedIndex                 'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        With CType(Me.MdiParent, FormPrincipale)

            If idComb > -1 And idSez > -1 Then

                Dim CL_Eff As Integer = .SezioneF3b(idSez).VerComb(idComb).Classe
                TblDeltaMshiftAn.Enabled = True
                LblMomAgg.Enabled = True

                LblCrakF1.Text = EngFmt(.SezioneF1(idSez).Comb(idComb).DeltaM / 1000, 2)
                LblUnCrakF1.Text = EngFmt(.SezioneF1(idSez).Comb(idComb).DeltaM / 1000, 2)

                LblUnCrakF2a.Text = EngFmt(.SezioneF2a(idSez).Comb(idComb).DeltaM / 1000, 2)
                LblCrakF2a.Text = EngFmt(.SezioneF2aCraked(idSez).Comb(idComb).DeltaM / 1000, 2)

                LblUnCrakF2b.Text = EngFmt(.SezioneF2b(idSez).Comb(idComb).DeltaM / 1000, 2)
                LblCrakF2b.Text = EngFmt(.SezioneF2bCraked(idSez).Comb(idComb).DeltaM / 1000, 2)

                LblUnCrakF2c.Text = EngFmt(.SezioneF2c(idSez).Comb(idComb).DeltaM / 1000, 2)
                LblCrakF2c.Text = EngFmt(.SezioneF2cCraked(idSez).Comb(idComb).DeltaM / 1000, 2)

                LblUnCrakF3a.Text = EngFmt(.SezioneF3a(idSez).Comb(idComb).DeltaM / 1000, 2)
                LblCrakF3a.Text = EngFmt(.SezioneF3aCraked(idSez).Comb(idComb).DeltaM / 1000, 2)

                LblUnCrakF3b.Text = EngFmt(.SezioneF3b(idSez).Comb(idComb).DeltaM / 1000, 2)
                LblCrakF3b.Text = EngFmt(.SezioneF3bCraked(idSez).Comb(idComb).DeltaM / 1000, 2)

            End If

        End With

    End Sub

    ''' <summary>
    ''' Compares the web slenderness hw/tw with the limit 31 / eta × Epsaw × √Ktau. For example, eta
    ''' = 1.2, Epsaw = 0.81 and Ktau = 5.34 give about 48.35. It is limited to combination indices 0
    ''' to 3; any other selection blanks the panel.
    ''' </summary>
    Private Sub AggiornaShearBucklingTest()

        'Shear Buckling Test

        Dim idComb As Integer = ListComb.SelectedIndex                 'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        If idComb > -1 And idComb <= 3 And idSez > -1 Then

            Dim LimCheckSB As Double
            Dim HtratioSB As Double

            With CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez)

                LimCheckSB = 31 / .eta * .Epsaw * Sqrt(.VerComb(idComb).Ktau)
                HtratioSB = .hwr / .twr

                Lblhtratio.Text = Round(HtratioSB, 3)
                LblChkShBuck.Text = Round(LimCheckSB, 3)

                ' The symbol shows "<" only when the ratio is strictly below the limit; equality
                ' shows ">".
                LblChkShBuckSymb.Text = IIf(HtratioSB < LimCheckSB, "<", ">")

                ' The red or green verdict, and whether the buckling group is enabled, come from
                ' the stored IsToEvalShearBuckling flag, not from the comparison just displayed.
                If .VerComb(idComb).IsToEvalShearBuckling <> 0 Then
                    LblNeedShearBuck.Visible = True
                    LblNeedShearBuck.Text = My.Resources.FormOutput_Msg38
                    LblNeedShearBuck.ForeColor = Color.Red

                    GrpShearBukling.Enabled = True
                    PicVbfRd.Enabled = True
                    PicVbwRd.Enabled = True
                    PicVbRd.Enabled = True
                Else
                    LblNeedShearBuck.Visible = True
                    LblNeedShearBuck.Text = My.Resources.FormOutput_Msg39
                    LblNeedShearBuck.ForeColor = Color.Green

                    GrpShearBukling.Enabled = False
                    PicVbfRd.Enabled = False
                    PicVbwRd.Enabled = False
                    PicVbRd.Enabled = False
                End If

                Lblahratio.Text = "a/hw= " & Round(.a / .hwr, 3)
                LblEta.Text = "eta= " & Round(.eta, 3)
                LblIsl.Text = "Isl= " & EngFmt(.VerComb(idComb).IslribTot_15eps, 3) & " mm^4"
                LblKtausl.Text = "Ktausl= " & Round(.VerComb(idComb).Ktausl, 3)
                LblKtau.Text = "Ktau= " & Round(.VerComb(idComb).Ktau, 3)
                LblEpsaw.Text = "Epsw= " & Round(.Epsaw, 3)

            End With

            TblLayoutShearBuck1.Visible = True

        Else

            LblChkShBuckSymb.Text = ""
            Lblhtratio.Text = ""
            LblChkShBuck.Text = ""
            LblNeedShearBuck.Text = ""
            Lblahratio.Text = ""
            LblEta.Text = ""
            LblIsl.Text = ""
            LblKtausl.Text = ""
            LblKtau.Text = ""
            LblEpsaw.Text = ""

            TblLayoutShearBuck1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Shows the shear buckling resistance terms stored in the selected combination's verification.
    ''' Like the test panel, it is limited to combination indices 0 to 3.
    ''' </summary>
    Private Sub AggiornaShearBucklingResistance()

        'Calcolo del taglio resistente con buckling a taglio (se presente)

        Dim idComb As Integer = ListComb.SelectedIndex                'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        If idComb > -1 And idComb <= 3 And idSez > -1 Then

            With CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez).VerComb(idComb)

                LblVbRd.Text = "= " & EngFmt(.VbRd, 3) & " N"

                If .IsToEvalShearBuckling <> 0 Then
                    ' The formula image is chosen by the same buckling flag and is read from the
                    ' Bmp folder under the main form's RefAppPath on each refresh, so both files
                    ' must exist there.
                    PicVRd.Image = Image.FromFile(CType(Me.MdiParent, FormPrincipale).RefAppPath & "/Bmp/VRdShBuck.jpg")
                Else
                    PicVRd.Image = Image.FromFile(CType(Me.MdiParent, FormPrincipale).RefAppPath & "/Bmp/VRdNOShBuck.jpg")
                End If

                LblVbwRd.Text = "= " & EngFmt(.VbwRd, 3) & " N"
                Lblchiw.Text = "chiw= " & Round(.chiw, 3)
                LblTaucr.Text = "taucr= " & Round(.taucr, 2) & " N/mm^2"
                ' lambdaw is shown alone for one panel, or as the max over the stiffened value and
                ' each subpanel for 2 or 3 panels. Any other sZNPanel value leaves the label's
                ' earlier text in place.
                If .sZNPanel = 1 Then
                    LblLambdaw.Text = "lambdaw= " & Round(.lambdawsg, 3)
                End If
                If .sZNPanel = 2 Then
                    LblLambdaw.Text = "lambdaw= " & Round(.lambdawsg, 3) & "=" & vbLf & "= max{" & Round(.lambdawsg_stiff, 3) & ", " & Round(.SubPannel1.lambdawsgi, 3) & ", " & Round(.SubPannel2.lambdawsgi, 3) & "}"
                End If
                If .sZNPanel = 3 Then
                    LblLambdaw.Text = "lambdaw= " & Round(.lambdawsg, 3) & "=" & vbLf & "= max{" & Round(.lambdawsg_stiff, 3) & ", " & Round(.SubPannel1.lambdawsgi, 3) & ", " & Round(.SubPannel2.lambdawsgi, 3) & ", " & Round(.SubPannel3.lambdawsgi, 3) & "}"
                End If

                LblVbfRd.Text = "= " & EngFmt(.VbfRd, 3) & " N"
                Lblc.Text = "c= " & Round(.c, 3) & " mm"

                ' Classes up to 2 use MEdtot, divided by Mplf/1000, which is the same scale as the
                ' MfRd label. Higher classes use MEdtoteq, with both numerator and denominator
                ' unscaled.
                If .Classe <= 2 Then
                    LblMEdsh.Text = "MEd= " & EngFmt(.MEdtot, 3) & " Nm"
                    LblMeMfratio.Text = "MEd/MfRd= " & Round(.MEdtot / (.Mplf / 1000), 3)
                Else
                    LblMEdsh.Text = "MEd,eq= " & EngFmt(.MEdtoteq / 1000, 3) & " Nm"
                    LblMeMfratio.Text = "MEd/MfRd= " & Round(.MEdtoteq / (.Mplf), 3)
                End If

                LblMfRd.Text = "Mf,Rd= " & EngFmt(.Mplf / 1000, 3) & " Nm"

                LblRigidEndPost.Text = My.Resources.FormOutput_Msg40 & IIf(CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez).IsRigidEndPost, My.Resources.FormOutput_Msg41, My.Resources.FormOutput_Msg42)

            End With

            TblLayoutShearBuck2.Visible = True

        Else

            Lblc.Text = ""
            LblVbRd.Text = ""
            LblVbwRd.Text = ""
            Lblchiw.Text = ""
            LblTaucr.Text = ""
            LblLambdaw.Text = ""
            LblVbRd.Text = ""
            LblVbfRd.Text = ""
            LblMEdsh.Text = ""
            LblMeMfratio.Text = ""
            LblMfRd.Text = ""
            LblRigidEndPost.Text = ""

            TblLayoutShearBuck2.Visible = False


        End If

    End Sub

    ''' <summary>
    ''' Shows the plastic shear resistance VplRd with the web yield strength and gammaM0, for
    ''' combination indices 0 to 3 only. gammaM0 comes from the main form's single Acciaio object,
    ''' not from the selected section.
    ''' </summary>
    Private Sub AggiornaTaglioPlastico()

        'Taglio Plastico

        Dim idComb As Integer = ListComb.SelectedIndex                 'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        If idComb > -1 And idComb <= 3 And idSez > -1 Then
            LblVplRd.Text = "= " & EngFmt(CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez).VerComb(idComb).VplRd, 3) & " N"
            Lblfyaw.Text = "fyw=" & Round(CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez).fyaw, 0) & " N/mm^2"
            LblGammaM0.Text = "gammaM0=" & Round(CType(Me.MdiParent, FormPrincipale).Acciaio.gammaM0, 2)
            TblLayoutTaglioPlastico.Visible = True
        Else
            LblVplRd.Text = ""
            Lblfyaw.Text = ""
            LblGammaM0.Text = ""
            TblLayoutTaglioPlastico.Visible = False
        End If

    End Sub


End Class
