' Evaluates finite-element shape functions (interpolation weights) at a local point (xi, eta) for
' point, line, triangle and quadrilateral elements, writing one weight per node into w1. kspltf
' branches first on ishape (4 quadrilateral, 3 triangle, 2 line, 1 point), then on the node count
' lnodz, and for quadratic cases on mode. Mode changes only the node order: mode 1 alternates
' corner and midside nodes around the boundary, and mode 2 lists all corners first, then midsides.
' Problems are reported as a localized message on textWindow plus an ierr code: -1 point outside
' the element, 1 bad mode, 2 unsupported node count, 3 unsupported shape.
Imports LorvilorM14_7
Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class Utilities

#Region " Other Utility Routines (Global Tools) "


    ''' <summary>
    ''' ierr is ByRef and reset to 0 on entry. w1 is passed ByVal, but its elements are written, so
    ''' the caller's array receives the weights and must have at least lnodz slots. On a failed
    ''' mode, node count or shape, w1 is not written in that branch.
    ''' </summary>
    Public Sub kspltf(ByVal ishape, ByVal lnodz, ByVal xi, ByVal eta, _
       ByVal mode, ByRef ierr, ByVal w1)
        ' These single-letter scratch terms are reused with a different meaning in each shape
        ' branch, so check the branch before reusing one.
        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim d As Double
        Dim e As Double
        Dim f As Double
        Dim g As Double
        Dim h As Double
        Dim i As Double
        Dim j As Double
        Dim k As Double
        Dim l As Double
        Dim m As Double
        Dim n As Double
        Dim o As Double
        Dim p As Double
        Dim q As Double
        Dim r As Double
        Dim s As Double
        Dim t As Double
        Dim u As Double
        Dim v As Double
        Dim w As Double
        'c Evaluate shape function
        'c ishape = 4
        'c =======================

        ierr = 0

        If (ishape = 4) Then

            ' A coordinate of exactly 1 lies on the element edge and passes. Failing this check
            ' only warns: the weights are still computed, and ierr = -1 can later be overwritten
            ' by 1 or 2.
            If (Abs(xi) > 1.0 Or Abs(eta) > 1.0) Then

                textWindow.writeLine(m_modeller.localFormat(18540))
                ierr = -1
            End If

            'c2345====================================================================

            If (lnodz = 4) Then


                'c-----------------------------------------------------------------------
                'c N1=1/4(1-xi)(1-eta)
                'c N2=1/4(1+xi)(1-eta)
                'c N3=1/4(1+xi)(1+eta)
                'c N4=1/4(1-xi)(1+eta)
                'c-----------------------------------------------------------------------

                w = xi * 0.5
                ' The 0.5 factors fold the 1/4: t*h = (1-xi)(1-eta)/4. For example, at xi=1,
                ' eta=-1 we get u=1, t=0, i=0, h=1, so w1(1)=1 and the others are 0. At xi=eta=0
                ' each weight is 0.25.
                g = eta * 0.5
                u = 0.5 + w
                t = 0.5 - w
                i = 0.5 + g
                h = 0.5 - g
                w1(0) = t * h
                w1(1) = u * h
                w1(2) = u * i
                w1(3) = t * i

            ElseIf (lnodz = 6) Then

                ' The 6-node quadrilateral is quadratic in xi and linear in eta, with three nodes
                ' on each of the edges eta=-1 and eta=+1. Here n is half of (1-xi²).
                u = 1.0 + xi
                t = 1.0 - xi
                i = 1.0 + eta
                h = 1.0 - eta
                r = xi + eta
                q = xi - eta
                n = 0.5 * (1.0 - xi * xi)
                e = 0.5 * (1.0 - eta * eta)

                If (mode = 1) Then

                    '          c-----------------------------------------------------------------------
                    '          c N1=1/4(xi)(xi-1)(1-eta)
                    '          c N2=1/2(1-xi*xi)(1-eta)
                    '          c N3=1/4(xi)(1+xi)(1-eta)
                    '          c N4=1/4(xi)(1+xi)(1+eta)
                    '          c N5=1/2(1-xi*xi)(1+eta)
                    '          c N6=1/4(xi)(xi-1)(1+eta)
                    '          c-----------------------------------------------------------------------

                    w1(0) = 0.25 * xi * (xi - 1.0) * (1.0 - eta)
                    ' Mode 1 runs along the bottom edge from left to right, then along the top
                    ' edge from right to left. At xi=0, eta=-1 this gives w1(1)=0.5*1*2=1, and the
                    ' rest are 0.
                    w1(1) = 0.5 * (1.0 - xi ^ 2) * (1.0 - eta)
                    w1(2) = 0.25 * xi * (xi + 1.0) * (1.0 - eta)
                    w1(3) = 0.25 * xi * (xi + 1.0) * (1.0 + eta)
                    w1(4) = 0.5 * (1.0 - xi ^ 2) * (1.0 + eta)
                    w1(5) = 0.25 * xi * (xi - 1.0) * (1.0 + eta)


                ElseIf (mode = 2) Then

                    '          c-----------------------------------------------------------------------
                    '          c N1=1/4(1-xi)(1-eta)-1/2(N5)
                    '          c N2=1/4(1+xi)(1-eta)-1/2(N5)
                    '          c N3=1/4(1+xi)(1+eta)-1/2(N6)
                    '          c N4=1/4(1-xi)(1+eta)-1/2(N6)
                    '          c N5=1/2(1-xi*xi)(1-eta)
                    '          c N6=1/2(1-xi*xi)(1+eta)
                    '          c-----------------------------------------------------------------------

                    a = 0.5 * h * n
                    ' a and b are exactly half of the midside weights n*h and n*i, so each corner
                    ' loses half of its neighbouring midside. At xi=0, eta=-1: n=0.5, h=2, a=0.5,
                    ' w1(0)=0.25*1*2-0.5=0, and w1(4)=1.
                    b = 0.5 * i * n

                    w1(0) = 0.25 * t * h - a
                    w1(1) = 0.25 * u * h - a
                    w1(2) = 0.25 * u * i - b
                    w1(3) = 0.25 * t * i - b
                    w1(4) = n * h
                    w1(5) = n * i

                Else
                    ' A mode other than 1 or 2 leaves w1 untouched and sets ierr to 1.
                    textWindow.writeLine(m_modeller.localFormat(18542))
                    ierr = 1
                End If
            ElseIf (lnodz = 8) Then

                u = 1.0 + xi
                t = 1.0 - xi
                i = 1.0 + eta
                h = 1.0 - eta
                r = xi + eta
                q = xi - eta
                n = 0.5 * (1.0 - xi * xi)
                e = 0.5 * (1.0 - eta * eta)

                ' These are the serendipity corner factors 0.25*(±xi±eta-1). At corner (-1,-1):
                ' r=-2, a=0.25, t=h=2, so w1(0)=1. At the centre each corner weight is -0.25 and
                ' each midside weight is 0.5, which sums to 1.
                a = 0.25 * (-r - 1.0)
                b = 0.25 * (q - 1.0)
                c = 0.25 * (r - 1.0)
                d = 0.25 * (-q - 1.0)

                If (mode = 1) Then

                    '          c-----------------------------------------------------------------------
                    ' N1=1/4(1-xi)(1-eta)(-xi-eta-1)
                    ' N2=1/2(1-xi*xi)(1-eta)
                    ' N3=1/4(1+xi)(1-eta)(xi-eta-1)
                    ' N4=1/2(1+xi)(1-eta*eta)
                    ' N5=1/4(1+xi)(1+eta)(xi+eta-1)
                    ' N6=1/2(1-xi*xi)(1+eta)
                    ' N7=1/4(1-xi)(1+eta)(-xi+eta-1)
                    ' N8=1/2(1-xi)(1-eta*eta)


                    w1(0) = t * h * a
                    ' Mode 1 goes counterclockwise from (-1,-1) and alternates corner and midside:
                    ' bottom, right, top, then left edge.
                    w1(1) = n * h
                    w1(2) = u * h * b
                    w1(3) = e * u
                    w1(4) = u * i * c
                    w1(5) = n * i
                    w1(6) = t * i * d
                    w1(7) = e * t

                ElseIf (mode = 2) Then

                    '          c-----------------------------------------------------------------------
                    ' N1=1/4(1-xi)(1-eta)(-xi-eta-1)
                    ' N2=1/4(1+xi)(1-eta)(xi-eta-1)
                    ' N3=1/4(1+xi)(1+eta)(xi+eta-1)
                    ' N4=1/4(1-xi)(1+eta)(-xi+eta-1)
                    ' N5=1/2(1-xi*xi)(1-eta)
                    ' N6=1/2(1+xi)(1-eta*eta)
                    ' N7=1/2(1-xi*xi)(1+eta)
                    ' N8=1/2(1-xi)(1-eta*eta)

                    w1(0) = t * h * a
                    ' Mode 2 uses the same functions as mode 1, but the corners occupy indices 0–3
                    ' and the midsides 4–7.
                    w1(1) = u * h * b
                    w1(2) = u * i * c
                    w1(3) = t * i * d
                    w1(4) = n * h
                    w1(5) = e * u
                    w1(6) = n * i
                    w1(7) = e * t
                Else
                    textWindow.writeLine(m_modeller.localFormat(18542))
                    ierr = 1
                End If

            ElseIf (lnodz = 9) Then

                ' The 9-node Lagrangian element ignores mode entirely. In the formulas below, p =
                ' xi*eta/4 scales the corner weights.
                u = 1.0 + xi
                t = 1.0 - xi
                o = 0.5 + xi
                v = -0.5 + xi
                i = 1.0 + eta
                h = 1.0 - eta
                f = 0.5 + eta
                j = -0.5 + eta
                n = 1.0 - xi * xi
                e = 1.0 - eta * eta
                p = 0.25 * xi * eta

                '       c Screwy number placing (makes for easier stripping algorthyms
                '       c (its so unreadable without this correction)

                w1(0) = p * t * h
                ' Even indices hold the corners and odd indices the midsides, so the boundary is
                ' walked in order with the centre at index 8. The signs come from the xi and eta
                ' factors: at (1,-1), w1(2) = -(-0.25)*2*2 = 1.
                w1(2) = -p * u * h
                w1(4) = p * u * i
                w1(6) = -p * t * i

                w1(1) = -0.5 * eta * n * h
                w1(3) = +0.5 * xi * u * e
                w1(5) = +0.5 * eta * n * i
                w1(7) = -0.5 * xi * t * e

                ' The centre bubble (1-xi²)(1-eta²) equals 1 at (0,0) and vanishes on every edge.
                w1(8) = n * e
            Else
                ' Quadrilateral node counts other than 4, 6, 8 or 9 give ierr 2.
                textWindow.writeLine(m_modeller.localFormat(18543))
                ierr = 2
            End If

            'c2345====================================================================


        ElseIf (ishape = 3) Then

            'c        2345====================================================================
            '         c Evaluate shape function
            '         c ishape = 3
            '         c =======================

            'c  Natural Triangular Coordinates  ( K,L,M )
            'c  -----------------------------------------
            'c  K = xi     L = eta     M = 1-xi-eta

            k = xi
            ' In area coordinates the three weights K, L and M sum to 1. For example, xi=0.2,
            ' eta=0.3 gives m=0.5. A zero coordinate means the point lies on an edge and is
            ' accepted.
            l = eta
            m = 1.0 - xi - eta

            If (k < 0 Or l < 0 Or m < 0) Then
                textWindow.writeLine(m_modeller.localFormat(18540))
                ierr = -1
            End If

            'c2345====================================================================

            If (lnodz = 3) Then

                'c-----------------------------------------------------------------------
                'c N1=K
                'c N2=L
                'c N3=M
                '.c        ( Linear Triangle )
                'c-----------------------------------------------------------------------

                w1(0) = k
                w1(1) = l
                w1(2) = m


            ElseIf (lnodz = 6) Then

                'c-----------------------------------------------------------------------
                'c N1=K(2K-1)
                'c N2=4KL
                'c N3=L(2L-1)
                'c N4=4LM
                'c N5=M(2M-1)
                'c N6=4MK
                '.c        ( Quadratic Triangle )
                'c-----------------------------------------------------------------------

                If (mode = 1) Then


                    ' Mode 1 alternates corner and midside weights. At the midpoint of the K–L
                    ' edge (k=l=0.5, m=0), w1(1)=1 and both corner weights are 0.
                    w1(0) = (2.0 * k - 1) * k
                    w1(1) = 4.0 * k * l
                    w1(2) = (2.0 * l - 1) * l
                    w1(3) = 4.0 * l * m
                    w1(4) = (2.0 * m - 1) * m
                    w1(5) = 4.0 * m * k

                ElseIf (mode = 2) Then

                    ' Mode 2 is the same as mode 1, but with the three corner weights first and
                    ' the three midside weights after them.
                    w1(0) = (2.0 * k - 1) * k
                    w1(1) = (2.0 * l - 1) * l
                    w1(2) = (2.0 * m - 1) * m
                    w1(3) = 4.0 * k * l
                    w1(4) = 4.0 * l * m
                    w1(5) = 4.0 * m * k

                Else
                    textWindow.writeLine(m_modeller.localFormat(18542))
                    ierr = 1
                End If

            Else
                ' Triangles support only 3 or 6 nodes; any other count sets ierr to 2.
                textWindow.writeLine(m_modeller.localFormat(18543))
                ierr = 2
            End If

        ElseIf (ishape = 2) Then

            'c        2345====================================================================
            '         c Evaluate shape function
            '         c ishape = 2
            '         c =======================

            '          c----------------------------------------------------------------------
            '          c N1=0.5(1-xi)
            '          c N2=0.5(1+xi)
            '          c ( Linear line )
            '          c----------------------------------------------------------------------
            If (lnodz = 2) Then

                ' Line elements do no range check, so an xi outside [-1,1] extrapolates linearly.
                w1(0) = 0.5 * (1.0 - xi)
                w1(1) = 0.5 * (1.0 + xi)
                '          c----------------------------------------------------------------------
                '          c N1=0.5(xi*xi-xi)
                '          c N2=(1-xi*xi)
                '          c N3=0.5(xi*xi+xi)
                '          c ( Quadratic curve )
            ElseIf (lnodz = 3) Then

                ' As an example, xi=0.5 gives s=0.25, w1(0)=-0.125, w1(1)=0.75 and w1(2)=0.375,
                ' which sum to 1.
                s = xi * xi

                w1(0) = -0.5 * (xi - s)
                w1(1) = 1.0 - s
                w1(2) = 0.5 * (xi + s)
                '          c----------------------------------------------------------------------

            Else
                ' Line elements support only 2 or 3 nodes.
                textWindow.writeLine(m_modeller.localFormat(18543))
                ierr = 2

            End If


        ElseIf (ishape = 1) Then

            'c        2345====================================================================
            '         c Evaluate shape function
            '         c ishape = 1
            '         c =======================

            '          c----------------------------------------------------------------------
            '          c N1= 1
            '          c ( Point )
            '          c----------------------------------------------------------------------
            w1(0) = 1.0

        Else
            ' An ishape outside 1–4 writes no weights and returns ierr 3.
            textWindow.writeLine(m_modeller.localFormat(18545))
            ierr = 3
        End If

    End Sub

#End Region

End Class
