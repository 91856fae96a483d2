' Checks whether an element's edges are straight, treating even-indexed nodes as corners and each
' odd-indexed node as the midside node between its neighbours. A first pass succeeds when every
' midside node equals, per coordinate as judged by eql, the average of its two corners. If that
' fails, a second pass compares the VectorUnit results for the two halves of every edge and
' records failing edges in icode as bit flags. The result is True when either pass holds for all
' edges.
Option Explicit On

Imports System
Imports System.Runtime.InteropServices.Marshal
Imports System.Math
Imports System.Runtime.InteropServices
Imports LorvilorM14_7

Partial Public Class Utilities

#Region "LorvilorMS IFDatabase"

    ''' <summary>
    ''' icode is an output: it is cleared on entry and set only by the second pass.
    ''' </summary>
    Public Function CollinearElementEdges(ByVal element_num, ByRef icode)
        ' Function used to test whether any three adjacent nodes in an element are co-linear, thereby forming a co-linear edge
        Dim e0 As Boolean, Ans
        Dim arr1(2), arr2(2), arr3(2), arr4(2), arr5
        Dim esize As Long, i As Long, nodes
        Dim n As Long
        Dim u(2) As Double, v(2) As Double

        e0 = True
        icode = 0

        ' Get the element object
        arr5 = db.getElementByNumber(element_num)

        ' Get the nodes on the element
        nodes = arr5.getNodes()
        esize = UBound(nodes) + 1

        ' Elements with four or fewer nodes skip both checks and return True with icode 0.
        If (esize <= 4) Then
            Ans = e0
            arr5 = Nothing
            Return Ans
        End If

        ' There are esize \ 2 edges; for 8 nodes, i runs 0 to 3, covering nodes (6,7,0), (0,1,2),
        ' (2,3,4) and (4,5,6), so edge 0 wraps from the last corner back to node 0.
        For i = 0 To (esize \ 2 - 1) Step 1

            If (i = 0) Then
                nodes(esize - 2).getXYZ(arr1(0), arr1(1), arr1(2))
                nodes(esize - 1).getXYZ(arr2(0), arr2(1), arr2(2))
                nodes(0).getXYZ(arr3(0), arr3(1), arr3(2))
            Else
                nodes(2 * i - 2).getXYZ(arr1(0), arr1(1), arr1(2))
                nodes(2 * i - 1).getXYZ(arr2(0), arr2(1), arr2(2))
                nodes(2 * i).getXYZ(arr3(0), arr3(1), arr3(2))
            End If

            For n = 0 To (2) Step 1
                ' Midpoint of the two corners, compared with the midside node one coordinate at a
                ' time.
                arr4(n) = (arr1(n) + arr3(n)) / 2
                If (Not eql(arr2(n), arr4(n))) Then
                    e0 = False
                End If
                If (Not e0) Then
                    Exit For
                End If
            Next
            If (Not e0) Then
                Exit For
            End If
        Next

        ' No collinear edge on first pass, so try second pass 
        If (Not e0) Then
            ' Reset so the second pass decides the result on its own, starting again from every
            ' edge.
            e0 = True
            For i = 0 To (esize \ 2 - 1) Step 1
                If (i = 0) Then
                    nodes(esize - 2).getXYZ(arr1(0), arr1(1), arr1(2))
                    nodes(esize - 1).getXYZ(arr2(0), arr2(1), arr2(2))
                    nodes(0).getXYZ(arr3(0), arr3(1), arr3(2))
                Else
                    nodes(2 * i - 2).getXYZ(arr1(0), arr1(1), arr1(2))
                    nodes(2 * i - 1).getXYZ(arr2(0), arr2(1), arr2(2))
                    nodes(2 * i).getXYZ(arr3(0), arr3(1), arr3(2))
                End If

                Call VectorUnit(arr1, arr2, u)
                Call VectorUnit(arr2, arr3, v)

                For n = 0 To (2) Step 1
                    If (Not eql(u(n), v(n))) Then
                        e0 = False
                        ' Each failing edge adds its own bit: if edges i=1 and i=3 fail, icode = 2
                        ' + 8 = 10. Edges beyond i=3 set no bit.
                        If (i = 0) Then
                            icode = icode + 1
                        ElseIf (i = 1) Then
                            icode = icode + 2
                        ElseIf (i = 2) Then
                            icode = icode + 4
                        ElseIf (i = 3) Then
                            icode = icode + 8
                        End If
                        ' Leaves only the coordinate loop, so later edges are still checked and
                        ' flagged.
                        Exit For
                    End If
                Next
            Next
        End If


        arr5 = Nothing
        Ans = e0
        CollinearElementEdges = Ans

    End Function

#End Region

End Class
