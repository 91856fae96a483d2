' Runs the File and Window menus of the main MDI form. New and Open work only after two licence
' checks on Protezione: HASP_CHECK, then PcAbilitato. New builds a default project path and opens
' the project windows through BuildShowForms; Open asks for a file and passes it to ApreProgetto.
' Save As and Exit keep the shared fields NomeProgetto and NomeProgettoNoExtension, the title bar
' and the MRU list in step. The remaining handlers toggle the tool and status bars or arrange the
' child windows.
Imports System.io
Imports System.Math
Imports System.ComponentModel


Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    '  Inserire una delle due tipologie di protezioni: cheaKey o Hardlock
    '  Rispetto alla Hardlock la CheaKey ha dei ritardi nell'avviare il programma

    '8-10-15
    '===Integrazione Protezione HardWare con "HASP" - Classe Mod_HASP - BEGIN====================================================
    'Impostare Cheakey nel progetto PontiEC4 approvato in riunione il 9-4-13
    '===Integrazione Protezione HardWare - Classe Mod_HASP - END======================================================================

    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click
        '26-2-16b
        If Protezione.HASP_CHECK Then
            ' When HASP_CHECK succeeds but PcAbilitato is false, this handler does nothing and
            ' shows no message.
            If Protezione.PcAbilitato Then
                '6-10-15
                Dim nomeDirectoryChieveHW As String
                ' With LorvilorLicensing the default project goes in the folder of the licence key
                ' file; with any other licence type it goes in the executable's folder.
                If TypeOf Protezione Is LorvilorLicensing Then
                    'caso protezione HW ALHA
                    Dim lorvilorLic As LorvilorLicensing = DirectCast(Protezione, LorvilorLicensing)
                    ' The path comes from the licence object's key file, so the default project is
                    ' created beside that file rather than beside the executable.
                    nomeDirectoryChieveHW = io.Path.GetDirectoryName(lorvilorLic.m_keyFilePath)
                Else
                    'caso protezione HW CHEA (e Vecchia ALHA)
                    nomeDirectoryChieveHW = io.Path.GetDirectoryName(Application.ExecutablePath)
                End If
                ' The counter makes each new default name different within a session: with
                ' ContatoreNuoviPorgetti at 3, the name becomes the folder plus "\PontiEc4_3",
                ' then ".csv" is added.
                NomeProgettoNoExtension = nomeDirectoryChieveHW & "\PontiEc4_" & ContatoreNuoviPorgetti
                ContatoreNuoviPorgetti += 1
                NomeProgetto = NomeProgettoNoExtension & ".csv"
                Me.Text = "Ponti EC4   (" + NomeProgetto + ")"

                ' The child windows must exist before the iteration settings below are assigned
                ' and the MRU list is disabled.
                BuildShowForms()

                '17-11-14 Essendo in ambiente Italiano, RESTITUISCE ZERO perchè return integer ed usa il punto (.)
                'anzichè la virgola (,) come prechè
                NumMaxIt = 5
                ErroreIt = 3
                EnabledMRUFileList(False)

                '6-10-15
                If Now <= Protezione.ExpireDate And DateDiff(DateInterval.Day, Now, Protezione.ExpireDate) < 7 Then
                    ' The notice appears only when the expiry date has not passed and fewer than
                    ' seven day boundaries remain before it; the day count is printed negated in
                    ' front of the resource text.
                    MsgBox(-DateDiff(DateInterval.Day, Now, Protezione.ExpireDate) & " " & My.Resources.FormPrincipale_Msg7, MsgBoxStyle.Information, Application.ProductName)
                End If
                '6-10-15b fine
            End If
            '6-10-15 fine
        Else
            ' Only these two licence types get the "PC not enabled" message; a failed HASP_CHECK
            ' with any other type gives no feedback.
            If TypeOf Protezione Is LorvilorLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)

            ElseIf TypeOf Protezione Is TeldezoNewLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)
            End If
        End If
        '26-2-16b fine
    End Sub 'ShowNewForm

    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        '26-2-16b
        If Protezione.HASP_CHECK Then
            If Protezione.PcAbilitato Then
                '6-10-15
                IsClosing = False
                ' IsClosing is cleared first so that handlers checking it treat this as a normal
                ' session and not a shutdown.
                Dim OpenFileDialog As New  _
                    OpenFileDialog
                ' In VB, Len returns 0 for Nothing as well as for "", so an unset setting also
                ' falls back to the process's current directory.
                If Len(My.Settings.CurrentDirectory) > 0 Then
                    OpenFileDialog.InitialDirectory = My.Settings.CurrentDirectory
                Else
                    OpenFileDialog.InitialDirectory = IO.Directory.GetCurrentDirectory
                End If
                OpenFileDialog.Filter = My.Resources.FormPrincipale_Msg3

                If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then
                    Dim lNomeProg As String
                    lNomeProg = OpenFileDialog.FileName
                    ' ApreProgetto receives the full path chosen in the dialog; cancelling the
                    ' dialog skips it, but the expiry check below still runs.
                    ApreProgetto(lNomeProg)
                End If

                '6-10-15
                If Now <= Protezione.ExpireDate And DateDiff(DateInterval.Day, Now, Protezione.ExpireDate) < 7 Then
                    MsgBox(-DateDiff(DateInterval.Day, Now, Protezione.ExpireDate) & " " & My.Resources.FormPrincipale_Msg7, MsgBoxStyle.Information, Application.ProductName)
                End If
                '6-10-15b fine
            End If
        Else
            If TypeOf Protezione Is LorvilorLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)

            ElseIf TypeOf Protezione Is TeldezoNewLicensing Then
                MsgBox(Protezione.MsgPcNonAbilitato, MsgBoxStyle.Critical, NomeApp)
            End If
            '6-10-15 fine
        End If
        '26-2-16b fine
    End Sub 'OpenFile

    ''' <summary>
    ''' Creates the seven child windows of one project, each given the current language and parented
    ''' to this form. New calls it, and it is Friend so other parts of the class can call it too. It
    ''' then switches the menus to project-open mode.
    ''' </summary>
    Friend Sub BuildShowForms()

        Me.frmMateriali = New FormInpMateriali(lingua)
        frmMateriali.MdiParent = Me

        Me.frmGeometria = New FormInpGeometria(lingua)
        frmGeometria.MdiParent = Me

        Me.frmSollec = New FormInpSollecitazioni(lingua)
        frmSollec.MdiParent = Me

        Me.frmOutput = New FormOutput(lingua)
        frmOutput.MdiParent = Me

        Me.frmRiepilogo = New FormOutRiepilogo(lingua)
        frmRiepilogo.MdiParent = Me

        Me.frmReport = New FormReport(lingua)
        frmReport.MdiParent = Me

        Me.frmFessurazione = New FormOutFessurazione(lingua)
        frmFessurazione.MdiParent = Me

        '------Form di Input
        Service.InitializeLanguage(lingua)

        frmReport.Show()
        frmFessurazione.Show()
        frmRiepilogo.Show()
        frmOutput.Show()
        frmSollec.Show()
        frmGeometria.Show()
        ' The children are shown in reverse order, so the materials input window is shown last and
        ' ends up as the active child on top.
        frmMateriali.Show()

        '-----di FormPrincipale
        NewToolStripMenuItem.Enabled = False
        NewToolStripButton.Enabled = False
        OpenToolStripMenuItem.Enabled = False
        OpenToolStripButton.Enabled = False

        SaveAsToolStripMenuItem.Enabled = True 'Saranno disattivate con new Project ed attivate in apertura di file Input-Data
        SaveToolStripMenuItem.Enabled = True
        CloseToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True
        MnuImportaSoll.Enabled = True
        RiepDatiGeomTSMnuItem.Enabled = True
        DTEqToolStripMenuItem.Enabled = True
        CalcBeffToolStripMenuItem.Enabled = True
        FileTipoImportSollTSMnuItem.Enabled = True
        BoltConnecToolStripMenuItem.Enabled = True
        CloseToolStripMenuItem.Enabled = True

        HmetToolStripMenuItem.Enabled = True
    End Sub


    ''' <summary>
    ''' Writes the project under a name the user picks, then adopts that name as the current
    ''' project.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim lSaveFileDialog As New SaveFileDialog
        ' Unlike OpenFile, this uses the stored directory with no fallback when it is empty.
        lSaveFileDialog.InitialDirectory = My.Settings.CurrentDirectory
        lSaveFileDialog.Filter = My.Resources.FormPrincipale_Msg3
        lSaveFileDialog.FileName = io.Path.GetFileName(NomeProgetto)
        If lSaveFileDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim nomeProg As String = lSaveFileDialog.FileName
            My.Settings.CurrentDirectory = io.Path.GetDirectoryName(nomeProg)
            ' The file is written before NomeProgetto changes, so the title and later saves point
            ' to the new path only after writing.
            ScriveFileInput(nomeProg)

            NomeProgetto = nomeProg
            ' Rebuilds the extension-less path from directory plus base name: "C:\a\b.csv" gives
            ' "C:\a\b".
            NomeProgettoNoExtension = io.Path.GetDirectoryName(nomeProg) & "\" & _
                                      io.Path.GetFileNameWithoutExtension(nomeProg)

            Me.Text = "Ponti EC4   (" + NomeProgetto + ")"
            UpdateMRUFileList(nomeProg)
        End If
    End Sub


    ''' <summary>
    ''' Sets IsClosing before prompting, so other code can tell that shutdown is under way.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        IsClosing = True
        ' UBound is one less than the child count, so the save prompt appears only with two or
        ' more children open. BuildShowForms opens seven.
        If UBound(MdiChildren) > 0 Then
            Dim lBtn As Integer = MsgBox(My.Resources.FormPrincipale_Msg6 & NomeProgetto & "'", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, NomeApp)
            Select Case lBtn
                Case MsgBoxResult.Yes
                    ' The pattern matches names that start with "PontiEc4_" followed by a digit,
                    ' which is how New names a project. Such projects go through Save As so the
                    ' user can pick a real name; any other name is overwritten in place.
                    If io.Path.GetFileName(NomeProgetto) Like "PontiEc4_#*" Then
                        SaveAsToolStripMenuItem_Click(sender, e)
                        ChiudiProgetto()
                    Else
                        ScriveFileInput(NomeProgetto)
                        ChiudiProgetto()
                    End If

                Case MsgBoxResult.Cancel
                    ' Cancel leaves the form open and IsClosing set to True.
                    Exit Sub

                Case MsgBoxResult.No
                    ChiudiProgetto()
                    ' After the user declines to save, the project is closed and IsClosing is
                    ' reset before Me.Close runs.
                    IsClosing = False
            End Select
        End If

        Me.Close()

    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Bar visibility follows the menu item's Checked state at the moment of the click.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        ' All three layout handlers use the built-in MDI layout of the form's child windows.
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ' Closes each child window of this form in turn, which fires each child's own closing
            ' events.
            ChildForm.Close()
        Next
    End Sub
End Class
