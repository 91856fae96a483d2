Option Strict Off
Option Explicit On

Imports LorvilorM14_7

Partial Public Class Utilities

	''' <summary>
	''' Results come back through the ByRef arguments; cAsx and cAsy are set only when the boundary
	''' division reports no error.
	''' </summary>
	Public Sub SectionPropertyCalculator(ByRef cArea As Double, ByRef cIxx As Double, ByRef cIyy As Double, ByRef cIxy As Double, ByRef cJ As Double, ByRef cAsx As Double, ByRef cAsy As Double, ByRef cxc As Double, ByRef cyc As Double, ByRef isError As Boolean)
		
		' IMPORTANT - Any model checks (e.g. shell element plane normal checks) during this utility must be turned off by SET CHECK OFF otherwise the COM server
		'  will end up waiting for user prompt input and could run for ever.
		
		' This macro will produce the section properties of a general combination of materials that 
		'   do not overlap.  Holes may be specified as a group with the Name "HOLES".
		
		' After creation of the material geometry and sub-division of the boundary to form shear nodes for
		'   the section the shear subdivisions and nodes are created which are used to store the shear values
		'   produced by the analysis.
		
		' Dimensioned Arrays And Variables
		
		Dim z, z1, z2, z3, z4, z5, z6, z7, z8 As Double
		Dim ID1, Qx As Object
		Dim numSec As Long
		Dim ABULK, Qy, elemnode, elemArea, elemCentroid, matVal2, elmat, matVal1, holeGroup As Object
		Dim gname As String
		Dim holeflag As Boolean
		Dim idst As Object
		Dim i, k, matNumSurf As Long
		Dim fid As Object
		Dim matNum As String
		Dim netIxx, netIxy, netIyy, netJ As Object
		Dim l As Long
		Dim line As String
		Dim numResSize, matvar As Long
		Dim temp As String
		Dim m, indx, numElementsSurf, groupsSur As Long
		Dim node As Object
		Dim numSurfaces As Long
		Dim phi, w2 As Double
		Dim itosplit As Object
		Dim nDivisions As Long
		Dim rdimofdiv, surf As Long
		Dim EBULK As Object
		Dim surface, netA, netAx, netAy As Object
		Dim elemJ As Double
		Dim nodeX As Object
		Dim xe, ftx, val, area, x1 As Double
		Dim windi, nodeY As Object
		Dim ye, fty, cBarX, cBarY, y1, ftz As Double
		
		nDivisions = 20
		indx = 2
		' indx = 2 gives each array one slot per axis, x then y.
		ReDim Qx(indx - 1), Qy(indx - 1), ABULK(indx - 1), EBULK(indx - 1)
		
		idst = Nothing
		holeflag = False
		groupsSur = db.countGroups()
		' The name test ignores case; if several groups match, the last one found becomes idst.
		For i = 0 To groupsSur - 1
			holeGroup = db.getGroup(i)
			gname = holeGroup.getName()
			If UCase(gname) = "HOLES" Then
				holeflag = True
				idst = db.getGroupByName(gname)
			End If
		Next 
		
		' ************************************************************************
		' *************************** Part 1 *************************************
		' ************************************************************************
		' This section of the Macro calculates the area, first and second moments of area
		'   and torsion constant of each surface and stores the area and centroid of every element.
		
		' The element values are used in part 2 section to produce the accurate
		'  Qx value for every shear node.
		
		numSurfaces = db.countSurfaces()
		
		' isError is read on entry: when True nothing is computed and every ByRef output keeps the
		' caller's value.
		If isError = False Then
			
			ReDim netA(numSurfaces - 1), netJ(numSurfaces - 1), netAx(numSurfaces - 1), netAy(numSurfaces - 1), netIyy(numSurfaces - 1), netIxx(numSurfaces - 1), netIxy(numSurfaces - 1), elmat(numSurfaces - 1), matVal1(numSurfaces - 1), matVal2(numSurfaces - 1)
			
			' The material table is printed to a file in the working directory, parsed per surface
			' and deleted after the loop.
			matNum = m_modeller.getCWD() & "Material.prn"
			m_modeller.processCommand("PRINT OPEN " & matNum)
			m_modeller.processCommand("PRINT MATERIAL ALL")
			m_modeller.processCommand("PRINT CLOSE")
			
			' The box starts at ±9999999, so a section lying wholly beyond that range keeps a
			' starting limit.
			Dim xmax As Double = -9999999
			Dim ymax As Double = -9999999
			Dim xmin As Double = 9999999
			Dim ymin As Double = 9999999
			
			numSec = 0
			For i = 0 To numSurfaces - 1
				
				surface = db.getSurface(i)
				surf = surface.getID()
				matvar = surface.getAttribute(0, "MATERIAL")
				' The material listing is reopened and scanned from its start for every surface.
				' If no block matches, matVal1(i) and matVal2(i) stay unassigned.
				fid = getTextFileForReading(matNum)
				
				Do While fid.AtEndOfStream <> True
					line = fid.readLine
					' Test if it is the right material number
					If InStr(line, "MATERIAL Number") > 0 Then
						matNumSurf = getitemB(line, 3, " ")
						If matNumSurf = matvar Then
							' Read in the current lines
							line = fid.readLine
							' Skips the line after the header, then takes the third
							' space-separated item of each of the next two lines.
							line = fid.readLine
							temp = getitemB(line, 3, " ")
							matVal1(i) = CDbl(temp)
							line = fid.readLine
							temp = getitemB(line, 3, " ")
							matVal2(i) = CDbl(temp)
							
							Exit Do
						End If
					End If
				Loop 
				fid.Close()
				
				' elmat is 1 for a solid surface and -1 for one in the hole group.
				elmat(i) = 1
				' Mark surface as a hole if holeflag is set to true
				If holeflag = True Then
					If surface.isParentGroup(idst) Then
						elmat(i) = -1
					End If
				End If
				' numSec counts only solid elements, and the fill below uses the same elmat test,
				' so k ends equal to numSec.
				If elmat(i) > 0 Then
					numElementsSurf = surface.countElements()
					numSec = numSec + numElementsSurf
				End If
			Next 
			
			DeleteFile(matNum)
			
			ReDim elemArea(numSec - 1), elemCentroid(indx - 1, numSec - 1)
			k = 0
			
			' Calculates the area and inertia of each fibre
			For i = 0 To numSurfaces - 1
				netAx(i) = 0.0
				netAy(i) = 0.0
				netA(i) = 0.0
				netJ(i) = 0.0
				netIyy(i) = 0.0
				netIxx(i) = 0.0
				netIxy(i) = 0.0
				surface = db.getSurface(i)
				surf = surface.getID()
				numElementsSurf = surface.countElements()
				
				TxtMsg(m_modeller.localFormat(18530, surf, matVal2(i), matVal1(i)))
				m_modeller.processCommand("SET MESSAGE SUPPRESS ALL")
				
				' loop through each element
				For l = 0 To numElementsSurf - 1
					'**************************************************************************
					' calculate values based on length and type of element
					x1 = 0
					y1 = 0
					w2 = 0
					'**************************************************************************
					elemnode = surface.getElement(l)
					numResSize = elemnode.countNodes()
					ReDim nodeX(numResSize - 1), nodeY(numResSize - 1)
					'** loop through each node in the element
					For m = 0 To numResSize - 1
						node = elemnode.getNode(m)
						' PHI comes from the POTENTIAL results, which must exist on every node
						' before this runs.
						phi = node.getResults("POTENTIAL", "PHI")
						node.getXYZ(ftx, fty, ftz)
						nodeX(m) = ftx
						nodeY(m) = fty
						x1 = x1 + nodeX(m)
						y1 = y1 + nodeY(m)
						w2 = w2 + phi
						' The box covers every surface, holes included, and sizes the shear
						' divisions.
						If ftx > xmax Then
							xmax = ftx
						End If
						If ftx < xmin Then
							xmin = ftx
						End If
						If fty > ymax Then
							ymax = fty
						End If
						If fty < ymin Then
							ymin = fty
						End If
					Next 
					xe = x1 / numResSize
					ye = y1 / numResSize
					
					' Calculates area
					If numResSize = 3 Then 
						'  z = 1 / 2 |x1(y2 - y3) + x2(y3 - y1) + x3(y1 - y2)|
						z = Math.Abs(nodeX(0) * (nodeY(1) - nodeY(2)) + nodeX(1) * (nodeY(2) - nodeY(0)) + nodeX(2) * (nodeY(0) - nodeY(1))) / 2
						' For nodes (0,0), (2,0), (0,1) z is |0 + 2 + 0| / 2 = 1; with PHI 3, 3
						' and 0, elemJ is 1 × 6 / 3 = 2.
						elemJ = z * w2 / numResSize
					ElseIf numResSize = 4 Then 
						'* elements have 2 triangles...
						'   z1 = 1 / 2 |x1(y2 - y3) + x2(y3 - y1) + x3(y1 - y2)|
						z1 = Math.Abs(nodeX(0) * (nodeY(1) - nodeY(2)) + nodeX(1) * (nodeY(2) - nodeY(0)) + nodeX(2) * (nodeY(0) - nodeY(1))) / 2
						'   z2 = 1 / 2 |x3(y4 - y1) + x4(y1 - y3) + x1(y3 - y4)|
						z2 = Math.Abs(nodeX(2) * (nodeY(3) - nodeY(0)) + nodeX(3) * (nodeY(0) - nodeY(2)) + nodeX(0) * (nodeY(2) - nodeY(3))) / 2
						' area = z1+z2
						z = z1 + z2
						' The quad is split along the diagonal from node 0 to node 2, which gives
						' its area only when the nodes run in order round a convex outline.
						elemJ = z * w2 / numResSize
					ElseIf numResSize = 6 Then 
						'* elements have 6 triangles formed with the element centroid (xe, ye)...
						z1 = Math.Abs(nodeX(0) * (nodeY(1) - ye) + nodeX(1) * (ye - nodeY(0)) + xe * (nodeY(0) - nodeY(1))) / 2
						z2 = Math.Abs(nodeX(1) * (nodeY(2) - ye) + nodeX(2) * (ye - nodeY(1)) + xe * (nodeY(1) - nodeY(2))) / 2
						z3 = Math.Abs(nodeX(2) * (nodeY(3) - ye) + nodeX(3) * (ye - nodeY(2)) + xe * (nodeY(2) - nodeY(3))) / 2
						z4 = Math.Abs(nodeX(3) * (nodeY(4) - ye) + nodeX(4) * (ye - nodeY(3)) + xe * (nodeY(3) - nodeY(4))) / 2
						z5 = Math.Abs(nodeX(4) * (nodeY(5) - ye) + nodeX(5) * (ye - nodeY(4)) + xe * (nodeY(4) - nodeY(5))) / 2
						z6 = Math.Abs(nodeX(5) * (nodeY(0) - ye) + nodeX(0) * (ye - nodeY(5)) + xe * (nodeY(5) - nodeY(0))) / 2
						'**area...
						z = z1 + z2 + z3 + z4 + z5 + z6
						' The fan from (xe, ye) covers the element once only when its nodes are
						' listed in order round the outline.
						elemJ = z * w2 / numResSize
					ElseIf numResSize = 8 Then 
						'* elements have 8 triangles formed with the element centroid (xe, ye)...
						z1 = Math.Abs(nodeX(0) * (nodeY(1) - ye) + nodeX(1) * (ye - nodeY(0)) + xe * (nodeY(0) - nodeY(1))) / 2
						z2 = Math.Abs(nodeX(1) * (nodeY(2) - ye) + nodeX(2) * (ye - nodeY(1)) + xe * (nodeY(1) - nodeY(2))) / 2
						z3 = Math.Abs(nodeX(2) * (nodeY(3) - ye) + nodeX(3) * (ye - nodeY(2)) + xe * (nodeY(2) - nodeY(3))) / 2
						z4 = Math.Abs(nodeX(3) * (nodeY(4) - ye) + nodeX(4) * (ye - nodeY(3)) + xe * (nodeY(3) - nodeY(4))) / 2
						z5 = Math.Abs(nodeX(4) * (nodeY(5) - ye) + nodeX(5) * (ye - nodeY(4)) + xe * (nodeY(4) - nodeY(5))) / 2
						z6 = Math.Abs(nodeX(5) * (nodeY(6) - ye) + nodeX(6) * (ye - nodeY(5)) + xe * (nodeY(5) - nodeY(6))) / 2
						z7 = Math.Abs(nodeX(6) * (nodeY(7) - ye) + nodeX(7) * (ye - nodeY(6)) + xe * (nodeY(6) - nodeY(7))) / 2
						z8 = Math.Abs(nodeX(7) * (nodeY(0) - ye) + nodeX(0) * (ye - nodeY(7)) + xe * (nodeY(7) - nodeY(0))) / 2
						' area...
						z = z1 + z2 + z3 + z4 + z5 + z6 + z7 + z8
						elemJ = z * w2 / numResSize
						
					End If
					' Only 3, 4, 6 and 8 node elements set z and elemJ above; any other node count
					' reuses the previous element's values. elemJ is taken before this division by
					' matVal2(i), so J is not scaled while area and moments are.
					z = z / matVal2(i)
					netA(i) = netA(i) + z
					netJ(i) = netJ(i) + elemJ
					netAx(i) = netAx(i) + xe * z
					netAy(i) = netAy(i) + ye * z
					' Each element is lumped at its node-average point, so its own inertia about
					' that point is left out.
					netIxx(i) = netIxx(i) + z * ye * ye
					netIyy(i) = netIyy(i) + z * xe * xe
					netIxy(i) = netIxy(i) + z * xe * ye
					If elmat(i) > 0 Then
						elemArea(k) = z
						elemCentroid(0, k) = xe
						elemCentroid(1, k) = ye
						k = k + 1
					End If
				Next 
				
				m_modeller.processCommand("SET MESSAGE SUPPRESS OFF")
				' A surface of zero net area divides by zero here.
				netAx(i) = netAx(i) / netA(i)
				netAy(i) = netAy(i) / netA(i)
				' J is twice the integral of PHI over the area: the element sums give the integral
				' and this doubles it.
				netJ(i) = netJ(i) * 2
				If elmat(i) > 0 Then
					TxtMsg(m_modeller.localFormat(18531, surf, EngFmt(netA(i)), EngFmt(netAx(i)), EngFmt(netAy(i)), EngFmt(netIxx(i)), EngFmt(netIyy(i)), EngFmt(netIxy(i)), EngFmt(netJ(i))))
				Else
					' Holes are reported without their second moments.
					TxtMsg(m_modeller.localFormat(18532, surf, EngFmt(netA(i)), EngFmt(netAx(i)), EngFmt(netAy(i)), EngFmt(netJ(i))))
				End If
				
			Next 
			
			cArea = 0
			cIyy = 0
			cIxx = 0
			cIxy = 0
			cJ = 0
			cxc = 0
			cyc = 0
			
			For i = 0 To numSurfaces - 1
				
				' Holes add nothing to area, inertia or centroid, yet their J is still summed into
				' cJ below.
				If elmat(i) > 0 Then
					cArea = cArea + netA(i)
					cIyy = cIyy + netIyy(i)
					cIxx = cIxx + netIxx(i)
					cIxy = cIxy + netIxy(i)
					cxc = cxc + netA(i) * netAx(i)
					cyc = cyc + netA(i) * netAy(i)
				End If
				cJ = cJ + netJ(i)
				
			Next 
			
			' Shifts the origin-based sums to the section centroid by the parallel axis rule. For
			' example, area 10 with centroid y 3 and origin Ixx 100 gives 100 - 10 × 3 × 3 = 10.
			' With no solid surface cArea is zero and is divided by here.
			cxc = cxc / cArea
			cyc = cyc / cArea
			cIxx = cIxx - cArea * cyc * cyc
			cIyy = cIyy - cArea * cxc * cxc
			cIxy = cIxy - cArea * cxc * cyc
			
			Qx(0) = cxc
			Qx(1) = cyc
			
			TxtMsg(m_modeller.localFormat(18533))
			'************************** End of Part 1 **********************************
			
			
			'************************** Part 2 *****************************************
			' Subdivide the boundary into shear nodes.
			
			m_modeller.processCommand("SET MERGE OFF")
			m_modeller.processCommand("SET MESSAGE SUPPRESS ALL")
			'*******************************************************************************
			' set a small intersection extension tolerance so that boundary lines
			' which do not quite reach an intersection are still treated as intersecting.
			'*******************************************************************************
			m_modeller.processCommand("SET TOLERANCE INTERSECT_EXTENSION 0.001")
			
			calcShearDivs(xmax, xmin, ymax, ymin, nDivisions)
			
			' Two slices per division; itosplit holds two more columns than windi and ID1.
			rdimofdiv = nDivisions * 2
			
			ReDim windi(indx - 1, rdimofdiv - 1), ID1(indx - 1, rdimofdiv - 1), itosplit(indx - 1, rdimofdiv + 1)
			Call DivCoords(xmax, xmin, ymax, ymin, cxc, cyc, nDivisions, rdimofdiv, val, area, cBarX, cBarY, Qy, ABULK, windi)
			
			Call SectionBD(numSurfaces, rdimofdiv, val, area, cBarX, cBarY, ID1, windi, elmat, matVal2)
			
			Call QxyComputation(indx, numSec, nDivisions, rdimofdiv, elemCentroid, elemArea, Qx, windi, itosplit)
			
			'*************************************************************************
			Call QxyDivideBD(indx, nDivisions, rdimofdiv, isError, ID1, itosplit)
			'*************************************************************************
			
			'************************** End of Part 2 ********************************
			' turn on the warnings again
			m_modeller.processCommand("SET TOLERANCE INTERSECT_EXTENSION 0.0")
			' Suppression and the intersect tolerance are reset only here, so an exception in
			' between leaves them set.
			m_modeller.processCommand("SET MESSAGE SUPPRESS OFF")
			
			'* Part 3 *************************************************************
			' Using the shear values produced by the analysis to find the effective
			'	shear areas of each material and the section
			If isError = True Then
				' isError here is set by QxyDivideBD; on error cAsx and cAsy are not assigned.
				TxtMsg(m_modeller.localFormat(18534))
			Else
				Call ShearAreas(indx, nDivisions, rdimofdiv, cIxx, cIyy, cAsx, cAsy, Qy, ABULK, itosplit, EBULK)
			End If
			'* End of Part 3 ******************************************************
			m_modeller.processCommand("SET MERGE EXACT")
		End If
		'************************************************************************
	End Sub


End Class
