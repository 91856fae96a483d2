' Removes one section from a section file. getSections first reads every section into memory, then
' the whole file is rewritten under the same name without the chosen section, and the removed
' section's name is reported through TxtMsg.
Imports LorvilorM14_7

Partial Public Class Utilities

    ' ====================================================
    '  LORVILOR Modeller Section Operations
    ' ====================================================

    Public Sub deleteSection(fileName As String, num As Integer)
        Dim i, n As Long
        Dim f As Long
        Dim str As String
        Dim bCSV As Boolean
        Dim theStream As Object
        Dim secNames As Object
        Dim secVals As Object
        Dim parameter As String

        parameter = ""
        ReDim secNames(0)
        ReDim secVals(noSectionParameters, 0)

        ' and its a csv file too...
        bCSV = InStr(1, fileName, ".csv") = 0

        getSections(f, fileName, secNames, noSectionParameters, secVals)

        theStream = getTextFileForWriting(fileName)
        ' bCSV is true only when the file name does not contain ".csv", and in that case each
        ' written line is passed through Encode.
        If bCSV Then
            ' The header count is f-1 because one section is left out.
            theStream.writeLine(Encode(CStr(f - 1) & ",A,Ixx,Iyy,J,Asy,Asx,Ixy,Type,p1,p2,p3,p4,p5,p6"))
        Else
            theStream.writeLine(CStr(f - 1) & ",A,Ixx,Iyy,J,Asy,Asx,Ixy,Type,p1,p2,p3,p4,p5,p6")
        End If

        For i = 0 To f - 1
            ' num is 1-based. With f=3 and num=2, indices 0 and 2 are written, and the name at
            ' index 1 goes into parameter.
            If i <> num - 1 Then
                str = secNames(i)
                For n = 0 To noSectionParameters
                    str = str & "," & secVals(n, i)
                Next n
                If bCSV Then
                    theStream.writeLine(Encode(str))
                Else
                    theStream.writeLine(str)
                End If
            Else
                parameter = CStr(secNames(i))
            End If
        Next i

        TxtMsg(m_modeller.localFormat(18523, parameter, fileName))

        theStream.Close()
    End Sub


End Class
