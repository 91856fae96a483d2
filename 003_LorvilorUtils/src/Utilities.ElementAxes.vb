Imports LorvilorM14_7

''' <summary>
''' Public class <c>Utilities</c> which holds all utility functions 
''' and communicates with LORVILOR Modeller through the IFModeller
''' Interface.
''' </summary>
Partial Public Class Utilities

    Implements IDisposable

#Region "Variables"
    ' Global modeller interface object 
#End Region

#Region "Local Functions"
    ''' <summary>
    ''' Finds the 'u','v','w' axes of an arc element.
    ''' </summary>
    ''' <param name="arc">The LPI arcLine.</param>
    ''' <param name="r">A specified value r.</param>
    ''' <param name="u">Element local x-axis in global coordinates.</param>
    ''' <param name="v">Element local y-axis in global coordinates.</param>
    ''' <param name="w">Element local z-axis in global coordinates.</param>
    ''' <param name="e1">Start point coordinates.</param>
    ''' <param name="e2">End point coordinates.</param>
    ''' <example> For example:
    ''' <code>
    ''' Dim util As Lorvilor.Utils.Utilities
    ''' util.ArcElementAxes(arc, r, u, v, w, e1, e2, isError)
    ''' </code>
    ''' </example>
    Private Sub ArcElementAxes(ByVal arc As Object, ByVal r As Object, _
                    ByRef u As Object, ByRef v As Object, ByRef w As Object, _
                    ByRef e1 As Object, ByRef e2 As Object, _
                    ByRef isError As Boolean)

        Dim tmp As Object = Nothing
        Dim CenPt, s, arcElem, sn, nodeS, nodeE As Object
        Dim a, maxR, Lf, x As Double
        Dim i, N, ele As Long
        Dim found As Boolean

        CenPt = arc.getArcCentre

        maxR = arc.getArcRadius
        s = arc.getElements
        ' UBound of an empty array is -1, so N here is the element count and is zero when the arc
        ' has no elements.
        N = UBound(s) + 1

        If N > 0 Then
            isError = False
            found = False
            For ele = 0 To N - 1
                arcElem = s(ele)
                i = arcElem.getID
                sn = arcElem.getNodes
                nodeS = sn(0)
                ' The last node is taken as the end point whatever the node count, so any nodes
                ' between the ends are ignored.
                nodeE = sn(UBound(sn))
                ' e1 and e2 must already be arrays with at least three entries, since they are
                ' filled by index.
                e1(0) = nodeS.getX
                e1(1) = nodeS.getY
                e1(2) = nodeS.getZ
                e2(0) = nodeE.getX
                e2(1) = nodeE.getY
                e2(2) = nodeE.getZ
                'angle of arc
                a = ArcAngle(e1, e2, CenPt)
                'angle of element
                Lf = LambdaArc(e1, e2, maxR, CenPt, r)
                ' Lf / a is the share of the arc's angle that Lf covers, e.g. Lf = 0.25 and a =
                ' 0.5 give x = 0.5. The 0.001 margin lets a value landing on an element end still
                ' match, and the first matching element wins.
                x = Lf / a
                If (x > -0.001 And x < 1.001) Then
                    arcElem.getAxes(tmp, u, v, w)
                    found = True
                    Exit For
                End If
            Next ele

            ' When no element matches, a message is shown and isError is set; u, v, w
            ' keep their incoming values.
            If found = False Then
                TxtMsg(m_modeller.localFormat(18538))
                isError = True
            End If
        Else
            TxtMsg(m_modeller.localFormat(18539))
            isError = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Finds the 'u','v','w' axes of a straight line element.
    ''' 
    ''' </summary>
    ''' <param name="line">The LPI line.</param>
    ''' <param name="u">Element local x-axis in global coordinates.</param>
    ''' <param name="v">Element local y-axis in global coordinates.</param>
    ''' <param name="w">Element local z-axis in global coordinates.</param>
    ''' <example> For example:
    ''' <code>
    ''' Dim util As Lorvilor.Utils.Utilities
    ''' util.StraightElementAxes(line, u, v, w, isError)
    ''' </code>
    ''' </example>
    Public Sub StraightElementAxes(ByVal line As Object, _
                    ByRef u As Object, ByRef v As Object, ByRef w As Object, _
                    ByRef isError As Boolean)

        Dim tmp As Object = Nothing
        Dim Lsub, resElem As Object
        Dim N As Long

        Lsub = line.getElements
        ' N is the upper bound, not the count, so -1 means the line has no elements.
        N = UBound(Lsub)

        If N > -1 Then
            isError = False
            resElem = Lsub(0)
            ' The axes come from the first element only.
            resElem.getAxes(tmp, u, v, w)
        Else
            TxtMsg(m_modeller.localFormat(18539))
            isError = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the 3D distance between two LPI points.
    ''' </summary> 
    ''' <param name="P1">The first point.</param>
    ''' <param name="P2">The second point.</param>
    ''' <example> For example:
    ''' <code>
    ''' Dim util As Lorvilor.Utils.Utilities
    ''' util.getDistance(P1, P2)
    ''' </code>
    ''' </example>
    Public Function getDistance(ByVal P1 As Object, ByVal P2 As Object) As Double
        ' Any failure returns 0, which cannot be told apart from two coincident points.
        On Error GoTo getDistance_Err

        Dim x1, x2, x3, x4 As Double

        x1 = P1.getX - P2.getX
        x2 = P1.getY - P2.getY
        x3 = P1.getZ - P2.getZ
        x4 = (x1 * x1) + (x2 * x2) + (x3 * x3)
        getDistance = Math.Sqrt(x4)
        Exit Function

getDistance_Err:
        getDistance = 0
    End Function
    ''' <summary>
    ''' Function to return the distance between two points held in a 3D array 
    ''' or -1 if the input is not correct.
    ''' </summary>
    ''' <param name="P1">The first point.</param>
    ''' <param name="P2">The second point.</param>
    ''' <example> For example:
    ''' <code>
    ''' Dim util As Lorvilor.Utils.Utilities
    ''' util.getDistance3DArray(P1, P2)
    ''' </code>
    ''' </example>
    Public Function getDistance3DArray(ByVal P1 As Object, ByVal P2 As Object) As Double
        ' Only arrays with upper bound exactly 2 are accepted; the -1 result cannot be a real
        ' distance.
        If ((UBound(P1) = 2) And (UBound(P2) = 2)) Then
            Dim x1, x2, x3, x4 As Double

            x1 = P1(0) - P2(0)
            x2 = P1(1) - P2(1)
            x3 = P1(2) - P2(2)
            x4 = (x1 * x1) + (x2 * x2) + (x3 * x3)

            ' For example, (3,4,0) and (0,0,0) give 5.
            getDistance3DArray = Math.Sqrt(x4)
            Exit Function
        Else
            getDistance3DArray = -1

        End If
    End Function

End Class
