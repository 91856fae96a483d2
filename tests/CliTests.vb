Imports PontiEC4

' The command-line run (PontiEC4_Cli_Engine), the regression run over a folder and the Options item.
' The runs begin behind the licence check: the two halves that the licence branch calls, with the
' analysis in between as the output window runs it once Main's licence check has passed.
Public Class CliTests

    ''' <summary>
    ''' Runs the two halves of the command-line engine with the analysis between them: read the
    ''' input file, load it into the input data, analyse, mark the project as analysed, then write
    ''' the output; it always returns True so it can serve as the run delegate of RegressionTests.
    ''' </summary>
    Private Shared Function Esegue(ByVal f As FormPrincipale, ByVal Input As String, ByVal Output As String) As Boolean
        f.PontiEC4_Cli_LeggeInput(Input)
        f.GetDatiDiInput()
        f.EseguiAnalisi()
        f.NecessarioRicalcolo = False
        f.PontiEC4_Cli_ScriveOutput(Output)
        Return True
    End Function

    ' The project of the analysis test, written as an input file
    Private Shared Sub ScriveProgetto(ByVal NFile As String, Optional ByVal bsup As Double = 400)
        ' The project is written out, then its window is released with IsClosing set first, as
        ' every window in these tests is.
        Dim p = AnalysisTests.Progetto(bsup)
        p.ScriveFileInputDati(NFile)
        p.IsClosing = True
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Finds the heading line "**** Titolo ****", skips it and the line after it, and keeps the
    ''' lines starting with "C" up to the first line that is just "'"; a missing heading fails with
    ''' the title as the message.
    ''' </summary>
    Private Shared Function Righe(ByVal Report() As String, ByVal Titolo As String) As String()
        Dim i As Integer = Array.IndexOf(Report, "**** " & Titolo & " ****")
        Assert.True(i >= 0, Titolo)
        Return Report.Skip(i + 2).TakeWhile(Function(r) r <> "'").Where(Function(r) r.StartsWith("C")).ToArray()
    End Function

    <Fact>
    Public Sub CommandLineRunWritesTheTablesOfTheAnalysis()
        Dim Input = Path.GetTempFileName(), Output = Path.GetTempFileName()
        Dim f As New FormPrincipale
        Try
            ScriveProgetto(Input)
            f.Show()
            Esegue(f, Input, Output)
            Dim r() As String = File.ReadAllLines(Output)

            ' C2_S2 at X 15 with hmet 1100
            Assert.Contains("C2_S2;" & FormatNumber(15, 3) & ";" & FormatNumber(1100, 0) & ";", Righe(r, "Geometric data Input")(4))
            ' four rows a section; class 3 of phase 1
            Assert.Equal(24, Righe(r, "Fundamental ULS combination").Length)
            Assert.StartsWith("C1_S1;0;ULS Mmax;3;", Righe(r, "Fundamental ULS combination")(0))
            Assert.Equal(24, Righe(r, "Characteristic SLS  combination").Length)
            Assert.Equal(24, Righe(r, "Fatigue combination").Length)
            ' z0 = hmet + tcls/2 - zG of the composite section
            Dim Ab As Double = 10 * Math.PI * 100, Ac As Double = 2000 * 200 / 6.0
            Dim zG As Double = (25600 * 500 + Ac * 1100 + Ab * 1160 + Ab * 1040) / (25600 + Ac + 2 * Ab)
            Assert.StartsWith("C1_S1;" & Math.Round(1100 - zG) & ";", Righe(r, "Cracking")(0))
            ' One gross-section heading per section, C1_S1 to C2_S3.
            Assert.Equal(6, r.Count(Function(l) l.StartsWith("**** Geometric properties of the gross section: C")))
            ' The run must leave no child window open.
            Assert.Empty(f.MdiChildren)
        Finally
            f.IsClosing = True
            f.Dispose()
            File.Delete(Input) : File.Delete(Output)
        End Try
    End Sub

    <Fact>
    Public Sub CommandLineRunWithoutLicenceSaysSoOnTheErrorStream()
        Dim f As New FormPrincipale
        Dim Errore As New StringWriter, Errore0 = Console.Error
        Console.SetError(Errore)
        Try
            ' A fresh window has not passed the licence check, so the engine returns False, writes
            ' only the licence message to the error stream and creates no output.
            Assert.False(f.PontiEC4_Cli_Engine("in.csv", "out.txt"))
            Assert.Equal(f.Protezione.MsgPcNonAbilitato, Errore.ToString().TrimEnd())
            Assert.False(File.Exists("out.txt"))
        Finally
            ' The real error stream is restored even when an assertion fails, so later tests keep
            ' writing to it.
            Console.SetError(Errore0)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RegressionRunReportsTheChangedInput()
        Dim Cartella = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim f As New FormPrincipale
        Try
            f.Show()
            ' Both inputs are run once to give the outputs that the regression run compares
            ' against.
            For Each Nome In {"a", "b"}
                ScriveProgetto(Path.Combine(Cartella, Nome & ".csv"))
                Esegue(f, Path.Combine(Cartella, Nome & ".csv"), Path.Combine(Cartella, Nome & ".txt"))
            Next
            ' Only b.csv changes (top flange 330 wide), so its new results differ from the stored
            ' ones.
            ScriveProgetto(Path.Combine(Cartella, "b.csv"), 330)

            Assert.Equal("b.csv", f.RegressionTests(Cartella, Function(i, o) Esegue(f, i, o)))
        Finally
            f.IsClosing = True
            f.Dispose()
            Directory.Delete(Cartella, True)
        End Try
    End Sub

    <Fact>
    Public Sub OptionsOpenOnlyWithAProjectAndReachTheProgram()
        Dim f As New FormPrincipale
        Try
            f.Show()
            Assert.False(f.OptionsToolStripMenuItem.Enabled)
            ' The Options item needs a project: it is enabled by BuildShowForms and disabled again
            ' by ChiudiProgetto.
            f.BuildShowForms()
            Assert.True(f.OptionsToolStripMenuItem.Enabled)
            f.OptionsToolStripMenuItem.PerformClick()
            Dim o As FormOptions = f.MdiChildren.OfType(Of FormOptions)().Single()
            o.TxtNumMaxIt.Text = "7" : o.TxtErroreIt.Text = "2.5" : o.ChkIsAddTensionStiffening.Checked = True
            ' Leaving the window writes the typed iteration limit, error and tension-stiffening
            ' choice back to the main window.
            o.CmdExit.PerformClick()
            Assert.Equal(7, f.NumMaxIt)
            Assert.Equal(2.5, f.ErroreIt)
            Assert.True(f.IsAddTensionStiffening)
            f.IsClosing = True
            f.ChiudiProgetto()
            Assert.False(f.OptionsToolStripMenuItem.Enabled)
        Finally
            f.IsClosing = True
            f.Dispose()
        End Try
    End Sub

End Class
