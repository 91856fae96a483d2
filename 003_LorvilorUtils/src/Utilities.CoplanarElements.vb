Partial Public Class Utilities


#Region "Misc"

    '------------------------------------------------------------------------------------------------------
    'Method:   CoplanarElement
    'Date:     Mar 2005
    '------------------------------------------------------------------------------------------------------
    ' Determines if the passed element is coplanar or not. The passed element
    ' has to be a line of three nodes or a planar surface of four, six or eight
    ' nodes.
    '------------------------------------------------------------------------------------------------------
    Public Function CoplanarElement(ByVal element_num) ' As Variant
        Dim n1(2) 'As Variant
        Dim n2(2) 'As Variant
        Dim n3(2) 'As Variant
        Dim n4(2) 'As Variant
        Dim n5(2) 'As Variant
        Dim n6(2) 'As Variant
        Dim coplanar ' As Variant
        Dim FaceNormal(2) As Double
        Dim FaceNormals(0, 0) As Double
        Dim FaceNormalTotal(2) As Double
        Dim j As Long
        Dim noDifferences As Long
        Dim facenum As Long
        Dim element ' As Variant
        Dim Nodes ' As Variant
        Dim NumOfNodes As Long
        Dim NumOfFaces As Long
        Dim sum(2) As Double

        ' Initialise return value to true
        coplanar = True

        ' Get the element object
        element = db.getObject("Element", element_num)

        ' Get the nodes objects for the element
        Nodes = element.getNodes

        ' Determine the number of nodes in the element to work out if it is a
        ' triangle, squad or psquad element
        NumOfNodes = UBound(Nodes) + 1
        ' A three-node element returns True without reading any coordinates.
        If NumOfNodes = 3 Then
            ' Triangular element, so must be coplanar!
            element = Nothing
        Else

            If NumOfNodes = 4 Or NumOfNodes = 8 Then
                ' Psquad element (4 or 8 nodes)

                If NumOfNodes = 4 Then
                    ' NumOfFaces is also the index step used below to pick the corner nodes.
                    NumOfFaces = 1
                Else
                    NumOfFaces = 2
                End If

                ' Each face adds two triangle normals, so 4 nodes give rows 0 to 1 and 8 nodes
                ' give rows 0 to 3.
                ReDim FaceNormals(2 * NumOfFaces - 1, 2)

                ' Setup nodal coords of the corner nodes
                Nodes(0).getXYZ(n1(0), n1(1), n1(2))
                ' Corners sit every NumOfFaces nodes, so a 4-node element uses indexes 0, 1, 2, 3
                ' and an 8-node element uses 0, 2, 4, 6.
                Nodes(1 * NumOfFaces).getXYZ(n2(0), n2(1), n2(2))
                Nodes(2 * NumOfFaces).getXYZ(n3(0), n3(1), n3(2))
                Nodes(3 * NumOfFaces).getXYZ(n4(0), n4(1), n4(2))

                ' Get normal for the first triangle side of face
                Call TriangleFacetNormal(n1, n2, n3, FaceNormal)

                For j = 0 To 2
                    ' Store face normal
                    FaceNormals(0, j) = FaceNormal(j)
                Next

                ' Get normal for the second triangle side of face
                Call TriangleFacetNormal(n3, n4, n1, FaceNormal)

                For j = 0 To 2
                    ' Store face normal
                    FaceNormals(1, j) = FaceNormal(j)
                Next

                If NumOfNodes = 8 Then
                    ' Setup nodal coords of the mid-side nodes
                    Nodes(1).getXYZ(n1(0), n1(1), n1(2))
                    ' The odd indexes 1, 3, 5, 7 form an inner quad, split into triangles (7, 1,
                    ' 3) and (3, 5, 7).
                    Nodes(3).getXYZ(n2(0), n2(1), n2(2))
                    Nodes(5).getXYZ(n3(0), n3(1), n3(2))
                    Nodes(7).getXYZ(n4(0), n4(1), n4(2))

                    ' Get normal for the first triangle side of face
                    Call TriangleFacetNormal(n4, n1, n2, FaceNormal)

                    For j = 0 To 2
                        ' Store face normal
                        FaceNormals(2, j) = FaceNormal(j)
                    Next

                    ' Get normal for the second triangle side of face
                    Call TriangleFacetNormal(n2, n3, n4, FaceNormal)

                    For j = 0 To 2
                        ' Store face normal
                        FaceNormals(3, j) = FaceNormal(j)
                    Next
                End If

            ElseIf NumOfNodes = 6 Then
                ' 6 noded element
                ReDim FaceNormals(1, 2)

                ' Setup nodal coords of the nodes
                Nodes(0).getXYZ(n1(0), n1(1), n1(2))
                ' Nodes 0, 2, 4 and nodes 1, 3, 5 each give one triangle, both taken in the same
                ' cyclic order.
                Nodes(1).getXYZ(n2(0), n2(1), n2(2))
                Nodes(2).getXYZ(n3(0), n3(1), n3(2))
                Nodes(3).getXYZ(n4(0), n4(1), n4(2))
                Nodes(4).getXYZ(n5(0), n5(1), n5(2))
                Nodes(5).getXYZ(n6(0), n6(1), n6(2))

                ' Calculate the face (4, 0, 2) normal
                Call TriangleFacetNormal(n5, n1, n3, FaceNormal)

                For j = 0 To 2
                    ' Store face (4, 0, 2) normal
                    FaceNormals(0, j) = FaceNormal(j)
                Next

                ' Calculate the face (5, 1, 3) normal
                Call TriangleFacetNormal(n6, n2, n4, FaceNormal)

                For j = 0 To 2
                    ' Store face (5, 1, 3) normal
                    FaceNormals(1, j) = FaceNormal(j)
                Next
            End If

            ' Any other node count leaves FaceNormals with the single row from its declaration, so
            ' this loop does not run and True is returned.
            noDifferences = 0
            ' Now go thru each facet normal and compare to first to see if coplanar
            For facenum = 1 To UBound(FaceNormals)
                For j = 0 To 2
                    ' Each component is compared with the first facet normal within 0.00001, so an
                    ' equal but opposite normal counts as a difference.
                    If Not near(FaceNormals(0, j), FaceNormals(facenum, j), 0.00001) Then
                        noDifferences = noDifferences + 1
                    End If
                    ' The first differing component stops both loops, so later facets are not
                    ' checked.
                    If noDifferences > 0 Then
                        coplanar = False
                        Exit For
                    End If
                Next
                If noDifferences > 0 Then
                    Exit For
                End If
            Next

            ' Clear object
            element = Nothing
        End If

        CoplanarElement = coplanar

    End Function


    '------------------------------------------------------------------------------------------------------
    'Method:   IntersectLines3D
    'Date:     April 2009
    '------------------------------------------------------------------------------------------------------
    ' Returns true if supplied lines intersect otherwise returns false. If true, P is set to midpoint of line
    ' joining closest points between the 2 lines...
    '------------------------------------------------------------------------------------------------------
    Public Function IntersectLines3D(ByVal P1, ByVal P2, ByVal P3, ByVal P4, ByVal P) ' as vars
        Dim PA(2), PB(2) As Double
        Dim i As Long

        'Initially no intersection
        IntersectLines3D = False

        ' When no shortest line is found, this returns False and P is left unchanged.
        If ShortestLineBetweenTwoLines3D(P1, P2, P3, P4, PA, PB) Then
            ' Closest points must coincide
            For i = 0 To 2
                ' A single component that eql rejects returns False before P is written.
                If Not eql(PA(i), PB(i)) Then
                    Exit Function
                End If
            Next
            ' P is passed ByVal but holds an array reference, so these writes reach the caller's
            ' array, which needs indexes 0 to 2.
            For i = 0 To 2
                P(i) = (PA(i) + PB(i)) / 2
            Next
            IntersectLines3D = True
        End If
    End Function


#End Region ' Misc

End Class
