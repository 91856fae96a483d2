Imports LorvilorM14_7
Imports System.runtime.InteropServices
Imports System.io

Partial Public Class Utilities
    Implements IDisposable

#Region "   Used by other RC Functions"

    Private Sub DuplicatePoints(ByVal nvalues As Integer, ByRef count As Integer, ByRef sort As Object, ByVal Size As Double)
        Dim i As Long
        Dim j As Long
        Dim k As Long
        Dim epy As Double
        'In:  nvalue
        'In/Out:  *sort[index]
        'Out:  count
        If nvalues = 2 Then
            count = nvalues
            Exit Sub
        ElseIf nvalues = 3 Then  'for ploy circle, do not compress points
            sort(1) = sort(2)
            count = 2
            Exit Sub
        End If

        ' The merge tolerance is 1% of Size; for example, Size 500 gives 5.
        epy = Size * 1.0E-02

        count = nvalues
        'eliminate near points together
        i = 0
        For k = 0 To nvalues - 2
            ' After a merge, i stays put, so the next point is tested against the kept one. Each
            ' pass either advances i or reduces count, so i+1 always stays below count.
            If near(sort(i), sort(i + 1), epy) Then 'alert for soils_calculation_RC
                ' Shifting left removes sort(i+1). Slots from count onward keep stale values.
                For j = i + 1 To count - 2
                    sort(j) = sort(j + 1)
                Next j
                count = count - 1
            Else
                i = i + 1
            End If
        Next k

    End Sub

    Private Sub QxyComputation(ByVal naxes As Integer, ByVal nelements As Integer, ByVal shearDivs As Integer, ByVal shearDivs2 As Integer, ByVal eltCentroid As Object, ByVal eltArea As Object, ByVal centroid As Object, ByVal xyCoor As Object, ByRef Qxy As Object)
        'In:  naxes, nelement, shearDivs, shearDivs2, eltCentroid, eltArea, centroid(), xyCoor
        'Out: Qxy
        Dim istn As Long
        Dim lay As Long
        Dim i As Long
        Dim j As Long
        Dim duplPrint As Boolean
        duplPrint = False

        'Initialize Qx, Qy values
        Qxy(0, 0) = 0.0#
        Qxy(1, 0) = 0.0#
        Qxy(0, shearDivs2 + 1) = 0.0#
        Qxy(1, shearDivs2 + 1) = 0.0#

        'Calculate Qx, Qy values for lower divs (Qx computed for every x elt centroid to next y centroid)
        'Qy computed for every y elt centroid to next x centroid
        For i = 1 To shearDivs
            Qxy(0, i) = 0.0#
            Qxy(1, i) = 0.0#
            For lay = 0 To nelements - 1
                For istn = 0 To naxes - 1
                    If i = 1 Then
                        ' The first lower division takes every element at or above the first cut.
                        ' Later divisions take only the band between consecutive cuts, so the
                        ' lower xyCoor entries must descend.
                        If eltCentroid(istn, lay) >= xyCoor(istn, i - 1) Then
                            ' This adds area times lever arm; for example, area 100 with centroid
                            ' 250 about 200 adds 5000.
                            Qxy(istn, i) = Qxy(istn, i) + eltArea(lay) * (eltCentroid(istn, lay) - centroid(istn))
                        End If
                    Else
                        If eltCentroid(istn, lay) >= xyCoor(istn, i - 1) And eltCentroid(istn, lay) < xyCoor(istn, i - 2) Then
                            Qxy(istn, i) = Qxy(istn, i) + eltArea(lay) * (eltCentroid(istn, lay) - centroid(istn))
                        End If
                    End If
                Next istn
            Next lay
        Next i

        'Calculate Qx, Qy values for upper divs (Qx computed for every x elt centroid to prior y centroid)
        'Qy computed for every y elt centroid to prior x centroid
        j = shearDivs2
        For i = shearDivs + 1 To shearDivs2
            Qxy(0, j) = 0.0#
            Qxy(1, j) = 0.0#
            For lay = 0 To nelements - 1
                For istn = 0 To naxes - 1
                    If i = shearDivs + 1 Then
                        ' Upper bands fill Qxy from shearDivs2 downward, so these xyCoor entries
                        ' must ascend.
                        If eltCentroid(istn, lay) <= xyCoor(istn, i - 1) Then
                            Qxy(istn, j) = Qxy(istn, j) + eltArea(lay) * (eltCentroid(istn, lay) - centroid(istn))
                        End If
                    Else
                        If eltCentroid(istn, lay) <= xyCoor(istn, i - 1) And eltCentroid(istn, lay) > xyCoor(istn, i - 2) Then
                            Qxy(istn, j) = Qxy(istn, j) + eltArea(lay) * (eltCentroid(istn, lay) - centroid(istn))
                        End If
                    End If
                Next istn
            Next lay
            j = j - 1
        Next i

        'Accumulate Qx, Qy values for lower divs
        For i = 1 To shearDivs
            For istn = 0 To naxes - 1
                Qxy(istn, i) = Qxy(istn, i) + Qxy(istn, i - 1)
            Next istn
        Next i

        'Accumulate Qx, Qy values for upper divs
        For j = shearDivs2 To shearDivs + 1 Step -1
            For istn = 0 To naxes - 1
                Qxy(istn, j) = Qxy(istn, j) + Qxy(istn, j + 1)
            Next istn
        Next j

        If duplPrint = True Then
            ' The echo unsuppresses messages and then restores full suppression.
            m_modeller.processCommand("SET MESSAGE SUPPRESS OFF")
            For i = 1 To shearDivs2
                TxtMsg(" " & i & " Qx= " & Qxy(0, i))
            Next i
            For i = 1 To shearDivs2
                TxtMsg(" " & i & " Qy= " & Qxy(1, i))
            Next i
            m_modeller.processCommand("SET MESSAGE SUPPRESS ALL")
        End If
    End Sub

    Private Sub QxyDivideBD(ByVal naxes As Integer, ByVal shearDivs As Integer, ByVal shearDivs2 As Integer, ByRef isError As Boolean, ByVal bdValue As Object, ByRef Qxy As Object)
        'In:  naxes, shearDivs, shearDivs2, bdvalue, Qxy
        'Out: isError, Qxy
        Dim istn As Long
        Dim i As Long
        Dim j As Long
        Dim duplPrint As Boolean
        duplPrint = False

        isError = False

        'Determine Qx**2/d, Qy**2/d for postcheck shear for lower divs 
        For i = 1 To shearDivs
            For istn = 0 To naxes - 1
                ' A non-positive width leaves that Q unchanged and flags an error, but the loop
                ' carries on.
                If bdValue(istn, i - 1) > 0 Then
                    ' This gives Q²/b; for example, 5000²/250 = 100000.
                    Qxy(istn, i) = Qxy(istn, i) * Qxy(istn, i) / bdValue(istn, i - 1)
                Else
                    isError = True
                End If
            Next istn
        Next i

        'Determine Qx**2/d, Qy**2/d for postcheck shear for upper divs
        j = shearDivs
        For i = shearDivs2 To shearDivs + 1 Step -1
            For istn = 0 To naxes - 1
                If bdValue(istn, j) > 0 Then
                    Qxy(istn, i) = Qxy(istn, i) * Qxy(istn, i) / bdValue(istn, j)
                Else
                    isError = True
                End If
            Next istn
            j = j + 1
        Next i

        If duplPrint = True Then
            m_modeller.processCommand("SET MESSAGE SUPPRESS OFF")
            For i = 1 To shearDivs2
                TxtMsg(" " & i & " d= " & bdValue(0, i - 1))
            Next i
            For i = 1 To shearDivs2
                TxtMsg(" " & i & " Qx**2/d= " & Qxy(0, i))
            Next i
            For i = 1 To shearDivs2
                TxtMsg(" " & i & " b= " & bdValue(1, i - 1))
            Next i
            For i = 1 To shearDivs2
                TxtMsg(" " & i & " Qy**2/b= " & Qxy(1, i))
            Next i
            m_modeller.processCommand("SET MESSAGE SUPPRESS ALL")
        End If
    End Sub

#End Region

End Class
