Option Strict Off
Option Explicit On

Partial Public Class Utilities

    '-----------------------------------------------------------------------------------
    ' NAME:         ParametricLineAndPlaneIntersect
    ' DESCRIPTION:  Calculate the intersection point of a line and a plane
    ' VARIABLES:    xp, yp, zp hold the x, y and z coordinates of three points defining a plane
    '               (x1,y1,z1) & (x2,y2,z2) define a line (two points)
    ' RETURNS:      ParametricLineAndPlaneIntersect as line parameter
    '               istatus: 1 the line intersects the plane
    '                       -1 the line is parallel to the plane and its start point lies in the plane
    '                        0 the line is parallel to the plane and its start point is off the plane
    '-----------------------------------------------------------------------------------
    Function ParametricLineAndPlaneIntersect(ByVal xp, ByVal yp, ByVal zp, _
    ByVal x1, ByVal y1, ByVal z1, _
    ByVal x2, ByVal y2, ByVal z2, _
    ByRef istatus)

        Dim c(2), d(2) As Double
        Dim u, w, t As Double
        Dim vp(2), pt(2) As Double
        Dim unorm(2), wnorm(2), rslt As Double
        Dim trm As Long
        ' A parallel line returns 0 as its parameter, so the caller must check istatus rather than
        ' the returned value.
        ParametricLineAndPlaneIntersect = 0.0#

        '-----point on the plane
        pt(0) = xp(0)
        pt(1) = yp(0)
        pt(2) = zp(0)
        '-----first plane unit vector
        unorm(0) = xp(1) - xp(0)
        unorm(1) = yp(1) - yp(0)
        unorm(2) = zp(1) - zp(0)
        ' The three plane points must be distinct and not collinear. Otherwise a length below is
        ' zero and the normal comes out as NaN.
        rslt = VectorLength(unorm)
        For trm = 0 To 2
            unorm(trm) = unorm(trm) / rslt
        Next
        '----second plane unit vector
        wnorm(0) = xp(2) - xp(0)
        wnorm(1) = yp(2) - yp(0)
        wnorm(2) = zp(2) - zp(0)
        rslt = VectorLength(wnorm)
        For trm = 0 To 2
            wnorm(trm) = wnorm(trm) / rslt
        Next
        '----plane normal unit vector
        Call vcprod(unorm, wnorm, vp, 2)
        rslt = VectorLength(vp)
        For trm = 0 To 2
            vp(trm) = vp(trm) / rslt
        Next

        '-----the input line
        c(0) = x1
        c(1) = y1
        c(2) = z1
        d(0) = x2
        d(1) = y2
        d(2) = z2

        ' unorm and wnorm are reused as work vectors now that the normal is built.
        For trm = 0 To 2
            unorm(trm) = pt(trm) - c(trm) '-----from line start to the plane point
            wnorm(trm) = d(trm) - c(trm) '-----line vector
        Next
        u = dotprd(vp, wnorm, 2)
        '-----check if segment is parallel to the plane
        If Not (eql(u, 0)) Then
            t = dotprd(vp, unorm, 2)
            '-----return parametric line plane intersect variable
            ParametricLineAndPlaneIntersect = t / u
            istatus = 1
        Else
            ' Only whether this dot product is zero matters, so the direction of the vector is
            ' irrelevant.
            For trm = 0 To 2
                unorm(trm) = c(trm) - pt(trm)
            Next
            w = dotprd(unorm, vp, 2)
            If eql(w, 0) Then
                istatus = -1
            Else
                istatus = 0
            End If
        End If

    End Function 'ParametricLineAndPlaneIntersect


    '-----------------------------------------------------------------------------------
    ' NAME:         ParametricPointProjectionOnArc
    ' DESCRIPTION:  Calculate the projection of a point on an arc
    ' VARIABLES:    e1 & e2 & c define an arc (input)
    '               q point (input)
    ' RETURNS:      angle between e1 & p & c divided by angle (degrees)
    '               -1 if the projection is outside the arc
    '-----------------------------------------------------------------------------------
    Function ParametricPointProjectionOnArc(ByVal e1, ByVal e2, _
    ByVal angle, ByVal Radius, ByVal c, ByVal q)

        Dim OnIt As Boolean
        Dim p(2) As Double
        PointProjectionOnArc(e1, e2, c, Radius, q, p, OnIt)
        If OnIt Then
            'angle = (e1, p, c)
            Dim alfa As Double = ArcAngle(e1, p, c)
            ' The angle is taken in degrees and converted before dividing, so a point a quarter of
            ' the way along a 90 degree arc gives 0.25.
            ParametricPointProjectionOnArc = alfa / d2r(angle)
        Else
            ParametricPointProjectionOnArc = -1.0#
        End If

    End Function 'ParametricPointProjectionOnArc


    '-----------------------------------------------------------------------------------
    ' NAME:         PointProjectionOnArc
    ' DESCRIPTION:  calculate the projection of a point on an arc
    ' VARIABLES:    e1 & e2 & c define an arc (input)
    '               P point (input)
    '               r point of intersection (output)
    '               OnIt:TRUE if projection is on the arc (output)
    '               (c, Radius, r) & P are on the same plane
    '-----------------------------------------------------------------------------------
    Sub PointProjectionOnArc(ByVal e1, ByVal e2, ByVal c, ByVal Radius, ByVal P, ByVal r, ByRef OnIt)

        Dim tmp1, tmp2, tmp3 As Double
        Dim d(2), v1(2), v2(2) As Double

        PointOnPlane(e1, e2, c, P, d)
        ' The projected point must not coincide with the centre, or this length is zero and r is
        ' undefined.
        tmp1 = ((d(0) - c(0)) ^ 2) + ((d(1) - c(1)) ^ 2) + ((d(2) - c(2)) ^ 2)
        tmp2 = 1.0# / Math.Sqrt(tmp1)
        ' This scales the centre-to-projection direction to the radius. With the centre at the
        ' origin, Radius 2 and d=(3,4,0): |d-c|=5 and r=(1.2,1.6,0).
        r(0) = c(0) + (Radius * tmp2) * (d(0) - c(0))
        r(1) = c(1) + (Radius * tmp2) * (d(1) - c(1))
        r(2) = c(2) + (Radius * tmp2) * (d(2) - c(2))

        ' An r at the start point is accepted without the tangent test.
        If eql(e1(0), r(0)) And eql(e1(1), r(1)) And eql(e1(2), r(2)) Then
            OnIt = True
        Else
            Call TangentOnArc(e1, r, c, e1, v1)
            Call TangentOnArc(e1, e2, c, e1, v2)

            ' r is only measured further if its tangent at e1 matches the one taken toward e2.
            If eql(v1(0), v2(0)) And eql(v1(1), v2(1)) And eql(v1(2), v2(2)) Then
                tmp3 = ArcAngle(e1, r, c) / ArcAngle(e1, e2, c)

                ' The range 0 to 1 is inclusive, with tolerance at both ends.
                If eql(tmp3, 0) Or eql(tmp3, 1) Or (tmp3 > 0 And tmp3 < 1) Then
                    OnIt = True
                Else
                    OnIt = False
                End If
            Else
                OnIt = False
            End If
        End If

    End Sub 'PointProjectionOnArc


    '-----------------------------------------------------------------------------------
    ' NAME:         PerpendicularDistancePointFromArc
    ' DESCRIPTION:  calculate the perpendicular distance of a point from an arc
    ' VARIABLES:    e1 & e2 & c & radius define an arc (input)
    '               P point (input)
    '               (c,radius) & P are on the same plane
    ' RETURNS:      the distance, -1 if the projected point coincides with the centre
    '-----------------------------------------------------------------------------------
    Function PerpendicularDistancePointFromArc(ByVal e1, ByVal e2, ByVal c, _
    ByVal Radius, ByVal P)

        Dim d(2), v1(2), v2(2), uv(2), mod1 As Double
        PerpendicularDistancePointFromArc = 0.0#
        PointOnPlane(e1, e2, c, P, d)
        ' The distance is measured to the full circle. No check is made that the nearest point
        ' lies between e1 and e2.
        mod1 = Math.Sqrt(((d(0) - c(0)) ^ 2) + ((d(1) - c(1)) ^ 2) + ((d(2) - c(2)) ^ 2))
        If eql(mod1, 0) Then
            PerpendicularDistancePointFromArc = -1.0#
        Else
            ' With Radius 5 and the projection 3 from the centre, the distance is 2.
            PerpendicularDistancePointFromArc = Math.Abs(mod1 - Radius)
        End If

    End Function 'PerpendicularDistancePointFromArc


    '------------------------------------------------------------------
    ' NAME:         ShortestLineBetweenTwoLines3D
    ' DESCRIPTION:  Find points Pa, Pb of shortest line between 3D lines P1P2 and P3P4.
    ' VARIABLES:    P1, P2, P3, P4 (input coordinates)
    '               Pa, Pb (output coordinates)
    '               function returns: TRUE if points have been found, FALSE if lines are parallel or collinear
    ' Algorithm from paper "Intersection of two lines in three-space" found on http://www.geometrictools.com/
    '------------------------------------------------------------------
    Function ShortestLineBetweenTwoLines3D(ByVal P1, ByVal P2, ByVal P3, ByVal P4, ByVal Pa, ByVal Pb)

        Dim P43(2), P21(2), P13(2) As Object
        Dim d1343, d2121, d1321 As Double
        Dim d4321, d4343 As Double
        Dim numer, denom As Object
        Dim mua, mub As Double
        Dim i As Long
        Call VectorSubtract(P3, P1, P13, 2)
        Call VectorSubtract(P3, P4, P43, 2)

        If eql(P43(0), 0) And eql(P43(1), 0) And eql(P43(2), 0) Then
            ShortestLineBetweenTwoLines3D = False : '/* zero length line segments are allowed but lines segments must be defined by two distinct point */
        Else
            Call VectorSubtract(P1, P2, P21, 2)

            If eql(P21(0), 0) And eql(P21(1), 0) And eql(P21(2), 0) Then
                ShortestLineBetweenTwoLines3D = False
            Else
                d1343 = P13(0) * P43(0) + P13(1) * P43(1) + P13(2) * P43(2)
                d4321 = P43(0) * P21(0) + P43(1) * P21(1) + P43(2) * P21(2)
                d1321 = P13(0) * P21(0) + P13(1) * P21(1) + P13(2) * P21(2)
                d4343 = P43(0) * P43(0) + P43(1) * P43(1) + P43(2) * P43(2)
                d2121 = P21(0) * P21(0) + P21(1) * P21(1) + P21(2) * P21(2)
                ' This is |P21|^2 |P43|^2 - (P43.P21)^2, which is zero exactly when the two
                ' directions are parallel.
                denom = d2121 * d4343 - d4321 * d4321
                If eql(denom, 0) Then
                    ShortestLineBetweenTwoLines3D = False
                Else
                    numer = d1343 * d4321 - d1321 * d4343
                    mua = numer / denom
                    ' Dividing by d4343 is safe because a zero P43 was rejected above.
                    mub = (d1343 + d4321 * mua) / d4343

                    For i = 0 To 2
                        Pa(i) = P1(i) + mua * P21(i)
                        Pb(i) = P3(i) + mub * P43(i)
                    Next i
                    ShortestLineBetweenTwoLines3D = True
                End If
            End If
        End If

    End Function 'ShortestLineBetweenTwoLines3D


    '-----------------------------------------------------------------------------------
    ' NAME:      TriangleFacetNormal
    ' DESCRIPTION:  Calculates normal for a trinagular facet using three 3D points Coords1
    ' Coords2 and Coords3, the result is stored in the varaible Normal
    '-----------------------------------------------------------------------------------
    Sub TriangleFacetNormal(ByVal Coords1, ByVal Coords2, ByVal Coords3, ByVal Normal)

        Dim Vector1(2) As Double
        Dim Vector2(2) As Double
        Dim TempNormal(2) As Double

        ' Both edges start at Coords2, so swapping Coords1 and Coords3 flips the normal. A
        ' degenerate triangle gives a zero cross product and a division by zero.
        Call VectorUnit(Coords2, Coords3, Vector1)
        Call VectorUnit(Coords2, Coords1, Vector2)
        Call vcprod(Vector1, Vector2, TempNormal, 2)
        Call VectorScale(TempNormal, Normal, 2, 1 / VectorLength(TempNormal))

    End Sub 'TriangleFacetNormal


    '------------------------------------------------------------------
    ' NAME: cmpstr
    ' DESCRIPTION: The string compare function compares the two strings string1 and string2. Compares only until the first diagonal is encountered.
    ' VARIABLES: string1 & string2
    ' RETURNS:  TRUE/FALSE   if number of words in the strings differ then TRUE will be returned
    '------------------------------------------------------------------
    Function cmpstr(ByVal string1, ByVal string2) As Boolean
        Dim idx, subs1Length, subs2Length As Long
        Dim subs1, subs2 As Object
        ' Consecutive spaces produce empty words, which count toward the word total.
        subs1 = Split(string1, " ") ' split the strings in words based on spaces between words
        subs2 = Split(string2, " ")
        subs1Length = UBound(subs1) ' find the upper bounds of the dynamic arrays
        subs2Length = UBound(subs2)
        ' Strings with different word counts return True without any word being compared.
        cmpstr = True

        If subs1Length = subs2Length Then
            For idx = 0 To subs1Length
                ' Words that are both numeric are never compared, so differing numbers still
                ' match.
                If Not (IsNumeric(subs1(idx)) And IsNumeric(subs2(idx))) Then ' if they are not both numeric then they could both be text
                    If Not (subs1(idx) = subs2(idx)) Then
                        ' A DIAGONAL opposite a NEGATIVE ends the comparison and keeps the result
                        ' True.
                        If (subs1(idx) = "DIAGONAL" And subs2(idx) = "NEGATIVE") Then
                            Exit For
                        ElseIf (subs1(idx) = "NEGATIVE" And subs2(idx) = "DIAGONAL") Then
                            Exit For
                        Else
                            cmpstr = False
                            Exit For
                        End If
                    End If
                End If ' if numeric then could be e.g. (1 - 1.01), a diagonal and a negative number resp.
            Next idx
        End If

    End Function 'cmpstr


End Class
