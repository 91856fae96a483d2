' Fills the output form's result pages for the section picked in LstSezioni and, mostly, the
' combination picked in ListComb. The pages are the effective-area tables, the stiffener
' torsional-buckling grid, the vertical-stiffener checks, the M–N chart and the section-properties
' grid. The update routines read from the MDI parent cast to FormPrincipale, mostly through
' SezioneF3b(section).VerComb(combination), so they need the form to be an MDI child whose parent
' has already filled those arrays. A routine changes nothing when a selection index it needs is
' -1. Effective or gross data are chosen from combination-index ranges together with the
' IsSezScaricaFlex, Classe and IsShearLag flags.
Imports hasp_net_windows
Imports QuadeTro
Imports Lorvilor.Utils.Rtf
Imports System.Math
Imports LicenceManager.NET

Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

#Region "Initialize Form"

    ''' <summary>
    ''' Shows or hides the local/global table and the rhoc/csi panel, then the DGVDepCompless table,
    ''' each from its own condition on the selected combination's CVerifiche.
    ''' </summary>
    Private Sub AggiornaDepGlobaleLocale()
        Dim idSelCmb As Integer = ListComb.SelectedIndex
        Dim idSelSez As Integer = LstSezioni.SelectedIndex

        ' SelectedIndex is -1 when a list has no selection, so both lists must have one.
        If idSelCmb > -1 And idSelSez > -1 Then
            Dim VerificaSez As CVerifiche = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSelSez).VerComb(idSelCmb)

            'Mostro le caratteristiche geomtriche globali in Fase3b sia Cracked che UnCracked
            If VerificaSez.IsSezScaricaFlex = False And VerificaSez.Classe = 4 And idSelCmb < 4 Or VerificaSez.IsSezScaricaFlex = False And idSelCmb > 7 And idSelCmb < 12 Then
                TblLayoutPanRhocCsi.Visible = True
                DGVDepLocGlob.Visible = True
                ' Rows are cleared before five are added, so repeated refreshes never stack rows.
                ' Each row gets its area in column 1, its z position rounded to one decimal in
                ' column 2 and its J value in column 3.
                DGVDepLocGlob.Rows.Clear()
                For ir = 0 To 4
                    DGVDepLocGlob.Rows.Add()
                Next
                DGVDepLocGlob.Item(0, 0).Value = "Edge sup"
                DGVDepLocGlob.Item(0, 1).Value = "1"
                DGVDepLocGlob.Item(0, 2).Value = "2"
                DGVDepLocGlob.Item(0, 3).Value = "Edge inf"
                DGVDepLocGlob.Item(0, 4).Value = "Tot"
                DGVDepLocGlob.Item(1, 0).Value = Funzioni.EngFmt(VerificaSez.AcEffedgesup, 3)
                DGVDepLocGlob.Item(2, 0).Value = Math.Round(VerificaSez.zAcEffedgesup, 1)
                DGVDepLocGlob.Item(3, 0).Value = Funzioni.EngFmt(VerificaSez.Jcedgesup, 3)
                DGVDepLocGlob.Item(1, 1).Value = Funzioni.EngFmt(VerificaSez.AcEff12Dep, 3)
                DGVDepLocGlob.Item(2, 1).Value = Math.Round(VerificaSez.zAcEff12, 1)
                DGVDepLocGlob.Item(3, 1).Value = Funzioni.EngFmt(VerificaSez.JcEff12Dep, 3)
                DGVDepLocGlob.Item(1, 2).Value = Funzioni.EngFmt(VerificaSez.AcEff23Dep, 3)
                DGVDepLocGlob.Item(2, 2).Value = Math.Round(VerificaSez.zAcEff23, 1)
                DGVDepLocGlob.Item(3, 2).Value = Funzioni.EngFmt(VerificaSez.JcEff23Dep, 3)
                DGVDepLocGlob.Item(1, 3).Value = Funzioni.EngFmt(VerificaSez.AcEffedgeinf, 3)
                DGVDepLocGlob.Item(2, 3).Value = Math.Round(VerificaSez.zAcEffedgeinf, 1)
                DGVDepLocGlob.Item(3, 3).Value = Funzioni.EngFmt(VerificaSez.JcEffedgeinf, 3)
                DGVDepLocGlob.Item(1, 4).Value = Funzioni.EngFmt(VerificaSez.ADep, 3)
                DGVDepLocGlob.Item(2, 4).Value = Math.Round(VerificaSez.zADep, 1)
                DGVDepLocGlob.Item(3, 4).Value = Funzioni.EngFmt(VerificaSez.JDep, 3)

                ' These labels are written only in this branch; in the other branch the panel is
                ' hidden, so old values stay out of sight.
                LblRhoC.Text = "= " & Math.Round(VerificaSez.rhoc, 3)
                LblCsi.Text = "= " & Math.Round(VerificaSez.csi, 3)
            Else
                ' VB's And binds tighter than Or, so the condition above is (not flex-unloaded,
                ' Classe 4 and combination 0–3) or (not flex-unloaded and combination 8–11). For
                ' example, combination 9 shows the table even for Classe 2, while combination 5
                ' never shows it.
                TblLayoutPanRhocCsi.Visible = False
                DGVDepLocGlob.Visible = False
            End If

            'Mostro le caratteristiche geomtriche dei dep compless Fase3b sia Cracked che UnCracked
            If VerificaSez.IsSezScaricaFlex = False And (VerificaSez.Classe = 4 Or VerificaSez.IsShearLag) And idSelCmb < 4 Or
            VerificaSez.IsSezScaricaFlex = False And VerificaSez.IsShearLag And idSelCmb > 3 And idSelCmb < 8 Or
            VerificaSez.IsSezScaricaFlex = False And idSelCmb > 7 And idSelCmb < 12 Or
            VerificaSez.IsSezScaricaFlex = False And VerificaSez.IsShearLag And idSelCmb >= 12 Then
                ' Shown when IsSezScaricaFlex is False and one of these holds: combination 0–3
                ' with Classe 4 or IsShearLag; combination 4–7 or 12 and up with IsShearLag; or
                ' combination 8–11. This matches IsEfficaceInComb except that the first range
                ' there tests Classe > 3.
                DGVDepCompless.Visible = True
                DGVDepCompless.Rows.Clear()
                ' Three rows, for the DeltaArea, DeltaAreaTf and DeltaAreaBf groups in that order,
                ' each with area, z and J columns like the table above.
                DGVDepCompless.Rows.Add()
                DGVDepCompless.Rows.Add()
                DGVDepCompless.Rows.Add()
                DGVDepCompless.Item(0, 0).Value = My.Resources.FormOutput_Msg99
                DGVDepCompless.Item(1, 0).Value = Funzioni.EngFmt(VerificaSez.DeltaArea, 3)
                DGVDepCompless.Item(2, 0).Value = Math.Round(VerificaSez.zDeltaArea, 1)
                DGVDepCompless.Item(3, 0).Value = Funzioni.EngFmt(VerificaSez.JDeltaArea, 3)
                DGVDepCompless.Item(0, 1).Value = My.Resources.FormOutput_Msg109
                DGVDepCompless.Item(1, 1).Value = Funzioni.EngFmt(VerificaSez.DeltaAreaTf, 3)
                DGVDepCompless.Item(2, 1).Value = Math.Round(VerificaSez.zDeltaAreaTf, 1)
                DGVDepCompless.Item(3, 1).Value = Funzioni.EngFmt(VerificaSez.JDeltaAreaTf, 3)
                DGVDepCompless.Item(0, 2).Value = My.Resources.FormOutput_Msg110
                DGVDepCompless.Item(1, 2).Value = Funzioni.EngFmt(VerificaSez.DeltaAreaBf, 3)
                DGVDepCompless.Item(2, 2).Value = Math.Round(VerificaSez.zDeltaAreaBf, 1)
                DGVDepCompless.Item(3, 2).Value = Funzioni.EngFmt(VerificaSez.JDeltaAreaBf, 3)
            Else
                DGVDepCompless.Visible = False
            End If

            ' Drops only the local reference; the object stays owned by the parent's SezioneF3b
            ' array.
            VerificaSez = Nothing
        End If
    End Sub

#End Region

#Region "TabFaseLTB"

    ''' <summary>
    ''' Builds a transposed grid: rows 0–14 are quantities named in column 0, and columns 1–7 each
    ''' hold one stiffener position. Only the columns whose stiffener is flagged for checking are
    ''' made visible again by FillDGV_LTBStiff.
    ''' </summary>
    Private Sub AggiornaTorsBucklSitffeners()

        Dim idSelSez As Integer = LstSezioni.SelectedIndex

        If idSelSez > -1 Then

            Dim sezF3b As CSezioneFase = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSelSez)

            ' True if any of the seven stiffener flags is set. VB's Or does not short-circuit, so
            ' all seven properties are read.
            Dim ToCheck As Boolean = sezF3b.IsWebStiffSXtoCheck Or sezF3b.IsWebStiffDXtoCheck Or sezF3b.IsFlangeStiffTopSXtoCheck Or
            sezF3b.IsFlangeStiffTopDXtoCheck Or sezF3b.IsFlangeStiffBotSXtoCheck Or sezF3b.IsVertStiffToCheck Or sezF3b.IsFlangeStiffBotDXtoCheck

            sezF3b = Nothing

            If ToCheck Then
                DGV_LTBStiff.Visible = True
                DGV_LTBStiff.Rows.Clear()
                'Nascondo le colonne
                DGV_LTBStiff.Columns(1).Visible = False
                DGV_LTBStiff.Columns(2).Visible = False
                DGV_LTBStiff.Columns(3).Visible = False
                DGV_LTBStiff.Columns(4).Visible = False
                DGV_LTBStiff.Columns(5).Visible = False
                DGV_LTBStiff.Columns(6).Visible = False
                DGV_LTBStiff.Columns(7).Visible = False

                'Nome della Stiff
                For ir = 0 To 14
                    DGV_LTBStiff.Rows.Add()
                Next
                DGV_LTBStiff.Item(0, 0).Value = "Check" : DGV_LTBStiff.Item(0, 1).Value = "Type" : DGV_LTBStiff.Item(0, 2).Value = "σcr"
                DGV_LTBStiff.Item(0, 3).Value = "6*fy" : DGV_LTBStiff.Item(0, 4).Value = "lCr" : DGV_LTBStiff.Item(0, 5).Value = "Iw"
                DGV_LTBStiff.Item(0, 6).Value = "IT" : DGV_LTBStiff.Item(0, 7).Value = "IP" : DGV_LTBStiff.Item(0, 8).Value = "IT/IP"
                DGV_LTBStiff.Item(0, 9).Value = "5.3 fy/E" : DGV_LTBStiff.Item(0, 10).Value = "cθ" : DGV_LTBStiff.Item(0, 11).Value = "E"
                DGV_LTBStiff.Item(0, 12).Value = "fy" : DGV_LTBStiff.Item(0, 13).Value = "G" : DGV_LTBStiff.Item(0, 14).Value = "a"

                'Riempio le colonne
                Dim sez As CSezioneFase = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSelSez)
                ' Fixed column map: 1 WebStiffSX, 2 WebStiffDX, 3 TopFlangeStiffSX, 4
                ' TopFlangeStiffDX, 5 BotFlangeStiffSX, 6 BotFlangeStiffDX, 7 VerticStiff.
                If sez.IsWebStiffSXtoCheck Then
                    FillDGV_LTBStiff(sez.WebStiffSX, 1)
                End If
                If sez.IsWebStiffDXtoCheck Then
                    FillDGV_LTBStiff(sez.WebStiffDX, 2)
                End If
                If sez.IsFlangeStiffTopSXtoCheck Then
                    FillDGV_LTBStiff(sez.TopFlangeStiffSX, 3)
                End If
                If sez.IsFlangeStiffTopDXtoCheck Then
                    FillDGV_LTBStiff(sez.TopFlangeStiffDX, 4)
                End If
                If sez.IsFlangeStiffBotSXtoCheck Then
                    FillDGV_LTBStiff(sez.BotFlangeStiffSX, 5)
                End If
                If sez.IsFlangeStiffBotDXtoCheck Then
                    FillDGV_LTBStiff(sez.BotFlangeStiffDX, 6)
                End If
                If sez.IsVertStiffToCheck Then
                    FillDGV_LTBStiff(sez.VerticStiff, 7)
                End If
                sez = Nothing
            Else
                DGV_LTBStiff.Visible = False
                LblTBchekNotAv.Text = My.Resources.FormOutput_Msg115
            End If
        Else
            ' The same hidden state and message as the no-stiffener case are used when no section
            ' is selected.
            DGV_LTBStiff.Visible = False
            LblTBchekNotAv.Text = My.Resources.FormOutput_Msg115
        End If
    End Sub

    ''' <summary>
    ''' Writes one stiffener into column idCol, row by row in the order of the labels set by
    ''' AggiornaTorsBucklSitffeners. IsR switches between two sets of rows: when True, rows 2–5 and
    ''' 10 show "--" and row 9 shows the 5.3·fy/E value; when False it is the reverse. IIf always
    ''' evaluates both branches, so each value is computed even when "--" is shown.
    ''' </summary>
    Private Sub FillDGV_LTBStiff(ByVal Component As CStiffenersCheck, ByVal idCol As Integer)
        With Component
            Me.DGV_LTBStiff.Columns(idCol).Visible = True
            Me.DGV_LTBStiff.Item(idCol, 0).Value = Math.Round(.ur, 3)
            'Colora cella per il check
            If .ur > 1 Then
                DGV_LTBStiff.Item(idCol, 0).Style.ForeColor = Color.Red
            Else
                DGV_LTBStiff.Item(idCol, 0).Style.ForeColor = Color.Green
            End If
            Me.DGV_LTBStiff.Item(idCol, 1).Value = .type
            Me.DGV_LTBStiff.Item(idCol, 2).Value = IIf(.IsR, "--", Math.Round(.SigcrSl, 2))
            ' For example, fy = 355 gives 6·fy = 2130.
            Me.DGV_LTBStiff.Item(idCol, 3).Value = IIf(.IsR, "--", Math.Round(6 * .fy, 2))
            Me.DGV_LTBStiff.Item(idCol, 4).Value = IIf(.IsR, "--", Math.Round(.lcr, 1))
            Me.DGV_LTBStiff.Item(idCol, 5).Value = IIf(.IsR, "--", Funzioni.EngFmt(.IW, 3))
            Me.DGV_LTBStiff.Item(idCol, 6).Value = Funzioni.EngFmt(.IT, 3)
            Me.DGV_LTBStiff.Item(idCol, 7).Value = Funzioni.EngFmt(.IP, 3)
            ' With IP = 0 the Double division gives Infinity or NaN rather than an exception, and
            ' the guard picks "--" anyway.
            Me.DGV_LTBStiff.Item(idCol, 8).Value = IIf(.IP > 0, Math.Round(.IT / .IP, 3), "--")
            ' For example, fy = 355 and E = 210000 give 5.3·355/210000 = 0.0089595, shown as
            ' 0.009.
            Me.DGV_LTBStiff.Item(idCol, 9).Value = IIf(.IsR, Math.Round(5.3 * .fy / .E, 3), "--")
            Me.DGV_LTBStiff.Item(idCol, 10).Value = IIf(.IsR, "--", Math.Round(.cTeta, 0))
            Me.DGV_LTBStiff.Item(idCol, 11).Value = Math.Round(.E, 0)
            Me.DGV_LTBStiff.Item(idCol, 12).Value = Math.Round(.fy, 0)
            Me.DGV_LTBStiff.Item(idCol, 13).Value = Math.Round(.G, 0)
            Me.DGV_LTBStiff.Item(idCol, 14).Value = Math.Round(.a, 0)
        End With
    End Sub

    ''' <summary>
    ''' Section-only check with no combination needed. It reports the vertical stiffener's second
    ''' moment against its minimum, plus the panel geometry behind it.
    ''' </summary>
    Public Sub AggiornaIvertStiffMin()
        Dim idSelSez As Integer = LstSezioni.SelectedIndex

        If idSelSez > -1 Then

            Dim sezF3b As CSezioneFase = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSelSez)

            If sezF3b.IsVertStiffToCheck Then
                Dim VertStiff As CStiffenersCheck = sezF3b.VerticStiff
                ' The comparison sign comes from IvstminUr rather than from comparing the two
                ' printed values: " > " means the ratio is at most 1.
                LblIvstG.Text = "Ist = " & Funzioni.EngFmt(VertStiff.IvstG, 3) & " mm^4" & IIf(VertStiff.IvstminUr <= 1, " > ", " < ") & "Ist min = " & Funzioni.EngFmt(VertStiff.IvstGmin, 3) & " mm^4"

                ' When hw ≤ 0 the ratio is set to 0 and no exception is raised, because Double
                ' division by zero does not throw. For example, a = 2500 and hw = 2000 give 1.25.
                Dim a_hw As Double = IIf(VertStiff.hw > 0, VertStiff.a / VertStiff.hw, 0)
                LblInfoah.Text = "a= " & VertStiff.a & " mm   hw= " & VertStiff.hw & " mm  a/hw = " & Math.Round(a_hw, 3) & vbLf & vbLf & "tw = " &
                VertStiff.tw & " mm  bw = " & Math.Round(VertStiff.bw, 1) & " mm" & vbLf & vbLf & "Ast = " & Math.Round(VertStiff.Avst, 1) & " mm^2   e1 = " & Math.Round(VertStiff.e1, 1) & " mm^2"

                If VertStiff.IvstminUr <= 1 Then
                    LblCheckIstmin.Text = My.Resources.FormOutput_Msg47
                    LblCheckIstmin.ForeColor = Color.Green
                Else
                    LblCheckIstmin.Text = My.Resources.FormOutput_Msg48
                    LblCheckIstmin.ForeColor = Color.Red
                End If
                VertStiff = Nothing
            Else
                ' With no vertical stiffener to check, the info label carries the message and the
                ' two result labels are blanked. With no section selected, the labels are left as
                ' they were.
                LblInfoah.Text = My.Resources.FormOutput_Msg115
                LblIvstG.Text = ""
                LblCheckIstmin.Text = ""
            End If
            sezF3b = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Strength check of the vertical stiffener for the selected combination, built as a stack of
    ''' labels. Label11 gathers the axial-force breakdown and intermediate values from both the
    ''' combination (VerComb) and the stiffener (VerticStiff).
    ''' </summary>
    Public Sub AggiornaStreghtVertStiff()
        Dim idSelCmb As Integer = ListComb.SelectedIndex
        Dim idSelSez As Integer = LstSezioni.SelectedIndex

        Dim strDelta As String = "∆"
        Dim strDeltaMinuscolo As String = "δ"
        Dim strSigmaM As String = "Σ"
        Dim strsigma As String = "σ"
        Dim strLambda As String = "λ"

        If idSelCmb > -1 And idSelSez > -1 Then

            Dim sezF3b As CSezioneFase = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSelSez)

            ' Only combinations 0–3 are checked. The case skipped is the one where the section is
            ' unloaded in both shear and bending and NstEd = 0; with a nonzero NstEd the check is
            ' still shown.
            If sezF3b.IsVertStiffToCheck And idSelCmb < 4 And Not (sezF3b.VerComb(idSelCmb).IsSezScaricaShear And sezF3b.VerComb(idSelCmb).IsSezScaricaFlex And sezF3b.VerComb(idSelCmb).NstEd = 0) Then
                ' The limit printed is hwr/300, for example 8.0 mm for hwr = 2400. The sign is
                ' picked from w_ur, not from the two numbers.
                Label26.Text = "w = " & Math.Round(sezF3b.VerComb(idSelCmb).w, 1) & IIf(sezF3b.VerComb(idSelCmb).w_ur <= 1, " < ", " > ") & Math.Round(sezF3b.hwr / 300, 1) & " mm"
                Label9.Text = strsigma & "max = " & Math.Round(sezF3b.VerComb(idSelCmb).Sigvstmax, 1) & IIf(sezF3b.VerComb(idSelCmb).Sig_ur <= 1, " < ", " > ") & Math.Round(sezF3b.VerComb(idSelCmb).fy_ur, 1) & " N/mm^2 "

                ' The check passes only if both the deflection ratio and the stress ratio are at
                ' most 1.
                If sezF3b.VerComb(idSelCmb).w_ur <= 1 And sezF3b.VerComb(idSelCmb).Sig_ur <= 1 Then
                    LblCheckVertStiff.Text = My.Resources.FormOutput_Msg47
                    LblCheckVertStiff.ForeColor = Color.Green
                Else
                    LblCheckVertStiff.Text = My.Resources.FormOutput_Msg48
                    LblCheckVertStiff.ForeColor = Color.Red
                End If
                ' Nst,ex is read from the section, not the combination, and is shown as the second
                ' term of the Nst,Ed sum.
                Dim VNstEx As Double = sezF3b.VertStiff_Nstex
                With sezF3b.VerComb(idSelCmb)
                    ' Label11 is assigned here and then appended to below. This assignment must
                    ' come first, or text from the previous combination would remain.
                    Label11.Text = ""
                    Label11.Text = strSigmaM & "Nst,Ed = Nst,Ed + " & strDelta & "Nst,Ed = " &
                    Funzioni.EngFmt(.NstEd, 3) & " + " & Funzioni.EngFmt(.DeltaNstEd, 3) & " = " & Funzioni.EngFmt(.SNstEd, 3) & " N" & vbLf & vbLf &
                    "Nst,Ed = Nst,ten + Nst,ex = " & Funzioni.EngFmt(.Nstten, 3) & " + " & Funzioni.EngFmt(VNstEx, 3) & " = " & Funzioni.EngFmt(.NstEd, 3) & " N" & vbLf & vbLf &
                    strsigma & " m = " & Math.Round(.Sigma_m, 3) & " N/mm^2      " & strsigma & "cr(C)/" & strsigma & "cr(P) = " & Math.Round(.SigmacrColumn / .SigmacrPlate, 3) & "=> " & Math.Round(.SigCrCPratio, 3) & vbLf & vbLf &
                    strsigma & "cr(P) = " & Funzioni.EngFmt(.SigmacrPlate, 2) & " N/mm^2     " & strsigma & "cr(C) = " & Funzioni.EngFmt(.SigmacrColumn, 2) & " N/mm^2" & vbLf & vbLf &
                    "NEd = " & Funzioni.EngFmt(.NEdweb, 3) & " N    " & strLambda & "w = " & Math.Round(.lambdawsg, 3)
                End With

                With sezF3b.VerticStiff
                    Me.Label11.Text &= "  Ncr,st = " & Funzioni.EngFmt(.Ncrst, 3) & " N  " & vbLf & vbLf & "e1 = " & Math.Round(.e1, 1) & " mm     emax = " & Math.Round(.emax, 1) & " mm     w0 = " & Math.Round(.W0, 2) & " mm" & vbLf & vbLf
                End With
                ' The δm term is left out for double stiffeners (IsDouble). The Ivstmin/u line
                ' appears only when NstEd = 0, which fits with the check above that lets NstEd = 0
                ' through when the section is loaded.
                Label11.Text &= IIf(sezF3b.VerticStiff.IsDouble, " ", strDeltaMinuscolo & "m = " & Math.Round(sezF3b.VerComb(idSelCmb).deltam, 3) & "  ") & ControlChars.Lf & ControlChars.Lf &
                IIf(sezF3b.VerComb(idSelCmb).NstEd = 0, "( Ivstmin= " & Funzioni.EngFmt(sezF3b.VerComb(idSelCmb).IvstminStrenght, 3) & " mm^4   u= " & Math.Round(sezF3b.VerticStiff.u, 3) & " )", " ")
            Else
                Label11.Text = My.Resources.FormOutput_Msg115
                Label26.Text = ""
                Label9.Text = ""
                LblCheckVertStiff.Text = ""
            End If
            sezF3b = Nothing
        End If
    End Sub
