Imports System.Linq
Imports System.Windows.Forms
Imports PontiEC4

' Materials input, begun behind the licence check with BuildShowForms: the materials
' screen and the dialogs it opens, on the program's own default main window.
Public Class MaterialsTests

    ''' <summary>
    ''' Uses the program's default main window, which the dialogs reach. The application path is
    ''' taken from the assembly's location so the steel databases beside it can be found. The stored
    ''' database path is cleared so the test starts without a previously chosen file. The default
    ''' button then sets every material to its default value.
    ''' </summary>
    Private Shared Function Materiali() As FormInpMateriali
        Dim f As FormPrincipale = PontiEC4.My.MyProject.Forms.FormPrincipale
        f.RefAppPath = Path.GetDirectoryName(New Uri(GetType(FormPrincipale).Assembly.CodeBase).LocalPath)
        PontiEC4.My.MySettings.Default.CurrentXMLdb = ""
        f.Show()
        f.BuildShowForms()
        f.frmMateriali.CmdDeafault.PerformClick()
        Return f.frmMateriali
    End Function

    ''' <summary>
    ''' Clears the stored database path again, so a path set by this test does not reach the next
    ''' one.
    ''' </summary>
    Private Shared Sub Chiude()
        Dim f As FormPrincipale = PontiEC4.My.MyProject.Forms.FormPrincipale
        PontiEC4.My.MySettings.Default.CurrentXMLdb = ""
        f.IsClosing = True
        f.Dispose()
    End Sub

    <Fact>
    Public Sub FckAndFyEnteredOnTheScreenReachTheAnalysisObjects()
        Dim m = Materiali()
        Try
            Dim f = CType(m.MdiParent, FormPrincipale)
            f.GetDatiDiInput()
            ' Ecm is read before fck is changed, so the test can later show that the modulus grows
            ' with fck.
            Dim Ecm35 As Double = f.Perm.Ecm
            m.CmbWk.SelectedIndex = 1
            m.Txtfck.Text = "45"
            ' ValidateChildren pushes the typed fck into the bound data, as leaving the box would.
            m.ValidateChildren()
            Dim d As New FormSteelStructural(m.AccCarpInput.SteelTableTopFlange, "TF")
            d.Show()
            ' Only the first thickness row of the top-flange table is changed. A thickness of 20
            ' therefore gets 360, while 50 still falls in an unchanged row and gives 335.
            d.DGVTableFy.Item("fy", 0).Value = 360.0
            d.CmdOK.PerformClick()
            ' GetDatiDiInput is called again to copy the screen data into Perm, Rit and Acciaio.
            ' The assertions read those objects, not the screens.
            f.GetDatiDiInput()

            Assert.Equal(45.0, f.Perm.fck)
            Assert.Equal(45.0, f.Rit.fck)
            Assert.True(f.Perm.Ecm > Ecm35)
            Assert.Equal(360.0, Service.calc_fy(20, f.Acciaio.SteelTableTopFlange))
            Assert.Equal(335.0, Service.calc_fy(50, f.Acciaio.SteelTableTopFlange))
        Finally
            Chiude()
        End Try
    End Sub

    ' The default table is EN 1993-1-1 Table 3.1: S275 has fy 255 and fu 410 for 40 < t <= 80.
    <Fact>
    Public Sub AGradePickedInTheSteelTablesFillsFyAndFuForAThickness()
        Dim m = Materiali()
        Try
            Dim d As New FormDBSteel(m.AccCarpInput.SteelTableTopFlange, m.AccCarpInput.SteelTableWeb, m.AccCarpInput.SteelTableBottomFlange)
            d.Show()
            Assert.Equal("EN1993-1-1 Table 3.1", d.LblStandard.Text)
            ' Row 1 is both made current and selected, and only the web box is ticked. The top
            ' flange therefore keeps its S355 grade.
            d.DGVSteelGrade.CurrentCell = d.DGVSteelGrade.Rows(1).Cells(0)
            d.DGVSteelGrade.Rows(1).Selected = True
            d.ChkIsWeb.Checked = True
            d.CmdAdd.PerformClick()

            Dim Web = m.AccCarpInput.SteelTableWeb
            Assert.Equal("S275", Web.SteelGrade)
            Assert.Equal(255.0, Service.calc_fy(50, Web))
            Assert.Equal(410.0, Service.calc_fu(50, Web))
            Assert.Equal("S355", m.AccCarpInput.SteelTableTopFlange.SteelGrade)
        Finally
            Chiude()
        End Try
    End Sub

    ' The first line after the comments is a grade too.
    <Fact>
    Public Sub TheCsvImportKeepsTheFirstGrade()
        Dim m = Materiali()
        Dim Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Try
            Directory.CreateDirectory(Cartella)
            Dim Csv As String = Path.Combine(Cartella, "grades.csv")
            ' The first line starts with "*" and names the fields. In each grade line a count of
            ' fy bands comes first, then tmin, tmax and fy for each band, then the same for fu.
            ' S275 thus has fy 275 from 0 to 40 and 255 from 40 to 80, and fu 430 from 0 to 80. A
            ' thickness of 50 gives fy 255 and fu 430.
            File.WriteAllLines(Csv, {"* grade;n;tmin;tmax;fy;n;tmin;tmax;fu",
                                     "S275;2;0;40;275;40;80;255;1;0;80;430",
                                     "S355;1;0;80;355;1;0;80;510"})
            Dim d As New FormDBSteel(m.AccCarpInput.SteelTableTopFlange, m.AccCarpInput.SteelTableWeb, m.AccCarpInput.SteelTableBottomFlange)
            d.Show()
            d.ImportaCSV(Csv)

            ' S275 is listed, so the line right after the comment line is read as a grade rather
            ' than skipped.
            Assert.Equal({"S275", "S355"}, d.DGVSteelGrade.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
            d.DGVSteelGrade.CurrentCell = d.DGVSteelGrade.Rows(0).Cells(0)
            d.DGVSteelGrade.Rows(0).Selected = True
            d.ChkIsBF.Checked = True
            d.CmdAdd.PerformClick()
            Assert.Equal(255.0, Service.calc_fy(50, m.AccCarpInput.SteelTableBottomFlange))
            Assert.Equal(430.0, Service.calc_fu(50, m.AccCarpInput.SteelTableBottomFlange))
        Finally
            Chiude()
            Directory.Delete(Cartella, True)
        End Try
    End Sub

    ' Runs a user's action, answering each message with its first button (Yes, OK) and each file dialog with the file Nome.
    Friend Shared Sub Risponde(ByVal Azione As Action, ByVal Nome As String)
        ' The timer fires on the UI thread while the modal dialog runs its own message loop. Every
        ' 100 ms it answers each modal form with its AcceptButton. A form whose type is declared
        ' inside CommonDialog first gets Nome typed into its editable combo box. Dispose in
        ' Finally stops the timer even when the action throws.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   If m.GetType().DeclaringType Is GetType(CommonDialog) Then m.Controls.OfType(Of ComboBox).First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = Nome
                                   m.AcceptButton.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Azione()
        Finally
            t.Dispose()
        End Try
    End Sub

    ' Editing on and a fy changed, then another database opened, the database saved as another file, a
    ' new one begun, or the database closed and another opened, each time answering Yes to the save
    ' prompt: the edits go to the file they were made on (or saved as), and no file is left emptied.
    <Fact>
    Public Sub YesToTheSavePromptKeepsTheEditsOfTheFileLeft()
        Dim m = Materiali()
        Dim Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Try
            Directory.CreateDirectory(Cartella)
            Dim A As String = Path.Combine(Cartella, "a.xml"), B As String = Path.Combine(Cartella, "b.xml")
            Dim C As String = Path.Combine(Cartella, "c.xml"), D As String = Path.Combine(Cartella, "d.xml")
            ' The databases are copied from the DBSteel folder into a temporary folder, so the
            ' edits never touch the files beside the program.
            File.Copy(Path.Combine(PontiEC4.My.MyProject.Forms.FormPrincipale.RefAppPath, "DBSteel", "EN1993-1-1 Table 3.1.xml"), A)
            File.Copy(Path.Combine(PontiEC4.My.MyProject.Forms.FormPrincipale.RefAppPath, "DBSteel", "10025-2 Table 6.xml"), B)
            ' The stored path makes the dialog open on copy A.
            PontiEC4.My.MySettings.Default.CurrentXMLdb = A
            Dim dlg As New FormDBSteel(m.AccCarpInput.SteelTableTopFlange, m.AccCarpInput.SteelTableWeb, m.AccCarpInput.SteelTableBottomFlange)
            dlg.Show()

            dlg.ChkIsEditable.Checked = True
            dlg.DGVSteelfy.Item("FyColumn", 0).Value = 236
            ' Opening B with Yes at the save prompt writes the 236 into A before B is loaded.
            Risponde(AddressOf dlg.OpenToolStripMenuItem.PerformClick, B)
            Assert.Equal("b", dlg.LblStandard.Text)
            Assert.Contains("<fy>236</fy>", File.ReadAllText(A))

            ' Saved as another file, the edits go to that file only
            dlg.ChkIsEditable.Checked = True
            ' The second grade is made current before its fy is edited.
            dlg.DGVSteelGrade.CurrentCell = dlg.DGVSteelGrade.Rows(1).Cells(0)
            dlg.DGVSteelfy.Item("FyColumn", 0).Value = 236
            Risponde(AddressOf dlg.SaveAsToolStripMenuItem.PerformClick, C)
            Assert.Equal("c", dlg.LblStandard.Text)
            ' After Save As, B still holds its own data without the 236, and only C has it.
            Assert.Contains("S355JR", File.ReadAllText(B))
            Assert.DoesNotContain("<fy>236</fy>", File.ReadAllText(B))
            Assert.Contains("<fy>236</fy>", File.ReadAllText(C))

            dlg.ChkIsEditable.Checked = True
            dlg.DGVSteelGrade.CurrentCell = dlg.DGVSteelGrade.Rows(1).Cells(0)
            dlg.DGVSteelfy.Item("FyColumn", 0).Value = 237
            ' Starting a new database saves the pending 237 into C.
            Risponde(AddressOf dlg.NewToolStripMenuItem.PerformClick, D)
            Assert.Equal("d", dlg.LblStandard.Text)
            Assert.Contains("<fy>237</fy>", File.ReadAllText(C))

            ' Closed, then another database opened
            Risponde(AddressOf dlg.OpenToolStripMenuItem.PerformClick, C)
            dlg.ChkIsEditable.Checked = True
            ' No file dialog is expected on close, so an empty name is passed.
            Risponde(AddressOf dlg.CloseToolStripMenuItem.PerformClick, "")
            Risponde(AddressOf dlg.OpenToolStripMenuItem.PerformClick, B)
            ' C still holds the 237 after being closed and left, so closing it did not write it
            ' back empty.
            Assert.Contains("<fy>237</fy>", File.ReadAllText(C))
        Finally
            Chiude()
            Directory.Delete(Cartella, True)
        End Try
    End Sub

    ' Category 1 (2 million lorries) and long distance traffic (EN 1994-2 Tables 9.6 and 9.7).
    <Fact>
    Public Sub Lambda2IsComputedFromTheTraffic()
        Dim m = Materiali()
        Try
            Dim d As New FormLambda2(m.AccPioliInput)
            d.Show()
            d.OptNobs1.PerformClick()
            d.OptLongDistance.PerformClick()

            ' Category 1 sets Nobs to 2000000. With long-distance traffic, the test expects
            ' Qmlv/1000 to round to 457.4, LambdaV2 to 1.133 and Lambda2 to 1.224.
            Assert.Equal(2000000, m.AccPioliInput.Nobs)
            Assert.Equal(457.4, Math.Round(m.AccPioliInput.Qmlv / 1000, 1))
            Assert.Equal(1.133, Math.Round(m.AccPioliInput.LambdaV2, 3))
            Assert.Equal(1.224, Math.Round(m.AccCarpInput.Lambda2, 3))
        Finally
            Chiude()
        End Try
    End Sub

    <Fact>
    Public Sub Lambda2RefusesAnEmptyOrNonNumericShareAndASumOtherThan100()
        Dim m = Materiali()
        Try
            Dim d As New FormLambda2(m.AccPioliInput)
            d.Show()
            d.OptUser.PerformClick()
            ' An empty share and a non-numeric share are each enough to fail the check.
            d.TxtPercQ1.Text = "20" : d.TxtPercQ2.Text = "" : d.TxtPercQ3.Text = "x" : d.TxtPercQ4.Text = "20" : d.TxtPercQ5.Text = "20"
            Assert.False(d.CheckData())
            ' The shares now sum to 20+30+30+20+20 = 120, so the check fails.
            d.TxtPercQ2.Text = "30" : d.TxtPercQ3.Text = "30"
            Assert.False(d.CheckData())
            ' Five shares of 20 sum to 100, which passes.
            d.TxtPercQ2.Text = "20" : d.TxtPercQ3.Text = "20"
            Assert.True(d.CheckData())
        Finally
            Chiude()
        End Try
    End Sub

    ' A life typed and left with the exit button changes nothing; with OK it is kept.
    <Fact>
    Public Sub Lambda3IsComputedFromTheDesignLife()
        Dim m = Materiali()
        Try
            Dim Lambda3 As Double = m.AccCarpInput.Lambda3, LambdaV3 As Double = m.AccPioliInput.LambdaV3
            Dim d As New FormLambda3("en")
            d.InitializeComponent(m.AccPioliInput, m.AccCarpInput)
            d.Show()
            d.TxtTLd.Text = "50"
            d.CmdExit.PerformClick()
            ' Exit leaves the life at 100 and both factors as they were, although 50 was typed.
            Assert.Equal(100.0, m.AccPioliInput.tLd)
            Assert.Equal(Lambda3, m.AccCarpInput.Lambda3)
            Assert.Equal(LambdaV3, m.AccPioliInput.LambdaV3)

            d = New FormLambda3("en")
            d.InitializeComponent(m.AccPioliInput, m.AccCarpInput)
            d.Show()
            d.TxtTLd.Text = "50"
            ' "abc" is not a number, so the last valid life, 50, is the one OK keeps.
            d.TxtTLd.Text = "abc"
            d.CmdOk.PerformClick()

            Assert.Equal(50.0, m.AccPioliInput.tLd)
            ' For a life of 50, the test expects Lambda3 to round to 0.871 and LambdaV3 to 0.917.
            Assert.Equal(0.871, Math.Round(m.AccCarpInput.Lambda3, 3))
            Assert.Equal(0.917, Math.Round(m.AccPioliInput.LambdaV3, 3))
        Finally
            Chiude()
        End Try
    End Sub

    <Fact>
    Public Sub GammaMfFollowsTheAssessmentMethod()
        Dim m = Materiali()
        Try
            Dim d As New FormGammaMf("en")
            ' The key selects the steel-structure factor. The high-damage option gives gammaMf
            ' 1.15 with IdGammaMf 2.
            d.InitializeComponent("GammaMfCarpenteria")
            d.Show()
            d.OptDamageHigh.Checked = True
            d.CmdOk.PerformClick()

            Assert.Equal(1.15, m.AccCarpInput.gammaMf)
            Assert.Equal(2, m.AccCarpInput.IdGammaMf)
        Finally
            Chiude()
        End Try
    End Sub

    ' Nobs typed and OK pressed without the calculate button: the typed value is the one kept.
    <Fact>
    Public Sub Lambda2KeepsTheNobsTypedWhenOkIsPressed()
        Dim m = Materiali()
        Try
            Dim d As New FormLambda2(m.AccPioliInput)
            d.Show()
            d.OptNobs1.PerformClick()
            d.OptLongDistance.PerformClick()
            d.OptNobsUser.PerformClick()
            d.TxtNObs.Text = "1000000"
            d.CmdOk.PerformClick()

            Assert.Equal(1000000, m.AccPioliInput.Nobs)
            ' Lambda2 scales with (Nobs/2000000)^0.2. Typing 1000000 gives 1.224 × 0.5^0.2 ≈ 1.224
            ' × 0.8706 ≈ 1.066, checked to two decimals.
            Assert.Equal(1.224 * 0.5 ^ 0.2, m.AccCarpInput.Lambda2, 2)
        Finally
            Chiude()
        End Try
    End Sub

    ' A life too long for the program or under half a year keeps the factors of the last valid one.
    <Fact>
    Public Sub Lambda3KeepsTheLastLifeForANumberTooLongOrTooSmall()
        Dim m = Materiali()
        Try
            Dim d As New FormLambda3("en")
            d.InitializeComponent(m.AccPioliInput, m.AccCarpInput)
            d.Show()
            d.TxtTLd.Text = "50"
            ' Both this value and 0.4 are refused, so the factors computed for 50 stay in place.
            d.TxtTLd.Text = "99999999999"
            d.TxtTLd.Text = "0.4"
            d.CmdOk.PerformClick()

            Assert.Equal(50.0, m.AccPioliInput.tLd)
            Assert.Equal(0.871, Math.Round(m.AccCarpInput.Lambda3, 3))
        Finally
            Chiude()
        End Try
    End Sub

End Class
