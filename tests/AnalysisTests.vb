Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports PontiEC4

' The analysis, begun behind the licence check: GetDatiDiInput and EseguiAnalisi on a
' project built on the input screens. Two segments of three sections: a welded girder 400x20 +
' 960x10 + 400x20 (hmet 1000, S355, gammaM0 1) under a 2000x200 slab (nE0 6) with 10 bars d20 at
' the top and at the bottom (40 cover). Segment C2 grows from hmet 1000 to 1200.
Public Class AnalysisFixture
    Implements IDisposable

    Public ReadOnly P As FormPrincipale = AnalysisTests.Progetto()

    Public Sub New()
        P.GetDatiDiInput()
        P.EseguiAnalisi()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        P.IsClosing = True
        P.Dispose()
    End Sub
End Class

Public Class AnalysisTests
    Implements IClassFixture(Of AnalysisFixture)

    Private ReadOnly P As FormPrincipale
    Private Const Eps355 As Double = 0.81362   ' sqrt(235/355)

    Public Sub New(ByVal fx As AnalysisFixture)
        P = fx.P
    End Sub

    Friend Shared Function Progetto(Optional ByVal bsup As Double = 400, Optional ByVal twr As Double = 10, Optional ByVal f As FormPrincipale = Nothing) As FormPrincipale
        If f Is Nothing Then f = New FormPrincipale
        f.Show()
        f.BuildShowForms()
        f.frmMateriali.CmdDeafault.PerformClick()
        With f.frmMateriali
            .AccCarpInput.gammaM0 = 1
            .ClsPermInput.IsCoeffOmogInputDir = True : .ClsPermInput.nE0_inpdir = 6 : .ClsPermInput.nEtt0_inpdir = 18
            .ClsRitInput.nEtt0_inpdir = 15 : .ClsDefImpInput.nEtt0_inpdir = 18
            .ClsRitInput.IsCalcRitAuto = False : .ClsRitInput.epsttoInpDir = -0.0003
            .AccPioliInput.fu = 450 : .AccPioliInput.LambdaV2 = 1 : .AccPioliInput.LambdaV3 = 1 : .AccPioliInput.LambdaV4 = 1
            .AccCarpInput.Lambda2 = 1 : .AccCarpInput.Lambda3 = 1 : .AccCarpInput.Lambda4 = 1
            .AccOrdInput.Lambda2 = 1 : .AccOrdInput.Lambda3 = 1 : .AccOrdInput.Lambda4 = 1 : .AccOrdInput.FiFat = 1
        End With
        f.NumMaxIt = 10 : f.ErroreIt = 1

        Dim k As Integer = 0
        For Each c In {New CSezioneFase With {.Nome = "C1", .StringaElencoAscisse = "0 5 10", .StringaElencohmet = "1000"},
                       New CSezioneFase With {.Nome = "C2", .StringaElencoAscisse = "10 15 20", .StringaElencohmet = "1000 1100 1200"}}
            c.StringaElencoSezioni = "S1 S2 S3" : c.StringaElencobcls = "2000" : c.StringaElencobclsSX = "1000"
            c.bsup = bsup : c.tsup = 20 : c.binf = 400 : c.tinf = 20 : c.twr = twr : c.a = 3000
            c.tcls = 200 : c.csup = 40 : c.cinf = 40 : c.pbsup = 200 : c.pbinf = 200 : c.Fisup = 20 : c.Fiinf = 20
            c.NPioliMetro = 10 : c.dPioli = 19 : c.hPioli = 150 : c.LambdaS1 = 1 : c.FattTrafficoArm = 1
            c.Lambda1Mom = 2 : c.Lambda1Shear = 2
            c.DsigmaRs_Psup = 80 : c.DsigmaRs_Pinf = 80 : c.DTauRs_Web = 80 : c.DsigmaRs_WPsup = 80 : c.DsigmaRs_WPinf = 80
            c.DsigmaRsk_PPsup = 112 : c.tks1_PPsup = 20 : c.tks2_PPsup = 20 : c.DsigmaRsk_PPinf = 112 : c.tks1_PPinf = 20 : c.tks2_PPinf = 20
            c.DsigmaRs_Wz1 = 71 : c.z1 = 200 : c.DsigmaRs_Wz2 = 71 : c.z2 = 400
            c.DsigmaRs_VStiffW = 80 : c.DsigmaRs_VStiffPsup = 80 : c.DsigmaRs_VStiffPinf = 80 : c.DsigmaRs_LStiffW = 80
            For Each fl In {c.TopFlangeSX, c.TopFlangeDX, c.BottomFlangeSX, c.BottomFlangeDX}
                fl.IsNoStiffened = True : fl.StringaBetaSLE = "1" : fl.StringabetaSLU = "1"
            Next
            f.frmGeometria.ConcioInput.Add(c)
            For Each s In Split(c.StringaElencoSezioni, " ")
                f.AddClassiInpSoll(c.Nome & "_" & s, k)
                k += 1
            Next
        Next

        ' Loads in N and N*m: M and V of each phase, times the factor of the limit state; Mmin is a
        ' hogging moment of half the sagging one, Vmin a negative shear.
        Dim Fasi() As String = {"F1", "F2a", "F2b", "F2c", "F3a", "F3b"}
        Dim M() As Double = {300000, 100000, 0, 0, 0, 400000}
        Dim V() As Double = {150000, 50000, 0, 0, 0, 200000}
        Dim Stati() As String = {"SLUf", "SLSc", "SLSf", "SLF"}
        Dim Gamma() As Double = {1.35, 1, 0.75, 1}
        Dim Tipi() As String = {"Mmax", "Mmin", "Vmax", "Vmin"}
        Dim kM() As Double = {1, -0.5, 0.5, 0.5}
        Dim kV() As Double = {0.5, 0.5, 1, -1}
        For s = 0 To 3
            For fa = 0 To 5
                For t = 0 To 3
                    Dim Nomi() As String = {Stati(s) & "_InpSoll" & Fasi(fa) & "_" & Tipi(t)}
                    Dim kf As Double = Gamma(s)
                    If s = 3 And fa = 5 Then
                        Nomi = {Nomi(0) & "_" & Tipi(t).Substring(0, 1) & "max", Nomi(0) & "_" & Tipi(t).Substring(0, 1) & "min"}
                    End If
                    For Each nome In Nomi
                        If Nomi.Length = 2 Then kf = IIf(nome.EndsWith("max"), 0.3, 0.05)
                        For Each so In Soll(f, nome)
                            so.M = M(fa) * kM(t) * kf : so.V = V(fa) * kV(t) * kf
                            so.GammaPsiRit = 1 : so.GammaPsiTerm = 1
                        Next
                    Next
                Next
            Next
        Next
        Return f
    End Function

    Private Shared Function Soll(ByVal f As FormPrincipale, ByVal nome As String) As List(Of CSollecitazioni)
        Return CType(GetType(FormInpSollecitazioni).GetField(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f.frmSollec), List(Of CSollecitazioni))
    End Function

    Private Shared Function Righe(ByVal g As DataGridView) As Integer
        Return g.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub AnalysisOfTwoSegmentsMatchesTheHandCalculation()
        Assert.Equal(6, P.SezioneF3b.Count)
        Assert.Equal(6, P.SezioneF3bCraked.Count)
        Assert.Equal("C2_S2", P.SezioneF3b(4).Nome)
        Assert.Equal(1100, P.SezioneF3b(4).hmet)
        Assert.Equal(15, P.SezioneF3b(4).X)

        ' Steel alone (phase 1): A = 2*400*20 + 960*10, J = 2*(400*20^3/12 + 8000*490^2) + 10*960^3/12
        Dim s1 = P.SezioneF1(0)
        Assert.Equal(25600, s1.Area, 6)
        Assert.Equal(500, s1.zG, 6)
        Assert.Equal(4579413333.33, s1.Jy, 0)
        ' Composite (phase 3b, nE 6): steel at 500, slab 2000*200/6 at 1100, bars 10*pi*20^2/4 at 1160 and 1040
        Dim Ab As Double = 10 * Math.PI * 100, Ac As Double = 2000 * 200 / 6.0
        Dim zG As Double = (25600 * 500 + Ac * 1100 + Ab * 1160 + Ab * 1040) / (25600 + Ac + 2 * Ab)
        Dim J As Double = 4579413333.33 + 25600 * (zG - 500) ^ 2 + 2000 * 200 ^ 3 / 12 / 6 + Ac * (1100 - zG) ^ 2 + Ab * (1160 - zG) ^ 2 + Ab * (1040 - zG) ^ 2
        Assert.Equal(zG, P.SezioneF3b(0).zG, 6)
        Assert.Equal(J / 1000000.0, P.SezioneF3b(0).Jy / 1000000.0, 3)

        ' Plastic moment of the steel girder, sagging: fy * Wpl = 355 * (2*8000*490 + 10*960^2/4)
        Assert.Equal(355 * 10144000.0 / 1000000.0, P.SezioneF1(0).VerComb(0).Mpl / 1000000.0, 3)
        ' Bottom fibre of phase 1, ULS sagging: M = 1.35 * 300 kNm over W = J / -500
        Assert.Equal(1.35 * 300000 * 1000 / (-4579413333.33 / 500), P.SezioneF1(0).Comb(0)(0), 3)
        ' Top flange outstand (200 - 5) / 20 = 9.75: between 10 and 14 eps, class 3; the web
        ' 960/10 = 96 is below 124 eps = 100.9, so phase 1 in bending is class 3 too
        Assert.Equal(3, P.SezioneF3b(0).preClassTFMneg)
        Assert.Equal(3, P.SezioneF1(0).VerComb(0).Classe)

        ' The summary table: four rows a section
        Assert.Equal(24, Righe(P.frmRiepilogo.DGVRiepSLU))
        Assert.Equal("C1_S1", P.frmRiepilogo.DGVRiepSLU.Item("Sezione", 0).Value)
        Assert.Equal(3, CInt(P.frmRiepilogo.DGVRiepSLU.Item("ClasseF1", 0).Value))
    End Sub

    ' Flange outstand c/t and the wholly compressed web against 9/10/14 eps and 33/38/42 eps
    <Theory>
    <InlineData(300, 40, 1, 1)>
    <InlineData(330, 32, 2, 2)>
    <InlineData(400, 29, 3, 3)>
    <InlineData(500, 10, 4, 4)>
    Public Sub ClassificationLimits(ByVal bsup As Double, ByVal twr As Double, ByVal ClasseFlangia As Integer, ByVal ClasseAnima As Integer)
        Dim f = Progetto(bsup, twr)
        Try
            f.GetDatiDiInput()
            Service.PreClassificazione(f.SezioneF3b(0), f.SezioneF3bCraked(0))
            Assert.Equal(ClasseFlangia, f.SezioneF3b(0).preClassTFMneg)
            Assert.Equal(ClasseAnima, f.SezioneF3b(0).preClassWNpl)
        Finally
            f.IsClosing = True
            f.Dispose()
        End Try
    End Sub

    ' Internal compressed plate (EN 1993-1-5 4.4): lambda_p = sqrt(fy / (k_sigma*190000*(t/b)^2)),
    ' rho = (lambda_p - 0.055*(3 + psi)) / lambda_p^2, b_eff = rho * b_c
    <Theory>
    <InlineData(-100, -100, 1, 4, 1000)>
    <InlineData(100, -100, -1, 23.92, 500)>
    <InlineData(100, 50, 0, 0, 0)>
    Public Sub EffectiveWidthOfAWebPanel(ByVal SigSup As Double, ByVal SigInf As Double, ByVal psi As Double, ByVal ksigma As Double, ByVal bc As Double)
        Dim w As New CPannelliAnima
        w.Inizializza(3000, 1000, 10, SigSup, SigInf, 355, 0)
        Assert.Equal(bc, w.bc, 6)
        If bc = 0 Then
            Assert.Equal(0, w.bceff)
            Return
        End If
        Assert.Equal(ksigma, w.Ksigma, 6)
        Dim lp As Double = Math.Sqrt(355 / (ksigma * 19))
        Dim rho As Double = Math.Min(1, (lp - 0.055 * (3 + psi)) / lp ^ 2)
        Assert.Equal(rho * bc, w.bceff, 6)
    End Sub

    ' Web breathing takes the compressed edge even where the other edge stress is zero
    <Fact>
    Public Sub WebPanelWithOneEdgeAtZeroStressTakesTheCompressedEdge()
        Dim w As New CPannelliAnima
        w.Inizializza(3000, 1000, 10, 0, -100, 355, 0)
        Assert.Equal(100, w.SigmaEd)
    End Sub

    ' Stiffened flanges (EN 1993-1-5 4.4, 4.5): plate 1000x20, S355 from the steel table
    Private Shared Function Flangia() As CPannelliFlange
        Dim p As New CPannelliFlange With {.b = 1000, .t = 20, .Nstiff = 1, .bI = 500, .a = 500, .Eacc = 210000, .IsCompressed = True}
        p.SteelTable.tmin_fy.Add(0) : p.SteelTable.tmax_fy.Add(100) : p.SteelTable.fy.Add(355)
        Return p
    End Function

    <Fact>
    Public Sub StiffenedFlangePanelsFollowTheRules()
        ' Internal panel, T stiffener: web 200x10, bottom 200x6 whose halves are outstand parts:
        ' rho = (lp - 0.188)/lp^2; the first moment of the effective stiffener puts each part at its arm
        Dim p = Flangia()
        p.IsInternal = True : p.IsTshaped = True : p.bIII = 200 : p.tslIII = 10 : p.bIV = 200 : p.tslIV = 6
        Dim lp As Double = 100 / 6.0 / (28.4 * Math.Sqrt(235 / 355.0) * Math.Sqrt(0.43))
        Assert.Equal((lp - 0.188) / lp ^ 2, p.rhoIV, 6)
        Assert.Equal(10 * 200 * 100 + p.rhoIV * 200 * 6 * 203, p.Ssleff, 6)
        ' a stocky strut 500 long: lambda_c below 0.2, chi_c = 1
        Assert.True(p.Lambdac < 0.2)
        Assert.Equal(1, p.chic)
        ' new thickness, cleared caches: the gross area follows
        Assert.Equal(20000, p.Altot)
        p.t = 25 : p.resetVariabiliCache()
        Assert.Equal(25000, p.Altot)

        ' Outstand panel, V stiffener, all parts fully effective: Ac,eff,loc = Ac
        p = Flangia()
        p.t = 40 : p.IsVshaped = True : p.bII = 300 : p.bIII = 200 : p.bIV = 100 : p.tslIII = 12 : p.bI = 300 : p.bVI = 300
        Assert.Equal(p.Ac, p.Aceffloc, 6)
    End Sub

    ' Two web sub-panels, the upper one compressed and reduced: its upper effective strip lies
    ' bc - bc,sup,eff/2 above the bottom of its compressed part
    <Fact>
    Public Sub UpperEffectiveStripOfTheStiffenedWebLiesAtTheTopOfItsSubPanel()
        Dim v As New CVerifiche With {.sZNPanel = 2, .WebPannel = New CPannelliAnima, .SubPannel1 = New CPannelliAnima, .SubPannel2 = New CPannelliAnima}
        v.WebPannel.Inizializza(3000, 2000, 10, -200, 100, 355, 0)
        v.SubPannel1.Inizializza(3000, 1000, 10, -200, -100, 355, 0)
        v.SubPannel2.Inizializza(3000, 1000, 10, -100, 100, 355, 0)
        Assert.True(v.SubPannel1.rho < 1)
        Assert.Equal(v.SubPannel2.bc + v.SubPannel1.bc - v.SubPannel1.bcsupeff / 2, v.zAcEffedgesup - v.zCorr, 6)
    End Sub

    ' Shear buckling (EN 1993-1-5 5.3, A.3): k_tau = 5.34 + 4(hw/a)^2 for a >= hw, 4 + 5.34(hw/a)^2
    ' below; lambda_w = 0.76 sqrt(fy/tau_cr); chi_w = 0.83/lambda_w beyond 1.08 without a rigid end post
    <Theory>
    <InlineData(3000, 5.34 + 4 * 0.1024)>
    <InlineData(480, 4 + 5.34 * 4)>
    Public Sub ShearBucklingCoefficient(ByVal a As Double, ByVal ktau As Double)
        Dim w As New CPannelliAnima
        w.Inizializza(a, 960, 10, 0, 0, 355, 0)
        Assert.Equal(ktau, w.Ktau, 6)
        Assert.Equal(ktau * 190000 * (10 / 960.0) ^ 2, w.taucr, 6)
        Assert.Equal(960 / (37.4 * 10 * Eps355 * Math.Sqrt(ktau)), w.lambdawsgi, 3)
    End Sub

    <Fact>
    Public Sub ShearBucklingReductionOfTheAnalysedWeb()
        Dim tcr As Double = (5.34 + 4 * (960 / 3000.0) ^ 2) * 190000 * (10 / 960.0) ^ 2
        Dim lw As Double = 0.76 * Math.Sqrt(355 / tcr)
        Assert.True(lw > 1.08)
        Assert.Equal(0.83 / lw, P.SezioneF3b(0).VerComb(0).chiw, 6)
    End Sub

    ' kc = 1/(1 + hc/(2 z0)) + 0.3 <= 1 (EN 1994-2 7.4.2)
    <Fact>
    Public Sub KcOfTheSlabFollowsTheRule()
        Dim s = P.SezioneF3b(0)
        Dim z0 As Double = s.hmet + s.tcls / 2 - s.zG
        Assert.Equal(1 / (1 + 200 / (2 * z0)) + 0.3, s.kc, 9)
        Assert.True(s.kc < 1)
    End Sub

    ' Each segment lists one slab width, 2000: the girder is composite
    <Fact>
    Public Sub SegmentsWithASingleSlabWidthAreComposite()
        Assert.False(Service.IsAllSegmentsOnlySteel(P.frmGeometria.ConcioInput))
    End Sub

    ' The cracked phase 3b sums the shear stresses of the cracked sections
    <Fact>
    Public Sub CrackedFatigueShearUsesTheCrackedSections()
        Dim n As Integer = 12
        Dim tau As Double = P.SezioneF1(0).Comb(n).Tau(2) + P.SezioneF2aCraked(0).Comb(n).Tau(2) + P.SezioneF2bCraked(0).Comb(n).Tau(2) +
                            P.SezioneF2cCraked(0).Comb(n).Tau(2) + P.SezioneF3aCraked(0).Comb(n).Tau(2) + P.SezioneF3bCraked(0).Comb(n).Tau_max(2)
        Assert.NotEqual(P.SezioneF3b(0).Comb(n).Tau_max(2), P.SezioneF3bCraked(0).Comb(n).Tau_max(2))
        Assert.Equal(tau, P.SezioneF3bCraked(0).Comb(n).TauTot_max(2), 9)
    End Sub

    ' The effective ideal stress takes the effective shear stress
    <Fact>
    Public Sub IdealStressOfTheEffectiveSectionUsesTheEffectiveShear()
        Dim c = P.SezioneF3b(0).Comb(1)
        Assert.NotEqual(c.TauTotF3(2), c.TauTotEffF3(2))
        Assert.Equal(Math.Sqrt(c.SigmaEffTotF3(2) ^ 2 + 3 * c.TauTotEffF3(2) ^ 2), P.SezioneF3b(0).VerComb(1).SigIdEff(2), 9)
    End Sub

    ' Segment C1 (one hmet, one bcls) gives one row, C2 (three hmet) one row a section
    <Fact>
    Public Sub EquivalentTemperatureTableSplitsTheListsOnSpaces()
        Dim t As New FormOutDTequiv(P.Lingua, True)
        t.MdiParent = P
        GetType(FormOutDTequiv).GetMethod("FillDGV", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
        Assert.Equal(4, Righe(t.DGVDTequivalenti))
        Assert.Equal("C2_S3", t.DGVDTequivalenti.Item("NomeSez", 3).Value)
        t.Dispose()
    End Sub

    ' The tolerance typed with a decimal comma, as Italian settings write numbers, keeps its fraction.
    <Fact>
    Public Sub TheToleranceTypedWithADecimalCommaKeepsItsFraction()
        Dim Cultura = Threading.Thread.CurrentThread.CurrentCulture
        Dim f As New FormPrincipale
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
            f.Show()
            f.BuildShowForms()
            f.OptionsToolStripMenuItem.PerformClick()
            Dim o As FormOptions = f.MdiChildren.OfType(Of FormOptions)().Single()
            o.TxtErroreIt.Text = "2,5"
            o.CmdExit.PerformClick()
            Assert.Equal(2.5, f.ErroreIt)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
            f.IsClosing = True
            f.Dispose()
        End Try
    End Sub

End Class
