' Works out, for each point of a tendon profile, which selected beam line it falls on, how far
' along that line it lies and how far it sits off that line's local axes, and writes these back
' into the profile rows. setEccentricity gathers the selected combined lines and lines, hands
' their IDs to ContinuousPath, and uses profile row 0 to decide which end of the path to walk
' from. For each row it then finds the nearest line end and scores every selected line meeting at
' that node. Each row's search starts at the line chosen for the previous row, so later rows are
' only looked for from that line onward. It returns False on success and True after reporting an
' error through TxtMsg.
Partial Public Class Utilities
    '**********************************************************************************
    '* Routine: setEccentricity                                                       *
    '* Purpose: creates a profile that gives the definition of the tendon location    *
    '*          along a curved Beam.                                                  *
    '**********************************************************************************
    Public Function setEccentricity(ByVal nPoints, ByVal profile, Optional ByVal PlaneStress = False)

        Dim i, lineCount As Long
        Dim selection As Object
        Dim resultArray() As Object
        Dim newStart As Object
        Dim selectionArray, supportArray As Object

        Dim notOK As Boolean

        Dim LineID() As Long
        Dim reqLine As Object, feObjects As Object
        Dim lineObjects As Object
        Dim lineType As Long
        Dim reqNumber As Long

        Dim counter As Long, element As Long, thisElement As Long, direction As Long, limit As Long
        Dim i2 As Long, lineCounter As Long

        Dim Distance As Double

        Dim THOF As Double
        Dim alpha As Double, RADIUS As Double, ArcA As Double
        Dim dist As Double, Area As Double
        Dim CentreXYZ As Object, retLambdaPos As Object
        Dim eccY As Double, eccZ As Double, sumEcc As Double, minEccy As Double, minSumEcc As Double
        Dim tendonFail As Boolean

        Dim bex As Object, bey As Object
        Dim bePos As Object, bfPos As Object, bgPos As Object

        ' Despite its name, this holds the line ID chosen for the previous profile row, and 0
        ' means no row has been placed yet.
        Dim sumLambda As Long
        Dim tempNode As Boolean

        Dim reversed As Boolean
        Dim groupPos As Long
        Dim defaultLimit As Double
        Dim TooManyPointsStart As Boolean
        Dim TooManyPointsEnd As Boolean
        Dim startLambda As Double
        Dim isEndPoint As Boolean

        Dim startPoint As Object
        Dim foundLine As Object

        Dim LOFArray As Object, firstNode As Object
        Dim lineLOFs As Object

        Dim p1 As Object, p2 As Object
        Dim HOFAxesStart As Object

        Dim distMin As Double

        Dim LOFS As Object

        Dim intersection As Double

        ' Sentinel larger than any expected distance; the per-row minima are reset to it so the
        ' first real candidate always replaces it.
        defaultLimit = 999999
        ' False means success; every error path sets True before leaving.
        setEccentricity = False

        TooManyPointsStart = False
        TooManyPointsEnd = False

        selection = m_modeller.getSelection

        ' Index 0 is left empty, so the selected objects sit at indices 1 upward and lineCounter
        ' is one more than their count. For example, 3 selected objects give UBound 3 and
        ' lineCounter 4, and the copy loop below reads elements 1 to 3.
        ReDim resultArray(0)

        feObjects = selection.getObjects("Combined Line")
        lineObjects = selection.getObjects("Line")

        For i = 0 To UBound(feObjects)
            ReDim Preserve resultArray(UBound(resultArray) + 1)
            resultArray(UBound(resultArray)) = feObjects(i)
        Next i

        For i = 0 To UBound(lineObjects)
            ReDim Preserve resultArray(UBound(resultArray) + 1)
            resultArray(UBound(resultArray)) = lineObjects(i)
        Next i

        feObjects = Nothing
        lineObjects = Nothing

        lineCounter = UBound(resultArray) + 1
        ReDim LineID(lineCounter)

        lineCount = 0

        tendonFail = False

        ' A lineCounter of 1 means only the empty slot exists, so nothing was selected; this check
        ' is made only in plane-stress mode.
        If PlaneStress And (lineCounter = 1) Then
            TxtMsg("Error - no lines selected")
            setEccentricity = True
            Exit Function
        Else
            For thisElement = 1 To lineCounter - 1
                LineID(lineCount) = resultArray(thisElement).getID()
                lineCount = lineCount + 1
            Next thisElement

        End If

        ' Trims LineID to the lineCount IDs actually filled.
        ReDim Preserve LineID(lineCount - 1)

        ReDim selectionArray(lineCount - 1)
        ReDim supportArray(lineCount - 1)

        ' The end tests below take LineID(0) and LineID(lineCount - 1) as the two ends of the
        ' path, so they depend on the order LineID has after this call.
        ContinuousPath(lineCount, LineID, selectionArray, supportArray, dist)

        reversed = False

        'Test if the tendon position is going from the start
        'Point to the end or Vice Versa

        'Find current Line from LineID(0) and Line(UBound(LineID))

        reqLine = db.getLineByNumber(LineID(0))
        LOFS = reqLine.getLOFs()
        ReDim newStart(2)
        ReDim startPoint(2)
        newStart(0) = profile(0, 0)
        newStart(1) = profile(0, 1)
        newStart(2) = profile(0, 2)

        startPoint(0) = LOFS(0).getX()
        startPoint(1) = LOFS(0).getY()
        startPoint(2) = LOFS(0).getZ()

        ' distMin becomes the distance from the first profile point to the nearer end of the first
        ' line. If either end of the last line is nearer still, the profile is taken to start
        ' there and the lines are walked backwards.
        distMin = getDistance3DArray(startPoint, newStart)

        startPoint(0) = LOFS(UBound(LOFS)).getX()
        startPoint(1) = LOFS(UBound(LOFS)).getY()
        startPoint(2) = LOFS(UBound(LOFS)).getZ()

        intersection = getDistance3DArray(startPoint, newStart)
        If intersection < distMin Then
            distMin = intersection
        End If

        reqLine = db.getLineByNumber(LineID(lineCount - 1))
        LOFS = reqLine.getLOFs()

        startPoint(0) = LOFS(0).getX()
        startPoint(1) = LOFS(0).getY()
        startPoint(2) = LOFS(0).getZ()

        intersection = getDistance3DArray(startPoint, newStart)
        If intersection < distMin Then
            reversed = True
        End If

        startPoint(0) = LOFS(UBound(LOFS)).getX()
        startPoint(1) = LOFS(UBound(LOFS)).getY()
        startPoint(2) = LOFS(UBound(LOFS)).getZ()

        intersection = getDistance3DArray(startPoint, newStart)
        If intersection < distMin Then
            reversed = True
        End If

        sumLambda = 0
        ' The loop bound is inclusive, so nPoints + 1 rows are processed and profile needs rows 0
        ' to nPoints with at least 24 columns.
        For counter = 0 To nPoints

            minEccy = defaultLimit

            tempNode = False

            distMin = defaultLimit
            minSumEcc = defaultLimit

            If reversed = True Then
                limit = 0
                element = lineCount - 1
                direction = -1
            Else
                element = 0
                limit = lineCount - 1
                direction = 1
            End If

            'First seach the polyline for the nearset HOF to the start point
            tempNode = False

            For thisElement = element To limit Step direction

                If (LineID(thisElement) = sumLambda Or sumLambda = 0) Then
                    tempNode = True
                End If

                If tempNode = True Then
                    reqLine = db.getLineByNumber(LineID(thisElement))
                    LOFArray = reqLine.getLOFs()

                    newStart(0) = profile(counter, 0)
                    newStart(1) = profile(counter, 1)
                    newStart(2) = profile(counter, 2)

                    startPoint(0) = LOFArray(0).getX()
                    startPoint(1) = LOFArray(0).getY()
                    startPoint(2) = LOFArray(0).getZ()

                    intersection = getDistance3DArray(startPoint, newStart)

                    'find the closest hof
                    If intersection < distMin Then
                        distMin = intersection
                        firstNode = LOFArray(0)
                    End If

                    ' Both ends of each line are tested; the strict comparison keeps the earlier
                    ' node when two distances tie.
                    startPoint(0) = LOFArray(UBound(LOFArray)).getX()
                    startPoint(1) = LOFArray(UBound(LOFArray)).getY()
                    startPoint(2) = LOFArray(UBound(LOFArray)).getZ()

                    intersection = getDistance3DArray(startPoint, newStart)

                    'find the closest hof
                    If intersection < distMin Then
                        distMin = intersection
                        firstNode = LOFArray(UBound(LOFArray))
                    End If
                End If
            Next thisElement

            ' In plane-stress mode the row loop ends after the first row's node search, so no
            ' profile columns are written and the function returns False.
            If PlaneStress Then
                Exit For
            End If

            ' A result of 1 marks the nearest node as an end point, which turns on the off-end
            ' counting further down.
            groupPos = SelectedPointHOF(firstNode, LineID, lineCount)
            If groupPos = 1 Then
                isEndPoint = True
            Else
                isEndPoint = False
            End If

            ReDim bex(2)
            ReDim bey(2)
            ReDim retLambdaPos(2)
            ReDim HOFAxesStart(2)

            ' resultArray is reused here to hold the lines meeting at the nearest node; only those
            ' whose IDs are in LineID get scored.
            resultArray = firstNode.getHOFs()


            For thisElement = 0 To UBound(resultArray)
                reqLine = resultArray(thisElement)
                reqNumber = reqLine.getID()
                For i2 = 0 To UBound(LineID)
                    If LineID(i2) = reqNumber Then

                        lineLOFs = reqLine.getLOFs()

                        p1 = lineLOFs(0)
                        p2 = lineLOFs(UBound(lineLOFs))

                        p1.getXYZ(bex(0), bex(1), bex(2))
                        p2.getXYZ(bey(0), bey(1), bey(2))

                        HOFAxesStart(0) = profile(counter, 0)
                        HOFAxesStart(1) = profile(counter, 1)
                        HOFAxesStart(2) = profile(counter, 2)

                        lineType = reqLine.getLineTypeCode()

                        ' THOF is the position along the line as a fraction, 0 at its first LOF
                        ' and 1 at its last. Distance is the line length, used to turn an
                        ' overshoot fraction into a length.
                        If lineType = 1 Then
                            Distance = getDistance(p1, p2)
                            THOF = Intersect(HOFAxesStart, bex, bey)
                        ElseIf lineType = 2 Then

                            RADIUS = reqLine.getArcRadius()
                            alpha = reqLine.getArcAngle()
                            ArcA = d2r(alpha)
                            ' alpha is in degrees, so this is the arc length; LambdaArc's result
                            ' is divided by the sweep in radians to give the fraction. For
                            ' example, R = 10 and alpha = 90 give ArcA ≈ 1.571 and Distance ≈
                            ' 15.71.
                            Distance = Pi * RADIUS * alpha / 180
                            CentreXYZ = reqLine.getArcCentre()
                            Area = LambdaArc(bex, bey, RADIUS, CentreXYZ, HOFAxesStart)
                            THOF = Area / ArcA
                            OnArc(bex, bey, CentreXYZ, RADIUS, HOFAxesStart, retLambdaPos)
                        Else
                            TxtMsg("Error line type " & lineType & " not supported")
                            setEccentricity = True
                            Exit Function
                        End If

                        ' Found A HOF - test if that HOF is closer to the end than any previous
                        ' point that the tendon crosses
                        If THOF >= 0 And THOF <= 1 Then
                            ' Tendon is ON the beam
                            If lineType = 1 Then
                                StraightElementAxes(reqLine, bePos, bfPos, bgPos, notOK)
                            Else
                                ArcElementAxes(reqLine, retLambdaPos, bePos, bfPos, bgPos, bex, bey, notOK)
                            End If

                            If notOK Then
                                TxtMsg("Error extracting element local coordinates")
                                setEccentricity = True
                                Exit Function
                            End If

                            Eccentricity(HOFAxesStart, bex, bey, bfPos, bgPos, eccY, eccZ)

                            ' Combines the two local offsets into a single distance, so on-span
                            ' candidates are ranked by how far the point sits off each line.
                            sumEcc = Math.Sqrt(eccY ^ 2 + eccZ ^ 2)

                            If sumEcc < minSumEcc Then

                                startLambda = THOF
                                ' Setting minEccy to 0 stops any later off-span candidate from
                                ' replacing this one, because overshoot lengths are positive. An
                                ' on-span candidate still replaces any off-span one, since
                                ' minSumEcc was still at the sentinel.
                                minEccy = 0
                                minSumEcc = sumEcc
                                foundLine = reqLine

                            End If
                        ElseIf THOF < 0 Then
                            ' This is the overshoot before the line's start in length units; for
                            ' example, THOF = -0.1 with Distance = 20 gives 2.
                            If -THOF * Distance < minEccy Then
                                startLambda = THOF
                                minEccy = -THOF * Distance
                                foundLine = reqLine
                            End If

                        ElseIf ((THOF - 1) * Distance) < minEccy Then
                            startLambda = THOF
                            minEccy = (THOF - 1) * Distance
                            foundLine = reqLine
                        End If

                        ' A line ID matches at most one LineID entry, so the search stops at the
                        ' first match.
                        Exit For
                    End If
                Next i2
            Next thisElement


            THOF = startLambda
            reqLine = foundLine

            lineType = reqLine.getLineTypeCode()
            reqNumber = reqLine.getID()
            lineLOFs = reqLine.getLOFs()

            p1 = lineLOFs(0)
            p2 = lineLOFs(UBound(lineLOFs))

            ' The ends are reloaded from the chosen line, because the scoring loop leaves bex and
            ' bey at the last line it scored.
            p1.getXYZ(bex(0), bex(1), bex(2))
            p2.getXYZ(bey(0), bey(1), bey(2))

            ' At a path end, one point lying off the beam is allowed; a second one there is an
            ' error. Both flags are cleared again once a row moves to a different line.
            If isEndPoint And (THOF <= 0) Then
                If TooManyPointsStart Then

                    TxtMsg("Error - Too many points on tendon off end of beam - Lambda=" & CStr(THOF))
                    setEccentricity = True
                    ' Leaving the row loop here means the later rows keep whatever values their
                    ' columns already held, and the function returns True.
                    Exit For
                Else
                    TooManyPointsStart = True
                End If

            ElseIf isEndPoint And (THOF >= 1) Then

                If TooManyPointsEnd Then
                    TxtMsg("Error - Too many points on tendon off end of beam - Lambda=" & CStr(THOF))
                    setEccentricity = True
                    Exit For

                Else
                    TooManyPointsEnd = True
                End If
            End If

            ' The position is clamped to the line's span before the axes are taken.
            If THOF < 0 Then
                THOF = 0
            End If

            If THOF > 1 Then
                THOF = 1
            End If
            If lineType = 1 Then
                StraightElementAxes(reqLine, bePos, bfPos, bgPos, notOK)
            Else
                ' Radius, centre and retLambdaPos are recomputed for the chosen arc, because the
                ' scoring loop may have overwritten them with another candidate's values.
                RADIUS = reqLine.getArcRadius()
                CentreXYZ = reqLine.getArcCentre()
                OnArc(bex, bey, CentreXYZ, RADIUS, HOFAxesStart, retLambdaPos)
                ArcElementAxes(reqLine, retLambdaPos, bePos, bfPos, bgPos, bex, bey, notOK)
            End If

            If notOK Then
                TxtMsg("Error extracting element local coordinates")
                setEccentricity = True
                Exit For
            End If

            ' The eccentricity is measured from the actual profile point, not from the clamped
            ' position.
            Eccentricity(HOFAxesStart, bex, bey, bfPos, bgPos, eccY, eccZ)

            ' Profile columns 9 and 10 take the eccentricities, 13 the line ID, 14
            ' the lambda, and 15 to 23 the three axis vectors.
            profile(counter, 9) = eccY
            profile(counter, 10) = eccZ
            profile(counter, 13) = reqNumber
            profile(counter, 14) = THOF
            profile(counter, 15) = bePos(0)
            profile(counter, 16) = bePos(1)
            profile(counter, 17) = bePos(2)
            profile(counter, 18) = bfPos(0)
            profile(counter, 19) = bfPos(1)
            profile(counter, 20) = bfPos(2)
            profile(counter, 21) = bgPos(0)
            profile(counter, 22) = bgPos(1)
            profile(counter, 23) = bgPos(2)

            ' Moving onto a different line clears the off-end counts, so each line gets its own
            ' allowance.
            If (reqNumber <> sumLambda And sumLambda <> 0) Then
                TooManyPointsStart = False
                TooManyPointsEnd = False
            End If

            ' The next row's search starts from this line.
            sumLambda = reqNumber

        Next counter

    End Function


End Class
