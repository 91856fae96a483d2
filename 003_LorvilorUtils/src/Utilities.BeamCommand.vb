' Converts a sampled tendon profile into beam point loads on model lines. For each profile point
' it works out the net force from the two adjacent segments, turns that force into the point's
' local axes and adds moments from two offsets. Consecutive points with the same line ID are
' buffered in block and written as one parametric, local point-loading attribute assigned to that
' line. The buffer is flushed when the line ID changes and once more after the loop. Global force
' sums are printed as an equilibrium check unless the run stopped early, and message boxes stay
' suppressed until just before that report.
Imports System.Math

Partial Public Class Utilities

    ''' <summary>
    ''' profile is read as a 2D array indexed 0 to nPoints by column. The function always returns
    ''' False; results come back through tooManyPts and linErr.
    ''' </summary>
    Public Function cmdBeam(ByVal nPoints, ByVal tendonNumber, ByRef linErr, ByRef tooManyPts, ByVal profile) As Object

        Dim eblock As Object
        Dim lastLine As Long
        Dim tmp As Object
        Dim gdb, msg As String
        Dim t, loadt As Double
        Dim i, u As Long
        Dim absent As Double
        Dim lineID As Long
        Dim ads As Object
        Dim block() As Object
        Dim list As String
        Dim loadset As Object
        Dim Mx, My, Mz As Double
        Dim lineNumber, load As Long
        Dim xbar, ybar, Ax, Ay, Az, zbar, sum1, sum2, sum3 As Double
        Dim vec1(2), vec2(2), vec3(2)
        Dim process() As Double
        Dim nBlock As Long
        Dim matrix2(), localload(), localline(), llm(), matrix1() As Double

        tmp = False
        tooManyPts = False
        sum1 = 0
        sum2 = 0
        sum3 = 0

        'Turn Off A Message Boxes
        m_modeller.suppressMessages(1)

        'stor line num
        lineNumber = db.getLargestAttributeID("LOADING")

        'Cant change lorvilor's load ids
        '-----------------------------
        load = lineNumber + 1

        ' lastLine of 0 means no group is open yet. block(0) is never filled, so point data starts
        ' at index 1.
        lastLine = 0
        ReDim block(0)

        For i = 0 To nPoints
            t = profile(i, 9)
            loadt = profile(i, 10)
            ' Adding 0.5 before Int rounds a stored ID such as 4.9999 to 5.
            lineID = Int(profile(i, 13) + 0.5)
            absent = profile(i, 14)
            'Insitu Tendon
            vec1(0) = profile(i, 15)
            vec1(1) = profile(i, 16)
            vec1(2) = profile(i, 17)
            vec2(0) = profile(i, 18)
            vec2(1) = profile(i, 19)
            vec2(2) = profile(i, 20)
            vec3(0) = profile(i, 21)
            vec3(1) = profile(i, 22)
            vec3(2) = profile(i, 23)
            ReDim matrix1(8)
            ReDim matrix2(8)

            ' The three vectors from columns 15 to 23 fill matrix1 row by row, and mtinv3 puts the
            ' inverse in matrix2.
            matrix1(0) = vec1(0)
            matrix1(1) = vec1(1)
            matrix1(2) = vec1(2)
            matrix1(3) = vec2(0)
            matrix1(4) = vec2(1)
            matrix1(5) = vec2(2)
            matrix1(6) = vec3(0)
            matrix1(7) = vec3(1)
            matrix1(8) = vec3(2)

            mtinv3(matrix1, matrix2)

            ReDim localline(2)
            'START
            If i = 0 Then
                localline(0) = 0
                localline(1) = 0
                localline(2) = 0
            Else
                ' Gives the unit direction from the previous point, or zero at the first point.
                ' Consecutive points must differ in position because zbar is a divisor.
                zbar = Sqrt(((profile(i, 0) - profile(i - 1, 0)) ^ 2) + ((profile(i, 1) - profile(i - 1, 1)) ^ 2) + ((profile(i, 2) - profile(i - 1, 2)) ^ 2))
                localline(0) = (profile(i, 0) - profile(i - 1, 0)) / zbar
                localline(1) = (profile(i, 1) - profile(i - 1, 1)) / zbar
                localline(2) = (profile(i, 2) - profile(i - 1, 2)) / zbar
            End If

            ReDim llm(2)
            If i = CInt(nPoints) Then
                llm(0) = 0
                llm(1) = 0
                llm(2) = 0
            Else
                ' Gives the unit direction to the next point, or zero at the last point.
                zbar = Sqrt(((profile(i + 1, 0) - profile(i, 0)) ^ 2) + ((profile(i + 1, 1) - profile(i, 1)) ^ 2) + ((profile(i + 1, 2) - profile(i, 2)) ^ 2))
                llm(0) = (profile(i + 1, 0) - profile(i, 0)) / zbar
                llm(1) = (profile(i + 1, 1) - profile(i, 1)) / zbar
                llm(2) = (profile(i + 1, 2) - profile(i, 2)) / zbar
            End If

            ' Column 5 is averaged over each adjacent segment. The first branch reads row i+1, so
            ' profile needs at least two rows.
            If i = 0 Then
                xbar = 0
                ybar = (profile(i, 5) + profile(i + 1, 5)) / 2
            ElseIf i = CInt(nPoints) Then
                xbar = (profile(i, 5) + profile(i - 1, 5)) / 2
                ybar = 0
            Else
                xbar = (profile(i, 5) + profile(i - 1, 5)) / 2
                ybar = (profile(i, 5) + profile(i + 1, 5)) / 2
            End If

            ReDim process(2)
            ReDim localload(2)
            ' Net force is the forward segment value along llm minus the backward value along
            ' localline. For points (0,0,0) and (3,4,0) with column 5 values 10 and 20, point 0
            ' gets (9,12,0) and point 1 gets (-9,-12,0).
            process(0) = (llm(0) * ybar) - (localline(0) * xbar)
            process(1) = (llm(1) * ybar) - (localline(1) * xbar)
            process(2) = (llm(2) * ybar) - (localline(2) * xbar)

            ' mtmabc fills localload from matrix2 and the global force, giving the force in the
            ' point's local axes.
            mtmabc(matrix2, process, localload, 2, 2, 0, 2)

            Ax = localload(0)
            Ay = localload(1)
            Az = localload(2)

            ' Moments come from the local forces acting at offsets t and loadt.
            Mx = -Ay * loadt + Az * t
            My = Ax * loadt
            Mz = -Ax * t

            ' A change of line ID closes the open group before the current point is added to a new
            ' one.
            If lastLine <> lineID Then
                If lastLine <> 0 Then
                    gdb = "Tendon=" & tendonNumber & " Line=" & lastLine & " (" & lineNumber & ")"

                    ' The first 7 values become the initial row; each later point adds a row from
                    ' index 8 in steps of 7.
                    If UBound(block) >= 6 Then

                        eblock = db.createBeamPointLoading(gdb, "Parametric", "Local", CDbl(block(1)), CDbl(block(2)), CDbl(block(3)), CDbl(block(4)), CDbl(block(5)), CDbl(block(6)), CDbl(block(7)))

                        For u = 8 To UBound(block) Step 7
                            eblock.addRow(block(u), block(u + 1), block(u + 2), block(u + 3), block(u + 4), block(u + 5), block(u + 6))
                        Next

                        ' The attribute is assigned to lastLine in the view's active loadset with
                        ' all other assignment settings at their defaults.
                        ads = m_modeller.assignment()
                        ads.setAllDefaults()
                        loadset = m_modeller.view().getActiveLoadset()
                        list = loadset.getName
                        ads.setLoadset(list)
                        loadset = Nothing
                        eblock.assignTo("line", lastLine, ads)
                        eblock = Nothing
                        ads = Nothing
                        ReDim block(0)
                    Else
                        tooManyPts = True
                        linErr = lineID
                    End If
                End If
                ' lineNumber goes up once per new line ID and appears in brackets in the attribute
                ' name.
                lineNumber = lineNumber + 1
            End If

            nBlock = UBound(block)
            ' Each point appends exactly 7 values: position, three forces, three moments.
            ReDim Preserve block(nBlock + 7)

            block(nBlock + 1) = absent
            block(nBlock + 2) = Ax
            block(nBlock + 3) = Ay
            block(nBlock + 4) = Az
            block(nBlock + 5) = Mx
            block(nBlock + 6) = My
            block(nBlock + 7) = Mz

            'Check Equilibrium
            '-----------------
            sum1 = sum1 + process(0)
            sum2 = sum2 + process(1)
            sum3 = sum3 + process(2)

            lastLine = lineID

            ' After an error nothing more is buffered and the final flush is skipped.
            If tooManyPts Then Exit For

        Next

        'put in last block
        If lastLine <> 0 And tooManyPts = False Then
            ' The last group never sees a line change, so it is written here.
            gdb = "Tendon=" & tendonNumber & " Line=" & lastLine & " (" & lineNumber & ")"

            If UBound(block) >= 6 Then
                eblock = db.createBeamPointLoading(gdb, "Parametric", "Local", CDbl(block(1)), CDbl(block(2)), CDbl(block(3)), CDbl(block(4)), CDbl(block(5)), CDbl(block(6)), CDbl(block(7)))
                For u = 8 To UBound(block) Step 7
                    eblock.addRow(block(u), block(u + 1), block(u + 2), block(u + 3), block(u + 4), block(u + 5), block(u + 6))
                Next
                ads = m_modeller.assignment()
                ads.setAllDefaults()
                loadset = m_modeller.view().getActiveLoadset()
                list = loadset.getName
                ads.setLoadset(list)
                loadset = Nothing
                eblock.assignTo("line", lastLine, ads)
                eblock = Nothing
                ads = Nothing
                ReDim block(0)
            Else
                tooManyPts = True
                linErr = lineID
            End If
        End If

        ' Messages are turned back on before the report so the equilibrium text can show.
        m_modeller.suppressMessages(0)
        If Not tooManyPts Then
            ' Because each segment's force enters its two end points with opposite signs and the
            ' end points carry no outer term, these sums should come out near zero.
            TxtMsg("Equilibrium check:")
            msg = "Fx=" & sum1 & "  Fy=" & sum2 & "  Fz=" & sum3
            TxtMsg(msg)
        End If

        Return tmp

    End Function


End Class
