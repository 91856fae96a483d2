Option Strict Off
Option Explicit On
Imports LorvilorM14_7
Partial Public Class Utilities

#Region "Declarations"
#End Region

    Public Function SlicingElementType(ByVal istype, ByVal lgtp)
        ' Returned when no type and geometry pair matches.
        Dim DEFAULT_TYPE As Long = -1000
        Dim SLGDEF As Object = DEFAULT_TYPE

        '     Line Element (for element slices)
        '        Is really an axisymmetric ring
        If istype = 9 And lgtp = 7 Then
            SLGDEF = 0
        ElseIf istype = 25 And lgtp = 7 Then
            '     QUAD AXISYMMETRIC
            SLGDEF = 1
        ElseIf istype = 8 And lgtp = 6 Then
            '     RIGID CONSTRAINT ELEMENT QUADRATIC
            SLGDEF = 2
        ElseIf (istype = 14 And lgtp = 5) Or (istype = 17 And lgtp = 25) Then
            '     PIPE LINE ELEMENT
            SLGDEF = 3
        ElseIf istype = 16 And lgtp = 19 Then
            SLGDEF = 4
        End If

        SlicingElementType = SLGDEF
    End Function

    Public Function CollinearLineElementSlicing(ByVal element_num)
        Dim isSlicingAllowed As Boolean
        Dim posnode(2) As Object
        Dim posn1(2) As Object
        Dim posn2(2) As Object
        Dim MIDPTS(2) As Object
        Dim nodes
        Dim numnode As Long
        Dim i As Long
        Dim elem, istype, lgtp, defstype
        Dim ed

        isSlicingAllowed = True
        elem = db.getElementByNumber(element_num)
        'get mid point coordinates
        nodes = elem.getNodes
        numnode = UBound(nodes) + 1

        '*************************************************************************************
        'Modified in 7.4 (1576)
        ' Method to output elements collinear with cutting plane for –
        ' current cutting line element type being one of the three allowing a sliced element type, e.g. 2D quadratic triangular.
        ' geometrically, all the nodes for the element should be colinear.
        '*************************************************************************************
        istype = elem.getVariable("ISTYPE")
        lgtp = elem.getVariable("LGTP")
        defstype = Me.SlicingElementType(istype, lgtp)
        'TFS-3362
        If defstype = 4 Then
            'line between additional nodes should be a straight line
            ed = elem.getFeature
            ' Line type codes 2 or 3 forbid slicing for type 4.
            If ed.getLineTypeCode = 2 Or ed.getLineTypeCode = 3 Then
                isSlicingAllowed = False
            End If
            ed = Nothing
            ' Type 4 is decided by its line type code alone and skips the middle node check below.
            GoTo Cleanup
        End If
        ' With two or fewer nodes there is no middle node to check, so slicing stays allowed.
        If numnode > 2 Then
            Call nodes(0).getXYZ(posnode(0), posnode(1), posnode(2))
            Call nodes(1).getXYZ(posn1(0), posn1(1), posn1(2))
            Call nodes(2).getXYZ(posn2(0), posn2(1), posn2(2))
            For i = 0 To 2
                ' Node 1 must sit at the average of nodes 0 and 2 on every axis, e.g. ends (0,0,0)
                ' and (4,2,0) need a middle node at (2,1,0). Any failing axis forbids slicing, and
                ' nothing sets it back to allowed.
                MIDPTS(i) = (posnode(i) + posn2(i)) / 2.0
                If Not eql(posn1(i), MIDPTS(i)) Then
                    isSlicingAllowed = False
                End If
            Next
        End If

Cleanup:
        elem = Nothing
        CollinearLineElementSlicing = isSlicingAllowed
    End Function
End Class
