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
        Assert.NotEqual(PontiEC4.My.Resources.MsgInfoAnalysis, P.ToolStripStatusLabel.Text)   ' no analysis runs now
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
    Public Sub ShrinkageTemperatureAndStudsFollowTheChosenSection()
        Dim o = P.frmOutput
        P.RefAppPath = AppDomain.CurrentDomain.BaseDirectory   ' the stud check draws its pictures from Bmp
        o.Activate()
        o.TabVerifiche.SelectedTab = o.TabTensioni
        o.LstSezioni.SelectedIndex = 4 : o.ListComb.SelectedIndex = 5
        ' Shrinkage -0.0003 on the slab 2000x200 with E/nE = 210000/15
        Assert.Equal(Funzioni.EngFmt(-0.0003 * 2000 * 200 * 14000, 2), o.LblNrit.Text)
        ' Studs at the deck ends: C1_S1 at X 0 lies within bcls of the start, C2_S1 at X 10 does not
        o.TabVerifiche.SelectedTab = o.TabPioli
        o.LstSezioni.SelectedIndex = 0
        Assert.Equal(Math.Round(P.SezioneF2b(0).NpioliRitVarTerm, 1) & PontiEC4.My.Resources.FormOutput_Msg102, o.LblTotPioliRitTermica.Text)
        Assert.Equal(PontiEC4.My.Resources.RtfShear_17, o.LblPioliDeckEndsIsOk.Text)
        o.LstSezioni.SelectedIndex = 3
        Assert.Equal("", o.LblPioliDeckEndsIsOk.Text)

        ' Studs in the plastic zone (ULS Mmin only): class 1 with a bottom flange 400x40 and a web 40
        ' thick, a plastic zone of 8 m, and ULS moments 30 times as large so that the steel yields
        Dim f = AnalysisTests.Progetto(300, 40)
        Try
            f.RefAppPath = P.RefAppPath
            For Each c In f.frmGeometria.ConcioInput
                c.tinf = 40 : c.LSelSpl = 8
            Next
            For Each fld As Reflection.FieldInfo In GetType(FormInpSollecitazioni).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
                If fld.Name.StartsWith("SLUf_") AndAlso fld.FieldType Is GetType(List(Of CSollecitazioni)) Then
                    For Each so As CSollecitazioni In CType(fld.GetValue(f.frmSollec), List(Of CSollecitazioni))
                        so.M *= 30
                    Next
                End If
            Next
            f.GetDatiDiInput()
            f.EseguiAnalisi()
            f.NecessarioRicalcolo = False
            With f.frmOutput
                .Activate()
                .TabVerifiche.SelectedTab = .TabPioli
                .LstSezioni.SelectedIndex = 4 : .ListComb.SelectedIndex = 1
                Assert.Equal(Math.Round(f.SezioneF3b(4).VerComb(1).NpioliZonaPlastica / 8, 1) & " > 10", .LblNpioliMetroZonapl.Text)
                .ListComb.SelectedIndex = 0
                Assert.Equal("", .LblNpioliMetroZonapl.Text)
            End With
        Finally
            f.IsClosing = True
            f.Dispose()
        End Try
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

    ' Under a culture that writes decimals with a comma, each row of the chart's table goes to the
    ' CSV file as the grid's texts, one field each, as many as the header's.
    <Fact>
    Public Sub ChartTableExportKeepsItsColumnsUnderACommaCulture()
        Dim NomeFile = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".csv")
        Dim Cultura = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
            P.GraficiToolStripMenuItem.PerformClick()
            With P.frmGraf
                .CmbListaGrafici.SelectedIndex = 0
                .CmbListaGrafici.SelectedIndex = 38
                .CmbEnvelope.SelectedIndex = 0 : .CmbSollRif.SelectedIndex = 0 : .CmbSollPlot.SelectedIndex = 1
                MaterialsTests.Risponde(AddressOf .ExportToolStripMenuItem.PerformClick, NomeFile)
                Using r As New FileIO.TextFieldParser(NomeFile)
                    r.SetDelimiters(",")
                    r.ReadLine()
                    Assert.Equal({.DGVXYgrafico.Columns("Ascissa").HeaderText, .DGVXYgrafico.Columns("Val1").HeaderText, .DGVXYgrafico.Columns("NomeSez").HeaderText}, r.ReadFields())
                    For k As Integer = 0 To .DGVXYgrafico.RowCount - 2
                        Assert.Equal({CStr(.DGVXYgrafico.Item("Ascissa", k).Value), CStr(.DGVXYgrafico.Item("Val1", k).Value), CStr(.DGVXYgrafico.Item("NomeSez", k).Value)}, r.ReadFields())
                    Next
                End Using
            End With
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
            P.frmGraf.CmbListaGrafici.SelectedIndex = 0   ' the other chart tests fill the table anew
            File.Delete(NomeFile)
        End Try
    End Sub

    <Fact>
    Public Sub ChartsTakeTheirOwnLoadEffectsAndColumns()
        P.GraficiToolStripMenuItem.PerformClick()
        With P.frmGraf
            ' Per phase: fatigue, phase 1, Vmin, M of C1_S1 (0.5 * 300 kNm)
            .CmbListaGrafici.SelectedIndex = 37
            .CmbEnvelope.SelectedIndex = 3 : .CmbFase.SelectedIndex = 0 : .CmbSollRif.SelectedIndex = 3 : .CmbSollPlot.SelectedIndex = 1
            Assert.Equal(Funzioni.EngFmt(150000, 3), .DGVXYgrafico.Item("Val1", 0).Value)
            ' Two-series plots after the three-series shear range show no third column
            For Each k In {24, 14}
                .CmbListaGrafici.SelectedIndex = 26
                .CmbListaGrafici.SelectedIndex = k
                Assert.False(.DGVXYgrafico.Columns("Val3").Visible)
            Next
        End With
    End Sub

    ' Segment C2 without studs: the stud charts hold the three sections of C1 only
    <Fact>
    Public Sub StudChartsLeaveOutSectionsWithoutStuds()
        Dim f = AnalysisTests.Progetto()
        Try
            f.frmGeometria.ConcioInput(1).NPioliMetro = 0
            f.GetDatiDiInput()
            f.EseguiAnalisi()
            f.NecessarioRicalcolo = False
            f.GraficiToolStripMenuItem.PerformClick()
            For Each k In {4, 18, 34}
                f.frmGraf.CmbListaGrafici.SelectedIndex = k
                Assert.Equal(3, f.frmGraf.Grafico.Datasets(0).punti.Count)
                Assert.Equal({"C1_S1", "C1_S2", "C1_S3"}, f.frmGraf.DGVXYgrafico.Rows.Cast(Of Windows.Forms.DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("NomeSez").Value)))
            Next
        Finally
            f.IsClosing = True
            f.Dispose()
        End Try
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

    <Fact>
    Public Sub FatiguePagesShowTheStudBarAndSteelDetailChecks()
        Dim o = P.frmOutput
        o.Activate()
        o.LstSezioni.SelectedIndex = 1
        o.TabVerifiche.SelectedTab = o.TabSLF1
        o.ListComb.SelectedIndex = 12
        Dim V = P.SezioneF3b(1).VerComb(12)
        Assert.True(V.DTauE_pioli > 0)
        Assert.Equal(CStr(Math.Round(V.DTauE_pioli, 2)), o.LblDTauE.Text)
        ' Fatigue of the steel, Mmin: detail 1 (top flange) gammaFf * Delta sigma E of its row
        o.TabVerifiche.SelectedTab = o.TabSLF2
        o.ListComb.SelectedIndex = 13
        V = P.SezioneF3b(1).VerComb(13)
        Assert.True(V.DSigmaE_Psup > 0)
        Assert.Equal(Math.Round(P.Acciaio.gammaFf * V.DSigmaE_Psup, 2), CDbl(o.DGVCarpenteriaSLF.Item(1, 0).Value))
    End Sub

    ' Row 1 (ULS Mmin) of C1_S1 with a top flange 100 wide and a web 4 thick is class 1 with the
    ' plastic axis in the slab between the bars, and with a web 16 thick and a haunch 100 high in
    ' the haunch: the plastic diagram fills the block above the axis and leaves the one below out,
    ' and the bars on either side of the axis point opposite ways
    <Fact>
    Public Sub PlasticDiagramWithTheAxisInTheSlabOrTheHaunchFillsOnlyTheBlockAboveIt()
        DiagrammaPlastico(100, 4, 0)
        DiagrammaPlastico(300, 16, 100)
    End Sub

    Private Shared Sub DiagrammaPlastico(ByVal bsup As Double, ByVal twr As Double, ByVal hcop As Double)
        Dim f = AnalysisTests.Progetto(bsup, twr)
        Try
            If hcop > 0 Then
                For Each c In f.frmGeometria.ConcioInput
                    c.hcop = hcop : c.b1 = 600 : c.IsCalcCoppella = True
                Next
            End If
            f.GetDatiDiInput()
            f.EseguiAnalisi()
            f.NecessarioRicalcolo = False
            With f.frmOutput
                .Activate()
                .LstSezioni.SelectedIndex = 0 : .ListComb.SelectedIndex = 1
                .TabVerifiche.SelectedTab = .TabCarGeom2
                Dim s = f.SezioneF3b(0)
                Assert.True(s.VerComb(1).Classe < 3)
                ' The block above the axis starts at the top of the slab, or of the haunch; the one below is
                ' looked at above the lower bars
                Dim zCima As Double = 0, zFondo As Double = s.tcls - s.cinf
                If hcop > 0 Then
                    Assert.InRange(s.VerComb(1).zpl, s.zatfmax, s.zclrmin)
                    zCima = s.tcls : zFondo = s.tcls + s.hcop
                Else
                    Assert.InRange(s.VerComb(1).zpl, s.zclurmin, s.zclurmax)
                End If
                ' The drawing's margin and scale (the slab 2000 wide is the widest part), and a
                ' column 3 px right of the diagram's baseline
                Dim bmp As Bitmap = CType(.PicDiagrammaPL.Image, Bitmap)
                Dim xTesto As Double = 0.06 * bmp.Width
                Dim Adim As Double = Math.Min((bmp.Width - 2 * xTesto) / s.bcls, (bmp.Height - 2 * xTesto) / (s.hmet + s.hcop + s.tcls))
                Dim x As Integer = CInt(s.bcls * 3 / 4 * Adim - xTesto) + 3
                Dim zAsse As Double = s.tcls + s.hcop + s.hmet - s.VerComb(1).zpl
                Assert.NotEqual(Color.White.ToArgb(), bmp.GetPixel(x, CInt((zCima + zAsse) / 2 * Adim + xTesto)).ToArgb())
                Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(x, CInt((zAsse + zFondo) / 2 * Adim + xTesto)).ToArgb())
                If hcop = 0 Then
                    ' The axis lies between the bars, so the lower bar is drawn on the other side
                    Dim yBarra As Integer = CInt((s.tcls - s.cinf) * Adim + xTesto)
                    Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(x, CInt(s.csup * Adim + xTesto)).ToArgb())
                    Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(x - 6, yBarra).ToArgb())
                End If
            End With
        Finally
            f.IsClosing = True
            f.Dispose()
        End Try
    End Sub

End Class
