Partial Public Class FormBoltedConnectionsOut

    ''' <summary>
    ''' Writes the bolted connections report with the options, language and fonts of the report
    ''' window (FormPrincipale.frmReport).
    ''' </summary>
    Private Sub ReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportToolStripMenuItem.Click
        SaveFileDialog.Filter = My.Resources.FileDialog_FilterRTF
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            With CType(MdiParent, FormPrincipale).frmReport
                CreateReportConnection(SaveFileDialog.FileName, ConnectTopFl, ConnectBotFl, ConnectWeb, Materials, .ReportConnectOptions, .IdLanguage, .GetReportSettings())
            End With
        End If
    End Sub

End Class
