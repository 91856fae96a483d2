' Wraps file and folder work, text-file access, a length-prefixed text format for string arrays,
' and two in-place sorts. Some helpers go through Microsoft.VisualBasic FileIO.FileSystem, while
' others delegate to the shared filesys object held by the class. WriteArray writes through
' newTextFile, and ReadArray reads the same layout back through FileExists and
' getTextFileForReading. NewFolder, DeleteFolder and CopyFile return True when an exception was
' caught and False on success. BubbleSort and QuickSort reorder the caller's array in place.
Imports System

Partial Public Class Utilities

#Region "FILE UTILS"

    Public Function GetTempPath() As String

        Const lngbuffer = 0
        Dim lngX As Long
        Dim strTempPath As String
        Dim strPath As String

        strPath = ""
        ' The first call passes a zero-length buffer, and its return value sizes the second call's
        ' buffer.
        lngX = GetTempPathA(lngbuffer, strPath)
        strTempPath = Space(lngX)
        GetTempPathA(lngX, strTempPath)
        ' Keeps lngX - 1 characters, so a returned size of 10 leaves 9 characters of path.
        strTempPath = Left(strTempPath, lngX - 1)

        ' Makes sure the result ends in a backslash, so "C:\Temp" becomes "C:\Temp\"; an empty
        ' path gives "\".
        If Len(strTempPath) > 0 Then
            If Right(strTempPath, 1) <> "\" Then
                GetTempPath = strTempPath & "\"
            Else
                GetTempPath = strTempPath
            End If
        Else
            GetTempPath = "\"
        End If

    End Function

    Public Function validFileName(ByVal fileName As String) As Boolean

        Dim valid As Boolean

        valid = True

        'If fileName has null value, not valid
        If fileName Is Nothing Then

            valid = False

            'If fileName has no value, not valid
        ElseIf fileName = "" Then

            valid = False

        Else

            'check invalid characters are not used in filename
            If InStr(fileName, "*") > 0 Then valid = False
            If InStr(fileName, "?") > 0 Then valid = False
            If InStr(fileName, "%") > 0 Then valid = False
            If InStr(fileName, "/") > 0 Then valid = False
            If InStr(fileName, "\") > 0 Then valid = False
            ' Because a dot is rejected, "report.txt" returns False, so callers must pass a name
            ' without its extension.
            If InStr(fileName, ".") > 0 Then valid = False
            If InStr(fileName, ",") > 0 Then valid = False
            If InStr(fileName, """") > 0 Then valid = False
            If InStr(fileName, "<") > 0 Then valid = False
            If InStr(fileName, ">") > 0 Then valid = False
            If InStr(fileName, ":") > 0 Then valid = False
            If InStr(fileName, ";") > 0 Then valid = False
            If InStr(fileName, "|") > 0 Then valid = False

        End If


        validFileName = valid

    End Function

    Public Function FolderStatus(ByVal folder As String) As Boolean

        ' DirectoryExists reports False rather than throwing for a missing or malformed path.
        Return FileIO.FileSystem.DirectoryExists(folder)

    End Function

    Public Function NewFolder(ByVal folder As String) As Boolean
        Try
            FileIO.FileSystem.CreateDirectory(folder)
        Catch ex As Exception
            ' True here means the create failed, so callers test for True to detect an error.
            Return True
        End Try
        Return False
    End Function

    Public Function DeleteFolder(ByVal folder) As Boolean
        Try
            ' DeleteAllContents removes the folder's files and subfolders as well; any failure is
            ' reported as True.
            FileIO.FileSystem.DeleteDirectory(folder, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
            Return True
        End Try
        Return False
    End Function

    Public Function SystemTempFolder() As String

        Return filesys.GetSpecialFolder(2) & "\"

    End Function

    Public Function GetFolder(ByVal folderPath As String)

        GetFolder = filesys.GetFolder(folderPath)

    End Function

    Public Function FileDateCreated(ByVal filePath As String)
        Dim fileref

        fileref = filesys.GetFile(filePath)
        FileDateCreated = fileref.DateCreated

    End Function

    Public Function FileDateModified(ByVal filePath As String)
        Dim fileref

        fileref = filesys.GetFile(filePath)
        FileDateModified = fileref.DateLastModified

    End Function

    Public Function ShowFileAccessInfo(ByVal filePath As String) As String

        Dim Message As String

        ' Gives "Created: <date>;Last Modified: <date>" with no space after the semicolon, and
        ' each date triggers its own filesys.GetFile call.
        Message = "Created: " & FileDateCreated(filePath) & ";"
        Message = Message & "Last Modified: " & FileDateModified(filePath)

        ShowFileAccessInfo = Message

    End Function

    Public Function FileExtension(ByVal filePath As String) As String

        FileExtension = filesys.GetExtensionName(filePath)

    End Function

    Public Function FileNameOnly(ByVal filePath) As Object

        FileNameOnly = filesys.getFilename(filePath)

    End Function

    Public Function CopyFile(ByVal Source As String, ByVal Destination As String, Optional ByVal Overwrite As Boolean = False)

        Try
            FileIO.FileSystem.CopyFile(Source, Destination, Overwrite)
        Catch ex As Exception
            ' As with the folder helpers, True signals that the copy threw; an existing
            ' destination makes the copy throw unless Overwrite is True.
            Return True
        End Try
        Return False
    End Function

    Public Function newTextFile(ByVal filePath As String, ByVal overwriteExisting As Boolean)

        newTextFile = filesys.CreateTextFile(filePath, overwriteExisting)

    End Function

    Public Function getTextFileForReading(ByVal filePath As String)

        getTextFileForReading = filesys.OpenTextFile(filePath, 1)

    End Function

    Public Function getTextFileForWriting(ByVal filePath)

        Dim overwriteExisting As Boolean

        overwriteExisting = True

        getTextFileForWriting = filesys.CreateTextFile(filePath, overwriteExisting)

    End Function

    Public Function getTextFileForAppending(ByVal filePath)

        Dim createIfMissing As Boolean

        createIfMissing = True

        getTextFileForAppending = filesys.OpenTextFile(filePath, 8, createIfMissing)

    End Function

    Public Function IsfileUse(ByVal filePath As String) As Boolean
        ' Any error while opening counts as in use, so a missing or unreachable file also returns
        ' True.
        On Error Resume Next
        Dim fileVar
        fileVar = filesys.OpenTextFile(filePath, 8)
        If Err.Number = 0 Then
            ' Closes the handle only when the open succeeded, so the check leaves the file closed.
            fileVar.Close()
            IsfileUse = False
        Else
            IsfileUse = True
        End If
        On Error GoTo 0
    End Function

    Public Function FileExists(ByVal filePath As String) As Boolean
        'This checks if a file exists
        If filesys.FileExists(filePath) Then
            FileExists = True
        Else
            FileExists = False
        End If

    End Function

    Public Sub DeleteFile(ByVal filePath As String)

        Dim force As Boolean

        force = True
        ' A missing file is skipped silently rather than raising.
        If filesys.FileExists(filePath) Then
            filesys.DeleteFile(filePath, force)
        End If


    End Sub

    ''' <summary>
    ''' On entry noParameters is the highest index the caller's Parameters can hold; on exit it
    ''' holds the stored count, or -1 when the file is absent.
    ''' </summary>
    Public Sub ReadArray(ByVal fileName As String, ByRef noParameters As Object, ByRef Parameters As Object)

        Dim fileRef
        Dim ndata As Long
        Dim lineEnd As String
        Dim [char] As String
        Dim sameInArray As Long
        Dim maxParameters As Long
        Dim i As Long

        If FileExists(fileName) Then

            fileRef = getTextFileForReading(fileName)
            Try

            maxParameters = noParameters

            ndata = 0
            [char] = ""
            ' Builds the length from decimal digits up to the comma, so "12," gives 1 and then 12;
            ' a non-digit makes Int throw, and the Finally still closes the file.
            Do
                [char] = fileRef.Read(1)
                If [char] = "," Then Exit Do
                ndata = ndata * 10 + Int([char])
            Loop

            noParameters = fileRef.Read(ndata)
            ' Skips the two-character vbCrLf that WriteArray puts after every record.
            lineEnd = fileRef.Read(2)

            ' Caps the read at the smaller of the stored and allowed upper index, so records
            ' beyond the cap stay unread.
            sameInArray = CInt(noParameters)
            If CInt(maxParameters) < CInt(noParameters) Then
                sameInArray = CInt(maxParameters)
            End If

            ' The bound is inclusive, so indices 0 to sameInArray are filled and Parameters must
            ' accept index sameInArray.
            For i = 0 To sameInArray

                ndata = 0
                [char] = ""
                Do
                    [char] = fileRef.Read(1)
                    If [char] = "," Then Exit Do
                    ndata = ndata * 10 + Int([char])
                Loop

                ' A zero length marks an empty string, written by WriteArray as "0,".
                If ndata > 0 Then
                    Parameters(i) = fileRef.Read(ndata)
                Else
                    Parameters(i) = ""
                End If
                lineEnd = fileRef.Read(2)

            Next i

            Finally
                fileRef.Close()
            End Try

        Else
            noParameters = -1
        End If

    End Sub

    Public Sub WriteArray(ByVal fileName As String, ByVal noParameters As Object, ByVal Parameters As Object)

        Dim fileRef
        Dim i As Long
        Dim Tempno As String
        Dim textNo As Long
        Dim textBit As String

        fileRef = newTextFile(fileName, True)

        ' The first record stores the upper index itself, with its digit count as the prefix.
        Tempno = "" & CInt(noParameters)
        textNo = Len((Tempno))
        fileRef.write(CStr(textNo) & "," & noParameters & vbCrLf)

        ' Writes noParameters + 1 records, so noParameters 2 with {"ab", "", "xyz"} gives "1,2",
        ' "2,ab", "0," and "3,xyz", each followed by vbCrLf.
        For i = 0 To noParameters

            textBit = Parameters(i)
            textNo = Len(textBit)
            fileRef.write(CStr(textNo) & "," & textBit & vbCrLf)

        Next i

        fileRef.Close()


    End Sub

    Public Function countUnSharedGroups() As Long

        Dim gp As Long
        Dim NoOfGroups As Long
        Dim gptr As Object

        NoOfGroups = db().countGroups()
        countUnSharedGroups = 0

        ' An error in any group jumps to the label, so the function returns the number of groups
        ' handled before the failure.
        On Error GoTo Im_Toast

        'All groups including global group 
        For gp = 0 To NoOfGroups - 1

            gptr = db().getGroup(gp)
            TxtMsg(gptr.getName)

            ' Counts every group reached, after its name has been passed to TxtMsg.
            countUnSharedGroups = countUnSharedGroups + 1

        Next gp

Im_Toast:

    End Function

    Public Sub BubbleSort(ByVal nvalues As Integer, ByRef sort As Object)

        Dim i As Long
        Dim dummy As Double
        Dim noChanged As Boolean

        ' Go through the list.
        noChanged = True
        ' Repeats passes until one pass makes no swap; for {3,1,2}, the first pass gives {1,3,2}
        ' and then {1,2,3}, and the second pass finds nothing to swap and ends.
        Do While noChanged

            noChanged = False

            ' Use a Do While loop and a flag.
            For i = 0 To nvalues - 1

                ' Skips the last index so that sort(i + 1) stays within nvalues; with nvalues 0 or
                ' 1, one empty pass ends the loop.
                If (i + 1) <= (nvalues - 1) Then
                    ' Test next two items. is one greater than the other
                    If sort(i) > sort(i + 1) Then

                        ' Swap items reordering if necessary.
                        dummy = sort(i)
                        sort(i) = sort(i + 1)
                        sort(i + 1) = dummy

                        ' Set flag to show Swap occurred.
                        noChanged = True
                    End If
                End If

            Next i

        Loop

    End Sub

    Public Sub QuickSort(ByRef vntArr As Object, Optional ByVal lngLeft As Integer = -2, Optional ByVal lngRight As Integer = -2)
        Dim i As Long
        Dim j As Long
        Dim vntMid As Object
        Dim lngMid As Long

        ' -2 stands for the array's own bound, so a top-level call sorts the whole first dimension
        ' and -2 cannot serve as a real bound.
        If lngLeft = -2 Then
            lngLeft = LBound(vntArr, 1)
        End If

        If lngRight = -2 Then
            lngRight = UBound(vntArr, 1)
        End If
        ' Ranges of zero or one element need no work and end the recursion.
        If lngLeft >= lngRight Then Exit Sub

        ' For bounds 0 and 4, lngMid is 2 and the pivot is the value at index 2, copied before any
        ' exchange.
        lngMid = (lngLeft + lngRight) \ 2
        vntMid = vntArr(lngMid)

        i = lngLeft
        j = lngRight
        While True
            ' The left scan stops at the first value not below the pivot and the right scan at the
            ' first value not above it, so the pivot itself halts each scan.
            While vntArr(i) < vntMid
                i = i + 1
            End While
            While vntArr(j) > vntMid
                j = j - 1
            End While
            ' After the exchange call, both indices step inward, and the loop ends once i passes
            ' j.
            If i <= j Then
                SwapElements(vntArr, i, j)
                i = i + 1
                j = j - 1
            End If
            If i > j Then Exit While
        End While

        ' Both subranges, lngLeft to j and i to lngRight, are always sorted; only their order
        ' depends on which side of lngMid the index j ended.
        If j <= lngMid Then
            QuickSort(vntArr, lngLeft, j)
            QuickSort(vntArr, i, lngRight)
        Else
            QuickSort(vntArr, i, lngRight)
            QuickSort(vntArr, lngLeft, j)
        End If
    End Sub

#End Region

End Class
