Partial Public Class FormPrincipale

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        Call (New FormInfo(Protezione, NomeApp)).ShowDialog()
    End Sub

    Private Sub CalcBeffToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CalcBeffToolStripMenuItem.Click
        Call (New FormCalcBeff(SezCarattBeff)).ShowDialog()
    End Sub

End Class
