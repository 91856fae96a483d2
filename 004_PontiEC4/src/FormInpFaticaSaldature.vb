''' <summary>
''' A Windows Forms dialog that shows and edits the fatigue detail values of one CSezioneFase
''' section in a 13-row grid, and writes them back to that object. The section must be handed in
''' through InitializeComponent(inpConcio) before the form loads, because Load reads its name and
''' properties. Load builds the columns and rows, greys out and locks the cells that do not apply to
''' each row, and then fills the grid from Concio. OK first checks that the editable cells are
''' numeric. It then checks the two web distances z1 and z2 against StringaElencohmet, and only then
''' copies the grid back and refreshes the geometry form's binding. Defaults, copy and paste change
''' only the grid, so nothing reaches Concio until OK succeeds.
''' </summary>
Public Class FormInpFaticaSaldature

    ''' <summary>
    ''' Section being edited; it is read on Load and written only by a successful OK, so closing the
    ''' form any other way leaves it unchanged.
    ''' </summary>
    Private Concio As CSezioneFase
    ''' <summary>
    ''' Stored by the constructor and not read by the code shown here.
    ''' </summary>
    Dim RefAppPath As String
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' Separator used by ChekData to split Concio.StringaElencohmet into its distance values.
    ''' </summary>
    Private SepStr As String = " "
    ''' <summary>
    ''' Filled by Copy together with the row and column counts below, and used by Paste as the
    ''' fallback source when the clipboard paste throws.
    ''' </summary>
    Public CopiedItems As New List(Of Object)
    Public CopiedNRows As Integer
    Public CopiedNColumns As Integer
    Dim CopyForEditing As New List(Of CSezioneFase)
    ''' <summary>
    ''' The flags and messages are matched by index: index 0 is for z1 (row 7) and index 1 is for z2
    ''' (row 8); ChekData sets the flags and CheckErrorType receives both arrays.
    ''' </summary>
    Dim Errore(1) As Boolean, MsgErrore(1) As String

    Private Sub FormInpFaticaSaldature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Needs Concio to be set already; on a form whose section was never assigned, this line
        ' fails before the grid is built.
        Me.Text = My.Resources.FormInpFaticaSaldature_msg0 + " ( " + Concio.Nome + " )"

        With Me.DGVFatigueDetails
            .TopLeftHeaderCell.Value = "Fatigue detail"

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 22

            .Columns.Add("DSigmaR", "Right")
            .Columns("DSigmaR").Width = 60
            .Columns("DSigmaR").SortMode = DataGridViewColumnSortMode.NotSortable
            ' The header text passed to Columns.Add is replaced here by index, so the column order
            ' added above must match indexes 0 to 6 used everywhere else.
            .Columns(0).HeaderText = "ΔσR - ΔτR (MPa)"

            .Columns.Add("GammaM", "Right")
            .Columns("GammaM").Width = 40
            .Columns("GammaM").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).HeaderText = "γMf"

            .Columns.Add("t1", "Right")
            .Columns("t1").Width = 40
            .Columns("t1").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).HeaderText = "t1 (mm)"

            .Columns.Add("t2", "Right")
            .Columns("t2").Width = 40
            .Columns("t2").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).HeaderText = "t2 (mm)"

            .Columns.Add("Ecc", "Right")
            .Columns("Ecc").Width = 40
            .Columns("Ecc").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).HeaderText = "e (mm)"

            .Columns.Add("DistZ", "Right")
            .Columns("DistZ").Width = 40
            .Columns("DistZ").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).HeaderText = "z (mm)"

            .Columns.Add("reference", "Left")
            .Columns("reference").Width = 350
            .Columns("reference").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(6).ReadOnly = True
            .Columns(6).HeaderText = "EN1993-1-9 references"

            Dim i As Integer
            For i = 0 To 5
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next i

            ' Thirteen rows, one per fatigue detail; the row index is the second argument of every
            ' Item(column, row) call in this form.
            .Rows.Add(13)

            Dim Riga As DataGridViewRow
            For Each Riga In .Rows
                Riga.Height = 20
            Next

            .RowHeadersWidth = 350
            .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .RowHeadersDefaultCellStyle.BackColor = Color.DarkRed


            .Rows(0).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow0
            .Rows(1).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow1
            .Rows(2).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow2
            .Rows(3).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow3
            .Rows(4).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow4
            .Rows(5).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow5
            .Rows(6).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow6
            .Rows(7).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow7
            .Rows(8).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow8
            .Rows(9).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow9
            .Rows(10).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow10
            .Rows(11).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow11
            .Rows(12).HeaderCell.Value = My.Resources.FormImpFatigueHeaderRow12

            .Item(6, 0).Value = My.Resources.FormImpFatigueCodeReferenceRow0
            .Item(6, 1).Value = My.Resources.FormImpFatigueCodeReferenceRow1
            .Item(6, 2).Value = My.Resources.FormImpFatigueCodeReferenceRow2
            .Item(6, 3).Value = My.Resources.FormImpFatigueCodeReferenceRow3
            .Item(6, 4).Value = My.Resources.FormImpFatigueCodeReferenceRow4
            .Item(6, 5).Value = My.Resources.FormImpFatigueCodeReferenceRow5
            .Item(6, 6).Value = My.Resources.FormImpFatigueCodeReferenceRow6
            .Item(6, 7).Value = My.Resources.FormImpFatigueCodeReferenceRow7
            .Item(6, 8).Value = My.Resources.FormImpFatigueCodeReferenceRow8
            .Item(6, 9).Value = My.Resources.FormImpFatigueCodeReferenceRow9
            .Item(6, 10).Value = My.Resources.FormImpFatigueCodeReferenceRow10
            .Item(6, 11).Value = My.Resources.FormImpFatigueCodeReferenceRow11
            .Item(6, 12).Value = My.Resources.FormImpFatigueCodeReferenceRow12

            ' Locks and greys the cells that do not apply to each row. t1, t2 and e stay editable
            ' only in rows 3 and 4, and z only in rows 7 and 8; columns 0 and 1 stay open in every
            ' row.
            Dim j As Integer
            For j = 0 To 2
                Dim k As Integer
                For k = 2 To 5
                    .Rows(j).Cells(k).Style.BackColor = Color.LightGray
                    .Rows(j).Cells(k).ReadOnly = True
                Next k
            Next j

            For j = 3 To 4
                Dim k As Integer
                For k = 5 To 5
                    .Rows(j).Cells(k).Style.BackColor = Color.LightGray
                    .Rows(j).Cells(k).ReadOnly = True
                Next k
            Next j

            For j = 5 To 6
                Dim k As Integer
                For k = 2 To 5
                    .Rows(j).Cells(k).Style.BackColor = Color.LightGray
                    .Rows(j).Cells(k).ReadOnly = True
                Next k
            Next j

            For j = 7 To 8
                Dim k As Integer
                For k = 2 To 4
                    .Rows(j).Cells(k).Style.BackColor = Color.LightGray
                    .Rows(j).Cells(k).ReadOnly = True
                Next k
            Next j

            For j = 9 To 12
                Dim k As Integer
                For k = 2 To 5
                    .Rows(j).Cells(k).Style.BackColor = Color.LightGray
                    .Rows(j).Cells(k).ReadOnly = True
                Next k
            Next j

            ' Item takes (column, row), so for example Item(4, 3) is e for row 3 and Item(5, 7) is
            ' z for row 7. Locked cells are left empty.
            .Item(0, 0).Value = Concio.DsigmaRs_Psup
            .Item(1, 0).Value = Concio.GammaMf_Psup
            .Item(0, 1).Value = Concio.DsigmaRs_Pinf
            .Item(1, 1).Value = Concio.GammaMf_Pinf
            .Item(0, 2).Value = Concio.DTauRs_Web
            .Item(1, 2).Value = Concio.GammaMf_Web
            .Item(0, 3).Value = Concio.DsigmaRsk_PPsup
            .Item(1, 3).Value = Concio.GammaMf_PPsup
            .Item(2, 3).Value = Concio.tks1_PPsup
            .Item(3, 3).Value = Concio.tks2_PPsup
            .Item(4, 3).Value = Concio.eks_PPsup
            .Item(0, 4).Value = Concio.DsigmaRsk_PPinf
            .Item(1, 4).Value = Concio.GammaMf_PPinf
            .Item(2, 4).Value = Concio.tks1_PPinf
            .Item(3, 4).Value = Concio.tks2_PPinf
            .Item(4, 4).Value = Concio.eks_PPinf
            .Item(0, 5).Value = Concio.DsigmaRs_WPsup
            .Item(1, 5).Value = Concio.GammaMf_WPsup
            .Item(0, 6).Value = Concio.DsigmaRs_WPinf
            .Item(1, 6).Value = Concio.GammaMf_WPinf
            .Item(0, 7).Value = Concio.DsigmaRs_Wz1
            .Item(1, 7).Value = Concio.GammaMf_Wz1
            .Item(5, 7).Value = Concio.z1
            .Item(0, 8).Value = Concio.DsigmaRs_Wz2
            .Item(1, 8).Value = Concio.GammaMf_Wz2
            .Item(5, 8).Value = Concio.z2
            .Item(0, 9).Value = Concio.DsigmaRs_VStiffW
            .Item(1, 9).Value = Concio.GammaMf_VStiffW
            .Item(0, 10).Value = Concio.DsigmaRs_VStiffPsup
            .Item(1, 10).Value = Concio.GammaMf_VStiffPsup
            .Item(0, 11).Value = Concio.DsigmaRs_VStiffPinf
            .Item(1, 11).Value = Concio.GammaMf_VStiffPinf
            .Item(0, 12).Value = Concio.DsigmaRs_LStiffW
            .Item(1, 12).Value = Concio.GammaMf_LStiffW
        End With

        ' Builds the explanatory note from resource strings, with a line feed before the last
        ' part.
        LblNote.Text = My.Resources.FormImpFatigueHeaderRow13 + "γMf " + My.Resources.FormImpFatigueHeaderRow14
        LblNote.Text += vbLf + My.Resources.FormImpFatigueHeaderRow15
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click

        Dim ok As Boolean
        ' Runs before ChekData because ChekData assigns the z cells straight to Double variables,
        ' and a non-numeric value there would throw instead of showing a message.
        If Not CelleNumeriche() Then
            MsgBox("Data in wrong format.", vbCritical, NomeApp)
            Exit Sub
        End If
        ' Returns False when z1 or z2 is out of range; in that case nothing is copied to Concio
        ' and the form stays open.
        ok = ChekData()

        If ok Then
            With Me.DGVFatigueDetails
                ' Cell values are Objects and are converted implicitly to the property types. This
                ' is safe to rely on only because CelleNumeriche has already accepted every
                ' editable cell.
                Concio.DsigmaRs_Psup = .Item(0, 0).Value
                Concio.GammaMf_Psup = .Item(1, 0).Value
                Concio.DsigmaRs_Pinf = .Item(0, 1).Value
                Concio.GammaMf_Pinf = .Item(1, 1).Value
                Concio.DTauRs_Web = .Item(0, 2).Value
                Concio.GammaMf_Web = .Item(1, 2).Value
                Concio.DsigmaRsk_PPsup = .Item(0, 3).Value
                Concio.GammaMf_PPsup = .Item(1, 3).Value
                Concio.tks1_PPsup = .Item(2, 3).Value
                Concio.tks2_PPsup = .Item(3, 3).Value
                Concio.eks_PPsup = .Item(4, 3).Value
                Concio.DsigmaRsk_PPinf = .Item(0, 4).Value
                Concio.GammaMf_PPinf = .Item(1, 4).Value
                Concio.tks1_PPinf = .Item(2, 4).Value
                Concio.tks2_PPinf = .Item(3, 4).Value
                Concio.eks_PPinf = .Item(4, 4).Value
                Concio.DsigmaRs_WPsup = .Item(0, 5).Value
                Concio.GammaMf_WPsup = .Item(1, 5).Value
                Concio.DsigmaRs_WPinf = .Item(0, 6).Value
                Concio.GammaMf_WPinf = .Item(1, 6).Value
                Concio.DsigmaRs_Wz1 = .Item(0, 7).Value
                Concio.GammaMf_Wz1 = .Item(1, 7).Value
                Concio.z1 = .Item(5, 7).Value
                Concio.DsigmaRs_Wz2 = .Item(0, 8).Value
                Concio.GammaMf_Wz2 = .Item(1, 8).Value
                Concio.z2 = .Item(5, 8).Value
                Concio.DsigmaRs_VStiffW = .Item(0, 9).Value
                Concio.GammaMf_VStiffW = .Item(1, 9).Value
                Concio.DsigmaRs_VStiffPsup = .Item(0, 10).Value
                Concio.GammaMf_VStiffPsup = .Item(1, 10).Value
                Concio.DsigmaRs_VStiffPinf = .Item(0, 11).Value
                Concio.GammaMf_VStiffPinf = .Item(1, 11).Value
                Concio.DsigmaRs_LStiffW = .Item(0, 12).Value
                Concio.GammaMf_LStiffW = .Item(1, 12).Value
            End With

            ' Makes the geometry form's binding source re-read the section, so its displays show
            ' the new values.
            FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
            Me.Close()

        Else
            ' Passes every flag and message to CheckErrorType, which reports the failed distances.
            CheckErrorType(Errore, MsgErrore, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' When StringaElencohmet is empty the check is skipped and the result is True. Otherwise z1
    ''' and z2 must each lie between 0 and the smallest listed distance, inclusive. Example: "800
    ''' 650 900" gives a minimum of 650, so z1 = 700 fails and sets Errore(0), while z2 = 650
    ''' passes.
    ''' </summary>
    Function ChekData() As Boolean
        ChekData = True
        If Len(Concio.StringaElencohmet) > 0 Then
            ' Split returns strings, so the minimum search below compares them with a Double
            ' through late-bound numeric conversion, not as text.
            Dim St As Object = Split(Concio.StringaElencohmet, SepStr, , vbBinaryCompare)
            Dim minDistanza As Double = St(0)
            Dim insDist1 As Double, insDist2 As Double
            ' With a single value the loop is skipped, and that value is already the minimum set
            ' above.
            If UBound(St) > 0 Then
                For i = 0 To UBound(St)
                    If St(i) < minDistanza Then minDistanza = St(i)
                Next
            End If
            insDist1 = DGVFatigueDetails.Item(5, 7).Value
            insDist2 = DGVFatigueDetails.Item(5, 8).Value
            ' Each distance is tested separately so that both flags can be set in one pass.
            If insDist1 > minDistanza Or insDist1 < 0 Then
                ChekData = False
                Errore(0) = True
            End If
            If insDist2 > minDistanza Or insDist2 < 0 Then
                ChekData = False
                Errore(1) = True
            End If
        End If
    End Function

    Sub InitializeComponent(ByRef inpConcio As CSezioneFase)
        Concio = inpConcio
    End Sub

    ''' <summary>
    ''' Checks rows 0 to 12 in columns 0 to 5 and skips read-only cells, so the greyed cells and the
    ''' reference column never block OK. An empty or non-numeric editable cell, such as "abc" in t1
    ''' of row 3, returns False.
    ''' </summary>
    Private Function CelleNumeriche() As Boolean
        For j As Integer = 0 To 12
            For k As Integer = 0 To 5
                Dim Cella As DataGridViewCell = DGVFatigueDetails.Item(k, j)
                If Not Cella.ReadOnly AndAlso Not IsNumeric(Cella.Value) Then Return False
            Next k
        Next j
        Return True
    End Function

    Public Sub New(ByVal Language As String, ByVal RfApPth As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        InitializeLanguage(Language)
        ' Note the two InitializeComponent overloads: the designer one is called above, while the
        ' section is set later through the ByRef overload, which must run before the form is
        ' shown.
        RefAppPath = RfApPth

    End Sub

    ''' <summary>
    ''' Loads the two distance error messages from resources, in the same order as the Errore flags.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Language As String)
        MsgErrore(0) = My.Resources.FormInpFaticaSaldature_MsgErrore0
        MsgErrore(1) = My.Resources.FormInpFaticaSaldature_MsgErrore1
    End Sub

    ''' <summary>
    ''' Writes fixed default values into the grid only. Every γMf, t1, t2, e and z value, and ΔσR in
    ''' rows 7 and 8, is set to 0; Concio changes only if OK is then pressed.
    ''' </summary>
    Private Sub CmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDefault.Click

        With Me.DGVFatigueDetails
            .Item(0, 0).Value = 125
            .Item(1, 0).Value = 0
            .Item(0, 1).Value = 125
            .Item(1, 1).Value = 0
            .Item(0, 2).Value = 100
            .Item(1, 2).Value = 0
            .Item(0, 3).Value = 71
            .Item(1, 3).Value = 0
            .Item(2, 3).Value = 0
            .Item(3, 3).Value = 0
            .Item(4, 3).Value = 0
            .Item(0, 4).Value = 71
            .Item(1, 4).Value = 0
            .Item(2, 4).Value = 0
            .Item(3, 4).Value = 0
            .Item(4, 4).Value = 0
            .Item(0, 5).Value = 112
            .Item(1, 5).Value = 0
            .Item(0, 6).Value = 112
            ' The assignments for rows 6 to 8 are out of order, but together they still cover
            ' columns 0 and 1 of rows 6 to 8 and column 5 of rows 7 and 8.
            .Item(1, 8).Value = 0
            .Item(0, 7).Value = 0
            .Item(1, 6).Value = 0
            .Item(5, 8).Value = 0
            .Item(0, 8).Value = 0
            .Item(1, 7).Value = 0
            .Item(5, 7).Value = 0
            .Item(0, 9).Value = 80
            .Item(1, 9).Value = 0
            .Item(0, 10).Value = 80
            .Item(1, 10).Value = 0
            .Item(0, 11).Value = 80
            .Item(1, 11).Value = 0
            .Item(0, 12).Value = 80
            .Item(1, 12).Value = 0
        End With
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Copy()
    End Sub

    Private Sub PsteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PsteToolStripMenuItem.Click
        Paste()
    End Sub

    ''' <summary>
    ''' Copies the grid twice: once through CopyDatagridView, and once into CopiedItems with its row
    ''' and column counts, which Paste uses if the clipboard paste fails.
    ''' </summary>
    Private Sub Copy()
        CopyDatagridView(Me.DGVFatigueDetails)
        CopySpecialDataGridView(Me.DGVFatigueDetails, CopiedItems, CopiedNRows, CopiedNColumns)
    End Sub

    ''' <summary>
    ''' Tries the clipboard first. Any exception falls through to the copied-items buffer, and only
    ''' if that also throws does the user see the format message.
    ''' </summary>
    Private Sub Paste()
        Try
            PasteClipboard(Me.DGVFatigueDetails)
        Catch
            Try
                PasteSpecialDataGridView(Me.DGVFatigueDetails, CopiedItems, CopiedNRows, CopiedNColumns)
            Catch
                MsgBox("Data in wrong format. Impossible to paste!", vbCritical, NomeApp)
            End Try
        End Try
    End Sub
End Class
