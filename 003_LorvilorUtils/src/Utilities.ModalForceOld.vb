' Extracts modal forces for each load step in turn and appends them, one row per step, to the open
' output writer MFHFile. For each step and each eigenvalue file, it builds a temporary IMD loadset
' from a load vector and the eigen results. It prints MODAL_FORCES to a scratch file, then parses
' that file's table into the row. Afterwards it restores the active loadset and the RSGFIG
' variable, and deletes the temporary loadset and the scratch file.
Option Strict Off
Option Explicit On

Imports System
Imports LorvilorM14_7
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic

Partial Public Class Utilities

    Public Sub CalcModalForceOld(ByVal MFHFile As Object, ByVal totaleigenvalues As Object, ByVal lcperfile As Object, ByVal distinc As Object, ByVal istartlc As Object, ByVal iendlc As Object, ByVal isteplc As Object, ByVal iloadvecfile As Object, ByVal Current_Dir As Object, ByVal optForwards As Object, ByVal cboFirstEigenFile_ListIndex As Object, ByVal cboFirstEigenFile_ListCount As Object, ByVal Eigenvalue_FileIDs As Object, ByVal LoadVector_FileIDs As Object, ByVal LoadVector_FileLimits As Object, ByVal LoadVector_StartID As Object)

        Dim maxfields As Long
        Dim loadstep, isegs As Long
        Dim strBuffer As String

        Dim jjj As Object
        Dim nextbc As Long
        Dim subCaseNumual As Long
        Dim imdloadset As Object
        Dim namestring As String

        ' AwkClone fills this array with the split fields; only element 1 is written out.
        Dim tofile(0) As String

        imdloadset = Nothing
        namestring = "IMDPlus IMD Loadcase"

        ' The four IDs of the active loadset are saved here so that it can be reactivated once the
        ' loop, which keeps changing it, has finished.
        Dim loadId, fileId, setId, harmonicId As Long
        loadId = view.getActiveLoadset.getID()
        fileId = view.getActiveLoadset.getResultsFileID()
        setId = view.getActiveLoadset.getEigenvalueID()
        harmonicId = view.getActiveLoadset.getHarmonicID()

        Dim osigfig As Long
        ' RSGFIG is set to 6 while the forces are printed and reset to osigfig at the end.
        osigfig = m_modeller.getIntegerSystemVariable("RSGFIG")
        m_modeller.setIntegerSystemVariable("RSGFIG", 6)


        Dim dsigfig As Long
        dsigfig = m_modeller.getDisplaySigFig()

        ' Moving forwards, the load vector file index rises once the step passes that file's upper
        ' limit; moving backwards, it falls below the lower limit.
        For loadstep = istartlc To iendlc Step isteplc
            If optForwards Then
                If loadstep > LoadVector_FileLimits(1, iloadvecfile) Then
                    iloadvecfile = iloadvecfile + 1
                End If
            Else
                If loadstep < LoadVector_FileLimits(0, iloadvecfile) Then
                    iloadvecfile = iloadvecfile - 1
                End If
            End If

            Dim modulez As Long
            m_modeller.getTextWindow.writeLine(m_modeller.localFormat(18554, loadstep))
            Dim loadsetnumber As Long
            loadsetnumber = 0

            ' loadsetnumber counts values across all eigenvalue files of one step, so one step's
            ' values from every file join into a single row.
            For isegs = cboFirstEigenFile_ListIndex To cboFirstEigenFile_ListCount - 1

                view.setActiveLoadset(db.getLoadset(1, Eigenvalue_FileIDs(isegs), 1, -1))
                DeleteFile(Current_Dir & ("IMDPlus_ModalForce.prn"))
                m_modeller.openPrintFile(CStr((Current_Dir & ("IMDPlus_ModalForce.prn"))))
                ' For example, with lcperfile=10, step 23 gives LoadVector_StartID(2)+2; step 20
                ' leaves no remainder and maps to LoadVector_StartID(1)+9, the last case of the
                ' previous file.
                modulez = loadstep Mod lcperfile
                nextbc = loadstep \ lcperfile
                If modulez > 0 Then
                    subCaseNumual = LoadVector_StartID(nextbc) + modulez - 1
                Else
                    subCaseNumual = LoadVector_StartID(nextbc - 1) + lcperfile - 1
                End If
                ' The IMD loadset is created only once, on the first step. Its excitation is reset
                ' only before any value of the current step has been read.
                If loadsetnumber = 0 Then
                    If loadstep = istartlc Then
                        imdloadset = db.createIMD(namestring)
                        imdloadset.setFrequencyResults(1.0, 0.0, "Amplitude")
                        imdloadset.removeDamping()
                        imdloadset.setDampingType("None")
                    End If
                    imdloadset.setRealLoadingExcitation((db.getLoadset(subCaseNumual, LoadVector_FileIDs(iloadvecfile), -1, -1)))
                End If
                ' Clearing the entries first keeps one eigenvalue file's results in the IMD at a
                ' time.
                imdloadset.removeEntries()
                imdloadset.addEntry(db.getLoadsets("Results", "All", Eigenvalue_FileIDs(isegs)))
                view.setActiveLoadset(db.getLoadset(namestring, "model"))

                m_modeller.processCommand("PRINT MODAL_FORCES")
                m_modeller.closePrintFile()

                ' The table rows follow the first line containing both "Mode" and "Real Modal
                ' Force".
                jjj = getTextFileForReading(CStr((Current_Dir & ("IMDPlus_ModalForce.prn"))))
                Do While Not (jjj.AtEndOfStream)
                    strBuffer = jjj.readLine
                    If (InStr(1, strBuffer, "Mode", CompareMethod.Text) > 0) And (InStr(1, strBuffer, "Real Modal Force", CompareMethod.Text) > 0) Then
                        GoTo lh
                    End If
                Loop
                ' With no header found the stream is already at its end, so the jump to nextbit
                ' ends the reading loop without writing.
                GoTo nextbit
lh:
                Do While Not (jjj.AtEndOfStream)
                    strBuffer = jjj.readLine
                    ' to remove all the spaces
                    AwkClone(strBuffer, " ", maxfields, tofile)
                    loadsetnumber = loadsetnumber + 1
                    ' The step's distance starts each row, and a line break follows every 1000th
                    ' value or the value numbered totaleigenvalues.
                    If ((loadsetnumber Mod 1000 = 0) Or (loadsetnumber = totaleigenvalues)) Then
                        If (loadsetnumber = 1) Then
                            MFHFile.write(Math.Abs((distinc * (loadstep - istartlc))))
                        End If
                        MFHFile.writeLine(" " & tofile(1))
                    Else
                        If (loadsetnumber = 1) Then
                            MFHFile.write(Math.Abs((distinc * (loadstep - istartlc))) & " " & tofile(1))
                        Else
                            MFHFile.write(" " & tofile(1))
                        End If
                    End If
nextbit:
                Loop
                jjj.Close()
                jjj = Nothing
            Next isegs
        Next loadstep

        ' Reactivating the original loadset before deleting the IMD keeps the deleted set from
        ' being active.
        view.setActiveLoadset(db.getLoadset(loadId, fileId, setId, harmonicId))
        imdloadset = Nothing
        db.deleteLoadset(namestring)
        m_modeller.setIntegerSystemVariable("RSGFIG", osigfig)
        ' The five-second wait comes before the last delete of the scratch file.
        PauseSeconds(5)
        DeleteFile(Current_Dir & ("IMDPlus_ModalForce.prn"))
    End Sub
End Class
