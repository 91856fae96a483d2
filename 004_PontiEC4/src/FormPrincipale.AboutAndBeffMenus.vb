Partial Public Class FormPrincipale

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the info dialog modally with the protection object and application name, so this
        ' handler returns only after the dialog closes.
        Call (New FormInfo(Protezione, NomeApp)).ShowDialog()
    End Sub

    Private Sub CalcBeffToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CalcBeffToolStripMenuItem.Click
        ' Using disposes the dialog once ShowDialog returns.
        Using f As New FormCalcBeff(SezCarattBeff)
            f.ShowDialog()
        End Using
    End Sub

End Class
