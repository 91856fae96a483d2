' Holds the localization setup and several event handlers for the geometry input form.
' InitializeLanguage fills the MsgErrore table from resources. The other handlers swap the section
' picture, switch controls on or off, and open child dialogs that get data shared with the form,
' such as ConcioInput and FormPrincipale collections. After a bulk change or a dialog edit of
' ConcioInput, a handler calls ResetBindings so bound controls reread the current CSezioneFase.
' Several handlers cast MdiParent to FormPrincipale, so the form must be open as an MDI child of
' that window.
Partial Public Class FormInpGeometria
    Inherits System.Windows.Forms.Form

    Public Enum TypeOfList
        LR
        L
        R
    End Enum
    ''' <summary>
    ''' The text comes from My.Resources, which resolves strings by the current UI culture; the
    ''' Language argument is not read in this body. Only slots 0–20, 36–37 and 57–79 are set, so
    ''' MsgErrore needs at least 80 entries, and every other slot keeps whatever it held before.
    ''' </summary>
    Public Sub InitializeLanguage(ByVal Language As String)
        'MsgErrore
        MsgErrore(0) = My.Resources.FormInpGeometria_MsgErrore0
        MsgErrore(1) = My.Resources.FormInpGeometria_MsgErrore1
        MsgErrore(2) = My.Resources.FormInpGeometria_MsgErrore2
        MsgErrore(3) = My.Resources.FormInpGeometria_MsgErrore3
        MsgErrore(4) = My.Resources.FormInpGeometria_MsgErrore4
        MsgErrore(5) = My.Resources.FormInpGeometria_MsgErrore5
        MsgErrore(6) = My.Resources.FormInpGeometria_MsgErrore6
        MsgErrore(7) = My.Resources.FormInpGeometria_MsgErrore7
        MsgErrore(8) = My.Resources.FormInpGeometria_MsgErrore8
        MsgErrore(9) = My.Resources.FormInpGeometria_MsgErrore9
        MsgErrore(10) = My.Resources.FormInpGeometria_MsgErrore10
        MsgErrore(11) = My.Resources.FormInpGeometria_MsgErrore11
        MsgErrore(12) = My.Resources.FormInpGeometria_MsgErrore12
        MsgErrore(13) = My.Resources.FormInpGeometria_MsgErrore13
        MsgErrore(14) = My.Resources.FormInpGeometria_MsgErrore14
        MsgErrore(15) = My.Resources.FormInpGeometria_MsgErrore15
        MsgErrore(16) = My.Resources.FormInpGeometria_MsgErrore16
        MsgErrore(17) = My.Resources.FormInpGeometria_MsgErrore17
        MsgErrore(18) = My.Resources.FormInpGeometria_MsgErrore18
        MsgErrore(19) = My.Resources.FormInpGeometria_MsgErrore19
        MsgErrore(20) = My.Resources.FormInpGeometria_MsgErrore20
        MsgErrore(36) = My.Resources.FormInpGeometria_MsgErrore36
        MsgErrore(37) = My.Resources.FormInpGeometria_MsgErrore37
        MsgErrore(57) = My.Resources.FormInpGeometria_MsgErrore57
        MsgErrore(58) = My.Resources.FormInpGeometria_MsgErrore58
        MsgErrore(59) = My.Resources.FormInpGeometria_MsgErrore59
        MsgErrore(60) = My.Resources.FormInpGeometria_MsgErrore60
        MsgErrore(61) = My.Resources.FormInpGeometria_MsgErrore61
        MsgErrore(62) = My.Resources.FormInpGeometria_MsgErrore62
        MsgErrore(63) = My.Resources.FormInpGeometria_MsgErrore63
        MsgErrore(64) = My.Resources.FormInpGeometria_MsgErrore64
        MsgErrore(65) = My.Resources.FormInpGeometria_MsgErrore65
        MsgErrore(66) = My.Resources.FormInpGeometria_MsgErrore66
        MsgErrore(67) = My.Resources.FormInpGeometria_MsgErrore67
        MsgErrore(68) = My.Resources.FormInpGeometria_MsgErrore68
        MsgErrore(69) = My.Resources.FormInpGeometria_MsgErrore69
        MsgErrore(70) = My.Resources.FormInpGeometria_MsgErrore70
        MsgErrore(71) = My.Resources.FormInpGeometria_MsgErrore71
        MsgErrore(72) = My.Resources.FormInpGeometria_MsgErrore72
        MsgErrore(73) = My.Resources.FormInpGeometria_MsgErrore73
        MsgErrore(74) = My.Resources.FormInpGeometria_MsgErrore74
        MsgErrore(75) = My.Resources.FormInpGeometria_MsgErrore75
        MsgErrore(76) = My.Resources.FormInpGeometria_MsgErrore76
        MsgErrore(77) = My.Resources.FormInpGeometria_MsgErrore77
        MsgErrore(78) = My.Resources.FormInpGeometria_MsgErrore78
        MsgErrore(79) = My.Resources.FormInpGeometria_MsgErrore79
    End Sub
    ''' <summary>
    ''' The path is built from the MDI parent's RefAppPath, so it needs a FormPrincipale parent.
    ''' </summary>
    Private Sub ChkIsInclined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIsInclined.CheckedChanged
        Dim NomeFile As String = CType(Me.MdiParent, FormPrincipale).RefAppPath
        If ChkIsInclined.Checked = True Then
            NomeFile = NomeFile & "/Bmp/InputGeometriaObliqua.bmp"
        Else
            NomeFile = NomeFile & "/Bmp/InputGeometria.bmp"
        End If
        ' The old image is kept until the new one is in place, then disposed. This frees the
        ' bitmap and the file lock Image.FromFile holds, without the PictureBox ever pointing at a
        ' disposed image.
        Dim ImmaginePrecedente As Image = PicSez.Image
        PicSez.Image = Image.FromFile(NomeFile)
        If ImmaginePrecedente IsNot Nothing Then ImmaginePrecedente.Dispose()

    End Sub

    Private Sub ShLagStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShLagStripMenuItem.Click
        Call (New FormCalcBeff(FormPrincipale.SezCarattBeff)).ShowDialog()
    End Sub

    ''' <summary>
    ''' Works out the flat index of the current section among all sections, counting NumSezNelConcio
    ''' entries for each segment in order.
    ''' </summary>
    Private Sub GrigliaDiInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaDiInputToolStripMenuItem.Click
        Dim Sez As CSezioneFase = CType(CSezioneFaseBindingSource.DataSource, CSezioneFase)

        Dim j As Integer = 0
        Dim NodeSelected As Integer

        For i As Integer = 0 To ConcioInput.Count - 1
            For k As Integer = 0 To ConcioInput(i).NumSezNelConcio - 1
                ' The test uses only the segment name, so it matches at k = 0 and yields the index
                ' of the segment's first section. For example, with segments A (3 sections) and B
                ' (2 sections) and Sez.Nome = "B", j is 3 when i = 1, so NodeSelected = 3.
                If ConcioInput(i).Nome = Sez.Nome Then
                    NodeSelected = j
                    ' Exit For leaves only the inner loop. If no segment name matches,
                    ' NodeSelected keeps its default of 0.
                    Exit For
                End If
                j = j + 1
            Next

        Next

        Dim FrmGriglia As New FormInpGeomGriglia(CurrentLanguage)
        ' The grid gets the bound section, the inverse of TxtElencoSezioni's enabled state, the
        ' computed node index and the tree itself.
        Call FrmGriglia.InitializeComponent(Sez, Not TxtElencoSezioni.Enabled, NodeSelected, TrvSezioni)
        Call FrmGriglia.ShowDialog()
    End Sub

    Private Sub ChkIsVertStiffToCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIsVertStiffToCheck.CheckedChanged
        ' The vertical stiffener button is usable only while this box is ticked.
        If ChkIsVertStiffToCheck.Checked = True Then
            CmdVerticalStiff.Enabled = True
        Else
            CmdVerticalStiff.Enabled = False
        End If
    End Sub
    Private Sub TrvSezioni_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TrvSezioni.NodeMouseClick
        ' A TreeView does not move its selection on a right click, so it is set here; actions
        ' started from the node's context menu then work on the clicked node.
        If e.Button = MouseButtons.Right Then
            TrvSezioni.SelectedNode = e.Node
        End If
    End Sub

    Private Sub HeightVarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeightVarToolStripMenuItem.Click
        Call (New FormHeightVariation(FormPrincipale.SectionHeights)).ShowDialog()
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' The base parameters are kept, and one extra class-style bit is added with Or.
            Dim Temp As CreateParams = MyBase.CreateParams

            Temp.ClassStyle = Temp.ClassStyle Or &H200
            Return Temp
        End Get
    End Property

    Private Sub ResetSectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetSectionsToolStripMenuItem.Click
        ' The reset runs only after the user confirms with Yes.
        If MsgBox(My.Resources.FormInpGeometria_MsgInfo15, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Application.ProductName) = MsgBoxResult.Yes Then
            Call ResetAllSections()
        End If
    End Sub

    Private Sub ChkIsLam1AutoCalc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIsLam1AutoCalc.CheckedChanged
        ' Ticking auto-calculation disables manual entry of the steel lambda values. The box stays
        ' ticked even when the warnings below are shown.
        If ChkIsLam1AutoCalc.Checked = True Then
            GrbLambda1Steel.Enabled = False

            If CType(Me.MdiParent, FormPrincipale).SezCarattBeff.Count = 0 Then
                MsgBox(My.Resources.FormInpGeometria_MsgInfo17, MsgBoxStyle.Information, NomeApp)
            End If


            If CType(Me.MdiParent, FormPrincipale).SezCarattBeff.Count > 0 Then
                ' Len returns 0 for Nothing, so a missing StringaLuci and an empty one both
                ' trigger the same notice. Only the first SezCarattBeff entry is checked.
                If Len((CType(Me.MdiParent, FormPrincipale).SezCarattBeff.Item(0).StringaLuci)) = 0 Then
                    MsgBox(My.Resources.FormInpGeometria_MsgInfo17, MsgBoxStyle.Information, NomeApp)
                    Exit Sub
                End If
            End If
        Else
            GrbLambda1Steel.Enabled = True
        End If
    End Sub

    Private Sub CheckAutomaticCalculationForAllSegmentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAutomaticCalculationForAllSegmentsToolStripMenuItem.Click
        For i As Integer = 0 To ConcioInput.Count - 1
            ConcioInput(i).IsLam1AutoCalc = True
        Next
        ' The values change under the binding without raising its notification, so
        ' ResetBindings(False) refreshes bound controls; False means the data changed but the
        ' schema did not.
        CSezioneFaseBindingSource.ResetBindings(False)
    End Sub

    Private Sub UncheckAutomaticCalculationForAllSegmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UncheckAutomaticCalculationForAllSegmentToolStripMenuItem.Click
        For i As Integer = 0 To ConcioInput.Count - 1
            ConcioInput(i).IsLam1AutoCalc = False
        Next
        CSezioneFaseBindingSource.ResetBindings(False)
    End Sub

    Private Sub SegmentDataGridInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SegmentDataGridInputToolStripMenuItem.Click
        ' The dialog edits the ConcioInput list passed in, so the bindings are refreshed after it
        ' closes, whatever the dialog result.
        Dim FrmEditLam As New FormEditSegmentsByGrid(ConcioInput)
        Call FrmEditLam.ShowDialog()
        CSezioneFaseBindingSource.ResetBindings(False)
    End Sub

    Private Sub CMnuStripHXbNome_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CMnuStripHXbNome.Paint
        ' The enabled state is worked out again each time the context menu paints: grid editing of
        ' segments is offered only while TxtNome is disabled.
        If TxtNome.Enabled = True Then
            SegmentDataGridInputToolStripMenuItem.Enabled = False
        Else
            SegmentDataGridInputToolStripMenuItem.Enabled = True
        End If
    End Sub

End Class
