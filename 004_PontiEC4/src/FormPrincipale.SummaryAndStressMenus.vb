Partial Public Class FormPrincipale

    ''' <summary>
    ''' Each click builds a new summary form and stores it in frmRiepilogoCarGeom, so the field
    ''' refers only to the most recently opened one. Setting MdiParent before Show makes the form
    ''' open inside this main window.
    ''' </summary>
    Private Sub RiepDatiGeomTSMnuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RiepDatiGeomTSMnuItem.Click
        frmRiepilogoCarGeom = New FormOutRiepilogoDatiInput(Lingua)
        frmRiepilogoCarGeom.MdiParent = Me
        frmRiepilogoCarGeom.Show()
    End Sub

    ' Shrinkage or thermal: the same table, for the item clicked
    Private Sub RitiroToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RitiroToolStripMenuItem.Click, TermicaToolStripMenuItem.Click
        ' The Boolean argument is True when the shrinkage item raised the event and False when the
        ' thermal item did.
        frmTabellaDTeq = New FormOutDTequiv(Lingua, sender Is RitiroToolStripMenuItem)
        frmTabellaDTeq.MdiParent = Me
        frmTabellaDTeq.Show()
    End Sub

    Private Sub GraficiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GraficiToolStripMenuItem.Click
        frmGraf = New FormGrafici(Lingua)
        frmGraf.MdiParent = Me
        frmGraf.Show()
    End Sub

    Private Sub TabulateStressesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabulateStressesToolStripMenuItem.Click
        ' GetFileName strips any folder from the suggested name, so the dialog proposes only a
        ' file name. For example, a project path ending in bridge gives bridge_stresses.out.
        Dim SFD As New SaveFileDialog With {.Filter = My.Resources.FileDialog_FilterOUT, .FileName = IO.Path.GetFileName(NomeProgettoNoExtension & "_stresses.out")}
        If SFD.ShowDialog(Me) = DialogResult.OK Then TabulaTensioni(SFD.FileName)
    End Sub

    ''' <summary>
    ''' Writes to NFile the stress table of the output form for every section and combination.
    ''' </summary>
    Friend Sub TabulaTensioni(ByVal NFile As String)
        ' The file is removed first because the loops below pass the same NFile to
        ' PlotDGVinTextFiles for every section and combination pair.
        Funzioni.DeleteFile(NFile)
        frmOutput.Activate()
        frmOutput.TabVerifiche.SelectedTab = frmOutput.TabTensioni
        For i As Integer = 0 To frmOutput.LstSezioni.Items.Count - 1
            ' DGVTensioni is read after each change of selection, so each table written is
            ' whatever the grid shows for that pair. Its heading joins the section and combination
            ' texts with a comma and a space.
            frmOutput.LstSezioni.SelectedIndex = i
            For j As Integer = 0 To frmOutput.ListComb.Items.Count - 1
                frmOutput.ListComb.SelectedIndex = j
                Funzioni.PlotDGVinTextFiles(frmOutput.LstSezioni.Text & ", " & frmOutput.ListComb.Text, frmOutput.DGVTensioni, NFile)
            Next
        Next
    End Sub

End Class
