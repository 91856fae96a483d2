' Runs the effective-property and stress calculations for one section index and one combination
' index across the phase sections SezioneF1 to SezioneF3b and the cracked copies of F2a to F3b,
' each held in a list indexed by section. Force input is kept in list properties of frmSollec,
' with one entry per section. The two Clona routines copy one such list, element by element, into
' the Comb slot of the matching phase-section list. Chk_Change_Termal_Maxmin swaps a max/min pair
' when adding thermal moment reverses their order, and AddClassiInpSoll grows every input list and
' the report options by one entry for a new section.
Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' idi selects the section in every phase list, and idj selects the combination slot in each
    ''' section's Comb. The work runs in three stages: effective characteristics for all eleven
    ''' phase sections, then their effective stresses, then one call that combines the totals.
    ''' Combination indices from 12 up take the fatigue routines for F3b and for the totals, while
    ''' all other phases use the standard routine at every index.
    ''' </summary>
    Sub CarattEff_TensioniEff(idi As Integer, idj As Integer, IsWbEff As Boolean)
        ' Each of the eleven calls passes SezioneF3b(idi).VerComb(idj), never the section's own
        ' VerComb, so the F3b verification record for this combination drives the effective
        ' characteristics of every phase, cracked ones included.
        Calc_Caratteristiche_Efficaci(SezioneF1(idi), SezioneF1(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF2a(idi), SezioneF2a(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF2b(idi), SezioneF2b(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF2c(idi), SezioneF2c(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF3a(idi), SezioneF3a(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF3b(idi), SezioneF3b(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)

        ' Cracked sections exist here only for F2a, F2b, F2c, F3a and F3b; F1 has no cracked
        ' counterpart in this sequence.
        Calc_Caratteristiche_Efficaci(SezioneF2aCraked(idi), SezioneF2aCraked(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF2bCraked(idi), SezioneF2bCraked(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF2cCraked(idi), SezioneF2cCraked(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF3aCraked(idi), SezioneF3aCraked(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)
        Calc_Caratteristiche_Efficaci(SezioneF3bCraked(idi), SezioneF3bCraked(idi).Comb(idj), SezioneF3b(idi).VerComb(idj), IsWbEff)

        ' Btot is the total effective top-flange width, taken from the F3b section alone and
        ' shared by every phase below. It is the sum of each flange width times its reduction
        ' factor, for example 2.0 * 0.8 + 1.5 * 0.9 = 2.95.
        Dim Btot As Double
        ' Combination indices 0 to 3 use the betaSLU factors, and every higher index, fatigue
        ' included, uses betaSLE.
        If idj < 4 Then
            Btot = SezioneF3b(idi).TopFlangeSX.b * SezioneF3b(idi).TopFlangeSX.betaSLU + SezioneF3b(idi).TopFlangeDX.b * SezioneF3b(idi).TopFlangeDX.betaSLU
        Else
            Btot = SezioneF3b(idi).TopFlangeSX.b * SezioneF3b(idi).TopFlangeSX.betaSLE + SezioneF3b(idi).TopFlangeDX.b * SezioneF3b(idi).TopFlangeDX.betaSLE
        End If
        CalcolaTensioniEfficaci(SezioneF1(idi), SezioneF1(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF2a(idi), SezioneF2a(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF2b(idi), SezioneF2b(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF2c(idi), SezioneF2c(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF3a(idi), SezioneF3a(idi).Comb(idj), Btot)
        ' Only the F3b phase switches to the fatigue stress routine at index 12 and above; F1 to
        ' F3a keep the standard routine with the same Btot.
        If idj < 12 Then
            CalcolaTensioniEfficaci(SezioneF3b(idi), SezioneF3b(idi).Comb(idj), Btot)
        Else
            CalcolaTensioniEfficaciFase3bFatica(SezioneF3b(idi), SezioneF3b(idi).Comb(idj), Btot)
        End If

        CalcolaTensioniEfficaci(SezioneF2aCraked(idi), SezioneF2aCraked(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF2bCraked(idi), SezioneF2bCraked(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF2cCraked(idi), SezioneF2cCraked(idi).Comb(idj), Btot)
        CalcolaTensioniEfficaci(SezioneF3aCraked(idi), SezioneF3aCraked(idi).Comb(idj), Btot)
        ' The cracked F3b section follows the same index 12 threshold as the uncracked one, so
        ' both F3b variants always take the same path for a given combination.
        If idj < 12 Then
            CalcolaTensioniEfficaci(SezioneF3bCraked(idi), SezioneF3bCraked(idi).Comb(idj), Btot)
        Else
            CalcolaTensioniEfficaciFase3bFatica(SezioneF3bCraked(idi), SezioneF3bCraked(idi).Comb(idj), Btot)
        End If

        ' The totals receive all eleven sections together with Perm, Acciaio and Ferro, so they
        ' run after every per-section stress call above. Only the non-fatigue variant is given
        ' IsAddTensionStiffening; the fatigue variant has no such argument.
        If idj < 12 Then
            CalcolaTensioniElasticheTotaliEfficaci(SezioneF1(idi), SezioneF2a(idi), SezioneF2b(idi), SezioneF2c(idi), SezioneF3a(idi), SezioneF3b(idi),
                                                   SezioneF2aCraked(idi), SezioneF2bCraked(idi), SezioneF2cCraked(idi), SezioneF3aCraked(idi), SezioneF3bCraked(idi),
                                                   idj, Perm, Acciaio, Ferro, IsAddTensionStiffening)
        Else
            CalcolaTensioniElasticheTotaliFaticaEfficaci(SezioneF1(idi), SezioneF2a(idi), SezioneF2b(idi), SezioneF2c(idi), SezioneF3a(idi), SezioneF3b(idi),
                                                         SezioneF2aCraked(idi), SezioneF2bCraked(idi), SezioneF2cCraked(idi), SezioneF3aCraked(idi), SezioneF3bCraked(idi),
                                                         idj, Perm, Acciaio, Ferro)
        End If

    End Sub

    ''' <summary>
    ''' Keeps the Mmax record larger than the Mmin record once each moment includes its thermal
    ''' share McTerm / 1000 * GammaPsiTerm. When the order is reversed, the routine swaps N, V, M, T
    ''' and GammaPsiTerm between the two records.
    ''' </summary>
    Sub Chk_Change_Termal_Maxmin(ByRef SezCombMMax As CSollecitazioni, ByRef SezCombMmin As CSollecitazioni, ByVal McTerm As Double)
        ' Strict less-than means equal totals are left unswapped. With McTerm = 30000, max M = 100
        ' with factor 0.6 gives 118, and min M = 80 with factor 1.5 gives 125, so the pair is
        ' swapped.
        If SezCombMMax.M + McTerm / 1000 * SezCombMMax.GammaPsiTerm < SezCombMmin.M + McTerm / 1000 * SezCombMmin.GammaPsiTerm Then
            ' The max values are held in locals before being overwritten, because the assignments
            ' below replace them with the min values.
            Dim N As Double = SezCombMMax.N
            Dim V As Double = SezCombMMax.V
            Dim M As Double = SezCombMMax.M
            Dim T As Double = SezCombMMax.T
            Dim G As Double = SezCombMMax.GammaPsiTerm

            ' NomeSezione and GammaPsiRit are not part of the swap, so each record keeps its own
            ' name and GammaPsiRit.
            SezCombMMax.N = SezCombMmin.N
            SezCombMMax.V = SezCombMmin.V
            SezCombMMax.M = SezCombMmin.M
            SezCombMMax.T = SezCombMmin.T
            SezCombMMax.GammaPsiTerm = SezCombMmin.GammaPsiTerm

            SezCombMmin.N = N
            SezCombMmin.V = V
            SezCombMmin.M = M
            SezCombMmin.T = T
            SezCombMmin.GammaPsiTerm = G
        End If
    End Sub

    ''' <summary>
    ''' Copies force components, name and both gamma factors from input entry i into
    ''' SezFase(i).Comb(idComb) for every section. The loop bound comes from SezFase.Count, so the
    ''' input list needs at least that many entries. The fields are written one by one into the
    ''' existing Comb object, so any other fields of that object keep their values.
    ''' </summary>
    Sub Clona_DA_Inpsoll_A_SezFaseComb(ByVal InpSollFaseComb As List(Of CSollecitazioni), ByVal SezFase As List(Of CSezioneFase), ByVal idComb As Integer)
        For i As Integer = 0 To SezFase.Count - 1
            SezFase(i).Comb(idComb).N = InpSollFaseComb(i).N
            SezFase(i).Comb(idComb).V = InpSollFaseComb(i).V
            SezFase(i).Comb(idComb).M = InpSollFaseComb(i).M
            SezFase(i).Comb(idComb).T = InpSollFaseComb(i).T

            ' The name and gamma factors travel with the forces, so a later thermal max/min swap
            ' sees the factor that belongs to this combination.
            SezFase(i).Comb(idComb).NomeSezione = InpSollFaseComb(i).NomeSezione
            SezFase(i).Comb(idComb).GammaPsiRit = InpSollFaseComb(i).GammaPsiRit
            SezFase(i).Comb(idComb).GammaPsiTerm = InpSollFaseComb(i).GammaPsiTerm
        Next
    End Sub

    ''' <summary>
    ''' Fatigue version of the copy: fills the _max fields from the max list and the _min fields
    ''' from the min list for slot idComb of each section. When IsApllyFactor is set, every force
    ''' component is multiplied by that section's FattTrafficoArm, so M = 200 with a factor of 1.2
    ''' gives 240; otherwise the factor is 1.0 and the values pass through unchanged.
    ''' </summary>
    Sub Clona_DA_Inpsoll_A_SezFase3bFatica(ByVal InpSollFaseCombMax As List(Of CSollecitazioni), ByVal InpSollFaseCombMin As List(Of CSollecitazioni), ByVal SezFase As List(Of CSezioneFase), ByVal idComb As Integer, Optional IsApllyFactor As Boolean = False)
        For i As Integer = 0 To SezFase.Count - 1
            ' IIf evaluates both of its arguments before choosing, so FattTrafficoArm is read even
            ' when the flag is off.
            SezFase(i).Comb(idComb).N_max = InpSollFaseCombMax(i).N * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)
            SezFase(i).Comb(idComb).V_max = InpSollFaseCombMax(i).V * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)
            SezFase(i).Comb(idComb).M_max = InpSollFaseCombMax(i).M * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)
            SezFase(i).Comb(idComb).T_max = InpSollFaseCombMax(i).T * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)

            SezFase(i).Comb(idComb).N_min = InpSollFaseCombMin(i).N * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)
            SezFase(i).Comb(idComb).V_min = InpSollFaseCombMin(i).V * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)
            SezFase(i).Comb(idComb).M_min = InpSollFaseCombMin(i).M * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)
            SezFase(i).Comb(idComb).T_min = InpSollFaseCombMin(i).T * IIf(IsApllyFactor, SezFase(i).FattTrafficoArm, 1.0)

            ' Name and gamma factors come from the min list only and are never scaled; the max
            ' list supplies forces alone.
            SezFase(i).Comb(idComb).NomeSezione = InpSollFaseCombMin(i).NomeSezione
            SezFase(i).Comb(idComb).GammaPsiRit = InpSollFaseCombMin(i).GammaPsiRit
            SezFase(i).Comb(idComb).GammaPsiTerm = InpSollFaseCombMin(i).GammaPsiTerm
        Next
    End Sub

    ''' <summary>
    ''' Registers a new section by appending one blank entry to the report options and to each
    ''' force-input list in frmSollec, then naming every new entry NomeSez. Each naming step reads
    ''' index idSez right after the append, so idSez must equal each list's count before the call;
    ''' any other value names a different entry or is out of range.
    ''' </summary>
    Sub AddClassiInpSoll(ByVal NomeSez As String, ByVal idSez As Integer)
        ' The report option list grows in step with the force lists so that report index idSez
        ' refers to the same section.
        frmReport.OpzioniReport.Add(New COpzioniReport)
        frmReport.OpzioniReport(idSez).NomeSezione = NomeSez

        ' Each list in a group is appended before any is named, and every list gains exactly one
        ' entry per call, which keeps all lists the same length so a single section index
        ' addresses them all.
        frmSollec.SLUf_InpSollF1_Mmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2b_Mmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2c_Mmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3b_Mmax.Add(New CSollecitazioni)

        frmSollec.SLUf_InpSollF1_Mmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2b_Mmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2c_Mmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3b_Mmin.Add(New CSollecitazioni)

        frmSollec.SLUf_InpSollF1_Vmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2b_Vmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2c_Vmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3b_Vmax.Add(New CSollecitazioni)

        frmSollec.SLUf_InpSollF1_Vmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2b_Vmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF2c_Vmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLUf_InpSollF3b_Vmin.Add(New CSollecitazioni)

        ' Naming by idSez relies on the append above having put the new entry at position idSez in
        ' each list.
        frmSollec.SLUf_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3b_Mmax(idSez).NomeSezione = NomeSez


        frmSollec.SLUf_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3b_Mmin(idSez).NomeSezione = NomeSez

        frmSollec.SLUf_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3b_Vmax(idSez).NomeSezione = NomeSez

        frmSollec.SLUf_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLUf_InpSollF3b_Vmin(idSez).NomeSezione = NomeSez

        ' SLSc

        frmSollec.SLSc_InpSollF1_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2b_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2c_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3b_Mmax.Add(New CSollecitazioni)

        frmSollec.SLSc_InpSollF1_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2b_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2c_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3b_Mmin.Add(New CSollecitazioni)

        frmSollec.SLSc_InpSollF1_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2b_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2c_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3b_Vmax.Add(New CSollecitazioni)

        frmSollec.SLSc_InpSollF1_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2b_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF2c_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSc_InpSollF3b_Vmin.Add(New CSollecitazioni)

        ' The SLSc group has the same layout as SLUf: six phases times Mmax, Mmin, Vmax and Vmin,
        ' giving 24 lists.
        frmSollec.SLSc_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3b_Mmax(idSez).NomeSezione = NomeSez

        frmSollec.SLSc_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3b_Mmin(idSez).NomeSezione = NomeSez

        frmSollec.SLSc_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3b_Vmax(idSez).NomeSezione = NomeSez


        frmSollec.SLSc_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSc_InpSollF3b_Vmin(idSez).NomeSezione = NomeSez

        ' In the SLF group, F3b has two lists for each of Mmax, Mmin, Vmax and Vmin, suffixed
        ' _Mmax/_Mmin or _Vmax/_Vmin, so this group holds 28 lists instead of 24.
        frmSollec.SLF_InpSollF1_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2b_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2c_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Mmax_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Mmax_Mmin.Add(New CSollecitazioni)

        frmSollec.SLF_InpSollF1_Mmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2b_Mmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2c_Mmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Mmin_Mmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Mmin_Mmin.Add(New CSollecitazioni)

        frmSollec.SLF_InpSollF1_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2b_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2c_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Vmax_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Vmax_Vmin.Add(New CSollecitazioni)

        frmSollec.SLF_InpSollF1_Vmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2b_Vmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF2c_Vmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Vmin_Vmax.Add(New CSollecitazioni)
        frmSollec.SLF_InpSollF3b_Vmin_Vmin.Add(New CSollecitazioni)

        ' The F3b pair lists are named here alongside the single lists of the other phases, so
        ' every SLF list carries the section name at idSez.
        frmSollec.SLF_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Mmax_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Mmax_Mmin(idSez).NomeSezione = NomeSez

        frmSollec.SLF_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Mmin_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Mmin_Mmin(idSez).NomeSezione = NomeSez

        frmSollec.SLF_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Vmax_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Vmax_Vmin(idSez).NomeSezione = NomeSez

        frmSollec.SLF_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Vmin_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLF_InpSollF3b_Vmin_Vmin(idSez).NomeSezione = NomeSez

        ' The SLSf group returns to one list per phase and quantity, 24 lists, which brings the
        ' total for a call to 100 force lists plus the report option.
        frmSollec.SLSf_InpSollF1_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2b_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2c_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3a_Mmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3b_Mmax.Add(New CSollecitazioni)

        frmSollec.SLSf_InpSollF1_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2b_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2c_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3a_Mmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3b_Mmin.Add(New CSollecitazioni)

        frmSollec.SLSf_InpSollF1_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2b_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2c_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3a_Vmax.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3b_Vmax.Add(New CSollecitazioni)

        frmSollec.SLSf_InpSollF1_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2b_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF2c_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3a_Vmin.Add(New CSollecitazioni)
        frmSollec.SLSf_InpSollF3b_Vmin.Add(New CSollecitazioni)

        ' After this naming, every list touched by this routine holds a named entry at idSez, and
        ' no forces have been set on any of them yet.
        frmSollec.SLSf_InpSollF1_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2b_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2c_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3a_Mmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3b_Mmax(idSez).NomeSezione = NomeSez

        frmSollec.SLSf_InpSollF1_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2b_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2c_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3a_Mmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3b_Mmin(idSez).NomeSezione = NomeSez

        frmSollec.SLSf_InpSollF1_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2b_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2c_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3a_Vmax(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3b_Vmax(idSez).NomeSezione = NomeSez

        frmSollec.SLSf_InpSollF1_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2b_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF2c_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3a_Vmin(idSez).NomeSezione = NomeSez
        frmSollec.SLSf_InpSollF3b_Vmin(idSez).NomeSezione = NomeSez
    End Sub

End Class
