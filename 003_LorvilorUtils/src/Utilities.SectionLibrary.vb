' Reads and writes a section library kept as a text file whose first line starts with the section
' count and whose following lines each start with a section title and carry its parameter values.
' Every routine opens the file, reads line by line and closes it, passing each line through Decode
' (or each written line through Encode) when the file name does not contain ".csv". The readers
' return counts, titles or one row of values. writeSection rewrites the whole file after adding or
' replacing one section.
Option Strict Off
Option Explicit On
Imports LorvilorM14_7

Partial Public Class Utilities

	Public Sub getSections2(ByRef nSect As Integer, ByVal fileName As String, ByRef headers As Object, ByRef title As Object, ByVal noSectionParameters As Integer, ByRef outParams As Object)
		Dim l As Long

		Dim i As Integer
		Dim j As Long

		Dim CSV As Boolean
		Dim fHandle As Object
		Dim A As String

		nSect = 0
		' CSV is True when ".csv" is absent from the name, and only then do lines go through
		' Decode.
		CSV = InStr(1, fileName, ".csv") = 0
		If FileExists(fileName) = True Then
			fHandle = getTextFileForReading(fileName)
			If CSV = True Then
				A = Decode(fHandle.readLine())
			Else
				A = fHandle.readLine
			End If

			j = 1
			' The first field of the first line is the section count. The same j is passed on so
			' the header items follow it.
			nSect = getItem(A, j)

			For l = 1 To noSectionParameters
				headers(l - 1) = getItem(A, j)
			Next l

			If nSect > 0 Then
				ReDim title(nSect - 1)
				ReDim outParams(noSectionParameters, nSect - 1)
				For i = 0 To nSect - 1
					' j is set back to 1 for each row, so every row's getItem calls start from its
					' first field.
					j = 1
					If CSV = True Then
						A = Decode(fHandle.readLine())
					Else
						A = fHandle.readLine
					End If
					title(i) = getItem(A, j)
					For l = 0 To noSectionParameters
						outParams(l, i) = getItem(A, j)
					Next l
				Next i
			End If

			fHandle.Close()
		End If
	End Sub

	''' <summary>
	''' num is a zero-based section index. The loop reads num + 1 lines after the count line, so num
	''' = 0 stops on the first section row.
	''' </summary>
	Public Sub getSectionProperties(ByVal num As Integer, ByVal fileName As String, ByVal noSectionParameters As Integer, ByRef outParams As Object)
		Dim c As String
		Dim i As Long
		Dim j As Long
		Dim fHandle As Object
		Dim l As Long
		Dim CSV As Boolean
		Dim A As String

		l = 0
		CSV = InStr(1, fileName, ".csv") = 0
		If FileExists(fileName) = True Then
			fHandle = getTextFileForReading(fileName)
			If CSV = True Then
				A = Decode(fHandle.readLine())
			Else
				A = fHandle.readLine
			End If
			l = getItem(A, 1)
			If l > 0 Then
				For i = 0 To num
					If CSV = True Then
						A = Decode(fHandle.readLine())
					Else
						A = fHandle.readLine
					End If
				Next i
				j = 1
				' The first field is the title, which is read into c and not returned.
				c = getItem(A, j)
				For i = 0 To noSectionParameters
					outParams(i) = getItem(A, j)
				Next i
			End If
			fHandle.Close()
		End If
	End Sub

	''' <summary>
	''' num is one-based. The loop reads num rows and keeps the last title read, so num = 2 returns
	''' the second section's name and num = 0 returns "".
	''' </summary>
	Public Function getSectionName(ByVal fileName As String, ByVal num As Integer) As String

		Dim j As Long

		Dim fHandle As Object
		Dim l As Long
		Dim CSV As Boolean
		Dim A As String

		l = 0
		getSectionName = ""
		CSV = InStr(1, fileName, ".csv") = 0
		If FileExists(fileName) = True Then
			fHandle = getTextFileForReading(fileName)
			If CSV = True Then
				A = Decode(fHandle.readLine())
			Else
				A = fHandle.readLine
			End If
			l = getItem(A, 1)
			For j = 0 To num - 1
				If CSV = True Then
					A = Decode(fHandle.readLine())
				Else
					A = fHandle.readLine
				End If
				getSectionName = getItem(A, 1)
			Next j

			fHandle.Close()
		Else
			TxtMsg(m_modeller.localFormat(18521, fileName))
		End If
	End Function

	Public Sub getSectionNames(ByVal fileName As String, ByRef nSect As Integer, ByRef title As Object)

		Dim i As Integer
		Dim j As Long

		Dim fHandle As Object
		Dim CSV As Boolean

		Dim A As String
		nSect = 0
		CSV = InStr(1, fileName, ".csv") = 0
		If FileExists(fileName) = True Then
			fHandle = getTextFileForReading(fileName)
			If CSV = True Then
				A = Decode(fHandle.readLine())
			Else
				A = fHandle.readLine
			End If

			nSect = getItem(A, 1)
			' No check on nSect happens before this ReDim, unlike in getSections2.
			ReDim title(nSect - 1)
			For i = 0 To nSect - 1
				j = 1
				If CSV = True Then
					A = Decode(fHandle.readLine())
				Else
					A = fHandle.readLine
				End If
				title(i) = getItem(A, j)
			Next i

			fHandle.Close()
		Else
			TxtMsg(m_modeller.localFormat(18521, fileName))
		End If
	End Sub

	''' <summary>
	''' Reads only the count on the first line and returns 0 when the file is missing.
	''' </summary>
	Public Function countSections(ByVal fileName As String) As Long
		Dim fHandle As Object
		Dim l As Long
		Dim CSV As Boolean
		Dim A As String
		l = 0
		CSV = InStr(1, fileName, ".csv") = 0
		If FileExists(fileName) = True Then
			fHandle = getTextFileForReading(fileName)
			If CSV = True Then
				A = Decode(fHandle.readLine())
			Else
				A = fHandle.readLine
			End If
			l = getItem(A, 1)
			fHandle.Close()

		Else
			TxtMsg(m_modeller.localFormat(18521, fileName))
		End If
		countSections = l
	End Function

	Public Function ExistSection(ByVal fileName As String, ByVal SectionName As String) As Boolean

		Dim Name As String

		Dim num As Long
		Dim i As Long
		Dim fHandle As Object
		Dim l As Long
		Dim CSV As Boolean
		Dim A As String

		ExistSection = False

		CSV = InStr(1, fileName, ".csv") = 0
		If FileExists(fileName) = True Then
			fHandle = getTextFileForReading(fileName)
			If CSV = True Then
				A = Decode(fHandle.readLine())
			Else
				A = fHandle.readLine
			End If
			l = getItem(A, 1)

			If l > 0 Then
				For i = 0 To l - 1
					If CSV = True Then
						A = Decode(fHandle.readLine())
					Else
						A = fHandle.readLine
					End If
					num = 1
					Name = getItem(A, num)
					' Titles are compared without regard to case, and the search stops at the
					' first match.
					If UCase(SectionName) = UCase(Name) Then
						ExistSection = True
						Exit For
					End If
				Next
			End If
			fHandle.Close()
		Else
			TxtMsg(m_modeller.localFormat(18521, fileName))
		End If
	End Function

	Public Sub writeSection(ByVal fileName As String, ByVal atitle As Object, ByVal noParams As Integer, ByVal Parameters As Object)
		Dim l As Boolean
		Dim CSV As Boolean
		Dim i As Long
		Dim k As Long
		Dim paramValues As Object
		Dim c As Long
		Dim j As Long
		Dim fHandle As Object
		Dim A As String
		Dim paramIndex As Object
		ReDim paramIndex(0)
		ReDim paramValues(noSectionParameters, 0)

		' After this call the code treats j as the section count and paramIndex as the list of
		' titles.
		getSections(j, fileName, paramIndex, noSectionParameters, paramValues)
		c = j
		l = True
		If j > 0 Then
			For i = 0 To j - 1
				' Example: with 3 sections and atitle equal to the second title, c becomes 1 and
				' row 1 is overwritten. With no match, c stays 3 and the arrays grow to hold a
				' fourth row.
				If paramIndex(i) = atitle Then
					c = i
					l = False
					Exit For
				End If
			Next
			If l = True Then
				ReDim Preserve paramIndex(j)
				ReDim Preserve paramValues(noSectionParameters, j)
				j = j + 1
			Else
				' l is set back to True so the matched row is also written out.
				l = True
			End If
		Else
			' An empty or missing library gives c = 0 and writes a single row.
			j = 1
		End If

		If l = True Then
			paramIndex(c) = atitle
			For k = 0 To noSectionParameters
				' Parameters beyond index noParams are written as 0.
				If k > noParams Then
					paramValues(k, c) = 0
				Else
					paramValues(k, c) = Parameters(k)
				End If
			Next

			' The whole file is rewritten from the arrays, with the count line first and then
			' every row in its existing order.
			fHandle = getTextFileForWriting(fileName)
			CSV = InStr(1, fileName, ".csv") = 0
			If CSV = True Then
				fHandle.writeLine(Encode(CStr(j) & ",A,Ixx,Iyy,J,Asy,Asx,Ixy,Type,p1,p2,p3,p4,p5,p6"))
			Else
				fHandle.writeLine(CStr(j) & ",A,Ixx,Iyy,J,Asy,Asx,Ixy,Type,p1,p2,p3,p4,p5,p6")
			End If

			For i = 0 To j - 1
				' Titles are wrapped in double quotes, and each value goes through EvaluateToUKEN
				' before it is joined.
				A = Chr(34) & paramIndex(i) & Chr(34)
				For k = 0 To noSectionParameters
					A = A & "," & EvaluateToUKEN(CStr(paramValues(k, i)))
				Next
				If CSV = True Then
					fHandle.writeLine(Encode(A))
				Else
					fHandle.writeLine(A)
				End If
			Next

			TxtMsg(m_modeller.localFormat(18522, atitle, fileName))
			fHandle.Close()
		End If
	End Sub
End Class
