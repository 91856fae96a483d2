Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the stud fatigue group of TabSLF1 for the chosen section and fatigue combination
    ''' (12-15) as the report's stud fatigue check does. Other combinations, and sections without
    ''' a slab, have no stud fatigue check and hide the group.
    ''' </summary>
    Private Sub AggiornaFaticaPioli()

        Dim idComb As Integer = ListComb.SelectedIndex
        Dim idSez As Integer = LstSezioni.SelectedIndex
        GrbPioliFatica.Visible = False
        If idComb < 12 Or idComb > 15 Or idSez < 0 Then Exit Sub

        Dim Frm As FormPrincipale = CType(MdiParent, FormPrincipale)
        Dim Sez As CSezioneFase = Frm.SezioneF3b(idSez)
        If Sez.bcls <= 0 Then Exit Sub
        GrbPioliFatica.Visible = True

        With Sez.VerComb(idComb)
            LblDTauC.Text = Math.Round(Frm.FerroPioli.DeltaTauC, 2)
            LblDSigmaC.Text = Math.Round(Frm.FerroPioli.DeltaSigmaC, 2)
            LblGammaMfs.Text = Math.Round(Frm.FerroPioli.gammaMFs, 2)
            LblGammaMf.Text = Math.Round(Frm.Acciaio.gammaMf, 2)
            LblGammaFf_pioli.Text = Math.Round(Frm.FerroPioli.gammaFf, 2)
            LblLambdaV.Text = Math.Round(Frm.FerroPioli.LambdaV, 3)
            LblLambda.Text = Math.Round(Sez.LambdaCarpMom, 3)
            ' The ranges before the damage equivalence factors lambda v and lambda
            LblDTauP.Text = Math.Round(.DTauE_pioli / Frm.FerroPioli.LambdaV, 2)
            LblDSigP.Text = Math.Round(.DSigmaE_pioli / Sez.LambdaCarpMom, 2)
            LblDTauE.Text = Math.Round(.DTauE_pioli, 2)
            LblDSigE.Text = Math.Round(.DSigmaE_pioli, 2)
            LblDTE_DTc.Text = Math.Round(.CoefSicFatica1, 3)
            LblDSE_DSc.Text = Math.Round(.CoefSicFatica2, 3)
            ' CoefSicFatica3 is the interaction over its limit 1.3; shown against 1.3, as the report does
            LblDSEDTE_DScDTc.Text = Math.Round(.CoefSicFatica3 * 1.3, 3)

            ' As the report: the flange check and the interaction count only where the flange
            ' with the studs is in tension, otherwise the stud check alone decides.
            Dim IsOk As Boolean = .CoefSicFatica1 <= 1
            If Math.Max(Sez.Comb(idComb).SigmaTotF3_max(SigTf3.Studs), Sez.Comb(idComb).SigmaTotF3_min(SigTf3.Studs)) > 0 Then
                IsOk = IsOk And .CoefSicFatica2 <= 1 And .CoefSicFatica3 < 1
            End If
            LblChekPioliFatica.Text = IIf(IsOk, My.Resources.FormOutput_Msg57, My.Resources.FormOutput_Msg58)
            LblChekPioliFatica.ForeColor = IIf(IsOk, Color.Green, Color.Red)
        End With

    End Sub

    ''' <summary>
    ''' Fills the bar fatigue group of TabSLF1 for the chosen section and fatigue combination
    ''' (16-19) as the report's bar fatigue check does; hidden for the other combinations and for
    ''' sections without a slab.
    ''' </summary>
    Private Sub AggiornaFaticaArmature()

        Dim idComb As Integer = ListComb.SelectedIndex
        Dim idSez As Integer = LstSezioni.SelectedIndex
        GrbArmFatica.Visible = False
        If idComb < 16 Or idSez < 0 Then Exit Sub

        Dim Frm As FormPrincipale = CType(MdiParent, FormPrincipale)
        Dim Sez As CSezioneFase = Frm.SezioneF3b(idSez)
        If Sez.bcls <= 0 Then Exit Sub
        GrbArmFatica.Visible = True

        Dim Soll As CSollecitazioni = Sez.Comb(idComb)
        Dim SollCrk As CSollecitazioni = Frm.SezioneF3bCraked(idSez).Comb(idComb)
        Dim CfSic As Double = Sez.VerComb(idComb).CfSicFat_Arm

        LblGammaFfArm.Text = Math.Round(Frm.Ferro.gammaFf, 2)
        LblGammaMfArm.Text = Math.Round(Frm.Ferro.gammaMf, 2)
        LblDSigE_Arm.Text = Math.Round(Sez.VerComb(idComb).DSigE_Arm, 2)
        LblDSigRsk.Text = Math.Round(Frm.Ferro.DeltaSigmaRsk, 2)
        ' Stresses of the bars (fibre 7): with tension stiffening those of the cracked section
        ' plus the increment (scaled by the moment ratio for the minimum), as the report
        LblSigfmax.Text = Math.Round(IIf(Soll.IsTensionStiffening_max, SollCrk.SigmaTot_max(7) + Sez.DeltaSigmaSf_Fat, Soll.SigmaTot_max(7)), 2)
        LblSigfmin.Text = Math.Round(IIf(Soll.IsTensionStiffening_min, SollCrk.SigmaTot_min(7) + Soll.McEdminMcEdmaxRatio * Sez.DeltaSigmaSf_Fat, Soll.SigmaTot_min(7)), 2)
        LblStatoSolettaMax.Text = IIf(Soll.IsTensionStiffening_max, My.Resources.FormOutput_Msg73, My.Resources.FormOutput_Msg74)
        LblStatoSolettaMin.Text = IIf(Soll.IsTensionStiffening_min, My.Resources.FormOutput_Msg73, My.Resources.FormOutput_Msg74)
        LblLambdaS.Text = Math.Round(Sez.LambdaSArm, 3)
        LblDSE_DSR.Text = "= " & Math.Round(CfSic, 3)
        LblChkFaticaArmatura.Text = IIf(CfSic <= 1, My.Resources.FormOutput_Msg57, My.Resources.FormOutput_Msg58)
        LblChkFaticaArmatura.ForeColor = IIf(CfSic <= 1, Color.Green, Color.Red)

    End Sub

    ''' <summary>
    ''' Fills TabSLF2: the fatigue data of the structural steel of the chosen section and, for the
    ''' fatigue combinations 12-15, the check of its details, the rows of the report's table
    ''' (details with a reference strength only).
    ''' </summary>
    Private Sub AggiornaFaticaCarpenteria()

        Dim idComb As Integer = ListComb.SelectedIndex
        Dim idSez As Integer = LstSezioni.SelectedIndex
        If idSez < 0 Then Exit Sub

        Dim Frm As FormPrincipale = CType(MdiParent, FormPrincipale)
        Dim Sez As CSezioneFase = Frm.SezioneF3b(idSez)
        Dim GammaFf As Double = Frm.Acciaio.gammaFf

        LblGammaFCarpenteria1.Text = Math.Round(GammaFf, 2)
        LblLambdaCarpMom1.Text = Math.Round(Sez.LambdaCarpMom, 3)
        LblLambdaCarpShear1.Text = Math.Round(Sez.LambdaCarpShear, 3)
        LblksDsigRskPsup1.Text = Math.Round(Sez.DsigmaRs_PPsup, 2)
        LblksDsigRskPinf1.Text = Math.Round(Sez.DsigmaRs_PPinf, 2)
        LblGammaFCarpenteria.Text = LblGammaFCarpenteria1.Text
        LblGammaMCarpenteria.Text = Math.Round(Frm.Acciaio.gammaMf, 2)
        LblLambdaCarpMom.Text = LblLambdaCarpMom1.Text
        LblLambdaCarpShear.Text = LblLambdaCarpShear1.Text
        LblksDsigRskPsup.Text = LblksDsigRskPsup1.Text
        LblksDsigRskPinf.Text = LblksDsigRskPinf1.Text
        LblGammaFf_carp.Text = LblGammaFCarpenteria1.Text

        ' The details of the section; the 4th and 5th are the butt welds of the flanges, whose
        ' Delta sigma C is reduced by ks (t1, t2, e) to the values above.
        Dim IsVerifica As Boolean = idComb > 11 And idComb < 16
        Dim Dettagli()() As Object = FatigueSteelDetails(Sez, IIf(IsVerifica, idComb, 12), "Δτ")
        DGVCarpenteriaSLF1.Rows.Clear()
        DGVCarpenteriaSLF.Rows.Clear()
        DGVCarpenteriaSLF.Visible = IsVerifica
        For i As Integer = 0 To Dettagli.Length - 1
            Dim Det() As Object = Dettagli(i)
            If Det(2) > 0.0# Then
                Select Case i
                    Case 3 : DGVCarpenteriaSLF1.Rows.Add(Det(0), Sez.DsigmaRsk_PPsup, Sez.tks1_PPsup, Sez.tks2_PPsup, Sez.eks_PPsup)
                    Case 4 : DGVCarpenteriaSLF1.Rows.Add(Det(0), Sez.DsigmaRsk_PPinf, Sez.tks1_PPinf, Sez.tks2_PPinf, Sez.eks_PPinf)
                    Case Else : DGVCarpenteriaSLF1.Rows.Add(Det(0), Math.Round(Det(2), 2))
                End Select
                If IsVerifica Then
                    Dim r As Integer = DGVCarpenteriaSLF.Rows.Add(Det(0), Math.Round(GammaFf * Det(1), 2), Math.Round(Det(2) / Det(3), 2), Math.Round(Det(4), 3))
                    DGVCarpenteriaSLF.Item(3, r).Style.ForeColor = IIf(Det(4) <= 1.0#, Color.Green, Color.Red)
                End If
            End If
        Next

    End Sub

End Class
