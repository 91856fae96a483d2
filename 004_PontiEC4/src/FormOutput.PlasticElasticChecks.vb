Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Classification and plastic resistance of the chosen section in a ULS combination (0 to 3),
    ''' as the report's SLUClassFlex prints them: the internal forces of each phase, the classes
    ''' with c/t, zpl, alpha and psi, and the NEd/NRd, MEd/MRd and MEd/MN,Rd checks. Other
    ''' combinations hide the tables and say why.
    ''' </summary>
    Private Sub AggiornaVerPlastica()
        Dim idComb As Integer = ListComb.SelectedIndex
        Dim idSez As Integer = LstSezioni.SelectedIndex
        Dim Riga() As Label = {LblRiga0, LblRiga1, LblRiga2, LblRiga5, LblRiga5ter, LblRiga6, LblRiga7, LblRiga9, LblRiga10}

        If idComb > -1 And idComb <= 3 And idSez > -1 Then
            With CType(Me.MdiParent, FormPrincipale)
                ' One line per phase, the rows of the forces table of the report
                Dim Fase() As String = {My.Resources.RtfSLUClassFlexStr_08, My.Resources.RtfSLUClassFlexStr_09, My.Resources.RtfSLUClassFlexStr_10,
                    My.Resources.RtfSLUClassFlexStr_11, My.Resources.RtfSLUClassFlexStr_12, My.Resources.RtfSLUClassFlexStr_13,
                    My.Resources.RtfSLUClassFlexStr_14, My.Resources.RtfSLUClassFlexStr_15, My.Resources.RtfSLUClassFlexStr_16}
                Dim Soll As New List(Of CRiepilogSollOut)
                CaricaOutputRiepilogoSoll(Soll, .SezioneF1(idSez), .SezioneF2a(idSez), .SezioneF2b(idSez), .SezioneF2c(idSez), .SezioneF3a(idSez), .SezioneF3aCraked(idSez), .SezioneF3b(idSez), idComb)
                For i As Integer = 0 To 8
                    Riga(i).Text = Fase(i) & ":   " & My.Resources.RtfSLUClassFlexStr_04 & " = " & Funzioni.EngFmt(Soll(i).N, 2) & "   " & My.Resources.RtfSLUClassFlexStr_05 & " = " & Funzioni.EngFmt(Soll(i).V, 2) &
                        "   " & My.Resources.RtfSLUClassFlexStr_06 & " = " & Funzioni.EngFmt(Soll(i).M, 2) & "   " & My.Resources.RtfSLUClassFlexStr_07 & " = " & Funzioni.EngFmt(Soll(i).T, 2)
                Next

                LblInfoClasseFase1.Text = My.Resources.FormOutput_Msg16 & " (" & My.Resources.FormInpSollecitazioni_Phase1 & "): " & .SezioneF1(idSez).VerComb(idComb).Classe

                Dim Sez As CSezioneFase = .SezioneF3b(idSez)
                With Sez.VerComb(idComb)
                    LblctrTf.Text = Math.Round(Sez.ctrTfMax, 2)
                    LblClasseTf.Text = .ClasseTfSX
                    LblctrW.Text = Math.Round(Sez.ctrW, 2)
                    LblClasseW.Text = .ClasseW
                    LblctrBf.Text = Math.Round(Sez.ctrBfMax, 2)
                    LBlClasseBf.Text = .ClasseBfSX
                    LblZpl.Text = Math.Round(.zpl, 2) & " mm"
                    Lblalfa.Text = Math.Round(.alfa, 2)
                    Lblpsi.Text = Math.Round(.psi, 2)
                    LblClasse.Text = .Classe
                    LblSiNoVerPlastica.Text = My.Resources.RtfSLUClassFlexStr_21 & IIf(.Classe > 2, My.Resources.RtfSLUClassFlexStr_23, My.Resources.RtfSLUClassFlexStr_22)

                    ' NRd on the side of the axial force (zero counts as compression); MRd at N = 0
                    ' and MN,Rd with the axial force, on the side of the moment
                    Dim NplRd As Double = IIf(.NEdtot <= 0, Sez.Nplneg, Sez.Nplpos)
                    Dim Rn As Double = .NEdtot / NplRd
                    Dim Rm As Double = .MEdtot / (.MplN0 / 1000)
                    Dim Rm1 As Double = .MEdtot / (.Mpl / 1000)
                    lblNEd.Text = Funzioni.EngFmt(.NEdtot, 3) & " N"
                    lblNRd.Text = Funzioni.EngFmt(NplRd, 3) & " N"
                    LblrN.Text = Math.Round(Rn, 3)
                    LblMEd.Text = Funzioni.EngFmt(.MEdtot, 3) & " Nm"
                    LblMRd.Text = Funzioni.EngFmt(.MplN0 / 1000, 3) & " Nm"
                    LblrM.Text = Math.Round(Rm, 3)
                    lblNEd1.Text = Funzioni.EngFmt(.NEdtot, 3) & " N"
                    lblMEd1.Text = Funzioni.EngFmt(.MEdtot, 3) & " Nm"
                    LblMRd1.Text = Funzioni.EngFmt(.Mpl / 1000, 3) & " Nm"
                    LblrM1.Text = Math.Round(Rm1, 3)

                    ' The plastic check applies to classes 1 and 2; all three ratios must stay below 1
                    If .Classe > 2 Then
                        LblChkVerPlastica.Text = My.Resources.RtfSLUClassFlexStr_29.Trim() & My.Resources.RtfSectionStress_30
                        LblChkVerPlastica.ForeColor = Color.Gray
                    ElseIf Rn < 1.0 And Rm < 1.0 And Rm1 < 1.0 Then
                        LblChkVerPlastica.Text = My.Resources.RtfSLUClassFlexStr_29.Trim() & My.Resources.RtfSectionStress_28
                        LblChkVerPlastica.ForeColor = Color.Green
                    Else
                        LblChkVerPlastica.Text = My.Resources.RtfSLUClassFlexStr_29.Trim() & My.Resources.RtfSectionStress_29
                        LblChkVerPlastica.ForeColor = Color.Red
                    End If
                End With
            End With
            TblLayoutPanelClassif.Visible = True
            TblLayoutPanelVerPl1.Visible = True
            TblLayoutPanelVerPl2.Visible = True
        Else
            For Each L As Label In Riga
                L.Text = ""
            Next
            LblInfoClasseFase1.Text = ""
            LblChkVerPlastica.Text = ""
            LblSiNoVerPlastica.Text = My.Resources.FormOutput_Msg120
            TblLayoutPanelClassif.Visible = False
            TblLayoutPanelVerPl1.Visible = False
            TblLayoutPanelVerPl2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Elastic check of the stresses page, as the report's stress tables close: the largest
    ''' utilisation eta1 in a ULS combination (required from class 3), the largest equivalent
    ''' stress ratio in an SLS characteristic one, and the phase 1 check of the steel girder alone,
    ''' which the analysis makes for combinations 0 to 2. No line for the other combinations.
    ''' </summary>
    Private Sub AggiornaVerElastica()
        Dim idComb As Integer = ListComb.SelectedIndex
        Dim idSez As Integer = LstSezioni.SelectedIndex
        If idComb < 0 Or idSez < 0 Then Exit Sub

        With CType(Me.MdiParent, FormPrincipale)
            Dim V As CVerifiche = .SezioneF3b(idSez).VerComb(idComb)
            Dim r As Double = IIf(idComb <= 3, V.eta1, V.CoefSigIdMAX)
            LblChkVerElastica.Text = ""
            If idComb <= 3 And V.Classe <= 2 Then
                LblChkVerElastica.Text = "= " & Math.Round(r, 3) & My.Resources.RtfSectionStress_30
                LblChkVerElastica.ForeColor = Color.Gray
            ElseIf idComb <= 7 Then
                LblChkVerElastica.Text = "= " & Math.Round(r, 3) & IIf(r <= 1, My.Resources.RtfSectionStress_28, My.Resources.RtfSectionStress_29)
                LblChkVerElastica.ForeColor = IIf(r <= 1, Color.Green, Color.Red)
            End If

            LblChkVerElasticaFase1.Text = ""
            LblInfoChekF1.Text = ""
            If idComb <= 2 Then
                Dim V1 As CVerifiche = .SezioneF1(idSez).VerComb(idComb)
                LblChkVerElasticaFase1.Text = My.Resources.FormInpSollecitazioni_Phase1 & " - " & My.Resources.RtfSectionStress_02 & Math.Round(V1.eta1iLrdMax, 3) &
                    IIf(V1.eta1iLrdMax <= 1, My.Resources.RtfSectionStress_28, My.Resources.RtfSectionStress_29)
                LblChkVerElasticaFase1.ForeColor = IIf(V1.eta1iLrdMax <= 1, Color.Green, Color.Red)
                LblInfoChekF1.Text = My.Resources.FormOutput_Msg16 & " (" & My.Resources.FormInpSollecitazioni_Phase1 & "): " & V1.Classe
            End If
        End With
    End Sub

End Class
