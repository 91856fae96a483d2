Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports PontiEC4
Imports Excel = Microsoft.Office.Interop.Excel

' The exports to the FEA modeller and SAP2000, the shrinkage/thermal loads, and the load-effects workbook
' (template job and import), begun behind the licence check through each window's own button, on the
' two segments of AnalysisTests.Progetto: C1 with slab widths 2000, 2200, 2100, C2 with hmet 1200 (or those given).
Public Class ExportTests

    Private Shared Function Progetto(Optional ByVal hmetC2 As String = "1200") As FormPrincipale
        Dim f = AnalysisTests.Progetto()
        f.RefAppPath = Path.GetDirectoryName(New Uri(GetType(FormPrincipale).Assembly.CodeBase).LocalPath)
        f.frmMateriali.AccPioliInput.fu = 450
        f.frmGeometria.ConcioInput(0).StringaElencobcls = "2000 2200 2100"
        f.frmGeometria.ConcioInput(1).StringaElencohmet = hmetC2
        f.GetDatiDiInput()
        Return f
    End Function

    Private Shared Sub Chiude(ByVal f As FormPrincipale)
        f.IsClosing = True
        f.Dispose()
    End Sub

    ' Runs a window's method (by default a button's Click) and closes each message the program shows meanwhile; returns how many.
    Private Shared Function Preme(ByVal frm As Form, ByVal Metodo As String, ParamArray Argomenti() As Object) As Integer
        Dim Messaggi As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                   Messaggi += 1
                                   m.Close()
                               Next
                           End Sub
        t.Start()
        Try
            If Argomenti.Length = 0 Then Argomenti = {Nothing, EventArgs.Empty}
            frm.GetType().GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(frm, Argomenti)
        Finally
            t.Dispose()
        End Try
        Return Messaggi
    End Function

    Private Shared Function Esportazione(ByVal f As FormPrincipale, ByVal SolFEM As String, ByVal NomeFile As String) As FormEsportaSezioniLorvilor
        Dim frm As New FormEsportaSezioniLorvilor(SolFEM) With {.MdiParent = f}
        frm.Show()
        For Each c In {frm.ChkFase1, frm.ChkFase2a, frm.ChkFase2b, frm.ChkFase2c, frm.ChkFase3, frm.ChkFaseCracked, frm.ChkIsExportMaterial}
            c.Checked = False
        Next
        frm.OptIsComposite.Checked = True
        frm.OptIsExportAllSections.Checked = True
        frm.OptIsWslabConstMax.Checked = True
        frm.OptIsEcc0.Checked = True
        frm.LblNomeFile.Text = NomeFile
        Return frm
    End Function

    Private Shared Function NuovoFile(ByVal Estensione As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & Estensione)
    End Function

    <Fact>
    Public Sub ModellerScriptCarriesEachSectionsPlatesForTheChosenPhases()
        Dim f = Progetto()
        Dim NomeFile = NuovoFile(".vbs")
        Try
            Dim frm = Esportazione(f, "LORVILOR", NomeFile)
            frm.ChkFase1.Checked = True
            frm.ChkFase3.Checked = True
            frm.ChkIsExportMaterial.Checked = True
            Preme(frm, "CmdOK_Click")

            Dim Righe = File.ReadAllLines(NomeFile)
            ' long-term concrete as the analysis takes it, Es / nEtt0 (ratio 15 given directly)
            Assert.Contains("set attr = database.createIsotropicMaterial(""Concrete_long_term_Phase2b"", " & Funzioni.ValW(f.Acciaio.E / 15 * 1000000) & ", 0.2, 2500)", Righe)
            Assert.Equal(12, Righe.Count(Function(r) r.Contains("createGeometricLine")))
            For Each s In f.SezioneF3b
                For Each Fase In {PontiEC4.My.Resources.FormEsportaSezioniLorvilor_Msg5, PontiEC4.My.Resources.FormEsportaSezioniLorvilor_Msg9}
                    Assert.Contains("set attr= database.createGeometricLine(""" & s.Nome & "_" & Fase & """)", Righe)
                Next
                ' its properties, its slab and its top flange, in metres from the centroid
                Assert.Contains(Righe, Function(r) r.StartsWith("call attr.setBeam(" & Funzioni.ValW(s.Area * 0.001 ^ 2) & ","))
                Assert.Contains(Righe, Function(r) r.EndsWith("," & Funzioni.ValW(s.bcls / 2 * 0.001) & ",2,2)"))
                Assert.Contains(Righe, Function(r) r.StartsWith("call attr.addSectionQuad(" & Funzioni.ValW((s.hmet - s.tsup - s.zG) * 0.001) & ",-0.2,"))
            Next
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    <Fact>
    Public Sub GirderExportWithOneSectionPerSegmentTakesTheWidestSlab()
        Dim f = Progetto()
        Dim NomeFile = NuovoFile(".vbs")
        Try
            Dim frm = Esportazione(f, "LORVILOR", NomeFile)
            frm.OptIsGirder.Checked = True
            frm.OptIsExportOneSections.Checked = True
            frm.ChkFaseCracked.Checked = True
            Preme(frm, "CmdOK_Click")

            Dim Righe = File.ReadAllLines(NomeFile)
            Assert.Equal({"C1", "C2"}, Righe.Where(Function(r) r.Contains("createParametricSection")).Select(Function(r) r.Split(""""c)(1)))
            Assert.Equal({"C1", "C1_cracked", "C2", "C2_cracked"}, Righe.Where(Function(r) r.Contains("createGeometricLine")).Select(Function(r) r.Split(""""c)(1)))
            Assert.Equal({"values(2) =1*kul", "values(2) =1.2*kul"}, Righe.Where(Function(r) r.StartsWith("values(2)")))
            Assert.StartsWith("Call attr.addBridgeDeckSlabB(2.2*kul,0.2*kul,", Righe.First(Function(r) r.Contains("addBridgeDeckSlabB")))
            ' zero eccentricity chosen
            Assert.Contains("Call attr.setValue(""ez0"",0*kul, 0)", Righe)
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    ' A haunch 50 high and 300 wide at the top on the 400 top flange, exported section by section
    ' and as tapered segments: the right-hand corners are +150 on top and +200 below
    <Fact>
    Public Sub HaunchKeepsItsCornersInOrder()
        Dim f = Progetto()
        Dim NomeFile = NuovoFile(".vbs")
        Try
            For Each c In f.frmGeometria.ConcioInput
                c.IsCalcCoppella = True : c.hcop = 50 : c.b1 = 300
            Next
            f.GetDatiDiInput()
            For Each Rastremata In {False, True}
                File.Delete(NomeFile)
                Dim frm = Esportazione(f, "LORVILOR", NomeFile)
                frm.OptIsAsTapered.Checked = Rastremata
                frm.ChkFase3.Checked = True
                Preme(frm, "CmdOK_Click")
                Dim q = File.ReadAllLines(NomeFile).First(Function(r) r.StartsWith("call attr.addSectionQuad(") AndAlso r.Split(","c)(3) = Funzioni.ValW(-300 / 2 * 0.001)).Split(","c)
                Assert.Equal({Funzioni.ValW(300 / 2 * 0.001), Funzioni.ValW(400 / 2 * 0.001)}, {q(5), q(7)})
            Next
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    <Fact>
    Public Sub ModellerExportWithNoPhaseGetsTheMessageAndWritesNothing()
        Dim f = Progetto()
        Dim NomeFile = NuovoFile(".vbs")
        Try
            Assert.Equal(1, Preme(Esportazione(f, "LORVILOR", NomeFile), "CmdOK_Click"))
            Assert.False(File.Exists(NomeFile))
        Finally
            Chiude(f)
        End Try
    End Sub

    <Fact>
    Public Sub ThermalExportWritesOneLoadPerSegmentOrPerSectionWhereTheDepthVaries()
        Dim f = Progetto("1400 1500 1500")
        Dim NomeFile = NuovoFile(".vbs")
        Try
            ' the loads of sections exported one by one are those of the analysis
            f.EseguiAnalisi()
            Dim frm As New FormEsportaRitiroLorvilor(f.Lingua) With {.MdiParent = f}
            frm.Show()
            frm.OptTermica.Checked = True
            frm.LblNomeFile.Text = NomeFile
            Preme(frm, "CmdOK_Click")

            Dim Carichi = File.ReadAllLines(NomeFile).Where(Function(r) r.Contains("createLoadingTemperature")).ToList()
            ' C2 goes from 1400 to 1500 deep: a load for each of its sections
            Assert.Equal({"_C1", "_C2_S1", "_C2_S2", "_C2_S3"}.Select(Function(n) PontiEC4.My.Resources.TempVariationLabel & n), Carichi.Select(Function(r) r.Split(""""c)(1)))
            ' C2_S1 (slab 2000 wide): the uniform temperature is DeltaT times the slab's share of the transformed area
            Dim s = f.SezioneF3a(3)
            Dim Valori = Carichi(1).Substring(Carichi(1).IndexOf("""element"",") + 10).Split(","c)
            Assert.Equal(f.Perm.DeltaT * s.bcls * s.tcls / s.nE / s.Area, Double.Parse(Valori(0)), 9)
            Assert.NotEqual(0, Double.Parse(Valori(3)))
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    ' Under a culture with a decimal comma the loads keep their eight numbers
    <Fact>
    Public Sub ThermalExportWritesDecimalPointsUnderACommaCulture()
        Dim f = Progetto("1400 1500 1500")
        Dim NomeFile = NuovoFile(".vbs")
        Dim Cultura = Threading.Thread.CurrentThread.CurrentCulture
        Try
            f.EseguiAnalisi()
            Dim frm As New FormEsportaRitiroLorvilor(f.Lingua) With {.MdiParent = f}
            frm.Show()
            frm.OptTermica.Checked = True
            frm.LblNomeFile.Text = NomeFile
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
            Preme(frm, "CmdOK_Click")
            Threading.Thread.CurrentThread.CurrentCulture = Cultura

            Dim Carichi = File.ReadAllLines(NomeFile).Where(Function(r) r.Contains("createLoadingTemperature")).ToList()
            Assert.Equal(4, Carichi.Count)
            For Each r In Carichi
                Assert.Equal(8, r.Substring(r.IndexOf("""element"",") + 10).Split(","c).Length)
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    ' An existing file is kept when the overwrite question is cancelled
    <Fact>
    Public Sub CancelledOverwriteKeepsTheFile()
        Dim f = Progetto()
        Dim NomeFile = NuovoFile(".vbs")
        Try
            File.WriteAllText(NomeFile, "x")
            Dim frm As New FormEsportaRitiroLorvilor(f.Lingua) With {.MdiParent = f}
            frm.Show()
            frm.LblNomeFile.Text = NomeFile
            Assert.Equal(1, Preme(frm, "CmdOK_Click"))
            Dim Sezioni = Esportazione(f, "LORVILOR", NomeFile)
            Sezioni.ChkFase1.Checked = True
            Assert.Equal(1, Preme(Sezioni, "CmdOK_Click"))
            Assert.Equal("x", File.ReadAllText(NomeFile))
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    <Fact>
    Public Sub Sap2000ExportWritesOneRowPerSegmentAndPhaseOrPerSectionWhereTheDepthVaries()
        Dim f = Progetto("1400 1500 1500")
        Dim NomeFile = NuovoFile(".xls")
        Try
            Dim frm = Esportazione(f, "SAP2000", NomeFile)
            frm.ChkFase1.Checked = True
            frm.ChkFase2a.Checked = True
            Preme(frm, "CmdOK_Click")

            Dim Foglio = New Excel.Application().Workbooks.Open(NomeFile).Sheets(1)
            ' C2 goes from 1400 to 1500 deep: a row for each of its sections
            Assert.Equal({"C1__F1", "C1__F2a", "C2_S1__F1", "C2_S1__F2a", "C2_S2__F1", "C2_S2__F2a", "C2_S3__F1", "C2_S3__F2a"}, Enumerable.Range(4, 8).Select(Function(r) CStr(Foglio.Cells(r, 1).Value)))
            Assert.Null(Foglio.Cells(12, 1).Value)
            Assert.Equal({1400.0, 1500.0}, {f.SezioneF1(3).hmet, f.SezioneF1(4).hmet})
            Assert.Equal(f.SezioneF1(3).Area, Foglio.Cells(6, 15).Value)
            Assert.Equal(f.SezioneF1(4).Area, Foglio.Cells(8, 15).Value)
            ' C1 takes its widest slab, 2200, that of its second section
            Assert.Equal(f.SezioneF2a(1).Area, Foglio.Cells(5, 15).Value)
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

    <Fact>
    Public Sub TemplateFilledWithNumbersImportsIntoNVMAndT()
        Dim f = Progetto()
        Dim NomeFile = NuovoFile(".xls")
        Try
            ' right after the geometry is entered no analysis has filled the section lists yet
            f.SezioneF1.Clear()
            f.FileTipoImportSollTSMnuItem.PerformClick()
            Dim frm = f.MdiChildren.OfType(Of FormCreaFileTipoInpSoll)().Single()
            frm.LblNomeFile.Text = NomeFile
            Preme(frm, "CmdOK_Click")

            ' each row of the four sheets (6 phases x 4 effects x 6 sections) gets its number n in N, n + 0.25
            ' in My, n + 0.5 in Vz, n + 0.75 in T, and a factor 1.5 in column 12
            Dim wb = New Excel.Application().Workbooks.Open(NomeFile)
            Dim n As Integer = 0
            For Each Foglio As Excel.Worksheet In wb.Sheets
                If Foglio.Name = "Info_model" Then Continue For
                Assert.Equal({"C1_S1", "C1_S2", "C1_S3", "C2_S1", "C2_S2", "C2_S3"}, Enumerable.Range(3, 6).Select(Function(r) CStr(Foglio.Cells(r, 1).Value)))
                For r As Integer = 3 To 2 + 144
                    n += 1
                    For c As Integer = 8 To 12
                        Foglio.Cells(r, c).Value = If(c = 12, 1.5, n + (c - 8) / 4)
                    Next
                Next
            Next
            Assert.Equal(4 * 144, n)
            wb.Save()

            Preme(f.frmSollec, "GetSollecitazioniExcel", NomeFile)

            ' C1_S2, Mmax, phase 2b on the second sheet: row 3 + 2 phases x 24 + 1, number 144 + 50
            Dim Num As Double = 194
            With f.frmSollec.SLSc_InpSollF2b_Mmax(1)
                Assert.Equal({Num, Num + 0.5, Num + 0.25, Num + 0.75, 1.5}, {.N, .V, .M, .T, .GammaPsiRit})
            End With
            Assert.Equal(1.0, f.frmSollec.SLUf_InpSollF1_Mmax(0).N)
            ' phase 1 rows read after the 2b and 3a rows of the first sheet get no factor
            Assert.Equal(0, f.frmSollec.SLSc_InpSollF1_Mmax(0).GammaPsiRit)
        Finally
            Chiude(f)
            File.Delete(NomeFile)
        End Try
    End Sub

End Class