#End Region

#Region "Grafici"
    ''' <summary>
    ''' Rebuilds the M–N chart. Series 0 comes from OutMpl, series 1 from OutMplf, and series 2 is a
    ''' single discrete point for the selected combination. AddPointToSeries and AddStringLegend
    ''' address series by index, so the CreateSeries calls must stay in this order.
    ''' </summary>
    Private Sub DoChart()

        Dim idSel As Integer = LstSezioni.SelectedIndex

        If idSel > -1 Then
            ' Pen index matches series index: red for 0, green for 1, blue for 2.
            Dim Colore As New List(Of System.Drawing.Pen)

            ' Datasets are cleared so that each call starts from an empty chart rather than adding
            ' series to old ones.
            Me.GrafMplN.Datasets.Clear()
            Me.GrafMplN.FontAssiLegendaBase = 8
            Me.GrafMplN.FontTitoloBase = 11
            Me.GrafMplN.NumDecimaliLabelx = 1
            Me.GrafMplN.NumDecimaliLabely = 1
            Me.GrafMplN.SpessoreAssiBase = 1

            Colore.Add(New Pen(Color.Red, 4))
            Colore.Add(New Pen(Color.Green, 4))
            Colore.Add(New Pen(Color.Blue, 4))

            With GrafMplN
                .TitAsseX = "M (kNm)"
                .TitAsseY = "N (kN)"

                .CreateSeries()

                .AddStringLegend(0, My.Resources.FormOutput_Msg49, Colore(0))
                .Titolo = My.Resources.FormOutput_Msg50
                For ir = 0 To OutMpl.Count - 1
                    .AddPointToSeries(0, OutMpl(ir).M, OutMpl(ir).N)
                Next
                '---------------------------------------------------------------
                'Serie 2
                '---------------------------------------------------------------
                .CreateSeries()
                .AddStringLegend(1, My.Resources.FormOutput_Msg51, Colore(1))

                For ir = 0 To OutMpl.Count - 1
                    .AddPointToSeries(1, OutMplf(ir).M, OutMplf(ir).N)
                Next
                '---------------------------------------------------------------
                'Serie 3 momento solle
                '---------------------------------------------------------------
                Dim IdSelCmb As Integer = ListComb.SelectedIndex
                ' Without a selected combination the chart has only the two curves.
                If IdSelCmb > -1 Then
                    Dim sezF3b As CSezioneFase = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSel)

                    GrafMplN.CreateSeries()
                    GrafMplN.Datasets(2).IsGrafDiscreto = True
                    GrafMplN.lrett = 4
                    GrafMplN.AddStringLegend(2, "MEd,NEd", Colore(2))
                    ' MEdtot and NEdtot are divided by 1000 to match the kNm and kN axis titles
                    ' set above.
                    GrafMplN.AddPointToSeries(2, sezF3b.VerComb(IdSelCmb).MEdtot / 1000, sezF3b.VerComb(IdSelCmb).NEdtot / 1000)

                    sezF3b = Nothing
                End If
                GrafMplN.Redraw()
            End With
        End If
    End Sub

#End Region

#Region "CaratteristicheGeometriche"

    ''' <summary>
    ''' Redrawing rebuilds the plot from its datasets, which also resets any zoom.
    ''' </summary>
    Private Sub CmdUnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUnZoom.Click
        GrafMplN.Redraw()
    End Sub

    ''' <summary>
    ''' Redraws the chart on every paint of the M–N tab, so it reappears after the tab is covered or
    ''' resized.
    ''' </summary>
    Private Sub TabPage4_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles TabMplN.Paint
        GrafMplN.Redraw()
    End Sub
