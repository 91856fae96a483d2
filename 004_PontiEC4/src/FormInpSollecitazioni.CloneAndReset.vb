' Fills, copies and clears the N, V, M, T and gamma values held in the form's lists of
' CSollecitazioni, and wires the menu commands that clear them. Each reset menu handler asks a
' Yes/No question and, only on Yes, calls one Reset_ routine. The per-set routines (F1 to F3b)
' zero every list of one set across the SLF, SLSc, SLSf and SLUf groups. The per-group routines
' zero one group across all sets. Every reset goes through Azzera_Sollecitazioni and then calls
' ResetBindings on the affected binding sources so the grids redraw the zeroed values. The
' handlers cast MdiParent to FormPrincipale, so the form must be shown as an MDI child of it.
Imports PontiEC4.CLS_Aste_e_Nodi


Partial Public Class FormInpSollecitazioni
    Inherits Form


    ''' <summary>
    ''' DEDICATA A 
    ''' SUBROUTINE ReadDatiInput_SLSf_o_SLF(NomeFile_DatiInput, InpSoll, NomeSez, CalPhiXY_Param)    
    ''' </summary>
    ''' <param name="CSoll"> Lista di inpsoll da riempire </param>
    ''' <param name="NmSz"> Nome della sezione verificata </param>
    Private Sub MatchNome_Getvalues(ByRef CSoll As List(Of CSollecitazioni), ByVal NmSz As String, ByVal NN As Double, ByVal VV As Double, ByVal MM As Double, ByVal TT As Double, ByVal gps As Double)

        ' Scans the list in order and writes into the first element whose section name matches.
        ' Later duplicates of the same name are left untouched. If no name matches, the list is
        ' left unchanged and no error is raised.
        For i140 As Integer = 0 To CSoll.Count - 1
            With CSoll(i140)
                ' The comparison is case-insensitive because both sides pass through UCase: NmSz
                ' "sez1" matches a NomeSezione of "SEZ1".
                If UCase(.NomeSezione) = UCase(NmSz) Then
                    .N = NN
                    .V = VV
                    .M = MM
                    .T = TT
                    ' A single input value gps is written to both gamma fields, so after a match
                    ' GammaPsiRit and GammaPsiTerm are always equal.
                    .GammaPsiRit = gps
                    .GammaPsiTerm = gps
                    ' Stops at the first match, so at most one element per call is updated.
                    Exit For
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' Dedicata al clonaggio delle sollecitazioni associate
    ''' </summary>
    Public Sub Clona_DA_Inpsoll(ByVal InpSoll_Output As List(Of CSollecitazioni), ByVal InpSoll_Input As List(Of CSollecitazioni))

        ' The loop is bounded by the input count, so the output list must hold at least as many
        ' elements. With 3 inputs and 5 outputs, outputs 3 and 4 keep their old values. With 3
        ' inputs and 2 outputs, reading InpSoll_Output(2) throws ArgumentOutOfRangeException.
        For i As Integer = 0 To InpSoll_Input.Count - 1

            ' Values are assigned onto the existing output objects rather than replacing them.
            ' Anything already holding those objects, such as a binding source, therefore sees the
            ' new numbers.
            InpSoll_Output(i).N = InpSoll_Input(i).N
            InpSoll_Output(i).V = InpSoll_Input(i).V
            InpSoll_Output(i).M = InpSoll_Input(i).M
            InpSoll_Output(i).T = InpSoll_Input(i).T
            InpSoll_Output(i).NomeSezione = InpSoll_Input(i).NomeSezione
            InpSoll_Output(i).GammaPsiRit = InpSoll_Input(i).GammaPsiRit
            InpSoll_Output(i).GammaPsiTerm = InpSoll_Input(i).GammaPsiTerm

        Next

    End Sub

    ''' <summary>
    ''' Copies one record's values onto another existing record. The destination object itself is
    ''' kept, so references to it stay valid.
    ''' </summary>
    Public Sub Clona_Sollecitazioni(ByVal SollOrigine As CSollecitazioni, ByVal SollDestinazione As CSollecitazioni)

        '   Setto N, V, M, T
        SollDestinazione.N = SollOrigine.N
        SollDestinazione.V = SollOrigine.V
        SollDestinazione.M = SollOrigine.M
        SollDestinazione.T = SollOrigine.T
        SollDestinazione.NomeSezione = SollDestinazione.NomeSezione
        '   Setto Ct
        SollDestinazione.GammaPsiRit = SollOrigine.GammaPsiRit
        SollDestinazione.GammaPsiTerm = SollOrigine.GammaPsiTerm

    End Sub


    ''' <summary>
    ''' Zeroes the numeric values of every element but keeps the elements and their NomeSezione. The
    ''' list length and section names survive, so later name matching in MatchNome_Getvalues still
    ''' finds the sections. An empty list is a no-op.
    ''' </summary>
    Public Sub Azzera_Sollecitazioni(ByVal SollDaAzzerare As List(Of CSollecitazioni))

        For i As Integer = 0 To SollDaAzzerare.Count - 1

            With SollDaAzzerare(i)
                ' Uses the Double literal 0.0# so each field receives an exact Double zero.
                .N = 0.0#
                .V = 0.0#
                .M = 0.0#
                .T = 0.0#
                .GammaPsiRit = 0.0#
                ' Both gamma factors are cleared along with the internal actions, so a reset
                ' record has every numeric field at zero.
                .GammaPsiTerm = 0.0#

            End With

        Next

    End Sub

    ''' <summary>
    ''' Opens the cloning window and returns at once, because Show is modeless; this form stays
    ''' usable while the cloning window is open.
    ''' </summary>
    Private Sub TSMnuClonaSollecit_Click(sender As Object, e As EventArgs) Handles TSMnuClonaSollecit.Click

        ' The current language is passed to the new window's constructor.
        Dim FrmCloneSollecit As New FormClonaSollecitazioni(CurrentLanguage)

        ' The new window becomes an MDI child of the same FormPrincipale parent as this form. It
        ' therefore opens inside the main window.
        FrmCloneSollecit.MdiParent = CType(MdiParent, FormPrincipale)
        FrmCloneSollecit.Show()

    End Sub

    ''' <summary>
    ''' After one confirmation, runs all six per-set resets in turn. Each one zeroes its own lists
    ''' and refreshes its own binding source, so every set is cleared and redrawn.
    ''' </summary>
    Private Sub ALLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ALLToolStripMenuItem.Click

        ' The dialog caption comes from the parent's NomeApp. If MdiParent is not a
        ' FormPrincipale, the cast throws InvalidCastException; if MdiParent is Nothing, reading
        ' NomeApp throws. Answering No, or closing the box, leaves all data untouched.
        If MsgBox(My.Resources.FormInpSollecitazioni_msg0, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F1()
            Call Reset_F2a()
            Call Reset_F2b()
            Call Reset_F2c()
            Call Reset_F3a()
            Call Reset_F3b()

        End If
    End Sub

    ''' <summary>
    ''' Each single-set handler follows the pattern of the ALL handler. It differs only in the
    ''' resource message shown and the one Reset_ routine it calls.
    ''' </summary>
    Private Sub Fase1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fase1ToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg1, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F1()

        End If
    End Sub

    Private Sub Fase2aToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fase2aToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg2, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F2a()

        End If
    End Sub

    Private Sub Fase2bToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fase2bToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg3, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F2b()

        End If

    End Sub

    Private Sub Fase2cToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fase2cToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg4, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F2c()
        End If
    End Sub

    Private Sub Fase3aToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fase3aToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg5, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F3a()

        End If
    End Sub

    Private Sub Fase3bToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fase3bToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg6, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_F3b()

        End If
    End Sub

    ''' <summary>
    ''' Zeroes the 16 F1 lists, four each for the SLF, SLSc, SLSf and SLUf groups, then refreshes
    ''' only the F1 binding source.
    ''' </summary>
    Private Sub Reset_F1()
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF1_Vmin)
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF1_Vmin)
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF1_Vmin)
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF1_Vmin)

        '   Rinfresco i dati a video
        CSolleBindiSource_F1.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Same work as Reset_F1 for the F2a lists, in a different group order. The order has no effect
    ''' on the result because each call only writes zeros into its own list.
    ''' </summary>
    Private Sub Reset_F2a()
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Vmin)
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Vmin)
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Vmin)
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Vmin)

        '   Rinfresco i dati a video
        CSolleBindiSource_F2a.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Zeroes the 16 F2b lists and refreshes the F2b binding source.
    ''' </summary>
    Private Sub Reset_F2b()
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Vmin)
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Vmin)
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Vmin)
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Vmin)

        '   Rinfresco i dati a video
        CSolleBindiSource_F2b.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Zeroes the 16 F2c lists and refreshes the F2c binding source.
    ''' </summary>
    Private Sub Reset_F2c()
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Vmin)
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Vmin)
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Vmin)
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Vmin)

        '   Rinfresco i dati a video
        CSolleBindiSource_F2c.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Zeroes the 16 F3a lists and refreshes the F3a binding source.
    ''' </summary>
    Private Sub Reset_F3a()
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Vmin)
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Vmin)
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Vmin)
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Vmin)

        '   Rinfresco i dati a video
        CSolleBindiSource_F3a.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Unlike the other sets, F3b keeps its SLF values in eight paired lists instead of four. This
    ''' routine therefore zeroes 20 lists and refreshes two binding sources.
    ''' </summary>
    Private Sub Reset_F3b()
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Vmin)
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Vmin)
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Vmin)
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmax_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmax_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmin_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmin_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmax_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmax_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmin_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmin_Vmin)
        '   Rinfresco i dati a video
        CSolleBindiSource_F3b.ResetBindings(False)
        ' The second source, F3bmin, is refreshed too, so the grid bound to it also shows the
        ' zeroed F3b values.
        CSolleBindiSource_F3bmin.ResetBindings(False)

    End Sub

    Private Sub InitializeLanguage(Language As String)
    End Sub

    ''' <summary>
    ''' Group-wide handlers follow the same confirm-then-reset pattern. Each clears one group in all
    ''' six sets at once.
    ''' </summary>
    Private Sub ULSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ULSToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg14, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_ULS()

        End If
    End Sub

    ''' <summary>
    ''' Clears the SLSc group in every set after confirmation.
    ''' </summary>
    Private Sub SLSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SLSToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg15, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_SLSc()

        End If
    End Sub

    ''' <summary>
    ''' Clears the SLSf group in every set after confirmation.
    ''' </summary>
    Private Sub SLSFreqToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SLSFreqToolStripMenuItem.Click

        If MsgBox(My.Resources.FormInpSollecitazioni_msg16, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_SLSf()

        End If
    End Sub

    ''' <summary>
    ''' Clears the SLF group in every set, including the eight paired F3b lists, after confirmation.
    ''' </summary>
    Private Sub FatigueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FatigueToolStripMenuItem.Click
        If MsgBox(My.Resources.FormInpSollecitazioni_msg17, MsgBoxStyle.Information + MsgBoxStyle.YesNo, CType(MdiParent, FormPrincipale).NomeApp) = MsgBoxResult.Yes Then

            Call Reset_SLF()

        End If
    End Sub

    ''' <summary>
    ''' Zeroes the 24 SLUf lists, four per set across F1 to F3b. It then refreshes the six per-set
    ''' binding sources; F3bmin is not refreshed here.
    ''' </summary>
    Private Sub Reset_ULS()
        '   SLUf
        Azzera_Sollecitazioni(SLUf_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF1_Vmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2a_Vmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2b_Vmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF2c_Vmin)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3a_Vmin)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Mmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Mmin)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Vmax)
        Azzera_Sollecitazioni(SLUf_InpSollF3b_Vmin)

        ' Rinfresco i dati a video
        CSolleBindiSource_F1.ResetBindings(False)
        ' One refresh per set is needed because the zeroed lists sit behind six different binding
        ' sources.
        CSolleBindiSource_F2a.ResetBindings(False)
        CSolleBindiSource_F2b.ResetBindings(False)
        CSolleBindiSource_F2c.ResetBindings(False)
        CSolleBindiSource_F3a.ResetBindings(False)
        CSolleBindiSource_F3b.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Zeroes the 24 SLSc lists across the six sets and refreshes the six per-set binding sources.
    ''' </summary>
    Private Sub Reset_SLSc()
        '   SLSc
        Azzera_Sollecitazioni(SLSc_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF1_Vmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2a_Vmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2b_Vmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF2c_Vmin)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3a_Vmin)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Mmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Mmin)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Vmax)
        Azzera_Sollecitazioni(SLSc_InpSollF3b_Vmin)

        ' Rinfresco i dati a video
        CSolleBindiSource_F1.ResetBindings(False)
        CSolleBindiSource_F2a.ResetBindings(False)
        CSolleBindiSource_F2b.ResetBindings(False)
        CSolleBindiSource_F2c.ResetBindings(False)
        CSolleBindiSource_F3a.ResetBindings(False)
        CSolleBindiSource_F3b.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Zeroes the 24 SLSf lists across the six sets and refreshes the six per-set binding sources.
    ''' </summary>
    Private Sub Reset_SLSf()
        '   SLSf
        Azzera_Sollecitazioni(SLSf_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF1_Vmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2a_Vmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2b_Vmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF2c_Vmin)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3a_Vmin)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Mmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Mmin)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Vmax)
        Azzera_Sollecitazioni(SLSf_InpSollF3b_Vmin)

        ' Rinfresco i dati a video
        CSolleBindiSource_F1.ResetBindings(False)
        CSolleBindiSource_F2a.ResetBindings(False)
        CSolleBindiSource_F2b.ResetBindings(False)
        CSolleBindiSource_F2c.ResetBindings(False)
        CSolleBindiSource_F3a.ResetBindings(False)
        CSolleBindiSource_F3b.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Zeroes 28 SLF lists: four each for F1 to F3a plus the eight paired F3b lists. It is the only
    ''' group routine that also refreshes F3bmin.
    ''' </summary>
    Private Sub Reset_SLF()
        '   SLF
        Azzera_Sollecitazioni(SLF_InpSollF1_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF1_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF1_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF1_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF2a_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF2b_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF2c_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF3a_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmax_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmax_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmin_Mmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Mmin_Mmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmax_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmax_Vmin)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmin_Vmax)
        Azzera_Sollecitazioni(SLF_InpSollF3b_Vmin_Vmin)
        ' Rinfresco i dati a video
        CSolleBindiSource_F1.ResetBindings(False)
        CSolleBindiSource_F2a.ResetBindings(False)
        CSolleBindiSource_F2b.ResetBindings(False)
        CSolleBindiSource_F2c.ResetBindings(False)
        CSolleBindiSource_F3a.ResetBindings(False)
        CSolleBindiSource_F3b.ResetBindings(False)
        CSolleBindiSource_F3bmin.ResetBindings(False)
    End Sub


    ''' <summary>
    ''' Per fixare un problema nelle finestre MDIChild con il MenuStrip
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Win32 class style CS_NOCLOSE, which removes Close from the window's system menu.
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As CreateParams = MyBase.CreateParams
            ' OR-ing the flag onto the base class style keeps every style Windows Forms already
            ' set and only adds this one bit.
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

End Class
