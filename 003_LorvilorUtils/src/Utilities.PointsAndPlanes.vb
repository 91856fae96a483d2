' Geometry helpers work on coordinate arrays indexed from 0. They map local frame coordinates to
' global ones, give the signed distance of a point from a plane through three points, project a
' point onto a line, and compute the area of a planar polygon. Results go either into an array the
' caller passes in (globalcoord, c) or out as the return value. The methods share no state and
' build on the class helpers VectorLength, vcprod, dotprd, eql and TriangleFacetNormal.
Partial Public Class Utilities

    Public Sub LocalToGlobal(ByVal globalcoord, _
                         ByVal localx, ByVal localy, ByVal localz, _
                         ByVal LocCoordOrigin, ByVal LocCoordXAxis, ByVal LocCoordYAxis, ByVal LocCoordZAxis)

        'Transform local coordinates into global coordinates

        Dim i As Long
        ' The axis vectors are used as given, so unless they are unit length the local values are
        ' scaled too. For example, origin (1,0,0) with x-axis (0,1,0) and localx 2 gives (1,2,0).
        For i = 0 To 2
            globalcoord(i) = LocCoordOrigin(i) + localx * LocCoordXAxis(i) + localy * LocCoordYAxis(i) + localz * LocCoordZAxis(i)
        Next i

    End Sub

    Public Function PerpendicularDistanceOfPointFromPlane(ByVal xp, ByVal yp, ByVal zp, ByVal x, ByVal y, ByVal z)

        'Determine perpendicular distance of point with coordinates X,Y,Z from plane
        'defined by three points with coordinates xp(i),yp(i),zp(i) with i=0-2
        'Distance is positive if X,Y,Z lies on the axial side of the plane

        Dim i As Long, length As Double
        Dim Axis(2), D(2), E(2) As Double

        D(0) = xp(1) - xp(0)
        D(1) = yp(1) - yp(0)
        D(2) = zp(1) - zp(0)
        ' If the first two points coincide, length is zero and the divisions below produce
        ' non-finite values; the same holds for E and for collinear points.
        length = VectorLength(D)

        For i = 0 To 2
            D(i) = D(i) / length
        Next i

        E(0) = xp(2) - xp(0)
        E(1) = yp(2) - yp(0)
        E(2) = zp(2) - zp(0)
        length = VectorLength(E)
        For i = 0 To 2
            E(i) = E(i) / length
        Next i

        ' Swapping the order of the three points reverses Axis, and with it which side counts as
        ' positive.
        Call vcprod(D, E, Axis, 2)
        length = VectorLength(Axis)

        For i = 0 To 2
            Axis(i) = Axis(i) / length
        Next i

        D(0) = x - xp(0)
        D(1) = y - yp(0)
        D(2) = z - zp(0)

        ' The offset from point 0, taken onto the unit axis, is the signed distance.
        PerpendicularDistanceOfPointFromPlane = dotprd(D, Axis, 2)

    End Function

    Public Function PerpendicularProjectionAndDistancePointFromLine(ByVal P1, ByVal P2, ByVal P3, ByVal c, ByRef WithinLine)

        ' Find the perpendicular distance from line defined by points P1 and P2
        ' to point defined by P3

        Dim i As Long, n As Double, nsameras As Long
        Dim d, r, Ans As Double
        PerpendicularProjectionAndDistancePointFromLine = 0.0
        WithinLine = False

        ' Only 2-D (upper bound 1) or 3-D (upper bound 2) points with matching bounds are
        ' accepted; otherwise the result is 0 and WithinLine stays False.
        If UBound(P1, 1) <> UBound(P2, 1) Or UBound(P1, 1) <> UBound(P3, 1) Or UBound(P2, 1) <> UBound(P3, 1) Then
            Exit Function
        End If
        If UBound(P3, 1) < 1 Or UBound(P3, 1) > 2 Then
            Exit Function
        End If

        nsameras = 0
        For i = 0 To UBound(P1, 1)
            If eql(P1(i), P2(i)) Then
                nsameras = nsameras + 1
            End If
        Next i

        ' Identical end points define no line and would make d zero, so 0 is returned.
        If nsameras = UBound(P1, 1) + 1 Then

            ' Return the initial value if the line is represented by the same points

            Exit Function
        End If

        n = (P3(0) - P1(0)) * (P2(0) - P1(0)) + (P3(1) - P1(1)) * (P2(1) - P1(1))
        d = (P2(0) - P1(0)) ^ 2 + (P2(1) - P1(1)) ^ 2
        If UBound(P3, 1) = 2 Then
            n = n + (P3(2) - P1(2)) * (P2(2) - P1(2))
            d = d + (P2(2) - P1(2)) ^ 2
        End If
        ' r places the projection along P1 to P2, with 0 at P1 and 1 at P2. For example, P1 (0,0),
        ' P2 (2,0) and P3 (1,3) give n 2, d 4, r 0.5, c (1,0), distance 3 and WithinLine True.
        r = n / d
        If eql(r, 0) Or eql(r, 1) Or (r >= 0 And r <= 1) Then WithinLine = True

        ' c must already be sized by the caller; 2-D input leaves c(2) untouched.
        c(0) = P1(0) + r * (P2(0) - P1(0))
        c(1) = P1(1) + r * (P2(1) - P1(1))
        If UBound(P3, 1) = 2 Then
            c(2) = P1(2) + r * (P2(2) - P1(2))
        End If
        ans = (P3(0) - c(0)) ^ 2 + (P3(1) - c(1)) ^ 2

        If UBound(P3, 1) = 2 Then
            ans = ans + (P3(2) - c(2)) ^ 2
        End If
        PerpendicularProjectionAndDistancePointFromLine = Math.Sqrt(ans)

    End Function

    Public Function PolygonArea(ByVal PolygonVertices)

        'Compute area of a polygon where polygonvertices(0-2, i) define the x, y, z coordinates of vertex i

        Dim i, j, k, n, ui1, ui2 As Long, xabs, yabs, zabs As Double
        Dim rnor(2) As Double, Normal As Object, V1(2), V2(2), V3(2) As Double, Sum As Object, facetnormal As Double

        Sum = 0.0
        ui1 = UBound(PolygonVertices, 1)
        ui2 = UBound(PolygonVertices, 2)

        ' The first two vertices are copied after the last one, so the loop's j index wraps
        ' around.
        ReDim Normal(ui1, ui2 + 2)

        For i = 0 To ui1
            For j = 0 To ui2
                Normal(i, j) = PolygonVertices(i, j)
            Next j
            Normal(i, ui2 + 1) = PolygonVertices(i, 0)
            Normal(i, ui2 + 2) = PolygonVertices(i, 1)
        Next i

        For i = 0 To 2
            V1(i) = PolygonVertices(i, 0)
            V2(i) = PolygonVertices(i, 1)
            V3(i) = PolygonVertices(i, UBound(PolygonVertices, 2))
        Next i

        ' The normal comes from the first, second and last vertices, so these must not be
        ' collinear.
        Call TriangleFacetNormal(V1, V2, V3, rnor)

        xabs = Math.Abs(rnor(0))
        yabs = Math.Abs(rnor(1))
        zabs = Math.Abs(rnor(2))

        ' k picks the dropped axis (1 for x, 2 for y, 3 for z) as the largest normal component,
        ' which keeps the projection from collapsing.
        k = 3
        If xabs > yabs Then
            If xabs > zabs Then k = 1
        ElseIf yabs > zabs Then
            k = 2
        End If

        j = 2
        i = 0

        ' Each step adds u(n)*(v(n+1)-v(n-1)), giving twice the projected signed area. For the
        ' unit square (0,0),(1,0),(1,1),(0,1), the sum is 2.
        For n = 1 To ui2 + 1
            If k = 1 Then
                Sum = Sum + Normal(1, n) * (Normal(2, j) - Normal(2, i))
            ElseIf k = 2 Then
                Sum = Sum + Normal(0, n) * (Normal(2, j) - Normal(2, i))
            Else
                Sum = Sum + Normal(0, n) * (Normal(1, j) - Normal(1, i))
            End If
            j = j + 1
            i = i + 1
        Next n

        ' Multiplying by the normal length over the dropped component undoes the projection's
        ' shrinkage; the sign of Sum, set by winding order, is kept.
        facetnormal = Math.Sqrt(xabs * xabs + yabs * yabs + zabs * zabs)
        If k = 1 Then
            Sum = Sum * (facetnormal / (2 * xabs))
        ElseIf k = 2 Then
            Sum = Sum * (facetnormal / (2 * yabs))
        Else
            Sum = Sum * (facetnormal / (2 * zabs))
        End If
        PolygonArea = Sum

    End Function

End Class