#End Region

#Region "RidisegnaGrafici"
    ''' <summary>
    ''' Redraws the stress diagram on every paint of its tab.
    ''' </summary>
    Private Sub TabPage1_Paint(ByVal sender As System.Object, ByVal e As PaintEventArgs) Handles TabCarGeom2.Paint
        Me.DisegmaDiagrammaTensioni()
    End Sub

#End Region

    ''' <summary>
    ''' Context-menu command that copies the stress grid through Funzioni.CopyDatagridView.
    ''' </summary>
    Private Sub CopyCMnuSigmaItem_Click(sender As Object, e As EventArgs) Handles CopyCMnuSigmaItem.Click
        Funzioni.CopyDatagridView(DGVTensioni)
    End Sub

#Region "Caratteristiche Geometriche"

    ''' <summary>
    ''' Chooses between effective and gross section properties for the current selection. The
    ''' gross/effective option buttons are enabled only when effective data exist, and their checked
    ''' state always reflects which table was loaded.
    ''' </summary>
    Public Sub AggiornaCarttGeom()
        Dim idSelCmb As Integer = ListComb.SelectedIndex
        Dim idSelSez As Integer = LstSezioni.SelectedIndex

        If idSelCmb > -1 And idSelSez > -1 Then

            Dim VerificaSez As CVerifiche = CType(Me.MdiParent, FormPrincipale).SezioneF3b(idSelSez).VerComb(idSelCmb)

            'F3bCraked
            If IsEfficaceInComb(VerificaSez, idSelCmb) Then

                MostraCarattGeomEfficaci(idSelSez, idSelCmb)
                OptIsLorde.Enabled = True
                OptIsEfficaci.Enabled = True
                OptIsEfficaci.Checked = True
                OptIsLorde.Checked = False
            Else
                MostraCarattGeomLorde(idSelSez)
                OptIsLorde.Enabled = False
                OptIsEfficaci.Enabled = False
                OptIsEfficaci.Checked = False
                OptIsLorde.Checked = True
            End If
            VerificaSez = Nothing
        End If
    End Sub

    ''' <summary>
    ''' True where the analysis gives effective properties and stresses for the combination: the
    ''' section and stresses pages show gross values elsewhere, with the choice locked.
    ''' </summary>
    Private Function IsEfficaceInComb(ByVal VerificaSez As CVerifiche, ByVal idSelCmb As Integer) As Boolean
        ' And binds tighter than Or, so these are four separate alternatives, each needing
        ' IsSezScaricaFlex = False. For example, combination 6 with IsShearLag False returns False
        ' whatever Classe is, while combination 10 returns True with no further test.
        Return VerificaSez.IsSezScaricaFlex = False And idSelCmb < 4 And (VerificaSez.Classe > 3 Or VerificaSez.IsShearLag) Or
            VerificaSez.IsSezScaricaFlex = False And idSelCmb >= 4 And idSelCmb < 8 And VerificaSez.IsShearLag Or
            VerificaSez.IsSezScaricaFlex = False And idSelCmb >= 8 And idSelCmb < 12 Or
            VerificaSez.IsSezScaricaFlex = False And idSelCmb >= 12 And VerificaSez.IsShearLag
    End Function

    ''' <summary>
    ''' Fills a grid of 17 property rows by 6 phase columns. Item takes (column, row), so column ir
    ''' + 1 holds phase ir and column 0 holds the row names.
    ''' </summary>
    Private Sub MostraCarattGeomEfficaci(ByVal tmpIdSez As Integer, ByVal tmpIdCmb As Integer)
        Dim pedice As String = " eff"

        Me.DGVCarattGeometriche.Rows.Clear()
        'Metto righe in totale
        For ir As Integer = 0 To 16
            Me.DGVCarattGeometriche.Rows.Add()
        Next

        '-------------------------------------------------------------------
        'Seconda Fase senza instabilità degli irrigidimenti o delle anime
        '-------------------------------------------------------------------
        Dim tmpWF1 As CSollecitazioni = Nothing
        Dim tmpSF1 As CSezioneFase = Nothing

        Dim f As FormPrincipale = CType(Me.MdiParent, FormPrincipale)
        Me.GrbCarattGeom.Text = My.Resources.FormOutput_Msg52
        ' Phases in column order: SezioneF1, SezioneF2a, SezioneF2b, SezioneF2c, SezioneF3b,
        ' SezioneF3bCraked, each read at the same section and combination index.
        For ir = 0 To 5

            Select Case ir
                Case 0
                    tmpWF1 = f.SezioneF1(tmpIdSez).Comb(tmpIdCmb)
                    tmpSF1 = f.SezioneF1(tmpIdSez)
                Case 1
                    tmpWF1 = f.SezioneF2a(tmpIdSez).Comb(tmpIdCmb)
                    tmpSF1 = f.SezioneF2a(tmpIdSez)
                Case 2
                    tmpWF1 = f.SezioneF2b(tmpIdSez).Comb(tmpIdCmb)
                    tmpSF1 = f.SezioneF2b(tmpIdSez)
                Case 3
                    tmpWF1 = f.SezioneF2c(tmpIdSez).Comb(tmpIdCmb)
                    tmpSF1 = f.SezioneF2c(tmpIdSez)

                Case 4
                    tmpWF1 = f.SezioneF3b(tmpIdSez).Comb(tmpIdCmb)
                    tmpSF1 = f.SezioneF3b(tmpIdSez)

                Case 5
                    tmpWF1 = f.SezioneF3bCraked(tmpIdSez).Comb(tmpIdCmb)
                    tmpSF1 = f.SezioneF3bCraked(tmpIdSez)
            End Select

            'Carico i dati
            With tmpWF1
                Me.DGVCarattGeometriche.Item(ir + 1, 0).Value = Funzioni.EngFmt(.Aeff, 3)
                Me.DGVCarattGeometriche.Item(ir + 1, 1).Value = Math.Round(.zGeff, 2)
                Me.DGVCarattGeometriche.Item(ir + 1, 2).Value = Math.Round(.DeltazG, 2)
                Me.DGVCarattGeometriche.Item(ir + 1, 3).Value = Funzioni.EngFmt(.Jyeff, 3)

                ' Eight section moduli fill rows 4–11 from Wyeff indexes 0–8, with index 2
                ' skipped, matching the Wy,0 … Wy,8 row names. In the first phase (ir = 0),
                ' indexes 0, 1, 3 and 4 give values in rows 4–7, and indexes 5–8 give "---" in
                ' rows 8–11.
                Dim idComp As Integer = 4
                For ic As Integer = 0 To 8
                    If ir = 0 And ic > 4 Then
                        DGVCarattGeometriche.Item(ir + 1, idComp).Value = "---"
                        idComp += 1
                    ElseIf ic <> 2 Then
                        DGVCarattGeometriche.Item(ir + 1, idComp).Value = Funzioni.EngFmt(.Wyeff(ic), 3)
                        idComp += 1
                    End If
                Next
                ' SsyEff is read from index 1 to 4 into rows 12–15.
                Me.DGVCarattGeometriche.Item(ir + 1, 12).Value = Funzioni.EngFmt(.SsyEff(1), 3)
                Me.DGVCarattGeometriche.Item(ir + 1, 13).Value = Funzioni.EngFmt(.SsyEff(2), 3)
                Me.DGVCarattGeometriche.Item(ir + 1, 14).Value = Funzioni.EngFmt(.SsyEff(3), 3)
                Me.DGVCarattGeometriche.Item(ir + 1, 15).Value = Funzioni.EngFmt(.SsyEff(4), 3)
                ' nE comes from the phase section object, not from the combination, so it is the
                ' same for every combination of that phase.
                Me.DGVCarattGeometriche.Item(ir + 1, 16).Value = Funzioni.EngFmt(tmpSF1.nE, 3)
            End With
        Next ir

        ' Row names are written after the data. Rows.Clear above already emptied the grid, so the
        ' order doesn't matter.
        Me.DGVCarattGeometriche.Item(0, 0).Value = "A" & pedice
        Me.DGVCarattGeometriche.Item(0, 1).Value = "zG" & pedice
        Me.DGVCarattGeometriche.Item(0, 2).Value = "DeltazG"
        Me.DGVCarattGeometriche.Item(0, 3).Value = "Jy" & pedice
        Me.DGVCarattGeometriche.Item(0, 4).Value = "Wy,0" & pedice
        Me.DGVCarattGeometriche.Item(0, 5).Value = "Wy,1" & pedice
        Me.DGVCarattGeometriche.Item(0, 6).Value = "Wy,3" & pedice
        Me.DGVCarattGeometriche.Item(0, 7).Value = "Wy,4" & pedice
        Me.DGVCarattGeometriche.Item(0, 8).Value = "Wy,5" & pedice
        Me.DGVCarattGeometriche.Item(0, 9).Value = "Wy,6" & pedice
        Me.DGVCarattGeometriche.Item(0, 10).Value = "Wy,7" & pedice
        Me.DGVCarattGeometriche.Item(0, 11).Value = "Wy,8" & pedice
        Me.DGVCarattGeometriche.Item(0, 12).Value = "Sy,1" & pedice
        Me.DGVCarattGeometriche.Item(0, 13).Value = "Sy,2" & pedice
        Me.DGVCarattGeometriche.Item(0, 14).Value = "Sy,3" & pedice
        Me.DGVCarattGeometriche.Item(0, 15).Value = "Sy,4" & pedice
        Me.DGVCarattGeometriche.Item(0, 16).Value = "nE" & pedice
        f = Nothing
        tmpWF1 = Nothing
        tmpSF1 = Nothing
    End Sub

#End Region
End Class
