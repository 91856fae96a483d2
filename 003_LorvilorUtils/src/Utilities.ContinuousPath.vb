Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class Utilities

    ' =====================================================================
    Function ContinuousPath(ByRef NoSelectedLines, ByRef SelectedLines, ByRef SelectedLineDirs, ByRef SelectedLineLengths, ByRef TotalPathLen) As Object
        'takes the list of Selected lines and sorts them into a continuous path

        ' NOTE: SelectedLineDirs passed as False for forwards (Start->End) and True for reversed (End->Start)

        Dim Found, LDir, TPtr, PtIndex As Long
        Dim Line1, Line2, Point1, listLOF As Object
        Dim PlaneRadiusMag, ArcSubtends As Double
        Dim P1(2), P2(2) As Double
        Dim ShowDebug As Boolean

        Dim i, j, k, LineNo As Long
        Dim StartPoint, EndPoint, NextLineStartPt, EndPointNo As Long
        Dim LineStartPt, LineEndPt As Long

        Dim LineArray(,) As Long
        Dim PointArray(,) As Long
        Dim NoPointsOnLine, NoEndPoints As Long
        Dim temp() As Long

        ShowDebug = False
        ' Stays True unless a branch point or a loop with no free end is found.
        ContinuousPath = True
        ReDim LineArray(NoSelectedLines - 1, 1)     'two columns, one for each end of the line
        ' Each line adds at most two new points, so 2 * NoSelectedLines rows always suffice.
        ' Column 0 holds the point number, column 1 the number of selected lines ending at it.
        ReDim PointArray((2 * NoSelectedLines - 1), 1)     'for tidying data up

        'initialise Point List
        For j = 0 To (2 * NoSelectedLines - 1)
            PointArray(j, 0) = 0
            PointArray(j, 1) = 0
        Next

        NoPointsOnLine = 0
        NoEndPoints = 0

        'for each selected line....

        For i = 0 To NoSelectedLines - 1

            Line1 = db.getLineByNumber(SelectedLines(i))
            listLOF = Line1.getLOFs
            'set start & end pt of current line
            LineArray(i, 0) = listLOF(0).getID
            ' The first and last entries of getLOFs are taken as the line's start and end
            ' points.
            LineArray(i, 1) = listLOF(UBound(listLOF, 1)).getID
            Line1 = Nothing

            ' The first line's two ends go in rows 0 and 1. Later steps rely on those rows
            ' being the first line's ends.
            If NoEndPoints = 0 Then
                'first time through
                PointArray(NoEndPoints, 0) = LineArray(i, 0)
                PointArray(NoEndPoints, 1) += 1
                NoEndPoints += 1
                PointArray(NoEndPoints, 0) = LineArray(i, 1)
                PointArray(NoEndPoints, 1) += 1
                NoEndPoints += 1
            Else
                StartPoint = 0
                EndPoint = 0
                'subsequent passes
                For k = 0 To NoEndPoints - 1
                    If PointArray(k, 0) = LineArray(i, 0) Then
                        'Start pt on current line matches current point
                        PointArray(k, 1) += 1
                        StartPoint += 1
                    ElseIf PointArray(k, 0) = LineArray(i, 1) Then
                        PointArray(k, 1) += 1
                        EndPoint += 1
                    End If

                Next

                If StartPoint = 0 Then
                    PointArray(NoEndPoints, 0) = LineArray(i, 0)
                    PointArray(NoEndPoints, 1) += 1
                    NoEndPoints += 1
                End If
                If EndPoint = 0 Then
                    PointArray(NoEndPoints, 0) = LineArray(i, 1)
                    PointArray(NoEndPoints, 1) += 1
                    NoEndPoints += 1
                End If

            End If

        Next

        'see if path continuous...

        If PointArray(0, 1) = 1 And PointArray(1, 1) = 1 Then     'first point is an end point of the path
            'and so is the last point no, as its the other one
            If ShowDebug Then
                TxtMsg(m_modeller.localFormat(18548))     'path continuous
            End If

            ' Here neither end of the first line is shared with another selected line, so only
            ' that line is kept as the path. The message names it when more lines were
            ' selected.
            If NoSelectedLines > 1 Then
                TxtMsg(m_modeller.localFormat(18551, SelectedLines(0)))
            End If

            NoSelectedLines = 1


            ' The single line is taken forwards.
            SelectedLineDirs(0) = False    'first section is fine in applied order (ie in done in forward dn, not backward)

            'set up Point1 & get coords
            Point1 = db.getPointByNumber(PointArray(0, 0))
            If ShowDebug Then
                TxtMsg("Point 1 = " & Point1.getNumber)
            End If

            P1(0) = Point1.getX
            P1(1) = Point1.getY
            P1(2) = Point1.getZ
            Point1 = Nothing

            'get coords of End Point #2
            Point1 = db.getPointByNumber(PointArray(1, 0))
            If ShowDebug Then
                TxtMsg("Point 2 = " & Point1.getNumber)
            End If

            P2(0) = Point1.getX
            P2(1) = Point1.getY
            P2(2) = Point1.getZ
            Point1 = Nothing

            'work out length
            If db.getLineByNumber(SelectedLines(0)).getLineTypeCode = 1 Then
                'Straight Line
                TotalPathLen = Sqrt(Pow(P2(0) - P1(0), 2) + Pow(P2(1) - P1(1), 2) + Pow(P2(2) - P1(2), 2))
            ElseIf db.getLineByNumber(SelectedLines(0)).getLineTypeCode = 2 Then
                'Arc
                Line2 = db.getLineByNumber(SelectedLines(0))
                ArcSubtends = Line2.getArcAngle
                PlaneRadiusMag = Line2.getArcRadius
                Line2 = Nothing
                ' Arc length is the subtended angle after d2r, times the radius.
                TotalPathLen = d2r(ArcSubtends) * PlaneRadiusMag
            End If
            If ShowDebug Then
                TxtMsg("TotalPathLen = " & TotalPathLen)
            End If

            SelectedLineLengths(0) = TotalPathLen

            Exit Function
        End If

        'if the first endpt is not an endpt of the path...
        For j = 0 To NoEndPoints - 1
            ' A point shared by more than two lines is a branch, which a single path cannot
            ' pass through.
            If PointArray(j, 1) > 2 Then     'if any points are common to more than 2 lines, path not continuous
                TxtMsg(m_modeller.localFormat(18552))
                ContinuousPath = False
                Exit Function
            End If
        Next

        EndPointNo = 0
        ' temp is a working copy of the selection, since SelectedLines is overwritten in path
        ' order from slot 0 up.
        ReDim temp(NoSelectedLines - 1)

        'store selected lines in a temp array
        For j = 0 To NoSelectedLines - 1
            temp(j) = SelectedLines(j)
        Next

        ' The first line is a path end if one of its two points is free. Running it forwards
        ' when its start is free makes its end the point the next line must begin from.
        If PointArray(0, 1) = 1 Or PointArray(1, 1) = 1 Then
            'find end point which only occurs once, save dirn & ptno
            If PointArray(0, 1) = 1 Then
                SelectedLineDirs(EndPointNo) = False
                NextLineStartPt = PointArray(1, 0)
            Else
                SelectedLineDirs(EndPointNo) = True
                NextLineStartPt = PointArray(0, 0)
            End If

            'end pt pos 1#
            Point1 = db.getPointByNumber(PointArray(0, 0))
            P1(0) = Point1.getX
            P1(1) = Point1.getY
            P1(2) = Point1.getZ
            Point1 = Nothing

            Point1 = db.getPointByNumber(PointArray(1, 0))
            P2(0) = Point1.getX
            P2(1) = Point1.getY
            P2(2) = Point1.getZ
            Point1 = Nothing

            ' PointArray rows 0 and 1 came from the first line, and temp(0) is that same line.
            ' Straight length is the end-to-end distance, e.g. (0,0,0) to (3,4,0) gives 5.
            ' Type codes other than 1 and 2 leave the length unwritten.
            If db.getLineByNumber(temp(0)).getLineTypeCode = 1 Then
                SelectedLineLengths(EndPointNo) = Sqrt(Pow(P2(0) - P1(0), 2) + Pow(P2(1) - P1(1), 2) + Pow(P2(2) - P1(2), 2))
            ElseIf db.getLineByNumber(temp(0)).getLineTypeCode = 2 Then
                Line2 = db.getLineByNumber(temp(0))
                ArcSubtends = Line2.getArcAngle
                PlaneRadiusMag = Line2.getArcRadius
                Line2 = Nothing
                SelectedLineLengths(EndPointNo) = d2r(ArcSubtends) * PlaneRadiusMag
            End If
            SelectedLines(EndPointNo) = temp(0)
            temp(0) = 0
            EndPointNo += 1


        Else
            'find a line with an end point which only occurs once, save line & point positions

            For i = 0 To NoSelectedLines - 1     'once per line
                Line1 = db.getLineByNumber(temp(i))
                listLOF = Line1.getLOFs
                LineStartPt = listLOF(0).getID
                LineEndPt = listLOF(UBound(listLOF, 1)).getID
                Found = 0
                For k = 0 To NoEndPoints - 1
                    ' VB's And binds tighter than Or, so this reads as (start is a free end)
                    ' Or (end is a free end). A free end is a point touched by exactly one
                    ' selected line.
                    If PointArray(k, 0) = LineStartPt And PointArray(k, 1) = 1 Or PointArray(k, 0) = LineEndPt And PointArray(k, 1) = 1 Then
                        Found = 1
                        PtIndex = k
                        TPtr = i
                    End If
                Next

                If Found = 1 Then Exit For  'we found the line we want.....

            Next

            ' Reached when no point has a count of one. Every point is then shared by exactly
            ' two lines, so the lines close into a loop and there is no free end to start
            ' from.
            If Found = 0 Then     'didn't find the first line
                TxtMsg(m_modeller.localFormat(18553))
                ContinuousPath = False
                Exit Function
            End If

            Line1 = db.getLineByNumber(temp(TPtr))
            listLOF = Line1.getLOFs
            Point1 = listLOF(0)

            ' Compare the line's start with the free end found above. If they match, the line
            ' runs forwards.
            If Point1.getID = PointArray(PtIndex, 0) Then
                'Point 1 matches the end point of the path, so use last point on line as the next start point
                SelectedLineDirs(EndPointNo) = False
                NextLineStartPt = listLOF(UBound(listLOF, 1)).getID
            Else
                SelectedLineDirs(EndPointNo) = True
                NextLineStartPt = listLOF(0).getID
            End If

            P1(0) = Point1.getX
            P1(1) = Point1.getY
            P1(2) = Point1.getZ
            Point1 = Nothing

            Point1 = Line1.getLOF(Line1.countLOF - 1)    ' last pt on line

            P2(0) = Point1.getX
            P2(1) = Point1.getY
            P2(2) = Point1.getZ
            Point1 = Nothing

            If Line1.getLineTypeCode = 1 Then
                'NEXT LINE IS A STRAIGHT LINE
                SelectedLineLengths(EndPointNo) = Sqrt(Pow(P2(0) - P1(0), 2) + Pow(P2(1) - P1(1), 2) + Pow(P2(2) - P1(2), 2))
            ElseIf Line1.getLineTypeCode = 2 Then
                'NEXT LINE IS AN ARC
                ArcSubtends = Line1.getArcAngle
                PlaneRadiusMag = Line1.getArcRadius
                SelectedLineLengths(EndPointNo) = d2r(ArcSubtends) * PlaneRadiusMag    'Arclength
            End If
            Line1 = Nothing

            SelectedLines(EndPointNo) = temp(TPtr)
            temp(TPtr) = 0
            EndPointNo += 1

        End If

        'Now NextLineStartPt = the starting point of the next line in the path
        For j = 0 To NoSelectedLines - 1

            Found = 0
            For LineNo = 0 To NoSelectedLines - 1
                ' A zero in temp marks a line already placed, so each line is used at most
                ' once and only positive line numbers are searched.
                If temp(LineNo) > 0 Then
                    Line1 = db.getLineByNumber(temp(LineNo))
                    listLOF = Line1.getLOFs
                    If listLOF(0).getID = NextLineStartPt Then
                        'if line found follows on from the end point, store data & change end pt
                        Found = 1

                        ' Forwards when the line's start meets the current end, reversed when
                        ' its end does. Either way the far point becomes the next join.
                        SelectedLineDirs(EndPointNo) = False
                        NextLineStartPt = listLOF(UBound(listLOF, 1)).getID
                        LDir = LineNo
                    ElseIf listLOF(UBound(listLOF, 1)).getID = NextLineStartPt Then
                        Found = 1

                        SelectedLineDirs(EndPointNo) = True
                        NextLineStartPt = listLOF(0).getID
                        LDir = LineNo

                    End If
                    Line1 = Nothing
                    If Found = 1 Then Exit For 'no need to search further down list of lines
                End If
            Next

            If Found = 1 Then
                'now work out the length of this line
                Line1 = db.getLineByNumber(temp(LDir))
                listLOF = Line1.getLOFs
                Point1 = listLOF(0)
                P1(0) = Point1.getX
                P1(1) = Point1.getY
                P1(2) = Point1.getZ
                Point1 = Nothing

                Point1 = listLOF(UBound(listLOF, 1))
                P2(0) = Point1.getX
                P2(1) = Point1.getY
                P2(2) = Point1.getZ
                Point1 = Nothing


                If Line1.getLineTypeCode = 1 Then
                    'NEXT LINE IS A STRAIGHT LINE
                    SelectedLineLengths(EndPointNo) = Sqrt(Pow(P2(0) - P1(0), 2) + Pow(P2(1) - P1(1), 2) + Pow(P2(2) - P1(2), 2))
                ElseIf Line1.getLineTypeCode = 2 Then
                    'Arc
                    ArcSubtends = Line1.getArcAngle
                    PlaneRadiusMag = Line1.getArcRadius
                    SelectedLineLengths(EndPointNo) = d2r(ArcSubtends) * PlaneRadiusMag    'Arclength
                End If
                Line1 = Nothing

                'update selectedlines
                SelectedLines(EndPointNo) = temp(LDir)
                temp(LDir) = 0
                EndPointNo += 1
            End If
        Next

        ' Count of lines actually placed, which can be fewer than were selected.
        NoSelectedLines = EndPointNo

        'Now test for 0 line lengths at end of selectedlinelengths....

        For j = EndPointNo - 1 To 0 Step -1
            If eql(SelectedLineLengths(j), 0#) Then     'line length = 0
                If j < EndPointNo - 1 Then
                    For LineNo = j To EndPointNo - 2
                        SelectedLines(LineNo) = SelectedLines(LineNo + 1)
                        SelectedLineDirs(LineNo) = SelectedLineDirs(LineNo + 1)
                        SelectedLineLengths(LineNo) = SelectedLineLengths(LineNo + 1)
                    Next

                    SelectedLineLengths(EndPointNo - 1) = 0#
                End If
            End If
        Next

        ' Trim the count to the last nonzero length. If every length is zero, the count stays
        ' at EndPointNo.
        For j = EndPointNo - 1 To 0 Step -1
            If Not eql(SelectedLineLengths(j), 0) Then
                NoSelectedLines = j + 1
                Exit For
            End If
        Next

        ' ReDim Preserve keeps the leading entries, which after the shift are the nonzero
        ' ones.
        ReDim Preserve SelectedLines(NoSelectedLines - 1)
        ReDim Preserve SelectedLineDirs(NoSelectedLines - 1)
        ReDim Preserve SelectedLineLengths(NoSelectedLines - 1)
        TotalPathLen = 0#
        For i = 0 To NoSelectedLines - 1
            TotalPathLen = TotalPathLen + SelectedLineLengths(i)
        Next

    End Function
End Class
