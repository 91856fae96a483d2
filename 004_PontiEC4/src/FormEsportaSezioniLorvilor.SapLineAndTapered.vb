' Exports bridge segment sections to external FEM programs. The SAP2000 path writes one worksheet
' row of section properties per segment and phase. The Lorvilor path writes a VBScript file that
' defines materials and tapered geometric lines. The button handler picks the output path,
' offering a .vbs or .xls default according to SolFEM, and shows it in LblNomeFile. The tapered
' export walks the main form's segments in order and keeps a running section index, If1, which it
' passes to LorvilorCreateGeometricLineTapered for each checked phase.
Imports System.IO
Imports System.Data.OleDb
Partial Public Class FormEsportaSezioniLorvilor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills row 4 + rown of the first sheet in FoglioXls, so rown 0 lands on row 4. The name
    ''' column joins segment and phase, so segment C1 with phase Phase2a gives C1_Phase2a. Only the
    ''' columns set here are written; the others keep whatever the sheet already held.
    ''' </summary>
    Private Sub SAP2000CreateGeometricLine(ByRef FoglioXls As Object, rown As Integer, Sezione As CSezioneFase, NomeConcio As String, fase As String)
        With Sezione
            ' expnt is a scale factor: area and shear areas scale with its square and inertias
            ' with its fourth power. At 1 the properties are written unchanged; at 10, Area would
            ' be multiplied by 100 and Jx by 10000.
            Dim expnt As Object = 1
            FoglioXls(1).Cells(4 + rown, 1).value = NomeConcio + "_" + fase
            FoglioXls(1).Cells(4 + rown, 2).value = "Steel"
            FoglioXls(1).Cells(4 + rown, 3).value = "General"
            FoglioXls(1).Cells(4 + rown, 5).value = "457.2"
            FoglioXls(1).Cells(4 + rown, 6).value = "254"
            FoglioXls(1).Cells(4 + rown, 15).value = (.Area * expnt ^ 2)
            FoglioXls(1).Cells(4 + rown, 16).value = (.Jx * expnt ^ 4)
            FoglioXls(1).Cells(4 + rown, 17).value = (.Jy * expnt ^ 4)
            FoglioXls(1).Cells(4 + rown, 18).value = (.Jz * expnt ^ 4)
            FoglioXls(1).Cells(4 + rown, 19).value = (.Asy * expnt ^ 2)
            FoglioXls(1).Cells(4 + rown, 20).value = (.Asz * expnt ^ 2)
            ' Columns 27 to 36 get the same fixed values on every row.
            FoglioXls(1).Cells(4 + rown, 27).value = "White"
            FoglioXls(1).Cells(4 + rown, 28).value = "No"
            FoglioXls(1).Cells(4 + rown, 29).value = 1
            FoglioXls(1).Cells(4 + rown, 30).value = 1
            FoglioXls(1).Cells(4 + rown, 31).value = 1
            FoglioXls(1).Cells(4 + rown, 32).value = 1
            FoglioXls(1).Cells(4 + rown, 33).value = 1
            FoglioXls(1).Cells(4 + rown, 34).value = 1
            FoglioXls(1).Cells(4 + rown, 35).value = 1
            FoglioXls(1).Cells(4 + rown, 36).value = 1

        End With

    End Sub
    ''' <summary>
    ''' The two cases differ only in filter and extension. A SolFEM value other than the two cases,
    ''' or a cancelled dialog, leaves LblNomeFile as it was.
    ''' </summary>
    Private Sub CmdNomeFileVbs_Click(sender As Object, e As EventArgs) Handles CmdNomeFileVbs.Click

        Select Case SolFEM
            Case "LORVILOR"
                Dim SaveFileDialog1 As New SaveFileDialog
                Dim ParentForm As FormPrincipale = MdiParent
                ' An empty saved directory falls back to the process working directory.
                If Len(My.Settings.CurrentDirectory) > 0 Then
                    SaveFileDialog1.InitialDirectory = My.Settings.CurrentDirectory 'assegna la directory corrente
                Else
                    SaveFileDialog1.InitialDirectory = Directory.GetCurrentDirectory 'assegna la directory di lavoro
                End If
                SaveFileDialog1.Filter = My.Resources.FileDialog_FilterVbs
                ' The default name is the project name without folder or extension plus .vbs, so a
                ' project named Ponte1 proposes Ponte1.vbs.
                SaveFileDialog1.FileName = Path.GetFileName(ParentForm.NomeProgettoNoExtension) + ".vbs"
                If SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    LblNomeFile.Text = SaveFileDialog1.FileName
                End If
                ParentForm = Nothing
            Case "SAP2000"
                Dim SaveFileDialog1 As New SaveFileDialog
                Dim ParentForm As FormPrincipale = MdiParent
                If Len(My.Settings.CurrentDirectory) > 0 Then
                    SaveFileDialog1.InitialDirectory = My.Settings.CurrentDirectory 'assegna la directory corrente
                Else
                    SaveFileDialog1.InitialDirectory = Directory.GetCurrentDirectory 'assegna la directory di lavoro
                End If
                SaveFileDialog1.Filter = My.Resources.FileDialog_FilterXls
                SaveFileDialog1.FileName = Path.GetFileName(ParentForm.NomeProgettoNoExtension) + ".xls"
                If SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    LblNomeFile.Text = SaveFileDialog1.FileName
                End If
                ParentForm = Nothing
        End Select

    End Sub
    ''' <summary>
    ''' Writes the whole script in one pass through late-bound COM objects, then closes the form on
    ''' success. On any exception the Catch closes the partial file and reports the failure, leaving
    ''' the form open.
    ''' </summary>
    Private Sub EsportaGeomLorvilorTapered(NomeFile As String)
        ' Declared outside the Try so the Catch can reach them; until createTextFile succeeds,
        ' objFso is Nothing and the Catch skips the close.
        Dim fso, objFso
        Try
            Dim ParentiForm As FormPrincipale = MdiParent
            fso = CreateObject("Scripting.FileSystemObject")
            ' The True argument overwrites an existing file of the same name.
            objFso = fso.createTextFile(NomeFile, True)
            objFso.writeline("$ENGINE=VBSCRIPT")
            objFso.writeline()
            objFso.writeline()
            objFso.writeline()

            ' Material blocks are written before any geometric line. Every modulus is scaled by
            ' 10^6. The phase 2 concretes take steel E divided by that phase's nEtt0, so E 210000
            ' with nEtt0 15 gives 14000 before scaling.
            If (ChkIsExportMaterial.Checked) Then
                Call LorvilorCreateMaterial(objFso, "Steel", ParentiForm.Acciaio.E * 1000000, ParentiForm.Acciaio.v, 7850)
                Call LorvilorCreateMaterial(objFso, "Concrete_long_term_Phase2a", ParentiForm.Acciaio.E / ParentiForm.Perm.nEtt0 * 1000000, ParentiForm.Perm.vcls, 2500) 'posto 2500 come densità poichè non è una sezione bensì proprietà del materiale che si ripete molteplici volte all'interno del modello
                Call LorvilorCreateMaterial(objFso, "Concrete_long_term_Phase2b", ParentiForm.Acciaio.E / ParentiForm.Rit.nEtt0 * 1000000, ParentiForm.Rit.vcls, 2500) 'posto 2500 come densità poichè non è una sezione bensì proprietà del materiale che si ripete molteplici volte all'interno del modello
                Call LorvilorCreateMaterial(objFso, "Concrete_long_term_Phase2c", ParentiForm.Acciaio.E / ParentiForm.DefImp.nEtt0 * 1000000, ParentiForm.DefImp.vcls, 2500) 'posto 2500 come densità poichè non è una sezione bensì proprietà del materiale che si ripete molteplici volte all'interno del modello
                ' Phase 3 is short-term, so it takes Ecm rather than the long-term Es/nEtt0 used by
                ' the phase 2 materials.
                Call LorvilorCreateMaterial(objFso, "Concrete_short_term_Phase3", ParentiForm.Perm.Ecm * 1000000, ParentiForm.Perm.vcls, 2500) 'posto 2500 come densità poichè non è una sezione bensì proprietà del materiale che si ripete molteplici volte all'interno del modello
            End If

            ' The emitted check runs inside the generated script and only shows a message when the
            ' category is not 3D; the rest of the script still runs after it.
            objFso.writeline("'Only 3D Analysis")
            Dim message As String = "The geometric properties format in the script file are not suitable for the current Analysis Category. Switch to 3D Analysys."
            ' The doubled quotes emit literal quote marks, so the generated line reads If
            ' Database.getAnalysisCategory <> "3D" Then.
            objFso.writeline("If Database.getAnalysisCategory <> """ & "3D" & """ Then")
            ' message is placed between quotes without escaping, so it must not contain a double
            ' quote.
            objFso.writeline("Call MsgBox(""" + message + """, vbCritical, ""PontiEC4 to Lorvilor export"")")
            objFso.writeline("End If")


            ' If1 is the global index of the current segment's first section, counted across all
            ' segments in order.
            Dim If1 As Integer = 0
            Dim SezioneInfoIdentifyAsta() As String
            Dim SezioneIdentifyAsta() As String
            For inumberconcio As Integer = 0 To ParentiForm.frmGeometria.ConcioInput.Count - 1
                SezioneInfoIdentifyAsta = Split(ParentiForm.frmGeometria.ConcioInput(inumberconcio).StringaElencohmet, SepStr)
                SezioneIdentifyAsta = Split(ParentiForm.frmGeometria.ConcioInput(inumberconcio).StringaElencobcls, SepStr)
                Dim numsec As Integer = CType(MdiParent, FormPrincipale).frmGeometria.ConcioInput(inumberconcio).NumSezNelConcio
                Dim nomeconcio As String = CType(MdiParent, FormPrincipale).frmGeometria.ConcioInput(inumberconcio).Nome
                ' A tapered line needs a start and an end section. Segments with fewer than two
                ' sections only emit a line that writes a warning to the text window when the
                ' script runs.
                If numsec > 1 Then
                    If ChkFase1.Checked Then
                        Call LorvilorCreateGeometricLineTapered(objFso, "Phase1", nomeconcio, If1, numsec)
                    End If
                    If ChkFase2a.Checked Then
                        Call LorvilorCreateGeometricLineTapered(objFso, "Phase2a", nomeconcio, If1, numsec)
                    End If
                    If ChkFase2b.Checked Then
                        Call LorvilorCreateGeometricLineTapered(objFso, "Phase2b", nomeconcio, If1, numsec)
                    End If
                    If ChkFase2c.Checked Then
                        Call LorvilorCreateGeometricLineTapered(objFso, "Phase2c", nomeconcio, If1, numsec)
                    End If
                    If ChkFase3.Checked Then
                        Call LorvilorCreateGeometricLineTapered(objFso, "Phase3", nomeconcio, If1, numsec)
                    End If
                    If ChkFaseCracked.Checked Then
                        Call LorvilorCreateGeometricLineTapered(objFso, "Cracked", nomeconcio, If1, numsec)
                    End If
                Else
                    objFso.writeline("getTextWindow().writeline(" + """" + "The segment " + nomeconcio + " should contain at least two sections. Impossible to define varying section." + """" + ")")
                End If
                ' If1 advances by numsec for every segment, including those only warned about, so
                ' later segments keep their index. With section counts 3, 1 and 4, the segments
                ' start at 0, 3 and 4. A count of zero or less leaves If1 unchanged.
                For cont As Integer = 0 To numsec - 1         'da 0 a x-1 senza estremo finale
                    If1 = If1 + 1
                Next
            Next inumberconcio
            ' The file is closed before the confirmation message, so the script is complete on
            ' disk when the user sees it.
            objFso.close()
            objFso = Nothing
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg0, vbInformation + vbOKOnly, ParentiForm.NomeApp)
            GetDatiForm()
            Me.Close()
            ParentiForm = Nothing
        Catch
            ' At this point the file may hold only part of the script.
            If objFso IsNot Nothing Then
                objFso.close()
                objFso = Nothing
            End If
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg2, vbInformation + vbOKOnly, CType(MdiParent, FormPrincipale).NomeApp)
        End Try
    End Sub


End Class
