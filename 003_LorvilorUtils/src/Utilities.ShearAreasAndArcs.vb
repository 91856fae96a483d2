Imports System.Math
Imports LorvilorM14_7

Partial Public Class Utilities

    Private Sub ShearAreas(ByVal naxes As Integer, ByVal shearDivs As Integer, ByVal shearDivs2 As Integer, _
    ByVal cIxx As Double, ByVal cIyy As Double, ByRef cAsx As Double, ByRef cAsy As Double, _
    ByVal divtop As Object, ByVal divbot As Object, ByVal Qxy As Object, ByRef sumxy As Object)
        Dim iDiv, driver As Long
        Dim debug As Boolean = False

        sumxy(0) = 0.0
        sumxy(1) = 0.0
        For iDiv = 1 To shearDivs
            For driver = 0 To naxes - 1
                ' Each division adds its width times the mean of Qxy at its two edges. The bottom
                ' loop reads Qxy up to index shearDivs2 + 1.
                sumxy(driver) = sumxy(driver) + Math.Abs(divtop(driver)) * 0.5 * (Qxy(driver, iDiv) + Qxy(driver, iDiv - 1))
            Next
        Next
        For iDiv = shearDivs2 To shearDivs + 1 Step -1
            For driver = 0 To naxes - 1
                sumxy(driver) = sumxy(driver) + Math.Abs(divbot(driver)) * 0.5 * (Qxy(driver, iDiv) + Qxy(driver, iDiv + 1))
            Next
        Next

        ' Axis 0 pairs with cIyy and axis 1 with cIxx.
        cAsx = Math.Pow(cIyy, 2) / sumxy(0)
        cAsy = Math.Pow(cIxx, 2) / sumxy(1)

        If debug Then
            ' Messages are unsuppressed only around this output and set back to ALL afterwards.
            m_modeller.processCommand("SET MESSAGE SUPPRESS OFF")
            TxtMsg(" dxTop= " & divtop(0) & " dyTop= " & divtop(1) & " dxBot= " & divbot(0) & " dyBot= " & divbot(1))
            TxtMsg(" sumx= " & sumxy(0) & " sumy= " & sumxy(1))
            m_modeller.processCommand("SET MESSAGE SUPPRESS ALL")
        End If
    End Sub


    Public Function lineGeometryHasEccentricity(ByVal lineID As Integer) As Boolean
        Dim arrAssignments As Object, assnGeometry As Object
        Dim db As IFDatabase, numAss As Long
        Dim ecc1, ecc2 As Double

        db = m_modeller.getDatabase()
        With db.getLineByNumber(lineID)
            arrAssignments = .getAssignments("Geometric")
            numAss = UBound(arrAssignments) + 1
            If numAss > 0 Then
                ' Only the first Geometric assignment is read. Ey or Ez above 1e-6 in size counts
                ' as eccentric.
                assnGeometry = arrAssignments(0).getAttribute()
                ecc1 = assnGeometry.getValue("Ey")
                ecc2 = assnGeometry.getValue("Ez")
                If Math.Abs(ecc1) > 0.000001 Then
                    lineGeometryHasEccentricity = True
                    Exit Function
                ElseIf Math.Abs(ecc2) > 0.000001 Then
                    lineGeometryHasEccentricity = True
                    Exit Function
                End If
            End If
        End With
        lineGeometryHasEccentricity = False
    End Function

    Public Function SelectedPointHOF(ByVal point As Object, ByVal SelectedLines As Object, ByVal NoSelectedLines As Integer)
        Dim HOFs As Object, HOF As Object, lineID As Long
        Dim NoOK As Long, i As Long, j As Long
        HOFs = point.getHOFs()
        NoOK = 0
        For i = 0 To UBound(HOFs)
            HOF = HOFs(i)
            lineID = HOF.getID()
            For j = 0 To NoSelectedLines - 1
                If lineID = SelectedLines(j) Then
                    NoOK = NoOK + 1
                    ' Exit For counts each HOF at most once, even if its ID is listed twice in the
                    ' selection.
                    Exit For
                End If
            Next
        Next
        SelectedPointHOF = NoOK
    End Function

    '============================================================
    ' OnArc 
    '------------------------------------------------------------
    ' Purpose: Coordinates of a point on a circle
    ' Inputs : Radius 
    '          centre
    '          Plane containing on-circle point
    '          P       : Co-ordinates of a point of the plane
    ' Output : r       : on-circle point co-ordinates
    '============================================================
    Public Sub OnArc(ByVal e1 As Object, ByVal e2 As Object, _
        ByVal c As Object, ByVal Radius As Double, ByVal P As Object, ByRef r As Object)
        Dim n(2) As Double
        Dim nm As Double
        PointOnPlane(e1, e2, c, P, n)
        ' A projection landing on the centre divides by zero here. Example: c at the origin,
        ' projection (3,4,0) and Radius 10 give r = (6,8,0).
        nm = 1 / Math.Sqrt((n(0) - c(0)) ^ 2 + (n(1) - c(1)) ^ 2 + (n(2) - c(2)) ^ 2)
        r(0) = c(0) + Radius * nm * (n(0) - c(0))
        r(1) = c(1) + Radius * nm * (n(1) - c(1))
        r(2) = c(2) + Radius * nm * (n(2) - c(2))
    End Sub

    '============================================================
    ' LambdaArc 
    '------------------------------------------------------------
    ' Purpose: Nearest point on arc of s and e
    ' Inputs : s and e limits of arc
    '          Radius 
    '          centre
    '          q       : point to project onto the arc
    ' Return value   : Lambda of arc between s and e
    '============================================================
    Public Function LambdaArc(ByVal e1 As Object, ByVal e2 As Object, _
        ByVal Radius As Double, ByVal c As Object, ByVal q As Object) As Double

        Dim n(2) As Double
        ' e1 and e2 define the projection plane and also serve as the arc's start and end.
        OnArc(e1, e2, c, Radius, q, n)
        LambdaArc = ArcSegment(n, e1, e2, c)
    End Function

    '============================================================
    ' ArcAngle 
    '------------------------------------------------------------
    ' Purpose: Angle of arc between vectors s and e from centre c
    ' Inputs : 3 3D co-ordinates
    ' Return value   : Angle between s and e from c
    '============================================================
    Public Function ArcAngle(ByVal s As Object, ByVal e As Object, ByVal c As Object) As Double
        Dim n(2) As Double, m(2) As Double
        Dim p As Double
        Dim Angle As Double
        VectorUnit(s, c, n) 'get vector between start and centre
        VectorUnit(e, c, m) 'get vector between end and centre
        p = dotprd(m, n, 2) 'get cos between unit vectors
        ' Acos gives only 0 to π, so an arc and its complement cannot be told apart. A dot product
        ' rounded just past ±1 gives NaN.
        Angle = Acos(p)
        ArcAngle = Angle
    End Function

    '============================================================
    ' ArcSegment 
    '------------------------------------------------------------
    ' Purpose: Nearest point (P) lambda in in Arc segment (s-e) 
    '          between centre c and radius vector Q 
    '          clockwise from s to e
    ' Input  : 3 3D co-ordinates
    ' Return value   : lamdba of segment
    '============================================================
    Private Function ArcSegment(ByVal P As Object, ByVal s As Object, _
    ByVal e As Object, ByVal c As Object) As Double
        Dim Ang As Double, LbdaArc As Double, LbdaRad As Double
        Dim dx, dy, dz, AcosD, SinD, CosD, D As Double
        Dim dxn, dyn, dzn As Double, sx, sy, sz As Double
        Dim px, py, pz As Double
        Dim ex, ey, ez As Double, cx, cy, cz As Double
        ArcSegment = 0
        Dim AngleArc As Double = ArcAngle(s, e, c) 'get angle of arc in 2PIrads
        D = 0.000001
        px = P(0) : py = P(1) : pz = P(2) 'point
        sx = s(0) : sy = s(1) : sz = s(2) 'start
        ex = e(0) : ey = e(1) : ez = e(2) 'end
        cx = c(0) : cy = c(1) : cz = c(2) 'centre
        SinD = Math.Sin(AngleArc) 'get sin of subtended angle
        CosD = Math.Cos(AngleArc) 'get cos of subtended angle
        ' When s, c and e are collinear no plane can be built, and the result is 0 for every P.
        If Math.Abs(SinD) > D Then 'skip co-linear arc nodes
            dx = sx - cx : dy = sy - cy : dz = sz - cz ' create components
            ' dn is the part of e - c at right angles to s - c, divided by the sine. When both are
            ' radii it has the same length as s - c, so the two vectors span the arc plane.
            dxn = (ex - cx - CosD * dx) / SinD
            dyn = (ey - cy - CosD * dy) / SinD
            dzn = (ez - cz - CosD * dz) / SinD
            If Math.Abs(dxn * dy - dx * dyn) > D Then
                ' P - c is solved as LbdaArc*(s - c) + LbdaRad*dn, using the first coordinate pair
                ' whose determinant exceeds D. LbdaArc is then the cosine and LbdaRad the sine of
                ' P's angle from s.
                LbdaRad = ((dy * (px - cx) - dx * (py - cy)) / (dxn * dy - dx * dyn))
                If Math.Abs(dx) > D Then 'where dx <> 0 use dx 
                    LbdaArc = (px - cx - dxn * LbdaRad) / dx
                Else 'otherwise use dy
                    LbdaArc = (py - cy - dyn * LbdaRad) / dy
                End If
            ElseIf Math.Abs(dxn * dz - dx * dzn) > D Then
                LbdaRad = (dz * (px - cx) - dx * (pz - cz)) / (dxn * dz - dx * dzn)
                If Math.Abs(dx) > D Then 'where dx <> 0 use dx 
                    LbdaArc = (px - cx - dxn * LbdaRad) / dx
                Else 'otherwise use dz
                    LbdaArc = (pz - cz - dzn * LbdaRad) / dz
                End If
            Else
                LbdaRad = (dy * (pz - cz) - dz * (py - cy)) / (dzn * dy - dz * dyn)
                If Math.Abs(dz) > D Then 'where dz <> 0 use dz 
                    LbdaArc = (pz - cz - dzn * LbdaRad) / dz
                Else 'otherwise use dy
                    LbdaArc = (py - cy - dyn * LbdaRad) / dy
                End If
            End If
            ' P must lie on the circle through s, or LbdaArc can leave [-1, 1] and Acos returns
            ' NaN.
            AcosD = Acos(LbdaArc)
            ' A negative sine puts P on the far side of s from e, so the angle becomes 2π minus
            ' the arccosine, giving 0 to 2π. Example: s=(1,0,0), e=(0,1,0), c at the origin and
            ' P=(0,-1,0) give LbdaArc 0, LbdaRad -1 and 3π/2.
            If LbdaRad < 0 And AcosD > 0 Then
                Ang = 2 * Pi - AcosD
            Else
                Ang = AcosD
            End If
            ArcSegment = Ang
        End If
    End Function
End Class
