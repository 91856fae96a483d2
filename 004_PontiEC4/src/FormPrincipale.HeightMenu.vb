Partial Public Class FormPrincipale

    Private Sub HmetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HmetToolStripMenuItem.Click
        ' SectionHeights is edited in a modal dialog, and recalculation is flagged however the
        ' dialog closes.
        Call (New FormHeightVariation(SectionHeights)).ShowDialog()
        NecessarioRicalcolo = True
    End Sub

End Class
