Imports System.Linq
Imports LorvilorM14_7

''' <summary>
''' xUnit builds a new instance for each test, so each test gets a fresh IFModeller with u attached
''' in the constructor.
''' </summary>
Public Class UtilitiesTests

    Private ReadOnly modeller As New IFModeller
    Private ReadOnly u As New Lorvilor.Utils.Utilities

    Public Sub New()
        ' Tests that check isModellerConnected or create database objects depend on this link
        ' being made first.
        u.setModeller(modeller)
    End Sub

    <Fact>
    Public Sub GeometryAndVectorMaths()
        Dim c(2) As Double
        u.vcprod(New Double() {1, 0, 0}, New Double() {0, 1, 0}, c, 2)
        Assert.Equal(New Double() {0, 0, 1}, c)
        Assert.Equal(5.0, u.VectorLength(New Double() {3, 4, 0}))
        ' The rows hold the x, y and z values of a 2 by 2 square, so its area is 4. The last
        ' argument is the number of decimal places compared.
        Assert.Equal(4.0, CDbl(u.PolygonArea(New Object(,) {{0, 2, 2, 0}, {0, 0, 2, 2}, {0, 0, 0, 0}})), 9)
        ' Seen from the origin, the point (-1, 1) in the xy plane lies at 135 degrees.
        Assert.Equal(135.0, CDbl(u.LocationAngleOnArc(New Double() {0, 0, 0}, New Double() {-1, 1, 0}, "xy")), 9)
        Assert.Equal(1.0, CDbl(u.PerpendicularDistanceOfPointFromPlane(New Double() {0, 1, 0}, New Double() {0, 0, 1}, New Double() {0, 0, 0}, 5, 5, 1)), 9)
    End Sub

    <Fact>
    Public Sub StringAndListHelpers()
        ' The range 1-3 is expanded and the trailing separator is dropped.
        Assert.Equal("1;2;3;7", u.ExpandList("1-3;7;"))
        Assert.Equal(3L, u.countItems("a;b;c"))
        Dim n As Integer = 2
        ' n goes in as 2, and the call returns the second comma-separated item without its quotes
        ' and leaves n at 3.
        Assert.Equal("IPE 300", u.getItem("x,""IPE 300"",5", n))
        Assert.Equal(3, n)
        Assert.Equal("A,b", u.Decode(u.Encode("A,b")))
        Assert.Equal("102", u.Encode("A"))
        Assert.False(u.cmpstr("BEAM STEEL", "BEAM CONCRETE"))
        Assert.False(u.cmpstr("STEEL", "CONCRETE"))
        ' The two strings differ only in their middle token, and the test expects True for them.
        Assert.True(u.cmpstr("BEAM 1 STEEL", "BEAM 2 STEEL"))
    End Sub

    <Fact>
    Public Sub SectionLibraryFilesRoundTrip()
        For Each ext In {".lsv", ".csv"}
            Dim file = Path.Combine(Path.GetTempPath(), "sez_" & Guid.NewGuid().ToString("N") & ext)
            u.writeSection(file, "IPE300", 14, New Object() {0.00538, 0.0000836, 0, 0, 0, 0, 0, 1, 0.3, 0.15, 0.0071, 0.0107, 0, 0, 0})
            u.writeSection(file, "HEB200", 14, New Object() {0.00781, 0.000057, 0, 0, 0, 0, 0, 1, 0.2, 0.2, 0.009, 0.015, 0, 0, 0})
            ' Writing IPE300 again replaces the entry instead of adding one: the count stays 2 and
            ' the area read back is 0.0054.
            u.writeSection(file, "IPE300", 14, New Object() {0.0054, 0.0000836, 0, 0, 0, 0, 0, 1, 0.3, 0.15, 0.0071, 0.0107, 0, 0, 0})
            Assert.Equal(2L, u.countSections(file))
            ' The lookup matches "heb200" against the stored "HEB200", so case is ignored.
            Assert.True(u.ExistSection(file, "heb200"))
            Dim p(14) As Object
            ' Index 0 returns IPE300, and its values follow the header order, so p(0) is A and
            ' p(8) is p1.
            u.getSectionProperties(0, file, 14, p)
            Assert.Equal(0.0054, CDbl(p(0)))
            Assert.Equal(0.3, CDbl(p(8)))
            Dim firstLine = IO.File.ReadAllLines(file)(0)
            ' The header starts with the section count. In the .lsv file the whole line is passed
            ' through Encode, while the .csv file holds it as plain text.
            Assert.Equal("2,A,Ixx,Iyy,J,Asy,Asx,Ixy,Type,p1,p2,p3,p4,p5,p6", If(ext = ".lsv", u.Decode(firstLine), firstLine))
            ' After deleteSection(file, 1), the test expects getSectionName(file, 1) to give
            ' HEB200.
            u.deleteSection(file, 1)
            Assert.Equal("HEB200", u.getSectionName(file, 1))
            IO.File.Delete(file)
        Next
    End Sub

    <Fact>
    Public Sub DrivesTheModeller()
        Assert.True(u.isModellerConnected)
        Dim profile(2, 5) As Object
        For i = 0 To 2
            profile(i, 4) = i * 10.0
            profile(i, 5) = 100.0 - i
        Next
        ' Column 5 of the profile (100, 99, 98) becomes the Values of an object named after tendon
        ' 7, the second argument.
        u.GraphData(2, 7, True, profile)
        Dim loss = modeller.db.Objects.Find(Function(o) o.Name = "Tendon 7 - Long Term Losses")
        Assert.Equal(New Object() {100.0, 99.0, 98.0}, CType(loss.Values("Values"), Object()))
        u.TxtMsg("fatto")
        Assert.Equal("fatto", modeller.textWin.Lines.Last())
    End Sub

    ' 8-node element: corners (0,0) (2,0) (2,2) (0,2), the midside node of the second edge moved off the line
    ' by bend in y, that of the third edge by lift in z.
    Private Function Element(ByVal bend As Double, Optional ByVal lift As Double = 0) As Integer
        Dim db = modeller.db
        Dim el = db.Add(Of IFDatabaseMember)("ELEMENT", Nothing)
        ' Node 1 lies between corners (0,0) and (2,0) and is moved off that edge by bend. Node 3
        ' lies between (2,0) and (2,2).
        Dim pts(,) As Double = {{0, 0}, {1, bend}, {2, 0}, {2, 1}, {2, 2}, {1, 2}, {0, 2}, {0, 1}}
        For i = 0 To 7
            ' Only node 3 takes a z value, which is lift; all other nodes stay at z 0.
            el.LOFs.Add(db.AddPoint(pts(i, 0), pts(i, 1), If(i = 3, lift, 0), "NODE"))
        Next
        Return el.ID
    End Function

    <Fact>
    Public Sub CollinearElementEdgesReportsTheBentEdgeInIcode()
        Dim icode As Object = Nothing
        Assert.True(u.CollinearElementEdges(Element(0), icode))
        Assert.False(u.CollinearElementEdges(Element(0.5), icode))
        ' With only node 1 moved, icode is 2. Lifting node 3 as well changes it to 6.
        Assert.Equal(2, CInt(icode))
        Assert.False(u.CollinearElementEdges(Element(0.5, 0.5), icode))
        Assert.Equal(6, CInt(icode))
    End Sub

    <Fact>
    Public Sub PerpendicularProjectionReturnsWithinLine()
        Dim c(1) As Double, within As Object = False
        ' The point (1,1) falls on the segment from (0,0) to (2,0) at (1,0), so the distance is 1
        ' and within is True.
        Assert.Equal(1.0, CDbl(u.PerpendicularProjectionAndDistancePointFromLine(New Double() {0, 0}, New Double() {2, 0}, New Double() {1, 1}, c, within)), 9)
        Assert.True(CBool(within))
    End Sub

    <Fact>
    Public Sub CanProjectOntoLineReturnsItsResults()
        Dim canproject As Object = False, perpdist As Object = 0
        ' The point lies right above the start of the segment, and the test expects it to count as
        ' projectable, at distance 1.
        u.CanProjectOntoLine(New Double() {0, 0, 0}, New Double() {2, 0, 0}, New Double() {0, 1, 0}, canproject, perpdist)
        Assert.True(CBool(canproject))
        Assert.Equal(1.0, CDbl(perpdist), 9)
    End Sub

    <Fact>
    Public Sub GlobalToLocalReturnsTheLocalCoordinates()
        Dim x As Object = 0, y As Object = 0, z As Object = 0
        ' The local axes equal the global ones and the origin is at zero, so the local coordinates
        ' equal the global ones.
        u.GlobalToLocal(New Double() {1, 2, 3}, New Double() {0, 0, 0}, New Double() {1, 0, 0}, New Double() {0, 1, 0}, New Double() {0, 0, 1}, x, y, z)
        Assert.Equal(1.0, CDbl(x), 9)
        Assert.Equal(2.0, CDbl(y), 9)
        Assert.Equal(3.0, CDbl(z), 9)
    End Sub

    <Fact>
    Public Sub LineAndPlaneIntersectReturnsIstatus()
        ' istatus starts at 99, so reading 1 afterwards shows that the call wrote it.
        Dim istatus As Object = 99
        Dim t = u.ParametricLineAndPlaneIntersect(New Double() {0, 1, 0}, New Double() {0, 0, 1}, New Double() {0, 0, 0}, 0, 0, 1, 0, 0, -1, istatus)
        Assert.Equal(0.5, CDbl(t), 9)
        Assert.Equal(1, CInt(istatus))
    End Sub

    <Fact>
    Public Sub PointProjectionOnArcFindsPointsOnTheArc()
        Dim h = Math.Sqrt(0.5)
        ' On a 90 degree arc of radius 1 from (1,0,0) toward (0,1,0), the point at 45 degrees lies
        ' halfway along, so lambda is 0.5.
        Dim lambda = u.ParametricPointProjectionOnArc(New Double() {1, 0, 0}, New Double() {0, 1, 0}, 90, 1, New Double() {0, 0, 0}, New Double() {h, h, 0})
        Assert.Equal(0.5, CDbl(lambda), 6)
    End Sub

    <Fact>
    Public Sub ShapeFunctionsReturnIerrForABadMode()
        Dim ierr As Object = 0, w1(8) As Double
        u.kspltf(4, 6, 0.5, 0, 3, ierr, w1)
        Assert.Equal(1, CInt(ierr))
        u.kspltf(4, 4, 0.5, 0, 1, ierr, w1)
        Assert.Equal(0, CInt(ierr))
        ' The four weights at 0.5 sum to 1 and equal the cubic Bernstein values 1/8, 3/8, 3/8 and
        ' 1/8.
        Assert.Equal(New Double() {0.125, 0.375, 0.375, 0.125}, w1.Take(4).ToArray())
    End Sub

    <Fact>
    Public Sub RoundFeaRoundsNegativesToTheNearest()
        Assert.Equal(-2.0, CDbl(u.roundFEA(-2.4)))
        ' -2.5 becomes -3, where Math.Round's default banker's rounding would give -2.
        Assert.Equal(-3.0, CDbl(u.roundFEA(-2.5)))
        Assert.Equal(-1.0, CDbl(u.roundFEA(-1.0)))
    End Sub

    ' Two profile points on lines 1 and 2, local axes = global: line 1 gets one point at 0.25 with Fx 100.
    <Fact>
    Public Sub CmdBeamWritesEachPointOfALine()
        ' cmdBeam runs with this loadset set as the active one.
        modeller.view.setActiveLoadset(modeller.db.Add(Of IFDatabaseMember)("LOADSET", "LC1"))
        Dim p(1, 23) As Double
        For i = 0 To 1
            p(i, 0) = i : p(i, 5) = 100 : p(i, 13) = i + 1 : p(i, 14) = 0.25 + i
            p(i, 15) = 1 : p(i, 19) = 1 : p(i, 23) = 1
        Next
        Dim linErr As Object = 0, tooManyPts As Object = True
        ' tooManyPts starts as True, so False afterwards shows that the call wrote it.
        u.cmdBeam(1, 7, linErr, tooManyPts, p)
        Assert.False(CBool(tooManyPts))
        Dim loads = modeller.db.Objects.FindAll(Function(o) o.Kind = "LOADING")
        Assert.Equal(2, loads.Count)
        ' In the first LOADING object, v(3) holds the position 0.25 along the line and v(4) holds
        ' the force 100.
        Dim v = CType(loads(0).Values("LOADING"), Object())
        Assert.Equal(0.25, CDbl(v(3)))
        Assert.Equal(100.0, CDbl(v(4)), 9)
    End Sub

End Class
