Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Exercises the QuadeTro.Grafico chart on its own: drawing series and legends to a bitmap, zooming
''' by a drag and undoing it, and computing axis limits and markers.
''' </summary>
Public Class QuadeTroTests

    ''' <summary>
    ''' Builds two series of 11 points each, for x from 0 to 10. Series 0 is the parabola y = i*i,
    ''' from 0 to 100, and series 1 is flat at 50. Their legends use 3-px blue and red pens. The
    ''' zoom test relies on this data range of x 0..10 and y 0..100.
    ''' </summary>
    Private Shared Function NewChart() As QuadeTro.Grafico
        Dim g As New QuadeTro.Grafico
        g.Titolo = "M"
        g.TitAsseX = "x"
        g.TitAsseY = "y"
        g.CreateSeries()
        g.CreateSeries()
        For i As Integer = 0 To 10
            g.AddPointToSeries(0, i, i * i)
            g.AddPointToSeries(1, i, 50)
        Next
        g.AddStringLegend(0, "Fase 1", New Pen(Color.Blue, 3))
        g.AddStringLegend(1, "Fase 2", New Pen(Color.Red, 3))
        Return g
    End Function

    <Fact>
    Public Sub PlotsSeriesWithLegendAndExportsThePicture()
        Dim g = NewChart()
        Dim bmp As New Bitmap(600, 400)
        g.EsportaImg(bmp)
        Dim blue, red As Integer
        ' Every second pixel in both directions is enough for a count checked only against a
        ' threshold. The colour tests accept near-pure blue or red, not exact values.
        For x As Integer = 0 To bmp.Width - 1 Step 2
            For y As Integer = 0 To bmp.Height - 1 Step 2
                Dim c = bmp.GetPixel(x, y)
                If c.B > 200 AndAlso c.R < 60 AndAlso c.G < 60 Then blue += 1
                If c.R > 200 AndAlso c.B < 60 AndAlso c.G < 60 Then red += 1
            Next
        Next
        ' The corner pixel lies outside the plot and is expected to stay background white.
        Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(2, 2).ToArgb())
        Assert.True(blue > 50 AndAlso red > 50)
    End Sub

    ' The drag sets the rubber band corners (MouseDown/MouseMove need a real left button); MouseUp zooms.
    Private Shared Sub Drag(ByVal g As QuadeTro.Grafico, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Dim t = GetType(QuadeTro.Grafico)
        Dim f = BindingFlags.NonPublic Or BindingFlags.Instance
        ' GetField returns Nothing for a name that no longer matches a private member of Grafico,
        ' and SetValue then throws. These names must follow the control's fields.
        t.GetField("xiz", f).SetValue(g, x1) : t.GetField("yiz", f).SetValue(g, y1)
        t.GetField("xfz", f).SetValue(g, x2) : t.GetField("yfz", f).SetValue(g, y2)
        g.isZooming = True
        ' MouseUp is invoked directly, with the chart's Pannello as sender and the drag's end
        ' point as the event coordinates.
        t.GetMethod("Pannello_MouseUp", f).Invoke(g, New Object() {g.Pannello, New MouseEventArgs(MouseButtons.Left, 1, x2, y2, 0)})
    End Sub

    ''' <summary>
    ''' Reads a private Double field of the chart by name, such as minx, maxx, miny or maxy.
    ''' </summary>
    Private Shared Function Limit(ByVal g As QuadeTro.Grafico, ByVal name As String) As Double
        Return CDbl(GetType(QuadeTro.Grafico).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g))
    End Function

    <Fact>
    Public Sub DragZoomsAndClickUnzooms()
        ' The chart is hosted in a shown 640x480 form so that the drag coordinates used below fall
        ' inside its panel.
        Using form As New Form With {.Width = 640, .Height = 480}
            Dim g = NewChart()
            g.Dock = DockStyle.Fill
            form.Controls.Add(g)
            form.Show()
            g.Redraw()
            Assert.Equal(10.0, Limit(g, "maxx"), 6)
            ' The rectangle from (200,100) to (350,300) lies inside the plot, so both axes narrow
            ' strictly within the data range.
            Drag(g, 200, 100, 350, 300)
            Assert.True(Limit(g, "minx") > 0 AndAlso Limit(g, "maxx") < 10 AndAlso Limit(g, "minx") < Limit(g, "maxx"))
            Assert.True(Limit(g, "miny") > 0 AndAlso Limit(g, "maxy") < 100)
            ' A drag that starts and ends on the same point acts as a click and restores the full
            ' range of 0..10 and 0..100.
            Drag(g, 300, 200, 300, 200)
            Assert.Equal(0.0, Limit(g, "minx"), 6)
            Assert.Equal(10.0, Limit(g, "maxx"), 6)
            Assert.Equal(100.0, Limit(g, "maxy"), 6)
        End Using
    End Sub

    <Fact>
    Public Sub LimitsComeFromTheDataWhenTheFirstSeriesIsEmpty()
        Dim g As New QuadeTro.Grafico
        g.CreateSeries()
        g.CreateSeries()
        For i As Integer = 0 To 10
            g.AddPointToSeries(1, i, i * i)
        Next
        ' The limits are read only after this export, which is where they are computed. Series 0
        ' is empty, so they must come from series 1 alone.
        g.EsportaImg(New Bitmap(600, 400))
        Assert.Equal(10.0, Limit(g, "maxx"), 6)
        Assert.Equal(100.0, Limit(g, "maxy"), 6)
    End Sub

    ' One point alone sits at the plot centre (290, 200) of a 600 x 400 picture; its marker is drawn around it.
    <Fact>
    Public Sub DiscreteMarkerIsCentredOnThePoint()
        Dim g As New QuadeTro.Grafico
        g.CreateSeries()
        g.AddPointToSeries(0, 5, 50)
        g.AddStringLegend(0, "P", New Pen(Color.Red, 1))
        g.Datasets(0).IsGrafDiscreto = True
        g.lrett = 20
        Dim bmp As New Bitmap(600, 400)
        g.EsportaImg(bmp)
        ' (285, 195) is 5 px left of and above the centre, inside a marker drawn with lrett 20.
        ' (285, 225) is 25 px below and stays uncoloured.
        Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(285, 195).ToArgb())
        Assert.NotEqual(Color.Red.ToArgb(), bmp.GetPixel(285, 225).ToArgb())
    End Sub

End Class
