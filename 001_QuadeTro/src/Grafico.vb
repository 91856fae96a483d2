' Draws line or point charts of Double-valued series on a panel or into a bitmap, with zooming by
' dragging a rectangle. Every redraw runs in a fixed order: AnalizzaDimensioni sizes the margins
' and fonts from the drawing surface, CalcolaLimitiAuto finds the data bounds, and
' CalcolaScalaAuto turns those bounds into pixel scales and offsets. Only then does disegna paint
' through xPan and yPan. Those steps share the private size, limit and scale fields, so disegna
' and the mouse handlers see whatever the last pass left there. A zoom sets new limits from the
' dragged rectangle and repaints without recomputing the automatic bounds.
Imports System.Drawing.Imaging
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TaskbarClock

Public Class Grafico
    Public Datasets As List(Of QuadeTro.Dataset)
    Public Titolo As String
    Public TitAsseX As String
    Public TitAsseY As String
    Public pq As Boolean

    'Dichiarazioni Variabili Private
    Private scalaX As Double
    Private scalaY As Double

    Private OX As Double
    Private OY As Double

    ''' <summary>
    ''' Pixel size of the current drawing surface, clamped to at least 70 by AnalizzaDimensioni.
    ''' </summary>
    Private Width As Int32
    Private Height As Int32

    'dimensioni e posizioni plot (in pixel)
    Private marginx As Int32
    Private marginY As Int32
    Private Legenda As Int32
    Private FontTitolo As Int32
    Private FontAssiLegenda As Int32
    Private SpessoreAssi As Int32
    Public marginxBase As Double = 80
    Public marginYBase As Double = 50
    Public LegendaBase As Double = 100
    Public FontTitoloBase As Int32 = 10
    Public FontAssiLegendaBase As Int32 = 8
    Public SpessoreAssiBase As Double = 2  ' in mm

    Public NumDecimaliLabelx As Int32 = 2
    Public NumDecimaliLabely As Int32 = 2
    Public IsEngFmtLabelx As Boolean = True
    Public IsEngFmtLabely As Boolean = True

    'lato del rettangolo che per colore i punti nel grafico discreto
    Public lrett As Double = 2

    'variabili per zoom
    Private maxx As Double
    Private minx As Double
    Private maxy As Double
    Private miny As Double

    Private graficoCongelato As Bitmap
    Private xiz, yiz, xfz, yfz As Int32   'coordinate pixel rettangolo zoom
    Public isZooming As Boolean

    Public Sub New()

        InitializeComponent()
        Datasets = New List(Of Dataset)

    End Sub

    Private Sub AnalizzaDimensioni(ByVal gf As Graphics)
        ' Every layout value scales by Width/600, including marginY. For example, Width 1200 gives
        ' marginx 160, marginY 100, Legenda 200, title font 20 and axis thickness 4. Assigning the
        ' Double results to the Int32 fields rounds them.
        Width = gf.VisibleClipBounds.Width
        Height = gf.VisibleClipBounds.Height
        If Width < 70 Then Width = 70
        If Height < 70 Then Height = 70
        marginx = marginxBase * Width / 600
        marginY = marginYBase * Width / 600
        Legenda = LegendaBase * Width / 600
        FontTitolo = FontTitoloBase * Width / 600
        FontAssiLegenda = FontAssiLegendaBase * Width / 600
        SpessoreAssi = SpessoreAssiBase * Width / 600
    End Sub

    ''' <summary>
    ''' Flips the vertical axis so that yp counts upward from the bottom margin. For example, with
    ''' Height 400 and marginY 50, yPan(0) is 350 and yPan(300) is 50.
    ''' </summary>
    Private Function yPan(ByVal yp As Int32)
        yPan = Height - yp - marginY
    End Function

    Private Function xPan(ByVal xp As Int32)
        ' Shifts right past the left margin; the Int32 parameter rounds Double arguments to whole
        ' pixels.
        xPan = xp + marginx
    End Function

    Private Sub CalcolaLimitiAuto()
        'calcolo preliminare dei limiti
        Dim primo As Dataset = Nothing
        For Each ds In Datasets
            If ds.punti.Count > 0 Then
                primo = ds
                Exit For
            End If
        Next
        If primo IsNot Nothing Then
            maxx = primo.punti(0).X
            minx = primo.punti(0).X
            maxy = primo.punti(0).Y
            miny = primo.punti(0).Y

            For Each ds In Datasets
                For Each pun As Point In ds.punti
                    If pun.X > maxx Then maxx = pun.X
                    If pun.X < minx Then minx = pun.X
                    If pun.Y > maxy Then maxy = pun.Y
                    If pun.Y < miny Then miny = pun.Y
                Next
            Next
        End If
    End Sub

    Private Sub CalcolaScalaAuto()
        'calcolo preliminare della scala
        If maxx - minx < 0.000000001 Then  'è uguale o quasi, switch a grafico costante
            maxx += 0.1
            minx -= 0.1
        End If
        ' Pixels per data unit. With Width 600 the plot is 600-80-100 = 420 pixels wide, so data
        ' from 0 to 10 gives scalaX 42. OX = minx*scalaX is subtracted later, so that minx lands
        ' on pixel 0 of the plot area.
        scalaX = (Width - marginx - Legenda) / (maxx - minx)
        If maxy - miny < 0.000000001 Then  'è uguale o quasi, switch a grafico costante
            maxy += 0.1
            miny -= 0.1
        End If
        scalaY = (Height - 2 * marginY) / (maxy - miny)
        OX = minx * scalaX
        OY = miny * scalaY
    End Sub

    Private Sub disegna(ByVal gf As Graphics)
        'pulizia grafico
        gf.Clear(Color.White)
        Using penGriglia As New Pen(Color.LightGray, 1), penAssi As New Pen(Color.Black, SpessoreAssi), fontAssi As New Font("arial", FontAssiLegenda), fontTit As New Font("arial", FontTitolo, FontStyle.Bold)

        'griglia
        With gf
            ' 51 light grid lines each way split the plot area into 50 equal steps; the 11 black
            ' axis lines below fall on every fifth one.
            For c = 0 To 50
                .DrawLine(penGriglia, xPan(c * (Width - marginx - Legenda) / 50), yPan(0), xPan(c * (Width - marginx - Legenda) / 50), yPan(Height - 2 * marginY))
                .DrawLine(penGriglia, xPan(0), yPan(c * (Height - 2 * marginY) / 50), xPan(Width - marginx - Legenda), yPan(c * (Height - 2 * marginY) / 50))
            Next
        End With

        'assi
        With gf
            Dim sSize As SizeF
            Dim sLab As String
            For c = 0 To 10
                'Assex
                .DrawLine(penAssi, xPan(c * (Width - marginx - Legenda) / 10), yPan(0), xPan(c * (Width - marginx - Legenda) / 10), yPan(Height - 2 * marginY))
                If IsEngFmtLabelx Then
                    ' Labels invert the mapping: value = (pixel + OX)/scalaX. With scalaX 42 and
                    ' OX 0, c = 5 is pixel 210, which is labelled 5.
                    sLab = EngFmt((c * (Width - marginx - Legenda) / 10 + OX) * (1 / scalaX), NumDecimaliLabelx)
                Else
                    sLab = Math.Round((c * (Width - marginx - Legenda) / 10 + OX) * (1 / scalaX), NumDecimaliLabelx)
                End If
                sSize = .MeasureString(sLab, fontAssi)
                .DrawString(sLab, fontAssi, Brushes.Black, xPan(c * (Width - marginx - Legenda) / 10) - sSize.Width / 2, yPan(-5))
                'Asse y
                .DrawLine(penAssi, xPan(0), yPan(c * (Height - 2 * marginY) / 10), xPan(Width - marginx - Legenda), yPan(c * (Height - 2 * marginY) / 10))
                If IsEngFmtLabely Then
                    sLab = EngFmt((c * (Height - 2 * marginY) / 10 + OY) * (1 / scalaY), NumDecimaliLabely)
                Else
                    sLab = Math.Round((c * (Height - 2 * marginY) / 10 + OY) * (1 / scalaY), NumDecimaliLabely)
                End If
                sSize = .MeasureString(sLab, fontAssi)
                .DrawString(sLab, fontAssi, Brushes.Black, xPan(-5) - sSize.Width, yPan(c * (Height - 2 * marginY) / 10 + sSize.Height / 2))
            Next

        End With


        'Titolo
        Dim mySize = gf.MeasureString(Titolo, fontTit)
        gf.DrawString(Titolo, fontTit, Brushes.Black, xPan((Width - marginx - Legenda) / 2 - mySize.Width / 2), yPan(Height - 2 * marginY + 10 + mySize.Height))

        'Titolo asse x
        mySize = gf.MeasureString(TitAsseX, fontAssi)
        gf.DrawString(TitAsseX, fontAssi, Brushes.Black, xPan((Width - marginx - Legenda) / 2 - mySize.Width / 2), yPan(-10 - mySize.Height))

        'Titolo asse y
        mySize = gf.MeasureString(TitAsseY, fontAssi)
        Dim format As New System.Drawing.StringFormat()
        format.FormatFlags = StringFormatFlags.DirectionVertical
        ' Vertical text from a 180° rotation reads bottom-to-top on the left side. The coordinates
        ' are negated because they are in rotated space, and the rotation must be undone before
        ' anything else is drawn.
        gf.RotateTransform(180)
        gf.DrawString(TitAsseY, fontAssi, Brushes.Black, -(30 * Width / 600), -((Height - marginY) / 2 + mySize.Width / 2), format)
        gf.RotateTransform(-180)

        'legenda
        Dim Yleg = marginY + 10
        For Each ds In Datasets
            Dim sz = gf.MeasureString(ds.nome, fontAssi)
            gf.DrawString(ds.nome, fontAssi, Brushes.Black, Width - Legenda + CInt(30 * Width / 600) + 4, Yleg)
            Dim penna As New Pen(ds.penna.Color)
            penna.Width = ds.penna.Width * Width / 600
            gf.DrawLine(penna, Width - Legenda + 4, Yleg + sz.Height / 2, Width - Legenda + CInt(30 * Width / 600), Yleg + sz.Height / 2)
            penna.Dispose()
            Yleg += sz.Height + 10
        Next
        'disegno punti (o segmenti ) plot

        For Each ds In Datasets
            Dim NumActPoint As Int32 = 0
            ' The first pass only counts the in-range points so the arrays can be sized exactly.
            ' The 1e-9 tolerance keeps points lying exactly on a bound after rounding. With zero
            ' matches the arrays are empty, since Dim pt(-1) gives length 0.
            For i = 0 To ds.punti.Count - 1
                If (ds.punti(i).X <= maxx + 0.000000001 AndAlso ds.punti(i).X >= minx - 0.000000001) AndAlso (ds.punti(i).Y <= maxy + 0.000000001 AndAlso ds.punti(i).Y >= miny - 0.000000001) Then
                    NumActPoint += 1
                End If
            Next
            Dim pt(NumActPoint - 1) As PointF 'punti da plottare
            Dim ptr(NumActPoint - 1) As RectangleF 'punti da plottare GRAFICO RETTANGOLARE
            Dim j As Int32 = 0
            For i = 0 To ds.punti.Count - 1
                If (ds.punti(i).X <= maxx + 0.000000001 AndAlso ds.punti(i).X >= minx - 0.000000001) AndAlso (ds.punti(i).Y <= maxy + 0.000000001 AndAlso ds.punti(i).Y >= miny - 0.000000001) Then
                    ' Same mapping as CalcolaScalaAuto: data to plot pixels (x*scala - offset),
                    ' then to panel pixels through xPan/yPan.
                    pt(j).X = xPan(ds.punti(i).X * scalaX - OX)
                    pt(j).Y = yPan(ds.punti(i).Y * scalaY - OY)
                    If ds.IsGrafDiscreto Then
                        ' Discrete series draw a filled square lrett pixels wide, centred on the
                        ' point.
                        ptr(j).X = xPan(ds.punti(i).X * scalaX - OX) - lrett / 2
                        ptr(j).Y = yPan(ds.punti(i).Y * scalaY - OY) - lrett / 2
                        ptr(j).Height = lrett
                        ptr(j).Width = lrett
                    End If
                    j += 1
                End If
            Next

            Dim pennaGraf As New Pen(ds.penna.Color)
            ' Series pens are copied at a width scaled like the other layout values, so the
            ' series' own pen is never changed or disposed here.
            pennaGraf.Width = ds.penna.Width * Width / 600
            If ds.IsGrafDiscreto Then

                If pt.Length > 0 Then
                    gf.DrawRectangles(pennaGraf, ptr)
                    gf.FillRectangles(pennaGraf.Brush, ptr)
                End If
            Else
                ' DrawLines needs at least two points, so a lone visible point of a line series is
                ' not drawn.
                If pt.Length > 1 Then
                    gf.DrawLines(pennaGraf, pt)
                End If
            End If
            pennaGraf.Dispose()
        Next
        End Using


    End Sub

    Public Sub Redraw()
        If Datasets.Count > 0 Then
            ' Sizes come from the panel's current graphics before the limits are computed. A
            ' separate Graphics is then created for the actual painting.
            Using gMis As Graphics = Me.Pannello.CreateGraphics
                AnalizzaDimensioni(gMis)
            End Using
            CalcolaLimitiAuto()
            ' pq pins both lower limits at zero after the automatic bounds are found, so the axes
            ' start from the origin.
            If pq Then
                miny = 0
                minx = 0
            End If
            CalcolaScalaAuto()
            Using gPan As Graphics = Me.Pannello.CreateGraphics
                disegna(gPan)
            End Using
        End If
    End Sub



    Private Sub Grafico_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Painting only arms the timer; Timer1_Tick does the real Redraw and disarms it again.
        ' Drawing therefore happens outside the Paint event, once per tick after paint requests.
        Me.Timer1.Enabled = True
    End Sub

    Public Sub EsportaImg(ByRef bmp As Bitmap)
        If Datasets.Count > 0 Then
            ' Same pipeline as Redraw, but sized and drawn on the bitmap. Any zoom limits are
            ' replaced by automatic ones.
            Using gf As Graphics = Graphics.FromImage(bmp)
                AnalizzaDimensioni(gf)
                CalcolaLimitiAuto()
                If pq Then
                    miny = 0
                    minx = 0
                End If
                CalcolaScalaAuto()
                disegna(gf)
            End Using
        End If
    End Sub


    Private Sub Pannello_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pannello.MouseDown
        'inizio selezione zoom (rubber band)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Left And Me.Width > 0 And Me.Height > 0 Then
            'congelo grafico in un immagine
            If graficoCongelato IsNot Nothing Then graficoCongelato.Dispose()
            ' The chart is re-rendered into a bitmap the size of the control, using the current
            ' (possibly zoomed) limits. MouseMove can then restore it under the rubber band on
            ' each move instead of recomputing the plot.
            graficoCongelato = New Bitmap(Me.Width, Me.Height)
            Using gf As Graphics = Graphics.FromImage(graficoCongelato)
                If Datasets.Count > 0 Then disegna(gf)
            End Using
            Using gPan As Graphics = Me.Pannello.CreateGraphics
                gPan.DrawImage(graficoCongelato, 0, 0)
            End Using
            'memorizzazione coordinate
            xiz = e.X
            yiz = e.Y
            xfz = e.X
            yfz = e.Y
            isZooming = True
        End If
    End Sub

    Private Sub Pannello_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pannello.MouseMove
        'ripristinare immagine
        'disegnare rettangolo
        If isZooming And Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
            Using gf As Graphics = Me.Pannello.CreateGraphics
            ' Repainting the frozen image first erases the previous rectangle; otherwise every
            ' intermediate band would stay on screen.
            gf.DrawImage(graficoCongelato, 0, 0)
            xfz = e.X
            yfz = e.Y
            Dim x1, y1, x2, y2 As Int32
            ' The corners are ordered because FillRectangle needs a non-negative width and height
            ' whatever direction the drag goes.
            If xiz < xfz Then
                x1 = xiz
                x2 = xfz
            Else
                x1 = xfz
                x2 = xiz
            End If
            If yiz < yfz Then
                y1 = yiz
                y2 = yfz
            Else
                y1 = yfz
                y2 = yiz
            End If
            ' Alpha 128 makes the red band half transparent, so the chart stays visible beneath
            ' it.
            Using pennello As New SolidBrush(Color.FromArgb(128, 255, 0, 0))
                gf.FillRectangle(pennello, x1, y1, x2 - x1, y2 - y1)
            End Using
            End Using

        End If

    End Sub

    Private Sub Pannello_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pannello.MouseUp
        'rilascio del mouse, tempo di zoomare
        'se c'è stato un disegno di zoom allora:

        If isZooming Then
            isZooming = False
            'modifica dei limiti di plotting
            If ((scalaX > 0) And (scalaY > 0)) Then
                ' Inverse of the drawing mapping for both axes. With marginx 80, OX 0 and scalaX
                ' 42, pixel 290 maps to (290-80)/42 = 5. For y, screen pixels grow downward, so
                ' Height - yp undoes yPan.
                minx = (1 / scalaX) * (xfz - marginx + OX)
                maxx = (1 / scalaX) * (xiz - marginx + OX)
                miny = (1 / scalaY) * (Height - yfz + OY - marginY)
                maxy = (1 / scalaY) * (Height - yiz + OY - marginY)
                Dim temp As Double
                ' The swaps let a drag in any direction produce min < max.
                If maxx < minx Then 'in caso di snellamento inverso verso sinistra
                    temp = maxx
                    maxx = minx
                    minx = temp
                End If
                If maxy < miny Then 'in caso di snellamento inverso verso sinistra
                    temp = maxy
                    maxy = miny
                    miny = temp
                End If


                ' A real rectangle rescales to the new bounds without calling CalcolaLimitiAuto,
                ' so the zoom holds. A zero-width or zero-height selection, such as a plain click,
                ' falls back to Redraw, which restores the automatic bounds.
                If minx <> maxx And miny <> maxy Then
                    CalcolaScalaAuto()
                    Using gPan As Graphics = Me.Pannello.CreateGraphics
                        disegna(gPan)
                    End Using
                Else
                    Redraw()
                End If
            End If

        End If
    End Sub

    Public Sub CreateSeries()

        ' Series are addressed by index in creation order. The methods below index Datasets
        ' directly, so an index that has not been created throws.
        Datasets.Add(New Dataset)
    End Sub

    Public Sub AddPointToSeries(ByVal ser As Int32, ByVal x As Double, ByVal y As Double)

        Datasets(ser).punti.Add(New QuadeTro.Point(x, y))
    End Sub

    Public Sub AddStringLegend(ByVal ser As Int32, ByVal Nome As String, ByVal penna As Pen)

        Datasets(ser).nome = Nome
        ' The legend and the plot use this pen's colour and width.
        Datasets(ser).penna = penna
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Redraw()
        Timer1.Enabled = False

    End Sub
End Class

''' <summary>
''' One series: its points, legend name, pen and whether it is drawn as squares (discrete) or as a
''' polyline.
''' </summary>
Public Class Dataset
    Public punti As List(Of Point)
    Public nome As String
    Public penna As Pen
    Public IsGrafDiscreto As Boolean = False

    Public Sub New()
        ' Defaults to an unnamed black series with a 3-wide pen, drawn as lines.
        punti = New List(Of Point)
        nome = ""
        penna = New Pen(Color.Black, 3)
    End Sub
    Public Sub New(ByVal _punti As List(Of Point), ByVal _nome As String, ByVal _penna As Pen)
        ' The constructors fill a new list, so later additions to the caller's list do not reach
        ' this series.
        punti = New List(Of Point)
        For Each pp In _punti
            punti.Add(pp)
        Next
        nome = _nome
        penna = _penna
    End Sub
    Public Sub New(ByVal _punti As List(Of Point), ByVal _nome As String, ByVal _penna As Pen, ByVal _IsGrafDiscreto As Boolean)
        punti = New List(Of Point)
        For Each pp In _punti
            punti.Add(pp)
        Next
        nome = _nome
        penna = _penna
        IsGrafDiscreto = _IsGrafDiscreto
    End Sub

    Public Sub New(ByVal _punti As List(Of Point), ByVal _nome As String)
        Me.New(_punti, _nome, New Pen(Color.Black, 3))
    End Sub

    Public Sub New(_punti As Array, _nome As String, _penna As Pen)
        punti = New List(Of Point)
        ' Expects a two-dimensional array with one row per point, column 0 holding X and column 1
        ' holding Y. Extra columns are ignored; fewer than two columns throws.
        If _punti.GetLength(1) >= 2 Then
            For i = 0 To _punti.GetLength(0) - 1
                punti.Add(New Point(_punti(i, 0), _punti(i, 1)))
            Next
        Else
            Throw New Exception("L'array passato non rappresenta un set di dati valido")
        End If
        nome = _nome
        penna = _penna
    End Sub

    Public Sub New(_punti As Array, _nome As String)
        Me.New(_punti, _nome, New Pen(Color.Black, 3))
    End Sub

End Class

''' <summary>
''' Inside QuadeTro, Point means this class rather than System.Drawing.Point, so coordinates stay
''' Double.
''' </summary>
Public Class Point
    ''' <summary>
    ''' Public fields read directly by the limit, drawing and zoom code.
    ''' </summary>
    Public X, Y As Double

    Public Sub New(ByVal X_ As Double, ByVal Y_ As Double)
        X = X_
        Y = Y_
    End Sub
    Public Sub New()
        X = 0
        Y = 0
    End Sub
End Class
