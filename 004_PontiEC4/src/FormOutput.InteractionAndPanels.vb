' Refreshes the result panels of an output form from data held by the MDI parent FormPrincipale,
' using the section picked in LstSezioni and the combination picked in ListComb to reach
' SezioneF3b(s).VerComb(t). Each update method re-reads both selection indices itself, so it does
' not depend on the others having run first. Most of them blank or hide their controls when a
' needed index is -1. AggiornaGraficoMplN depends only on the section: it rebuilds the OutMpl and
' OutMplf point lists through Service.CalcMpl, rebinds them and then calls DoChart.
' fillDgvPannelli and fillDGVSubPanelsFlange write one panel's values into a grid column or a
' seven-row grid block.
Partial Public Class FormOutput
    Inherits Form

    ''' <summary>
    ''' Fills the shear-check and shear–bending interaction tables for the selected section and
    ''' combination. Every label is built as "= " plus a rounded value plus a suffix chosen from the
    ''' unrounded value. For example, an eta3 of 0.874 shows "= 0.87" followed by resource Msg43.
    ''' </summary>
    Private Sub AggiornaInterazioneVM()
        Dim t As Integer = Me.ListComb.SelectedIndex
        Dim s As Integer = Me.LstSezioni.SelectedIndex
        ' Only combination indices 0 to 3 reach the filled branch; any higher index, or no
        ' selection, takes the clearing branch below. VB And evaluates both sides, which is fine
        ' here because all three operands are plain comparisons.
        If t > -1 And t <= 3 And s > -1 Then
            ' A value of exactly 1 counts as passing and is shown in green with Msg43; anything
            ' above 1 is shown in red with Msg44.
            If DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta3 <= 1 Then
                Me.LblEta3.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta3, 2) & My.Resources.FormOutput_Msg43
                Me.LblEta3.ForeColor = Color.Green
            Else
                Me.LblEta3.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta3, 2) & My.Resources.FormOutput_Msg44
                Me.LblEta3.ForeColor = Color.Red
            End If
            ' Classe 1 or 2 selects the pictures ending in "pl" or "segnato", eta1sg and the
            ' MEdtot ratio; any higher class selects the other pictures, eta1 and the MEdtoteq
            ' ratio. The pictures are loaded from RefAppPath on every refresh, and Image.FromFile
            ' throws if a file is absent.
            If DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).Classe <= 2 Then
                Me.PicInteraz.Image = Image.FromFile(DirectCast(Me.MdiParent, FormPrincipale).RefAppPath & "/Bmp/InterazioneVMpl.jpg")
                Me.PicEta1.Image = Image.FromFile(DirectCast(Me.MdiParent, FormPrincipale).RefAppPath & "/Bmp/eta1segnato.jpg")
                Me.LblEta1sg.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta1sg, 3)
                ' Here Mplf is divided by 1000 before it divides MEdtot. For example, MEdtot = 450
                ' and Mplf = 500000 give 450 / 500 = 0.9, shown as "= 0.9<1". The "<1" suffix is
                ' also chosen when the ratio is exactly 1.
                Me.LblMedMfplratio.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).MEdtot / (DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).Mplf / 1000), 2) & IIf(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).MEdtot / (DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).Mplf / 1000) <= 1, "<1", ">1")
            Else
                Me.PicInteraz.Image = Image.FromFile(DirectCast(Me.MdiParent, FormPrincipale).RefAppPath & "/Bmp/InterazioneVMel.jpg")
                Me.PicEta1.Image = Image.FromFile(DirectCast(Me.MdiParent, FormPrincipale).RefAppPath & "/Bmp/eta1.jpg")
                Me.LblEta1sg.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta1, 3)
                ' In this branch Mplf is used unscaled, so MEdtoteq = 0.95 and Mplf = 1 show "=
                ' 0.95<1". The suffix comes from the unrounded quotient, which is computed a
                ' second time inside IIf.
                Me.LblMedMfplratio.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).MEdtoteq / DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).Mplf, 2) & IIf(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).MEdtoteq / DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).Mplf <= 1, "<1", ">1")
            End If
            ' The suffix compares the unrounded eta3sg with 0.5 while the label shows it rounded
            ' to two places. So 0.503 shows "= 0.5 > 0.5" and 0.499 shows "= 0.5 <= 0.5".
            If DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta3sg <= 0.5 Then
                Me.LblEta3sg.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta3sg, 2) & " <= 0.5"
            Else
                Me.LblEta3sg.Text = "= " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).eta3sg, 2) & " > 0.5"
            End If

            ' The same flag drives three controls at once: when interaction applies, the picture
            ' and both detail tables appear and the caption turns red; otherwise all three are
            ' hidden and the caption is green.
            If DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).IsShearBendInteraction Then
                Me.LblSiNoInterazioneVM.ForeColor = Color.Red
                Me.LblSiNoInterazioneVM.Text = My.Resources.FormOutput_Msg45
                Me.PicInteraz.Visible = True
                Me.TblChekInterazioneVM.Visible = True
                Me.TblLayoutEta1.Visible = True
            Else
                Me.LblSiNoInterazioneVM.ForeColor = Color.Green
                Me.LblSiNoInterazioneVM.Text = My.Resources.FormOutput_Msg46
                Me.PicInteraz.Visible = False
                Me.TblChekInterazioneVM.Visible = False
                Me.TblLayoutEta1.Visible = False
            End If
            ' The flag is tested again to set the outcome labels. When there is no interaction,
            ' the labels are emptied so that results from a previously selected combination do not
            ' stay on screen inside the disabled table.
            If DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).IsShearBendInteraction Then
                Me.TblChekInterazioneVM.Enabled = True
                ' chkInteractVM passes at 1 or below and is shown to three decimals. For example,
                ' 1.0004 rounds to "1" but still takes the failing branch because the test uses
                ' the unrounded value.
                If DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).chkInteractVM <= 1 Then
                    Me.LblInterazValue.Text = " = " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).chkInteractVM, 3) & "<=1.0"
                    Me.LblEsitoInteraz.Text = My.Resources.FormOutput_Msg47
                    Me.LblEsitoInteraz.ForeColor = Color.Green
                Else
                    Me.LblInterazValue.Text = " = " & Math.Round(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).chkInteractVM, 3) & ">1.0"
                    Me.LblEsitoInteraz.Text = My.Resources.FormOutput_Msg48
                    Me.LblEsitoInteraz.ForeColor = Color.Red
                End If

            Else
                Me.TblChekInterazioneVM.Enabled = False
                Me.LblInterazValue.Text = ""
                Me.LblEsitoInteraz.Text = ""
            End If

            ' Both outer tables are made visible for any valid selection, whatever the interaction
            ' flag is; only their inner parts depend on the flag.
            Me.TblVerificaTaglio.Visible = True
            Me.TblInterazioneVM.Visible = True
        Else
            ' Clearing branch, reached when no section is selected or the combination index is
            ' outside 0 to 3: all texts are emptied and the four tables are hidden.
            Me.LblEta3.Text = ""
            Me.LblEta1sg.Text = ""
            Me.LblMedMfplratio.Text = ""
            Me.LblEta3sg.Text = ""
            Me.LblSiNoInterazioneVM.Text = ""
            Me.LblInterazValue.Text = ""
            Me.LblEsitoInteraz.Text = ""
            Me.TblVerificaTaglio.Visible = False
            Me.TblInterazioneVM.Visible = False
            Me.TblChekInterazioneVM.Visible = False
            Me.TblLayoutEta1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds two closed M–N curves for the selected section and binds them to the grids and the
    ''' chart; the combination selection is not used. The first curve uses the Npl limits and passes
    ''' True to CalcMpl, the second uses the Nplf limits and passes False. Nothing happens when no
    ''' section is selected.
    ''' </summary>
    Private Sub AggiornaGraficoMplN()
        Dim s As Integer = Me.LstSezioni.SelectedIndex
        If s > -1 Then

            Dim bsup_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).bsup_ShL
            Dim binf_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).binf_ShL
            Dim Aflsup_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Aflsup_ShL
            Dim Aflinf_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Aflinf_ShL
            Dim Natf As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Natf
            Dim Nabf As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Nabf
            Dim Area_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Area_ShL
            Dim Sy_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Sy_ShL
            Dim zG_ShL As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).zG_ShL


            ' These four axial limits are the end points of the sampled branches: each branch
            ' takes 11 equally spaced N values from 0 up to one limit.
            Dim Nplneg As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Nplneg
            Dim Nplfneg As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Nplfneg
            Dim Nplpos As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Nplpos
            Dim Nplfpos As Double = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).Nplfpos
            ' All working lists are cleared first, because the loops below use Add and then
            ' address items by absolute index. Leftover items would shift every index.
            OutMplRamo1.Clear()
            OutMplRamo2.Clear()
            OutMplRamo3.Clear()
            OutMplRamo4.Clear()
            OutMpl.Clear()

            ' Branches 1 and 2 share the same N values and differ only in the "Mpos"/"MNeg"
            ' argument. With Nplneg = 2000, N runs 0, 200, 400, …, 2000 at indices 0 to 10.
            For i As Integer = 0 To 10
                OutMplRamo1.Add(New COutputMpl)
                OutMplRamo2.Add(New COutputMpl)
                OutMplRamo1(i).N = Nplneg / 10 * i
                OutMplRamo2(i).N = Nplneg / 10 * i
                ' Each point is created and given its N before the call, and CalcMpl receives the
                ' point's M and zpl as its first two arguments so that it can return the plastic
                ' moment and its zpl for that N.
                Service.CalcMpl(OutMplRamo1(i).M, OutMplRamo1(i).zpl, OutMplRamo1(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "Mpos", True)
                Service.CalcMpl(OutMplRamo2(i).M, OutMplRamo2(i).zpl, OutMplRamo2(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "MNeg", True)
            Next

            ' Same sampling on the Nplpos side: branch 3 is evaluated with "Mpos" and branch 4
            ' with "MNeg".
            For i As Integer = 0 To 10
                OutMplRamo3.Add(New COutputMpl)
                OutMplRamo4.Add(New COutputMpl)
                OutMplRamo3(i).N = Nplpos / 10 * i
                OutMplRamo4(i).N = Nplpos / 10 * i
                Service.CalcMpl(OutMplRamo3(i).M, OutMplRamo3(i).zpl, OutMplRamo3(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "Mpos", True)
                Service.CalcMpl(OutMplRamo4(i).M, OutMplRamo4(i).zpl, OutMplRamo4(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "MNeg", True)
            Next

            'OutMpl ====> Costruzione dell'array multplo di Mpl
            OutMpl.Clear()
            ' Assembles 44 points as four blocks of 11 so that consecutive points walk once around
            ' the domain. The order is: branch 1 from N = 0 out to Nplneg, branch 2 back in to 0,
            ' branch 4 out to Nplpos, branch 3 back in to 0. N is divided by 1000 and M by
            ' 1000000, so N = 2000000 and M = 350000000 become 2000 and 350.
            For i As Integer = 0 To 10
                OutMpl.Add(New COutputMpl)
                OutMpl(i).N = OutMplRamo1(i).N / 1000
                OutMpl(i).M = OutMplRamo1(i).M / 1000000
                OutMpl(i).zpl = OutMplRamo1(i).zpl
            Next
            For i As Integer = 0 To 10
                OutMpl.Add(New COutputMpl)
                ' Reading index 10 - i reverses the branch. At i = 0 point 11 takes branch 2's
                ' last sample at Nplneg, and at i = 10 point 21 takes its sample at N = 0. Points
                ' 10 and 11 therefore share N = Nplneg, and points 21 and 22 share N = 0.
                OutMpl(i + 11).N = OutMplRamo2(10 - i).N / 1000
                OutMpl(i + 11).M = OutMplRamo2(10 - i).M / 1000000
                OutMpl(i + 11).zpl = OutMplRamo2(10 - i).zpl
            Next
            For i As Integer = 0 To 10
                OutMpl.Add(New COutputMpl)
                OutMpl(i + 22).N = OutMplRamo4(i).N / 1000
                OutMpl(i + 22).M = OutMplRamo4(i).M / 1000000
                OutMpl(i + 22).zpl = OutMplRamo4(i).zpl
            Next
            For i As Integer = 0 To 10
                OutMpl.Add(New COutputMpl)
                ' The last block runs branch 3 backwards, so point 43 returns to N = 0 on the same
                ' moment side where point 0 started.
                OutMpl(i + 33).N = OutMplRamo3(10 - i).N / 1000
                OutMpl(i + 33).M = OutMplRamo3(10 - i).M / 1000000
                OutMpl(i + 33).zpl = OutMplRamo3(10 - i).zpl
            Next

            ' Second curve, built exactly like the first but from Nplfneg and Nplfpos with False
            ' as the last CalcMpl argument. The "MPos" spelling here differs in case from the
            ' "Mpos" used above.
            OutMplfRamo1.Clear()
            OutMplfRamo2.Clear()
            OutMplfRamo3.Clear()
            OutMplfRamo4.Clear()
            OutMplf.Clear()
            For i As Integer = 0 To 10
                OutMplfRamo1.Add(New COutputMpl)
                OutMplfRamo2.Add(New COutputMpl)
                OutMplfRamo1(i).N = Nplfneg / 10 * i
                OutMplfRamo2(i).N = Nplfneg / 10 * i
                Service.CalcMpl(OutMplfRamo1(i).M, OutMplfRamo1(i).zpl, OutMplfRamo1(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "MPos", False)
                Service.CalcMpl(OutMplfRamo2(i).M, OutMplfRamo2(i).zpl, OutMplfRamo2(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "MNeg", False)
            Next

            For i As Integer = 0 To 10
                OutMplfRamo3.Add(New COutputMpl)
                OutMplfRamo4.Add(New COutputMpl)
                OutMplfRamo3(i).N = Nplfpos / 10 * i
                OutMplfRamo4(i).N = Nplfpos / 10 * i
                Service.CalcMpl(OutMplfRamo3(i).M, OutMplfRamo3(i).zpl, OutMplfRamo3(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "MPos", False)
                Service.CalcMpl(OutMplfRamo4(i).M, OutMplfRamo4(i).zpl, OutMplfRamo4(i).N, DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s), "MNeg", False)
            Next

            'OutMplf ====> Costruzione dell'array multplo di Mplf
            OutMplf.Clear()
            ' Same four-block ordering and scaling as OutMpl, giving 44 points with duplicate N
            ' values at indices 10/11 and 21/22.
            For i As Integer = 0 To 10
                OutMplf.Add(New COutputMpl)
                OutMplf(i).N = OutMplfRamo1(i).N / 1000
                OutMplf(i).M = OutMplfRamo1(i).M / 1000000
                OutMplf(i).zpl = OutMplfRamo1(i).zpl
            Next
            For i As Integer = 0 To 10
                OutMplf.Add(New COutputMpl)
                OutMplf(i + 11).N = OutMplfRamo2(10 - i).N / 1000
                OutMplf(i + 11).M = OutMplfRamo2(10 - i).M / 1000000
                OutMplf(i + 11).zpl = OutMplfRamo2(10 - i).zpl
            Next
            For i As Integer = 0 To 10
                OutMplf.Add(New COutputMpl)
                OutMplf(i + 22).N = OutMplfRamo4(i).N / 1000
                OutMplf(i + 22).M = OutMplfRamo4(i).M / 1000000
                OutMplf(i + 22).zpl = OutMplfRamo4(i).zpl
            Next
            For i As Integer = 0 To 10
                OutMplf.Add(New COutputMpl)
                OutMplf(i + 33).N = OutMplfRamo3(10 - i).N / 1000
                OutMplf(i + 33).M = OutMplfRamo3(10 - i).M / 1000000
                OutMplf(i + 33).zpl = OutMplfRamo3(10 - i).zpl
            Next

            ' The list objects are reassigned and ResetBindings(False) makes bound controls
            ' re-read their contents; False signals that the item shape has not changed. DoChart
            ' is called only after both lists are complete.
            Me.COutputMplBindingSource.DataSource = OutMpl
            Me.COutputMplBindingSource.ResetBindings(False)
            Me.COutputMplFBindingSource.DataSource = OutMplf
            Me.COutputMplFBindingSource.ResetBindings(False)
            DoChart()
        End If
    End Sub

    ''' <summary>
    ''' Shows the web panel grid only for a combination that is not IsSezScaricaFlex and either has
    ''' Classe 4 with an index below 4, or has an index from 8 to 11 in any class. For example, t =
    ''' 9 with Classe 3 shows the grid, while t = 5 never does.
    ''' </summary>
    Private Sub AggiornaTabellaPannelli()
        Dim t As Integer = Me.ListComb.SelectedIndex
        Dim s As Integer = Me.LstSezioni.SelectedIndex
        If t > -1 And s > -1 Then
            'Popolo la tabella Pannelli
            If ((Not DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).IsSezScaricaFlex And DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).Classe = 4) And t < 4) _
                          Or (Not DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).IsSezScaricaFlex And t > 7 And t < 12) Then
                Me.DGVPannelli.Visible = True
                ' Rows are rebuilt on every call: 16 rows whose column 0 holds the captions.
                ' fillDgvPannelli writes values in the same row order, so a caption added or moved
                ' here must be matched there.
                Me.DGVPannelli.Rows.Clear()
                For i As Integer = 0 To 15
                    Me.DGVPannelli.Rows.Add()
                Next
                Me.DGVPannelli.Item(0, 0).Value = "b"
                Me.DGVPannelli.Item(0, 1).Value = "Sigcr0E"
                Me.DGVPannelli.Item(0, 2).Value = "Sigma,sup"
                Me.DGVPannelli.Item(0, 3).Value = "Sigma,inf"
                Me.DGVPannelli.Item(0, 4).Value = "psi"
                Me.DGVPannelli.Item(0, 5).Value = "KSig"
                Me.DGVPannelli.Item(0, 6).Value = "Sigcr"
                Me.DGVPannelli.Item(0, 7).Value = "Lambda P"
                Me.DGVPannelli.Item(0, 8).Value = "bc"
                Me.DGVPannelli.Item(0, 9).Value = "bc,sup"
                Me.DGVPannelli.Item(0, 10).Value = "bc,inf"
                Me.DGVPannelli.Item(0, 11).Value = "Rho,loc"
                Me.DGVPannelli.Item(0, 12).Value = "bc,eff"
                Me.DGVPannelli.Item(0, 13).Value = "bc,eff,sup"
                Me.DGVPannelli.Item(0, 14).Value = "bc,eff,inf"
                Me.DGVPannelli.Item(0, 15).Value = "FI foro"
                ' Column 1 always receives the whole web panel; columns 2 to 4 receive sub-panels
                ' depending on NPanel.
                fillDgvPannelli(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).WebPannel, 1)
                ' NPanel 1, 2 or 3 sets how many sub-panel columns are filled and visible. Any
                ' other value leaves column visibility as a previous refresh set it, with the
                ' cleared rows empty.
                If (DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).NPanel = 1) Then
                    Me.DGVPannelli.Columns(2).Visible = False
                    Me.DGVPannelli.Columns(3).Visible = False
                    Me.DGVPannelli.Columns(4).Visible = False
                End If
                If (DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).NPanel = 2) Then
                    Me.DGVPannelli.Columns(2).Visible = True
                    Me.DGVPannelli.Columns(3).Visible = True
                    fillDgvPannelli(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).SubPannel1, 2)
                    fillDgvPannelli(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).SubPannel2, 3)
                    Me.DGVPannelli.Columns(4).Visible = False
                End If
                If (DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).NPanel = 3) Then
                    Me.DGVPannelli.Columns(2).Visible = True
                    Me.DGVPannelli.Columns(3).Visible = True
                    Me.DGVPannelli.Columns(4).Visible = True
                    fillDgvPannelli(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).SubPannel1, 2)
                    fillDgvPannelli(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).SubPannel2, 3)
                    fillDgvPannelli(DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t).SubPannel3, 4)
                End If
            Else
                Me.DGVPannelli.Visible = False
            End If


        Else
            Me.DGVPannelli.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Writes one panel into column idCol across the 16 rows prepared by AggiornaTabellaPannelli,
    ''' which must be added before the call. Widths and the hole value are rounded to one decimal,
    ''' stresses and slenderness to two, and psi and rho to three.
    ''' </summary>
    Private Sub fillDgvPannelli(ByVal Panel As CPannelliAnima, ByVal idCol As Integer)
        Me.DGVPannelli.Item(idCol, 0).Value = Math.Round(Panel.b, 1)
        Me.DGVPannelli.Item(idCol, 1).Value = Math.Round(Panel.Sigmacr0E, 2)
        Me.DGVPannelli.Item(idCol, 2).Value = Math.Round(Panel.Sigmasup, 2)
        Me.DGVPannelli.Item(idCol, 3).Value = Math.Round(Panel.Sigmainf, 2)
        Me.DGVPannelli.Item(idCol, 4).Value = Math.Round(Panel.psi, 3)
        Me.DGVPannelli.Item(idCol, 5).Value = Math.Round(Panel.Ksigma, 1)
        Me.DGVPannelli.Item(idCol, 6).Value = Math.Round(Panel.SigmacrPlate, 2)
        Me.DGVPannelli.Item(idCol, 7).Value = Math.Round(Panel.Lambdap, 2)
        Me.DGVPannelli.Item(idCol, 8).Value = Math.Round(Panel.bc, 1)
        Me.DGVPannelli.Item(idCol, 9).Value = Math.Round(Panel.bcsup, 1)
        Me.DGVPannelli.Item(idCol, 10).Value = Math.Round(Panel.bcinf, 1)
        Me.DGVPannelli.Item(idCol, 11).Value = Math.Round(Panel.rho, 3)
        Me.DGVPannelli.Item(idCol, 12).Value = Math.Round(Panel.bceff, 1)
        Me.DGVPannelli.Item(idCol, 13).Value = Math.Round(Panel.bcsupeff, 1)
        Me.DGVPannelli.Item(idCol, 14).Value = Math.Round(Panel.bcinfeff, 1)
        Me.DGVPannelli.Item(idCol, 15).Value = Math.Round(Panel.FiForo, 1)
    End Sub

    ''' <summary>
    ''' Shows the flange sub-panel grid only for a combination with index below 4 that is not
    ''' IsSezScaricaFlex, and only if at least one of the four flange halves is Classe 4 and
    ''' stiffened. Otherwise an explanatory label is shown instead: Msg119 for the first case and
    ''' Msg120 for the second. When t or s is -1, the controls are left as they were.
    ''' </summary>
    Private Sub AggiornaTabellaInstLocaleFlange()
        Dim t As Integer = Me.ListComb.SelectedIndex
        Dim s As Integer = Me.LstSezioni.SelectedIndex
        If (t > -1 And s > -1) Then
            ' The combination is fetched once into a local; the grid is later filled through this
            ' reference.
            Dim NormalComb As CVerifiche = DirectCast(Me.MdiParent, FormPrincipale).SezioneF3b(s).VerComb(t)
            If (Not NormalComb.IsSezScaricaFlex And t < 4) Then
                If (((((NormalComb.ClasseBfDX = 4) And Not NormalComb.BottomFlangeDX.IsNoStiffened) Or ((NormalComb.ClasseBfSX = 4) And Not NormalComb.BottomFlangeSX.IsNoStiffened)) _
                      Or (((NormalComb.ClasseTfDX = 4) And Not NormalComb.TopFlangeDX.IsNoStiffened)) Or (((NormalComb.ClasseTfSX = 4) And Not NormalComb.TopFlangeSX.IsNoStiffened)))) Then
                    Me.DGVSubPanelsFlange.Visible = True
                    Me.LblInfoSubPanel.Visible = False
                    Me.DGVSubPanelsFlange.Rows.Clear()
                    ' IdRow is the first row of the next seven-row block. Blocks follow the order
                    ' top SX, top DX, bottom SX, bottom DX, and only qualifying halves get one.
                    ' For example, if only top DX and bottom DX qualify, they fill rows 0–6 and
                    ' 7–13.
                    Dim IdRow As Integer = 0
                    If ((NormalComb.ClasseTfSX = 4) And Not NormalComb.TopFlangeSX.IsNoStiffened) Then
                        ' The seven rows are appended just before each fill, so
                        ' fillDGVSubPanelsFlange always writes into rows that exist.
                        For i As Integer = 0 To 6
                            Me.DGVSubPanelsFlange.Rows.Add()
                        Next
                        fillDGVSubPanelsFlange(NormalComb.TopFlangeSX, IdRow, My.Resources.FormOutput_Msg111)
                        IdRow += 7
                    End If
                    If ((NormalComb.ClasseTfDX = 4) And Not NormalComb.TopFlangeDX.IsNoStiffened) Then
                        For i As Integer = 0 To 6
                            Me.DGVSubPanelsFlange.Rows.Add()
                        Next
                        fillDGVSubPanelsFlange(NormalComb.TopFlangeDX, IdRow, My.Resources.FormOutput_Msg112)
                        IdRow += 7
                    End If
                    If ((NormalComb.ClasseBfSX = 4) And Not NormalComb.BottomFlangeSX.IsNoStiffened) Then
                        For i As Integer = 0 To 6
                            Me.DGVSubPanelsFlange.Rows.Add()
                        Next
                        fillDGVSubPanelsFlange(NormalComb.BottomFlangeSX, IdRow, My.Resources.FormOutput_Msg113)
                        IdRow += 7
                    End If
                    ' Last block, so IdRow is not advanced afterwards.
                    If ((NormalComb.ClasseBfDX = 4) And Not NormalComb.BottomFlangeDX.IsNoStiffened) Then
                        For i As Integer = 0 To 6
                            Me.DGVSubPanelsFlange.Rows.Add()
                        Next
                        fillDGVSubPanelsFlange(NormalComb.BottomFlangeDX, IdRow, My.Resources.FormOutput_Msg114)
                    End If
                    Dim ii As Integer = Me.DGVSubPanelsFlange.Rows.Count - 1
                Else
                    Me.DGVSubPanelsFlange.Visible = False
                    Me.LblInfoSubPanel.Visible = True
                    Me.LblInfoSubPanel.Text = My.Resources.FormOutput_Msg119
                End If
            Else
                Me.DGVSubPanelsFlange.Visible = False
                Me.LblInfoSubPanel.Visible = True
                Me.LblInfoSubPanel.Text = My.Resources.FormOutput_Msg120
            End If
        End If
    End Sub

    Private Sub fillDGVSubPanelsFlange(ByVal Panel As CPannelliFlange, ByVal idRow As Integer, ByVal StrMsg As String)
        With Me.DGVSubPanelsFlange
            .Item(0, idRow).Value = StrMsg & "b"
            .Item(1, idRow).Value = Math.Round(Panel.bI, 1)
            .Item(2, idRow).Value = IIf(Panel.IsVshaped, Math.Round(Panel.bII, 1), "--")
            ' Sub-panel III width comes from bpIII for a V-shaped flange and from bIII otherwise.
            .Item(3, idRow).Value = IIf(Panel.IsVshaped, Math.Round(Panel.bpIII, 1), Math.Round(Panel.bIII, 1))
            .Item(4, idRow).Value = Math.Round(Panel.bIV, 1)
            .Item(5, idRow).Value = IIf(Panel.IsInternal, Math.Round(Panel.bV, 1), "--")
            .Item(6, idRow).Value = Math.Round(Panel.bVI, 1)
            .Item(7, idRow).Value = Math.Round(Panel.bVII, 1)
            .Item(0, idRow + 1).Value = StrMsg & "t"
            .Item(1, idRow + 1).Value = Math.Round(Panel.t, 1)
            .Item(2, idRow + 1).Value = IIf(Panel.IsVshaped, Math.Round(Panel.t, 1), "--")
            .Item(3, idRow + 1).Value = Math.Round(Panel.tslIII, 1)
            ' Column 4 thickness is tslIII for a V-shaped flange and tslIV otherwise, while column
            ' 3 always uses tslIII.
            .Item(4, idRow + 1).Value = IIf(Panel.IsVshaped, Math.Round(Panel.tslIII, 1), Math.Round(Panel.tslIV, 1))
            .Item(5, idRow + 1).Value = IIf(Panel.IsInternal, Math.Round(Panel.t, 1), "--")
            .Item(6, idRow + 1).Value = Math.Round(Panel.t, 1)
            .Item(7, idRow + 1).Value = Math.Round(Panel.t, 1)
            .Item(0, idRow + 2).Value = StrMsg & "ksigma"
            ' The ksigma row holds fixed literals rather than Panel fields. Columns 1, 3 and 6 are
            ' always 4 and column 7 always 0.43. Column 4 is 4 for an internal flange and 0.43
            ' otherwise, and columns 2 and 5 follow the same V-shaped and internal rules as the
            ' other rows.
            .Item(1, idRow + 2).Value = 4
            .Item(2, idRow + 2).Value = IIf(Panel.IsVshaped, 4, "--")
            .Item(3, idRow + 2).Value = 4
            .Item(4, idRow + 2).Value = IIf(Panel.IsInternal, 4, 0.43)
            .Item(5, idRow + 2).Value = IIf(Panel.IsInternal, 4, "--")
            .Item(6, idRow + 2).Value = 4
            .Item(7, idRow + 2).Value = 0.43
            .Item(0, idRow + 3).Value = StrMsg & "lambda"
            ' Slenderness and rho rows are rounded to three decimals, and the width and area rows
            ' to one, matching the rounding used in the web panel grid.
            .Item(1, idRow + 3).Value = Math.Round(Panel.lambdapI, 3)
            .Item(2, idRow + 3).Value = IIf(Panel.IsVshaped, Math.Round(Panel.lambdapII, 3), "--")
            .Item(3, idRow + 3).Value = Math.Round(Panel.lambdapIII, 3)
            .Item(4, idRow + 3).Value = Math.Round(Panel.lambdapIV, 3)
            .Item(5, idRow + 3).Value = IIf(Panel.IsInternal, Math.Round(Panel.lambdapV, 3), "--")
            .Item(6, idRow + 3).Value = Math.Round(Panel.lambdapVI, 3)
            .Item(7, idRow + 3).Value = Math.Round(Panel.lambdapVII, 3)
            .Item(0, idRow + 4).Value = StrMsg & "rho"
            .Item(1, idRow + 4).Value = Math.Round(Panel.rhoI, 3)
            .Item(2, idRow + 4).Value = IIf(Panel.IsVshaped, Math.Round(Panel.rhoII, 3), "--")
            .Item(3, idRow + 4).Value = Math.Round(Panel.rhoIII, 3)
            .Item(4, idRow + 4).Value = Math.Round(Panel.rhoIV, 3)
            .Item(5, idRow + 4).Value = IIf(Panel.IsInternal, Math.Round(Panel.rhoV, 3), "--")
            .Item(6, idRow + 4).Value = Math.Round(Panel.rhoVI, 3)
            .Item(7, idRow + 4).Value = Math.Round(Panel.rhoVII, 3)
            .Item(0, idRow + 5).Value = StrMsg & "beff"
            .Item(1, idRow + 5).Value = Math.Round(Panel.beffI, 1)
            .Item(2, idRow + 5).Value = IIf(Panel.IsVshaped, Math.Round(Panel.beffII, 1), "--")
            .Item(3, idRow + 5).Value = Math.Round(Panel.beffIII, 1)
            .Item(4, idRow + 5).Value = Math.Round(Panel.beffIV, 1)
            .Item(5, idRow + 5).Value = IIf(Panel.IsInternal, Math.Round(Panel.beffV, 1), "--")
            .Item(6, idRow + 5).Value = Math.Round(Panel.beffVI, 1)
            .Item(7, idRow + 5).Value = Math.Round(Panel.beffVII, 1)
            .Item(0, idRow + 6).Value = StrMsg & "Aeff"
            .Item(1, idRow + 6).Value = Math.Round(Panel.AeffI, 1)
            .Item(2, idRow + 6).Value = IIf(Panel.IsVshaped, Math.Round(Panel.AeffII, 1), "--")
            .Item(3, idRow + 6).Value = Math.Round(Panel.AeffIII, 1)
            .Item(4, idRow + 6).Value = Math.Round(Panel.AeffIV, 1)
            .Item(5, idRow + 6).Value = IIf(Panel.IsInternal, Math.Round(Panel.AeffV, 1), "--")
            .Item(6, idRow + 6).Value = Math.Round(Panel.AeffVI, 1)
            .Item(7, idRow + 6).Value = Math.Round(Panel.AeffVII, 1)
        End With
    End Sub
End Class
