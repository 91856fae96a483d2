Imports PontiEC4

' File jobs of FormPrincipale, begun behind the licence check: BuildShowForms, ScriveFileInputDati,
' LeggeFileInput, ChiudiProgetto and the recent-file list.
Public Class FileInputTests

    ''' <summary>
    ''' Each call builds a separate main window with New instead of the program's default instance,
    ''' so every test here starts from an empty project. The window is shown before BuildShowForms
    ''' creates the input screens.
    ''' </summary>
    Private Shared Function ApreProgetto() As FormPrincipale
        Dim f As New FormPrincipale
        f.Show()
        f.BuildShowForms()
        Return f
    End Function

    ''' <summary>
    ''' IsClosing is raised before Dispose, the same way the tests raise it before ChiudiProgetto.
    ''' </summary>
    Private Shared Sub Chiude(ByVal f As FormPrincipale)
        f.IsClosing = True
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The index k starts at the current number of report options, so the new sections are numbered
    ''' after those already there. For example, C1 with "S1 S2" on an empty project registers C1_S1
    ''' at 0 and C1_S2 at 1. C2 with "S1" then registers C2_S1 at 2.
    ''' </summary>
    Private Shared Sub AggiungeConcio(ByVal f As FormPrincipale, ByVal c As CSezioneFase)
        Dim k As Integer = f.frmReport.OpzioniReport.Count
        f.frmGeometria.ConcioInput.Add(c)
        For Each s In Split(c.StringaElencoSezioni, " ")
            f.AddClassiInpSoll(c.Nome & "_" & s, k)
            k += 1
        Next
    End Sub

    ''' <summary>
    ''' Sets bolt material data on the shared Materials, including one thickness band from 0 to 40
    ''' with fy 355. It then adds one staggered connection between C1_S2 and C2_S1 to each of the
    ''' three flange and web lists. Nfile and tc grow with the index (2, 3, 4 and 20, 21, 22), so
    ''' the three connections differ in the written file.
    ''' </summary>
    Private Shared Sub AggiungeCollegamento(ByVal f As FormPrincipale)
        With f.Materials
            .Classe = "10.9" : .ks = 1 : .mu = 0.3 : .GammaM2 = 1.25 : .IdCategory = 2 : .IsNetPlate = False : .IsGrossPlate = True
            .SteelTablePlates.SteelGrade = "S355" : .SteelTablePlates.tmin_fy.Add(0) : .SteelTablePlates.tmax_fy.Add(40) : .SteelTablePlates.fy.Add(355)
        End With
        Dim parti = {CConnection.ComponentType.TopFlange, CConnection.ComponentType.Web, CConnection.ComponentType.BottomFlange}
        Dim liste = {f.ConnectTopFl, f.ConnectWeb, f.ConnectBotFl}
        For i = 0 To 2
            Dim c As New CConnection(f.Materials, "C1_S2", "C2_S1", parti(i), CConnection.DistributionType.RectangularStaggered_1)
            c.StrArrayNbxFila = "5,4" : c.Nfile = 2 + i : c.d = 22 : c.d0 = 24 : c.e1I = 50 : c.e1II = 60 : c.p1 = 80.5
            c.e2I = 45 : c.e2II = 55 : c.p2 = 90 : c.w = 120 : c.timbSX = 2 : c.timbDX = 3 : c.tc = 20 + i
            liste(i).Add(c)
        Next
        ' The report option is tied to the bottom-flange connection by reading back its Nome.
        f.frmReport.ReportConnectOptions.Add(New CReportConnectOptions(f.ConnectBotFl(0).Nome) With {.IsMmax = True, .IsVmin = True})
    End Sub

    <Fact>
    Public Sub ProjectWrittenReadAndWrittenAgainGivesTheSameFile()
        Dim f = ApreProgetto()
        Dim file1 = Path.GetTempFileName(), file2 = Path.GetTempFileName()
        Try
            f.frmMateriali.CmdDeafault.PerformClick()
            f.frmMateriali.ClsPermInput.tipoInerti = "Quarzite"
            f.frmMateriali.AccPioliInput.PercQ(2) = 12.5
            ' Values that differ from the defaults, so a field that is dropped on reading shows up
            ' as a difference between the two files.
            f.NumMaxIt = 5 : f.ErroreIt = 3

            Dim c1 As New CSezioneFase With {.Nome = "C1", .StringaElencoSezioni = "S1 S2", .StringaElencoAscisse = "0 12.5",
                .StringaElencohmet = "1800", .StringaElencobcls = "2500 2400", .binf = 600, .tinf = 40, .bsup = 500, .tsup = 30,
                .twr = 16, .a = 4000, .IsVertStiffToCheck = True, .VertStiff_b1 = 200, .NPioliMetro = 12, .dPioli = 19, .LambdaS1 = 1.2}
            c1.TopFlangeSX.IsVshaped = True : c1.TopFlangeSX.Nstiff = 2 : c1.TopFlangeSX.StringaBetaSLE = "1 0.95"
            Dim c2 As New CSezioneFase With {.Nome = "C2", .StringaElencoSezioni = "S1", .binf = 800, .tinf = 60, .IsRigidEndPost = True}
            c2.BottomFlangeDX.IsIncludeAreaStiff = True
            AggiungeConcio(f, c1)
            AggiungeConcio(f, c2)
            ' Load-effect rows follow the numbering of AggiungeConcio: 0 is C1_S1, 1 is C1_S2 and
            ' 2 is C2_S1.
            f.frmSollec.SLUf_InpSollF2b_Mmax(1).M = 1234.5 : f.frmSollec.SLUf_InpSollF2b_Mmax(1).GammaPsiRit = 1.2
            f.frmSollec.SLSc_InpSollF3a_Vmin(0).GammaPsiTerm = 0.6
            f.frmSollec.SLF_InpSollF3b_Vmin_Vmin(2).V = -55.25
            f.frmReport.OpzioniReport(2).IsDominio = True
            AggiungeCollegamento(f)
            f.SezCarattBeff.Add(New CBeff(10, CBeff.TipoPosizione.Corrente, 300, 1200, 1100, "30 40 30") With {.beff = 2450})
            f.SectionHeights.Add(New CHeight With {.X = 35, .h = 1900})

            f.ScriveFileInputDati(file1)
            ' Write, close, rebuild the screens, read and write again. The two files then match
            ' only if every field written is also read back into the same place.
            f.IsClosing = True
            f.ChiudiProgetto()
            f.IsClosing = False
            f.BuildShowForms()
            f.LeggeFileInput(file1)
            f.ScriveFileInputDati(file2)

            ' The files are compared as whole text, so any change in order or number format also
            ' fails the test.
            Assert.Equal(File.ReadAllText(file1), File.ReadAllText(file2))
            Assert.Equal(2, f.frmGeometria.TrvSezioni.Nodes.Count)
            ' After reading, the tree holds segments C1 and C2, and the second section under C1 is
            ' S2.
            Assert.Equal("S2", f.frmGeometria.TrvSezioni.Nodes(0).Nodes(1).Text)
            Assert.Equal("C2_S1", f.frmSollec.SLF_InpSollF3b_Vmin_Vmin(2).NomeSezione)
            Assert.Equal(1234.5, f.frmSollec.SLUf_InpSollF2b_Mmax(1).M)
        Finally
            Chiude(f)
            File.Delete(file1) : File.Delete(file2)
        End Try
    End Sub

    <Fact>
    Public Sub EmptyProjectRoundTripsWithoutSegmentsWidthsConnectionsAndHeights()
        Dim f = ApreProgetto()
        Dim file1 = Path.GetTempFileName(), file2 = Path.GetTempFileName()
        Try
            f.ScriveFileInputDati(file1)
            f.IsClosing = True
            f.ChiudiProgetto()
            f.BuildShowForms()
            f.LeggeFileInput(file1)
            f.ScriveFileInputDati(file2)
            Assert.Equal(File.ReadAllText(file1), File.ReadAllText(file2))
            ' A sum of zero means each of the four lists stayed empty after the round trip.
            Assert.Equal(0, f.SezCarattBeff.Count + f.SectionHeights.Count + f.ConnectTopFl.Count + f.frmGeometria.ConcioInput.Count)
        Finally
            Chiude(f)
            File.Delete(file1) : File.Delete(file2)
        End Try
    End Sub

    <Fact>
    Public Sub CloseLeavesTheProgramReadyForANewProject()
        Dim f = ApreProgetto()
        Try
            AggiungeConcio(f, New CSezioneFase With {.Nome = "C1", .StringaElencoSezioni = "S1 S2"})
            AggiungeCollegamento(f)
            f.SectionHeights.Add(New CHeight)
            f.IsClosing = True
            f.ChiudiProgetto()
            ' After closing, no child screen stays open, the load-effect and connection lists are
            ' emptied, and the menu allows only New and Open.
            Assert.Empty(f.MdiChildren)
            Assert.Empty(f.frmSollec.SLUf_InpSollF1_Mmax)
            Assert.Empty(f.ConnectWeb)
            Assert.Empty(f.SectionHeights)
            Assert.True(f.NewToolStripMenuItem.Enabled AndAlso f.OpenToolStripMenuItem.Enabled)
            Assert.False(f.SaveToolStripMenuItem.Enabled OrElse f.CloseToolStripMenuItem.Enabled OrElse f.BoltConnecToolStripMenuItem.Enabled)
        Finally
            Chiude(f)
        End Try
    End Sub

    <Fact>
    Public Sub RecentFileItemsKeepTheFourLatestAndOpenTheirFile()
        Dim f = ApreProgetto()
        Dim file1 = Path.GetTempFileName()
        Try
            AggiungeConcio(f, New CSezioneFase With {.Nome = "C1", .StringaElencoSezioni = "S1"})
            f.ScriveFileInputDati(file1)
            f.IsClosing = True
            f.ChiudiProgetto()
            ' The list is cleared so that only the six names below decide its content.
            f.MRUFileList.Clear()
            For Each nome In {"a.csv", file1, "c.csv", "d.csv", "e.csv", "c.csv"}
                f.UpdateMRUFileList(nome)
            Next
            ' Newest first and at most four entries. "a.csv" drops out as the oldest when "e.csv"
            ' arrives. The second "c.csv" moves to the front instead of being listed twice, which
            ' leaves c, e, d, file1.
            Assert.Equal({"c.csv", "e.csv", "d.csv", file1}, f.MRUFileList.ToArray())
            Assert.True(f.MRUsedFile3ToolStripMenuItem.Enabled)

            ' The fourth item holds file1, and opening it loads segment C1 back. The opened file
            ' then becomes item 0, which is disabled.
            f.ApreProgetto(f.MRUsedFile3ToolStripMenuItem.Text)
            Assert.Equal("C1", f.frmGeometria.ConcioInput(0).Nome)
            Assert.Equal(file1, f.MRUsedFile0ToolStripMenuItem.Text)
            Assert.False(f.MRUsedFile0ToolStripMenuItem.Enabled)
        Finally
            Chiude(f)
            File.Delete(file1)
        End Try
    End Sub

End Class
