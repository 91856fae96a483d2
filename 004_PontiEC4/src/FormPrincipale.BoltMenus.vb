Partial Public Class FormPrincipale

    ''' <summary>
    ''' Each click builds a new input window over the current section, materials and connection
    ''' lists, replacing whatever frmBoltConnections held before.
    ''' </summary>
    Private Sub BoltInputToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BoltInputToolStripMenuItem.Click
        frmBoltConnections = New FormBoltedConnections(SezioneF3b, Materials, ConnectTopFl, ConnectBotFl, ConnectWeb)
        frmBoltConnections.MdiParent = Me
        frmBoltConnections.Show()
    End Sub

    ''' <summary>
    ''' Takes the same data as the input window but with Materials last; the command-line report
    ''' builds this window the same way for its summary table.
    ''' </summary>
    Private Sub BoltOutputToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BoltOutputToolStripMenuItem.Click
        frmBoltConnectionsOut = New FormBoltedConnectionsOut(SezioneF3b, ConnectTopFl, ConnectBotFl, ConnectWeb, Materials)
        frmBoltConnectionsOut.MdiParent = Me
        frmBoltConnectionsOut.Show()
    End Sub

End Class
