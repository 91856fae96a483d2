Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Started with an input file and an output file, the program runs the analysis without
        ''' user input (PontiEC4_Cli_Engine) and ends with exit code 0 when it succeeds, 1 otherwise.
        ''' The main window is shown: activating its windows is what runs the analysis.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If e.CommandLine.Count = 2 Then
                My.Forms.FormPrincipale.Show()
                Environment.ExitCode = If(My.Forms.FormPrincipale.PontiEC4_Cli_Engine(e.CommandLine(0), e.CommandLine(1)), 0, 1)
                e.Cancel = True
            End If
        End Sub

    End Class

End Namespace
