''' <summary>
''' Copies one ConcioInput entry's stress, thickness and eks values onto other entries chosen by the
''' user. Both lists are filled once with the entry names from the main window's geometry form, in
''' ConcioInput order, so a list position doubles as a ConcioInput index. OK asks for a Yes before
''' copying anything.
''' </summary>
Public Class FormCloneFatigueDetails

    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        Dim sc As New Integer
        ' Without a source nothing happens; with no destinations selected the loop copies nothing,
        ' yet the success message still appears.
        If LstSource.SelectedIndex < 0 Then Exit Sub
        sc = MsgBox(My.Resources.FormCloneFatigueDetails_Msg1, MsgBoxStyle.YesNo + MsgBoxStyle.Information, CType(MdiParent, FormPrincipale).NomeApp)
        If sc = vbYes Then
            ' Valid as a ConcioInput index only because the Activated handler added the names in
            ' that same order.
            Dim IdSource As Integer = LstSource.SelectedIndex
            Dim frmG As FormInpGeometria
            frmG = CType(MdiParent, FormPrincipale).frmGeometria
            ' Example: source 0 with destinations 1 and 3 selected gives entries 1 and 3 the
            ' values of entry 0, leaving entry 2 untouched; selecting the source itself rewrites
            ' it unchanged.
            For index As Integer = 0 To LstDestination.Items.Count - 1 Step 1
                If LstDestination.SelectedIndices.Contains(index) Then
                    ' Only the fields assigned below are copied; any other field of the
                    ' destination keeps its value.
                    frmG.ConcioInput(index).DsigmaRs_Psup = frmG.ConcioInput(IdSource).DsigmaRs_Psup
                    frmG.ConcioInput(index).DsigmaRs_Pinf = frmG.ConcioInput(IdSource).DsigmaRs_Pinf
                    '
                    frmG.ConcioInput(index).DTauRs_Web = frmG.ConcioInput(IdSource).DTauRs_Web
                    frmG.ConcioInput(index).DsigmaRsk_PPsup = frmG.ConcioInput(IdSource).DsigmaRsk_PPsup
                    frmG.ConcioInput(index).tks1_PPsup = frmG.ConcioInput(IdSource).tks1_PPsup
                    frmG.ConcioInput(index).tks2_PPsup = frmG.ConcioInput(IdSource).tks2_PPsup
                    frmG.ConcioInput(index).eks_PPsup = frmG.ConcioInput(IdSource).eks_PPsup
                    '
                    frmG.ConcioInput(index).DsigmaRsk_PPinf = frmG.ConcioInput(IdSource).DsigmaRsk_PPinf
                    frmG.ConcioInput(index).tks1_PPinf = frmG.ConcioInput(IdSource).tks1_PPinf
                    frmG.ConcioInput(index).tks2_PPinf = frmG.ConcioInput(IdSource).tks2_PPinf
                    frmG.ConcioInput(index).eks_PPinf = frmG.ConcioInput(IdSource).eks_PPinf
                    '
                    frmG.ConcioInput(index).DsigmaRs_WPsup = frmG.ConcioInput(IdSource).DsigmaRs_WPsup
                    frmG.ConcioInput(index).DsigmaRs_WPinf = frmG.ConcioInput(IdSource).DsigmaRs_WPinf
                    frmG.ConcioInput(index).DsigmaRs_VStiffW = frmG.ConcioInput(IdSource).DsigmaRs_VStiffW
                    frmG.ConcioInput(index).DsigmaRs_VStiffPsup = frmG.ConcioInput(IdSource).DsigmaRs_VStiffPsup
                    frmG.ConcioInput(index).DsigmaRs_VStiffPinf = frmG.ConcioInput(IdSource).DsigmaRs_VStiffPinf
                    frmG.ConcioInput(index).DsigmaRs_LStiffW = frmG.ConcioInput(IdSource).DsigmaRs_LStiffW
                End If
            Next
            MsgBox(My.Resources.FormCloneFatigueDetails_Msg2, MsgBoxStyle.Information, CType(MdiParent, FormPrincipale).NomeApp)
            Me.Close()
            frmG = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes without copying anything.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub FormCloneFatigueDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim c As Integer
        Dim NomeConcio As String
        ' Activated fires each time the form regains focus, so this guard fills the lists only
        ' once, preventing duplicate names.
        If LstSource.Items.Count > 0 Then Exit Sub
        With CType(MdiParent, FormPrincipale)
            For c = 0 To .frmGeometria.ConcioInput.Count - 1
                NomeConcio = .frmGeometria.ConcioInput(c).Nome
                LstSource.Items.Add(NomeConcio)
                LstDestination.Items.Add(NomeConcio)
            Next
        End With
    End Sub

End Class
