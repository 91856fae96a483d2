' Exports this form's charts as bitmaps, as a Word report and as a CSV table. The bitmap export
' and the report run the same two sweeps. The first goes over every envelope and reference stress
' of the totals. The second goes over every envelope, phase and reference stress. Each step
' restores the default chart settings, builds the chart, copies it into a 694 by 383 bitmap and
' then redraws the chart. File names and report headings are read from the label arrays that
' InitializeLanguage fills, so it must have run before any export.
Imports PontiEC4.SoftFunctions
Imports PontiEC4.Types
Imports PontiEC4.SezioneGeneric
Imports PontiEC4.LineeInfluenza
Imports PontiEC4.FunzioniGrafiche

Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

#Region " Esportazioni grafica e Report "
    ''' <summary>
    ''' Writes 112 bitmaps into the chosen folder. The first 16 come from the totals sweep (4
    ''' envelopes by 4 reference stresses) and the next 96 from the phase sweep (4 by 6 by 4). The
    ''' running count prefixes each file name, so the files list in sweep order. For example,
    ''' envelope 1 with combSoll 2 in the first sweep gets number 1×4+2 = 6.
    ''' </summary>
    Private Sub ExportBMPDesignComb(ByVal path As String)
        Dim count As Integer = 0
        For envelope As Integer = 0 To 3
            For combSoll As Integer = 0 To 3
                Dim isollpl As Integer
                ' Reference stresses 0 and 1 pick plot label 1, and 2 and 3 pick plot label 2. So
                ' MsgSollPlot entries 0 and 3 never appear in these names.
                If combSoll = 0 Or combSoll = 1 Then
                    isollpl = 1
                ElseIf combSoll = 2 Or combSoll = 3 Then
                    isollpl = 2
                End If
                ImpostazioniDefaultGrafico()
                SollecitazioniTotali(envelope, combSoll, isollpl)
                Dim bmp As New Bitmap(694, 383)
                Grafico.EsportaImg(bmp)
                ' The name is count, envelope, reference stress and plot label joined by
                ' underscores, e.g. "6_<envelope 1>_<sollrif 2>_<sollplot 2>.bmp". It is appended
                ' to the folder with a forward slash.
                Dim bmpname As String = path & "/" & CStr(count) & "_" & MsgEnvelope(envelope) & "_" & MsgSollRif(combSoll) & "_" & MsgSollPlot(isollpl) & ".bmp"
                bmp.Save(bmpname, System.Drawing.Imaging.ImageFormat.Bmp)
                Grafico.Redraw()
                count += 1
            Next
        Next
        ' The count carries on from 16, so a file's number is 16 + envelope×24 + phase×4 +
        ' combSoll. For example, envelope 0, phase 1, combSoll 3 gives 16+0+4+3 = 23.
        For envelope As Integer = 0 To 3
            For phase As Integer = 0 To 5
                For combSoll As Integer = 0 To 3
                    Dim isollpl As Integer
                    If combSoll = 0 Or combSoll = 1 Then
                        isollpl = 1
                    ElseIf combSoll = 2 Or combSoll = 3 Then
                        isollpl = 2
                    End If
                    ImpostazioniDefaultGrafico()
                    ' Same step as the totals sweep, except that Sollecitazioni also takes the
                    ' phase, and the phase label is added to the file name.
                    Sollecitazioni(envelope, phase, combSoll, isollpl)
                    Dim bmp As New Bitmap(694, 383)
                    Grafico.EsportaImg(bmp)
                    Dim bmpname As String = path & "/" & CStr(count) & "_" & MsgEnvelope(envelope) & "_" & MsgFase(phase) & "_" & MsgSollRif(combSoll) & "_" & MsgSollPlot(isollpl) & ".bmp"
                    bmp.Save(bmpname, System.Drawing.Imaging.ImageFormat.Bmp)
                    Grafico.Redraw()
                    count += 1
                Next
            Next
        Next
    End Sub

    Private Sub ToolStripMenuEsportaGraficiSoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuEsportaGraficiSoll.Click
        Dim FolderName1 As New FolderBrowserDialog
        ' Cancelling the folder dialog exports nothing.
        If FolderName1.ShowDialog(Me) = DialogResult.OK Then
            ExportBMPDesignComb(FolderName1.SelectedPath)
        End If
    End Sub

    Private Sub CreateDesignCombRepToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateDesignCombRepToolStripMenuItem.Click
        CreateDesignCombReport()
    End Sub

    ''' <summary>
    ''' Builds a Word document from the Report.dot template in the application's Modelli folder. It
    ''' has two heading-1 sections with the same charts, in the same order, as the bitmap export.
    ''' Each chart gets a heading-2 caption, then the pasted image, then two empty paragraphs.
    ''' </summary>
    Public Sub CreateDesignCombReport()
        Dim File As New SaveFileDialog
        ' An empty CurrentDirectory setting falls back to the process's current directory.
        If Len(My.Settings.CurrentDirectory) > 0 Then
            File.InitialDirectory = My.Settings.CurrentDirectory
        Else
            File.InitialDirectory = IO.Directory.GetCurrentDirectory
        End If
        File.Filter = My.Resources.FileDialog_FilterDOC
        ' GetFileName drops any folder part of the project name, so the dialog opens in
        ' InitialDirectory with only the suggested file name.
        File.FileName = IO.Path.GetFileName(CType(Me.MdiParent, FormPrincipale).NomeProgettoNoExtension & My.Resources.FormGrafici_Msg72)
        If File.ShowDialog(Me) = DialogResult.OK Then
            ' Word is driven late-bound through an Object, so every member call below is resolved
            ' at run time.
            Dim objWord As Object = CreateObject("word.application", "")
            objWord.Documents.Open(CType(Me.MdiParent, FormPrincipale).RefAppPath & "\Modelli\Report.dot")
            ' The template is saved under the chosen name straight away. The Save near the end
            ' then writes to that file and leaves the template untouched.
            objWord.ActiveDocument.SaveAs(File.FileName)
            ' Word is shown while the report is filled, so each heading and image appears as it is
            ' typed and pasted.
            objWord.visible = True
            objWord.Selection.TypeParagraph()
            objWord.Selection.TypeParagraph()
            objWord.Selection.Style = "Titolo 1"
            objWord.Selection.TypeText(My.Resources.FormGrafici_Msg71)
            objWord.Selection.TypeParagraph()
            For envelope As Integer = 0 To 3
                For combSoll As Integer = 0 To 3
                    Dim isollpl As Integer
                    If combSoll = 0 Or combSoll = 1 Then
                        isollpl = 1
                    ElseIf combSoll = 2 Or combSoll = 3 Then
                        isollpl = 2
                    End If
                    ImpostazioniDefaultGrafico()
                    SollecitazioniTotali(envelope, combSoll, isollpl)
                    Dim bmp As New Bitmap(694, 383)
                    Grafico.EsportaImg(bmp)
                    ' The image reaches Word through the clipboard. Whatever the clipboard held
                    ' before is replaced, and after the run it holds the last chart.
                    Clipboard.SetImage(bmp)
                    objWord.Selection.Style = "Titolo 2"
                    ' Captions join the labels with ". " instead of the underscores used in the
                    ' bitmap file names.
                    objWord.Selection.TypeText(MsgEnvelope(envelope) & ". " & MsgSollRif(combSoll))
                    objWord.Selection.TypeParagraph()
                    objWord.Selection.Paste()
                    objWord.Selection.TypeParagraph()
                    objWord.Selection.TypeParagraph()
                    Grafico.Redraw()
                Next
            Next
            ' A break separates the totals section from the phase section, which gets its own
            ' heading-1 title on the next lines.
            objWord.Selection.InsertBreak(Type:=7)
            objWord.Selection.Style = "Titolo 1"
            objWord.Selection.TypeText(My.Resources.FormGrafici_Msg57)
            objWord.Selection.TypeParagraph()
            For envelope As Integer = 0 To 3
                For phase As Integer = 0 To 5
                    For combSoll As Integer = 0 To 3
                        Dim isollpl As Integer
                        If combSoll = 0 Or combSoll = 1 Then
                            isollpl = 1
                        ElseIf combSoll = 2 Or combSoll = 3 Then
                            isollpl = 2
                        End If
                        ImpostazioniDefaultGrafico()
                        Sollecitazioni(envelope, phase, combSoll, isollpl)
                        Dim bmp As New Bitmap(694, 383)
                        Grafico.EsportaImg(bmp)
                        Clipboard.SetImage(bmp)
                        objWord.Selection.Style = "Titolo 2"
                        ' Phase captions add the phase label between the envelope and the
                        ' reference stress, which makes 96 captioned charts in this section.
                        objWord.Selection.TypeText(MsgEnvelope(envelope) & ". " & MsgFase(phase) & ". " & MsgSollRif(combSoll))
                        objWord.Selection.TypeParagraph()
                        objWord.Selection.Paste()
                        objWord.Selection.TypeParagraph()
                        objWord.Selection.TypeParagraph()
                        Grafico.Redraw()
                    Next
                Next
            Next
            ' After saving, the document is closed.
            objWord.ActiveDocument.Save()
            objWord.ActiveDocument.Close()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Saves only the chart as currently shown, at the same 694 by 383 size as the batch exports.
    ''' The suggested name is the project name with ".bmp".
    ''' </summary>
    Private Sub SalvaGraficoCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaGraficoCorrenteToolStripMenuItem.Click
        Dim Path As String
        Dim File As New SaveFileDialog
        Dim RifApp As FormPrincipale = CType(Me.MdiParent, FormPrincipale)
        If Len(My.Settings.CurrentDirectory) > 0 Then
            File.InitialDirectory = My.Settings.CurrentDirectory
        Else
            File.InitialDirectory = IO.Directory.GetCurrentDirectory
        End If
        File.Filter = My.Resources.FileDialog_FilterBmp
        File.FileName = RifApp.NomeProgettoNoExtension & ".bmp"
        If File.ShowDialog(Me) = DialogResult.OK Then
            Path = File.FileName
            Dim bmp As New Bitmap(694, 383)
            Grafico.EsportaImg(bmp)
            bmp.Save(Path, System.Drawing.Imaging.ImageFormat.Bmp)
        End If
        RifApp = Nothing
    End Sub

    ''' <summary>
    ''' Loads the localized strings from the resources into the lookup arrays. The Language argument
    ''' is not read here; the resource manager's current culture decides which text is returned.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Language As String)
        Msg(0) = My.Resources.FormGrafici_Msg0
        Msg(1) = My.Resources.FormGrafici_Msg1
        Msg(2) = My.Resources.FormGrafici_Msg2
        Msg(3) = My.Resources.FormGrafici_Msg3
        Msg(4) = My.Resources.FormGrafici_Msg4
        Msg(5) = My.Resources.FormGrafici_Msg5
        Msg(6) = My.Resources.FormGrafici_Msg6
        Msg(7) = My.Resources.FormGrafici_Msg7
        Msg(8) = My.Resources.FormGrafici_Msg8
        Msg(9) = My.Resources.FormGrafici_Msg9
        Msg(10) = My.Resources.FormGrafici_Msg10
        Msg(11) = My.Resources.FormGrafici_Msg11
        Msg(12) = My.Resources.FormGrafici_Msg12
        Msg(13) = My.Resources.FormGrafici_Msg13
        Msg(14) = My.Resources.FormGrafici_Msg14
        Msg(15) = My.Resources.FormGrafici_Msg15
        Msg(16) = My.Resources.FormGrafici_Msg16
        Msg(17) = My.Resources.FormGrafici_Msg17
        Msg(18) = My.Resources.FormGrafici_Msg18
        Msg(19) = My.Resources.FormGrafici_Msg19
        Msg(20) = My.Resources.FormGrafici_Msg20
        Msg(21) = My.Resources.FormGrafici_Msg21
        Msg(22) = My.Resources.FormGrafici_Msg22
        Msg(23) = My.Resources.FormGrafici_Msg23
        Msg(24) = My.Resources.FormGrafici_Msg24
        Msg(25) = My.Resources.FormGrafici_Msg25
        Msg(26) = My.Resources.FormGrafici_Msg26
        Msg(27) = My.Resources.FormGrafici_Msg27
        Msg(28) = My.Resources.FormGrafici_Msg28
        Msg(29) = My.Resources.FormGrafici_Msg29
        Msg(30) = My.Resources.FormGrafici_Msg30
        Msg(31) = My.Resources.FormGrafici_Msg31
        Msg(32) = My.Resources.FormGrafici_Msg32
        Msg(33) = My.Resources.FormGrafici_Msg33
        Msg(34) = My.Resources.FormGrafici_Msg34
        Msg(35) = My.Resources.FormGrafici_Msg35
        Msg(36) = My.Resources.FormGrafici_Msg36
        Msg(37) = My.Resources.FormGrafici_Msg37
        Msg(38) = My.Resources.FormGrafici_Msg38
        Msg(39) = My.Resources.FormGrafici_Msg39
        Msg(40) = My.Resources.FormGrafici_Msg40
        Msg(41) = My.Resources.FormGrafici_Msg41
        Msg(42) = My.Resources.FormGrafici_Msg42
        Msg(43) = My.Resources.FormGrafici_Msg43
        Msg(44) = My.Resources.FormGrafici_Msg44
        Msg(45) = My.Resources.FormGrafici_Msg45
        Msg(46) = My.Resources.FormGrafici_Msg46
        Msg(47) = My.Resources.FormGrafici_Msg47
        Msg(48) = My.Resources.FormGrafici_Msg48
        Msg(49) = My.Resources.FormGrafici_Msg49
        Msg(50) = My.Resources.FormGrafici_Msg50
        Msg(51) = My.Resources.FormGrafici_Msg51
        Msg(52) = My.Resources.FormGrafici_Msg52
        Msg(53) = My.Resources.FormGrafici_Msg53
        Msg(54) = My.Resources.FormGrafici_Msg54
        Msg(55) = My.Resources.FormGrafici_Msg55
        Msg(56) = My.Resources.FormGrafici_Msg56
        Msg(57) = My.Resources.FormGrafici_Msg57
        Msg(58) = My.Resources.FormGrafici_Msg58
        Msg(59) = My.Resources.FormGrafici_Msg59
        Msg(60) = My.Resources.FormGrafici_Msg60
        Msg(61) = My.Resources.FormGrafici_Msg61
        Msg(62) = My.Resources.FormGrafici_Msg62
        Msg(63) = My.Resources.FormGrafici_Msg63
        Msg(64) = My.Resources.FormGrafici_Msg64
        Msg(65) = My.Resources.FormGrafici_Msg65
        Msg(66) = My.Resources.FormGrafici_Msg66
        Msg(67) = My.Resources.FormGrafici_Msg67
        Msg(68) = My.Resources.FormGrafici_Msg68
        Msg(69) = My.Resources.FormGrafici_Msg69
        Msg(70) = My.Resources.FormGrafici_Msg70
        Msg(71) = My.Resources.FormGrafici_Msg71
        Msg(73) = My.Resources.FormGrafici_Msg73

        ' The envelope labels are indexed 0 to 3 like the envelope loops. The phase labels, 0 to
        ' 5, follow the phase loop, and the reference-stress labels, 0 to 3, follow combSoll.
        MsgEnvelope(0) = My.Resources.FormGrafici_MsgEnvelope0
        MsgEnvelope(1) = My.Resources.FormGrafici_MsgEnvelope1
        MsgEnvelope(2) = My.Resources.FormGrafici_MsgEnvelope2
        MsgEnvelope(3) = My.Resources.FormGrafici_MsgEnvelope3

        MsgFase(0) = My.Resources.FormGrafici_MsgFase0
        MsgFase(1) = My.Resources.FormGrafici_MsgFase1
        MsgFase(2) = My.Resources.FormGrafici_MsgFase2
        MsgFase(3) = My.Resources.FormGrafici_MsgFase3
        MsgFase(4) = My.Resources.FormGrafici_MsgFase4
        MsgFase(5) = My.Resources.FormGrafici_MsgFase5

        MsgSollRif(0) = My.Resources.FormGrafici_MsgSollRif0
        MsgSollRif(1) = My.Resources.FormGrafici_MsgSollRif1
        MsgSollRif(2) = My.Resources.FormGrafici_MsgSollRif2
        MsgSollRif(3) = My.Resources.FormGrafici_MsgSollRif3

        ' Only entries 1 and 2 of MsgSollPlot are reached by the exports in this file, through
        ' isollpl.
        MsgSollPlot(0) = My.Resources.FormGrafici_MsgSollPlot0
        MsgSollPlot(1) = My.Resources.FormGrafici_MsgSollPlot1
        MsgSollPlot(2) = My.Resources.FormGrafici_MsgSollPlot2
        MsgSollPlot(3) = My.Resources.FormGrafici_MsgSollPlot3
    End Sub

#Region " Esportazione Ritiro EC2 "
    ''' <summary>
    ''' Writes the data grid behind the selected chart as CSV. The first line is the chart's short
    ''' title, the second the quoted headers of the visible columns, and then one quoted line per
    ''' grid row.
    ''' </summary>
    Private Sub ExportToolStripMenuItem_Click( _
                              ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles ExportToolStripMenuItem.Click

        Dim File As New SaveFileDialog
        If Len(My.Settings.CurrentDirectory) > 0 Then
            File.InitialDirectory = My.Settings.CurrentDirectory
        Else
            File.InitialDirectory = IO.Directory.GetCurrentDirectory
        End If
        File.Filter = My.Resources.FileDialog_FilterCSV
        ' The suggested name is the project name, an underscore, the short title of the chart
        ' selected in the combo box, and ".csv".
        File.FileName = IO.Path.GetFileName( _
            CType(Me.MdiParent, FormPrincipale).NomeProgettoNoExtension) & "_" & _
            ShortGraphTitle(CmbListaGrafici.SelectedIndex) & ".csv"
        If File.ShowDialog(Me) = DialogResult.OK Then
            Dim Path As String = File.FileName
            Dim objFSO, MyFile
            ' The file is written through the scripting FileSystemObject. The True argument to
            ' createTextFile overwrites an existing file of the same name.
            objFSO = CreateObject("Scripting.FileSystemObject")
            MyFile = objFSO.createTextFile(Path, True)
            MyFile.writeline(ShortGraphTitle(CmbListaGrafici.SelectedIndex))

            Dim testo As String = ""
            For j As Integer = 0 To DGVXYgrafico.Columns.Count - 1
                ' Hidden columns are skipped in both the header and the rows, so their counts stay
                ' in step. Each field is quoted, as headers such as "Sig0,Mmax (N/mm^2)" hold commas.
                If DGVXYgrafico.Columns(j).Visible Then
                    If j = DGVXYgrafico.Columns.Count - 1 Then
                        testo = testo & """" & DGVXYgrafico.Columns(j).HeaderText & """"
                    Else
                        testo = testo & """" & DGVXYgrafico.Columns(j).HeaderText & ""","
                    End If
                End If
            Next
            MyFile.writeline(testo)
            ' The loop ends at RowCount - 2, so the grid's last row is never written.
            For r As Integer = 0 To DGVXYgrafico.RowCount - 2
                Dim Row As String = ""
                For i As Integer = 0 To DGVXYgrafico.Columns.Count - 1
                    If DGVXYgrafico.Columns(i).Visible Then
                        If i = DGVXYgrafico.Columns.Count - 1 Then
                            ' Values keep the grid's text and are quoted, so a decimal comma of the
                            ' culture stays inside its field.
                            Row &= """" & DGVXYgrafico.Item(i, r).Value & """"
                        Else
                            ' A cell whose Value is Nothing is concatenated as an empty string, so
                            ' it becomes an empty quoted field.
                            Row &= """" & DGVXYgrafico.Item(i, r).Value & ""","
                        End If
                    End If
                Next
                MyFile.writeline(Row)
            Next

            'Chiude file
            MsgBox(My.Resources.FormEsportaRitiroLorvilor_Msg2, MsgBoxStyle.Information, NomeApp)
            MyFile.close()
            MyFile = Nothing
        Else
            ' Cancelling the save dialog writes nothing and only shows this message.
            MsgBox(My.Resources.FormEsportaRitiroLorvilor_Msg4, MsgBoxStyle.Information, NomeApp)
        End If
    End Sub
#End Region
End Class
