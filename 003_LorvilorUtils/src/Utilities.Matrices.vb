Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Partial Public Class Utilities
    Implements IDisposable


    Function mtinv3(ByVal A As Object, ByRef B As Object) As Double

        ' Starts at zero so the handler reports and returns 0 if the failure comes before the
        ' determinant is computed.
        Dim dtrm As Double = 0

        On Error GoTo catch_mtinv3

        ' inverts a 3 by 3 matrix

        ' Matrix inversion by Cramer's Rule.

        ' determinant of the original matrix

        dtrm = A(0) * A(4) * A(8) - A(0) * A(5) * A(7) - A(3) * A(1) * A(8) + A(3) * A(2) * A(7) + A(6) * A(1) * A(5) - A(6) * A(2) * A(4)

        ' A and B are flat 9-element arrays in the same index order. Each entry is a cofactor
        ' divided by the determinant.
        B(0) = (A(4) * A(8) - A(5) * A(7)) / dtrm
        B(1) = -(A(1) * A(8) - A(2) * A(7)) / dtrm
        B(2) = (A(1) * A(5) - A(2) * A(4)) / dtrm
        B(3) = -(A(3) * A(8) - A(5) * A(6)) / dtrm
        B(4) = (A(0) * A(8) - A(2) * A(6)) / dtrm
        B(5) = -(A(0) * A(5) - A(2) * A(3)) / dtrm
        B(6) = (A(3) * A(7) - A(4) * A(6)) / dtrm
        B(7) = -(A(0) * A(7) - A(1) * A(6)) / dtrm
        B(8) = (A(0) * A(4) - A(1) * A(3)) / dtrm

        mtinv3 = dtrm

        Exit Function

catch_mtinv3:

        TxtMsg(m_modeller.localFormat(18516, dtrm))
        mtinv3 = dtrm

        Exit Function

    End Function

    Sub matcpy(ByVal a As Object, ByRef b As Object, ByVal ia As Integer, ByVal ib As Integer)

        ' Copy a to b by columns (in other words, by 1D entity)

        Dim i, j As Long

        ' ia and ib are upper indexes, not counts, so b must accept b(ia, ib).
        For i = 0 To ia
            For j = 0 To ib
                b(i, j) = CDbl(a(i, j))
            Next j
        Next i

    End Sub


    Sub mtetsp(ByVal a As Object, ByRef b As Object, ByVal ia As Integer, ByVal ib As Integer)

        ' Transpose a to b

        Dim i, j As Long

        ' b must accept b(ib, ia).
        For j = 0 To ib
            For i = 0 To ia
                b(j, i) = CDbl(a(i, j))
            Next i
        Next j
    End Sub

    Sub mtmabc(ByVal a As Object, ByVal b As Object, ByRef c As Object, ByVal ia As Integer, ByVal ib As Integer, ByVal ic As Integer, ByVal imode As Integer)

        ' Multiply a by b forming c. This, like mmmabc
        ' subroutine multiplies matricies A & B to form C,
        ' but it has more options. In particular, it permits
        ' building structural matricies one element at time.
        ' The flag IMODE controls the summation mode as follows:
        '      2 - Reset C to Zero before summation.
        '      1 - Do not set C = 0 before summation
        '          This controls the "+" symbol in C = A*B
        ' The third input variable, IC, if equal to 0 causes
        ' this subroutine to treat its inputs as vectors.

        Dim l, m, n As Long
        Dim x As Double
        Dim threadshield As Long

        ' Any other imode adds the product to what c already holds.
        If (imode = 2) Then

            x = 0

            If ic = 0 Then
                For l = 0 To ia
                    c(l) = x
                Next l
            Else

                For m = 0 To ic
                    For l = 0 To ia
                        c(l, m) = x
                    Next l
                Next m
            End If
        End If

        ' do a different loop depending on whether one is creating a matrix or a vector

        If (ic = 0) Then
            ' In vector mode a is read as a flat array stored by columns: for each n, entries
            ' a(n*(ia+1)) through a(n*(ia+1)+ia) are taken in order.
            m = 0
            For n = 0 To ib
                For l = 0 To ia
                    c(l) = c(l) + a(m) * b(n)
                    m = m + 1
                Next l
            Next n
        Else

            ' Handle the leftover one or two inner terms first so the rest of the sum runs three
            ' terms at a time. For ib = 4 (five terms), n = 0 and 1 are done here, and the loop
            ' below covers 2 to 4 at n = 4.
            threadshield = (ib + 1) Mod 3


            If (threadshield = 1) Then
                For m = 0 To ic
                    For l = 0 To ia
                        c(l, m) = c(l, m) + CDbl(a(l, 0)) * CDbl(b(0, m))
                    Next l
                Next m

                If (ib = 0) Then
                    Exit Sub
                End If
            ElseIf (threadshield = 2) Then
                For m = 0 To ic
                    For l = 0 To ia
                        c(l, m) = c(l, m) + (CDbl(a(l, 0)) * CDbl(b(0, m))) + (CDbl(a(l, 1)) * CDbl(b(1, m)))
                    Next l
                Next m
                If (ib = 1) Then
                    Exit Sub
                End If
            End If

            For m = 0 To ic
                For n = threadshield + 2 To ib Step 3
                    For l = 0 To ia
                        c(l, m) = c(l, m) + (CDbl(a(l, n - 2)) * CDbl(b(n - 2, m))) + (CDbl(a(l, n - 1)) * CDbl(b(n - 1, m))) + (CDbl(a(l, n - 0)) * CDbl(b(n - 0, m)))
                    Next l
                Next n
            Next m
        End If
    End Sub
End Class
