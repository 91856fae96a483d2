Imports PontiEC4

' The command-line run (PontiEC4_Cli_Engine) and the regression run over a folder, begun behind the
' licence check: the two halves that the licence branch calls, with the analysis in between as the
' output window runs it once Main's licence check has passed.
Public Class CliTests

    Private Shared Function Esegue(ByVal f As FormPrincipale, ByVal Input As String, ByVal Output As String) As Boolean
        f.PontiEC4_Cli_LeggeInput(Input)
        f.GetDatiDiInput()
        f.EseguiAnalisi()
        f.NecessarioRicalcolo = False
        f.PontiEC4_Cli_ScriveOutput(Output)
        Return True
    End Function

    Private Shared Sub ScriveProgetto(ByVal NFile As String, Optional ByVal bsup As Double = 400)
        Dim p = AnalysisTests.Progetto(bsup)
        p.ScriveFileInputDati(NFile)
        p.IsClosing = True
        p.Dispose()
    End Sub

    <Fact>
    Public Sub Prova()
        Dim file1 = Path.GetTempFileName(), out1 = Path.GetTempFileName()
        ScriveProgetto(file1)
        Dim g As New FormPrincipale
        g.Show()
        Esegue(g, file1, out1)
        Console.WriteLine(File.ReadAllText(out1))
        g.IsClosing = True
        g.Dispose()
    End Sub

End Class
