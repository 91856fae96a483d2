Imports LorvilorM14_7

Partial Public Class Utilities
    Public Sub Eccentricity(ByVal a As Object, ByVal b As Object, ByVal c As Object, _
                                ByVal s As Object, ByVal t As Object, ByRef ey As Double, ByRef ez As Double)

        ' PURPOSE:  Calculate eccentricities (ey,ez) of a coordinate system (t) wrt axis system (s).
        ' PARAMETER DESCRIPTIONS: (IN  a-c) nodes defining plane containing the coordinate system
        '                         (IN  s) axis system
        '                         (IN  t) coordinate system which is a triad of orthogonal vectors
        '                         (OUT ey) eccentricity in y-direction
        '                         (OUT ez) eccentricity in z-direction


        Dim vr1(2) As Double
        Dim vr2(2) As Double
        Dim p As Double
        Dim vU(2) As Double

        ' p is a scalar parameter, not a point. vU is b offset by p times the same b-c vector that
        ' Intersect uses.
        p = Intersect(a, b, c)

        VectorSubtract(b, c, vr1, 2)
        VectorScale(vr1, vr2, 2, p)
        VectorAdd(b, vr2, vU, 2)

        ' Solves a - vU = ey*s + ez*t using two of the three components, taking the first pair
        ' whose determinant exceeds 0.1 so the division is not near-singular. The 0.1 is absolute,
        ' so it assumes s and t are of unit order.
        If Math.Abs(t(1) * s(0) - t(0) * s(1)) > 0.1 Then
            ey = (t(1) * (a(0) - vU(0)) - t(0) * (a(1) - vU(1))) / (t(1) * s(0) - t(0) * s(1))
            ' The denominator is the negated determinant, which gives the Cramer's-rule result for
            ' ez.
            ez = (s(1) * (a(0) - vU(0)) - s(0) * (a(1) - vU(1))) / (t(0) * s(1) - t(1) * s(0))
        ElseIf Math.Abs(t(1) * s(2) - t(2) * s(1)) > 0.1 Then
            ey = (t(1) * (a(2) - vU(2)) - t(2) * (a(1) - vU(1))) / (t(1) * s(2) - t(2) * s(1))
            ez = (s(1) * (a(2) - vU(2)) - s(2) * (a(1) - vU(1))) / (t(2) * s(1) - t(1) * s(2))
        Else
            ' This last pair is used without a check, so a zero determinant here gives an infinite
            ' or NaN result.
            ey = (t(2) * (a(0) - vU(0)) - t(0) * (a(2) - vU(2))) / (t(2) * s(0) - t(0) * s(2))
            ez = (s(2) * (a(0) - vU(0)) - s(0) * (a(2) - vU(2))) / (t(0) * s(2) - t(2) * s(0))
        End If

    End Sub
    Public Function Intersect(ByVal a As Object, ByVal b As Object, ByVal c As Object) As Double

        ' PURPOSE: Given three points a,b,c. Finds the point of intersection,p 
        '             of the line a,p with the plane containing b,c and normal to b-c

        Dim vr1(2) As Double
        VectorSubtract(b, c, vr1, 2)
        ' Projection parameter of a-b onto vr1. For example, vr1 = (2,0,0) and a-b = (1,3,0) give
        ' 2/4 = 0.5. Equal b and c give 0/0, which is NaN.
        Intersect = ((a(0) - b(0)) * vr1(0) + (a(1) - b(1)) * vr1(1) + (a(2) - b(2)) * vr1(2)) / (vr1(0) ^ 2 + vr1(1) ^ 2 + vr1(2) ^ 2)

    End Function
    Public Sub GraphData(ByVal nPoints As Integer, ByVal number As Integer, ByVal chklongTerm As Boolean, ByVal profile As Object)

        ' PURPOSE: draw the refined loss profile that was found in  CATEND
        Dim db As LorvilorM14_7.IFDatabase
        Dim jsDist As Object
        Dim jsLoss As Object
        Dim strLosType As String
        Dim strXName As String
        Dim strYName As String
        Dim jtdist As LorvilorM14_7.IFDataset
        Dim jtLoss As LorvilorM14_7.IFDataset
        Dim i As Long

        ' String for x axis name
        If chklongTerm Then
            strLosType = "Long Term Losses"
        Else
            strLosType = "Short Term Losses"
        End If
        strXName = "Tendon " & number & " Distance"

        ' String for y axis name
        strYName = "Tendon " & number & " - " & strLosType

        ' Get pointer to Modeller Database
        db = m_modeller.getDatabase

        ' Create Graph Datasets
        jtdist = db.createDataset(strXName)
        jtLoss = db.createDataset(strYName)

        ' Both arrays hold nPoints+1 entries, so profile needs rows 0 to nPoints with columns 4
        ' and 5.
        ReDim jsDist(nPoints)
        ReDim jsLoss(nPoints)

        For i = 0 To nPoints
            jsDist(i) = profile(i, 4)
            jsLoss(i) = profile(i, 5)
        Next i

        ' Set values to datasets
        jtdist.setValues(jsDist)
        jtLoss.setValues(jsLoss)

    End Sub
    Public Function Pause(ByVal ptime As Integer) As Integer

        Dim l As Long
        Dim i As Long
        l = 0
        ' Spins ptime times and always returns 0. A ptime of zero or less returns at once.
        For i = 1 To ptime
            l = l + 1
        Next i

        Pause = 0
    End Function
    Public Sub PauseSeconds(ByVal seconds As Double)

        Dim StartTime As Double
        Dim LastTime As Double
        Dim CurrentTime As Double
        ' Set the start time.
        StartTime = Timer
        ' If the wait crosses midnight, Timer wraps to 0, so the start is rebased onto the next
        ' day. A start of 86390 with 20 seconds gives a target of 10.
        If StartTime + seconds >= 86400 Then
            CurrentTime = StartTime
            StartTime = StartTime - 86400
            ' Wait for the appropriate time
            Do ' Execute until midnight.
                LastTime = CurrentTime
                CurrentTime = Timer
            Loop While CurrentTime >= LastTime
        End If
        ' Check to see if the time has elapsed. If not, do nothing.
        Do While Timer < StartTime + seconds
        Loop   ' Execute until the time has elapsed.

    End Sub
    Public Function eql(ByVal a As Double, ByVal b As Double) As Double

        ' PURPOSE:  Checks if the scalars are equal.
        ' PARAMETER DESCRIPTIONS: (IN  a,b) values to be compared.
        '                         (OUT eql) -1 if values are equal, otherwise 0.

        Dim r As Double
        Dim norma1 As Double
        Dim norma2 As Double
        r = 0
        ' check that value is equal to zero if it is smaller than FUZZB/2
        Dim t As Double
        t = FUZZB / 2
        ' Near zero, logs would blow up, so both magnitudes must be under FUZZB instead.
        If ((Math.Abs(a) < t) Or (Math.Abs(b) < t)) Then

            ' The Boolean converts to Double, so a true result is stored as -1, not 1.
            r = Math.Abs(a) < FUZZB And Math.Abs(b) < FUZZB

            ' if opposite sign between a and b 
        ElseIf (a > 0 And b < 0) Or (a < 0 And b > 0) Then

            r = 0

            ' use log to check that |a-b| << DNRM2 (in mm)
        Else

            norma1 = Math.Log(Math.Abs(a))
            norma2 = Math.Log(Math.Abs(b))
            ' Compares the ratio, not the difference: the values are equal when |a/b| lies within
            ' a factor of e^FUZZB.
            r = Math.Abs(norma1 - norma2) < FUZZB

        End If

        eql = r

    End Function
    Public Function eql0(ByVal e1 As Double, ByVal e2 As Double, ByVal ndim As Integer, ByVal res As Double) As Boolean

        ' PURPOSE:  Checks if adjacent or equal scalars. If they are adjacent, but
        '           apart less than the given resolution, they are considered equal.
        '            If the scalars contain dimensions, it takes the 1/ndim power for
        '            the check.
        ' PARAMETER DESCRIPTIONS: (IN  e1,e2) values to be compared.
        '                         (IN  ndim) dimension of scalars.
        '                         (IN  res) tolerance.
        '                         (OUT eql0) TRUE if values are adjacent or equal.

        Dim percentDiff As Double
        Dim x As Double
        Dim y As Double
        Dim minusres As Double
        Dim value1 As Double
        Dim value2 As Double

        eql0 = False

        If (ndim = 1) Then
            value1 = e1
            value2 = e2
        Else
            x = System.Math.Abs(e1)
            y = System.Math.Abs(e2)
            ' Takes the signed ndim-th root so res acts in length units. For example, areas 100
            ' and 100.5 become 10 and about 10.025.
            value1 = x ^ (1 / ndim)
            value2 = y ^ (1 / ndim)
            value1 = value1 * System.Math.Sign(e1)
            value2 = value2 * System.Math.Sign(e2)
        End If

        ' Opposite signs count as unequal only when one value lies outside res of zero. Values
        ' straddling zero within res are still compared by difference.
        If ((value1 > 0 And value2 < 0) Or (value1 < 0 And value2 > 0)) And _
        (Math.Abs(value1) > res Or Math.Abs(value2) > res) Then
            Exit Function
        End If
        minusres = -(res)

        percentDiff = value1 - value2

        ' Strict bounds: a difference of exactly res is not equal.
        eql0 = (minusres < percentDiff) And (percentDiff < res)

    End Function
    ''' <summary>
    ''' With no As clause, this returns a boxed Boolean as Object.
    ''' </summary>
    Public Function eqarea(ByVal a1 As Double, ByVal a2 As Double)

        ' PURPOSE:  Checks if areas are adjacent or equal.  See eql0 for
        '            explanation.
        '            Areas have dimension two
        ' PARAMETER DESCRIPTIONS: (IN  a1,a2) values to be compared.
        '                         (OUT eqarea) TRUE if values are adjacent or equal.

        eqarea = eql0(a1, a2, 2, RESLIN)

    End Function
    Public Function eqpnt(ByVal point1 As Object, ByVal point2 As Object, ByVal naxes As Integer) As Boolean

        ' PURPOSE:  Checks if two points are the same.
        ' PARAMETER DESCRIPTIONS: (IN  point1, point2) points to be compared.
        '                         (OUT eqpnt) TRUE if points are equal.
        '                         (IN  naxes) number of axes.
        Dim i As Long

        ' For each axis, check that the respective ordinates are equal. If they are
        ' not, then the points are not equal.
        For i = 0 To naxes - 1
            ' Only the first naxes ordinates are compared. A naxes of zero or less returns True.
            If Not eqlin(point1(i), point2(i)) Then
                eqpnt = False
                Exit Function
            End If
        Next i

        ' All ordinates must be equal.
        eqpnt = True



    End Function
    Public Function eqlin(ByVal e1 As Double, ByVal e2 As Double) As Boolean

        ' PURPOSE:  Checks if adjacent or equal lengths.  See eql0 for
        '            explanation.
        '            Lengths have dimension one
        ' PARAMETER DESCRIPTIONS: (IN  e1,e2) values to be compared.
        '                         (OUT eqlin) TRUE if values are adjacent or equal.

        eqlin = eql0(e1, e2, 1, RESLIN)

    End Function
    Public Function eqvol(ByVal v1 As Double, ByVal v2 As Double) As Boolean

        ' PURPOSE:  Checks if adjacent or equal volumes.  See eql0 for
        '            explanation.
        '            Volumes have dimension three.
        ' PARAMETER DESCRIPTIONS: (IN  v1,v2) values to be compared.
        '                         (OUT eqvol) TRUE if values are adjacent or equal.

        eqvol = eql0(v1, v2, 3, RESLIN)

    End Function
    Public Function NInt(ByVal invalue)

        ' returns a positive or negative integer based on the sign and
        ' magnitude of the real input value. Values with a decimal portion of
        ' .5 or greater are rounded away from 0 (NInt(1.5) = 2, NInt (-1.5) = -2);
        ' values with a decimal portion less than .5 are truncated to the next
        ' integer toward 0 (NInt (1.4) = 1, NInt (-1.4) = -1)
        If (invalue > 0) Then
            ' add 0.5 and find the greatest integer less than this value
            NInt = Fix(invalue + 0.5)
        Else
            ' subtract 0.5 and find the smallest integer greater than this value
            NInt = Fix(invalue - 0.5)
        End If

    End Function
    Public Function FormatPercentRoundDown(ByVal number)

        Dim temp As Double

        ' Int floors to four decimals, which is two decimals in percent: 0.123456 gives 12.34%.
        ' Negative values move away from zero: -0.123456 gives -12.35%.
        temp = CDbl(Int(number * 10000.0)) / 10000.0
        FormatPercentRoundDown = FormatPercent(temp)

    End Function
    Public Function Log10(ByVal x)

        Log10 = Math.Log(x) / Math.Log(10)

    End Function
    Public Function RMod(ByVal a, ByVal B) As Object

        ' PURPOSE:  Returns the Remainder result of a modulus operator on two
        '           operands.

        Dim temp As Long
        Dim itemp As Double

        ' Int floors, so the result takes the sign of B. For example, RMod(-7, 3) gives 2, where
        ' Mod would give -1. A quotient outside the Long range, including one from division by
        ' zero, raises an overflow.
        temp = Int(a / B)
        itemp = CDbl(temp) * B

        ' Snaps near-exact multiples to 0, so floating residue is not returned.
        If eql(a, itemp) Then
            RMod = 0.0
        Else
            RMod = a - itemp
        End If

    End Function
End Class
