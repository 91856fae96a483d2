Imports System.Math

Partial Public Class Utilities

    ' It is assumed that the FE mesh is all straight lines.
    Public Sub cmdLoad( _
            ByVal nPoints As Object, _
            ByVal number As Object, _
            ByVal origin As Object, _
            ByVal profile As Object)

        Dim strName As String
        Dim strLoad1 As Object
        Dim IPT As Object
        Dim distHoriz As Double
        Dim distVert As Double
        Dim i As Long
        Dim posn As Object
        Dim loadset As Object
        Dim activeLoadset As Object
        Dim lName As String
        Dim ang1 As Double
        Dim ang2 As Double
        Dim dist1 As Double
        Dim dist2 As Double
        Dim angEnd As Double
        Dim angBeg As Double
        Dim distBeg As Double
        Dim distEnd As Double
        Dim r As Long
        Dim sumFx As Double
        Dim sumFy As Double

        sumFx = 0
        sumFy = 0
        ' This line is the key: assumes that all the Attribute ID's are in sequence
        r = db.getLargestAttributeID("LOADING")

        ' Calculate angle to the horizontal of the first element
        angBeg = Atan((profile(1, 1) - profile(0, 1)) / (profile(1, 0) - profile(0, 0)))
        ' and the last element
        angEnd = Atan((profile(nPoints, 1) - profile(nPoints - 1, 1)) / (profile(nPoints, 0) - profile(nPoints - 1, 0)))
        ' Set the tendon force on the first element to act at the midpoint assuming the element is
        ' a straight line
        distBeg = (profile(0, 5) + profile(1, 5)) / 2
        ' and then the last one
        distEnd = (profile(nPoints, 5) + profile(nPoints - 1, 5)) / 2

        ' The IDs in these names are a prediction of what the next two created loading attributes
        ' will get. They hold only if IDs stay in sequence and X is created before Y.
        strName = "Tendon " & number & " X (" & r + 1 & ")"
        ReDim posn(2)
        posn(0) = 0.0
        posn(1) = 0.0
        posn(2) = 1.0
        ' Create the load point
        IPT = db.createLoadingDiscretePoint(strName)
        IPT.setDiscrete("X", posn, 0, 0)
        ' X component of force resulting from the relevant angle
        distHoriz = Cos(angBeg) * distBeg
        ' The terms cancel pairwise across neighbouring points, so both totals should come out
        ' near zero.
        sumFx = sumFx + distHoriz
        IPT.addRow(0, 0, 0, distHoriz)

        ' Only interior points are covered here; the ends are added outside the loop. Rows run 0
        ' to nPoints, so nPoints = 1 skips the loop. Column 0 is x, column 1 is y and column 5 is
        ' the force. Atan of the slope loses direction, so x must increase from point to point.
        For i = 1 To nPoints - 1
            ' Calculate angle to the horizontal of element i
            ang1 = Atan((profile(i, 1) - profile(i - 1, 1)) / (profile(i, 0) - profile(i - 1, 0)))
            ' Calculate angle to the horizontal of element i+1
            ang2 = Atan((profile(i + 1, 1) - profile(i, 1)) / (profile(i + 1, 0) - profile(i, 0)))

            ' Set the tendon force on the element to act at the midpoint assuming the element is
            ' a straight line
            dist1 = (profile(i, 5) + profile(i - 1, 5)) / 2
            dist2 = (profile(i, 5) + profile(i + 1, 5)) / 2
            ' X component of force resulting from the relevant angle
            distHoriz = Cos(ang2) * dist2 - Cos(ang1) * dist1
            sumFx = sumFx + distHoriz

            ' Offsets are taken from the first profile point, so origin must lie on that point.
            IPT.addRow(profile(i, 0) - profile(0, 0), profile(i, 1) - profile(0, 1), 0, distHoriz)
        Next

        distHoriz = -Cos(angEnd) * distEnd
        sumFx = sumFx + distHoriz
        IPT.addRow(profile(nPoints, 0) - profile(0, 0), profile(nPoints, 1) - profile(0, 1), 0, distHoriz)

        strName = "Tendon " & number & " Y (" & r + 2 & ")"
        ' Create the load point
        strLoad1 = db.createLoadingDiscretePoint(strName)
        strLoad1.setDiscrete("Y", posn, 0, 0)
        ' Y component of force resulting from the relevant angle
        distVert = Sin(angBeg) * distBeg
        sumFy = sumFy + distVert
        strLoad1.addRow(0, 0, 0, distVert)

        For i = 1 To nPoints - 1
            ' Calculate angle to the horizontal of element i
            ang1 = Atan((profile(i, 1) - profile(i - 1, 1)) / (profile(i, 0) - profile(i - 1, 0)))
            ' Calculate angle to the horizontal of element i+1
            ang2 = Atan((profile(i + 1, 1) - profile(i, 1)) / (profile(i + 1, 0) - profile(i, 0)))

            ' Set the tendon force on the element to act at the midpoint assuming the element is
            ' a straight line
            dist1 = (profile(i, 5) + profile(i - 1, 5)) / 2
            dist2 = (profile(i, 5) + profile(i + 1, 5)) / 2
            ' Y component of force resulting from the relevant angle
            distVert = Sin(ang2) * dist2 - Sin(ang1) * dist1
            sumFy = sumFy + distVert
            strLoad1.addRow(profile(i, 0) - profile(0, 0), profile(i, 1) - profile(0, 1), 0, distVert)
        Next

        distVert = -Sin(angEnd) * distEnd
        sumFy = sumFy + distVert
        strLoad1.addRow(profile(nPoints, 0) - profile(0, 0), profile(nPoints, 1) - profile(0, 1), 0, distVert)

        loadset = m_modeller.assignment
        With loadset
            .setAllDefaults()
            .setLoadMoving("Exclude All Load")
            .setSearchAssignType("area")

            ' The loads go into whichever loadset is active in the view.
            activeLoadset = m_modeller.view.getActiveLoadset
            lName = activeLoadset.getName

            .setLoadset(lName)
            activeLoadset = Nothing
        End With

        IPT.assignTo("point", origin, loadset)
        strLoad1.assignTo("point", origin, loadset)

        IPT = Nothing
        strLoad1 = Nothing
        loadset = Nothing

        TxtMsg("Equilibrium check:  Fx=" & sumFx & "  Fy=" & sumFy)
    End Sub

End Class
