' Places shear-division cut lines over a section and measures how much of each weighted surface
' every cut crosses. calcShearDivs raises the division count until no interior vertical or
' horizontal type-1 line sits on a division boundary. DivCoords turns a count into cut coordinates
' running from each extreme toward the centre and pads the bounds by 10 percent. SectionBD creates
' temporary cut lines through those coordinates, intersects them with surface boundary lines
' through modeller commands, accumulates weighted lengths into bdValue, and deletes what it
' created. All of them work through the shared db and m_modeller objects.
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports LorvilorM14_7

Partial Public Class Utilities
    Implements IDisposable

#Region "Member Variables"
#End Region

#Region "Member Methods"


    ''' <summary>
    ''' Repeats full passes over db's lines until a pass finds no conflict and returns the final
    ''' count through shearDivs. A conflict is a type-1 line that is vertical (or horizontal), not
    ''' on a bound, and whose offset from xmin (or ymin) is a whole multiple of the half-division
    ''' width. Example: xmin=0, xmax=10, shearDivs=2 gives div1=2.5, so a vertical line at x=2.5
    ''' conflicts; shearDivs becomes 3, div1≈1.667, 25000 Mod 16666.7 is nonzero, and if nothing
    ''' else conflicts the loop ends.
    ''' </summary>
    Public Sub calcShearDivs(ByVal xmax As Double, ByVal xmin As Double, ByVal ymax As Double, ByVal ymin As Double, ByRef shearDivs As Object)
        Dim div1 As Double
        Dim div2 As Double
        Dim tmp As Boolean = True

        While tmp = True
            ' Cleared at the start of each pass, so the loop stops only after a pass in which no
            ' line matched.
            tmp = False
            ' Half-division widths, recomputed each pass so they shrink as shearDivs grows.
            div1 = (xmax - xmin) / (shearDivs * 2)
            div2 = (ymax - ymin) / (shearDivs * 2)

            Dim line As Object
            Dim i As Long
            For i = 0 To db.countLines() - 1
                line = db.getLine(i)
                If line.getLineTypeCode = 1 Then
                    Dim pt0 As Object
                    Dim pt1 As Object
                    pt0 = line.getLOF(0)
                    pt1 = line.getLOF(1)
                    Dim x0 As Double
                    Dim x1 As Double
                    Dim y0 As Double
                    Dim y1 As Double

                    x0 = pt0.getX
                    x1 = pt1.getX

                    y0 = pt0.getY
                    y1 = pt1.getY

                    If x0 = x1 Then  'Vertical lines
                        ' Scaling both sides by 10000 before Mod makes the multiple test work to
                        ' four decimal places; lines at xmin or xmax are excluded because their
                        ' offsets are whole multiples at every count.
                        If x0 <> xmax And x0 <> xmin And ((x0 - xmin) * 10000) Mod (div1 * 10000) = 0 Then
                            tmp = True
                            TxtMsg(((m_modeller.localFormat(18535, x0, xmin, div1))))
                        End If
                    ElseIf y0 = y1 Then  'Horizontal lines
                        If y0 <> ymax And y0 <> ymin And ((y0 - ymin) * 10000) Mod (div2 * 10000) = 0 Then
                            tmp = True
                            TxtMsg(m_modeller.localFormat(18536, y0, ymin, div2))
                        End If
                    End If
                End If
            Next i
            If tmp = True Then
                ' Only one increment per pass, however many lines conflicted; the next pass
                ' rechecks every line against the new widths.
                shearDivs = shearDivs + 1
                TxtMsg(((m_modeller.localFormat(18537, shearDivs))))
            End If
        End While
    End Sub


    ''' <summary>
    ''' Fills row 0 (x) and row 1 (y) of xyCoor: entries 0 to shearDivs-1 step from the max side
    ''' toward the centre (cxc, cyc), entries shearDivs to shearDivs2-1 step from the min side
    ''' toward it. The last entry of each run is forced to the centre, so the centre appears twice.
    ''' divtop, divbot and xyCoor must already be sized by the caller, and the padded limits come
    ''' back ByRef.
    ''' </summary>
    Private Sub DivCoords(ByVal xmax As Double, ByVal xmin As Double, ByVal ymax As Double, ByVal ymin As Double, _
                       ByVal cxc As Double, ByVal cyc As Double, ByVal shearDivs As Integer, ByVal shearDivs2 As Integer, _
                       ByRef xmaxL As Double, ByRef xminL As Double, ByRef ymaxL As Double, ByRef yminL As Double, _
                       ByRef divtop As Object, ByRef divbot As Object, ByRef xyCoor As Object)

        Dim tmp As Long
        Dim div1 As Double
        Dim div2 As Double
        Dim ar As Double

        divtop(0) = (xmax - cxc) / shearDivs
        divtop(1) = (ymax - cyc) / shearDivs

        ' The first cut sits one step inside xmax, not on it. Example: xmax=10, cxc=4, shearDivs=3
        ' gives a step of 2 and entries 8, 6, 4.
        div1 = xmax - divtop(0)
        div2 = ymax - divtop(1)

        For tmp = 0 To shearDivs - 1
            'arrange the coordinates in increasing order of x and y
            xyCoor(0, tmp) = div1 'x
            xyCoor(1, tmp) = div2 'y
            div1 = div1 - divtop(0)
            div2 = div2 - divtop(1)
        Next tmp
        ' Overwrites the last computed value with the exact centre, so rounding from the repeated
        ' subtraction cannot leave it off-centre.
        xyCoor(0, shearDivs - 1) = cxc
        xyCoor(1, shearDivs - 1) = cyc

        ' divbot is negative when xmin lies below the centre, so subtracting it moves upward from
        ' xmin. Example: xmin=0, cxc=4, shearDivs=3, shearDivs2=6 gives a step of -4/3 and entries
        ' 1.333, 2.667, then 4.
        divbot(0) = (xmin - cxc) / shearDivs
        divbot(1) = (ymin - cyc) / shearDivs

        div1 = xmin - divbot(0)
        div2 = ymin - divbot(1)

        For tmp = shearDivs To shearDivs2 - 1
            'arrange the coordinates in increasing order of x and y
            xyCoor(0, tmp) = div1 'x
            xyCoor(1, tmp) = div2 'y
            div1 = div1 - divbot(0)
            div2 = div2 - divbot(1)
        Next tmp
        xyCoor(0, shearDivs2 - 1) = cxc
        xyCoor(1, shearDivs2 - 1) = cyc

        ' Pads each bound by 10 percent of its range, e.g. xmin=0, xmax=10 gives xminL=-1,
        ' xmaxL=11, so cut lines built from these limits reach past the section.
        ar = (xmax - xmin) * 0.1
        xmaxL = xmax + ar
        xminL = xmin - ar

        ar = (ymax - ymin) * 0.1
        ymaxL = ymax + ar
        yminL = ymin - ar
    End Sub

    ''' <summary>
    ''' For each cut index r, bdValue(0, r) receives the length of the vertical cut at xyCoor(0, r)
    ''' that lies inside surfaces with positive fac, and bdValue(1, r) receives the same for the
    ''' horizontal cut at xyCoor(1, r). Each crossed length is divided by that surface's ERatio. The
    ''' padded limits from DivCoords let every cut span the whole section.
    ''' </summary>
    Private Sub SectionBD(ByVal nsurfaces As Integer, ByVal shearDivs2 As Integer, _
                        ByVal xmaxL As Double, ByVal xminL As Double, ByVal ymaxL As Double, ByVal yminL As Double, _
                        ByRef bdValue As Object, ByVal xyCoor As Object, ByVal fac As Object, ByVal ERatio As Object)

        'fac: the factor value with respect to the surfaces in the array

        Dim strCommand As String

        Dim r As Long
        Dim i As Long
        Dim s As Long
        Dim pointID1 As Long
        Dim pointID2 As Long
        Dim pointsplit As Long
        Dim point1 As Object
        Dim line0 As IFLine
        Dim line1 As IFLine
        Dim linestr0 As String
        Dim linestr1 As String
        Dim pointstr0 As String

        Dim d As Long
        Dim x As Long
        Dim lof As Object
        Dim dat As Object
        Dim surface As IFSurface
        Dim firstT As Boolean = True
        Dim maxT As Double

        Dim p As Long
        Dim newPoint As Object
        Dim nNew As Long


        ' Diagonal of the padded box, the largest distance two intersections inside it can be
        ' apart; it is passed on to DuplicatePoints.
        maxT = Math.Sqrt(((xmaxL - xminL) ^ 2) + ((ymaxL - yminL) ^ 2))

        'Create the BD_Line for each shear divisions
        For r = 0 To shearDivs2 - 1

            bdValue(0, r) = 0.0
            bdValue(1, r) = 0.0

            ' pointID1 and pointID2 hold the IDs of the vertical and horizontal cut lines, not of
            ' points.
            line0 = db.createLineByCoordinates(xyCoor(0, r), ymaxL, 0, xyCoor(0, r), yminL, 0)
            pointID1 = line0.getID
            line1 = db.createLineByCoordinates(xminL, xyCoor(1, r), 0, xmaxL, xyCoor(1, r), 0)
            pointID2 = line1.getID

            'for each surface with non-zero factor
            For s = 0 To nsurfaces - 1

                If fac(s) > 0 Then
                    surface = db.getSurface(s)

                    d = surface.countLOF
                    linestr0 = "LN1="
                    pointstr0 = "LN1="
                    linestr1 = "LN2="
                    ' LOF to form a two string for lines to be intersected in all the surfaces
                    For p = 0 To d - 1
                        lof = surface.getLOF(p)
                        pointsplit = lof.getID

                        linestr1 = linestr1 & pointsplit & ";"
                        linestr0 = linestr0 & pointID1 & ";"
                        pointstr0 = pointstr0 & pointID2 & ";"
                    Next p

                    lof = Nothing


                    ' Get the point id of the created point
                    ' NOTE:     Current implementation Of Lorvilor 14.1 'DEFINE POINT BY_INTERSECTING LINES PN=1' command would
                    '           return the point number equal to the vertex in case if the point 1 and the intersecting
                    '           lines in the given surface shares a common line for the first time only
                    Dim curPnum As Long
                    Dim prePnum As Long


                    'Loop for two strings of lines

                    x = 0
                    ' Runs twice: pass 0 uses the vertical cut and reads Y values, pass 1 uses the
                    ' horizontal cut and reads X values, and x also selects the bdValue row.
                    Do

                        ' New points are taken to be those numbered above the largest number
                        ' before the command, so the difference counts them.
                        prePnum = db.getLargestPointNumber

                        If x = 0 Then
                            m_modeller.processCommand("DEFINE POINT BY_INTERSECTING LINES PN=* " & linestr0 & " " & linestr1 & " LSPLIT=0 LDELET=0 EXTEND=0 MULTPT=1")
                        Else
                            m_modeller.processCommand("DEFINE POINT BY_INTERSECTING LINES PN=* " & pointstr0 & " " & linestr1 & " LSPLIT=0 LDELET=0 EXTEND=0 MULTPT=1")
                        End If

                        curPnum = db.getLargestPointNumber
                        nNew = curPnum - prePnum
                        ' At least two intersections are needed to bound a crossed segment; one or
                        ' none adds nothing to bdValue.
                        If nNew > 1 Then
                            ReDim newPoint(nNew - 1)
                            For p = 0 To nNew - 1
                                point1 = db.getPointByNumber(prePnum + 1 + p)
                                If x = 0 Then
                                    newPoint(p) = point1.getY
                                Else
                                    newPoint(p) = point1.getX
                                End If
                            Next p

                            point1 = Nothing

                            ' Sorting the intersection points in an order
                            BubbleSort(nNew, newPoint)

                            ' Set the bd factor values for the corresponding shear division
                            Dim nDup As Long
                            DuplicatePoints(nNew, nDup, newPoint, maxT)

                            ' Pairs consecutive values as entry and exit among the first nDup
                            ' entries, and the guard skips a final unpaired value. Example: values
                            ' 2, 5, 7, 9 with nDup=4 add (5-2)+(9-7)=5, divided by ERatio(s).
                            For p = 0 To nDup Step 2
                                If p + 1 <= nDup - 1 Then
                                    bdValue(x, r) = bdValue(x, r) + ((newPoint(p + 1) - newPoint(p)) / ERatio(s))
                                End If
                            Next p

                        End If

                        'Delete the points created by intersezione in case of more then 1 point is in line
                        If firstT = True Then
                            ' The created points are numbered prePnum+1 through prePnum+nNew; the
                            ' single-point branch builds the same string the loop would.
                            If nNew > 0 Then
                                If nNew = 1 Then
                                    strCommand = "" & prePnum + 1 & ";"
                                Else
                                    strCommand = ""
                                    For i = 1 To nNew
                                        strCommand = strCommand & prePnum + i & ";"
                                    Next i
                                End If
                                m_modeller.processCommand("DELETE POINT PN=" & strCommand & " CONF=YES")
                            End If
                        End If

                        x = x + 1
                    Loop Until x > 1

                    surface = Nothing
                End If

            Next s

            'delete the created lines in case of more than one point in line
            If firstT = True Then
                ' Collects the IDs of both end points of both cut lines before the references are
                ' cleared; the two lines are deleted first, then those four points.
                strCommand = ""
                For i = 0 To 1
                    dat = line0.getLOF(i)
                    strCommand = strCommand & dat.getID() & ";"
                    dat = line1.getLOF(i)
                    strCommand = strCommand & dat.getID() & ";"
                Next i

                linestr0 = "" & line0.getID() & ";"
                linestr0 = linestr0 & line1.getID() & ";"

                line0 = Nothing
                line1 = Nothing

                dat = Nothing

                m_modeller.processCommand("DELETE LINE  LN=" & linestr0 & " CONF=YES")
                m_modeller.processCommand("DELETE POINT PN=" & strCommand & " CONF=YES")
            End If

        Next r

    End Sub


    ''' <summary>
    ''' Compares a with the midpoint of a and b, a distance equal to half their difference, so it
    ''' returns True when |a - b| is at most 2*tol. Example: a=1, b=1.3, tol=0.1 gives |a - m|=0.15,
    ''' so False.
    ''' </summary>
    Public Function near(ByVal a As Double, ByVal b As Double, ByVal tol As Double) As Boolean
        Dim m As Double
        Dim TF As Boolean
        m = (a + b) / 2
        TF = True
        If (Math.Abs(a - m) > tol) Then TF = False
        near = TF
    End Function

#End Region

End Class
