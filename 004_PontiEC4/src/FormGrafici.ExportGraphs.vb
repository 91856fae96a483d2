' Builds result exports for the composite-beam form: a short-tag lookup for graph indices, a
' semicolon-separated fatigue table, and a batch of chart bitmaps. The fatigue export reads every
' fatigue section of the parent FormPrincipale and takes, per section, the largest stress ranges
' over combinations 12 to 15. It pairs those ranges with concomitant values and signs, scales them
' to design values, sorts each series against its abscissa and writes one row per section. The
' bitmap export redraws the shared Grafico control once per result type and saves each image under
' a numbered file name.
Imports System.Math

Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameter has no type, so it is an Object and each Case compares against it by value.
    ''' Example: index 12 gives "ELS_Sig/fd" and index 34 gives "WEIGHT".
    ''' </summary>
    Public Function ShortGraphTitle(indexGraph) As String
        ' Any index outside 0 to 34 matches no Case and leaves this empty default as the result.
        ShortGraphTitle = ""
        Select Case indexGraph
            Case 0 : ShortGraphTitle = "ULS_eta"
            Case 1 : ShortGraphTitle = "ULS_eta1"
            Case 2 : ShortGraphTitle = "ULS_eta1b"
            Case 3 : ShortGraphTitle = "ULS_eta3"
            Case 4 : ShortGraphTitle = "ULS_Studs"
            Case 5 : ShortGraphTitle = "ULS_beam_StressB"
            Case 6 : ShortGraphTitle = "ULS_beam_StressT"
            Case 7 : ShortGraphTitle = "ULS_slab_Stress_Mmax"
            Case 8 : ShortGraphTitle = "ULS_slab_Stress_Mmin"
            Case 9 : ShortGraphTitle = "ULS_bar_Stress"
            Case 10 : ShortGraphTitle = "ULS_tauFlow_web-flanges"
            Case 11 : ShortGraphTitle = "ULS_tauFlow_flange-slab"
            Case 12 : ShortGraphTitle = "ELS_Sig/fd"
            Case 13 : ShortGraphTitle = "ELS_beam_StressT"
            Case 14 : ShortGraphTitle = "ELS_slab_StressB"
            Case 15 : ShortGraphTitle = "ELS_slab_Stress_Mmax"
            Case 16 : ShortGraphTitle = "ELS_slab_Stress_Mmin"
            Case 17 : ShortGraphTitle = "ELS_Studs"
            Case 18 : ShortGraphTitle = "SLE_WebBreathing"
            Case 19 : ShortGraphTitle = "FLS_Studs_DSig0d"
            Case 20 : ShortGraphTitle = "FLS_Studs_DSig4d"
            Case 21 : ShortGraphTitle = "FLS_Studs_DSig1d"
            Case 22 : ShortGraphTitle = "FLS_Studs_DSig3d"
            Case 23 : ShortGraphTitle = "FLS_Studs_DTaud"
            Case 24 : ShortGraphTitle = "FLS_Studs_DSig0k"
            Case 25 : ShortGraphTitle = "FLS_Studs_DSig4k"
            Case 26 : ShortGraphTitle = "FLS_Studs_DSig1k"
            Case 27 : ShortGraphTitle = "FLS_Studs_DSig3k"
            Case 28 : ShortGraphTitle = "FLS_Studs_DTauk"
            Case 29 : ShortGraphTitle = "FLS_Studs"
            Case 30 : ShortGraphTitle = "Slab_Width"
            Case 31 : ShortGraphTitle = "Steel_Height"
            Case 32 : ShortGraphTitle = "FORCES"
            Case 33 : ShortGraphTitle = "COMB"
            Case 34 : ShortGraphTitle = "WEIGHT"
        End Select
    End Function

    ''' <summary>
    ''' Writes one CSV row per fatigue section. Each row holds characteristic ranges (k), design
    ''' ranges (d), concomitant values and tension/compression flags, taken over combinations 12 to
    ''' 15.
    ''' </summary>
    Private Sub ExportFatigueGraphsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportFatigueGraphsToolStripMenuItem.Click

        Dim FileDialog As New SaveFileDialog()
        ' If no directory is stored in the settings, the dialog opens in the process working
        ' directory.
        If Len(My.Settings.CurrentDirectory) > 0 Then
            FileDialog.InitialDirectory = My.Settings.CurrentDirectory
        Else
            FileDialog.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        End If
        FileDialog.Filter = My.Resources.FileDialog_FilterCSV
        ' The suggested name is the project name plus a resource suffix. GetFileName keeps only
        ' the last path part, so the dialog shows a bare file name inside InitialDirectory.
        FileDialog.FileName = IO.Path.GetFileName(CType(Me.MdiParent, FormPrincipale).NomeProgettoNoExtension & My.Resources.FormGrafici_Msg81)

        Dim A, objectFSO
        Dim i As Integer
        If FileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                ' Late-bound FileSystemObject: A and objectFSO are untyped, so writeline and close
                ' are resolved at run time.
                objectFSO = CreateObject("Scripting.FileSystemObject")
                ' The True argument lets an existing file at the chosen path be overwritten.
                A = objectFSO.createTextFile(FileDialog.FileName, True)

                With CType(Me.MdiParent, FormPrincipale)
                    ' Every array has one slot per section (upper bound Count - 1). With zero
                    ' sections each array is empty, the loop body never runs and only the two
                    ' header lines are written.
                    Dim DSig0k(.SezioneF3b.Count - 1) As Double
                    Dim DSig1k(.SezioneF3b.Count - 1) As Double
                    Dim DSig3k(.SezioneF3b.Count - 1) As Double
                    Dim DSig4k(.SezioneF3b.Count - 1) As Double
                    Dim DTau2k(.SezioneF3b.Count - 1) As Double
                    Dim DTau4kP(.SezioneF3b.Count - 1) As Double
                    Dim DSig4kP_2(.SezioneF3b.Count - 1) As Double
                    Dim DTau4kP_2(.SezioneF3b.Count - 1) As Double
                    Dim DSig0d(.SezioneF3b.Count - 1) As Double
                    Dim DSig1d(.SezioneF3b.Count - 1) As Double
                    Dim DSig3d(.SezioneF3b.Count - 1) As Double
                    Dim DSig4d(.SezioneF3b.Count - 1) As Double
                    Dim DTau2d(.SezioneF3b.Count - 1) As Double
                    Dim DTau4dP(.SezioneF3b.Count - 1) As Double
                    Dim DSig4dPconc(.SezioneF3b.Count - 1) As Double
                    Dim DTau4dPconc(.SezioneF3b.Count - 1) As Double

                    ' Each value series gets its own abscissa copy because each BubbleSort call
                    ' below takes an abscissa array with its value array. Ascissa is printed as
                    ' the X column for every series, so rows line up only while every call leaves
                    ' its pair in the same order.
                    Dim Ascissa(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa2(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa3(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa4(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa5(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa6(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa7(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa8(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa9(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa10(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa11(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa12(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa13(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa14(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa15(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa16(.SezioneF3b.Count - 1) As Double
                    Dim DSig4kPconc_2(.SezioneF3b.Count - 1) As Double
                    Dim DTau4kPconc_2(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa17(.SezioneF3b.Count - 1) As Double
                    Dim Ascissa18(.SezioneF3b.Count - 1) As Double
                    ' Section names are paired with their own abscissa copy and sorted by
                    ' BubbleSortString, so the name column follows the same X order as the values.
                    Dim NomiSezioni(.SezioneF3b.Count - 1) As String
                    Dim Ascissa19(.SezioneF3b.Count - 1) As Double

                    ' For each section, the maxima start from combination 12. Combinations 13 to
                    ' 15 can then raise them.
                    For i = 0 To .SezioneF3b.Count - 1

                        ' Starting maxima for the normal ranges at indices 0, 1, 3 and 4 and the
                        ' shear range at index 2, all from combination 12.
                        Dim max_k0 As Double = .SezioneF3b(i).Comb(12).DeltaSigmaTotF3(0)
                        Dim max_k1 As Double = .SezioneF3b(i).Comb(12).DeltaSigmaTotF3(1)
                        Dim max_k3 As Double = .SezioneF3b(i).Comb(12).DeltaSigmaTotF3(3)
                        Dim max_k4 As Double = .SezioneF3b(i).Comb(12).DeltaSigmaTotF3(4)
                        Dim max_k2 As Double = .SezioneF3b(i).Comb(12).DeltaTauTotF3(2)

                        ' Product of the four stud factors. Stud shear ranges are divided by it to
                        ' get the characteristic value, and multiplied back in for the design
                        ' value.
                        Dim LambdaPioli As Double = .FerroPioli.LambdaV1 * .FerroPioli.LambdaV2 * .FerroPioli.LambdaV3 * .FerroPioli.LambdaV4
                        ' Example: DTauE_pioli 60 with LambdaPioli 1.2 gives 50. A zero product is
                        ' a Double division, so it yields Infinity or NaN rather than an
                        ' exception.
                        Dim max_K4P As Double = .SezioneF3b(i).VerComb(12).DTauE_pioli / LambdaPioli

                        ' Concomitant pair for combination 12: the index 4 range that goes with
                        ' the stud shear, and the stud shear that goes with the index 4 range. The
                        ' loop replaces them whenever another combination governs.
                        DSig4kP_2(i) = .SezioneF3b(i).Comb(12).DeltaSigmaTotF3(4)

                        DTau4kP_2(i) = .SezioneF3b(i).VerComb(12).DTauE_pioli / LambdaPioli

                        ' Sign flag: +1 if the larger of the maximum and minimum index 4 stresses
                        ' is positive, otherwise -1. A value of exactly zero counts as -1.
                        Dim max_sigmaSign As Double
                        Dim max_sigma1 As Double = .SezioneF3b(i).Comb(12).SigmaTotF3_max(4)
                        Dim max_sigma2 As Double = .SezioneF3b(i).Comb(12).SigmaTotF3_min(4)
                        max_sigmaSign = IIf(max_sigma1 > max_sigma2, max_sigma1, max_sigma2)
                        If max_sigmaSign > 0 Then
                            DSig4kPconc_2(i) = 1.0
                        Else
                            DSig4kPconc_2(i) = -1.0
                        End If

                        ' The stud-shear flag starts from the same combination 12 sign. It changes
                        ' only if another combination governs the stud shear.
                        If max_sigmaSign > 0 Then
                            DTau4kPconc_2(i) = 1.0
                        Else
                            DTau4kPconc_2(i) = -1.0
                        End If

                        ' For combinations 13 to 15, the per-section array slots act as scratch
                        ' for the current combination. They are overwritten with the maxima after
                        ' the loop.
                        For ic = 13 To 15

                            DSig0k(i) = .SezioneF3b(i).Comb(ic).DeltaSigmaTotF3(0)
                            DSig1k(i) = .SezioneF3b(i).Comb(ic).DeltaSigmaTotF3(1)
                            DSig3k(i) = .SezioneF3b(i).Comb(ic).DeltaSigmaTotF3(3)
                            DSig4k(i) = .SezioneF3b(i).Comb(ic).DeltaSigmaTotF3(4)
                            DTau2k(i) = .SezioneF3b(i).Comb(ic).DeltaTauTotF3(2)
                            DTau4kP(i) = .SezioneF3b(i).VerComb(ic).DTauE_pioli / LambdaPioli

                            ' The comparisons are strict, so on a tie the earlier combination
                            ' keeps its value and its concomitant data.
                            If DSig0k(i) > max_k0 Then max_k0 = DSig0k(i)
                            If DSig1k(i) > max_k1 Then max_k1 = DSig1k(i)
                            If DSig3k(i) > max_k3 Then max_k3 = DSig3k(i)
                            ' When a new index 4 maximum is found, the stud shear and sign from
                            ' that same combination are recorded. Example: ranges 30, 45, 40, 50
                            ' for combinations 12 to 15 leave max_k4 = 50 and take DTau4kP_2 and
                            ' the sign from combination 15.
                            If DSig4k(i) > max_k4 Then
                                max_k4 = DSig4k(i)
                                DTau4kP_2(i) = DTau4kP(i)
                                max_sigma1 = .SezioneF3b(i).Comb(ic).SigmaTotF3_max(4)
                                max_sigma2 = .SezioneF3b(i).Comb(ic).SigmaTotF3_min(4)
                                If CDbl(IIf(max_sigma1 > max_sigma2, max_sigma1, max_sigma2)) > 0 Then
                                    DSig4kPconc_2(i) = 1.0
                                Else
                                    DSig4kPconc_2(i) = -1.0
                                End If
                            End If
                            If DTau2k(i) > max_k2 Then max_k2 = DTau2k(i)
                            ' Mirror of the case above: a new stud-shear maximum records the index
                            ' 4 range and sign from the combination that governs the stud shear.
                            If DTau4kP(i) > max_K4P Then
                                max_K4P = DTau4kP(i)
                                DSig4kP_2(i) = DSig4k(i)
                                max_sigma1 = .SezioneF3b(i).Comb(ic).SigmaTotF3_max(4)
                                max_sigma2 = .SezioneF3b(i).Comb(ic).SigmaTotF3_min(4)
                                If CDbl(IIf(max_sigma1 > max_sigma2, max_sigma1, max_sigma2)) > 0 Then
                                    DTau4kPconc_2(i) = 1.0
                                Else
                                    DTau4kPconc_2(i) = -1.0
                                End If
                            End If

                        Next

                        ' The scratch values from the last combination are replaced by the maxima
                        ' found over combinations 12 to 15.
                        DSig0k(i) = max_k0
                        DSig1k(i) = max_k1
                        DSig3k(i) = max_k3
                        DSig4k(i) = max_k4
                        DTau2k(i) = max_k2
                        DTau4kP(i) = max_K4P

                        ' Normal ranges are scaled by LambdaCarpMom and shear ranges by
                        ' LambdaCarpShear, both times the steel gammaFf. Example: max_k4 = 50,
                        ' LambdaCarpMom = 1.1 and gammaFf = 1.0 give DSig4d = 55.
                        Dim LambdaFsLs As Double = .SezioneF3b(i).LambdaCarpMom * .Acciaio.gammaFf
                        Dim LambdaFsLS2 As Double = .SezioneF3b(i).LambdaCarpShear * .Acciaio.gammaFf
                        DSig0d(i) = max_k0 * LambdaFsLs
                        DSig1d(i) = max_k1 * LambdaFsLs
                        DSig3d(i) = max_k3 * LambdaFsLs
                        DSig4d(i) = max_k4 * LambdaFsLs
                        DTau2d(i) = max_k2 * LambdaFsLS2
                        ' The stud design values restore the LambdaPioli divided out earlier and
                        ' apply the stud gammaFf. With gammaFf = 1.0, a DTauE_pioli of 60 comes
                        ' back as 60.
                        DTau4dP(i) = max_K4P * LambdaPioli * .FerroPioli.gammaFf
                        ' Concomitant design values are scaled like their characteristic
                        ' counterparts. The ±1 sign flags are never scaled.
                        DSig4dPconc(i) = DSig4kP_2(i) * LambdaFsLs
                        DTau4dPconc(i) = DTau4kP_2(i) * LambdaPioli * .FerroPioli.gammaFf

                        ' X of the section, copied into every abscissa array before sorting.
                        Ascissa(i) = .SezioneF3b(i).X
                        Ascissa2(i) = Ascissa(i)
                        Ascissa3(i) = Ascissa(i)
                        Ascissa4(i) = Ascissa(i)
                        Ascissa5(i) = Ascissa(i)
                        Ascissa6(i) = Ascissa(i)
                        Ascissa19(i) = Ascissa(i)
                        Ascissa11(i) = Ascissa(i)
                        Ascissa12(i) = Ascissa(i)
                        Ascissa13(i) = Ascissa(i)
                        Ascissa14(i) = Ascissa(i)
                        Ascissa15(i) = Ascissa(i)
                        Ascissa16(i) = Ascissa(i)
                        Ascissa7(i) = Ascissa(i)
                        Ascissa8(i) = Ascissa(i)
                        Ascissa9(i) = Ascissa(i)
                        Ascissa10(i) = Ascissa(i)
                        Ascissa17(i) = Ascissa(i)
                        Ascissa18(i) = Ascissa(i)
                        NomiSezioni(i) = .SezioneF3b(i).Nome
                    Next

                    ' Each pair is sorted independently; the string pair below uses its own
                    ' routine.
                    BubbleSort(Ascissa, DSig0k)
                    BubbleSort(Ascissa2, DSig1k)
                    BubbleSort(Ascissa3, DSig3k)
                    BubbleSort(Ascissa4, DSig4k)
                    BubbleSort(Ascissa5, DTau2k)
                    BubbleSort(Ascissa6, DTau4kP)
                    BubbleSort(Ascissa11, DSig0d)
                    BubbleSort(Ascissa12, DSig1d)
                    BubbleSort(Ascissa13, DSig3d)
                    BubbleSort(Ascissa14, DSig4d)
                    BubbleSort(Ascissa15, DTau2d)
                    BubbleSort(Ascissa16, DTau4dP)
                    BubbleSort(Ascissa7, DSig4kP_2)
                    BubbleSort(Ascissa8, DTau4kP_2)
                    BubbleSort(Ascissa9, DSig4dPconc)
                    BubbleSort(Ascissa10, DTau4dPconc)
                    BubbleSort(Ascissa17, DSig4kPconc_2)
                    BubbleSort(Ascissa18, DTau4kPconc_2)
                    BubbleSortString(Ascissa19, NomiSezioni)

                    ' Two header rows give the column names and then the units. Blank unit cells
                    ' mark the sign-flag columns.
                    A.writeline("Section;X;Dsig0k;Dsig1k;Dsig3k;Dsig4k;Ten-Comp;Dtau4kconc;Dtau2k;Dtau4k;Dsig4kconc;Ten-Comp; Dsig0d;Dsig1d;Dsig3d;Dsig4d;Ten-Comp; Dtau4dconc;Dtau2d;Dtau4d;Dsig4dconc;Ten-Comp")
                    A.writeline(" ;(m);(N/mm^2);(N/mm^2);(N/mm^2);(N/mm^2);;(N/mm^2);(N/mm^2);(N/mm^2);(N/mm^2);;(N/mm^2);(N/mm^2);(N/mm^2);(N/mm^2);; (N/mm^2);(N/mm^2);(N/mm^2);(N/mm^2);")

                    For i = 0 To (.SezioneF3b.Count - 1) 'Mod 4.4.3
                        ' Values are rounded to 3 decimals except the ±1 flags. The & operator
                        ' converts numbers with the current culture, so the decimal separator
                        ' follows the system locale.
                        A.writeline(NomiSezioni(i) & ";" & Math.Round(Ascissa(i), 3) & ";" & Math.Round(DSig0k(i), 3) & ";" & Math.Round(DSig1k(i), 3) & ";" & Math.Round(DSig3k(i), 3) & ";" & Math.Round(DSig4k(i), 3) & ";" & DSig4kPconc_2(i) & ";" & Math.Round(DTau4kP_2(i), 3) & ";" & Math.Round(DTau2k(i), 3) & ";" & Math.Round(DTau4kP(i), 3) & ";" & Math.Round(DSig4kP_2(i), 3) & ";" & DTau4kPconc_2(i) & ";" & Math.Round(DSig0d(i), 3) & ";" & Math.Round(DSig1d(i), 3) & ";" & Math.Round(DSig3d(i), 3) & ";" & Math.Round(DSig4d(i), 3) & ";" & DSig4kPconc_2(i) & ";" & Math.Round(DTau4dPconc(i), 3) & ";" & Math.Round(DTau2d(i), 3) & ";" & Math.Round(DTau4dP(i), 3) & ";" & Math.Round(DSig4dPconc(i), 3) & ";" & DTau4kPconc_2(i))
                    Next
                    ' The file is closed only on this success path, before the confirmation
                    ' message.
                    A.close()
                    A = Nothing

                    MsgBox(My.Resources.FormGrafici_msg82, MsgBoxStyle.Information, Application.ProductName)
                End With
            Catch ex As Exception
                ' Any failure, from creating the file to writing rows, ends here with the resource
                ' message and the exception text.
                MsgBox(My.Resources.FormGrafici_msg83 & vbLf & ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Application.ProductName)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Asks for a target folder, defaulting to the stored directory or else the working directory,
    ''' and exports the chart bitmaps there only if the user confirms.
    ''' </summary>
    Private Sub ExportMainGraphesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMainGraphesToolStripMenuItem.Click
        Dim FolderDialog As New FolderBrowserDialog
        If Len(My.Settings.CurrentDirectory) > 0 Then
            FolderDialog.SelectedPath = My.Settings.CurrentDirectory
        Else
            FolderDialog.SelectedPath = System.IO.Directory.GetCurrentDirectory()
        End If

        If FolderDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ExportRelevantGraphes(FolderDialog.SelectedPath)
        End If

    End Sub

    ''' <summary>
    ''' Every block follows the same order: reset chart defaults, fill the chart with one result,
    ''' copy it into the bitmap, save, redraw. The three-digit prefixes make the files sort in
    ''' export order.
    ''' </summary>
    Private Sub ExportRelevantGraphes(path As String)
        ' One fixed-size bitmap is reused for all exports. Each EsportaImg call draws over it
        ' before the next Save.
        Dim microImg As New Bitmap(694, 383)
        Dim filepath As String = ""

        ' Resetting the defaults before each plot keeps settings from the previous graph out of
        ' the next image.
        ImpostazioniDefaultGrafico()
        SLUcuFlex_Ass()
        ' The bitmap must be filled after the plotting call, otherwise it would hold the previous
        ' graph.
        Me.Grafico.EsportaImg(microImg)
        ' The folder and file name are joined with a forward slash, which Windows paths accept as
        ' a separator.
        filepath = path & "/001_ULSratio_eta_abs.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        ' Redraw after saving refreshes the on-screen chart once the export copy is taken.
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLUcuFlex_El()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/002_ULSratio_eta_el.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLUcuFlex_Pl()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/003_ULSratio_eta_pl.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLUcuShear()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/004_ULSratio_eta3.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLUSigmaIntradosso()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/005_ULS_Stress_bottom.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLUSigmaEstradosso()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/006_ULS_Stress_top.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLEcuTensioni()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/007_SLSratio.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLESigmaIntradosso()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/008_SLS_Stress_bottom.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLESigmaEstradosso()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/009_SLS_Stress_top.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLEcuWebBreathing()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/010_SLSfreq_web_breathing.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        ' The first argument (0, 4, 1 or 3 below) picks the range plotted, and the two resource
        ' strings give its labels. The trailing 1 is passed to every fatigue routine in this
        ' method.
        SLF_DelaSig(0, My.Resources.FormGrafici_Msg40, My.Resources.FormGrafici_Msg44, 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/011_FLS_Ds0_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLF_DelaSig(4, My.Resources.FormGrafici_Msg41, My.Resources.FormGrafici_Msg47, 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/012_FLS_Ds4_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLF_DelaSig(1, My.Resources.FormGrafici_Msg42, My.Resources.FormGrafici_Msg45, 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/013_FLS_Ds1_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLF_DelaSig(3, My.Resources.FormGrafici_Msg43, My.Resources.FormGrafici_Msg46, 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/014_FLS_Ds3_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        ' The shear-range plot takes one label and the same trailing 1.
        SLF_DelaTau2(My.Resources.FormGrafici_Msg48, 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/015_FLS_Dt123_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        ' The two range plots differ only in their labels and the key string "UserZ1Z2" or
        ' "LStiff".
        SLF_DSig_hz(My.Resources.FormGrafici_Msg87, My.Resources.FormGrafici_Msg91, My.Resources.FormGrafici_Msg92, "UserZ1Z2", 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/016_FLS_Dtz1z2_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLF_DSig_hz(My.Resources.FormGrafici_Msg88, My.Resources.FormGrafici_Msg93, My.Resources.FormGrafici_Msg94, "LStiff", 1)
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/017_FLS_Dth1h2_design.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLUcuStuds()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/018_SLU_Studs_cu.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLU_FlussiSlab_Flangia()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/019_SLU_Flux_Slab-Flange.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLEcuStuds()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/020_SLE_Studs_cu.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ImpostazioniDefaultGrafico()
        SLF_Pioli()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/021_FLS_Studs.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

        ' The reset happens before the web-flange flow plot, the same as for every other graph.
        ImpostazioniDefaultGrafico()

        SLU_FlussiWebFlange()
        Me.Grafico.EsportaImg(microImg)
        filepath = path & "/022_SLU_Flux_Flanges-Web.bmp"
        microImg.Save(filepath, Imaging.ImageFormat.Bmp)
        Me.Grafico.Redraw()

    End Sub

End Class
