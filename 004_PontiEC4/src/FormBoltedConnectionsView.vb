''' <summary>
''' Shows the bolted splice of two girder sections (top flange, web and bottom flange connections)
''' as a drawing that can be zoomed, panned, saved as a bitmap or exported to DXF. Geometry is kept
''' in three pairs of line/hole lists: the global lists hold model coordinates built by
''' DefineDrawing, the PicBox lists hold the screen coordinates currently shown, and the Zoom lists
''' receive the output of each zoom step. Load, refresh and resize rebuild the PicBox lists from the
''' global ones, which resets any zoom or pan. Wheel and drag handlers transform the PicBox lists in
''' place, so each step builds on the previous one. DXF export always reads the global lists, so it
''' is unaffected by the on-screen view.
''' </summary>
Public Class FormBoltedConnectionsView
    Public TopFlange As CConnection
    Public Web As CConnection
    Public BotFlange As CConnection
    ''' <summary>
    ''' Both sections are replaced in the constructor by those of the top flange connection, so the
    ''' web and bottom flange sections are never read here.
    ''' </summary>
    Public SezL As New CSezioneFase
    Public SezR As New CSezioneFase
    Public ConnctionMaterial As New CConnectMaterials
    Private LinesGlobalRif As New List(Of Cline)
    Private HolesGlobalRif As New List(Of CHoles)
    Private LinesPicBoxRif As New List(Of Cline)
    Private HolesPicBoxRif As New List(Of CHoles)
    ''' <summary>
    ''' Scratch output of DrawZoomInPicBox, copied into the PicBox lists after every wheel step.
    ''' </summary>
    Private ZoomLinesPicBoxRif As New List(Of Cline)
    Private ZoomHolesPicBoxRif As New List(Of CHoles)
    ''' <summary>
    ''' Set on left mouse down; PanMovingPoint holds the total offset from it, not the latest mouse
    ''' position.
    ''' </summary>
    Private PanStartingPoint As CPoint
    Private PanMovingPoint As CPoint

    Public Sub New(ByVal TpFl As CConnection, Wb As CConnection, ByVal BtFl As CConnection,
                   ByVal ConncMat As CConnectMaterials)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        TopFlange = TpFl
        Web = Wb
        BotFlange = BtFl
        SezL = TpFl.SezL
        SezR = TpFl.SezR
        ConnctionMaterial = ConncMat
    End Sub

    ''' <summary>
    ''' Also runs on form Load, which fills the global lists before any other handler needs them;
    ''' mapping again from global coordinates discards the current zoom and pan.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click, TsbResize.Click, MyBase.Load
        DefineDrawing(LinesGlobalRif, HolesGlobalRif, TopFlange, Web, BotFlange, SezL, SezR)
        DrawInPictureBox(PicViewConnection, LinesGlobalRif, HolesGlobalRif, LinesPicBoxRif, HolesPicBoxRif)
    End Sub

    Private Sub PicViewConnection_MouseEnter(sender As Object, e As EventArgs) Handles PicViewConnection.MouseEnter
        ' The wheel event goes to the focused control, so the picture box must take focus before
        ' it can zoom.
        PicViewConnection.Focus()
    End Sub

    Private Sub PicViewConnection_MouseWheel(sender As Object, e As MouseEventArgs) Handles PicViewConnection.MouseWheel
        ' One notch gives a factor of 1.2 (wheel forward) or 0.8 (wheel back). Because each factor
        ' is applied to the already zoomed lists, steps compound: two notches forward give 1.44,
        ' and one forward then one back gives 0.96 rather than 1.
        Dim ZoomFactor As Single = 1
        If e.Delta > 0 Then
            ZoomFactor += 0.2
        Else
            ZoomFactor -= 0.2
        End If
        Dim UserZoomCenter As New CPoint(e.X, e.Y)
        DrawZoomInPicBox(PicViewConnection, LinesPicBoxRif, HolesPicBoxRif, UserZoomCenter, ZoomFactor,
                         ZoomLinesPicBoxRif, ZoomHolesPicBoxRif)
        ' The zoomed geometry becomes the new current view, so the next zoom or pan starts from
        ' it.
        LinesPicBoxRif.Clear()
        HolesPicBoxRif.Clear()
        For i = 0 To ZoomLinesPicBoxRif.Count - 1
            LinesPicBoxRif.Add(ZoomLinesPicBoxRif(i))
        Next
        For i = 0 To ZoomHolesPicBoxRif.Count - 1
            HolesPicBoxRif.Add(ZoomHolesPicBoxRif(i))
        Next
        Application.DoEvents()
    End Sub

    Private Sub PicViewConnection_MouseDown(sender As Object, e As MouseEventArgs) Handles PicViewConnection.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PanStartingPoint = New CPoint(e.X, e.Y)
            ' Cleared so a click without a drag leaves PanMovingPoint empty, and MouseUp then does
            ' nothing.
            PanMovingPoint = Nothing
        End If
    End Sub
    Private Sub PicViewConnection_MouseMove(sender As Object, e As MouseEventArgs) Handles PicViewConnection.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Total displacement since the press: pressing at (100,50) and moving to (130,40)
            ' gives (30,-10). Nothing is redrawn during the drag.
            PanMovingPoint = New CPoint(e.X - PanStartingPoint.X, e.Y - PanStartingPoint.Y)
        End If
    End Sub

    Private Sub PicViewConnection_MouseUp(sender As Object, e As MouseEventArgs) Handles PicViewConnection.MouseUp
        If PanMovingPoint IsNot Nothing AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            ' The whole view is redrawn once on release, shifted by the drag offset, on a new
            ' white bitmap sized to the picture box.
            Dim myBitmap As New Bitmap(PicViewConnection.Width, PicViewConnection.Height)
            Dim myGraphic As Graphics = Graphics.FromImage(myBitmap)
            Dim MovLines As New List(Of Cline)
            Dim MovHoles As New List(Of CHoles)
            myGraphic.Clear(Color.White)
            MovLines = MovedLines(LinesPicBoxRif, PanMovingPoint)
            MovHoles = MovedHoles(HolesPicBoxRif, PanMovingPoint)

            DrawLines(MovLines, myGraphic)
            DrawHoles(MovHoles, myGraphic)

            Dim OldImage As Image = PicViewConnection.Image
            PicViewConnection.Image = myBitmap
            ' The previous bitmap is disposed after it is swapped out, so repeated pans do not
            ' keep old images alive.
            If OldImage IsNot Nothing Then OldImage.Dispose()
            myGraphic.Dispose()

            ' The shifted geometry becomes the current view for later zoom and pan steps.
            LinesPicBoxRif.Clear()
            HolesPicBoxRif.Clear()
            For i = 0 To MovLines.Count - 1
                LinesPicBoxRif.Add(MovLines(i))
            Next
            For i = 0 To MovHoles.Count - 1
                HolesPicBoxRif.Add(MovHoles(i))
            Next
        End If
    End Sub

    Private Sub EsportaDxf(FlName As String)
        Dim d As CDxf.DxfColor

        ' Crea un nuovo "blocco":
        Try
            Dim DX As CDxf
            DX = New CDxf(FlName)

            ' Lines drawn with the thick pen become yellow in the DXF, and all others white.
            For Each Line As Cline In LinesGlobalRif
                If Line.TypePen = TypeOfPen.ContBlackThick2 Then
                    d = CDxf.DxfColor.yellow
                Else
                    d = CDxf.DxfColor.white
                End If
                DX.Line(Line.xi, Line.yi, 0, Line.xj, Line.yj, 0, 0, d)
            Next

            For Each Hole As CHoles In HolesGlobalRif
                ' Each hole becomes a circle plus a red cross whose arms reach 1.05 diameters from
                ' the centre on each side.
                DX.Circle(Hole.Diameter, Hole.Center.X, Hole.Center.Y, 0, 0)
                DX.Line(Hole.Center.X - 1.05 * Hole.Diameter, Hole.Center.Y, 0,
                        Hole.Center.X + 1.05 * Hole.Diameter, Hole.Center.Y, 0, 0, CDxf.DxfColor.red)
                DX.Line(Hole.Center.X, Hole.Center.Y - 1.05 * Hole.Diameter, 0,
                        Hole.Center.X, Hole.Center.Y + 1.05 * Hole.Diameter, 0, 0, CDxf.DxfColor.red)
            Next
            ' The legend is placed at x=1500, starting at y=1650 and moving down 50 per line with
            ' text height 25. The friction coefficient is added only when IdCategory is greater
            ' than zero.
            DX.Text(My.Resources.FrmBolConnecView_2 & ConnctionMaterial.Category _
                    & IIf(ConnctionMaterial.IdCategory > 0, " (mi=" & ConnctionMaterial.mu & ")", ""), 1500, 1650, 0, 25,
                    "STANDARD", "0", CDxf.DxfColor.white)
            DX.Text(My.Resources.FormBoltedConnectionsOut_Msg15 & " " &
                    My.Resources.FormBoltedConnectionsOut_Msg16 & " " & ConnctionMaterial.Classe, 1500, 1600, 0, 25,
                    "STANDARD", "0", CDxf.DxfColor.white)
            DX.Text(My.Resources.FrmBolConnecView_0 & " " & ConnctionMaterial.SteelGrade_Plates, 1500, 1550, 0, 25,
                    "STANDARD", "0", CDxf.DxfColor.white)
            DX.Text(My.Resources.FormBoltedConnectionsOut_Msg167 & ":  M" & TopFlange.d & ", d0=" & TopFlange.d0 _
                    & "mm, " & My.Resources.FrmBolConnecView_0 & " t=" & TopFlange.tc & "mm, " _
                    & My.Resources.FrmBolConnecView_1 & " t=" & TopFlange.timbSX & "mm(L) " _
                    & TopFlange.timbDX & "mm(R)", 1500, 1500, 0, 25, "STANDARD", "0", CDxf.DxfColor.white)
            DX.Text(My.Resources.FormBoltedConnectionsOut_Msg168 & ":  M" & Web.d & ", d0=" & Web.d0 _
                    & "mm, " & My.Resources.FrmBolConnecView_0 & " t=" & Web.tc & "mm, " _
                    & My.Resources.FrmBolConnecView_1 & " t=" & Web.timbSX & "mm(L) " _
                    & Web.timbDX & "mm(R)", 1500, 1450, 0, 25, "STANDARD", "0", CDxf.DxfColor.white)
            DX.Text(My.Resources.FormBoltedConnectionsOut_Msg169 & ":  M" & BotFlange.d & ", d0=" & BotFlange.d0 _
                    & "mm, " & My.Resources.FrmBolConnecView_0 & " t=" & BotFlange.tc & "mm, " _
                    & My.Resources.FrmBolConnecView_1 & " t=" & BotFlange.timbSX & "mm(L) " _
                    & BotFlange.timbDX & "mm(R)", 1500, 1400, 0, 25, "STANDARD", "0", CDxf.DxfColor.white)
            DX.Close()
            MsgBox(My.Resources.DxfCreated, MsgBoxStyle.Information, Application.ProductName)
        Catch ex As Exception
            MsgBox(My.Resources.DxfNotCreated, MsgBoxStyle.Information, Application.ProductName)
        End Try
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click, TsbExportDxf.Click
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Settings.CurrentDirectory
        SaveFileDialog.Filter = My.Resources.FileDialog_FilterDxf
        ' The default file name comes from the top flange connection's name. The chosen folder is
        ' saved to settings for the next dialog.
        SaveFileDialog.FileName = System.IO.Path.GetFileName(TopFlange.Nome & ".dxf")
        If SaveFileDialog.ShowDialog(Me) = DialogResult.OK Then
            My.Settings.CurrentDirectory = System.IO.Path.GetDirectoryName(SaveFileDialog.FileName)
            EsportaDxf(SaveFileDialog.FileName)
        End If
    End Sub

    Private Sub SaveImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveImageToolStripMenuItem.Click
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Settings.CurrentDirectory
        SaveFileDialog.Filter = My.Resources.FileDialog_FilterBmp
        SaveFileDialog.FileName = System.IO.Path.GetFileName(TopFlange.Nome & ".bmp")
        If SaveFileDialog.ShowDialog(Me) = DialogResult.OK Then
            My.Settings.CurrentDirectory = System.IO.Path.GetDirectoryName(SaveFileDialog.FileName)
            ' Saves the bitmap as currently shown, including any zoom and pan, unlike the DXF
            ' export.
            PicViewConnection.Image.Save(SaveFileDialog.FileName, Imaging.ImageFormat.Bmp)
        End If
    End Sub

    Private Sub FormBoltedConnectionsView_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' al resize della picturebox, verifica che in uno stato di maximized la picturebox sia ridisegnata
        If Me.WindowState = FormWindowState.Maximized AndAlso LinesGlobalRif.Count > 0 Then
            ' The Count check skips redrawing until the global geometry has been built. Redrawing
            ' from the global lists resets zoom and pan.
            DrawInPictureBox(PicViewConnection, LinesGlobalRif, HolesGlobalRif, LinesPicBoxRif, HolesPicBoxRif)
        End If
    End Sub
End Class
