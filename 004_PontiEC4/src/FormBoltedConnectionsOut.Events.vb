Partial Public Class FormBoltedConnectionsOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The lists are stored as references, not copies; the Activated handler later passes these
    ''' same list objects to Service.UpdateConnections.
    ''' </summary>
    Public Sub New(ByVal inpSections As List(Of CSezioneFase), ByVal inp_ConnectTopFl As List(Of CConnection), ByVal inp_ConnectBotFl As List(Of CConnection), ByVal inp_ConnectWeb As List(Of CConnection), ByVal inp_Materials As CConnectMaterials)

        InitializeComponent()

        NomeApp = "PontiEC4"
        Me.Sections = inpSections
        Me.ConnectTopFl = inp_ConnectTopFl
        Me.ConnectBotFl = inp_ConnectBotFl
        Me.ConnectWeb = inp_ConnectWeb
        Me.Materials = inp_Materials

    End Sub

    ''' <summary>
    ''' Rebuilds the summary from the current sections and shows again the detail of the last
    ''' chosen row (the first one when that row is gone).
    ''' </summary>
    Private Sub FormBoltedConnectionsOut_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the three lists are run through
        ' Service.UpdateConnections with the current sections and the summary is rebuilt before a
        ' row is shown again.
        Service.UpdateConnections(Sections, ConnectTopFl)
        Service.UpdateConnections(Sections, ConnectBotFl)
        Service.UpdateConnections(Sections, ConnectWeb)
        FillSummary()
        If DGVSummary.RowCount > 0 Then
            ' The summary may now have fewer rows than before, for example after sections were
            ' removed; a remembered index past the end falls back to row 0.
            If LastIdRowSelectDGVsummury >= DGVSummary.RowCount Then LastIdRowSelectDGVsummury = 0
            ShowDetail(LastIdRowSelectDGVsummury, LastIdColSelectDGVsummury)
        Else
            DGVDetail.Rows.Clear()
        End If
    End Sub

    Private Sub DGVSummary_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVSummary.CellClick
        ' RowIndex is -1 on the column header, which is ignored; ColumnIndex is -1 on the row
        ' header and is clamped to 0, so DGVSummary(cl, rw) in ShowDetail names a real cell.
        If e.RowIndex >= 0 Then ShowDetail(e.RowIndex, Math.Max(e.ColumnIndex, 0))
    End Sub

    ''' <summary>
    ''' Summary row r is connection r \ 12 and force case (r Mod 12) \ 3.
    ''' </summary>
    Private Sub ShowDetail(ByVal rw As Integer, ByVal cl As Integer)
        LastIdRowSelectDGVsummury = rw
        LastIdColSelectDGVsummury = cl
        ' Each connection takes 12 summary rows, 3 per force case: row 17 gives connection 17 \ 12
        ' = 1 and force case (17 Mod 12) \ 3 = 5 \ 3 = 1.
        LastIdConnections = rw \ 12
        LastForceMomentsRef = CType((rw Mod 12) \ 3, ForceMomentsRefType)
        ' Moving CurrentCell keeps the grid highlight on the row whose detail is shown, also when
        ' the call comes from Activated rather than a click.
        DGVSummary.CurrentCell = DGVSummary(cl, rw)
        FillDetail(LastIdConnections, LastForceMomentsRef)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        ' SourceControl is the control the context menu was opened on, so the copy takes whichever
        ' grid the menu came from.
        Funzioni.CopyDatagridView(CType(CMnuStripCopyPaste.SourceControl, DataGridView))
    End Sub

End Class
