Partial Public Class FormInpGeometria
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Language As String)

        InitializeComponent()

        ReDim Errore(79)
        ReDim MsgErrore(79)
        SepStr = " "

        ConcioInput = New List(Of CSezioneFase)
        ConcioTemp = New CSezioneFase
        CSezioneFaseBindingSource.DataSource = ConcioTemp

        CurrentLanguage = Language
        InitializeLanguage(Language)

    End Sub

    Private Sub FormInpGeometria_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpGeometria_MsgInfo0
        CType(MdiParent, FormPrincipale).NecessarioRicalcolo = True
    End Sub

    ''' <summary>
    ''' A segment name may not be empty, hold SepStr or "_" (which joins segment and section names,
    ''' e.g. "C1_S2"), or be the name of a segment already in ConcioInput.
    ''' </summary>
    Private Function IsNomeConcioLibero(ByVal Nome As String) As Boolean
        If Len(Nome) = 0 Or InStr(Nome, SepStr) > 0 Or InStr(Nome, "_") > 0 Then Return False
        For Each c As CSezioneFase In ConcioInput
            If c.Nome = Nome Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Index in the load-effect lists of the first section of segment i.
    ''' </summary>
    Private Function PrimaSezione(ByVal i As Integer) As Integer
        For k As Integer = 0 To i - 1
            PrimaSezione += ConcioInput(k).NumSezNelConcio
        Next
    End Function

    Private Sub TxtNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNome.TextChanged
        CmdAdd.Enabled = IsNomeConcioLibero(TxtNome.Text)
    End Sub

    Private Sub CmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        If CheckData() Then
            If IsNomeConcioLibero(TxtNome.Text) Then AggiungeConcio()
        Else
            CheckErrorType(Errore, MsgErrore, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' ConcioTemp becomes the new last segment, with a tree node and a load-effect entry for each
    ''' section; the form then shows it for editing and a new ConcioTemp waits for the next one.
    ''' </summary>
    Private Sub AggiungeConcio()
        ' A flange without advanced options gets the plain half flanges that unticking its box gives.
        ChkIsApplyAdvOptTopFlange_CheckedChanged(ChkIsApplyAdvOptTopFlange, EventArgs.Empty)
        ChkIsApplyAdvOptBottomFlange_CheckedChanged(ChkIsApplyAdvOptBottomFlange, EventArgs.Empty)
        Dim k As Integer = PrimaSezione(ConcioInput.Count)
        ConcioInput.Add(ConcioTemp)
        Dim Nodo As TreeNode = TrvSezioni.Nodes.Add(ConcioTemp.Nome)
        For Each Sez As String In Split(ConcioTemp.StringaElencoSezioni, SepStr)
            Nodo.Nodes.Add(Sez)
            CType(MdiParent, FormPrincipale).AddClassiInpSoll(ConcioTemp.Nome & "_" & Sez, k)
            k += 1
        Next
        ConcioTemp = New CSezioneFase
        TrvSezioni.SelectedNode = Nodo
        MostraConcio(Nodo.Index)
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpGeometria_MsgInfo5
    End Sub

    ''' <summary>
    ''' The form edits segment i itself; name, section list and Add stay locked until Esc or Clear
    ''' bring back ConcioTemp.
    ''' </summary>
    Private Sub MostraConcio(ByVal i As Integer)
        LastIdConcioSelected = i
        TxtNome.Enabled = False
        CmdAdd.Enabled = False
        TxtElencoSezioni.Enabled = False
        CSezioneFaseBindingSource.DataSource = ConcioInput(LastIdConcioSelected)
    End Sub

    Private Sub TrvSezioni_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrvSezioni.AfterSelect
        If e.Node Is Nothing Then Exit Sub
        MostraConcio(If(e.Node.Level = 0, e.Node.Index, e.Node.Parent.Index))
    End Sub

    Private Sub CmdClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClearForm.Click
        ConcioTemp = New CSezioneFase
        TrvSezioni_KeyPress(TrvSezioni, New KeyPressEventArgs(Convert.ToChar(Keys.Escape)))
        CType(MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpGeometria_MsgInfo9
    End Sub

    Private Sub EliminCMnuStripListaItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EliminCMnuStripListaItem.Click
        If TrvSezioni.SelectedNode Is Nothing Then Exit Sub
        Dim Msg As String = If(TrvSezioni.SelectedNode.Level = 0, My.Resources.FormInpGeometria_MsgInfo2, My.Resources.FormInpGeometria_MsgInfo3)
        If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, NomeApp) = MsgBoxResult.Yes Then EliminaNodo(TrvSezioni.SelectedNode)
    End Sub

    ''' <summary>
    ''' Deletes a segment (root node) or one section (child node) with its load-effect entries,
    ''' once the connections defined on it are gone (Service asks when there are any).
    ''' </summary>
    Friend Sub EliminaNodo(ByVal Nodo As TreeNode)
        Dim IsDelete As Boolean
        With CType(MdiParent, FormPrincipale)
            If Nodo.Level = 0 Then
                Dim i As Integer = Nodo.Index
                Service.DeleteConnectionsDefinedByConcio(ConcioInput(i), IsDelete)
                If Not IsDelete Then Exit Sub
                For j As Integer = 1 To ConcioInput(i).NumSezNelConcio
                    .RemoveClassiInpSoll(PrimaSezione(i))
                Next
                ConcioInput.RemoveAt(i)
                TrvSezioni.Nodes.RemoveAt(i)
                TrvSezioni_KeyPress(TrvSezioni, New KeyPressEventArgs(Convert.ToChar(Keys.Escape)))
            Else
                Dim i As Integer = Nodo.Parent.Index
                Dim j As Integer = Nodo.Index
                Dim Concio As CSezioneFase = ConcioInput(i)
                Service.DeleteConnectionsDefinedBySezione(Concio.Nome & "_" & Nodo.Text, IsDelete)
                If Not IsDelete Then Exit Sub
                .RemoveClassiInpSoll(PrimaSezione(i) + j)
                ' Lists of one item hold one value for every section and stay as they are.
                Concio.StringaElencoSezioni = TogliVoce(Concio.StringaElencoSezioni, j)
                Concio.StringaElencoAscisse = TogliVoce(Concio.StringaElencoAscisse, j)
                Concio.StringaElencohmet = TogliVoce(Concio.StringaElencohmet, j)
                Concio.StringaElencobcls = TogliVoce(Concio.StringaElencobcls, j)
                Concio.StringaElencobclsSX = TogliVoce(Concio.StringaElencobclsSX, j)
                Nodo.Remove()
                CSezioneFaseBindingSource.ResetBindings(False)
                .ToolStripStatusLabel.Text = My.Resources.FormInpGeometria_MsgInfo14
            End If
        End With
    End Sub

    Private Function TogliVoce(ByVal Elenco As String, ByVal j As Integer) As String
        Dim Voci As New List(Of String)(Split(Elenco, SepStr))
        If Voci.Count > 1 Then Voci.RemoveAt(j)
        Return Join(Voci.ToArray, SepStr)
    End Function

    Private Sub RinominaCMnuStripListaItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RinominaCMnuStripListaItem.Click
        If TrvSezioni.SelectedNode Is Nothing Then Exit Sub
        Dim Valore As String
        ' A refused name asks again; Cancel (empty answer) leaves the name as it was.
        Do
            Valore = InputBox(RinominaCMnuStripListaItem.Text, NomeApp, TrvSezioni.SelectedNode.Text)
        Loop Until Len(Valore) = 0 OrElse RinominaNodo(TrvSezioni.SelectedNode, Valore)
    End Sub

    ''' <summary>
    ''' Renames a segment or a section with its connections and load-effect entries. A name in use
    ''' (in ConcioInput, or in the segment for a section), empty or holding SepStr is refused.
    ''' </summary>
    Friend Function RinominaNodo(ByVal Nodo As TreeNode, ByVal Valore As String) As Boolean
        With CType(MdiParent, FormPrincipale)
            If Nodo.Level = 0 Then
                If Not IsNomeConcioLibero(Valore) Then Return False
                Dim Concio As CSezioneFase = ConcioInput(Nodo.Index)
                Service.RenameConnectionsDefinedByConcio(Valore, Concio)
                Concio.Nome = Valore
                Dim k As Integer = PrimaSezione(Nodo.Index)
                For Each Sez As String In Split(Concio.StringaElencoSezioni, SepStr)
                    .RenameClassiInpSoll(k, Valore & "_" & Sez)
                    k += 1
                Next
            Else
                Dim Concio As CSezioneFase = ConcioInput(Nodo.Parent.Index)
                Dim Nomi() As String = Split(Concio.StringaElencoSezioni, SepStr)
                If Len(Valore) = 0 Or InStr(Valore, SepStr) > 0 Or Array.IndexOf(Nomi, Valore) >= 0 Then Return False
                Service.RenameConnectionsDefinedBySezione(Concio.Nome & "_" & Nodo.Text, Valore, Concio.Nome)
                Nomi(Nodo.Index) = Valore
                Concio.StringaElencoSezioni = Join(Nomi, SepStr)
                .RenameClassiInpSoll(PrimaSezione(Nodo.Parent.Index) + Nodo.Index, Concio.Nome & "_" & Valore)
            End If
        End With
        Nodo.Text = Valore
        CSezioneFaseBindingSource.ResetBindings(False)
        Return True
    End Function

    ''' <summary>
    ''' Gives every section of each segment the steel height and slab widths of its first section:
    ''' the lists that the height and beff menus spread over the sections go back to one value.
    ''' </summary>
    Private Sub ResetAllSections()
        For Each c As CSezioneFase In ConcioInput
            c.StringaElencohmet = Split(c.StringaElencohmet, SepStr)(0)
            c.StringaElencobcls = Split(c.StringaElencobcls, SepStr)(0)
            c.StringaElencobclsSX = Split(c.StringaElencobclsSX, SepStr)(0)
        Next
        CSezioneFaseBindingSource.ResetBindings(False)
    End Sub

    Private Sub FatigueDetailsCloneToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FatigueDetailsCloneToolStripMenuItem.Click
        Dim FrmClone As New FormCloneFatigueDetails
        FrmClone.MdiParent = MdiParent
        FrmClone.Show()
    End Sub

End Class
