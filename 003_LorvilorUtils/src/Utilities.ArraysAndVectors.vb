Option Strict Off
Option Explicit On

Partial Public Class Utilities
	Implements IDisposable

	Private Sub SwapElements(ByRef vntItems As Object, ByVal lngItem1 As Long, ByVal lngItem2 As Long)

		Dim vntCache As Object

		vntCache = vntItems(lngItem2)
		vntItems(lngItem2) = vntItems(lngItem1)
		vntItems(lngItem1) = vntCache

	End Sub

	''' <summary>
	''' Only neighbouring repeats are merged, since each item is compared with the last one kept, so
	''' the input should be sorted. Index comes back as the last kept index, not a count:
	''' {1,1,2,2,3} gives Index 2 with 1,2,3 in slots 0 to 2.
	''' </summary>
	Public Sub removeDuplicates(ByRef vntArr As Object, ByRef Index As Integer)

		Dim lngElement As Long
		Dim lngMax As Long

		'removes any duplicates from the array
		'pass the highest possible bound of the array
		'and expect the new array size back.

		'set the array index to the first element.
		If UBound(vntArr) = -1 Then
			Index = -1
		Else
			Index = 0
		End If
		'move thru' the array checking for duplicates
		'if we find one delete it. since the array is
		'not variant we can just move the next element
		'into the duplicate and eventually cut the array size.

		For lngElement = 1 To UBound(vntArr)
			'check if this is a duplicate of the current item
			If vntArr(lngElement) <> vntArr(Index) Then
				'not a duplicate so increase the counter
				Index = Index + 1
			End If
			'should we move something in
			If Index <> lngElement Then vntArr(Index) = vntArr(lngElement)
		Next

	End Sub

	Public Function arrayMaxDim(ByVal passedArray As Object) As Object

		Dim lngRet As Long
		Dim lngMax As Long
		Dim dimens As Long

		'this function returns the number of array
		'dimensions as we need to resype the swapVariant function
		'for the correct number of dimensions. i.e or single and
		'double dimensioned arrays. we can expect larger arrays
		'from the LORVILOR database so we probe up to 61 dimensions.

		dimens = -1

		On Error Resume Next

		' UBound raises an error for a dimension the array lacks, so the first failing dimension
		' minus one is the rank. A non-array fails at 1 and gives 0; an array with all 61
		' dimensions gives -1.
		For lngRet = 1 To 61
			'we want to exit when we produce an error.
			lngMax = UBound(passedArray, lngRet)
			'if this produces an error then we have reached our max dim.
			If Err.Number > 0 Then
				dimens = lngRet - 1
				Exit For
			End If
		Next

		On Error GoTo 0

		arrayMaxDim = dimens

	End Function

	Public Function ivlloc(ByVal key As Object, ByVal lenc As Integer, ByVal list As Object) As Long

		Dim lngi As Long
		Dim lngRet As Long

		'we will use this for small arrays and to store
		'grid array items where the search method is reversed
		'when finding dupicates, i.e, to just find 1 instance
		'searching from the other end is pointless. therefore
		'return -1 if the item is not found.

		lngRet = -1


		'by telling the array limit if it were larger we hope to
		'not explore anything more than is required.


		If lenc >= 0 Then

			' lenc is the last index searched, inclusive. The first match from index 0 wins.
			For lngi = 0 To lenc
				If list(lngi) = key Then
					lngRet = lngi
					Exit For
				End If
			Next

		End If

		ivlloc = lngRet

	End Function

	Public Function roundFEA(ByVal num As Object) As Object

		'round number to nearest integer

		Dim factor As Double

        ' Halves move away from zero before Int floors them, so 2.5 gives 3 and 2.4 gives 2.
        If num > 0.0 Then
            factor = num + 0.5
        Else
            factor = -Int(0.5 - num)
        End If

        roundFEA = Int(factor)

	End Function

	Public Function roundUp(ByVal num As Object) As Long

		Dim IPart As Long
		Dim DInteger As Double
		Dim DPart As Double

		'round up number to nearest integer

		IPart = Int(num)
		' Int floors, so this remainder is never negative. For -2.1, Int gives -3 and the
		' remainder is 0.9, so the result is -2.
		DInteger = num - IPart

		If DInteger > 0 Then roundUp = IPart + 1 Else roundUp = IPart

	End Function

	Public Function LineLength(ByVal line As Object) As Double

		Dim theta As Double
		Dim radius As Double
		Dim startPos As Object
		Dim endPos As Object
		Dim Vector As Object
		Dim i As Long
        Dim ub As Long
        Dim lineType As Long
        Dim id As Long
        Dim res As Double
        Dim sx, sy, sz, ex, ey, ez As Double

        lineType = line.getLineTypeCode

        Select Case lineType

            Case 1

                'StrLine
                Vector = line.getLOFs

                startPos = Vector(0)
                ' Only the first two points are used.
                endPos = Vector(1)

                sx = startPos.getX
                sy = startPos.getY
                sz = startPos.getZ

                ex = endPos.getX
                ey = endPos.getY
                ez = endPos.getZ

                res = Math.Sqrt((ex - sx) ^ 2 + (ey - sy) ^ 2 + (ez - sz) ^ 2)

            Case 2

                'ArcLine
                theta = line.getArcAngle
                radius = line.getArcRadius
                res = radius * d2r(theta)

            Case 3

                'PolyLine
                res = 0

                Vector = line.getLOFs
                ub = UBound(Vector) + 1
                id = line.getID

                ' This sums the gaps between neighbouring points. A single point gives 0.
                For i = 1 To ub - 1

                    startPos = Vector(i - 1)
                    endPos = Vector(i)

                    sx = startPos.getX
                    sy = startPos.getY
                    sz = startPos.getZ

                    ex = endPos.getX
                    ey = endPos.getY
                    ez = endPos.getZ

                    res = res + Math.Sqrt((ex - sx) ^ 2 + (ey - sy) ^ 2 + (ez - sz) ^ 2)

                Next i

            Case 4

                'Cubic spline has no length

                res = 0

            Case Else

                'There is probably a higher order bezier type curve

                res = 0

        End Select

        LineLength = res

    End Function

	Public Function VectorLength(ByVal a As Object) As Double

		VectorLength = Math.Sqrt(a(0) ^ 2 + a(1) ^ 2 + a(2) ^ 2)

	End Function

	Public Sub VectorScale(ByVal a As Object, ByRef b As Object, ByVal n As Integer, ByVal Factor As Double)

		Dim i As Long

		For i = 0 To n
			b(i) = a(i) * Factor
		Next

	End Sub

	Public Sub VectorAdd(ByVal a As Object, ByVal b As Object, ByRef c As Object, ByVal n As Integer)

		Dim i As Long

		For i = 0 To n
			c(i) = b(i) + a(i)
		Next

	End Sub

	Public Sub VectorSubtract(ByVal a As Object, ByVal b As Object, ByRef c As Object, ByVal n As Integer)

		Dim i As Long

		For i = 0 To n
			' The result is b minus a, the reverse of the argument order.
			c(i) = b(i) - a(i)
		Next

	End Sub

	Public Sub VectorUnit(ByVal a As Object, ByVal b As Object, ByRef c As Object)

		VectorSubtract(a, b, c, 2)
		' c is the unit direction from a towards b.
		VectorScale(c, c, 2, 1 / VectorLength(c))

	End Sub

	Public Sub vcprod(ByVal a As Object, ByVal b As Object, ByRef c As Object, ByVal ia As Integer)

		' Only last index 2, meaning 3D, is accepted. Otherwise c is left unchanged.
		If ia <> 2 Then

            TxtMsg(m_modeller.localFormat(18515))
            Exit Sub

        End If

        ' c must not be the same array as a or b, since later components read values already
        ' overwritten.
        c(0) = a(1) * b(2) - a(2) * b(1)
        c(1) = a(2) * b(0) - a(0) * b(2)
        c(2) = a(0) * b(1) - a(1) * b(0)

    End Sub

    Public Function dotprd(ByVal u As Object, ByVal v As Object, ByVal ia As Integer) As Object

        Dim dp As Object = 0

        Dim j As Long
        For j = 0 To ia
            dp = dp + u(j) * v(j)
        Next

        Return dp

    End Function

	Public Sub crsprd(ByVal v1 As Object, ByVal v2 As Object, ByRef v3 As Object)

		' Pass v1 and v2 as 3 dim reals
		' this routine returns v1 X v2 in v3


		v3(1) = v1(2) * v2(0) - v1(0) * v2(2)
		v3(2) = v1(0) * v2(1) - v1(1) * v2(0)
		' v3 must not be the same array as v1 or v2, for the same reason.
		v3(0) = v1(1) * v2(2) - v1(2) * v2(1)

	End Sub

End Class
