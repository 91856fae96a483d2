' Computes a modal force for each pair of load vector and eigenvector by taking the dot product of
' the printed nodal load components with the printed eigenvector displacement components, then
' writes one row per load vector to MFHFile. The selected load cases are first printed to a shared
' print file. The nodes they load are then collected into a group, and that group limits the later
' eigenvector printouts to those nodes. With one range, each eigenvector is printed, parsed and
' dotted against every load vector block. With several ranges, the load print file is read once in
' segments, and each eigenvector is printed to its own numbered file and re-read for each load
' vector. The active loadset and RSGFIG are captured at the start and restored before every exit.
Option Strict Off
Option Explicit On

Partial Public Class Utilities


    ''' <summary>
    ''' DistModalForce must already be sized with one row per load vector in the current range and
    ''' one column per eigenvector, because the method only zeroes and accumulates into it. The
    ''' eigenvector columns are counted across all eigen files from cboFirstEigenFile_ListIndex
    ''' onward. ierr comes back 1 when an array cannot grow or a node lookup fails, and in that case
    ''' MFHFile is left incomplete.
    ''' </summary>
    Public Sub CalcModalForces(MFHFile, DistModalForce, totaleigenvalues, lcperfile, _
                               distinc, istartlc, iendlc, isteplc, iloadvecfile, totalloadvectors, _
                               numranges, numinrangeseg, num_dimensions, Current_Dir, optForwards, cboFirstEigenFile_ListIndex, cboFirstEigenFile_ListCount, _
                               Num_Eigenvalues, Eigenvalue_FileIDs, LoadVector_FileIDs, _
                               LoadVector_FileLimits, LoadVector_StartID, ByRef ierr)

        Dim debug As Boolean
        Dim line As String = ""
        Dim displines As String
        Dim debugfile As Object
        Dim debugSigFig As Boolean
        Dim IMDPlusName As String
        ' Row 0 holds a node number and row 1 holds that node's 1-based order in the first
        ' eigenvector printout. The order locates the node's block in acumdisp and bcumdisp in the
        ' single-range branch.
        Dim SortedACumNodeNumbers(1, 0) As Long
        ' Row 0 holds a node number and row 1 holds the line number of that node in the first
        ' numbered eigenvector file, counting the header lines read. The multi-range branch uses
        ' it to seek forward in each eigenvector file.
        Dim SortedBCumNodeNumbers(1, 0) As Long
        Dim errmsg As String
        ' acumdisp is a flat vector of eigenvector components and bcumdisp holds the matching load
        ' components. Each node takes NumNodes consecutive slots, so component c of the k-th node
        ' sits at (k-1)*NumNodes+c.
        Dim acumdisp(0) As Double
        Dim findex As Object
        Dim inodeB_row As Long
        Dim bcumdisp(0) As Double
        Dim ievec As Long
        Dim iinode_row As Long
        Dim DisplaySigFig As Long
        Dim ifile As Long
        Dim istep_of_eigs As Long
        Dim ibloc As Long
        Dim eigis As Long
        Dim lastloc As Long
        Dim iline As Long
        Dim loc As Long
        Dim ifirst As Long
        Dim istep As Long
        Dim iloadvector As Long
        Dim linenum As Long
        Dim lastfreq As Long
        Dim firstfreq As Long
        Dim iinodenum As Long
        Dim numnodesTotal As Long
        Dim IMDPlusGroup As String
        Dim ilcfile As Long
        Dim ieig As Long
        Dim NumNodes_row As Long
        Dim inode_row As Long
        Dim NumNodesA As Long
        Dim inodenum As Long
        Dim itemp As Long
        Dim iresult As Long
        Dim DigitsAfterDecimalPoint As Long
        Dim NumNodes As Long
        Dim icol As Long
        Dim acumnodenum As Object
        Dim IMDPlusPrint As String
        Dim lvfile As Object
        ' Node numbers of the load vector block being processed in the multi-range branch, kept in
        ' the order the print file lists them.
        Dim numranges_nodes(0) As Long
        Dim arg As Double
        Dim istart As Long
        Dim num As Long
        Dim eigenID As Long
        Dim resultsid As Long
        Dim harmonicid As Long
        Dim loadsetid As Long
        Dim str(0) As String

        debugfile = Nothing
        debug = False
        debugSigFig = debug

        errmsg = m_modeller.localFormat(18555)

        ierr = 0 '' set ierr=0 initially, ierr=1(error), 2(warning)
        loadsetid = view.getActiveLoadset().getID() '' save active loadset id
        resultsid = view.getActiveLoadset().getResultsFileID() '' save active results id
        eigenID = view.getActiveLoadset().getEigenvalueID() '' save eigenvalue/eigenvector name
        harmonicid = view.getActiveLoadset().getHarmonicID() '' save harmonic excitation force id
        IMDPlusPrint = "IMDPlus_LoadVectors.prn"
        IMDPlusName = "IMDPlus_Eigenvector"
        IMDPlusGroup = "IMDPlus_Eigenvector_Group"

        ' NumNodes is the number of components per node, not a node count: 3 when num_dimensions
        ' is 2 and 6 otherwise. It sets the stride of every flat vector below.
        If num_dimensions = 2 Then
            NumNodes = 3
        Else
            NumNodes = 6
        End If

        ' RSGFIG stays at 15 for the whole run and is put back on every exit path, including each
        ' error return.
        DigitsAfterDecimalPoint = m_modeller.getIntegerSystemVariable("RSGFIG") '' save RSGFIG
        m_modeller.setIntegerSystemVariable("RSGFIG", 15)


        DisplaySigFig = m_modeller.getDisplaySigFig()
        ' Printing starts over all entities so the load printout covers every loaded node. Display
        ' and averaging are narrowed to the collected group further down.
        visible.add("All")
        view.setResultsAveraging("All")
        view.setResultsDisplay("All")

        m_modeller.openPrintFile(Current_Dir & IMDPlusPrint)


        ' Prints each selected load case into one print file, one block per load case, in step
        ' order.
        For istep = istartlc To iendlc Step isteplc

            ' Moves to the next or previous load vector file when istep leaves the current file's
            ' limits. Row 1 of LoadVector_FileLimits is the upper limit and row 0 the lower one.
            ' The index shifts by at most one file per step, so each step must land in the current
            ' file or the adjacent one.
            If optForwards Then
                If (istep > LoadVector_FileLimits(1, iloadvecfile)) Then iloadvecfile = iloadvecfile + 1
            Else
                If (istep < LoadVector_FileLimits(0, iloadvecfile)) Then iloadvecfile = iloadvecfile - 1
            End If


            ' Maps the step to a loadset ID. With lcperfile=10 and istep=23, ilcfile=3 and
            ' ifile=2, giving LoadVector_StartID(2)+2. With istep=20, ilcfile=0, so it is the last
            ' case of the previous block, LoadVector_StartID(1)+9.
            ilcfile = istep Mod lcperfile
            ifile = istep \ lcperfile

            If ilcfile > 0 Then
                ifirst = LoadVector_StartID(ifile) + ilcfile - 1
            Else
                ifirst = LoadVector_StartID(ifile - 1) + lcperfile - 1
            End If

            ' Passes -1 for the eigenvalue and harmonic parts so that only the load case and its
            ' file are chosen.
            view.setActiveLoadset(db.getLoadset(ifirst, LoadVector_FileIDs(iloadvecfile), -1, -1))

            '' write loadset displacements for imd files to print file

            m_modeller.printWizard("Loading", "Results Component Node")

        Next

        ' The print file has to be closed before BuildLoadedNodesIMDPlusMForce reads it back.
        m_modeller.closePrintFile()

        istart = 0
        ReDim acumnodenum(0 To 0)

        ' Collects the loaded node numbers from the load print file into acumnodenum and returns
        ' their count in NumNodesA.
        BuildLoadedNodesIMDPlusMForce(Current_Dir, IMDPlusPrint, istart, acumnodenum, NumNodesA, ierr)
        If ierr <> 0 Then
            TxtMsg(m_modeller.localFormat(18556))
            TxtMsg(errmsg)
            view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
            ' The group name is a blank here because the group has not yet been built when this
            ' failure occurs.
            CleanUpIMDPlusMForce(" ", Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''default IMDPlus Group
            Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
            Exit Sub
        End If

        ' Builds the group from the collected nodes. The eigenvector printouts below are limited
        ' to it, so their size tracks the loaded nodes rather than the whole model.
        BuildGroupIMDPlusMForce(IMDPlusGroup, istart, acumnodenum, NumNodesA)

        '' erase nodenum from memory
        acumnodenum = Nothing

        '' Set averaging and displays to the group of IMDPlus nodes
        view.setResultsAveraging(db.getObject("Group", IMDPlusGroup))
        ' From here on, results display and averaging cover only the group of loaded nodes.
        view.setResultsDisplay(db.getObject("Group", IMDPlusGroup))

        istep_of_eigs = 0

        ' Single range: every load vector block in the print file is handled for each eigenvector.
        If numranges = 1 Then

            If debugSigFig Then
                debugfile = getTextFileForWriting(Current_Dir & "debug.txt")
            End If

            ' Zeroes all modal forces because the loop below only adds to them.
            For ievec = 0 To UBound(DistModalForce, 1)
                For icol = 0 To UBound(DistModalForce, 2)
                    DistModalForce(ievec, icol) = 0#
                Next icol
            Next ievec

            ' Walks each eigenvalue of each eigen file from the first chosen one. istep_of_eigs is
            ' the running 1-based eigenvector number and selects the DistModalForce column.
            For ibloc = cboFirstEigenFile_ListIndex To cboFirstEigenFile_ListCount - 1
                For eigis = 1 To Num_Eigenvalues(ibloc)
                    istep_of_eigs = istep_of_eigs + 1

                    m_modeller.getTextWindow().writeLine(m_modeller.localFormat(18557, istep_of_eigs))

                    view.setActiveLoadset(db.getLoadset(1, Eigenvalue_FileIDs(ibloc), eigis, -1)) ''get active loadset
                    ''and results file

                    '' write eigenvectors for imd files to print file
                    m_modeller.openPrintFile(Current_Dir & IMDPlusName & ".prn")

                    ' Overwrites the single eigenvector print file with this mode's nodal
                    ' displacements.
                    m_modeller.printWizard("Displacement", "Results Component Node")

                    '' close printfile
                    m_modeller.closePrintFile()

                    '' open data file and find first vector of given result number
                    iline = 0

                    '' open data file for reading
                    findex = getTextFileForReading(Current_Dir & IMDPlusName & ".prn")

                    ' The first eigenvector fixes the node list, the array sizes and each node's
                    ' slot. Later eigenvectors only refill acumdisp.
                    If istep_of_eigs = 1 Then

                        line = " "
                        '' Zip on to first one
                        While InStr(1, line, "Node     DX", vbTextCompare) = 0
                            ' Skips ahead to the column header. Only lines after it are parsed as
                            ' node rows.
                            line = findex.readLine
                        End While

                        While Not findex.AtEndOfStream
                            line = findex.readLine
                            ' AwkClone splits the line on spaces. num receives the field count and
                            ' str the fields, with the node number in str(0). Blank lines give
                            ' num=0 and are skipped.
                            Call AwkClone(line, " ", num, str)

                            If num > 0 Then
                                iline = iline + 1

                                ' Resume Next lets a failed ReDim fall through to the IsArray and
                                ' UBound checks, which turn the failure into ierr=1 with cleanup.
                                On Error Resume Next

                                ReDim Preserve SortedACumNodeNumbers(0 To 1, 0 To iline - 1)
                                If IsArray(SortedACumNodeNumbers) Then
                                    If UBound(SortedACumNodeNumbers, 2) <> iline - 1 Then
                                        ierr = 1
                                    End If
                                Else
                                    ierr = 1
                                End If
                                If ierr <> 0 Then
                                    TxtMsg(m_modeller.localFormat(18558))
                                    TxtMsg(errmsg)
                                    view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                    CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''cleanup IMDPlus Group
                                    Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                    Exit Sub
                                End If
                                SortedACumNodeNumbers(0, iline - 1) = str(0)
                                ' Records the node's 1-based order, which later places that node's
                                ' load components beside its displacement components.
                                SortedACumNodeNumbers(1, iline - 1) = iline

                                On Error Resume Next
                                ' bcumdisp is grown in step with acumdisp so that both vectors
                                ' keep the same length for the dot product.
                                ReDim Preserve bcumdisp(0 To iline * NumNodes - 1)

                                If IsArray(bcumdisp) Then
                                    If UBound(bcumdisp, 1) <> iline * NumNodes - 1 Then
                                        ierr = 1
                                    End If
                                Else
                                    ierr = 1
                                End If

                                If ierr <> 0 Then
                                    TxtMsg(m_modeller.localFormat(18560))
                                    TxtMsg(errmsg)
                                    view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                    CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''cleanup IMDPlus Group
                                    Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                    Exit Sub
                                End If

                                On Error Resume Next
                                ReDim Preserve acumdisp(0 To iline * NumNodes - 1)

                                If IsArray(acumdisp) Then
                                    If UBound(acumdisp, 1) <> iline * NumNodes - 1 Then
                                        ierr = 1
                                    End If
                                Else
                                    ierr = 1
                                End If
                                If ierr <> 0 Then
                                    TxtMsg(m_modeller.localFormat(18561))
                                    TxtMsg(errmsg)
                                    view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                    CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''cleanup IMDPlus Group
                                    Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                    Exit Sub
                                End If
                                On Error GoTo 0

                                ' Copies up to NumNodes components from fields 1 onward and
                                ' zero-fills the rest. For example, with NumNodes=6 and num=5,
                                ' only slots 0 to 2 take str(1) to str(3), and slots 3 to 5 become
                                ' 0.
                                For iinode_row = 0 To NumNodes - 1
                                    inode_row = (iline - 1) * NumNodes + iinode_row
                                    If iinode_row + 1 <= num - 2 Then
                                        acumdisp(inode_row) = str(iinode_row + 1)
                                    Else
                                        acumdisp(inode_row) = 0#
                                    End If
                                Next
                            End If

                        End While

                    Else
                        '' Bypass first vector information

                        line = " "
                        ' Later eigenvectors are parsed the same way. iline starts again from 0,
                        ' so each node's components land in the slots set by the first
                        ' eigenvector, which assumes the printout lists the same nodes in the same
                        ' order.
                        While InStr(1, line, "Node     DX", vbTextCompare) = 0
                            line = findex.readLine
                        End While

                        While Not findex.AtEndOfStream
                            line = findex.readLine

                            Call AwkClone(line, " ", num, str)

                            If num > 0 Then
                                iline = iline + 1

                                For iinode_row = 0 To NumNodes - 1
                                    inode_row = (iline - 1) * NumNodes + iinode_row
                                    If iinode_row + 1 <= num - 2 Then
                                        acumdisp(inode_row) = str(iinode_row + 1)
                                    Else
                                        acumdisp(inode_row) = 0#
                                    End If
                                Next
                            End If

                        End While

                    End If

                    ' Debug dump of the current eigenvector vector. It runs only when debugSigFig
                    ' is set.
                    If debugSigFig Then
                        debugfile.writeLine("Eigenvector " & istep_of_eigs)

                        For ievec = 0 To UBound(acumdisp, 1)
                            debugfile.writeLine(ievec & " : " & acumdisp(ievec))
                        Next ievec
                    End If


                    ''reset file pointer
                    findex.Close()
                    findex = Nothing
                    ' linenum counts load vector blocks afresh for each eigenvector. After the
                    ' loops it equals the number of load vectors written out.
                    linenum = 0

                    '' Output imdplus results

                    lvfile = getTextFileForReading(Current_Dir & IMDPlusPrint)

                    ' Each block in the load print file starts with a "Node     FX" header and
                    ' ends at a line containing "TOTAL".
                    While Not lvfile.AtEndOfStream

                        displines = lvfile.readLine
                        If InStr(1, displines, "Node     FX", vbTextCompare) > 0 Then

                            linenum = linenum + 1

                            ' Clears bcumdisp so that nodes missing from this block add nothing to
                            ' the dot product.
                            For ievec = 0 To UBound(bcumdisp, 1)
                                bcumdisp(ievec) = 0#

                            Next ievec

                            displines = lvfile.readLine
                            While InStr(1, displines, "TOTAL", vbTextCompare) = 0

                                Call AwkClone(displines, " ", num, str)

                                itemp = str(0)

                                ' ILUFind returns the column of the node in SortedACumNodeNumbers,
                                ' or a negative value when the node is not present, in which case
                                ' its loads are ignored.
                                inode_row = ILUFind(itemp, SortedACumNodeNumbers)

                                If inode_row >= 0 Then

                                    For iinode_row = 0 To NumNodes - 1
                                        ' Converts the node's recorded order into its slot in the
                                        ' flat vector, matching where acumdisp holds that node's
                                        ' displacements.
                                        inodeB_row = (SortedACumNodeNumbers(1, inode_row) - 1) * NumNodes + iinode_row

                                        ' Components past field num-2 are left at the zero set
                                        ' above.
                                        If iinode_row + 1 <= num - 2 Then
                                            bcumdisp(inodeB_row) = str(iinode_row + 1)
                                        End If
                                    Next iinode_row

                                End If

                                displines = lvfile.readLine
                            End While

                            If debugSigFig Then
                                debugfile.writeLine("Load Vector " & linenum)

                                For ievec = 0 To UBound(bcumdisp, 1)
                                    debugfile.writeLine(ievec & " : " & bcumdisp(ievec))
                                Next ievec
                            End If

                            ' The upper index passed is the last index of both vectors.
                            arg = dotprd(acumdisp, bcumdisp, iline * NumNodes - 1)

                            ' Row linenum-1 is this load vector and column istep_of_eigs-1 is this
                            ' eigenvector.
                            DistModalForce(linenum - 1, istep_of_eigs - 1) = DistModalForce(linenum - 1, istep_of_eigs - 1) + arg
                        End If
                    End While


                    '' close data file
                    lvfile.Close()
                    lvfile = Nothing

                Next eigis
            Next ibloc

            ' The single eigenvector print file is only needed during the loop, so it is removed
            ' here.
            DeleteFile(Current_Dir & IMDPlusName & ".prn")

            ' Output uses 6 significant figures, and the display setting is restored after
            ' writing.
            Call m_modeller.setDisplaySigFig(6)

            ' Writes one row per load vector: the distance distinc*iloadvector, then one value per
            ' eigenvector. For example, with 2500 eigenvalues, ieig 1 to 999 are written inline,
            ' ieig 1000 and 2000 end a line, and ieig 2500 ends the row. Continuation lines start
            ' with a space and carry no distance.
            For iloadvector = 0 To linenum - 1
                For ieig = 1 To totaleigenvalues
                    ' When there is a single eigenvalue, the distance and its one value form a
                    ' complete line.
                    If ieig = 1 And totaleigenvalues = 1 Then
                        MFHFile.writeLine(m_modeller.convertToString(distinc * CDbl(iloadvector), True, "C") & " " & m_modeller.convertToString(DistModalForce(iloadvector, 0), debug, "C"))
                    ElseIf ieig Mod 1000 = 0 Or ieig = totaleigenvalues Then
                        MFHFile.writeLine(" " & m_modeller.convertToString(DistModalForce(iloadvector, ieig - 1), debug, "C"))
                    ElseIf ieig = 1 Then
                        MFHFile.write(m_modeller.convertToString(distinc * CDbl(iloadvector), True, "C") & " " & m_modeller.convertToString(DistModalForce(iloadvector, 0), debug, "C"))
                    Else
                        MFHFile.write(" " & m_modeller.convertToString(DistModalForce(iloadvector, ieig - 1), debug, "C"))
                    End If
                Next ieig
            Next iloadvector

            Call m_modeller.setDisplaySigFig(DisplaySigFig) '' set displaysigfig to original value

            If debugSigFig Then
                debugfile.Close()
                debugfile = Nothing
            End If

        Else

            ' Several ranges: load vectors are processed numinrangeseg at a time and the results
            ' are written after each range, so DistModalForce only needs rows for one range.
            linenum = 0

            ' The load print file stays open across all ranges and is read strictly forward, so
            ' each range continues where the previous one stopped.
            lvfile = getTextFileForReading(Current_Dir & IMDPlusPrint)

            For iresult = 1 To numranges

                '' Set impulse distance to zero to calculate new distance
                For ievec = 0 To UBound(DistModalForce, 1)
                    For icol = 0 To UBound(DistModalForce, 2)
                        DistModalForce(ievec, icol) = 0#
                    Next icol
                Next ievec

                ' Sets the number of load vectors in this range. For example, with
                ' totalloadvectors=250 and numinrangeseg=100, three ranges hold 100, 100 and 50.
                If iresult < numranges Then
                    numnodesTotal = numinrangeseg
                Else
                    numnodesTotal = totalloadvectors - (iresult - 1) * numinrangeseg
                End If

                ' iinodenum is the load vector's 1-based row within this range and becomes its
                ' DistModalForce row.
                For iinodenum = 1 To numnodesTotal

                    displines = " "

                    ' Advances to the next block header, or stops at the end of the stream.
                    While Not lvfile.AtEndOfStream And InStr(1, displines, "Node     FX", vbTextCompare) = 0
                        displines = lvfile.readLine
                    End While

                    If Not lvfile.AtEndOfStream Then

                        linenum = linenum + 1

                        ' linenum is the global load vector number, and it must fall inside the
                        ' current range's window.
                        If linenum >= (iresult - 1) * numinrangeseg + 1 And linenum <= iresult * numinrangeseg Then
                            NumNodes_row = 0

                            displines = lvfile.readLine

                            ' Reads this block's node rows until "TOTAL", recording node numbers
                            ' and load components in file order.
                            While InStr(1, displines, "TOTAL", vbTextCompare) = 0

                                NumNodes_row = NumNodes_row + 1

                                Call AwkClone(displines, " ", num, str)

                                itemp = str(0)

                                On Error Resume Next
                                ' Resume Next lets a failed ReDim be caught by the IsArray and
                                ' UBound checks that follow.
                                ReDim Preserve numranges_nodes(0 To NumNodes_row - 1)
                                If IsArray(numranges_nodes) Then
                                    If UBound(numranges_nodes, 1) <> NumNodes_row - 1 Then
                                        ierr = 1
                                    End If
                                Else
                                    ierr = 1
                                End If
                                If ierr <> 0 Then
                                    TxtMsg(m_modeller.localFormat(18562))
                                    TxtMsg(errmsg)
                                    lvfile.Close()
                                    view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                    CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName, numranges, totaleigenvalues, IMDPlusPrint) ''IMDPlus.prn
                                    Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                    Exit Sub
                                End If
                                numranges_nodes(NumNodes_row - 1) = itemp

                                On Error Resume Next
                                ReDim Preserve bcumdisp(0 To NumNodes_row * NumNodes - 1)
                                If IsArray(bcumdisp) Then
                                    If UBound(bcumdisp, 1) <> NumNodes_row * NumNodes - 1 Then
                                        ierr = 1
                                    End If
                                Else
                                    ierr = 1
                                End If
                                If ierr <> 0 Then
                                    TxtMsg(m_modeller.localFormat(18562))
                                    TxtMsg(errmsg)
                                    lvfile.Close()
                                    view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                    CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''cleanup IMDPlus Group
                                    Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                    Exit Sub
                                End If

                                ' Fills the load components for this node using the same zero
                                ' padding rule as the eigenvector parsing.
                                For iinode_row = 0 To NumNodes - 1

                                    inode_row = (NumNodes_row - 1) * NumNodes + iinode_row

                                    If iinode_row + 1 <= num - 2 Then
                                        bcumdisp(inode_row) = str(iinode_row + 1)
                                    Else
                                        bcumdisp(inode_row) = 0#
                                    End If
                                Next iinode_row

                                On Error Resume Next
                                ' acumdisp is sized to match bcumdisp and filled per eigenvector
                                ' further down.
                                ReDim Preserve acumdisp(0 To NumNodes_row * NumNodes - 1)
                                If IsArray(acumdisp) Then
                                    If UBound(acumdisp, 1) <> NumNodes_row * NumNodes - 1 Then
                                        ierr = 1
                                    End If
                                Else
                                    ierr = 1
                                End If
                                If ierr <> 0 Then
                                    TxtMsg(m_modeller.localFormat(18561))
                                    TxtMsg(errmsg)
                                    lvfile.Close()
                                    view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                    CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''cleanup IMDPlus Group
                                    Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                    Exit Sub
                                End If
                                On Error GoTo 0

                                displines = lvfile.readLine
                            End While

                            m_modeller.getTextWindow().writeLine(m_modeller.localFormat(18563, linenum))

                            ' Column numbering starts again for each load vector.
                            istep_of_eigs = 0

                            For ibloc = cboFirstEigenFile_ListIndex To cboFirstEigenFile_ListCount - 1
                                For eigis = 1 To Num_Eigenvalues(ibloc)
                                    istep_of_eigs = istep_of_eigs + 1

                                    ' Eigenvector files are printed only while handling the first
                                    ' load vector. Each mode goes to its own numbered file, and
                                    ' those files are reused for all later load vectors and
                                    ' ranges.
                                    If linenum = 1 Then

                                        view.setActiveLoadset(db.getLoadset(1, Eigenvalue_FileIDs(ibloc), eigis, -1)) ''get active loadset
                                        ''and results file

                                        '' write eigenvectors for imd files to print file
                                        m_modeller.openPrintFile(Current_Dir & IMDPlusName & istep_of_eigs & ".prn")

                                        m_modeller.printWizard("Displacement", "Results Component Node")

                                        '' close printfile
                                        m_modeller.closePrintFile()

                                        ' Builds the node to line-position table once, from file
                                        ' 1. The same positions are used for every numbered file,
                                        ' which assumes each printout has the same line layout.
                                        If istep_of_eigs = 1 Then
                                            lastloc = 0
                                            iline = 0

                                            '' open data file for reading
                                            findex = getTextFileForReading(Current_Dir & IMDPlusName & "1.prn")

                                            line = " "
                                            '' Zip on to first one
                                            While InStr(1, line, "Node     DX", vbTextCompare) = 0
                                                line = findex.readLine
                                                ' lastloc counts every line read, including header
                                                ' lines, so the stored position is the node's
                                                ' absolute line number in the file.
                                                lastloc = lastloc + 1
                                            End While

                                            While Not findex.AtEndOfStream
                                                line = findex.readLine
                                                Call AwkClone(line, " ", num, str)

                                                If num > 0 Then
                                                    lastloc = lastloc + 1
                                                    iline = iline + 1

                                                    On Error Resume Next
                                                    ReDim Preserve SortedBCumNodeNumbers(0 To 1, 0 To iline - 1)
                                                    If IsArray(SortedBCumNodeNumbers) Then
                                                        If UBound(SortedBCumNodeNumbers, 2) <> iline - 1 Then
                                                            ierr = 1
                                                        End If
                                                    Else
                                                        ierr = 1
                                                    End If
                                                    If ierr <> 0 Then
                                                        TxtMsg(m_modeller.localFormat(18558))
                                                        TxtMsg(errmsg)
                                                        findex.Close()
                                                        lvfile.Close()
                                                        view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                                        CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName & ".prn", numranges, totaleigenvalues, IMDPlusPrint) ''cleanup IMDPlus Group
                                                        Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                                        Exit Sub
                                                    End If
                                                    On Error GoTo 0
                                                    SortedBCumNodeNumbers(0, iline - 1) = str(0)
                                                    SortedBCumNodeNumbers(1, iline - 1) = lastloc
                                                End If
                                            End While
                                            findex.Close()
                                        End If
                                    End If

                                    ' Each eigenvector file is read again from its start for each
                                    ' load vector, with lastloc tracking the last line read.
                                    lastloc = 0
                                    NumNodes_row = 0

                                    findex = getTextFileForReading(Current_Dir & IMDPlusName & istep_of_eigs & ".prn")

                                    ' The file only moves forward, so the nodes in numranges_nodes
                                    ' must appear in ascending order of file position. A node
                                    ' whose line has already been passed is left on the current
                                    ' line, and the node-number check then fails.
                                    For NumNodes_row = 0 To UBound(numranges_nodes, 1)
                                        inode_row = ILUFind(numranges_nodes(NumNodes_row), SortedBCumNodeNumbers)

                                        If inode_row >= 0 Then
                                            loc = SortedBCumNodeNumbers(1, inode_row)

                                            ' Reads forward until the line at position loc has
                                            ' been consumed, leaving that node's row in line.
                                            While lastloc < loc
                                                line = findex.readLine
                                                lastloc = lastloc + 1
                                            End While

                                            Call AwkClone(line, " ", num, str)

                                            inodenum = str(0)

                                            ' Confirms the line found belongs to the expected node
                                            ' before copying its components. A mismatch aborts
                                            ' with ierr=1.
                                            If inodenum = numranges_nodes(NumNodes_row) Then
                                                For iinode_row = 0 To NumNodes - 1
                                                    inode_row = NumNodes_row * NumNodes + iinode_row
                                                    If iinode_row + 1 <= num - 2 Then
                                                        acumdisp(inode_row) = str(iinode_row + 1)
                                                    Else
                                                        acumdisp(inode_row) = 0#
                                                    End If
                                                Next iinode_row
                                            Else
                                                TxtMsg(m_modeller.localFormat(18564))
                                                TxtMsg(errmsg)
                                                findex.Close()
                                                lvfile.Close()
                                                view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
                                                CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName, numranges, totaleigenvalues, IMDPlusPrint) ''IMDPlus.prn
                                                Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
                                                ierr = 1
                                                Exit Sub
                                            End If
                                        Else
                                            ' A node absent from the eigenvector printout gets
                                            ' zero displacement, so its loads add nothing.
                                            For iinode_row = 0 To NumNodes - 1
                                                inode_row = NumNodes_row * NumNodes + iinode_row
                                                acumdisp(inode_row) = 0#
                                            Next iinode_row
                                        End If
                                    Next NumNodes_row

                                    '' close data file
                                    findex.Close()
                                    findex = Nothing

                                    ' Dot product over the whole current load vector, with
                                    ' UBound(bcumdisp) as the last index.
                                    arg = dotprd(acumdisp, bcumdisp, UBound(bcumdisp, 1))

                                    ' Accumulates into this range's row for the load vector and
                                    ' the current eigenvector's column.
                                    DistModalForce(iinodenum - 1, istep_of_eigs - 1) = DistModalForce(iinodenum - 1, istep_of_eigs - 1) + arg

                                Next eigis
                            Next ibloc

                        End If

                    End If
                Next iinodenum

                ' The significant figures setting only needs changing once, because it stays at 6
                ' until it is restored after the last range.
                If iresult = 1 Then
                    Call m_modeller.setDisplaySigFig(6)
                End If

                inode_row = -1
                ' Global load vector numbers covered by this range. For example, the second range
                ' with numinrangeseg=100 covers 101 to 200 and writes distances starting at
                ' 100*distinc.
                firstfreq = (iresult - 1) * numinrangeseg + 1
                If iresult < numranges Then
                    lastfreq = iresult * numinrangeseg
                Else
                    lastfreq = totalloadvectors
                End If

                ' inode_row counts from 0 and maps each global load vector to its DistModalForce
                ' row within this range. The line-splitting rule is the same as in the
                ' single-range output.
                For iloadvector = firstfreq To lastfreq
                    inode_row = inode_row + 1
                    For ieig = 1 To totaleigenvalues
                        If ieig = 1 And totaleigenvalues = 1 Then
                            MFHFile.writeLine(m_modeller.convertToString(distinc * CDbl(iloadvector - 1), True, "C") & " " & m_modeller.convertToString(DistModalForce(inode_row, 0), debug, "C"))
                        ElseIf ieig Mod 1000 = 0 Or ieig = totaleigenvalues Then
                            MFHFile.writeLine(" " & m_modeller.convertToString(DistModalForce(inode_row, ieig - 1), debug, "C"))
                        ElseIf ieig = 1 Then
                            MFHFile.write(m_modeller.convertToString(distinc * CDbl(iloadvector - 1), True, "C") & " " & m_modeller.convertToString(DistModalForce(inode_row, 0), debug, "C"))
                        Else
                            MFHFile.write(" " & m_modeller.convertToString(DistModalForce(inode_row, ieig - 1), debug, "C"))
                        End If
                    Next ieig
                Next iloadvector

            Next iresult

            ' The display setting goes back once all ranges are written.
            Call m_modeller.setDisplaySigFig(DisplaySigFig) '' set displaysigfig to original value

            '' close data file
            lvfile.Close()
            lvfile = Nothing

        End If

        ''clean up imdplus files
        view.setActiveLoadset(db.getLoadset(loadsetid, resultsid, eigenID, harmonicid))
        ' Final cleanup removes the group and the temporary print files built above. It runs after
        ' the original loadset is restored.
        CleanUpIMDPlusMForce(IMDPlusGroup, Current_Dir, IMDPlusName, numranges, totaleigenvalues, IMDPlusPrint)
        Call m_modeller.setIntegerSystemVariable("RSGFIG", DigitsAfterDecimalPoint) '' restore original value of RSGFIG
    End Sub


End Class
