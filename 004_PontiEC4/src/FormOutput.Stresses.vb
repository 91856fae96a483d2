Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ' The choice of section, combination or page refills the page on view.
    Private Sub LstSezioni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstSezioni.SelectedIndexChanged, ListComb.SelectedIndexChanged, TabVerifiche.SelectedIndexChanged
        ' Only a real selection updates LastIdSezSelected; an index of -1, as while the list is
        ' empty or being refilled, keeps the last section chosen.
        If LstSezioni.SelectedIndex > -1 Then LastIdSezSelected = LstSezioni.SelectedIndex
        ' Only the page on view is rebuilt, and its routines run in the order listed, so the other
        ' pages keep their old contents until they are shown. A change of section or combination
        ' runs this same dispatch.
        Select Case TabVerifiche.SelectedTab.Name
            Case TabTensioni.Name : AggiornaTensioni() : AggiornaRiepilogoSoll() : AggiornaDeltaM() : AggiornaEffettiPrimari()
            Case TabCarGeom2.Name : AggiornaCarttGeom() : AggiornaDepGlobaleLocale() : DisegmaDiagrammaTensioni()
            Case TabCarGeom0.Name : AggiornaTabellaFlange() : AggiornaTabellaInstLocaleFlange() : AggiornaTabellaStiffnersFlange() : AggiornaTabellaCoeffRiduzione()
            Case TabCarGeom1.Name : AggiornaTabellaPannelli() : AggiornaTabellaParteCompressa() : AggiornaTabellaParteCompressaDepInstLocale() : AggiornaTabellaCompGlobaleRibs() : AggiornaTabellaCoeffRidInstabGlobale()
            Case TabMplN.Name : AggiornaGraficoMplN()
            Case TabTaglio.Name : AggiornaShearBucklingTest() : AggiornaShearBucklingResistance() : AggiornaTaglioPlastico() : AggiornaInterazioneVM()
            Case TabPage1.Name : AggiornaTorsBucklSitffeners() : AggiornaIvertStiffMin() : AggiornaStreghtVertStiff()
            Case TabPioli.Name : AggiornaVerificaPioli() : AggiornaPioliZonaPlastica() : AggiornaPioliDeckEnds()
            Case TabWebB.Name : AggiornaTabellaWebBreathing()
            Case TabSLF1.Name : AggiornaFaticaPioli() : AggiornaFaticaArmature()
            Case TabSLF2.Name : AggiornaFaticaCarpenteria()
            Case TabVerPlastica.Name : AggiornaVerPlastica()
        End Select
    End Sub

    ' The user's choice of effective stresses, kept while a combination without them locks the options
    Private IsTensioniEfficaci As Boolean

    Private Sub OptTensioniEfficaci_CheckedChanged(sender As Object, e As EventArgs) Handles OptTensioniEfficaci.CheckedChanged
        ' AggiornaTensioni disables the option before it sets Checked in code, so this exit keeps
        ' those changes from overwriting IsTensioniEfficaci or calling AggiornaTensioni again.
        If Not OptTensioniEfficaci.Enabled Then Exit Sub
        IsTensioniEfficaci = OptTensioniEfficaci.Checked
        AggiornaTensioni()
    End Sub

    ''' <summary>
    ''' Fills OutSigma with the nine fibres, top (8) to bottom (0), of the chosen section and
    ''' combination, gross or effective as the options say, as the report's stress table does.
    ''' Where the analysis gives no effective stresses (the rule of AggiornaCarttGeom) the gross
    ''' ones show, the options locked on Gross. The elastic check beneath follows.
    ''' </summary>
    Private Sub AggiornaTensioni()
        Dim t As Integer = ListComb.SelectedIndex
        Dim s As Integer = LstSezioni.SelectedIndex
        ' With no combination or no section selected, the table and the elastic check keep their
        ' previous contents.
        If t < 0 Or s < 0 Then Exit Sub
        With CType(MdiParent, FormPrincipale)
            ' The array order sets the columns: index 0 is F1, then uncracked/cracked pairs for
            ' F2a, F2b, F2c, F3a and F3b, so F(9) and F(10) are F3b uncracked and cracked.
            Dim F() As CSollecitazioni = {.SezioneF1(s).Comb(t), .SezioneF2a(s).Comb(t), .SezioneF2aCraked(s).Comb(t), .SezioneF2b(s).Comb(t), .SezioneF2bCraked(s).Comb(t),
                .SezioneF2c(s).Comb(t), .SezioneF2cCraked(s).Comb(t), .SezioneF3a(s).Comb(t), .SezioneF3aCraked(s).Comb(t), .SezioneF3b(s).Comb(t), .SezioneF3bCraked(s).Comb(t)}
            ' Both the gross and the effective check values come from the F3b verification of
            ' combination t.
            Dim V As CVerifiche = .SezioneF3b(s).VerComb(t)
            Dim c3 As CSollecitazioni = F(9), c3cr As CSollecitazioni = F(10)
            ' Set while disabled, so that the handler keeps the user's choice for the next combination
            Dim Ef As Boolean = IsEfficaceInComb(V, t)
            OptTensioniLorde.Enabled = False
            OptTensioniEfficaci.Enabled = False
            ' Example: the user chose Effective and this combination has none, so Ef is False.
            ' Gross is shown and both options are locked, but IsTensioniEfficaci stays True, so
            ' the next combination with effective stresses shows them again.
            OptTensioniEfficaci.Checked = Ef And IsTensioniEfficaci
            OptTensioniLorde.Checked = Not OptTensioniEfficaci.Checked
            OptTensioniLorde.Enabled = Ef
            OptTensioniEfficaci.Enabled = Ef
            ' From here Ef is what the options show, and it picks the gross or effective source
            ' for every value below.
            Ef = OptTensioniEfficaci.Checked
            OutSigma.Clear()
            ' Fibre 8 comes first, so the nine rows read from top to bottom.
            For i As Integer = 8 To 0 Step -1
                Dim Sg(10) As Double
                For k As Integer = 0 To 10
                    ' IIf evaluates both branches, so the gross and effective values are both read
                    ' every time; the chosen one is rounded to one decimal, e.g. 123.456 gives
                    ' 123.5.
                    Sg(k) = Math.Round(IIf(Ef, F(k).SigmaEff(i), F(k)(i)), 1)
                Next
                Dim r As New CSigmaOutput
                With r
                    .NomeFibra = "σ" & i
                    .SigmaF1 = Sg(0) : .SigmaF2aUncracked = Sg(1) : .SigmaF2aCracked = Sg(2)
                    .SigmaF2bUncracked = Sg(3) : .SigmaF2bCracked = Sg(4) : .SigmaF2cUncracked = Sg(5) : .SigmaF2cCracked = Sg(6)
                    .SigmaF3aUncracked = Sg(7) : .SigmaF3aCracked = Sg(8) : .SigmaF3bUncracked = Sg(9) : .SigmaF3bCracked = Sg(10)
                    ' The F2 and F3 totals, like the delta below, are read from uncracked F3b
                    ' only.
                    .SigmaF2tot = Math.Round(IIf(Ef, c3.SigmaEffTotF2(i), c3.SigmaTotF2(i)), 1)
                    .SigmaF3tot = Math.Round(IIf(Ef, c3.SigmaEffTotF3(i), c3.SigmaTotF3(i)), 1)
                    ' The utilisation and the safety coefficient keep three decimals, while the
                    ' stresses keep one.
                    .eta = Math.Round(IIf(Ef, V.eta1iEff(i), V.eta1iLrd(i)), 3)
                    .SigmaIdeale = Math.Round(IIf(Ef, V.SigIdEff(i), V.SigId(i)), 1)
                    .CoefSicSigId = Math.Round(IIf(Ef, V.CoefSicSigIdEff(i), V.CoefSicSigId(i)), 3)
                    ' The uncracked envelopes come from c3 and the cracked ones from c3cr.
                    .SigmaF3bUncrackedMAX = Math.Round(IIf(Ef, c3.Sigma_maxEff(i), c3.Sigma_max(i)), 1)
                    .SigmaF3bCrackedMAX = Math.Round(IIf(Ef, c3cr.Sigma_maxEff(i), c3cr.Sigma_max(i)), 1)
                    .SigmaF3bUncrackedMIN = Math.Round(IIf(Ef, c3.Sigma_minEff(i), c3.Sigma_min(i)), 1)
                    .SigmaF3bCrackedMIN = Math.Round(IIf(Ef, c3cr.Sigma_minEff(i), c3cr.Sigma_min(i)), 1)
                    .SigmaTotF3UnCracked_max = Math.Round(IIf(Ef, c3.SigmaEffTot_max(i), c3.SigmaTot_max(i)), 1)
                    .SigmaTotF3Cracked_max = Math.Round(IIf(Ef, c3cr.SigmaEffTot_max(i), c3cr.SigmaTot_max(i)), 1)
                    .SigmaTotF3UnCracked_min = Math.Round(IIf(Ef, c3.SigmaEffTot_min(i), c3.SigmaTot_min(i)), 1)
                    .SigmaTotF3Cracked_min = Math.Round(IIf(Ef, c3cr.SigmaEffTot_min(i), c3cr.SigmaTot_min(i)), 1)
                    .DeltaSigmaTau = Math.Round(IIf(Ef, c3.DeltaSigmaEffTotF3(i), c3.DeltaSigmaTotF3(i)), 1)
                End With
                OutSigma.Add(r)
            Next
        End With
        ' The same list was cleared and refilled in place, so ResetBindings tells the bound grid
        ' to read its values again; False means the columns themselves have not changed.
        CSigmaOutputBindingSource.DataSource = OutSigma
        CSigmaOutputBindingSource.ResetBindings(False)
        ' The elastic check is refreshed last, for the same section and combination as the table.
        AggiornaVerElastica()
    End Sub

End Class
