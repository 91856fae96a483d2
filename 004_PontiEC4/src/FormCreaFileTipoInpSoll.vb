' Builds an Excel workbook from a template and lists the main form's sections in it. The save path
' comes from the file-name label, which Load fills with a default and the dialog button can
' replace. OK drives Excel through late binding, so the Excel calls are checked only at run time.
' It opens the template, saves it at once, writes rows into the four limit-state sheets and saves
' again. The sections, project name and application path all come from the MDI parent
' FormPrincipale.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Public Class FormCreaFileTipoInpSoll

    ''' <summary>
    ''' The label changes only when the dialog returns OK, so Cancel keeps the previous path.
    ''' </summary>
    Private Sub CmdNomeFileVbs_Click(sender As Object, e As EventArgs) Handles CmdNomeFileXls.Click
        Dim M_Dialog As New SaveFileDialog

        Dim Frm As FormPrincipale = MdiParent
        Dim startPath As String = IO.Directory.GetCurrentDirectory  ' -------- Punto di partenza perche non incontro il problema su file .mdf  quando il valore Copy to output directory e Do not copy

        M_Dialog.InitialDirectory = startPath
        M_Dialog.Filter = My.Resources.FileDialog_FilterXls
        M_Dialog.FileName = IO.Path.GetFileName(Frm.NomeProgettoNoExtension & My.Resources.FormCreaFileTipoInpSoll_Msg1)

        If M_Dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            LblNomeFile.Text = M_Dialog.FileName
        End If

        Frm = Nothing
    End Sub

    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click
        Dim Frm As FormPrincipale = MdiParent

        Dim app As Object = New Excel.Application 'variabile dichiarata popolata che punta ad applicazione di Excel
        Try
        Dim PathXls As String = Frm.RefAppPath & My.Resources.TemplatesFolder & "\" & My.Resources.FormInpSollecitazioni_TemplateXls
        ' Adding from a template path gives a new workbook based on the template; SaveAs then
        ' fixes the path that the later wb.save writes to.
        Dim wb As Object = app.Workbooks.Add(PathXls)

        app.visible = False
        wb.saveas(LblNomeFile.Text)

        ' With no sections the file is still saved and closed, unfilled, and the other message is
        ' shown.
        If Frm.SezioneF1.Count > 0 Then

            Dim sheetscol As Object = wb.sheets
            Dim aRes() As String = {My.Resources.FormInpSollecitazioni_MomentMax, My.Resources.FormInpSollecitazioni_MomentMin, My.Resources.FormInpSollecitazioni_ShearMax, My.Resources.FormInpSollecitazioni_ShearMin}
            Dim aTrav() As String = {My.Resources.FormInpSollecitazioni_Phase1, My.Resources.FormInpSollecitazioni_Phase2a, My.Resources.FormInpSollecitazioni_Phase2b, My.Resources.FormInpSollecitazioni_Phase2c, My.Resources.FormInpSollecitazioni_Phase3a, My.Resources.FormInpSollecitazioni_Phase3b}

            For j As Integer = 1 To sheetscol.count


                ' Only sheets whose names match one of the four limit-state resource names are
                ' filled; other sheets stay as in the template.
                If sheetscol(j).name = My.Resources.FormInpSollecitazioni_LS0 Or sheetscol(j).name = My.Resources.FormInpSollecitazioni_LS1 Or sheetscol(j).name = My.Resources.FormInpSollecitazioni_LS2 Or sheetscol(j).name = My.Resources.FormInpSollecitazioni_LS3 Then

                    ' Each sheet starts again at row 3; with 2 sections a sheet gets 6 × 4 × 2 =
                    ' 48 rows, rows 3 to 50, ordered by phase, then result, then section. Columns
                    ' 2 and 3 are left empty.
                    Dim CurRig As Integer = 3

                    For k1 As Integer = 0 To 5
                        For k3 = 0 To 3

                            LblInfoScrittura.Text = My.Resources.FormCreaFileTipoInpSoll_Msg2 & "   " & sheetscol(j).name & "  " & aTrav(k1) & "  " & aRes(k3)

                            For k = 0 To Frm.SezioneF1.Count - 1

                                sheetscol(j).Cells(CurRig, 1).value = Frm.SezioneF1(k).Nome
                                sheetscol(j).Cells(CurRig, 4).value = aRes(k3)
                                sheetscol(j).Cells(CurRig, 5).value = aTrav(k1)
                                CurRig = CurRig + 1
                            Next

                        Next
                    Next


                End If

            Next
            sheetscol = Nothing
            MsgBox(My.Resources.FormCreaFileTipoInpSoll_Msg3, MsgBoxStyle.Information, Frm.NomeApp)
        Else
            MsgBox(My.Resources.FormCreaFileTipoInpSoll_Msg4, MsgBoxStyle.Information, Frm.NomeApp)
        End If

        LblInfoScrittura.Text = My.Resources.FormCreaFileTipoInpSoll_Msg5
        wb.save()
        wb.close()
        app.quit()
        wb = Nothing
        app = Nothing
        Frm = Nothing
        Finally
            ' This quits Excel when an exception skips the normal path; on success app is already
            ' Nothing, so quit is not called twice.
            If app IsNot Nothing Then app.quit()
        End Try
    End Sub

    
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub FormCreaFileTipoInpSoll_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Clears the progress text each time the form is activated.
        LblInfoScrittura.Text = " "
    End Sub

    Private Sub FormCreaFileTipoInpSoll_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Frm As FormPrincipale = MdiParent
        ' The default path holds no folder, only the project name plus the suffix.
        LblNomeFile.Text = Frm.NomeProgettoNoExtension & My.Resources.FormCreaFileTipoInpSoll_Msg1
        Frm = Nothing
    End Sub
End Class
