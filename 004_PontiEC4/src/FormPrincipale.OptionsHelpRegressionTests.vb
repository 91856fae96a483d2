Imports System.IO

Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim frmOptions As New FormOptions(Lingua, frmMateriali.ClsPermInput)
        frmOptions.MdiParent = Me
        frmOptions.Show()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click, HelpToolStripButton.Click
        Funzioni.OpenHelp(RefAppPath & My.Resources.FormPrincipale_PathFileHelp, 0)
    End Sub

    Private Sub RegTestsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegTestsToolStripMenuItem.Click
        Dim lFolderDialog As New FolderBrowserDialog
        If lFolderDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim lDiffer As String = RegressionTests(lFolderDialog.SelectedPath, Function(i, o) PontiEC4_Cli_Engine(i, o))
            MsgBox(If(lDiffer = "", "Every result matches the stored one.", "Results that differ from the stored ones:" & vbLf & lDiffer), MsgBoxStyle.Information, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Runs every input file (*.csv) of Folder through Engine (PontiEC4_Cli_Engine) and lists
    ''' those whose report differs from the one stored beside them (same name, extension .txt).
    ''' </summary>
    Friend Function RegressionTests(ByVal Folder As String, ByVal Engine As Func(Of String, String, Boolean)) As String
        Dim lDiffer As New List(Of String)
        For Each lInput As String In Directory.GetFiles(Folder, "*.csv")
            Dim lStored As String = Path.ChangeExtension(lInput, ".txt")
            Dim lOutput As String = Path.GetTempFileName()
            If Not Engine(lInput, lOutput) OrElse Not File.Exists(lStored) OrElse TestoReport(lOutput) <> TestoReport(lStored) Then
                lDiffer.Add(Path.GetFileName(lInput))
            End If
            File.Delete(lOutput)
        Next
        Return String.Join(vbLf, lDiffer)
    End Function

    ' The report without the lines that name the report file (its first line, repeated above each table).
    Private Function TestoReport(ByVal NFile As String) As String
        Dim lRighe() As String = File.ReadAllLines(NFile)
        Return String.Join(vbLf, lRighe.Where(Function(r) r <> lRighe(0)))
    End Function

End Class
