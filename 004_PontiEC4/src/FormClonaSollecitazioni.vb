''' <summary>
''' Copies the load effects (N, V, M, T and the gamma-psi factors of every limit state, phase and
''' combination) of one section to the sections chosen.
''' </summary>
Public Class FormClonaSollecitazioni

    Private CurrentLanguage As String

    Public Sub New(ByVal Language As String)
        InitializeComponent()
        CurrentLanguage = Language
    End Sub

    ''' <summary>
    ''' The form reads frmSollec through MdiParent here and in ListeSollecitazioni, so it must be
    ''' shown as an MDI child of FormPrincipale.
    ''' </summary>
    Private Sub FormClonaSollecitazioni_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The section names in the order of the load-effect lists.
        For Each Soll As CSollecitazioni In CType(MdiParent, FormPrincipale).frmSollec.SLUf_InpSollF1_Mmax
            ' The combo and the checked list are filled from the same list in the same order, so
            ' an item's index in either control is the section's index in every one of the
            ' load-effect lists.
            CmbOrigine.Items.Add(Soll.NomeSezione)
            ChkLstDestinazione.Items.Add(Soll.NomeSezione)
        Next
    End Sub

    ''' <summary>
    ''' The 100 load-effect lists of FormInpSollecitazioni, all indexed by section.
    ''' </summary>
    Private Function ListeSollecitazioni() As List(Of CSollecitazioni)()
        With CType(MdiParent, FormPrincipale).frmSollec
            ' SLUf, SLSc and SLSf give 24 lists each (phases 1, 2a, 2b, 2c, 3a, 3b for Mmax, Mmin,
            ' Vmax, Vmin); SLF gives 28 because its phase 3b has two lists per extreme, so 3 × 24
            ' + 28 = 100; the order of the array does not matter to ClonaSollecitazioni, since
            ' every list is copied with the same indices.
            Return New List(Of CSollecitazioni)() { _
                .SLUf_InpSollF1_Mmax, .SLUf_InpSollF2a_Mmax, .SLUf_InpSollF2b_Mmax, .SLUf_InpSollF2c_Mmax, _
                .SLUf_InpSollF3a_Mmax, .SLUf_InpSollF3b_Mmax, .SLUf_InpSollF1_Mmin, .SLUf_InpSollF2a_Mmin, _
                .SLUf_InpSollF2b_Mmin, .SLUf_InpSollF2c_Mmin, .SLUf_InpSollF3a_Mmin, .SLUf_InpSollF3b_Mmin, _
                .SLUf_InpSollF1_Vmax, .SLUf_InpSollF2a_Vmax, .SLUf_InpSollF2b_Vmax, .SLUf_InpSollF2c_Vmax, _
                .SLUf_InpSollF3a_Vmax, .SLUf_InpSollF3b_Vmax, .SLUf_InpSollF1_Vmin, .SLUf_InpSollF2a_Vmin, _
                .SLUf_InpSollF2b_Vmin, .SLUf_InpSollF2c_Vmin, .SLUf_InpSollF3a_Vmin, .SLUf_InpSollF3b_Vmin, _
                .SLSc_InpSollF1_Mmax, .SLSc_InpSollF2a_Mmax, .SLSc_InpSollF2b_Mmax, .SLSc_InpSollF2c_Mmax, _
                .SLSc_InpSollF3a_Mmax, .SLSc_InpSollF3b_Mmax, .SLSc_InpSollF1_Mmin, .SLSc_InpSollF2a_Mmin, _
                .SLSc_InpSollF2b_Mmin, .SLSc_InpSollF2c_Mmin, .SLSc_InpSollF3a_Mmin, .SLSc_InpSollF3b_Mmin, _
                .SLSc_InpSollF1_Vmax, .SLSc_InpSollF2a_Vmax, .SLSc_InpSollF2b_Vmax, .SLSc_InpSollF2c_Vmax, _
                .SLSc_InpSollF3a_Vmax, .SLSc_InpSollF3b_Vmax, .SLSc_InpSollF1_Vmin, .SLSc_InpSollF2a_Vmin, _
                .SLSc_InpSollF2b_Vmin, .SLSc_InpSollF2c_Vmin, .SLSc_InpSollF3a_Vmin, .SLSc_InpSollF3b_Vmin, _
                .SLF_InpSollF1_Mmax, .SLF_InpSollF2a_Mmax, .SLF_InpSollF2b_Mmax, .SLF_InpSollF2c_Mmax, _
                .SLF_InpSollF3a_Mmax, .SLF_InpSollF3b_Mmax_Mmax, .SLF_InpSollF3b_Mmax_Mmin, .SLF_InpSollF1_Mmin, _
                .SLF_InpSollF2a_Mmin, .SLF_InpSollF2b_Mmin, .SLF_InpSollF2c_Mmin, .SLF_InpSollF3a_Mmin, _
                .SLF_InpSollF3b_Mmin_Mmax, .SLF_InpSollF3b_Mmin_Mmin, .SLF_InpSollF1_Vmax, .SLF_InpSollF2a_Vmax, _
                .SLF_InpSollF2b_Vmax, .SLF_InpSollF2c_Vmax, .SLF_InpSollF3a_Vmax, .SLF_InpSollF3b_Vmax_Vmax, _
                .SLF_InpSollF3b_Vmax_Vmin, .SLF_InpSollF1_Vmin, .SLF_InpSollF2a_Vmin, .SLF_InpSollF2b_Vmin, _
                .SLF_InpSollF2c_Vmin, .SLF_InpSollF3a_Vmin, .SLF_InpSollF3b_Vmin_Vmax, .SLF_InpSollF3b_Vmin_Vmin, _
                .SLSf_InpSollF1_Mmax, .SLSf_InpSollF2a_Mmax, .SLSf_InpSollF2b_Mmax, .SLSf_InpSollF2c_Mmax, _
                .SLSf_InpSollF3a_Mmax, .SLSf_InpSollF3b_Mmax, .SLSf_InpSollF1_Mmin, .SLSf_InpSollF2a_Mmin, _
                .SLSf_InpSollF2b_Mmin, .SLSf_InpSollF2c_Mmin, .SLSf_InpSollF3a_Mmin, .SLSf_InpSollF3b_Mmin, _
                .SLSf_InpSollF1_Vmax, .SLSf_InpSollF2a_Vmax, .SLSf_InpSollF2b_Vmax, .SLSf_InpSollF2c_Vmax, _
                .SLSf_InpSollF3a_Vmax, .SLSf_InpSollF3b_Vmax, .SLSf_InpSollF1_Vmin, .SLSf_InpSollF2a_Vmin, _
                .SLSf_InpSollF2b_Vmin, .SLSf_InpSollF2c_Vmin, .SLSf_InpSollF3a_Vmin, .SLSf_InpSollF3b_Vmin}
        End With
    End Function

    ''' <summary>
    ''' Copies the load effects of section idOrigine to each section in idDestinazioni.
    ''' </summary>
    Public Sub ClonaSollecitazioni(ByVal idOrigine As Integer, ByVal idDestinazioni As List(Of Integer))
        With CType(MdiParent, FormPrincipale)
            ' Outer loop over the lists, inner over the destinations: each pair makes one
            ' Clona_Sollecitazioni call, so 3 destinations give 300 calls, each from the origin's
            ' entry of that list to the destination's entry.
            For Each Lista As List(Of CSollecitazioni) In ListeSollecitazioni()
                For Each idDest As Integer In idDestinazioni
                    .frmSollec.Clona_Sollecitazioni(Lista(idOrigine), Lista(idDest))
                Next
            Next
            ' Set once, after every list and destination has been copied.
            .NecessarioRicalcolo = True
        End With
    End Sub

    Private Sub CmdClona_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdClona.Click
        Dim idDestinazioni As New List(Of Integer)
        ' Checked indices are section indices by the order built in Load; the origin is dropped so
        ' a section is never copied onto itself.
        For Each idDest As Integer In ChkLstDestinazione.CheckedIndices
            If idDest <> CmbOrigine.SelectedIndex Then idDestinazioni.Add(idDest)
        Next
        ' The message shows both when no origin is chosen and when the only checked section is the
        ' origin itself, e.g. origin 2 with only item 2 checked leaves the list empty.
        If CmbOrigine.SelectedIndex < 0 Or idDestinazioni.Count = 0 Then
            MsgBox(My.Resources.FormClonaSollecitazioni_Msg1, MsgBoxStyle.Exclamation, CType(MdiParent, FormPrincipale).NomeApp)
            Exit Sub
        End If
        ClonaSollecitazioni(CmbOrigine.SelectedIndex, idDestinazioni)
        ' The form closes only after a copy; after the message it stays open so the choice can be
        ' corrected.
        Close()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Close()
    End Sub

End Class
