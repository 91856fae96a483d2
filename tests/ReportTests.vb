Imports System.Linq
Imports System.Windows.Forms
Imports PontiEC4

' The reports, the copy of load effects and the effective width,
' begun behind the licence check on the project of AnalysisTests.Progetto (two segments of three
' sections, analysed by GetDatiDiInput and EseguiAnalisi).
Public Class ReportTests

    ''' <summary>
    ''' Reads the input before running the analysis. RefAppPath points at the test output folder,
    ''' without a trailing slash. Callers must close the returned form with Chiude.
    ''' </summary>
    Private Shared Function Analizzato() As FormPrincipale
        Dim f = AnalysisTests.Progetto()
        f.RefAppPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        f.GetDatiDiInput()
        f.EseguiAnalisi()
        Return f
    End Function

    ''' <summary>
    ''' Each test releases its project form here, setting IsClosing before Dispose.
    ''' </summary>
    Private Shared Sub Chiude(ByVal f As FormPrincipale)
        f.IsClosing = True
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ReportOfTwoSectionsHoldsTheirChosenChaptersWithTheirNumbers()
        Dim f = Analizzato()
        ' A fresh GUID name keeps reports from different runs from clashing in the temp folder.
        Dim NomeFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Try
            With f.frmReport
                ' OpzioniReport is indexed like the sections: 0 is C1_S1 and 4 is C2_S2. Index 1
                ' (C1_S2) has no chapter chosen, so it must be absent from the report.
                .OpzioniReport(0).IsCarattGenerali = True
                .OpzioniReport(0).IsVerificheSLU_Vmax = True
                .OpzioniReport(4).IsCarpenteriaFatica_Mmax = True
                .ChkConcrete.Checked = False
                .WriteReport(NomeFile)
            End With
            Dim Testo = File.ReadAllText(NomeFile)

            Assert.StartsWith("{\rtf1", Testo)
            Assert.Contains("C1_S1", Testo)
            Assert.Contains("C2_S2", Testo)
            Assert.DoesNotContain("C1_S2", Testo)
            ' The shear check of C1_S1 (Vmax) and the steel details of C2_S2 (fatigue Mmax)
            Assert.Contains(Funzioni.EngFmt(f.SezioneF3b(0).VerComb(2).VRd, 3), Testo)
            Assert.Contains("1 - Upper flange, flange plate", Testo)
            ' VerComb(12) is the fatigue Mmax combination. The value is rounded to 3 decimals, as
            ' the report prints it.
            Assert.Contains(CStr(Math.Round(f.SezioneF3b(4).VerComb(12).CfSicFat_Psup, 3)), Testo)
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    ' C2_S2 is class 4 in ULS Mmax: the column-behaviour values of its reduction table stand in
    ' the rows of their labels, sigma cr,c, beta ac,c, lambda c and chi c
    <Fact>
    Public Sub ColumnBehaviourOfAClass4SectionStandsInTheRowsOfItsLabels()
        Dim f = Analizzato()
        Dim NomeFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Try
            f.frmReport.OpzioniReport(4).IsVerificheSLU_Mmax = True
            f.frmReport.WriteReport(NomeFile)
            Dim Testo = File.ReadAllText(NomeFile)
            With f.SezioneF3b(4).VerComb(0)
                Assert.Equal(4, .Classe)
                Dim Etichette() As String = {"s} \sub cr,c \nosupersub (c)", "b} \sub ac \nosupersub (c)", "l} \sub c \nosupersub", "c} \sub c \nosupersub"}
                Dim Valori() As Double = {Math.Round(.SigmacrColumn, 2), Math.Round(.betaAcC, 3), Math.Round(.lambdaC, 3), Math.Round(.chiC, 3)}
                ' Each search starts from where the previous label was found, so the four rows
                ' must appear in this order. A row is the text from its label up to the next \row.
                Dim k As Integer = Testo.IndexOf(Etichette(0))
                For i As Integer = 0 To 3
                    k = Testo.IndexOf(Etichette(i), k)
                    Dim Riga As String = Testo.Substring(k, Testo.IndexOf("\row", k) - k)
                    ' The value must close an RTF cell: a space, the rounded number, then }\cell.
                    ' It uses 2 decimals for sigma cr,c and 3 for the others.
                    Assert.Contains(" " & CStr(Valori(i)) & "}\cell", Riga)
                Next
            End With
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    <Fact>
    Public Sub CloningCopiesOneSectionsLoadEffectsToAnother()
        Dim f = AnalysisTests.Progetto()
        Try
            Dim frm As New FormClonaSollecitazioni(f.Lingua) With {.MdiParent = f}
            frm.Show()
            f.frmSollec.SLUf_InpSollF2b_Mmax(0).M = 777
            f.frmSollec.SLF_InpSollF3b_Vmin_Vmin(0).GammaPsiRit = 0.4
            frm.CmbOrigine.SelectedIndex = 0
            ' Only destination 4 (C2_S2) is ticked. The unticked index 1 must keep its own moment.
            frm.ChkLstDestinazione.SetItemChecked(4, True)
            frm.CmdClona.PerformClick()

            Assert.Equal(777, f.frmSollec.SLUf_InpSollF2b_Mmax(4).M)
            Assert.Equal(0.4, f.frmSollec.SLF_InpSollF3b_Vmin_Vmin(4).GammaPsiRit)
            Assert.Equal("C2_S2", f.frmSollec.SLUf_InpSollF2b_Mmax(4).NomeSezione)
            Assert.NotEqual(777, f.frmSollec.SLUf_InpSollF2b_Mmax(1).M)
            ' A successful copy closes the cloning form.
            Assert.True(frm.IsDisposed)
        Finally
            Chiude(f)
        End Try
    End Sub

    <Fact>
    Public Sub CloningWithoutATargetSectionIsRefused()
        Dim f = AnalysisTests.Progetto()
        Try
            Dim frm As New FormClonaSollecitazioni(f.Lingua) With {.MdiParent = f}
            frm.Show()
            f.frmSollec.SLUf_InpSollF2b_Mmax(0).M = 777
            frm.CmbOrigine.SelectedIndex = 0
            ' Origin and destination are the same section. One message is expected, the form stays
            ' open, and C2_S2 is left unchanged.
            frm.ChkLstDestinazione.SetItemChecked(0, True)

            Assert.Equal(1, GeometryTests.Messaggi(Sub() frm.CmdClona.PerformClick()))
            Assert.False(frm.IsDisposed)
            Assert.NotEqual(777, f.frmSollec.SLUf_InpSollF2b_Mmax(4).M)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' Spans 20 and 30 m, b0 400, bsx 3000, bdx 1500 (b1 = 2800, b2 = 1300 mm):
    ' X 25 in the internal span: Le = 0.7*30000 = 21000, be1 = min(2625, 2800), be2 = 1300, beff = 2625 + 400 + 1300
    ' X 0 at the end support: Le = 0.85*20000 = 17000, be1 = 2125, beta1 = 0.55 + 0.025*17000/2125 = 0.75,
    '   be2 = 1300, beta2 = 0.55 + 0.025*17000/1300; beff = 0.75*2125 + 400 + beta2*1300
    <Fact>
    Public Sub EffectiveWidthOfTheSlabMatchesTheHandCalculation()
        Dim Lista As New List(Of CBeff)
        Dim frm As New FormCalcBeff(Lista)
        Try
            frm.Show()
            frm.TxtLuci.Text = "20 30"
            ' Row fields are X, position, b0, bsx and bdx. The spans come from TxtLuci as
            ' space-separated lengths in metres.
            frm.DGVBeff.Rows.Add(25, "Internal span", 400, 3000, 1500)
            frm.DGVBeff.Rows.Add(0, "End support", 400, 3000, 1500)
            frm.CmdOK.PerformClick()

            Assert.Equal(2, Lista.Count)
            Assert.Equal("20 30", Lista(0).StringaLuci)
            ' The tolerance is 6 decimals, so the hand result must match almost exactly.
            Assert.Equal(4325, Lista(0).beff, 6)
            Assert.Equal(0.75 * 2125 + 400 + (0.55 + 0.025 * 17000 / 1300) * 1300, Lista(1).beff, 6)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EffectiveWidthBeyondTheSpansOrWithoutPositionIsRefused()
        ' The list starts with one entry at X 5. A refused OK must leave it exactly as it was.
        Dim Lista As New List(Of CBeff) From {New CBeff(5, CBeff.TipoPosizione.Corrente, 400, 2000, 2000, "20")}
        Dim frm As New FormCalcBeff(Lista)
        Try
            frm.Show()
            frm.TxtLuci.Text = "20 30"
            ' X 60 lies past the 50 m total of the spans, and the next row has no position. These
            ' two faults together still produce a single message.
            frm.DGVBeff.Rows.Add(60, "Internal span", 400, 3000, 1500)
            frm.DGVBeff.Rows.Add(10, Nothing, 400, 3000, 1500)

            Assert.Equal(1, GeometryTests.Messaggi(Sub() frm.CmdOK.PerformClick()))
            Assert.Equal(1, Lista.Count)
            Assert.Equal(5, Lista(0).X)
        Finally
            frm.Dispose()
        End Try
    End Sub

End Class
