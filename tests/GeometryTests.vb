Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports PontiEC4

' Geometry input, begun behind the licence check with BuildShowForms. The main window is
' the program's own default instance, which the geometry code reaches for connections and forces.
Public Class GeometryTests

    Private Shared Function Progetto() As FormPrincipale
        Dim f As FormPrincipale = PontiEC4.My.MyProject.Forms.FormPrincipale
        f.Show()
        f.BuildShowForms()
        Return f
    End Function

    Private Shared Sub Chiude(ByVal f As FormPrincipale)
        f.IsClosing = True
        f.Dispose()
    End Sub

    ' The new segment's data go into the form's fields, then "Save segment".
    Private Shared Sub Aggiunge(ByVal g As FormInpGeometria, ByVal Nome As String, ByVal Sezioni As String, ByVal Ascisse As String)
        g.CmdClearForm.PerformClick()
        With g.ConcioTemp
            .Nome = Nome : .StringaElencoSezioni = Sezioni : .StringaElencoAscisse = Ascisse
            .StringaElencohmet = "1000" : .StringaElencobcls = "2000" : .StringaElencobclsSX = "1000"
            .binf = 400 : .tinf = 20 : .bsup = 400 : .tsup = 20 : .twr = 10 : .a = 5000
        End With
        g.CSezioneFaseBindingSource.ResetBindings(False)
        g.CmdAdd.PerformClick()
    End Sub

    ' Runs a user's action and closes each message the program shows meanwhile; returns how many.
    Friend Shared Function Messaggi(ByVal Azione As Action) As Integer
        Dim n As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   n += 1
                                   m.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Azione()
        Finally
            t.Dispose()
        End Try
        Return n
    End Function

    <Fact>
    Public Sub SegmentsAddedRenamedAndASectionDeletedKeepTreeAndLoadEffectsInStep()
        Dim f = Progetto()
        Try
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2 S3", "0 5 10")
            Aggiunge(g, "C2", "S1 S2 S3", "10 15 20")
            Assert.True(g.RinominaNodo(g.TrvSezioni.Nodes(0), "A"))
            g.EliminaNodo(g.TrvSezioni.Nodes(1).Nodes(1))

            Assert.Equal({"A", "C2"}, g.ConcioInput.Select(Function(c) c.Nome))
            Assert.Equal("S1 S3", g.ConcioInput(1).StringaElencoSezioni)
            Assert.Equal("10 20", g.ConcioInput(1).StringaElencoAscisse)
            Assert.Equal({"A", "C2"}, g.TrvSezioni.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"S1", "S3"}, g.TrvSezioni.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Dim Attese = {"A_S1", "A_S2", "A_S3", "C2_S1", "C2_S3"}
            Assert.Equal(Attese, f.frmReport.OpzioniReport.Select(Function(o) o.NomeSezione))
            Assert.Equal(Attese, f.frmSollec.SLF_InpSollF3b_Vmin_Vmin.Select(Function(s) s.NomeSezione))
        Finally
            Chiude(f)
        End Try
    End Sub

    <Fact>
    Public Sub ANameInUseOrEmptyIsRefused()
        Dim f = Progetto()
        Try
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2", "0 5")
            g.CmdClearForm.PerformClick()
            g.TxtNome.Text = "C1"
            Assert.False(g.CmdAdd.Enabled)
            g.TxtNome.Text = ""
            Assert.False(g.CmdAdd.Enabled)
            g.TxtNome.Text = "C2"
            Assert.True(g.CmdAdd.Enabled)

            Assert.False(g.RinominaNodo(g.TrvSezioni.Nodes(0).Nodes(0), "S2"))
            Assert.False(g.RinominaNodo(g.TrvSezioni.Nodes(0), ""))
            Assert.Equal("S1 S2", g.ConcioInput(0).StringaElencoSezioni)
            Assert.Equal("C1_S1", f.frmReport.OpzioniReport(0).NomeSezione)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' Two segments typed box by box (girder, slab, bars, studs) and saved with the advanced flange
    ' options off, a phase-1 moment typed in the load-effects grid, then the analysis: the steel
    ' alone, 400x20 + 960x10 + 400x20, has J = 4579413333.33 mm4, so the bottom fibre takes M*(-500)/J.
    <Fact>
    Public Sub SegmentsTypedOnTheScreenAndLoadsTypedInTheGridAreAnalysed()
        Dim f = Progetto()
        Try
            f.frmMateriali.CmdDeafault.PerformClick()
            Dim g = f.frmGeometria
            Dim Caselle = {g.TxtNome, g.TxtElencoAscisse, g.TxtElencoSezioni, g.Txthmet, g.Txtbsup, g.Txttsup, g.Txtbinf, g.Txttinf, g.Txttw, g.Txtbcls, g.TxtbclsSx,
                           g.Txttcls, g.Txta, g.Txtpbsup, g.Txtpbinf, g.TxtFisup, g.TxtFiinf, g.Txtcsup, g.Txtcinf, g.TxtNpioliMetro, g.TxtDpioli, g.Txthpioli}
            For Each Concio In {"C1|0 5 10", "C2|10 15 20"}
                g.CmdClearForm.PerformClick()
                Dim Valori = (Concio & "|S1 S2 S3|1000|400|20|400|20|10|2000|1000|200|3000|200|200|20|20|40|40|10|19|150").Split("|"c)
                For k = 0 To Caselle.Length - 1
                    Caselle(k).Text = Valori(k)
                    Caselle(k).DataBindings(0).WriteValue()   ' as leaving the box does
                Next
                g.CmdAdd.PerformClick()
            Next
            Dim s = f.frmSollec
            s.Activate()
            s.DGVFase1.CurrentCell = s.DGVFase1.Item("MDataGridViewTextBoxColumn", 0)
            s.DGVFase1.BeginEdit(True)
            s.DGVFase1.EditingControl.Text = "300000"
            s.DGVFase1.EndEdit()
            f.GetDatiDiInput()
            f.EseguiAnalisi()

            Assert.Equal(200, g.ConcioInput(1).BottomFlangeDX.b)
            Assert.Equal(300000 * 1000 / (-4579413333.33 / 500), f.SezioneF1(0).Comb(0)(0), 3)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' A double-click on the empty list of a new project loads nothing.
    <Fact>
    Public Sub ADoubleClickOnTheEmptySegmentListLoadsNothing()
        Dim f = Progetto()
        Try
            Dim g = f.frmGeometria
            Assert.Equal(0, g.TrvSezioni.Nodes.Count)
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g.TrvSezioni, {EventArgs.Empty})
            Assert.Empty(g.ConcioInput)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' Top flange of the segment on the screen (bsup 400) split 150.04 + 250.0, the right width derived to a tenth: saved,
    ' once the left widths and thicknesses are numbers
    <Fact>
    Public Sub FlangeWidthsSplitToATenthAreSaved()
        Dim f = Progetto()
        Try
            f.RefAppPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2", "0 5")
            Dim c As CSezioneFase = g.CSezioneFaseBindingSource.DataSource
            Dim frm As New FormStiffLongFlange(f.RefAppPath, 0, c, f.SezCarattBeff)
            frm.Show()
            frm.OptIsNoStiffenedSX.Checked = True : frm.OptIsNoStiffenedDX.Checked = True
            For Each t In {frm.TxtBetaSLESX, frm.TxtBetaSLUSX, frm.TxtBetaSLEDX, frm.TxtBetaSLUDX}
                t.Text = "1"
            Next
            frm.Txtbsx.Text = "150.04"
            ' Text or a negative value in the left widths and thicknesses is refused
            frm.TxtbIIsx.Text = "abc" : frm.TxttslIIIsx.Text = "-5"
            Assert.Equal(1, Messaggi(AddressOf frm.CmdOk.PerformClick))
            frm.TxtbIIsx.Text = "0" : frm.TxttslIIIsx.Text = "0"
            Assert.Equal(0, Messaggi(AddressOf frm.CmdOk.PerformClick))
            Assert.Equal(150.04, c.TopFlangeSX.b)
            Assert.Equal(250, c.TopFlangeDX.b)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' Heights from the table (1000 at x 0, 1200 at x 20) fill every segment that has abscissae.
    <Fact>
    Public Sub HeightsFillEverySegmentWithAbscissae()
        Dim f = Progetto()
        Try
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2", "0 10")
            Aggiunge(g, "C2", "S1 S2", "")
            Dim d As New FormHeightVariation(f.SectionHeights)
            d.Show()
            d.DGVHvariation.Rows.Add(0, 1000)
            d.DGVHvariation.Rows.Add(20, 1200)
            d.CmdOK.PerformClick()
            Assert.Equal(1, Messaggi(AddressOf g.AllSegHeightToolStripMenuItem.PerformClick))
            Assert.Equal("1000 1100", g.ConcioInput(0).StringaElencohmet)
            Assert.Equal("1000", g.ConcioInput(1).StringaElencohmet)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' A section typed at the bottom of the grid and then Cancel: the next segment keeps its entries.
    <Fact>
    Public Sub TheSectionGridCancelledLeavesTheNextSegmentItsLoadEffects()
        Dim f = Progetto()
        Try
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2 S3", "0 5 10")
            Aggiunge(g, "C2", "S1 S2 S3", "10 15 20")
            g.TrvSezioni.SelectedNode = g.TrvSezioni.Nodes(0)
            Dim d As New FormInpGeomGriglia("en")
            d.InitializeComponent(g.ConcioInput(0), True, 0, g.TrvSezioni)
            d.Show()
            Dim v = d.DGVInputHbXNome
            v.CurrentCell = v.Item(0, 3)
            v.BeginEdit(True)
            v.EditingControl.Text = "S4"
            v.EndEdit()
            Assert.Equal(5, v.RowCount)
            d.CmdExit.PerformClick()

            Dim Attese = {"C1_S1", "C1_S2", "C1_S3", "C2_S1", "C2_S2", "C2_S3"}
            Assert.Equal(Attese, f.frmReport.OpzioniReport.Select(Function(o) o.NomeSezione))
            Assert.Equal(Attese, f.frmSollec.SLUf_InpSollF3b_Mmax.Select(Function(o) o.NomeSezione))
        Finally
            Chiude(f)
        End Try
    End Sub

    ' Non-numeric text in the weld details: the message shows and the segment keeps its values.
    <Fact>
    Public Sub FatigueDetailsWithTextInACellLeaveTheSegmentAsItWas()
        Dim f = Progetto()
        Try
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2", "0 5")
            Dim c = g.ConcioInput(0)
            Dim d As New FormInpFaticaSaldature("en", "")
            d.InitializeComponent(c)
            d.Show()
            Dim v = d.DGVFatigueDetails
            Dim Prima As Double = c.DsigmaRs_Psup
            v.Item(0, 0).Value = 90
            v.Item(1, 12).Value = "x"
            Assert.Equal(1, Messaggi(AddressOf d.CmdOk.PerformClick))
            Assert.Equal(Prima, c.DsigmaRs_Psup)
            v.Item(1, 12).Value = 1
            v.Item(5, 7).Value = "abc"
            Assert.Equal(1, Messaggi(AddressOf d.CmdOk.PerformClick))
            Assert.Equal(Prima, c.DsigmaRs_Psup)
            v.Item(5, 7).Value = 300
            d.CmdOk.PerformClick()
            Assert.Equal(90.0, c.DsigmaRs_Psup)
            Assert.Equal(300.0, c.z1)
        Finally
            Chiude(f)
        End Try
    End Sub

    ' A web stiffener at h1 300 on the segment on the screen, a plate size left empty: OK reports the errors
    <Fact>
    Public Sub WebStiffenerWithAnEmptyPlateSizeIsReported()
        Dim f = Progetto()
        Try
            f.RefAppPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
            Dim g = f.frmGeometria
            Aggiunge(g, "C1", "S1 S2", "0 5")
            Dim c As CSezioneFase = g.CSezioneFaseBindingSource.DataSource
            Dim frm As New FormStiffLongWeb(f.RefAppPath, f.Lingua)
            frm.InitializeComponent(c)
            frm.Show()
            frm.Txth1.Text = "300"
            frm.Txtbslsx.Text = ""
            Assert.Equal(1, Messaggi(AddressOf frm.CmdOk.PerformClick))
            Assert.Equal(0, c.h1)
            frm.Dispose()
        Finally
            Chiude(f)
        End Try
    End Sub

End Class
