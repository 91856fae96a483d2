Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class Utilities

#Region "Local Point Generation"

    ''' <summary>
    ''' Returns degrees in the range 0 to 360, never 360 itself; the plane is matched as a
    ''' case-insensitive substring, tested XY first, then YZ, then ZX, and any other text returns 0.
    ''' </summary>
    Public Function LocationAngleOnArc(ByVal centre, ByVal location, ByVal plane) As Object
        'Find the angle of the persistent object relative to the centre of the arc
        'centre is an x,y,z array (0,y,x)
        'location is an x,y,z array (0,y,x)
        'plane is either "XY" "YZ" or "ZX"

        Dim dx, dy, dz As Double, theta As Object
        Dim tolerance As Double

        tolerance = 0.000001
        theta = 0.0

        dx = location(0) - centre(0)
        dy = location(1) - centre(1)
        dz = location(2) - centre(2)

        If InStr(1, plane, "XY", Constants.vbTextCompare) > 0 Then
            ' Coincident points (all offsets zero) fall into this branch and give 0.
            If dy = 0 Then
                If dx >= 0 Then theta = 0.0 Else : theta = 180.0
            ElseIf dx = 0 Then
                If dy > 0 Then theta = 90.0 Else : theta = 270.0
            ElseIf dx > 0 Then
                theta = r2d(Atan(dy / dx))
                If dy < 0 Then theta = theta + 360.0
            Else
                ' Atan only returns -90 to 90, so 180 moves the result into the left half; dx=-1,
                ' dy=1 gives -45+180=135.
                theta = r2d(Atan(dy / dx)) + 180
            End If
        ElseIf InStr(1, plane, "YZ", Constants.vbTextCompare) > 0 Then
            If dz = 0 Then
                If dy >= 0 Then theta = 0.0 Else : theta = 180.0
            ElseIf dy = 0 Then
                If dz > 0 Then theta = 90.0 Else : theta = 270.0
            ElseIf dy > 0 Then
                theta = r2d(Atan(dz / dy))
                If dz < 0 Then theta = theta + 360.0
            Else
                theta = r2d(Atan(dz / dy)) + 180
            End If
        ElseIf InStr(1, plane, "ZX", Constants.vbTextCompare) > 0 Then
            If dz = 0 Then
                If dx >= 0 Then theta = 0.0 Else : theta = 180.0
            ElseIf dx = 0 Then
                ' In ZX the angle is taken against -dz, so positive dz lies at 270 and negative dz
                ' at 90.
                If dz > 0 Then theta = 270.0 Else : theta = 90.0
            ElseIf dx > 0 Then
                ' Example: dx=1, dz=-1 gives Atan(1)=45; when dz>0 the negative result is lifted
                ' by 360.
                theta = r2d(Atan(-1 * dz / dx))
                If dz > 0 Then theta = theta + 360.0
            Else
                theta = r2d(Atan(-1 * dz / dx)) + 180
            End If
        End If

        ' A tiny negative offset can land just under 360 after the +360, so that is folded back to
        ' 0.
        If Math.Abs(theta - 360.0) < tolerance Then theta = 0.0

        LocationAngleOnArc = theta

    End Function
    '*****************************************************************************
    'Gets the current date
    '*****************************************************************************
    Public Function AnalysisDate() As Object

        Dim d As Long, m As Long, y As Long

        d = Microsoft.VisualBasic.Day(Now)
        m = Microsoft.VisualBasic.Month(Now)
        y = Microsoft.VisualBasic.Year(Now)
        ' MonthName with False gives the full month name, followed by the day, a comma and the
        ' year.
        AnalysisDate = MonthName(CType(m, Integer), False) & " " & d & ", " & y

    End Function
    '*****************************************************************************
    ' Projects the point q onto the plane defined by P1, P2 and P3
    '*****************************************************************************
    Sub PointOnPlane(ByVal P1 As Object, ByVal P2 As Object, ByVal P3 As Object, ByVal q As Object, ByRef r As Object)
        Dim Index As Long, dummy As Long
        Dim nx(2) As Double, qx(2) As Double, d(2) As Double, length As Double, t As Double
        Dim P(2) As Double, X(2) As Double, Y(2) As Double, Z(2) As Double

        ' P, X and Y each hold one coordinate of P1, P2 and P3, indexed by point.
        P(0) = P1(0)
        P(1) = P2(0)
        P(2) = P3(0)

        X(0) = P1(1)
        X(1) = P2(1)
        X(2) = P3(1)

        Y(0) = P1(2)
        Y(1) = P2(2)
        Y(2) = P3(2)

        For Index = 0 To 2
            d(Index) = P2(Index) - P1(Index)
        Next Index
        length = VectorLength((d))
        For Index = 0 To 2
            d(Index) = d(Index) / length
        Next Index
        For Index = 0 To 2
            nx(Index) = P3(Index) - P1(Index)
        Next Index
        length = VectorLength((nx))
        For Index = 0 To 2
            nx(Index) = nx(Index) / length
        Next Index
        ' The cross product of the two unit edge directions is the plane normal; collinear or
        ' coincident points give zero length and the divisions yield NaN.
        Call vcprod((d), (nx), qx, 2)
        length = VectorLength((qx))
        For Index = 0 To 2
            qx(Index) = qx(Index) / length
        Next Index

        'Calculate a point at point q + qx*(t) which defines a cut line
        'normal to the initial line
        For Index = 0 To 2
            ' Z is a second point one unit along the normal, so q to Z is a line of unit length.
            Z(Index) = q(Index) + qx(Index)
        Next Index

        'Calculate the intersection of this 'cutter line' with a plane
        'normal to 'qx' and intersecting points (1),(2),(3)
        'The 3 points are used as the 2nd point on the plane will always=0 and yield zero as its t value
        t = ParametricLineAndPlaneIntersect((P), (X), (Y), q(0), q(1), q(2), Z(0), Z(1), Z(2), (dummy))

        For Index = 0 To 2
            ' r must already hold three elements; the result is q moved t times the unit normal.
            r(Index) = q(Index) + t * qx(Index)
        Next Index

    End Sub
    '*****************************************************************************
    'Finds the coordinates on an arc a distance from P1
    '*****************************************************************************
    Sub ArcCoordsFromParametricDistance(ByVal P1 As Object, ByVal P2 As Object, ByVal c As Object, ByVal a As Object, ByVal r As Object, ByVal lam As Object, ByVal P As Object)
        Dim Index As Long
        Dim vc(2) As Double, vp(2) As Double, n(2) As Double, Length As Double

        Call Me.VectorUnit(c, P1, vc)
        Call Me.VectorUnit(c, P2, vp)
        Call Me.vcprod((vc), (vp), n, 2)
        Length = VectorLength((n))
        For Index = 0 To 2
            n(Index) = n(Index) / Length
        Next Index

        ' vp is rebuilt as n x vc, perpendicular to vc in the arc plane, so the cos/sin pair below
        ' traces a circle of radius r.
        Call Me.vcprod((n), (vc), vp, 2)
        Length = VectorLength((vp))
        For Index = 0 To 2
            vp(Index) = vp(Index) / Length
        Next Index

        ' a*lam is in degrees; a=90, lam=0.5 puts P at 45 degrees from P1, turning toward P2.
        For Index = 0 To 2
            P(Index) = c(Index) + r * (vc(Index) * Cos(d2r(a * lam)) _
            + vp(Index) * Sin(d2r(a * lam)))
        Next Index
    End Sub
    '*****************************************************************************
    'Finds the tangent of a given point at P applied to the centre c of an arc
    '*****************************************************************************
    Sub TangentOnArc(ByVal P1 As Object, ByVal P2 As Object, ByVal c As Object, _
    ByVal P As Object, ByVal t As Object)

        'This subroutine finds the tangent t of a given point P
        'P1 and P2 define the plane and c an arbitrary centre

        Dim n(2) As Double, u1(2) As Double, u2(2) As Double, Cp(2) As Double, nu(2) As Double

        Call Me.VectorUnit(c, P1, u1)
        Call Me.VectorUnit(c, P2, u2)

        'Normal to the plane of the arc
        Call Me.vcprod((u1), (u2), n, 2)
        ' The unit normal is kept in nu because n is reused for the tangent below.
        Call Me.VectorScale((n), nu, 2, (1 / VectorLength(n)))

        'Find the perpendicular to the tangent
        Call Me.VectorUnit(P, c, Cp)
        'Find tangent
        Call Me.vcprod((Cp), (nu), n, 2)
        ' The tangent is perpendicular to both the radial direction and the plane normal, so it
        ' lies in the arc plane.
        Call VectorScale((n), t, 2, (1 / (VectorLength(n))))

    End Sub
    '*****************************************************************************
    'Tests if a point can be projected onto the line alogn with the perpendicular
    'distance
    '*****************************************************************************
    Sub CanProjectOntoLine(ByVal P1 As Object, ByVal P2 As Object, ByVal P As Object, ByRef canproject As Object, ByRef perpdist As Object)
        Dim lam2(2) As Double, Index As Long, a As Double

        'Define the local axis of the line for 2 arbitary points on the line

        a = Intersect(P, P1, P2)
        ' a is the parameter along P1 to P2; eql lets points a tolerance past either end still
        ' count as projectable.
        If eql(a, 0) Or eql(a, 1) Or (0 <= a And a <= 1) Then
            canproject = True
            For Index = 0 To UBound(lam2)
                lam2(Index) = P1(Index) + a * (P2(Index) - P1(Index))
            Next Index
            perpdist = Sqrt((P(0) - lam2(0)) ^ 2 + (P(1) - lam2(1)) ^ 2 + (P(2) - lam2(2)) ^ 2)
        Else
            canproject = False
            perpdist = 0
        End If

    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub GlobalCoords(ByVal inpoint As Object, ByVal outpoint As Object, ByVal RotationMatrixInv As Object)
        ' Each output is one row of the matrix dotted with the input point.
        outpoint(0) = inpoint(0) * RotationMatrixInv(0, 0) + inpoint(1) * RotationMatrixInv(0, 1) + inpoint(2) * RotationMatrixInv(0, 2)
        outpoint(1) = inpoint(0) * RotationMatrixInv(1, 0) + inpoint(1) * RotationMatrixInv(1, 1) + inpoint(2) * RotationMatrixInv(1, 2)
        outpoint(2) = inpoint(0) * RotationMatrixInv(2, 0) + inpoint(1) * RotationMatrixInv(2, 1) + inpoint(2) * RotationMatrixInv(2, 2)
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub GlobalToLocal(ByVal global_coord, ByVal LocCoord_Origin, ByVal LocCoord_XAxis, ByVal LocCoord_YAxis, ByVal LocCoord_ZAxis, ByRef local_x, ByRef local_y, ByRef local_z)

        Dim angle_x As Object
        Dim angle_y As Object
        Dim angle_z As Object
        Dim distance As Object
        Dim vector(2)
        Dim unit As Object

        distance = Sqrt((global_coord(0) - LocCoord_Origin(0)) ^ 2 + (global_coord(1) - LocCoord_Origin(1)) ^ 2 + (global_coord(2) - LocCoord_Origin(2)) ^ 2)
        ' A point on the origin returns early, before the unit vector would need a zero-length
        ' division.
        If eql(distance, 0) Then
            local_x = 0.0 : local_y = 0.0 : local_z = 0.0
            Exit Sub
        End If

        'Calculate the unit vector for the angle of each coord direction

        Call Me.VectorUnit(LocCoord_Origin, global_coord, vector)

        angle_x = Acos((dotprd(LocCoord_XAxis, vector, 2)))
        angle_y = Acos((dotprd(LocCoord_YAxis, vector, 2)))
        angle_z = Acos((dotprd(LocCoord_ZAxis, vector, 2)))

        'Distance along a line in each of the coord direcctions
        local_x = (distance * Cos(angle_x))
        local_y = (distance * Cos(angle_y))
        local_z = (distance * Cos(angle_z))

    End Sub

#End Region

End Class
