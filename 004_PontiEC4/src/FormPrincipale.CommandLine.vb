' Runs the bridge program without user interaction: it loads an input file into the usual project
' windows, then writes their result tables to one text file and closes the project.
' PontiEC4_Cli_Engine checks the licence first and only then calls PontiEC4_Cli_LeggeInput
' followed by PontiEC4_Cli_ScriveOutput, which must come in that order because the output step
' reads the windows and fields that the input step filled. The two steps share the MDI child
' window fields, Lingua and IsClosing.
Partial Public Class FormPrincipale

    Inherits System.Windows.Forms.Form

    Public Function PontiEC4_Cli_Engine(inputFile As String, outputFile As String, Optional IsVisible As Boolean = False) As Boolean
        ' The result is False unless the input and output steps both run. This includes a passed
        ' HASP_CHECK on a PC that is not enabled, and a failed check with any other licensing
        ' type, where no message is written.
        Dim result As Boolean
        If Protezione.HASP_CHECK() Then
            If Protezione.PcAbilitato Then
                PontiEC4_Cli_LeggeInput(inputFile, IsVisible)
                PontiEC4_Cli_ScriveOutput(outputFile)
                result = True
            End If
        ElseIf TypeOf Protezione Is LorvilorLicensing Then
            Console.Error.WriteLine(Protezione.MsgPcNonAbilitato)
            Console.Error.Flush()
            result = False
        ElseIf TypeOf Protezione Is TeldezoNewLicensing Then
            Console.Error.WriteLine(Protezione.MsgPcNonAbilitato)
            Console.Error.Flush()
            result = False
        End If
        Return result
    End Function

    ''' <summary>
    ''' The run of PontiEC4_Cli_Engine once the licence check has passed, first half: the project
    ''' windows and the input file.
    ''' </summary>
    Friend Sub PontiEC4_Cli_LeggeInput(inputFile As String, Optional IsVisible As Boolean = False)
        Dim frm As New FormPrincipale()
        frm.ShowInTaskbar = False
        frm.Visible = IsVisible
        ' IsClosing stays False for the whole run and is set True only just before ChiudiProgetto
        ' at the end of the output step.
        IsClosing = False
        Text = "Ponti EC4   (run in CLI mode )"
        frmMateriali = New FormInpMateriali(Lingua)
        frmMateriali.MdiParent = Me
        frmGeometria = New FormInpGeometria(Lingua)
        frmGeometria.MdiParent = Me
        frmSollec = New FormInpSollecitazioni(Lingua)
        frmSollec.MdiParent = Me
        frmOutput = New FormOutput(Lingua)
        frmOutput.MdiParent = Me
        frmRiepilogo = New FormOutRiepilogo(Lingua)
        frmRiepilogo.MdiParent = Me
        frmReport = New FormReport(Lingua)
        frmReport.MdiParent = Me
        frmFessurazione = New FormOutFessurazione(Lingua)
        frmFessurazione.MdiParent = Me
        ' The language is initialised after all seven windows exist, and all of them are shown
        ' before LeggeFileInput reads the file.
        Service.InitializeLanguage(Lingua)
        frmReport.Show()
        frmFessurazione.Show()
        frmRiepilogo.Show()
        frmOutput.Show()
        frmSollec.Show()
        frmGeometria.Show()
        frmMateriali.Show()
        LeggeFileInput(inputFile)
        ' The menus and buttons are set as for an opened project: New and Open are off, while
        ' Save, Close and the summary items are on.
        NewToolStripMenuItem.Enabled = False
        NewToolStripButton.Enabled = False
        OpenToolStripMenuItem.Enabled = False
        OpenToolStripButton.Enabled = False
        SaveAsToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        CloseToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True
        MnuImportaSoll.Enabled = True
        RiepDatiGeomTSMnuItem.Enabled = True
        DTEqToolStripMenuItem.Enabled = True
        ToolStripStatusLabel.Text = My.Resources.MsgInfoAnalysis
        StatusStrip.Refresh()
    End Sub

    ''' <summary>
    ''' Second half: the report. Activating the output windows runs the analysis (Main).
    ''' </summary>
    Friend Sub PontiEC4_Cli_ScriveOutput(outputFile As String)
        ' Any earlier output is removed first, and every table below goes to the same path in the
        ' order of these calls.
        Funzioni.DeleteFile(outputFile)
        frmRiepilogoCarGeom = New FormOutRiepilogoDatiInput(Lingua)
        frmRiepilogoCarGeom.MdiParent = Me
        frmRiepilogoCarGeom.Show()
        frmRiepilogoCarGeom.Activate()
        Funzioni.PlotDGVinTextFiles("Geometric data Input", frmRiepilogoCarGeom.DGVRiepilogoDatiInput, outputFile)
        frmRiepilogo.Activate()
        Funzioni.PlotDGVinTextFiles("Fundamental ULS combination", frmRiepilogo.DGVRiepSLU, outputFile)
        Funzioni.PlotDGVinTextFiles("Characteristic SLS  combination", frmRiepilogo.DGVRiepSLStensioni, outputFile)
        Funzioni.PlotDGVinTextFiles("Fatigue combination", frmRiepilogo.DGVRiepFatica, outputFile)
        Funzioni.PlotDGVinTextFiles("Frequent SLS combination", frmRiepilogo.DGVRiepSLEfreq, outputFile)
        frmFessurazione.Activate()
        Funzioni.PlotDGVinTextFiles("Cracking", frmFessurazione.DGVFess, outputFile)
        frmOutput.Activate()
        ' Each section in the list gives one gross-section table, computed with the first
        ' combination selected; three sections give three tables. ListComb must hold at least one
        ' item, or SetSelected(0) throws.
        For i As Integer = 0 To frmOutput.LstSezioni.Items.Count - 1
            frmOutput.LstSezioni.SetSelected(i, True)
            frmOutput.ListComb.SetSelected(0, True)
            frmOutput.AggiornaCarttGeom()
            frmOutput.OptIsLorde.Checked = True
            Funzioni.PlotDGVinTextFiles("Geometric properties of the gross section: " & frmOutput.LstSezioni.Text, frmOutput.DGVCarattGeometriche, outputFile)
        Next
        ' Bolted connections are written only when ConnectTopFl has entries; ConnectBotFl and
        ' ConnectWeb are not checked here.
        If ConnectTopFl.Count > 0 Then
            frmBoltConnections = New FormBoltedConnections(SezioneF3b, Materials, ConnectTopFl, ConnectBotFl, ConnectWeb)
            frmBoltConnections.MdiParent = Me
            frmBoltConnections.Show()
            frmBoltConnectionsOut = New FormBoltedConnectionsOut(SezioneF3b, ConnectTopFl, ConnectBotFl, ConnectWeb, Materials)
            frmBoltConnectionsOut.MdiParent = Me
            frmBoltConnectionsOut.Show()
            Funzioni.PlotDGVinTextFiles("Bolted connections. Results summary", frmBoltConnectionsOut.DGVSummary, outputFile)
        End If
        IsClosing = True
        ChiudiProgetto()
    End Sub

End Class
