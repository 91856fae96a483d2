Partial Public Class FormPrincipale

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both export handlers open the same form and differ only in the target string passed,
    ''' "LORVILOR" here and "SAP2000" below; each click opens another window.
    ''' </summary>
    Private Sub MnuEsportaLorvilor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEsportaLorvilor.Click
        Dim frmEsporta As New FormEsportaSezioniLorvilor("LORVILOR")
        frmEsporta.MdiParent = Me
        frmEsporta.Show()
    End Sub

    Private Sub MnuEsportaSAP2000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEsportaSAP2000.Click
        Dim frmEsporta As New FormEsportaSezioniLorvilor("SAP2000")
        frmEsporta.MdiParent = Me
        frmEsporta.Show()
    End Sub

    ''' <summary>
    ''' This export form is given the current language instead of a target name.
    ''' </summary>
    Private Sub MnuEsportaVarTermLorvilor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEsportaVarTermLorvilor.Click
        Dim frmEsportaRitiro As New FormEsportaRitiroLorvilor(Lingua)
        frmEsportaRitiro.MdiParent = Me
        frmEsportaRitiro.Show()
    End Sub

    Private Sub MnuImportaSoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuImportaSoll.Click
        Dim OpenFileDialog As New OpenFileDialog
        ' Len of Nothing is 0, so an unset setting also falls back to the process's current
        ' directory.
        If Len(My.Settings.CurrentDirectory) > 0 Then
            OpenFileDialog.InitialDirectory = My.Settings.CurrentDirectory
        Else
            OpenFileDialog.InitialDirectory = IO.Directory.GetCurrentDirectory
        End If
        OpenFileDialog.Filter = My.Resources.FileDialog_FilterXls
        ' Cancelling the dialog leaves the loads and the recalculation flag untouched.
        If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then
            frmSollec.GetSollecitazioniExcel(OpenFileDialog.FileName)
            ' Set only after GetSollecitazioniExcel returns, so an import that throws leaves the
            ' flag as it was.
            NecessarioRicalcolo = True
        End If
    End Sub

    Private Sub FileTipoImportSollTSMnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTipoImportSollTSMnuItem.Click
        ' The template lists the sections of SezioneF1, which GetDatiDiInput fills from the input screens.
        GetDatiDiInput()
        ' Each click opens a separate template window; earlier ones stay open.
        Dim frmFileTipo As New FormCreaFileTipoInpSoll
        frmFileTipo.MdiParent = Me
        frmFileTipo.Show()
    End Sub

End Class
