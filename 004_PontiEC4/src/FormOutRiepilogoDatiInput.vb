' Shows, inside the main MDI window, a grid summarising the geometric data of every calculation
' section. When the form is activated and the parent flags that a recalculation is needed, it
' first validates geometry, concrete and steel input through Service. If that passes, it reloads
' the input and reruns the parent's Main before filling the grid. A failed validation shows the
' missing data and leaves the grid untouched. Grid rows are read from the parent's SezioneF3b
' list, in the order that segments and their sections appear in frmGeometria.ConcioInput.
Imports System.Resources
Public Class FormOutRiepilogoDatiInput
    Public NomeApp As String = "Ponti EC4"

    Private CurrentLanguage As String

    Private contatoreAccessi As Integer = 0

    ''' <summary>
    ''' The language code is applied to the controls before it is kept in CurrentLanguage.
    ''' </summary>
    Public Sub New(ByVal lnguage As String)

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        ' inizializzo i controlli del form con i testi nella lingua corrente
        InitializeLanguage(lnguage)

        Me.CurrentLanguage = lnguage

    End Sub

    Private Sub FormOutRiepilogoDatiInput_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        Dim MenÚ As FormPrincipale = CType(Me.MdiParent, FormPrincipale)
        ' The parent's Options menu is disabled whenever this summary becomes the active child;
        ' the cast assumes the form was opened as an MDI child of FormPrincipale.
        CType(Me.MdiParent, FormPrincipale).OptionsToolStripMenuItem.Enabled = False

        Dim tutteDefinite As Boolean
        Dim messaggioMancanzaDati As String
        Dim datiTipoAcciaioTXT As String
        Dim sezCarattTXT As String

        ' Recalculation runs only when the parent flags stale results, at least one segment exists
        ' and the application is not closing; otherwise the grid is just refilled from the
        ' existing sections. And does not short-circuit, so all three conditions are evaluated.
        If CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo And MenÚ.frmGeometria.ConcioInput.Count > 0 And Not MenÚ.IsClosing Then

            ' Timer gives seconds as a Double; its difference from tEnd becomes the elapsed time
            ' shown in the status bar.
            Dim tStart As Object = Microsoft.VisualBasic.Timer

            'Barra di stato
            MenÚ.ToolStripStatusLabel.Text = My.Resources.Resources.MsgInfoAnalysis
            ' Refresh makes the status text appear before the analysis keeps the UI thread busy.
            MenÚ.StatusStrip.Refresh()

            ' The three checks share tutteDefinite and messaggioMancanzaDati, so each one can
            ' clear the flag and add its own missing items to the message.
            tutteDefinite = True
            messaggioMancanzaDati = ""

            ' When every segment is steel only, concrete input is not required: CheckClsInput is
            ' skipped, and the same flag is passed to CheckAcciaio.
            Dim AlmenoUnAcciaio01 As Boolean = Service.IsAllSegmentsOnlySteel(MenÚ.frmGeometria.ConcioInput)
            datiTipoAcciaioTXT = ""
            ' Only the first entry of SezCarattBeff supplies the span string; with an empty list,
            ' an empty string goes to the geometric check.
            If MenÚ.SezCarattBeff.Count > 0 Then
                datiTipoAcciaioTXT = MenÚ.SezCarattBeff.Item(0).StringaLuci
            End If

            Service.CheckGeometricData(MenÚ.frmGeometria.ConcioInput, datiTipoAcciaioTXT, tutteDefinite, messaggioMancanzaDati)

            If AlmenoUnAcciaio01 = False Then
                Service.CheckClsInput(MenÚ.frmMateriali.ClsPermInput, MenÚ.frmMateriali.ClsRitInput,
                                  MenÚ.frmMateriali.ClsDefImpInput, tutteDefinite,
                                  messaggioMancanzaDati)
            End If

            Service.CheckAcciaio(AlmenoUnAcciaio01, MenÚ.frmMateriali.AccCarpInput, MenÚ.frmMateriali.AccOrdInput,
                             MenÚ.frmMateriali.AccPioliInput, tutteDefinite,
                             messaggioMancanzaDati)

            If tutteDefinite = True Then
                'devo aggiornare Sezione di calcolo

                'Riaggiorno i dati del programma
                MenÚ.GetDatiDiInput()

                ' Main runs only after GetDatiDiInput has reloaded the input that just passed
                ' validation.
                MenÚ.Main()

                Dim tEnd As Object = Microsoft.VisualBasic.Timer

                'Barra di stato
                MenÚ.ToolStripStatusLabel.Text = My.Resources.Resources.FormOutput_Msg35 & Funzioni.hhmmss(tEnd - tStart)

                ' Clearing the flag makes later activations go straight to refilling the grid
                ' until the parent sets it again.
                MenÚ.NecessarioRicalcolo = False
            Else
                'Messaggio di errore, aggiornamento interrotto
                MsgBox(My.Resources.Resources.MsgInfoPEC4AbortList & vbLf & messaggioMancanzaDati, MsgBoxStyle.Critical, NomeApp)
                MenÚ.ToolStripStatusLabel.Text = My.Resources.Resources.MsgInfoPEC4Abort
                ' Leaving here skips both the grid fill and the access counter.
                ' NecessarioRicalcolo stays set, so the next activation validates again.
                Exit Sub
            End If

        End If

        FillRiepilogoDatiGeometrici()

        MenÚ = Nothing
        ' Counts only the activations that reached the grid fill.
        contatoreAccessi += 1
    End Sub

    Private Sub FillRiepilogoDatiGeometrici()

        Dim aUnitš As ResourceManager
        Dim MenÚ As FormPrincipale
        Dim raggruppamento As String
        Dim rmP As Integer
        Dim rmN As Integer

        aUnitš = New ResourceManager("PontiEC4.FormOutRiepilogoDatiInput", GetType(FormOutRiepilogoDatiInput).Assembly)

        'ci metto solo sezione di calcolo con dimensioni geometriche
        MenÚ = CType(Me.MdiParent, FormPrincipale)

        ' Rows are cleared so that the grid row index matches rmN, which restarts from zero.
        DGVRiepilogoDatiInput.Rows.Clear()
        rmN = 0
        Dim s As Integer

        ' rmN is a running index over all sections of all segments. With two segments of 3 and 2
        ' sections, SezioneF3b entries 0 to 4 fill rows 0 to 4, so SezioneF3b must hold at least
        ' that many entries.
        For rmP = 0 To MenÚ.frmGeometria.ConcioInput.Count - 1

            For s = 0 To MenÚ.frmGeometria.ConcioInput.Item(rmP).NumSezNelConcio - 1

                DGVRiepilogoDatiInput.Rows.Add()

                With MenÚ.SezioneF3b(rmN)

                    'SEZIONE
                    'Nome
                    DGVRiepilogoDatiInput.Item("Nome", rmN).Value = .Nome

                    'hGola
                    DGVRiepilogoDatiInput.Item("hs", rmN).Value = FormatNumber(.hmet, 0)

                    'SEZIONE
                    'Ascissa
                    DGVRiepilogoDatiInput.Item("Ascissa", rmN).Value = FormatNumber(.X, 3)

                    'binf
                    DGVRiepilogoDatiInput.Item("binf", rmN).Value = FormatNumber(.binf, 0)

                    'tinf
                    DGVRiepilogoDatiInput.Item("tinf", rmN).Value = FormatNumber(.tinf, 0)

                    'bsup
                    DGVRiepilogoDatiInput.Item("bsup", rmN).Value = FormatNumber(.bsup, 0)

                    'tsup
                    DGVRiepilogoDatiInput.Item("tsup", rmN).Value = FormatNumber(.tsup, 0)

                    'hwr
                    DGVRiepilogoDatiInput.Item("hw", rmN).Value = FormatNumber(.hwr, 0)

                    'twr
                    DGVRiepilogoDatiInput.Item("tw", rmN).Value = FormatNumber(.twr, 0)

                    'tcls
                    DGVRiepilogoDatiInput.Item("tcls", rmN).Value = FormatNumber(.tcls, 0)

                    'hcop
                    DGVRiepilogoDatiInput.Item("hcop", rmN).Value = FormatNumber(.hcop, 0)

                    'beff
                    DGVRiepilogoDatiInput.Item("beff", rmN).Value = FormatNumber(.bcls, 0)

                    'Fisup
                    DGVRiepilogoDatiInput.Item("Fisup", rmN).Value = FormatNumber(.Fisup, 0)

                    'Fiinf
                    DGVRiepilogoDatiInput.Item("Fiinf", rmN).Value = FormatNumber(.Fiinf, 0)

                    'pbsup
                    DGVRiepilogoDatiInput.Item("pbsup", rmN).Value = FormatNumber(.pbsup, 0)

                    'pbinf
                    DGVRiepilogoDatiInput.Item("pbinf", rmN).Value = FormatNumber(.pbinf, 0)

                    'csup
                    DGVRiepilogoDatiInput.Item("csup", rmN).Value = FormatNumber(.csup, 0)

                    'cinf
                    DGVRiepilogoDatiInput.Item("cinf", rmN).Value = FormatNumber(.cinf, 0)

                    'Pioli
                    DGVRiepilogoDatiInput.Item("dStuds", rmN).Value = FormatNumber(.dPioli, 0)

                    DGVRiepilogoDatiInput.Item("hStuds", rmN).Value = FormatNumber(.hPioli, 0)

                    ' The stud count per metre is rounded to a whole number like the other
                    ' dimensions; only the abscissa keeps three decimals.
                    DGVRiepilogoDatiInput.Item("nStuds", rmN).Value = FormatNumber(.NPioliMetro, 0)

                End With
                rmN = rmN + 1
            Next

        Next

        MenÚ = Nothing

        ' Columns are shaded by position, not by name, so reordering the grid columns changes
        ' which ones turn grey.
        For rmP = 2 To 8
            DGVRiepilogoDatiInput.Columns(rmP).DefaultCellStyle.BackColor = Color.LightGray
        Next
        For rmP = 12 To 17
            DGVRiepilogoDatiInput.Columns(rmP).DefaultCellStyle.BackColor = Color.LightGray
        Next

    End Sub
    Private Sub InitializeLanguage(ByVal Language As String)

    End Sub

    Private Sub CopiaToolStripMenuSLU_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuSLU.Click
        ' Copies the whole summary grid through the shared helper.
        Call Funzioni.CopyDatagridView(Me.DGVRiepilogoDatiInput)
    End Sub

    Private Sub FormOutRiepilogoDatiInput_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        Dim MenÚ As FormPrincipale = CType(Me.MdiParent, FormPrincipale)
        ' Each mouse move over the form resets the parent's status text to this form's hint,
        ' replacing any analysis message shown there.
        MenÚ.ToolStripStatusLabel.Text = My.Resources.Resources.FormOutRiepilogoDatiInput_msg0


    End Sub
End Class
