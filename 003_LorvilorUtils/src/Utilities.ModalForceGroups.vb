' Supports a modal force step: it reads loaded node ids from a load vector text file, builds a
' model group from them, and later removes that group and the temporary files.
' BuildLoadedNodesIMDPlusMForce fills LoadNodes and returns the count nLoadNodes and start index
' idxFirst. BuildGroupIMDPlusMForce takes those three values and groups the nodes.
' CleanUpIMDPlusMForce ungroups the named group and deletes the eigen .prn files and the load
' vector file. ILUFind is a separate binary-search helper over row 0 of a sorted two-dimensional
' table.
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.IO
Imports System.Security.Cryptography
Imports System.Collections.Generic
Imports LorvilorM14_7
Imports System.Runtime.InteropServices

Partial Public Class Utilities


    ' For IMDPlus added April 2016

#Region "LORVILOR-code"

    '-------------------------------------------
    Private Sub CleanUpIMDPlusMForce(IMDPlusGroupName, Current_Dir, EigenBasename, numranges, numeigens, LoadVecFilename) 'IMDP052 
        '-------------------------------------------
        Dim choice As Boolean

        Dim i As Long

        ' Select all objects visible
        choice = True
        visible.add("All")
        view.setResultsAveraging("All")
        view.setResultsDisplay("All")

        ' Delete group and ungroup group
        If Len(Trim(IMDPlusGroupName)) > 0 Then
            ' The group is only ungrouped when its name is non-blank, so an empty name skips the
            ' database lookup entirely.
            CObj(db.getObject("Group", IMDPlusGroupName)).ungroup()
        End If

        ' Delete *.prn files and load vector
        If numranges = 1 Then
            DeleteFile(CStr(Current_Dir & EigenBasename & ".prn"))
        Else
            ' With several ranges, one file per eigenvector is numbered from 1; for example,
            ' numeigens 3 deletes basename1.prn to basename3.prn.
            For i = 1 To numeigens
                DeleteFile(CStr(Current_Dir & EigenBasename & i & ".prn"))
            Next
        End If
        DeleteFile(CStr(Current_Dir & LoadVecFilename))

    End Sub


    '------------------------------------
    Private Sub BuildLoadedNodesIMDPlusMForce(Current_Dir, LVFilename, nLoadNodes, LoadNodes, idxFirst, ierr) 'IMDP052 
        '------------------------------------
        ' Count total number of unique loaded nodes and sort them into list

        Dim txt As String
        Dim iter As Long, nLoad0 As Long, nLoad As Long
        Dim lvFile As Object
        Dim numFX As Long
        Dim sFX() As String


        ' Initialise LoadNodes = non-loaded
        ReDim sFX(0)
        numFX = 0
        ' Each slot starts at zero so that unused slots can be told apart from node ids during
        ' deduplication.
        For iter = 0 To UBound(LoadNodes, 1)
            LoadNodes(iter) = 0
        Next

        ' Read Load Vector file
        lvFile = getTextFileForReading(CStr(Current_Dir & LVFilename))
        Do While Not (lvFile.AtEndOfStream)
            txt = lvFile.readLine()
            ' Only lines between a "Node     FX" header and the next line containing "TOTAL" are
            ' read as node rows; both matches ignore case.
            If InStr(1, txt, "Node     FX", Microsoft.VisualBasic.CompareMethod.Text) > 0 Then
                txt = lvFile.readLine()
                Do While InStr(1, txt, "TOTAL", Microsoft.VisualBasic.CompareMethod.Text) = 0
                    AwkClone(txt, " ", numFX, sFX)
                    ' nLoadNodes is counted up from its incoming value, and the array grows by one
                    ' slot whenever the count passes its upper bound.
                    nLoadNodes = nLoadNodes + 1
                    If (nLoadNodes - 1) > UBound(LoadNodes, 1) Then
                        On Error Resume Next
                        ReDim Preserve LoadNodes(nLoadNodes - 1)
                        On Error GoTo 0
                        If (IsArray(LoadNodes)) Then
                            If (UBound(LoadNodes) <> (nLoadNodes - 1)) Then ierr = 1
                        Else
                            ierr = 1
                        End If
                        If (ierr <> 0) Then Exit Sub
                    End If
                    ' The first whitespace-separated field of the row is taken as the node id.
                    LoadNodes(nLoadNodes - 1) = CLng(sFX(0))
                    txt = lvFile.readLine()
                Loop
            End If
        Loop
        ' Close text file
        lvFile.Close()
        lvFile = Nothing

        ' Sort load nodes into ascending order
        QuickSort(LoadNodes, -2, -2)
        nLoad0 = 0
        For iter = 0 To UBound(LoadNodes, 1)
            ' After sorting, repeated ids sit next to each other, so every repeat of the previous
            ' nonzero id is zeroed. Example: 0,3,7,7 becomes 0,3,7,0, and the second sort gives
            ' 0,0,3,7.
            If LoadNodes(iter) <> nLoad0 Then
                nLoad0 = LoadNodes(iter)
            Else
                LoadNodes(iter) = 0
            End If
        Next iter

        ' Sort out non-loaded to end
        QuickSort(LoadNodes, -2, -2)

        ' Find idxFirst and count
        For iter = 0 To UBound(LoadNodes, 1)
            If LoadNodes(iter) <> 0 Then
                idxFirst = iter
                Exit For
            End If
        Next iter
        ' Scanning down from the top finds the last nonzero slot. In the example above, idxFirst
        ' is 2 and nLoad is 3, which gives nLoadNodes 2.
        For iter = UBound(LoadNodes, 1) To idxFirst Step -1
            If LoadNodes(iter) <> 0 Then
                nLoad = iter
                Exit For
            End If
        Next iter
        nLoadNodes = nLoad - idxFirst + 1

    End Sub


    '-------------------------------
    Private Sub BuildGroupIMDPlusMForce(GroupName, nLoadNodes, LoadNodes, idxFirst) 'IMDP052 
        '-------------------------------
        Dim groupNodes, unsetgroup, groupDBObj, objgroupnodes

        Dim numGroupNodes As Long

        Dim nodeDBObj As IFDatabaseMember
        Dim iter As Long

        ' add dynamically to size of LoadNodes
        groupNodes = New Object(0) {}

        numGroupNodes = 0

        ' Create group of nodes at each loaded node id
        m_modeller.getTextWindow.writeLine(m_modeller.localFormat(18565))
        groupDBObj = db.createGroup(CStr(GroupName))
        For iter = idxFirst To idxFirst + nLoadNodes - 1
            ' Each loaded node is looked up by id, and only the first entry that its getElements
            ' call returns is added to the group.
            nodeDBObj = db.getObject("Node", LoadNodes(iter))
            objgroupnodes = nodeDBObj
            unsetgroup = objgroupnodes.getElements

            numGroupNodes = numGroupNodes + 1
            ReDim Preserve groupNodes(numGroupNodes - 1)
            groupNodes(numGroupNodes - 1) = unsetgroup(0) ' all loaded nodes grouped together
        Next iter
        ' Add is called once with the whole collected array, and only when at least one node was
        ' found.
        If numGroupNodes > 0 Then
            ' Add nodes to group
            groupDBObj.Add(groupNodes)
        End If

        groupDBObj = Nothing

        m_modeller.getTextWindow.writeLine(m_modeller.localFormat(18566))

    End Sub

    '----------------------------------------
    Private Function ILUFind(ifind, lutabl)
        '----------------------------------------
        ' Find the location of the entry "ifind" in the table (sorted ascending)
        ' defined by lutabl.
        ' lutabl must be defined with second index between 0 and ntabl-1
        '
        ' Return the index found, or -1 if not found
        '
        Dim L As Long, lo As Long, hi As Long, lutx As Long
        ILUFind = -1
        If lutabl(0, 0) = ifind Then
            ILUFind = 0
        ElseIf lutabl(0, UBound(lutabl, 2)) = ifind Then
            ILUFind = UBound(lutabl, 2)
        ElseIf lutabl(0, 0) < ifind And lutabl(0, UBound(lutabl, 2)) > ifind Then
            lo = 0
            hi = UBound(lutabl, 2)
            ' The range narrows until lo and hi meet on a match. If they end up adjacent with no
            ' match, the function exits and keeps -1. Example: for row 0 of 2,5,9,14, searching 9
            ' returns 2, and searching 6 returns -1.
            Do While (lo <> hi)
                If hi - lo = 1 Then Exit Function
                L = (lo + hi) \ 2
                lutx = lutabl(0, L)
                If lutx > ifind Then
                    hi = L
                ElseIf lutx < ifind Then
                    lo = L
                ElseIf lutx = ifind Then
                    lo = L
                    hi = lo
                End If
            Loop
            ILUFind = lo
        End If
    End Function


#End Region


End Class
