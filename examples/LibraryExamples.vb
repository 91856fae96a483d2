' One short example per library: chart out.png | rtf out.rtf | utils
Imports Lorvilor.Utils
Imports Lorvilor.Utils.RTF

Module LibraryExamples

    Sub Main(ByVal args() As String)
        ' The first argument picks the example; with no arguments the empty string falls through
        ' to the usage line. The chart and rtf cases read the output file name from the second
        ' argument.
        Select Case If(args.Length > 0, args(0), "")
            Case "chart" : Chart(args(1))
            Case "rtf" : Rtf(args(1))
            Case "utils" : Utils()
            Case Else : Console.WriteLine("usage: LibraryExamples chart out.png | rtf out.rtf | utils")
        End Select
    End Sub

    ' 001 QuadeTro: two series with legend and axis titles, exported as a picture.
    Sub Chart(ByVal fileName As String)
        Dim g As New QuadeTro.Grafico
        g.Titolo = "Momento flettente"
        g.TitAsseX = "x [m]"
        g.TitAsseY = "M [kNm]"
        g.CreateSeries()
        g.CreateSeries()
        For i As Integer = 0 To 20
            ' Both curves peak at the middle point i = 10: the first gives 4*10*(20-10) = 400, and
            ' the second gives 300*Sin(10/20*Pi) = 300*Sin(Pi/2) = 300. VB's / operator always
            ' divides as floating point, so i / 20 is not truncated to 0.
            g.AddPointToSeries(0, i, 4 * i * (20 - i))
            g.AddPointToSeries(1, i, 300 * Math.Sin(i / 20 * Math.PI))
        Next
        g.AddStringLegend(0, "Fase 1", New Pen(Color.Blue, 2))
        g.AddStringLegend(1, "Fase 2", New Pen(Color.Red, 2))
        ' The 800x500 bitmap is handed to EsportaImg, and this method then saves it as PNG.
        Dim bmp As New Bitmap(800, 500)
        g.EsportaImg(bmp)
        bmp.Save(fileName, Imaging.ImageFormat.Png)
        Console.WriteLine("chart written to " & fileName)
    End Sub

    ' 002 RTFUtils: fonts, colours, a bullet, a table, a picture and a page break.
    Sub Rtf(ByVal fileName As String)
        Dim picture As String = IO.Path.Combine(IO.Path.GetTempPath(), "example_picture.png")
        ' The Using block disposes the Graphics and the Bitmap only after Save has run, so the
        ' picture file is complete before appendImage reads it.
        Using bmp As New Bitmap(200, 100), gr As Graphics = Graphics.FromImage(bmp)
            gr.Clear(Color.LightYellow)
            gr.FillEllipse(Brushes.SteelBlue, 20, 10, 160, 80)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim rtf As New RTFUtils
        ' The object returned by createFile is the handle that every later RTFUtils call in this
        ' method takes, up to close.
        Dim f As Object = rtf.createFile(fileName, Now, "A4", "Portrait", "Arial", 11, titleInfo:="Esempio")
        rtf.writeLine(f, "Relazione di calcolo", "Times New Roman", 16, "Bold", "CENTRE")
        rtf.setForegroundColour(f, "Red")
        rtf.writeLine(f, "Testo rosso in Courier New", "Courier New", 10, "Italic")
        rtf.setForegroundColour(f, "Black")
        rtf.insertBullet(f, "Verifica a flessione")
        ' Each of data, formats, borders and shading is indexed (row, column) with two rows and
        ' two columns. A format cell can join a style and an alignment with a semicolon.
        Dim data(,) As Object = {{"Sezione", "M [kNm]"}, {"S1", "1250"}}
        Dim widths(,) As Object = {{2, 1, 1}, {2, 1, 1}}
        Dim formats(,) As Object = {{"Bold;CENTRE", "Bold;CENTRE"}, {"LEFT", "RIGHT"}}
        Dim borders(,) As Object = {{"Box", "Box"}, {"Box", "Box"}}
        Dim shading(,) As Object = {{"", ""}, {"", ""}}
        rtf.insertTable(f, data, widths, formats, borders, shading, 60, "CENTRE", 1)
        rtf.appendImage(f, picture, 2.0)
        rtf.newPage(f)
        rtf.writeLine(f, "Seconda pagina")
        rtf.close(f)
        Console.WriteLine("RTF written to " & fileName)
    End Sub

    ' 003 Utilities: vector maths, string helpers and a section library file (.lsv and .csv).
    Sub Utils()
        Dim u As New Lorvilor.Utils.Utilities
        ' The Utilities instance gets the in-memory IFModeller before any other call is made on
        ' it.
        u.setModeller(New LorvilorM14_7.IFModeller)
        Dim a() As Double = {1, 0, 0}, b() As Double = {0, 1, 0}
        Dim c(2) As Double
        ' c is allocated with three elements before the call, because the result is read back from
        ' c rather than from a return value.
        u.vcprod(a, b, c, 2)
        Console.WriteLine("cross product (1,0,0)x(0,1,0) = (" & c(0) & ", " & c(1) & ", " & c(2) & ")")
        ' For a Euclidean length the expected output is 5, since Sqrt(3*3 + 4*4) = Sqrt(25).
        Console.WriteLine("length of (3,4,0) = " & u.VectorLength(New Double() {3, 4, 0}))
        ' The rows hold the X, Y and Z coordinates, and each column is one corner: (0,0), (2,0),
        ' (2,2), (0,2) in the plane z = 0, which encloses an area of 4.
        Dim square(,) As Object = {{0, 2, 2, 0}, {0, 0, 2, 2}, {0, 0, 0, 0}}
        Console.WriteLine("area of a 2x2 square = " & u.PolygonArea(square))
        Console.WriteLine("angle of (-1,1) around (0,0) in XY = " & u.LocationAngleOnArc(New Double() {0, 0, 0}, New Double() {-1, 1, 0}, "XY"))
        Console.WriteLine("ExpandList(""1-3;7"") = " & u.ExpandList("1-3;7"))
        Console.WriteLine("countItems(""a;b;c"") = " & u.countItems("a;b;c"))
        Console.WriteLine("Encode(""IPE300"") = " & u.Encode("IPE300"))
        For Each ext As String In {".lsv", ".csv"}
            Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "sections" & ext)
            ' Deleting the file first means it holds only the two sections written in this pass,
            ' in both the .lsv and the .csv format.
            u.DeleteFile(file)
            u.writeSection(file, "IPE300", 14, New Object() {0.00538, 0.0000836, 0.00000604, 0.000000201, 0, 0, 0, 1, 0.3, 0.15, 0.0071, 0.0107, 0, 0, 0})
            u.writeSection(file, "HEB200", 14, New Object() {0.00781, 0.0000570, 0.0000200, 0.000000593, 0, 0, 0, 1, 0.2, 0.2, 0.009, 0.015, 0, 0, 0})
            Dim n As Integer, names As Object = Nothing
            u.getSectionNames(file, n, names)
            ' names is returned as Object and must be cast to Object() for String.Join. Printing
            ' the first line of each file shows how the two formats begin.
            Console.WriteLine(file & ": " & n & " sections, " & String.Join(", ", CType(names, Object())) & "; first line: " & IO.File.ReadAllLines(file)(0))
        Next
    End Sub

End Module
