' Builds a sampled profile along the first selected line and checks that every other selected line
' has geometry without eccentricity. setSegment gathers the modeller's current selection into one
' array, with combined lines ahead of plain lines. It takes the first element as the profile
' source and validates each later one. Results return through the ByRef arguments, and checking
' stops at the first failure.
Option Explicit On
Imports System.Math
Imports LorvilorM14_7

Partial Public Class Utilities
#Region "Class Specific Variable Declarations"

#End Region



#Region "General Utility Functions"



    ''' <summary>
    ''' npts is the number of intervals, so profile gets npts + 1 rows. Columns 0 to 2 of each row
    ''' hold x, y and z, column 3 holds an angle in radians and column 4 holds 0. If nothing is
    ''' selected the loop never runs, so number and isError stay 0 and profile is left as passed in.
    ''' </summary>
    Public Sub setSegment(ByVal npts As Object, _
                          ByRef number As Object, _
                          ByRef origin As Object, _
                          ByRef profile As Object, _
                          ByVal Parameters As Object, _
                          ByRef isError As Object)

        Dim pnts(-1) As Object
        Dim normal As Object
        Dim totVec As Object
        Dim splits As Object
        Dim xnew As Object
        Dim pni As Double
        Dim curve As Object
        Dim start As Object
        Dim finish As Object
        Dim i As Long
        Dim d1 As Double
        Dim alpha As Double

        isError = 0
        number = 0

        Dim curveArray As Object
        Dim curveArray1 As Object
        With m_modeller.getSelection
            curveArray = .getObjects("Combined Line")
            curveArray1 = .getObjects("Line")
        End With


        ' Combined lines are copied first, so a combined line becomes the profile source whenever
        ' one is selected.
        For i = 0 To UBound(curveArray)
            ReDim Preserve pnts(UBound(pnts) + 1)
            pnts(UBound(pnts)) = curveArray(i)
        Next
        For i = 0 To UBound(curveArray1)
            ReDim Preserve pnts(UBound(pnts) + 1)
            pnts(UBound(pnts)) = curveArray1(i)
        Next

        curveArray = Nothing
        curveArray1 = Nothing

        ' Step as a fraction of the curve's parameter range; npts = 4 gives 0.25.
        pni = (1 / npts)

        Dim first As Boolean = True
        For Each curve In pnts
            If first Then
                first = False
                number = curve.getID
                start = curve.getStartPosition
                finish = curve.getEndPosition
                splits = curve.getLOFs
                ' origin takes the ID of the first entry returned by getLOFs.
                origin = splits(0).getID
                ReDim profile(npts, 23)

                ' set the parameters of the first point
                profile(0, 0) = start(0)
                profile(0, 1) = start(1)
                profile(0, 2) = start(2)
                ' Parameters(12) is paired with Parameters(13) for the end.
                profile(0, 3) = d2r(Parameters(12))
                profile(0, 4) = 0

                ' set the parameters of the last point
                profile(npts, 0) = finish(0)
                profile(npts, 1) = finish(1)
                profile(npts, 2) = finish(2)
                profile(npts, 3) = d2r(Parameters(13))
                profile(npts, 4) = 0

                ' Each interior sample is compared with its neighbours one step either side; with
                ' npts = 4, i = 1 samples positions 0, 0.25 and 0.5. With npts = 1 the loop is
                ' empty and only the two end rows are set.
                For i = 1 To npts - 1
                    totVec = curve.getInterpolatedPosition((i - 1) * pni)
                    normal = curve.getInterpolatedPosition(i * pni)
                    xnew = curve.getInterpolatedPosition((i + 1) * pni)
                    Dim l
                    ReDim l(2)
                    d1 = getDistance3DArray(totVec, normal)
                    ' Dividing by the chord length makes l a unit vector, as is m below, so their
                    ' dot product is the cosine of the turn at the middle sample.
                    l(0) = (normal(0) - totVec(0)) / d1
                    l(1) = (normal(1) - totVec(1)) / d1
                    l(2) = (normal(2) - totVec(2)) / d1
                    Dim m
                    ReDim m(2)
                    d1 = getDistance3DArray(normal, xnew)
                    m(0) = (xnew(0) - normal(0)) / d1
                    m(1) = (xnew(1) - normal(1)) / d1
                    m(2) = (xnew(2) - normal(2)) / d1
                    alpha = Max(-1.0, Min(1.0, dotprd(l, m, 2)))

                    Dim theta As Double
                    ' Angle between incoming and outgoing unit chords: 0 on a straight run, pi/2
                    ' at a right-angle turn. Alpha is held within -1 to 1 so that rounding cannot
                    ' make Acos return NaN.
                    theta = Acos(alpha)
                    profile(i, 0) = normal(0)
                    profile(i, 1) = normal(1)
                    profile(i, 2) = normal(2)
                    profile(i, 3) = theta
                    profile(i, 4) = 0
                Next i
                isError = 0
            Else
                ' A later curve with no Geometric assignment sets error 2. One that has an
                ' assignment but whose geometry has eccentricity sets error 1.
                Dim assignments = curve.getAssignments("Geometric")
                If UBound(assignments) > -1 Then
                    Dim id As Long
                    id = curve.getID
                    If lineGeometryHasEccentricity(id) Then
                        isError = 1
                        Exit For
                    End If
                Else
                    isError = 2
                    Exit For
                End If
            End If
        Next

    End Sub


#End Region
End Class
