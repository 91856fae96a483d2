' Shows limit-state results in four grids (DGVRiepSLU, DGVRiepSLStensioni, DGVRiepSLEfreq,
' DGVRiepFatica) and reruns the analysis when the form is activated again and the main form asks
' for a recalculation. The Activated handler validates geometry and materials, then calls the main
' form's GetDatiDiInput and Main. The four Fill methods read the per-section results held by the
' MDI parent (SezioneF3b, indexed in step with SezioneF1 and SezioneF2b) and write one row per
' section and combination, coloured green, orange, red or gray. Row labels come from resource
' arrays filled in the constructor, and a shared context menu and Ctrl+C copy or export whichever
' grid raised them. The form refuses to close unless the parent is shutting down.
Imports System.IO
Imports Lorvilor.Utils

Public Class FormOutRiepilogo

    ''' <summary>
    ''' Counts activations. It is incremented after every Activated event, so the first activation
    ''' only sets up styles and never starts an analysis, while every later one may.
    ''' </summary>
    Private contatoreAccessi As Integer = 0

    ''' <summary>
    ''' Used as the title of every message box this form shows.
    ''' </summary>
    Public NomeApp As String = "Ponti EC4"
    ''' <summary>
    ''' One style instance, assigned to the cells whose check does not apply to the section's class
    ''' or has no interaction. Its gray text and parenthesised number format set them apart from the
    ''' coloured results.
    ''' </summary>
    Dim DGVCStyle_NonSignificativo As New DataGridViewCellStyle

    ''' <summary>
    ''' Runs the analysis lazily: only on a repeat activation, only while the main form is not
    ''' closing, and only when NecessarioRicalcolo is set. When validation fails the flag stays set,
    ''' so the next activation validates and tries again.
    ''' </summary>
    Private Sub FormRiepilogoOutput_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Lets pending window messages be processed before the possibly long analysis starts, so
        ' the form and status bar get painted first.
        Application.DoEvents()

        DGVCStyle_NonSignificativo.Format = "(##.###)" 'Try to be more "friendly". Instead of displaying zero, display (0.000) which seems more consistent and not really hiding the value
        DGVCStyle_NonSignificativo.ForeColor = Color.Gray

        ' The main form's Options menu is disabled whenever this form becomes active, including
        ' the first activation.
        CType(Me.MdiParent, FormPrincipale).OptionsToolStripMenuItem.Enabled = False

        If (contatoreAccessi > 0 And Not CType(Me.MdiParent, FormPrincipale).IsClosing) Then

            ' Timer returns seconds since midnight. Its difference with tempo_finale is the
            ' elapsed time shown after a successful run.
            Dim tempo_iniziale As Double = DateAndTime.Timer()
            With CType(Me.MdiParent, FormPrincipale)

                If (CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo) Then

                    .ToolStripStatusLabel.Text = My.Resources.Resources.MsgInfoAnalysis 'Analysis
                    ' Repaints the strip immediately, so the message is visible while Main keeps
                    ' the UI thread busy.
                    .StatusStrip.Refresh()

                    ' tutto_ok starts True and msgErr starts empty, and every check below receives
                    ' both. The analysis runs only if tutto_ok is still True after all of them;
                    ' otherwise msgErr is shown to the user.
                    Dim tutto_ok As Boolean = True
                    Dim msgErr As String = ""

                    ' The result decides whether the concrete classes are checked at all, and it
                    ' is also handed to the steel check.
                    Dim bOnlySteelAssembly As Boolean = IsAllSegmentsOnlySteel(.frmGeometria.ConcioInput)
                    Dim luci_input As String = ""
                    ' The span string comes from the first SezCarattBeff entry. With an empty
                    ' list, an empty string goes to the geometry check.
                    If (CType(Me.MdiParent, FormPrincipale).SezCarattBeff.Count > 0) Then
                        luci_input = CType(Me.MdiParent, FormPrincipale).SezCarattBeff(0).StringaLuci
                    End If
                    ' The geometry check runs for every assembly type, before any material check.
                    Service.CheckGeometricData(.frmGeometria.ConcioInput, luci_input, tutto_ok, msgErr)

                    'Legge Classi di resistenza da Tab.Materiali e imposta var.Calc per classe e per resistenze
                    If (Not bOnlySteelAssembly) Then
                        ' Skipped entirely for all-steel assemblies, so concrete input cannot
                        ' block such an analysis.
                        CheckClsInput(.frmMateriali.ClsPermInput, .frmMateriali.ClsRitInput, .frmMateriali.ClsDefImpInput, tutto_ok, msgErr)
                    End If

                    'Legge Classi di resistenza da Tab.Materiali e imposta var.Calc per classe e per resistenze
                    CheckAcciaio(bOnlySteelAssembly, .frmMateriali.AccCarpInput, .frmMateriali.AccOrdInput, .frmMateriali.AccPioliInput, tutto_ok, msgErr)

                    If (tutto_ok) Then
                        ' Input is read only after all checks have passed, and before Main, which
                        ' works on that input.
                        .GetDatiDiInput()

                        .Main()

                        Dim tempo_finale As Double = DateAndTime.Timer()
                        ' hhmmss formats the elapsed seconds for the status bar.
                        .ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg35 & hhmmss(tempo_finale - tempo_iniziale)
                        CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo = False 'indica che l'analisi e' avvenuta e non deve ripetersi (a meno che dati di input/geometria non cambino)
                    Else
                        ' Shows msgErr as the checks left it, under a fixed heading; the
                        ' recalculation flag is not cleared on this path.
                        MsgBox(My.Resources.MsgInfoPEC4AbortList & vbLf & msgErr, MsgBoxStyle.Critical, NomeApp)
                        .ToolStripStatusLabel.Text = My.Resources.MsgInfoPEC4Abort ' Analysis aborted. Check input data.
                    End If
                End If

            End With
        End If

        contatoreAccessi += 1
    End Sub

    ''' <summary>
    ''' Fills DGVRiepSLU with four rows per section, from combinations VerComb(0) to VerComb(3). It
    ''' reads SezioneF1(k) and SezioneF2b(k) with the same k as SezioneF3b(k), so those lists must
    ''' be at least as long and in the same order.
    ''' </summary>
    Sub FillTabellaRiepilogoSLU()

        With CType(Me.MdiParent, FormPrincipale)

            ' Clearing first lets the method be called repeatedly; each call rebuilds the grid
            ' from the current results.
            DGVRiepSLU.Rows.Clear()

            ' This adds four rows per section. With no sections, no rows are added and the fill loop
            ' does nothing.
            For k = 0 To .SezioneF3b.Count - 1
                If k < (.SezioneF3b.Count - 1) Then
                    For j = 0 To 3
                        DGVRiepSLU.Rows.Add()
                    Next
                Else
                    For j = 0 To 3
                        DGVRiepSLU.Rows.Add()
                    Next
                End If
            Next

            ' m is the flat row index, 4*k plus the combination. For section k = 2 and combination
            ' j = 1 it is row 9.
            Dim m As Integer = 0
            For k = 0 To .SezioneF3b.Count - 1

                For j = 0 To 3
                    DGVRiepSLU.Item("Sezione", m).Value = .SezioneF3b(k).Nome
                    DGVRiepSLU.Item("SezioneBis", m).Value = .SezioneF3b(k).Nome
                    DGVRiepSLU.Item("Ascissa", m).Value = .SezioneF3b(k).X

                    ' StringCombSlu(j) labels the row with the same index used for VerComb(j).
                    DGVRiepSLU.Item("Comb", m).Value = StringCombSlu(j)
                    ' ClasseF1 is shown for comparison only; every colour decision below uses the
                    ' class from SezioneF3b.
                    DGVRiepSLU.Item("ClasseF1", m).Value = .SezioneF1(k).VerComb(j).Classe
                    Dim classeF3 As Integer = .SezioneF3b(k).VerComb(j).Classe
                    DGVRiepSLU.Item("Classe", m).Value = classeF3
                    ' The moment ratio is MEdtot divided by Mpl/1000, that is MEdtot*1000/Mpl.
                    ' MoM0 below does the same with MplN0.
                    Dim MoM As Double = .SezioneF3b(k).VerComb(j).MEdtot / (.SezioneF3b(k).VerComb(j).Mpl / 1000)
                    Dim NoN As Double
                    ' The divisor depends on the sign of NEdtot. Zero or negative values use
                    ' Nplneg and positive values use Nplpos.
                    If (.SezioneF3b(k).VerComb(j).NEdtot <= 0.0#) Then
                        NoN = .SezioneF3b(k).VerComb(j).NEdtot / .SezioneF3b(k).Nplneg
                    Else
                        NoN = .SezioneF3b(k).VerComb(j).NEdtot / .SezioneF3b(k).Nplpos
                    End If
                    Dim MoM0 As Double = .SezioneF3b(k).VerComb(j).MEdtot / (.SezioneF3b(k).VerComb(j).MplN0 / 1000)

                    ' The governing ratio is the largest of NoN, MoM0 and MoM.
                    Dim MEdMR_ratio As Double = Funzioni.Max(New Double() {NoN, MoM0, MoM})
                    ' The display is rounded to 2 decimals, but colours use the unrounded value,
                    ' so 1.004 shows as 1 yet is red.
                    DGVRiepSLU.Item("MEdMR_ratio", m).Value = Math.Round(MEdMR_ratio, 2)
                    ' Only class 1 and 2 sections are judged on this ratio: up to 0.9 is green,
                    ' above 0.9 up to 1 is orange (0.95 is orange), and above 1 is red. Class 3
                    ' and above get the gray non-significant style.
                    If (classeF3 <= 2) Then
                        If (MEdMR_ratio > 0.9 And MEdMR_ratio <= 1) Then
                            DGVRiepSLU.Item("MEdMR_ratio", m).Style.ForeColor = Color.Orange
                        ElseIf (MEdMR_ratio <= 0.9) Then
                            DGVRiepSLU.Item("MEdMR_ratio", m).Style.ForeColor = Color.Green
                        Else
                            DGVRiepSLU.Item("MEdMR_ratio", m).Style.ForeColor = Color.Red
                        End If
                    Else
                        DGVRiepSLU.Item("MEdMR_ratio", m).Style = DGVCStyle_NonSignificativo 'Color.Gray
                    End If

                    ' eta1 is the mirror of the ratio above. It is coloured only for class 3 or
                    ' higher, green up to 1, and is gray for class 1 and 2.
                    Dim valEta1 As Double = .SezioneF3b(k).VerComb(j).eta1
                    DGVRiepSLU.Item("Eta1", m).Value = Math.Round(valEta1, 3)
                    If (classeF3 >= 3) Then
                        If (valEta1 <= 1) Then
                            DGVRiepSLU.Item("Eta1", m).Style.ForeColor = Color.Green
                        Else
                            DGVRiepSLU.Item("Eta1", m).Style.ForeColor = Color.Red
                        End If
                    Else
                        DGVRiepSLU.Item("Eta1", m).Style = DGVCStyle_NonSignificativo 'Color.Gray
                    End If

                    Dim valEta3 As Double = .SezioneF3b(k).VerComb(j).eta3
                    DGVRiepSLU.Item("Eta3", m).Value = Math.Round(valEta3, 3)
                    ' eta3 is judged for every class. eta3sg below is shown for information only
                    ' and is always gray.
                    DGVRiepSLU.Item("Eta3", m).Style.ForeColor = IIf(valEta3 <= 1, Color.Green, Color.Red)
                    Dim valEta3sg As Double = .SezioneF3b(k).VerComb(j).eta3sg
                    DGVRiepSLU.Item("Eta3sg", m).Value = Math.Round(valEta3sg, 3)
                    DGVRiepSLU.Item("Eta3sg", m).Style.ForeColor = Color.Gray

                    ' Class 1 to 3 divide MEdtot by Mplf/1000; class 4 divides MEdtoteq directly
                    ' by Mplf. The column is always gray, so it never flags a failure.
                    If .SezioneF3b(k).VerComb(j).Classe <= 3 Then
                        DGVRiepSLU.Item("MEdMfRdRatio", m).Value = Math.Round(.SezioneF3b(k).VerComb(j).MEdtot / (.SezioneF3b(k).VerComb(j).Mplf / 1000), 2)
                    Else
                        DGVRiepSLU.Item("MEdMfRdRatio", m).Value = Math.Round(.SezioneF3b(k).VerComb(j).MEdtoteq / .SezioneF3b(k).VerComb(j).Mplf, 2)
                    End If
                    DGVRiepSLU.Item("MEdMfRdRatio", m).Style.ForeColor = Color.Gray

                    ' Without shear-bending interaction, the cell shows the text No int. in the
                    ' non-significant style instead of a number.
                    If .SezioneF3b(k).VerComb(j).IsShearBendInteraction Then
                        Dim InterVMN As Double = .SezioneF3b(k).VerComb(j).chkInteractVM
                        DGVRiepSLU.Item("InterVMN", m).Value = Math.Round(InterVMN, 3)
                        DGVRiepSLU.Item("InterVMN", m).Style.ForeColor = IIf(InterVMN <= 1, Color.Green, Color.Red)
                    Else
                        DGVRiepSLU.Item("InterVMN", m).Style = DGVCStyle_NonSignificativo 'Color.Gray
                        DGVRiepSLU.Item("InterVMN", m).Value = "No int."
                    End If

                    ' The connector columns apply only when bcls is positive; otherwise both show
                    ' 0 in gray.
                    If .SezioneF3b(k).bcls > 0 Then
                        ' Sections where IsSezScaricaShear is set get 0 in the non-significant
                        ' style instead of a connector ratio.
                        If (Not .SezioneF3b(k).VerComb(j).IsSezScaricaShear) Then

                            ' The resistance is enlarged by 1.1, and the orange band starts at
                            ' 1000/1100 (about 0.909) of it, which is exactly the unenlarged
                            ' resistance. Example: against an enlarged resistance of 100, a
                            ' vLEdTot4 of 95 gives 0.95 (orange), 91 gives 0.91 (still orange) and
                            ' 90 gives 0.9 (green).
                            Dim VRd_restr As Double = 1.1 * .SezioneF3b(k).PRd * .SezioneF3b(k).NPioliMetro / 1000
                            ' Abs makes the sign of vLEdTot4 irrelevant. A zero resistance gives
                            ' Infinity, or NaN when the action is zero too; both fail the first
                            ' two comparisons and fall to red.
                            Dim coefSicPioli As Double = Math.Abs(.SezioneF3b(k).VerComb(j).vLEdTot4 / VRd_restr)
                            DGVRiepSLU.Item("SicPioli", m).Value = Math.Round(coefSicPioli, 3)
                            If coefSicPioli > 1000 / 1100 And coefSicPioli <= 1 Then
                                DGVRiepSLU.Item("SicPioli", m).Style.ForeColor = Color.Orange
                            ElseIf coefSicPioli <= 1000 / 1100 Then
                                DGVRiepSLU.Item("SicPioli", m).Style.ForeColor = Color.Green
                            Else
                                DGVRiepSLU.Item("SicPioli", m).Style.ForeColor = Color.Red
                            End If
                        Else
                            DGVRiepSLU.Item("SicPioli", m).Style = DGVCStyle_NonSignificativo
                            DGVRiepSLU.Item("SicPioli", m).Value = 0.0#
                        End If

                        ' The end-zone test compares X*1000 with bcls measured from the start, and
                        ' from Ltot*1000 at the far end. Example: bcls = 2000 and Ltot = 30 select
                        ' sections with X <= 2 or X >= 28. Without SezCarattBeff entries, only the
                        ' start zone counts.
                        Dim isAfterSlabClsBegin As Boolean = (.SezioneF3b(k).X * 1000 <= .SezioneF3b(k).bcls)
                        Dim isBeforeSlabClsEnd As Boolean
                        If (.SezCarattBeff.Count > 0) Then
                            isBeforeSlabClsEnd = (.SezioneF3b(k).X * 1000 >= .SezCarattBeff(0).Ltot * 1000 - .SezioneF3b(k).bcls)
                        Else
                            isBeforeSlabClsEnd = False
                        End If
                        If (isAfterSlabClsBegin Or isBeforeSlabClsEnd) Then 'If sezione in corrispondenza soletta cls
                            ' Uses SezioneF2b(k), so that list must be indexed like SezioneF3b.
                            ' The absolute value of NpioliRitVarTerm is divided by NPioliMetro,
                            ' and the result is green up to 1 and red above.
                            Dim StudsEndDecks As Double = Math.Abs(.SezioneF2b(k).NpioliRitVarTerm) / .SezioneF2b(k).NPioliMetro
                            DGVRiepSLU.Item("StudsEndDecks", m).Value = Math.Round(StudsEndDecks, 3)
                            DGVRiepSLU.Item("StudsEndDecks", m).Style.ForeColor = IIf(StudsEndDecks <= 1, Color.Green, Color.Red)
                        Else
                            DGVRiepSLU.Item("StudsEndDecks", m).Value = 0.0#
                            DGVRiepSLU.Item("StudsEndDecks", m).Style.ForeColor = Color.Gray
                        End If
                    Else
                        DGVRiepSLU.Item("SicPioli", m).Value = 0.0#
                        DGVRiepSLU.Item("SicPioli", m).Style.ForeColor = Color.Gray
                        DGVRiepSLU.Item("StudsEndDecks", m).Value = 0.0#
                        DGVRiepSLU.Item("StudsEndDecks", m).Style.ForeColor = Color.Gray
                    End If

                    '-------------------------------------
                    With .SezioneF3b(k)

                        Dim maxLinearRes As Double = Funzioni.Max(New Double() {.WebStiffSX.ur, .WebStiffDX.ur, .TopFlangeStiffSX.ur, .TopFlangeStiffDX.ur, .BotFlangeStiffSX.ur, .BotFlangeStiffDX.ur}) 'max between result of shear stresses in long. stiff. and results of compr stresses in tr. or long. stiffeners
                        ' The largest of the six stiffener ur values is shown to 3 decimals and
                        ' coloured against 1. It is a per-section value, so all four rows of a
                        ' section repeat it.
                        DGVRiepSLU.Item("LTBLongStiff", m).Value = Math.Round(maxLinearRes, 3)
                        DGVRiepSLU.Item("LTBLongStiff", m).Style.ForeColor = IIf(maxLinearRes <= 1, Color.Green, Color.Red)
                    End With

                    '-------------------------------------
                    With .SezioneF3b(k)

                        ' VerticStiff belongs to the section, not to the combination, so the four
                        ' rows of a section show the same two values.
                        DGVRiepSLU.Item("LTBVertStiff", m).Value = Math.Round(.VerticStiff.ur, 3)
                        DGVRiepSLU.Item("LTBVertStiff", m).Style.ForeColor = IIf(.VerticStiff.ur <= 1, Color.Green, Color.Red)
                        DGVRiepSLU.Item("IstMinVertStiff", m).Value = Math.Round(.VerticStiff.IvstminUr, 3)
                        DGVRiepSLU.Item("IstMinVertStiff", m).Style.ForeColor = IIf(.VerticStiff.IvstminUr <= 1, Color.Green, Color.Red)

                    End With
                    '-----------------
                    With .SezioneF3b(k).VerComb(j)

                        ' These two ratios come from VerComb(j), so they vary by combination.
                        DGVRiepSLU.Item("VertStiffSigmax", m).Value = Math.Round(.Sig_ur, 3)
                        DGVRiepSLU.Item("VertStiffSigmax", m).Style.ForeColor = IIf(.Sig_ur <= 1, Color.Green, Color.Red)
                        DGVRiepSLU.Item("VertStiffWmax", m).Value = Math.Round(.w_ur, 3)
                        DGVRiepSLU.Item("VertStiffWmax", m).Style.ForeColor = IIf(.w_ur <= 1, Color.Green, Color.Red)

                    End With
                    '-------------------------------------

                    m += 1
                Next
            Next

        End With

    End Sub

    ''' <summary>
    ''' Fills DGVRiepSLStensioni from combinations VerComb(4) to VerComb(7), four rows per section
    ''' as in the SLU table. The label index is j - 4, so j = 6 takes StringCombSLEc(2).
    ''' </summary>
    Sub FillTabellaRiepilogoSLE()
        With CType(Me.MdiParent, FormPrincipale)

            DGVRiepSLStensioni.Rows.Clear()

            ' Pre-sizes the grid to 4 * SezioneF3b.Count rows so the fill loop can address rows by
            ' m.
            For k = 0 To .SezioneF3b.Count - 1
                If k < (.SezioneF3b.Count - 1) Then
                    For j = 0 To 3
                        DGVRiepSLStensioni.Rows.Add()
                    Next
                Else
                    For j = 0 To 3
                        DGVRiepSLStensioni.Rows.Add()
                    Next
                End If
            Next
            Dim m As Integer = 0
            For k = 0 To .SezioneF3b.Count - 1
                For j = 4 To 7
                    DGVRiepSLStensioni.Item("Sez", m).Value = .SezioneF3b(k).Nome
                    DGVRiepSLStensioni.Item("Ascissa3", m).Value = .SezioneF3b(k).X

                    DGVRiepSLStensioni.Item("CombSLE", m).Value = StringCombSLEc(j - 4)
                    ' CoefSigIdMAX is shown to 3 decimals and is red only when above 1.
                    Dim coefSig As Double = .SezioneF3b(k).VerComb(j).CoefSigIdMAX
                    DGVRiepSLStensioni.Item("CoefSic", m).Value = Math.Round(coefSig, 3)
                    DGVRiepSLStensioni.Item("CoefSic", m).Style.ForeColor = IIf(coefSig <= 1, Color.Green, Color.Red)

                    If .SezioneF3b(k).bcls > 0 Then
                        If (.SezioneF3b(k).VerComb(j).IsSezScaricaShear = False) Then
                            ' Unlike the SLU table, the resistance is scaled by FerroPioli.ks
                            ' instead of a fixed 1.1, and there is no orange band: green up to 1,
                            ' red above.
                            Dim VRd_restr As Double = .FerroPioli.ks * .SezioneF3b(k).PRd * .SezioneF3b(k).NPioliMetro / 1000
                            Dim coefSicPioli As Double = Math.Abs(.SezioneF3b(k).VerComb(j).vLEdTot4 / VRd_restr)
                            DGVRiepSLStensioni.Item("SicPioliSLE", m).Value = Math.Round(coefSicPioli, 3)
                            DGVRiepSLStensioni.Item("SicPioliSLE", m).Style.ForeColor = IIf(coefSicPioli <= 1, Color.Green, Color.Red)
                        Else
                            DGVRiepSLStensioni.Item("SicPioliSLE", m).Style.ForeColor = Color.Gray
                            DGVRiepSLStensioni.Item("SicPioliSLE", m).Value = 0.0#
                        End If
                    Else
                        DGVRiepSLStensioni.Item("SicPioliSLE", m).Value = 0.0#
                        DGVRiepSLStensioni.Item("SicPioliSLE", m).Style.ForeColor = Color.Gray
                    End If
                    m += 1
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills DGVRiepFatica from combinations VerComb(12) to VerComb(15), labelled StringCombFat(j -
    ''' 12). For sections with positive bcls, the bars column also reads VerComb(j + 4), entries 16
    ''' to 19. Each detail column is judged only when its resistance value on the section is
    ''' positive; otherwise it shows 0 in gray.
    ''' </summary>
    Sub FillTabellaRiepilogoSLF()
        With CType(Me.MdiParent, FormPrincipale)

            DGVRiepFatica.Rows.Clear()
            ' Uses the same four-rows-per-section sizing as the other tables.
            For k = 0 To .SezioneF3b.Count - 1
                If k < (.SezioneF3b.Count - 1) Then
                    For j = 0 To 3
                        DGVRiepFatica.Rows.Add()
                    Next
                Else
                    For j = 0 To 3
                        DGVRiepFatica.Rows.Add()
                    Next
                End If
            Next
            Dim m As Integer = 0
            For k = 0 To .SezioneF3b.Count - 1
                For j = 12 To 15
                    DGVRiepFatica.Item("Sezione1", m).Value = .SezioneF3b(k).Nome
                    DGVRiepFatica.Item("Sezione1bis", m).Value = .SezioneF3b(k).Nome
                    DGVRiepFatica.Item("Comb1", m).Value = StringCombFat(j - 12)
                    DGVRiepFatica.Item("Ascissa1", m).Value = .SezioneF3b(k).X

                    ' The connector and bar columns need a positive bcls; without it, all four
                    ' show 0 in gray.
                    If .SezioneF3b(k).bcls > 0 Then
                        Dim coef1 As Double = .SezioneF3b(k).VerComb(j).CoefSicFatica1 'Linear Bending
                        DGVRiepFatica.Item("Pioli_eta1", m).Value = Math.Round(coef1, 3)
                        DGVRiepFatica.Item("Pioli_eta1", m).Style.ForeColor = IIf(coef1 <= 1, Color.Green, Color.Red)
                        ' The stresses come from Comb(j), not VerComb(j), at index 4 of the max
                        ' and min arrays. The larger of the two decides whether eta2 and eta3 are
                        ' judged.
                        Dim sigmaMax As Double = CType(Me.MdiParent, FormPrincipale).SezioneF3b(k).Comb(j).SigmaTotF3_max(4)
                        Dim sigmaMin As Double = CType(Me.MdiParent, FormPrincipale).SezioneF3b(k).Comb(j).SigmaTotF3_min(4)
                        ' IIf returns Object, hence the CDbl. When neither stress is positive,
                        ' eta2 and eta3 still show their values but in gray, so they never flag a
                        ' failure.
                        If (CDbl(IIf(sigmaMax > sigmaMin, sigmaMax, sigmaMin)) > 0) Then 'se il profilo lavora a pressofl.
                            Dim coef2 As Double = .SezioneF3b(k).VerComb(j).CoefSicFatica2
                            DGVRiepFatica.Item("Pioli_eta2", m).Value = Math.Round(coef2, 3)
                            DGVRiepFatica.Item("Pioli_eta2", m).Style.ForeColor = IIf(coef2 <= 1, Color.Green, Color.Red)
                            Dim coef3 As Double = .SezioneF3b(k).VerComb(j).CoefSicFatica3 ' Distorsive
                            DGVRiepFatica.Item("Pioli_eta3", m).Value = Math.Round(coef3, 3)
                            DGVRiepFatica.Item("Pioli_eta3", m).Style.ForeColor = IIf(coef3 <= 1, Color.Green, Color.Red)
                        Else
                            Dim coef2 As Double = .SezioneF3b(k).VerComb(j).CoefSicFatica2
                            DGVRiepFatica.Item("Pioli_eta2", m).Value = Math.Round(coef2, 3)
                            DGVRiepFatica.Item("Pioli_eta2", m).Style.ForeColor = Color.Gray
                            Dim coef3 As Double = .SezioneF3b(k).VerComb(j).CoefSicFatica3 ' Distorsive
                            DGVRiepFatica.Item("Pioli_eta3", m).Value = Math.Round(coef3, 3)
                            DGVRiepFatica.Item("Pioli_eta3", m).Style.ForeColor = Color.Gray
                        End If
                        ' Bars takes CfSicFat_Arm from VerComb(j + 4); for j = 12 this is
                        ' VerComb(16).
                        Dim coef5 As Double = .SezioneF3b(k).VerComb(j + 4).CfSicFat_Arm
                        DGVRiepFatica.Item("Bars", m).Value = Math.Round(coef5, 3)
                        DGVRiepFatica.Item("Bars", m).Style.ForeColor = IIf(coef5 <= 1, Color.Green, Color.Red)

                    Else
                        DGVRiepFatica.Item("Pioli_eta1", m).Value = 0.0#
                        DGVRiepFatica.Item("Pioli_eta2", m).Value = 0.0#
                        DGVRiepFatica.Item("Pioli_eta3", m).Value = 0.0#
                        DGVRiepFatica.Item("Bars", m).Value = 0.0#
                        DGVRiepFatica.Item("Pioli_eta1", m).Style.ForeColor = Color.Gray
                        DGVRiepFatica.Item("Pioli_eta2", m).Style.ForeColor = Color.Gray
                        DGVRiepFatica.Item("Pioli_eta3", m).Style.ForeColor = Color.Gray
                        DGVRiepFatica.Item("Bars", m).Style.ForeColor = Color.Gray
                    End If

                    ' Every detail from here on follows one pattern. The coefficient is shown
                    ' unrounded, unlike the other columns, and it is red only when strictly above
                    ' 1.0, so exactly 1.0 is green.
                    If .SezioneF3b(k).DsigmaRs_Psup > 0.0# Then
                        DGVRiepFatica.Item("Psup", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_Psup
                        If .SezioneF3b(k).VerComb(j).CfSicFat_Psup > 1.0# Then
                            DGVRiepFatica.Item("Psup", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Psup", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Psup", m).Value = 0.0#
                        DGVRiepFatica.Item("Psup", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DsigmaRs_Pinf > 0.0# Then
                        DGVRiepFatica.Item("Pinf", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_Pinf
                        If .SezioneF3b(k).VerComb(j).CfSicFat_Pinf > 1.0# Then
                            DGVRiepFatica.Item("Pinf", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Pinf", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Pinf", m).Value = 0.0#
                        DGVRiepFatica.Item("Pinf", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DTauRs_Web > 0.0# Then
                        DGVRiepFatica.Item("Web", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_Web
                        If .SezioneF3b(k).VerComb(j).CfSicFat_Web > 1.0# Then
                            DGVRiepFatica.Item("Web", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Web", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Web", m).Value = 0.0#
                        DGVRiepFatica.Item("Web", m).Style.ForeColor = Color.Gray
                    End If

                    If .SezioneF3b(k).DsigmaRs_PPsup > 0.0# Then
                        DGVRiepFatica.Item("Psup_Psup", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_PPsup
                        If .SezioneF3b(k).VerComb(j).CfSicFat_PPsup > 1.0# Then
                            DGVRiepFatica.Item("Psup_Psup", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Psup_Psup", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Psup_Psup", m).Value = 0.0#
                        DGVRiepFatica.Item("Psup_Psup", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DsigmaRs_PPinf > 0.0# Then
                        DGVRiepFatica.Item("Pinf_Pinf", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_PPinf
                        If .SezioneF3b(k).VerComb(j).CfSicFat_PPinf > 1.0# Then
                            DGVRiepFatica.Item("Pinf_Pinf", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Pinf_Pinf", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Pinf_Pinf", m).Value = 0.0#
                        DGVRiepFatica.Item("Pinf_Pinf", m).Style.ForeColor = Color.Gray
                    End If

                    If .SezioneF3b(k).DsigmaRs_WPsup > 0.0# Then
                        DGVRiepFatica.Item("Web_Psup", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_WPsup
                        If .SezioneF3b(k).VerComb(j).CfSicFat_WPsup > 1.0# Then
                            DGVRiepFatica.Item("Web_Psup", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Web_Psup", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Web_Psup", m).Value = 0.0#
                        DGVRiepFatica.Item("Web_Psup", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DsigmaRs_WPinf > 0.0# Then
                        DGVRiepFatica.Item("Web_Pinf", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_WPinf
                        If .SezioneF3b(k).VerComb(j).CfSicFat_WPinf > 1.0# Then
                            DGVRiepFatica.Item("Web_Pinf", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Web_Pinf", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Web_Pinf", m).Value = 0.0#
                        DGVRiepFatica.Item("Web_Pinf", m).Style.ForeColor = Color.Gray
                    End If

                    If .SezioneF3b(k).DsigmaRs_VStiffW > 0.0# Then
                        DGVRiepFatica.Item("IrrV_Web", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_VStiffW
                        If .SezioneF3b(k).VerComb(j).CfSicFat_VStiffW > 1.0# Then
                            DGVRiepFatica.Item("IrrV_Web", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("IrrV_Web", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("IrrV_Web", m).Value = 0.0#
                        DGVRiepFatica.Item("IrrV_Web", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DsigmaRs_VStiffPsup > 0.0# Then
                        DGVRiepFatica.Item("IrrV_Psup", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_VStiffPsup
                        If .SezioneF3b(k).VerComb(j).CfSicFat_VStiffPsup > 1.0# Then
                            DGVRiepFatica.Item("IrrV_Psup", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("IrrV_Psup", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("IrrV_Psup", m).Value = 0.0#
                        DGVRiepFatica.Item("IrrV_Psup", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DsigmaRs_VStiffPinf > 0.0# Then
                        DGVRiepFatica.Item("IrrV_Pinf", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_VStiffPinf
                        If .SezioneF3b(k).VerComb(j).CfSicFat_VStiffPinf > 1.0# Then
                            DGVRiepFatica.Item("IrrV_Pinf", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("IrrV_Pinf", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("IrrV_Pinf", m).Value = 0.0#
                        DGVRiepFatica.Item("IrrV_Pinf", m).Style.ForeColor = Color.Gray
                    End If

                    ' Both longitudinal stiffener columns share DsigmaRs_LStiffW and are also
                    ' gated by h1 and h2, so a section with h2 = 0 reports only the first
                    ' stiffener.
                    If (.SezioneF3b(k).h1 > 0.0) And (.SezioneF3b(k).DsigmaRs_LStiffW > 0.0#) Then
                        DGVRiepFatica.Item("IrrL1_Web", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_LStiff1W
                        If .SezioneF3b(k).VerComb(j).CfSicFat_LStiff1W > 1.0# Then
                            DGVRiepFatica.Item("IrrL1_Web", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("IrrL1_Web", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("IrrL1_Web", m).Value = 0.0#
                        DGVRiepFatica.Item("IrrL1_Web", m).Style.ForeColor = Color.Gray
                    End If
                    If (.SezioneF3b(k).h2 > 0.0) And (.SezioneF3b(k).DsigmaRs_LStiffW > 0.0#) Then
                        DGVRiepFatica.Item("IrrL2_Web", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_LStiff2W
                        If .SezioneF3b(k).VerComb(j).CfSicFat_LStiff2W > 1.0# Then
                            DGVRiepFatica.Item("IrrL2_Web", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("IrrL2_Web", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("IrrL2_Web", m).Value = 0.0#
                        DGVRiepFatica.Item("IrrL2_Web", m).Style.ForeColor = Color.Gray
                    End If

                    If .SezioneF3b(k).DsigmaRs_Wz1 > 0.0# Then
                        DGVRiepFatica.Item("Web_z1", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_Wz1
                        If .SezioneF3b(k).VerComb(j).CfSicFat_Wz1 > 1.0# Then
                            DGVRiepFatica.Item("Web_z1", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Web_z1", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Web_z1", m).Value = 0.0#
                        DGVRiepFatica.Item("Web_z1", m).Style.ForeColor = Color.Gray
                    End If
                    If .SezioneF3b(k).DsigmaRs_Wz2 > 0.0# Then
                        DGVRiepFatica.Item("Web_z2", m).Value = .SezioneF3b(k).VerComb(j).CfSicFat_Wz2
                        If .SezioneF3b(k).VerComb(j).CfSicFat_Wz2 > 1.0# Then
                            DGVRiepFatica.Item("Web_z2", m).Style.ForeColor = Color.Red
                        Else
                            DGVRiepFatica.Item("Web_z2", m).Style.ForeColor = Color.Green
                        End If
                    Else
                        DGVRiepFatica.Item("Web_z2", m).Value = 0.0#
                        DGVRiepFatica.Item("Web_z2", m).Style.ForeColor = Color.Gray
                    End If
                    m += 1
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills DGVRiepSLEfreq from combinations VerComb(8) to VerComb(11), labelled StringCombSLEfr(j
    ''' - 8). Only the web breathing coefficient is reported.
    ''' </summary>
    Sub FillTabellaRiepilogoSLEfreq()
        With CType(Me.MdiParent, FormPrincipale)

            DGVRiepSLEfreq.Rows.Clear()
            For k = 0 To .SezioneF3b.Count - 1
                If k < (.SezioneF3b.Count - 1) Then
                    For j = 0 To 3
                        DGVRiepSLEfreq.Rows.Add()
                    Next
                Else
                    For j = 0 To 3
                        DGVRiepSLEfreq.Rows.Add()
                    Next
                End If
            Next
            Dim m As Integer = 0
            For k = 0 To .SezioneF3b.Count - 1
                For j = 8 To 11
                    DGVRiepSLEfreq.Item("Sezione2", m).Value = .SezioneF3b(k).Nome
                    DGVRiepSLEfreq.Item("Ascissa2", m).Value = .SezioneF3b(k).X

                    DGVRiepSLEfreq.Item("Comb2", m).Value = StringCombSLEfr(j - 8)
                    DGVRiepSLEfreq.Item("WebBreathing", m).Value = Math.Round(.SezioneF3b(k).VerComb(j).WebBreathingCoeff, 3)
                    ' The limit here is 1.1, not 1: 1.05 is green and 1.12 is red. The colour uses
                    ' the unrounded value, so 1.1004 is displayed as 1.1 but is red.
                    If .SezioneF3b(k).VerComb(j).WebBreathingCoeff <= 1.1 Then
                        DGVRiepSLEfreq.Item("WebBreathing", m).Style.ForeColor = Color.Green
                    Else
                        DGVRiepSLEfreq.Item("WebBreathing", m).Style.ForeColor = Color.Red
                    End If
                    m += 1
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Cancels every close request while the main form's IsClosing is False and tells the user why,
    ''' so the form goes away only together with the application.
    ''' </summary>
    Private Sub FormOutRiepilogo_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 3 And Not IsClosing is a bitwise And with the Boolean taken as -1 or 0. It gives 3
        ' (True) when IsClosing is False, and 0 when it is True.
        If (3 And Not CType(Me.MdiParent, FormPrincipale).IsClosing) Then
            e.Cancel = True
            MsgBox(My.Resources.MsgNoCloseForm, MsgBoxStyle.Information, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Any mouse movement over the form puts its description in the main status bar.
    ''' </summary>
    Private Sub FormOutRiepilogo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        CType(Me.MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormOutRiepilogo_msg0 ' "Riepilogo stati limite."
    End Sub

    ''' <summary>
    ''' Each array holds four labels, indices 0 to 3, matched to the combination loops by offset (j,
    ''' j - 4, j - 12, j - 8). They are allocated when the instance is created, before the
    ''' constructor body runs, so InitializeLanguage can fill them.
    ''' </summary>
    Dim StringCombSlu(3) As String
    Dim StringCombSLEc(3) As String
    Dim StringCombFat(3) As String
    Dim StringCombSLEfr(3) As String
    '===========================================================================================
    Public Sub New(ByVal Language As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializeLanguage(Language)

    End Sub
    ''' <summary>
    ''' Reads each label from the resources once, at construction; the grids use these stored
    ''' strings from then on.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Language As String)
        'NON SI PUO' fare in modo dinamico, tipo "sLanguage2":  = sCodeFileLanguage & "2"
        ' perche' la dichiarazione fatta cosi non evidenzia correttamente la stringa associata
        StringCombSlu(0) = My.Resources.FormOutRiepilogo_StringCombSlu0
        StringCombSlu(1) = My.Resources.FormOutRiepilogo_StringCombSlu1
        StringCombSlu(2) = My.Resources.FormOutRiepilogo_StringCombSlu2
        StringCombSlu(3) = My.Resources.FormOutRiepilogo_StringCombSlu3

        StringCombSLEc(0) = My.Resources.FormOutRiepilogo_StringCombSLEc0
        StringCombSLEc(1) = My.Resources.FormOutRiepilogo_StringCombSLEc1
        StringCombSLEc(2) = My.Resources.FormOutRiepilogo_StringCombSLEc2
        StringCombSLEc(3) = My.Resources.FormOutRiepilogo_StringCombSLEc3

        StringCombFat(0) = My.Resources.FormOutRiepilogo_StringCombFat0
        StringCombFat(1) = My.Resources.FormOutRiepilogo_StringCombFat1
        StringCombFat(2) = My.Resources.FormOutRiepilogo_StringCombFat2
        StringCombFat(3) = My.Resources.FormOutRiepilogo_StringCombFat3

        StringCombSLEfr(0) = My.Resources.FormOutRiepilogo_StringCombSLEfr0
        StringCombSLEfr(1) = My.Resources.FormOutRiepilogo_StringCombSLEfr1
        StringCombSLEfr(2) = My.Resources.FormOutRiepilogo_StringCombSLEfr2
        StringCombSLEfr(3) = My.Resources.FormOutRiepilogo_StringCombSLEfr3

    End Sub

    ''' <summary>
    ''' Writes one grid to an RTF file the user chooses. The suggested file name and the title
    ''' depend on which grid is passed, matched by Name; a grid matching none gets no suggested name
    ''' and an empty title. Nothing is written if the dialog is cancelled.
    ''' </summary>
    Private Sub ExportToRtf(ByVal dg As DataGridView)
        Dim SFD1 As New SaveFileDialog
        With CType(Me.MdiParent, FormPrincipale)
            SFD1.InitialDirectory = IO.Directory.GetCurrentDirectory()
            SFD1.Filter = My.Resources.FileDialog_FilterRTF
            Dim txtTitolo As String = ""
            Select Case dg.Name
                Case Me.DGVRiepSLU.Name
                    ' GetFileName strips any folder from the project name plus suffix, so the
                    ' dialog opens in InitialDirectory with just the file name.
                    SFD1.FileName = System.IO.Path.GetFileName(.NomeProgettoNoExtension & My.Resources.FormOutRiepilogo_msg1) ' fileName & NomeTabRiep_SLU
                    txtTitolo = My.Resources.FormOutRiepilogo_msg5
                Case Me.DGVRiepSLEfreq.Name
                    SFD1.FileName = System.IO.Path.GetFileName(.NomeProgettoNoExtension & My.Resources.FormOutRiepilogo_msg2) ' fileName & NomeTabRiep_SLEfreq  
                    txtTitolo = My.Resources.FormOutRiepilogo_msg7
                Case Me.DGVRiepSLStensioni.Name
                    SFD1.FileName = System.IO.Path.GetFileName(.NomeProgettoNoExtension & My.Resources.FormOutRiepilogo_msg3) ' fileName & NomeTabRiep_SLEc
                    txtTitolo = My.Resources.FormOutRiepilogo_msg6
                Case Me.DGVRiepFatica.Name
                    SFD1.FileName = System.IO.Path.GetFileName(.NomeProgettoNoExtension & My.Resources.FormOutRiepilogo_msg4) ' fileName & NomeTabRiep_SLF
                    txtTitolo = My.Resources.FormOutRiepilogo_msg8
            End Select

            If SFD1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                ' The calls follow document order: header, file path footer, title in bold between
                ' breaks, the table, then the closing call. Only after that is the writer closed,
                ' which flushes everything to disk.
                Dim sw As New System.IO.StreamWriter(SFD1.FileName)
                TeldezoRtfUtils.RTF_init(sw)
                TeldezoRtfUtils.RTF_FilePathFooter(SFD1.FileName, sw)
                TeldezoRtfUtils.RTF_br(sw)
                TeldezoRtfUtils.RTF_b(txtTitolo, sw)
                TeldezoRtfUtils.RTF_br(sw)
                TeldezoRtfUtils.RTF_br(sw)
                TeldezoRtfUtils.RTF_BuildTable(dg, sw, 0, 0, 0, 0, 9600)
                TeldezoRtfUtils.RTF_br(sw)
                TeldezoRtfUtils.RTF_close(sw)
                sw.Close()
                ' Confirms with the full path of the saved file.
                MsgBox(My.Resources.FormOutRiepilogo_msg9 & vbLf & "(" & SFD1.FileName & ")", MsgBoxStyle.Information, NomeApp)
            End If
        End With
    End Sub

    '===========================================================================================
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        ' The menu is shared by all four grids. SourceControl is the grid that opened it, so one
        ' handler serves each table.
        Dim dgv_sender As DataGridView = CType(CType(CType(sender, System.Windows.Forms.ToolStripMenuItem).Owner, System.Windows.Forms.ContextMenuStrip).SourceControl, DataGridView)

        CopyDatagridView(dgv_sender)

    End Sub

    ''' <summary>
    ''' Ctrl+C on any of the four grids goes to the same copy routine as the context menu.
    ''' </summary>
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVRiepSLU.KeyDown, DGVRiepFatica.KeyDown, DGVRiepSLStensioni.KeyDown, DGVRiepSLEfreq.KeyDown
        If e.Control Then
            Select Case e.KeyCode

                Case Keys.C
                    CopyDatagridView(CType(sender, DataGridView))
                    e.Handled = True   'this will set you free! (from ding.)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Finds the grid the same way as Copy, through the context menu's SourceControl.
    ''' </summary>
    Private Sub ExportToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripMenuItem.Click
        Dim dgv_sender As DataGridView = CType(CType(CType(sender, System.Windows.Forms.ToolStripMenuItem).Owner, System.Windows.Forms.ContextMenuStrip).SourceControl, DataGridView)
        ExportToRtf(dgv_sender)
    End Sub

    ''' <summary>
    ''' Adds the CS_NOCLOSE class style, which disables the window's close box; FormClosing still
    ''' handles the other ways of closing.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property
End Class
