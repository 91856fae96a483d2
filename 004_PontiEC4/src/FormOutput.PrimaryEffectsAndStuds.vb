Imports System.Math
Imports PontiEC4.Funzioni

Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the table of the primary effects of shrinkage (phase 2b) and temperature (phase 3a):
    ''' the imposed strain, N and M of the slab, and the factor gamma*psi of the chosen combination
    ''' that the summary of the internal forces applies to them.
    ''' </summary>
    Private Sub AggiornaEffettiPrimari()

        Dim idComb As Integer = ListComb.SelectedIndex                 'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        If idComb > -1 And idSez > -1 Then
            With CType(Me.MdiParent, FormPrincipale)
                ' The strain as CalcNcMcRit takes it: a computed one changes sign, a direct input not.
                LblEpsRit.Text = EngFmt(IIf(.Rit.IsCalcRitAuto, -.Rit.epstto, .Rit.epsttoInpDir), 3)
                LblEpsVarTerm.Text = EngFmt(.Perm.EpsTermica, 3)
                ' N in N; M divided by 1000 as in the summary of the internal forces.
                LblNrit.Text = EngFmt(.SezioneF2b(idSez).NcRit, 2)
                LblNVarTerm.Text = EngFmt(.SezioneF3a(idSez).NcTerm, 2)
                LblMrit.Text = EngFmt(.SezioneF2b(idSez).McRit / 1000, 2)
                LblMVarTerm.Text = EngFmt(.SezioneF3a(idSez).McTerm / 1000, 2)
                LblGamPsiRit.Text = Round(.SezioneF2b(idSez).Comb(idComb).GammaPsiRit, 2)
                LblGamPsiVarTerm.Text = Round(.SezioneF3a(idSez).Comb(idComb).GammaPsiTerm, 2)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Fills the studs in the plastic zone as the report's StudsPlasticCheck: only combination 1
    ''' (ULS Mmin) of a section of class 1 or 2 with a slab and a plastic zone length LSelSpl (m).
    ''' </summary>
    Private Sub AggiornaPioliZonaPlastica()

        Dim idComb As Integer = ListComb.SelectedIndex                 'idx della combinazione
        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        LblNpioliMetroZonapl.Text = ""
        LlbNB.Text = ""
        LblNelB.Text = ""
        LblNplB.Text = ""
        LblMEdpioli.Text = ""
        LblMplRd.Text = ""
        Lblkpioli.Text = ""
        LblMcEd.Text = ""
        LblMaEd.Text = ""
        LblMelRd.Text = ""

        If idComb = 1 And idSez > -1 Then
            With CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSez)
                If .bcls > 0 And .VerComb(1).Classe < 3 And .LSelSpl > 0 Then
                    Lblkpioli.Text = Round(.VerComb(1).k, 3)
                    LblMcEd.Text = EngFmt(.VerComb(1).MEdcPioli, 3) & " Nm"
                    LblMaEd.Text = EngFmt(.VerComb(1).MEdaPioli, 3) & " Nm"
                    LblMelRd.Text = EngFmt(.VerComb(1).MelRdPioli, 3) & " Nm"
                    ' As in the report, k outside 0 to 1 leaves the studs of the plastic zone out.
                    If .VerComb(1).k >= 0 And .VerComb(1).k <= 1 Then
                        ' Studs required per metre against the NPioliMetro provided.
                        Dim NpioliMetro As Double = .VerComb(1).NpioliZonaPlastica / .LSelSpl
                        LblNpioliMetroZonapl.Text = Round(NpioliMetro, 1) & IIf(.NPioliMetro >= NpioliMetro, " < ", " > ") & .NPioliMetro
                        LblNpioliMetroZonapl.ForeColor = IIf(.NPioliMetro >= NpioliMetro, Color.Green, Color.Red)
                        LlbNB.Text = EngFmt(.VerComb(1).NdiMEdPioli, 3) & " N"
                        LblNelB.Text = EngFmt(.VerComb(1).NelB, 3) & " N"
                        LblNplB.Text = EngFmt(.NplSoletta, 3) & " N"
                        LblMEdpioli.Text = EngFmt(.VerComb(1).MEdeqtotPioli, 3) & " Nm"
                        LblMplRd.Text = EngFmt(Abs(.VerComb(1).Mpl) / 1000, 3) & " Nm"
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Fills the studs at the deck ends as the report's StudsDeckEnds: the shear flows of shrinkage
    ''' and temperature and the studs they need per metre. The check holds for a section within
    ''' bcls of either end of the deck, as in the summary of the checks.
    ''' </summary>
    Private Sub AggiornaPioliDeckEnds()

        Dim idSez As Integer = LstSezioni.SelectedIndex     'idx della sezione

        LblFlussoRitiro.Text = ""
        LblFlussoVarTermica.Text = ""
        LblFlussoTotProgetto.Text = ""
        LblTotPioliRitTermica.Text = ""
        LblInfoPioliRitVarTerm.Text = ""
        LblPioliDeckEndsIsOk.Text = ""

        With CType(Me.MdiParent, FormPrincipale)
            If idSez > -1 AndAlso .SezioneF2b(idSez).bcls > 0 Then
                LblFlussoRitiro.Text = Round(.SezioneF2b(idSez).vLk, 0) & " N/mm"
                LblFlussoVarTermica.Text = Round(.SezioneF3a(idSez).vLk, 0) & " N/mm"
                LblFlussoTotProgetto.Text = Round(.SezioneF2b(idSez).vLEdRitVarTerm, 0) & " N/mm"
                LblTotPioliRitTermica.Text = Round(.SezioneF2b(idSez).NpioliRitVarTerm, 1) & My.Resources.FormOutput_Msg102

                Dim isDeckEnd As Boolean = (.SezioneF3b(idSez).X * 1000 <= .SezioneF3b(idSez).bcls)
                If .SezCarattBeff.Count > 0 Then isDeckEnd = isDeckEnd Or (.SezioneF3b(idSez).X * 1000 >= .SezCarattBeff(0).Ltot * 1000 - .SezioneF3b(idSez).bcls)
                If isDeckEnd Then
                    Dim NpioliOK As Boolean = Abs(.SezioneF2b(idSez).NpioliRitVarTerm) <= .SezioneF2b(idSez).NPioliMetro
                    LblInfoPioliRitVarTerm.Text = My.Resources.RtfStuds_42 & Round(.SezioneF2b(idSez).NpioliRitVarTerm, 1) & IIf(NpioliOK, " < ", " > ") & .SezioneF2b(idSez).NPioliMetro & My.Resources.FormOutput_Msg102
                    LblPioliDeckEndsIsOk.Text = IIf(NpioliOK, My.Resources.RtfShear_16, My.Resources.RtfShear_17)
                    LblPioliDeckEndsIsOk.ForeColor = IIf(NpioliOK, Color.Green, Color.Red)
                End If
            End If
        End With

    End Sub

End Class
