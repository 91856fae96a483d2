Imports System.Drawing
Imports PontiEC4

' The output screens after the analysis of the two segments of the analysis test (AnalysisFixture),
' each opened from its place in the program and asked for a section chosen on it.
Public Class OutputTests
    Implements IClassFixture(Of AnalysisFixture)

    Private ReadOnly P As FormPrincipale
    ' A composite section of the analysis test: steel girder with webs 960/1060/1160, slab 2000x200 (nE 6), bars 10 d20
    Private Shared ReadOnly Ab As Double = 10 * Math.PI * 100, Ac As Double = 2000 * 200 / 6.0

    Public Sub New(ByVal fx As AnalysisFixture)
        P = fx.P
        P.NecessarioRicalcolo = False   ' the analysis has run: activating a window only shows it
    End Sub

    <Fact>
    Public Sub OutputWindowFollowsTheChosenSectionCombinationPageAndOption()
        Dim o = P.frmOutput
        o.Activate()
        Assert.Equal(6, o.LstSezioni.Items.Count)
        o.TabVerifiche.SelectedTab = o.TabTensioni
        o.OptTensioniLorde.Checked = True
        o.LstSezioni.SelectedIndex = 0
        o.ListComb.SelectedIndex = 0
        ' Bottom fibre (last row), phase 1, ULS Mmax: 1.35 * 300 kNm over J / -500
        Assert.Equal(Math.Round(1.35 * 300000 * 1000 / (-4579413333.33 / 500), 1), CDbl(o.DGVTensioni.Item("SigmaF1", 8).Value))

        ' C2_S2 (hmet 1100) is class 4 in ULS Mmax: effective properties first, the gross ones on
        ' request; phase 1 is the symmetric steel girder, A = 2*400*20 + 1060*10 at zG 550
        o.LstSezioni.SelectedIndex = 4
        o.TabVerifiche.SelectedTab = o.TabCarGeom2
        Assert.True(o.OptIsEfficaci.Checked)
        o.OptIsLorde.PerformClick()
        Assert.Equal(Funzioni.EngFmt(26600, 3), o.DGVCarattGeometriche.Item(1, 0).Value)
        Assert.Equal(550.0, CDbl(o.DGVCarattGeometriche.Item(1, 1).Value))
        Assert.Equal("nE", o.DGVCarattGeometriche.Item(0, 16).Value)
    End Sub

    <Fact>
    Public Sub ClassificationPageShowsTheClassAndPlasticChecksOfTheChoice()
        Dim o = P.frmOutput
        o.Activate()
        o.TabVerifiche.SelectedTab = o.TabVerPlastica
        o.ListComb.SelectedIndex = 0
        ' C2_S2 is class 4 in ULS Mmax: elastic resistance, no plastic check
        o.LstSezioni.SelectedIndex = 4
        Assert.Equal("4", o.LblClasse.Text)
        Assert.Equal(PontiEC4.My.Resources.RtfSLUClassFlexStr_29.Trim() & PontiEC4.My.Resources.RtfSectionStress_30, o.LblChkVerPlastica.Text)
        o.LstSezioni.SelectedIndex = 0
        With P.SezioneF3b(0).VerComb(0)
            Assert.Equal(CStr(.Classe), o.LblClasse.Text)
            Assert.Equal(CStr(Math.Round(.MEdtot / (.Mpl / 1000), 3)), o.LblrM1.Text)
        End With
        o.ListComb.SelectedIndex = 4
        Assert.Equal(PontiEC4.My.Resources.FormOutput_Msg120, o.LblSiNoVerPlastica.Text)
    End Sub

    <Fact>
    Public Sub EffectiveStressesFallBackToGrossWhereTheAnalysisHasNone()
        With P.frmOutput
            .Activate()
            .TabVerifiche.SelectedTab = .TabTensioni
            .LstSezioni.SelectedIndex = 4 : .ListComb.SelectedIndex = 0
            .OptTensioniEfficaci.Checked = True
            Assert.True(.OptTensioniEfficaci.Enabled)
            ' SLS characteristic Mmax without shear lag: no effective stresses, the gross ones and the option locked
            .ListComb.SelectedIndex = 4
            Assert.False(.OptTensioniEfficaci.Enabled)
            Assert.True(.OptTensioniLorde.Checked)
            Assert.Equal(Math.Round(P.SezioneF1(4).Comb(4)(0), 1), CDbl(.DGVTensioni.Item("SigmaF1", 8).Value))
            Assert.NotEqual(0.0, CDbl(.DGVTensioni.Item("SigmaF1", 8).Value))
            ' the choice comes back where effective stresses apply
            .ListComb.SelectedIndex = 0
            Assert.True(.OptTensioniEfficaci.Checked)
        End With
    End Sub

    <Fact>
    Public Sub SummaryAndCrackTablesHoldTheLastSectionToo()
        Assert.Equal("C2_S3", P.frmRiepilogo.DGVRiepSLU.Item("Sezione", 23).Value)
        Assert.Equal("C2_S3", P.frmRiepilogo.DGVRiepFatica.Item("Sezione1", 23).Value)
        P.frmFessurazione.Activate()
        ' z0 = hmet + tcls/2 - zG of C2_S3: steel 27600 mm² at 600, slab at 1300, bars at 1360 and 1240
        Dim zG As Double = (27600 * 600 + Ac * 1300 + Ab * 1360 + Ab * 1240) / (27600 + Ac + 2 * Ab)
        Assert.Equal("C2_S3", P.frmFessurazione.DGVFess.Item("Sezione", 5).Value)
        Assert.Equal(Math.Round(1300 - zG), CDbl(P.frmFessurazione.DGVFess.Item("z0", 5).Value))
    End Sub

    <Fact>
    Public Sub InputSummaryAndThermalTableOpenFromTheUtilitiesMenu()
        P.RiepDatiGeomTSMnuItem.PerformClick()
        Assert.Equal("C2_S2", P.frmRiepilogoCarGeom.DGVRiepilogoDatiInput.Item("Nome", 4).Value)
        Assert.Equal(FormatNumber(1100, 0), P.frmRiepilogoCarGeom.DGVRiepilogoDatiInput.Item("hs", 4).Value)
        P.TermicaToolStripMenuItem.PerformClick()
        Assert.False(P.frmTabellaDTeq.IsRitiro)
        Assert.Equal("C2_S3", P.frmTabellaDTeq.DGVDTequivalenti.Item("NomeSez", 3).Value)
        Assert.Equal(P.SezioneF3a(5).NcTerm, CDbl(P.frmTabellaDTeq.DGVDTequivalenti.Item("SforzoNorm", 3).Value))
    End Sub

    <Fact>
    Public Sub ChartOfTheTotalMomentDrawsAndExportsItsPicture()
        P.GraficiToolStripMenuItem.PerformClick()
        With P.frmGraf
            .CmbListaGrafici.SelectedIndex = 38
            .CmbEnvelope.SelectedIndex = 0 : .CmbSollRif.SelectedIndex = 0 : .CmbSollPlot.SelectedIndex = 1
            ' C2_S2 at X 15, ULS Mmax: 1.35 * (300 + 100 + 400) kNm
            Assert.Equal("C2_S2", .DGVXYgrafico.Item("NomeSez", 4).Value)
            Assert.Equal(Funzioni.EngFmt(1.35 * 800000, 3), .DGVXYgrafico.Item("Val1", 4).Value)
            Dim bmp As New Bitmap(694, 383)
            .Grafico.EsportaImg(bmp)
            Dim Rossi As Integer = 0
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then Rossi += 1
                Next
            Next
            Assert.True(Rossi > 300, "red series: " & Rossi)
        End With
    End Sub

    <Fact>
    Public Sub TabulateStressesWritesTheTableOfEverySectionAndCombination()
        Dim NFile = Path.GetTempFileName()
        Try
            P.frmOutput.OptTensioniLorde.Checked = True
            P.TabulaTensioni(NFile)
            Dim r() As String = File.ReadAllLines(NFile)
            Assert.Equal(6 * 20, r.Count(Function(l) l.StartsWith("**** ")))
            ' The bottom fibre closes the nine rows of C1_S1, ULS Mmax
            Dim i As Integer = Array.IndexOf(r, "**** C1_S1, " & P.frmOutput.ListComb.Items(0) & " ****")
            Assert.Equal(CStr(Math.Round(1.35 * 300000 * 1000 / (-4579413333.33 / 500), 1)), r(i + 10).Split(";"c)(1))
        Finally
            File.Delete(NFile)
        End Try
    End Sub

End Class
