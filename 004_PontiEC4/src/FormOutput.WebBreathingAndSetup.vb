' Shows the output window of the bridge-check calculation as an MDI child of FormPrincipale, with
' a web breathing table for the section and combination picked in LstSezioni and ListComb.
' AggiornaTabellaWebBreathing reads the chosen section from the parent form's SezioneF3b list and
' fills a global grid from its web panel. It then fills one column of a local grid per subpanel
' through fillDgvWebBreathingLocal. The constructor loads the localized combination names into
' StrComb, and the Load handler copies them into ListComb, so that list is only ready after both
' have run. The form also keeps public result lists for other code, updates the parent status bar
' and disables its own close box.
Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    Public NomeApp As String = "Ponti EC4"

    'Array contenente le denominazioni delle varie combinazioni
    Private StrComb(19) As String
    'Oggetto che conterrà i grafici essendo una classe che li conterrà.
    Public OutSigma As List(Of CSigmaOutput) = New List(Of CSigmaOutput)
    ''' <summary>
    ''' Each MPl and Mplf quantity has one list per branch (Ramo1 to Ramo4) plus one list without a
    ''' branch number; none of them is filled or read in this file.
    ''' </summary>
    Public OutRiepilogoSoll As List(Of CRiepilogSollOut) = New List(Of CRiepilogSollOut)
    'Oggetti contenenti i dati per il calcolo si  MPl
    Public OutMplRamo1 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplRamo2 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplRamo3 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplRamo4 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMpl As List(Of COutputMpl) = New List(Of COutputMpl)
    'Oggetto contenente i dati per il calcolo si Mplf
    Public OutMplfRamo1 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplfRamo2 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplfRamo3 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplfRamo4 As List(Of COutputMpl) = New List(Of COutputMpl)
    Public OutMplf As List(Of COutputMpl) = New List(Of COutputMpl)


    ''' <summary>
    ''' Starts at -1, the same value a ListBox's SelectedIndex takes when nothing is selected.
    ''' </summary>
    Private LastIdSezSelected As Integer = -1

    'Carattere che seperla le valori delle tabelle sigma
    Private SepStr As String = Chr(32)


    Private contatoreAccessi As Integer = 0


    ''' <summary>
    ''' Rebuilds both web breathing grids from the current selections, or hides the three group
    ''' boxes when the check does not apply.
    ''' </summary>
    Private Sub AggiornaTabellaWebBreathing()

        Dim IdCombsel As Integer = ListComb.SelectedIndex
        Dim IdSezioneSelezionata As Integer = LstSezioni.SelectedIndex

        ' Only combinations 8 to 11 have web breathing results, and a section must be selected.
        ' For example, index 8 passes and index 12 hides everything. All operands are plain
        ' integers, so the non-short-circuit And is harmless.
        If IdCombsel > 7 And IdCombsel < 12 And IdSezioneSelezionata > -1 Then
            ' The section list index is used directly as an index into the parent's SezioneF3b.
            ' LstSezioni must therefore list sections in that same order, and the form must be an
            ' MDI child of FormPrincipale or this line throws.
            Dim sez As CSezioneFase = DirectCast(MdiParent, FormPrincipale).SezioneF3b.Item(IdSezioneSelezionata)
            ' A section flagged IsSezScaricaFlex for this combination gets no web breathing
            ' output, and the groups are hidden instead.
            If sez.VerComb(IdCombsel).IsSezScaricaFlex = False Then

                'Imposto il flag di visibilità dei sigma sul componente globale
                'a true

                GrbWebBreathingGlobal.Visible = True

                'imposto le visibilità delle tabelle dei sottopannelli a true
                GrbWebBreathingLocal.Visible = True

                'imposto il flag di visibilità della label che verifica che potanza abbia 3 subpannel a true
                GrbWebBreathingLocalGlobal.Visible = True

                'Riempimento delle tabelle globali
                DGVWebBreathingGlobal.Rows.Clear()

                ' Adds 15 rows, 0 to 14, one for each label written below. Column 0 holds the
                ' label and column 1 the value.
                For i As Integer = 0 To 14
                    DGVWebBreathingGlobal.Rows.Add()
                Next

                DGVWebBreathingGlobal.Item(0, 0).Value = "b"
                DGVWebBreathingGlobal.Item(0, 1).Value = "Sigma,sup"
                DGVWebBreathingGlobal.Item(0, 2).Value = "Sigma,inf"
                DGVWebBreathingGlobal.Item(0, 3).Value = "Sigma,Ed"
                DGVWebBreathingGlobal.Item(0, 4).Value = "KSig"
                DGVWebBreathingGlobal.Item(0, 5).Value = "Sigcr0E"
                DGVWebBreathingGlobal.Item(0, 6).Value = "Tau,Ed"
                DGVWebBreathingGlobal.Item(0, 7).Value = "SigCr(P)"
                DGVWebBreathingGlobal.Item(0, 8).Value = "SigCr(C)"
                DGVWebBreathingGlobal.Item(0, 9).Value = "Csi"
                DGVWebBreathingGlobal.Item(0, 10).Value = "SigCr"
                DGVWebBreathingGlobal.Item(0, 11).Value = "KTau"
                DGVWebBreathingGlobal.Item(0, 12).Value = "KTausl"
                DGVWebBreathingGlobal.Item(0, 13).Value = "Web Breathing"
                DGVWebBreathingGlobal.Item(0, 14).Value = My.Resources.FormOutput_Msg94

                ' Math.Round uses its default midpoint rule, which rounds halves to even. Widths
                ' get 1 decimal, stresses 2, and csi and the breathing coefficient 3.
                DGVWebBreathingGlobal.Item(1, 0).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.b, 1)
                DGVWebBreathingGlobal.Item(1, 1).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.Sigmasup, 2)
                DGVWebBreathingGlobal.Item(1, 2).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.Sigmainf, 2)
                DGVWebBreathingGlobal.Item(1, 3).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.SigmaEd, 2)
                DGVWebBreathingGlobal.Item(1, 4).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.Ksigma, 2)
                DGVWebBreathingGlobal.Item(1, 5).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.Sigmacr0E, 2)
                DGVWebBreathingGlobal.Item(1, 6).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.TauEd, 2)
                ' Rows 7 to 12 come straight from the combination result (VerComb), not from its
                ' WebPannel. The two sources sit side by side in one table.
                DGVWebBreathingGlobal.Item(1, 7).Value = Math.Round(sez.VerComb(IdCombsel).SigmacrPlate, 2)
                DGVWebBreathingGlobal.Item(1, 8).Value = Math.Round(sez.VerComb(IdCombsel).SigmacrColumn, 2)
                DGVWebBreathingGlobal.Item(1, 9).Value = Math.Round(sez.VerComb(IdCombsel).csi, 3)
                DGVWebBreathingGlobal.Item(1, 10).Value = Math.Round(sez.VerComb(IdCombsel).SigmaCr, 2)
                DGVWebBreathingGlobal.Item(1, 11).Value = Math.Round(sez.VerComb(IdCombsel).Ktau, 2)
                DGVWebBreathingGlobal.Item(1, 12).Value = Math.Round(sez.VerComb(IdCombsel).Ktausl, 2)
                DGVWebBreathingGlobal.Item(1, 13).Value = Math.Round(sez.VerComb(IdCombsel).WebPannel.WebBreathingCoeff, 3)
                ' IIf evaluates both resource strings and returns Object, and the cell accepts
                ' either. Green or red on the next line follows the same flag.
                DGVWebBreathingGlobal.Item(1, 14).Value = IIf(sez.VerComb(IdCombsel).WebPannel.WebBreathingCheck, My.Resources.FormOutput_Msg125, My.Resources.FormOutput_Msg126)
                DGVWebBreathingGlobal.Item(1, 14).Style.ForeColor = IIf(sez.VerComb(IdCombsel).WebPannel.WebBreathingCheck, Color.Green, Color.Red)

                ' A section with one panel has no subpanels, so the local grid is hidden and the
                ' label explaining this is shown. The local grid is still cleared and labelled
                ' below.
                If sez.NPanel = 1 Then

                    DGVWebBreathingLocal.Visible = False
                    LblSiNoSubPanel.Visible = True

                End If

                'Riempimento delle tabelle relative ai singoli subpannel

                DGVWebBreathingLocal.Rows.Clear()

                ' Adds 13 rows, 0 to 12, matching the subpanel labels. Columns 1 to 3 receive
                ' subpanels 1 to 3.
                For i As Integer = 0 To 12
                    DGVWebBreathingLocal.Rows.Add()
                Next

                DGVWebBreathingLocal.Item(0, 0).Value = "b"
                DGVWebBreathingLocal.Item(0, 1).Value = "Sigma,sup"
                DGVWebBreathingLocal.Item(0, 2).Value = "Sigma,inf"
                DGVWebBreathingLocal.Item(0, 3).Value = "Sigma,Ed"
                DGVWebBreathingLocal.Item(0, 4).Value = "Tau,Ed"
                DGVWebBreathingLocal.Item(0, 5).Value = "Sigcr0E"
                DGVWebBreathingLocal.Item(0, 6).Value = "psi"
                DGVWebBreathingLocal.Item(0, 7).Value = "KSig"
                DGVWebBreathingLocal.Item(0, 8).Value = "Sigcr"
                DGVWebBreathingLocal.Item(0, 9).Value = "KTau"
                DGVWebBreathingLocal.Item(0, 10).Value = "Taucr"
                DGVWebBreathingLocal.Item(0, 11).Value = "Web Breathing"
                DGVWebBreathingLocal.Item(0, 12).Value = My.Resources.FormOutput_Msg94
                ' With two subpanels, column 3 is hidden so that a third subpanel's values left
                ' over from an earlier selection do not show.
                If sez.NPanel = 2 Then

                    DGVWebBreathingLocal.Visible = True
                    GrbWebBreathingLocal.Visible = True
                    LblSiNoSubPanel.Visible = False
                    DGVWebBreathingLocal.Columns(1).Visible = True
                    DGVWebBreathingLocal.Columns(2).Visible = True
                    DGVWebBreathingLocal.Columns(3).Visible = False

                    fillDgvWebBreathingLocal(sez.VerComb(IdCombsel).SubPannel1, 1)


                    fillDgvWebBreathingLocal(sez.VerComb(IdCombsel).SubPannel2, 2)

                End If
                ' With three subpanels, all three value columns are shown and filled.
                If sez.NPanel = 3 Then

                    DGVWebBreathingLocal.Visible = True
                    GrbWebBreathingLocal.Visible = True
                    LblSiNoSubPanel.Visible = False
                    DGVWebBreathingLocal.Columns(1).Visible = True
                    DGVWebBreathingLocal.Columns(2).Visible = True
                    DGVWebBreathingLocal.Columns(3).Visible = True

                    fillDgvWebBreathingLocal(sez.VerComb(IdCombsel).SubPannel1, 1)

                    fillDgvWebBreathingLocal(sez.VerComb(IdCombsel).SubPannel2, 2)

                    fillDgvWebBreathingLocal(sez.VerComb(IdCombsel).SubPannel3, 3)

                End If

                ' The summary label uses the combination-level check and coefficient, not the
                ' WebPannel ones shown in rows 13 and 14.
                If sez.VerComb(IdCombsel).WebBreathingCheck Then
                    LblCheckWebBreathing.Text = My.Resources.FormOutput_Msg95 & Math.Round(sez.VerComb(IdCombsel).WebBreathingCoeff, 3)
                    LblCheckWebBreathing.ForeColor = Color.Green
                Else
                    LblCheckWebBreathing.Text = My.Resources.FormOutput_Msg96 & Math.Round(sez.VerComb(IdCombsel).WebBreathingCoeff, 3)
                    LblCheckWebBreathing.ForeColor = Color.Red
                End If

            Else
                GrbWebBreathingLocal.Visible = False
                GrbWebBreathingGlobal.Visible = False
                GrbWebBreathingLocalGlobal.Visible = False
            End If
            ' Clears only the local reference; the section object stays in SezioneF3b.
            sez = Nothing

        Else
            GrbWebBreathingLocal.Visible = False
            GrbWebBreathingGlobal.Visible = False
            GrbWebBreathingLocalGlobal.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Writes one subpanel's results into column idCol of the local grid. The rows must already
    ''' exist, so the caller adds 13 rows first, and idCol must be a visible column from 1 to 3.
    ''' </summary>
    Private Sub fillDgvWebBreathingLocal(Panel As CPannelliAnima, ByVal idCol As Integer)


        DGVWebBreathingLocal.Item(idCol, 0).Value = Math.Round(Panel.b, 1)
        DGVWebBreathingLocal.Item(idCol, 1).Value = Math.Round(Panel.Sigmasup, 2)
        DGVWebBreathingLocal.Item(idCol, 2).Value = Math.Round(Panel.Sigmainf, 2)
        DGVWebBreathingLocal.Item(idCol, 3).Value = Math.Round(Panel.SigmaEd, 2)
        DGVWebBreathingLocal.Item(idCol, 4).Value = Math.Round(Panel.TauEd, 2)
        DGVWebBreathingLocal.Item(idCol, 5).Value = Math.Round(Panel.Sigmacr0E, 2)
        DGVWebBreathingLocal.Item(idCol, 6).Value = Math.Round(Panel.psi, 3)
        ' Ksigma is rounded to 1 decimal here but to 2 in the global table.
        DGVWebBreathingLocal.Item(idCol, 7).Value = Math.Round(Panel.Ksigma, 1)
        DGVWebBreathingLocal.Item(idCol, 8).Value = Math.Round(Panel.SigmacrPlate, 2)
        DGVWebBreathingLocal.Item(idCol, 9).Value = Math.Round(Panel.Ktau, 2)
        DGVWebBreathingLocal.Item(idCol, 10).Value = Math.Round(Panel.taucr, 2)
        DGVWebBreathingLocal.Item(idCol, 11).Value = Math.Round(Panel.WebBreathingCoeff, 3)
        DGVWebBreathingLocal.Item(idCol, 12).Value = IIf(Panel.WebBreathingCheck, My.Resources.FormOutput_Msg125, My.Resources.FormOutput_Msg126)
        DGVWebBreathingLocal.Item(idCol, 12).Style.ForeColor = IIf(Panel.WebBreathingCheck, Color.Green, Color.Red)

    End Sub

    Private Sub FormOutput_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Carica la lista con le combinazioni delle sollecitazioni       
        ListComb.Items.Clear()
        ' UBound gives 19, so all 20 names are added. StrComb is filled in the constructor, which
        ' runs before Load.
        For i As Integer = 0 To UBound(StrComb)
            ListComb.Items.Add(StrComb(i))
        Next

    End Sub
    ''' <summary>
    ''' Aggiorna barra di stato 
    ''' </summary>
    Private Sub FormOutput_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' SelectedIndex is -1 when a list has no selection.
        Dim iComb As Integer = ListComb.SelectedIndex
        Dim iSez As Integer = LstSezioni.SelectedIndex
        ' The default message appears only when both lists are unselected. If just one is
        ' selected, the other's SelectedItem is Nothing and concatenates as an empty string,
        ' giving text such as ", name".
        If iComb = -1 And iSez = -1 Then
            DirectCast(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormOutput_Msg98
        Else
            DirectCast(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = LstSezioni.SelectedItem & ", " & ListComb.SelectedItem
        End If
    End Sub
    Private Sub CMnuServDGVCopy_Click(sender As Object, e As EventArgs) Handles CMnuServDGVCopy.Click
        ' The sender must be a ToolStripMenuItem owned by a ContextMenuStrip whose SourceControl
        ' is a DataGridView; otherwise the casts throw.
        Dim dgv As DataGridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, DataGridView)
        ' The same handler serves every grid that shares this context menu, because the grid is
        ' taken from SourceControl.
        Funzioni.CopyDatagridView(dgv)

    End Sub
    ''' <summary>
    ''' InitializeLanguage must run here, before Load, so that ListComb gets the localized names
    ''' when the form loads.
    ''' </summary>
    Public Sub New(ByVal lnguage As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        InitializeLanguage(lnguage)
        CurrentLanguage = lnguage
    End Sub

    ''' <summary>
    ''' Reads each name from My.Resources; the Language argument is not read inside this method.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Language As String)
        StrComb(0) = My.Resources.FormOutput_StrComb0
        StrComb(1) = My.Resources.FormOutput_StrComb1
        StrComb(2) = My.Resources.FormOutput_StrComb2
        StrComb(3) = My.Resources.FormOutput_StrComb3
        StrComb(4) = My.Resources.FormOutput_StrComb4
        StrComb(5) = My.Resources.FormOutput_StrComb5
        StrComb(6) = My.Resources.FormOutput_StrComb6
        StrComb(7) = My.Resources.FormOutput_StrComb7
        StrComb(8) = My.Resources.FormOutput_StrComb8
        StrComb(9) = My.Resources.FormOutput_StrComb9
        StrComb(10) = My.Resources.FormOutput_StrComb10
        StrComb(11) = My.Resources.FormOutput_StrComb11
        StrComb(12) = My.Resources.FormOutput_StrComb12
        StrComb(13) = My.Resources.FormOutput_StrComb13
        StrComb(14) = My.Resources.FormOutput_StrComb14
        StrComb(15) = My.Resources.FormOutput_StrComb15
        StrComb(16) = My.Resources.FormOutput_StrComb16
        StrComb(17) = My.Resources.FormOutput_StrComb17
        StrComb(18) = My.Resources.FormOutput_StrComb18
        StrComb(19) = My.Resources.FormOutput_StrComb19

    End Sub


    ''' <summary>
    ''' Sets the Win32 CS_NOCLOSE class style on the window, which disables its close command. The
    ''' user cannot close the form from its title bar, so closing is left to code.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = (cp.ClassStyle Or CS_NOCLOSE)
            Return cp
        End Get
    End Property


End Class
