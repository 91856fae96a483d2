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

    ''' <summary>
    ''' Runs every input file of a folder through PontiEC4_Cli_Engine and lists those whose text
    ''' report differs from the one stored beside them (same name, extension .txt).
    ''' </summary>
    Private Sub RegTestsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegTestsToolStripMenuItem.Click
        Dim lFolderDialog As New FolderBrowserDialog
        If lFolderDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim lDiffer As String = RegressionTests(lFolderDialog.SelectedPath)
            MsgBox(If(lDiffer = "", "Every result matches the stored one.", "Results that differ from the stored ones:" & vbLf & lDiffer), MsgBoxStyle.Information, NomeApp)
        End If
    End Sub

    Friend Function RegressionTests(ByVal Folder As String) As String
        Dim lDiffer As New List(Of String)
        For Each lInput As String In Directory.GetFiles(Folder, "*.csv")
            Dim lStored As String = Path.ChangeExtension(lInput, ".txt")
            Dim lOutput As String = Path.GetTempFileName()
            If Not PontiEC4_Cli_Engine(lInput, lOutput) OrElse Not File.Exists(lStored) OrElse File.ReadAllText(lOutput) <> File.ReadAllText(lStored) Then
                lDiffer.Add(Path.GetFileName(lInput))
            End If
            File.Delete(lOutput)
        Next
        Return String.Join(vbLf, lDiffer)
    End Function

End Class
