Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports PontiEC4

' Bolted splices on the analysed project of AnalysisTests (flanges 400x20, web 960x10,
' S355: fu 510 up to 40 mm, 470 above), begun behind the licence check: the input and results
' screens are opened from their menus of the main window.
Public Class BoltedConnectionTests
    Implements IClassFixture(Of AnalysisFixture)

    Private ReadOnly P As FormPrincipale

    Public Sub New(ByVal fx As AnalysisFixture)
        P = fx.P
    End Sub

    ' A splice between C1_S3 and C2_S1 (x = 10) with the default bolts (M20 10.9, gammaM2 1.25), typed
    ' on the input screen: flanges 3 rows of 4 bolts under a 20 mm cover plate, web 2 rows of 8 under a 10 mm plate.
    Private Function Giunto() As Integer
        P.NecessarioRicalcolo = False   ' analysed by the fixture
        P.RefAppPath = AppDomain.CurrentDomain.BaseDirectory
        P.BoltInputToolStripMenuItem.PerformClick()
        Dim frm = P.frmBoltConnections
        frm.CmdDefault.PerformClick()
        frm.LstCSections.ClearSelected()
        frm.LstCSections.SetSelected(2, True)
        frm.LstCSections.SetSelected(3, True)
        frm.CmdAddConnections.PerformClick()
        Dim i As Integer = P.ConnectTopFl.Count - 1
        frm.LstConnections.SelectedIndex = i
        Dim Flangia = {"4", "3", "20", "22", "40", "70", "50", "50", "100", "20"}
        Dim Valori = {Flangia, New String() {"8", "2", "20", "22", "40", "40", "70", "60", "110", "10", "10"}, Flangia}
        Dim Caselle = {New TextBox() {frm.TxtNbxFilaSup, frm.TxtNFileSup, frm.TxtdSup, frm.Txtd0Sup, frm.Txte1Sup, frm.Txtp1Sup, frm.Txte2ISup, frm.Txte2IISup, frm.Txtp2Sup, frm.TxttcSup},
                       New TextBox() {frm.TxtNbxFilaWeb, frm.TxtNFileWeb, frm.TxtdWeb, frm.Txtd0Web, frm.Txte1IWeb, frm.Txte1IIWeb, frm.Txtp1Web, frm.Txte2Web, frm.Txtp2Web, frm.TxtwWeb, frm.TxttcWeb},
                       New TextBox() {frm.TxtNbxFilaInf, frm.TxtNFileInf, frm.TxtdInf, frm.Txtd0Inf, frm.Txte1Inf, frm.Txtp1Inf, frm.Txte2IInf, frm.Txte2IIInf, frm.Txtp2Inf, frm.TxttcInf}}
        For t As Integer = 0 To 2
            frm.TabComponent.SelectedIndex = t   ' top flange, web, bottom flange pages
            For k As Integer = 0 To Caselle(t).Length - 1
                Caselle(t)(k).Text = Valori(t)(k)
                Caselle(t)(k).DataBindings(0).WriteValue()   ' as leaving the box does
            Next
        Next
        Return i
    End Function

    ' Runs a window's private method and closes each message it shows meanwhile; a file dialog is answered with Save.
    Private Shared Sub Esegue(ByVal frm As Form, ByVal Metodo As String, ByVal ParamArray Args() As Object)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   If m.GetType().DeclaringType Is GetType(CommonDialog) Then m.AcceptButton.PerformClick() Else m.Close()
                               Next
                           End Sub
        t.Start()
        Try
            frm.GetType().GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Args)
        Finally
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SplicesAreAddedAndRemovedOnTheInputScreen()
        Dim n As Integer = P.ConnectTopFl.Count
        Dim i As Integer = Giunto()
        Assert.Equal(n + 1, P.ConnectWeb.Count)
        Assert.Equal(n + 1, P.ConnectBotFl.Count)
        Assert.Equal(n + 1, P.frmReport.ReportConnectOptions.Count)
        Assert.Same(P.SezioneF3b(2), P.ConnectWeb(i).SezL)
        Assert.Same(P.SezioneF3b(3), P.ConnectWeb(i).SezR)

        ' Three sections chosen: nothing is added
        Dim frm = P.frmBoltConnections
        frm.LstCSections.SetSelected(4, True)
        frm.CmdAddConnections.PerformClick()
        Assert.Equal(n + 1, P.ConnectTopFl.Count)

        frm.LstConnections.SelectedIndex = i
        frm.CmdRemoveConnections.PerformClick()
        Assert.Equal(n, P.ConnectTopFl.Count)
        Assert.Equal(n, P.ConnectWeb.Count)
        Assert.Equal(n, P.frmReport.ReportConnectOptions.Count)
    End Sub

    <Fact>
    Public Sub ChecksOfASpliceFillTheSummaryAndTheDetail()
        Dim i As Integer = Giunto()
        Dim tf = P.ConnectTopFl(i)
        ' Bolt shear, thread in the shear plane: 0.5 * 1000 * (0.8 * pi * 20^2 / 4) / 1.25
        Assert.Equal(100530.96, tf.FvRd, 2)
        ' Bearing on the cover plate at its end: min(40/66, 1000/510, 1) * min(2.8*50/22 - 1.7, 2.5) * 510 * 20 * 20 / 1.25
        Assert.Equal(40 / 66 * 2.5 * 510 * 20 * 20 / 1.25, tf.FbRdPiattoLongAlfaBkB, 6)

        P.BoltOutputToolStripMenuItem.PerformClick()
        Dim frm = P.frmBoltConnectionsOut
        Application.DoEvents()
        With frm.DGVSummary
            Assert.Equal(12 * P.ConnectTopFl.Count, .RowCount)
            Assert.Equal(tf.Nome, .Item("ConnectName", 12 * i).Value)
            ' Flange bolt shear under Mmax: |NEd| / 2 planes / 12 bolts over FvRd
            Dim NEd As Double = Math.Max(Math.Abs(tf.NEdSX(0)), Math.Abs(tf.NEdDX(0)))
            Assert.True(NEd > 0)
            Assert.Equal(Math.Round(NEd / 2 / 12 / 100530.96, 3), .Item("cuFv", 12 * i).Value)
        End With

        ' Row 7 of the splice: its web under Vmax
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.DGVSummary, {New DataGridViewCellEventArgs(4, 12 * i + 7)})
        Dim g = frm.DGVDetail
        Dim r As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("PropTopFl").Value) = "FvRd = βp*αV*fub*AVb/γM2 (N)").Index
        Assert.Equal(EngFmt(100530.96, 3), g("ValTopFlL", r).Value)
        Assert.Equal(Math.Round(tf.cuFvSX(2), 3), g("ValTopFlL", r + 1).Value)
        Assert.NotEqual(Math.Round(tf.cuFvSX(0), 3), g("ValTopFlL", r + 1).Value)
    End Sub

    <Fact>
    Public Sub ConnectionReportHoldsTheConnectionTickedOnTheReportWindow()
        Dim i As Integer = Giunto()
        Dim NomeFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Try
            ' Vmax ticked on the connections grid of the report window (a click on the box, then leaving the cell)
            P.frmReport.Activate()
            Application.DoEvents()
            Dim g = P.frmReport.DGVConnections
            g.CurrentCell = g.Item("ColVmax", i)
            GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, i)})
            g.EndEdit()
            ' The connection report takes its pictures from the main window (My.Forms)
            PontiEC4.My.MyProject.Forms.FormPrincipale.RefAppPath = P.RefAppPath
            P.BoltOutputToolStripMenuItem.PerformClick()
            P.frmBoltConnectionsOut.SaveFileDialog.FileName = NomeFile
            ' The Report item sits on the results window's menu
            Assert.Same(P.frmBoltConnectionsOut.MnuStripReport, P.frmBoltConnectionsOut.ReportToolStripMenuItem.Owner)
            Esegue(P.frmBoltConnectionsOut, "ReportToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Dim Testo = File.ReadAllText(NomeFile)

            ' Only the ticked splice, under its number
            Assert.Contains(CStr(i + 1) & " Connection C1_S3 - C2_S1", Testo)
            Assert.Equal(1, Testo.Split({" Connection C1_S3"}, StringSplitOptions.None).Length - 1)
            ' Heading and plate rows of the layout table, each unit once
            Assert.Contains("Bolt layout", Testo)
            Assert.Contains("Bolts per row", Testo)
            Assert.Contains("Packing plate thickness (mm)", Testo)
            Assert.DoesNotContain("(mm) (mm)", Testo)
            Assert.DoesNotContain("(mm)""", Testo)
            Assert.DoesNotContain("(mm^2)  (mm", Testo)
            ' Plates (cover plate thickness of web and bottom flange, cells joined by "|"; net area) and bearing of the web for Vmax
            Dim Celle = Text.RegularExpressions.Regex.Replace(Testo, "\}\\cell\s*\\lin0\\rin0\{\\pard \\pard\\intbl\\f\d+ \\fs\d+ ", "|")
            Assert.Contains("Cover plate thickness tc (mm)|10||Cover plate thickness tc (mm)|20|", Celle)
            Assert.Contains(CStr(Math.Round(P.ConnectWeb(i).AnetSXMin, 0)), Testo)
            Assert.Contains(Funzioni.EngFmt(P.ConnectWeb(i).FbRdPiattoLong, 3), Testo)
            Assert.Contains(CStr(Math.Round(P.ConnectWeb(i).cuFbPiattoSXLong(2), 3)), Testo)
        Finally
            File.Delete(NomeFile)
        End Try
    End Sub

    ' Bolts per row typed while the row count is still empty: accepted, no message
    <Fact>
    Public Sub BoltsPerRowAreAcceptedBeforeTheRowCount()
        Giunto()
        Dim frm = P.frmBoltConnections
        frm.TxtNFileSup.Text = ""
        frm.TxtNbxFilaSup.Text = "4"
        Esegue(frm, "TxtNbxFilaSup_Validating", frm.TxtNbxFilaSup, New System.ComponentModel.CancelEventArgs)
        Assert.True(frm.IsInputValid)
    End Sub

    <Fact>
    Public Sub CopyTakesTheGridThatOpenedTheMenu()
        Giunto()
        P.BoltOutputToolStripMenuItem.PerformClick()
        Dim frm = P.frmBoltConnectionsOut
        frm.DGVDetail.ClearSelection()
        frm.DGVDetail("PropWeb", 2).Selected = True
        ' A right click on the grid (WM_CONTEXTMENU) opens the menu over it
        Dim pt = frm.DGVDetail.PointToScreen(New Drawing.Point(5, 5))
        Dim m = Message.Create(frm.DGVDetail.Handle, &H7B, frm.DGVDetail.Handle, New IntPtr(pt.Y << 16 Or pt.X))
        GetType(DataGridView).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm.DGVDetail, {m})
        Clipboard.Clear()
        Esegue(frm, "CopyToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(CStr(frm.DGVDetail("PropWeb", 2).Value), Clipboard.GetText().Trim())
    End Sub

    <Fact>
    Public Sub DrawingOfASpliceIsWrittenAsAWellFormedDxf()
        Dim i As Integer = Giunto()
        Dim v As New FormBoltedConnectionsView(P.ConnectTopFl(i), P.ConnectWeb(i), P.ConnectBotFl(i), P.Materials)
        v.Show()
        Assert.NotNull(v.PicViewConnection.Image)
        Dim f As String = Path.Combine(Path.GetTempPath(), "giunto12.dxf")
        Esegue(v, "EsportaDxf", f)
        v.Close()

        Dim righe() As String = File.ReadAllLines(f)
        Assert.Equal(0, righe.Length Mod 2)
        Dim Aperte As Integer = 0
        For k As Integer = 0 To righe.Length - 1 Step 2
            If righe(k) = "0" And righe(k + 1) = "SECTION" Then Aperte += 1
            If righe(k) = "0" And righe(k + 1) = "ENDSEC" Then Aperte -= 1
            Assert.InRange(Aperte, 0, 1)
        Next
        Assert.Equal(0, Aperte)
        Assert.Equal({"0", "EOF"}, righe.Skip(righe.Length - 2).ToArray())
        Assert.Contains("CIRCLE", righe)
    End Sub

    ' Top flange bolted in a staggered trapezoid (rows of 2, 4 and 6): the summary's net section check is the worst row's
    <Fact>
    Public Sub NetSectionOfAStaggeredTrapezoidalFlangeIsCheckedRowByRow()
        Dim i As Integer = Giunto()
        Dim frm = P.frmBoltConnections
        frm.TabComponent.SelectedIndex = 0
        frm.TxtNbxFilaSup.Text = "2,4,6"
        frm.TxtNbxFilaSup.DataBindings(0).WriteValue()
        frm.CmbTopFlDistrType.SelectedValue = CInt(CConnection.DistributionType.TrapezoidalStaggered_1)
        Assert.True(frm.IsInputValid)
        Dim tf = P.ConnectTopFl(i)
        Assert.Equal(CConnection.DistributionType.TrapezoidalStaggered_1, tf.DistrType)

        P.BoltOutputToolStripMenuItem.PerformClick()
        Application.DoEvents()
        For j As Integer = 0 To 3
            Dim Atteso As Double = 0
            For rw As Integer = 0 To 2
                Atteso = Math.Max(Atteso, Math.Max(tf.cuNSX(j, rw), tf.cuNDX(j, rw)))
            Next
            Assert.True(Atteso > 0)
            Assert.Equal(Math.Round(Atteso, 3), P.frmBoltConnectionsOut.DGVSummary.Item("cuNnet", 12 * i + 3 * j).Value)
        Next
    End Sub

    ' Top flange bolted in an aligned trapezoid whose first two rows match (6, 6, 8 bolts): the corner cut through the
    ' outer holes of those rows runs level, so it meets the plate's side at their height, 300 above the corner
    <Fact>
    Public Sub LevelCornerCutOfATrapezoidalPlateMeetsThePlateSide()
        Dim i As Integer = Giunto()
        Dim frm = P.frmBoltConnections
        frm.TabComponent.SelectedIndex = 0
        frm.TxtNbxFilaSup.Text = "6,6,8"
        frm.TxtNbxFilaSup.DataBindings(0).WriteValue()
        frm.CmbTopFlDistrType.SelectedValue = CInt(CConnection.DistributionType.TrapezoidalAligned)
        Assert.True(frm.IsInputValid)
        Dim v As New FormBoltedConnectionsView(P.ConnectTopFl(i), P.ConnectWeb(i), P.ConnectBotFl(i), P.Materials)
        v.Show()
        Dim f As String = Path.Combine(Path.GetTempPath(), "giuntotrapezio.dxf")
        Esegue(v, "EsportaDxf", f)
        v.Close()

        ' Plate outline lines (yellow) along the side x = -(2 * 70 + 2 * 40 + 10 / 2) = -225, 300 long: one each side of the flange axis
        Dim righe() As String = File.ReadAllLines(f)
        Dim Lati As Integer = 0
        For k As Integer = 0 To righe.Length - 18 Step 2
            If righe(k + 1) = "LINE" And righe(k + 17) = "2" Then
                If CDbl(righe(k + 5)) = -225 And CDbl(righe(k + 11)) = -225 And Math.Abs(CDbl(righe(k + 7)) - CDbl(righe(k + 13))) = 300 Then Lati += 1
            End If
        Next
        Assert.Equal(2, Lati)
    End Sub

    <Fact>
    Public Sub NetFractureOfTheRightSideUsesTheRightSection()
        Dim L As CSezioneFase = P.SezioneF3b(2)
        Dim R As New CSezioneFase With {.bsup = 400, .tsup = 50, .AccCarp = L.AccCarp}
        Dim c As New CConnection(New CConnectMaterials With {.GammaM2 = 1.25}, L, R, CConnection.ComponentType.TopFlange) With {.StrArrayNbxFila = "4", .Nfile = 2, .d0 = 22}
        ' 0.9 * (400 - 4*22) * 50 * 470 / 1.25, the fu of the 50 mm flange on the right
        Assert.Equal(0.9 * 312 * 50 * 470 / 1.25, c.NuRdDX(1), 6)
        Assert.Equal(0.9 * 312 * 50 * 470 / 1.25, c.NuRdDXMin, 6)
    End Sub

End Class
