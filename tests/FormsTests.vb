Imports PontiEC4

' Every screen opens with its layout, the way the program opens it, on the analysed project
' of AnalysisTests: the MDI children from their menu items, the dialogs from their buttons and
' menu items (a timer takes each modal dialog down once it has opened).
Public Class FormsTests
    Implements IDisposable

    ' The dialogs reach the running window through the default instance, as in the program.
    Private ReadOnly P As FormPrincipale = AnalysisTests.Progetto(f:=PontiEC4.My.MyProject.Forms.FormPrincipale)
    Private ReadOnly Aperte As New List(Of String)

    Public Sub New()
        P.RefAppPath = AppDomain.CurrentDomain.BaseDirectory
        P.GetDatiDiInput()
        P.EseguiAnalisi()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        P.IsClosing = True
        P.Dispose()
    End Sub

    Private Sub Controlla(ByVal f As Form)
        Assert.NotEqual("", f.Text)
        Dim posti = f.Controls.Cast(Of Control)().Where(Function(c) c.Visible AndAlso c.Dock = DockStyle.None).Select(Function(c) c.Location).ToList()
        Assert.True(posti.Count <= 1 OrElse posti.Distinct().Count() > 1, f.Name & ": controls not laid out")
        Aperte.Add(f.Name)
    End Sub

    ' The input screens ask for a new analysis when they are activated, and the analysis sits behind
    ' the licence check: each screen opens on the analysis already done.
    Private Sub Apre(ByVal Apertura As Action)
        Dim prima = Application.OpenForms.Cast(Of Form)().ToList()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                   Controlla(f)
                                   f.DialogResult = DialogResult.Cancel
                               Next
                           End Sub
        P.NecessarioRicalcolo = False
        t.Start()
        Apertura()
        t.Stop()
        Application.DoEvents()
        Dim nuove = Application.OpenForms.Cast(Of Form)().Except(prima).Where(Function(x) Not x.Modal).ToList()
        nuove.AddRange(P.MdiChildren.Except(prima))
        For Each f In nuove.Distinct()
            Controlla(f)
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub EveryScreenOpensFromItsPlace()
        Dim errori As New List(Of Exception)
        Dim registra As Threading.ThreadExceptionEventHandler = Sub(s, e) errori.Add(e.Exception)
        AddHandler Application.ThreadException, registra
        For Each item In {P.GraficiToolStripMenuItem, P.RiepDatiGeomTSMnuItem, P.RitiroToolStripMenuItem, P.TermicaToolStripMenuItem,
                          P.BoltInputToolStripMenuItem, P.BoltOutputToolStripMenuItem, P.MnuEsportaLorvilor, P.MnuEsportaSAP2000,
                          P.MnuEsportaVarTermLorvilor, P.FileTipoImportSollTSMnuItem, P.AboutToolStripMenuItem, P.CalcBeffToolStripMenuItem,
                          P.HmetToolStripMenuItem}
            Dim n = Aperte.Count
            Apre(AddressOf item.PerformClick)
            Assert.True(Aperte.Count > n, item.Name)
        Next
        Dim g = P.frmGeometria
        g.ChkIsVertStiffToCheck.Checked = True
        g.ChkIsLam1AutoCalc.Checked = False
        Dim m = P.frmMateriali
        For Each b As Button In {g.CmdLambda1, g.CmdStiffWeb, g.CmdVerticalStiff, g.CmdTopFlange, g.CmdBottomFlange, g.CmdInputVerificaSaldature,
                                 m.CmdGammaMfCarp, m.CmdLambdaV2, m.CmdLambdaV3, m.CmdShowSteelDatabase, m.CmdSteelWeb}
            Dim n = Aperte.Count
            ' A button on a page that is not shown is reached by showing its page first.
            Dim c As Control = b
            Do While c IsNot Nothing
                If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
                c = c.Parent
            Loop
            Apre(AddressOf b.PerformClick)
            Assert.True(Aperte.Count > n, b.Name)
        Next
        For Each item In {g.GrigliaDiInputToolStripMenuItem, g.SegmentDataGridInputToolStripMenuItem, g.HeightVarToolStripMenuItem,
                          g.ShLagStripMenuItem, g.FatigueDetailsCloneToolStripMenuItem, P.frmSollec.TSMnuClonaSollecit}
            Dim n = Aperte.Count
            Apre(AddressOf item.PerformClick)
            Assert.True(Aperte.Count > n, item.Name)
        Next
        For Each f As Form In {P.frmMateriali, P.frmGeometria, P.frmSollec, P.frmOutput, P.frmRiepilogo, P.frmReport, P.frmFessurazione}
            Controlla(f)
        Next
        RemoveHandler Application.ThreadException, registra
        Assert.Empty(errori)
    End Sub

End Class
