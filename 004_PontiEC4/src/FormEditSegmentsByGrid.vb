''' <summary>
''' Lets the user edit a list of CSezioneFase segments in a grid without touching the originals
''' until the edit is confirmed. The constructor creates one blank item per input segment in
''' CopyForEditing, fills each through BackUpData and binds the grid to that clone. OK runs
''' CheckNumSectionsIsConsistent and, only when it reports no error, calls BackUpData in the other
''' direction to write the edits back into the caller's objects; Exit just closes. Column groups are
''' shown or hidden from View menu items whose ticks are saved in My.Settings and restored on Load.
''' Copy and paste go through shared helpers, with the Copied* fields carrying data from a Copy to a
''' later Paste. A CellValueChanged handler keeps each group of stiffener check boxes to one ticked
''' option whenever one of their cells changes.
''' </summary>
Public Class FormEditSegmentsByGrid
    ''' <summary>
    ''' Used as the caption of this form's message boxes; the DataError handler uses
    ''' Application.ProductName instead.
    ''' </summary>
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' The special copy helper fills this list together with the row and column counts below, and
    ''' the special paste fallback reads them back. They belong to the form instance, so a special
    ''' paste only sees what was copied in this same form.
    ''' </summary>
    Public CopiedItems As New List(Of Object)
    Public CopiedNRows As Integer
    Public CopiedNColumns As Integer
    ''' <summary>
    ''' Working clone the grid is bound to, so every user edit lands here first. The caller's
    ''' objects change only when BackUpData runs on OK. The clone holds one item per input segment,
    ''' in the same order, which CheckNumSectionsIsConsistent relies on when it pairs the two lists
    ''' by index.
    ''' </summary>
    Private ReadOnly CopyForEditing As New List(Of CSezioneFase)
    ''' <summary>
    ''' The caller's list. Its items are overwritten in place on OK, so the caller sees the edits
    ''' through the same object instances.
    ''' </summary>
    Private ReadOnly InputSegments As List(Of CSezioneFase)
    ''' <summary>
    ''' Separator for the space-delimited list properties counted in CheckNumSectionsIsConsistent.
    ''' Because of it, consecutive spaces yield empty tokens that are counted as well.
    ''' </summary>
    Private ReadOnly SepStr As String = " "

    Public Sub New(ByRef InptSgmnts As List(Of CSezioneFase))
        InitializeComponent()
        ' Header texts are set right after InitializeComponent and before binding, so the named
        ' columns must already exist as designer columns. A missing name makes Columns() return
        ' Nothing and the assignment throw.
        SetDGVHeaderColumn()

        InputSegments = InptSgmnts

        ' Aggiungere righe a griglia
        Dim numseg As Integer = InputSegments.Count

        ' Zero input segments give an empty clone and an empty grid, because the loop body then
        ' never runs.
        For i = 0 To numseg - 1
            ' Blank items are created first because BackUpData fills existing objects by index and
            ' never adds items to the target list.
            CopyForEditing.Add(New CSezioneFase())
        Next
        ' Effettuo il Back Up dei dati
        BackUpData(InputSegments, CopyForEditing)
        ' Binding to the clone rather than to InputSegments is what makes Exit a cancel: nothing
        ' typed in the grid reaches the caller until OK.
        DGVInputSegments.DataSource = CopyForEditing
        ' Bloocco Chiusuera ViewToolStripMenuItem
        AddHandler ViewToolStripMenuItem.DropDown.MouseEnter, AddressOf DisableDropMenuClose
        AddHandler ViewToolStripMenuItem.DropDown.MouseLeave, AddressOf EnableDropMenuClose
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Paste()
    End Sub

    Private Sub DGVInputSegments_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVInputSegments.KeyDown
        ' Ctrl+C and Ctrl+V go through the same Copy and Paste as the menu items. Marking the
        ' event handled stops the grid's own key processing from also acting on the same
        ' keystroke.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.C
                    Copy()
                    e.Handled = True
                Case Keys.V
                    Paste()
                    e.Handled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs both helpers on every copy. The special one records the selection and its size in
    ''' CopiedItems, CopiedNRows and CopiedNColumns for the fallback in Paste.
    ''' </summary>
    Private Sub Copy()
        ' Call to the custom extension
        Funzioni.CopyDatagridView(DGVInputSegments)
        'Call to copy special 
        Funzioni.CopySpecialDataGridView(DGVInputSegments, CopiedItems, CopiedNRows, CopiedNColumns)
    End Sub

    ''' <summary>
    ''' Tries the clipboard helper first. Only if it throws does Paste fall back to the special
    ''' paste from the stored copy, and only if that also throws is the user told the data cannot be
    ''' pasted. Any exception from either helper is caught, whatever its type.
    ''' </summary>
    Private Sub Paste()
        Try
            'Call to the custum extension
            Funzioni.PasteClipboard(DGVInputSegments)
        Catch
            ' Call to paste Special
            Try
                ' Works from the selection stored by the last Copy on this form, not from the
                ' clipboard, so it can run even when the first helper rejected the clipboard
                ' content.
                Funzioni.PasteSpecialDataGridView(DGVInputSegments, CopiedItems, CopiedNRows, CopiedNColumns)
            Catch
                MsgBox("Data in wrong format. Impossible to paste!", MsgBoxStyle.Critical, NomeApp)
            End Try
        End Try
    End Sub
    'View
    Private Sub StructuralSteelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StructuralSteelToolStripMenuItem.Click
        ' The item's current Checked state sets this column group's visibility and is stored in
        ' My.Settings, where Load reads it back the next time the form opens. The handlers below
        ' follow the same pattern for their own groups.
        StructuralSteelVisible(StructuralSteelToolStripMenuItem.Checked)
        My.Settings.IsVisibleStructuralSteel = StructuralSteelToolStripMenuItem.Checked
    End Sub

    Private Sub SlabConcreteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SlabConcreteToolStripMenuItem.Click
        SlabVisible(SlabConcreteToolStripMenuItem.Checked)
        My.Settings.IsVisibleSlabConcrete = SlabConcreteToolStripMenuItem.Checked
    End Sub

    Private Sub SectionsXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SectionsXToolStripMenuItem.Click
        SectionsXVisible(SectionsXToolStripMenuItem.Checked)
        My.Settings.IsVisibleSectionsX = SectionsXToolStripMenuItem.Checked
    End Sub

    Private Sub ReinforcingBarsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReinforcingBarsToolStripMenuItem.Click
        ReinforcingVisible(ReinforcingBarsToolStripMenuItem.Checked)
        My.Settings.IsVisibleReinforcingBars = ReinforcingBarsToolStripMenuItem.Checked
    End Sub

    Private Sub StudsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StudsToolStripMenuItem.Click
        StudsVisible(StudsToolStripMenuItem.Checked)
        My.Settings.IsVisibleStuds = StudsToolStripMenuItem.Checked
    End Sub

    Private Sub VerticalStiffenersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerticalStiffenersToolStripMenuItem.Click
        VerticalStiffenersVisible(VerticalStiffenersToolStripMenuItem.Checked)
        My.Settings.IsVisibleVerticalStiffeners = VerticalStiffenersToolStripMenuItem.Checked

    End Sub

    Private Sub LongitudinalStiffenersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LongitudinalStiffenersToolStripMenuItem.Click
        LongitudinalStiffenersVisible(LongitudinalStiffenersToolStripMenuItem.Checked)
        My.Settings.IsVisibleLongirtudinalStiffeners = LongitudinalStiffenersToolStripMenuItem.Checked
    End Sub

    Private Sub DetailCategoriesDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetailCategoriesDataToolStripMenuItem.Click
        FatigueDetailsVisible(DetailCategoriesDataToolStripMenuItem.Checked)
        My.Settings.IsVisibleDetailCategoriesData = DetailCategoriesDataToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Ticks are restored first, and then each column group is shown or hidden by explicit calls.
    ''' Setting Checked in code does not raise Click, so the click handlers would not apply the
    ''' visibility by themselves.
    ''' </summary>
    Private Sub FormEditSegmentsByGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SectionsXToolStripMenuItem.Checked = My.Settings.IsVisibleSectionsX
        StructuralSteelToolStripMenuItem.Checked = My.Settings.IsVisibleStructuralSteel
        SlabConcreteToolStripMenuItem.Checked = My.Settings.IsVisibleSlabConcrete
        ReinforcingBarsToolStripMenuItem.Checked = My.Settings.IsVisibleReinforcingBars
        StudsToolStripMenuItem.Checked = My.Settings.IsVisibleStuds
        VerticalStiffenersToolStripMenuItem.Checked = My.Settings.IsVisibleVerticalStiffeners
        LongitudinalStiffenersToolStripMenuItem.Checked = My.Settings.IsVisibleLongirtudinalStiffeners
        DetailCategoriesDataToolStripMenuItem.Checked = My.Settings.IsVisibleDetailCategoriesData

        SectionsXVisible(My.Settings.IsVisibleSectionsX)
        StructuralSteelVisible(My.Settings.IsVisibleStructuralSteel)
        SlabVisible(My.Settings.IsVisibleSlabConcrete)
        ReinforcingVisible(My.Settings.IsVisibleReinforcingBars)
        StudsVisible(My.Settings.IsVisibleStuds)
        VerticalStiffenersVisible(My.Settings.IsVisibleVerticalStiffeners)
        LongitudinalStiffenersVisible(My.Settings.IsVisibleLongirtudinalStiffeners)
        FatigueDetailsVisible(My.Settings.IsVisibleDetailCategoriesData)
    End Sub

    ''' <summary>
    ''' Each of these methods shows or hides one fixed set of grid columns looked up by column name.
    ''' These are grid column names, not necessarily CSezioneFase property names: NPioli here sits
    ''' beside NPioliMetro, which BackUpData copies. A name with no matching column throws here.
    ''' </summary>
    Private Sub StudsVisible(IsVisible As Boolean)
        DGVInputSegments.Columns("NPioli").Visible = IsVisible
        DGVInputSegments.Columns("dPioli").Visible = IsVisible
        DGVInputSegments.Columns("HPioli").Visible = IsVisible
    End Sub
    Private Sub StructuralSteelVisible(IsVisible As Boolean)

        DGVInputSegments.Columns("Bsup").Visible = IsVisible
        DGVInputSegments.Columns("tsup").Visible = IsVisible
        DGVInputSegments.Columns("IsAlwaysTfCl1").Visible = IsVisible
        DGVInputSegments.Columns("IsTopFlangeDw40").Visible = IsVisible
        DGVInputSegments.Columns("StringaElencohmet").Visible = IsVisible
        DGVInputSegments.Columns("Twr").Visible = IsVisible
        DGVInputSegments.Columns("Alfaw").Visible = IsVisible
        DGVInputSegments.Columns("Binf").Visible = IsVisible
        DGVInputSegments.Columns("tinf").Visible = IsVisible
        DGVInputSegments.Columns("IsBottomFlangeDw40").Visible = IsVisible

    End Sub
    Private Sub ReinforcingVisible(IsVisible As Boolean)
        DGVInputSegments.Columns("Fisup").Visible = IsVisible
        DGVInputSegments.Columns("Pbsup").Visible = IsVisible
        DGVInputSegments.Columns("Csup").Visible = IsVisible
        DGVInputSegments.Columns("Fiinf").Visible = IsVisible
        DGVInputSegments.Columns("Pbinf").Visible = IsVisible
        DGVInputSegments.Columns("Cinf").Visible = IsVisible
    End Sub
    Private Sub SlabVisible(IsVisible As Boolean)
        DGVInputSegments.Columns("StringaElencobcls").Visible = IsVisible
        DGVInputSegments.Columns("Tcls").Visible = IsVisible
        DGVInputSegments.Columns("B1").Visible = IsVisible
        DGVInputSegments.Columns("StringaElencobclsSX").Visible = IsVisible
        DGVInputSegments.Columns("Hcop").Visible = IsVisible
        DGVInputSegments.Columns("IsCalcCoppella").Visible = IsVisible
    End Sub
    ''' <summary>
    ''' Public, like the three below, so code holding the form can toggle this group directly. Doing
    ''' so does not update the menu tick or My.Settings.
    ''' </summary>
    Public Sub SectionsXVisible(IsVisible As Boolean)
        DGVInputSegments.Columns("StringaElencoSezioni").Visible = IsVisible
        DGVInputSegments.Columns("StringaElencoAscisse").Visible = IsVisible
    End Sub
    Public Sub VerticalStiffenersVisible(IsVisible As Boolean)
        'IsRigidEndPost
        DGVInputSegments.Columns("IsRigidEndPost").Visible = IsVisible

        DGVInputSegments.Columns("a_distance").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_NoStiff").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_IsR").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_IsL").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_IsT").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_IsDouble").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_b1").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_t1").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_b2").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_t2").Visible = IsVisible
        DGVInputSegments.Columns("VertStiff_Nstex").Visible = IsVisible
    End Sub
    Public Sub LongitudinalStiffenersVisible(IsVisible As Boolean)
        'h1
        DGVInputSegments.Columns("h1").Visible = IsVisible
        'h2
        DGVInputSegments.Columns("h2").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSlsx_NoStiff").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSlsx_R").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSlsx_L").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSlsx_T").Visible = IsVisible
        DGVInputSegments.Columns("bslsx").Visible = IsVisible
        DGVInputSegments.Columns("tbslsx").Visible = IsVisible
        DGVInputSegments.Columns("hslsx").Visible = IsVisible
        DGVInputSegments.Columns("thslsx").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSldx_NoStiff").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSldx_R").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSldx_L").Visible = IsVisible
        DGVInputSegments.Columns("IsWebSldx_T").Visible = IsVisible
        DGVInputSegments.Columns("bsldx").Visible = IsVisible
        DGVInputSegments.Columns("tbsldx").Visible = IsVisible
        DGVInputSegments.Columns("hsldx").Visible = IsVisible
        DGVInputSegments.Columns("thsldx").Visible = IsVisible
    End Sub
    ''' <summary>
    ''' Covers the fatigue columns whose headers SetDGVHeaderColumn fills from resources, plus their
    ''' z1 and z2 companions.
    ''' </summary>
    Public Sub FatigueDetailsVisible(IsVisible As Boolean)
        DGVInputSegments.Columns("DsigmaRs_Psup").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_Psup").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_Pinf").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_Pinf").Visible = IsVisible
        DGVInputSegments.Columns("DTauRs_Web").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_Web").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRsk_PPsup").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_PPsup").Visible = IsVisible
        DGVInputSegments.Columns("eks_PPsup").Visible = IsVisible
        DGVInputSegments.Columns("tks1_PPsup").Visible = IsVisible
        DGVInputSegments.Columns("tks2_PPsup").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRsk_PPinf").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_PPinf").Visible = IsVisible
        DGVInputSegments.Columns("tks1_PPinf").Visible = IsVisible
        DGVInputSegments.Columns("tks2_PPinf").Visible = IsVisible
        DGVInputSegments.Columns("eks_PPinf").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_WPsup").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_WPsup").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_WPinf").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_WPinf").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_Wz1").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_Wz1").Visible = IsVisible
        DGVInputSegments.Columns("z1").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_Wz2").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_Wz2").Visible = IsVisible
        DGVInputSegments.Columns("z2").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_VStiffW").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_VStiffW").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_VStiffPsup").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_VStiffPsup").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_VStiffPinf").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_VStiffPinf").Visible = IsVisible
        DGVInputSegments.Columns("DsigmaRs_LStiffW").Visible = IsVisible
        DGVInputSegments.Columns("GammaMf_LStiffW").Visible = IsVisible

    End Sub


    ''' <summary>
    ''' A check box edit is committed as soon as the cell turns dirty, so CellValueChanged fires at
    ''' the click rather than only when the user leaves the cell. The mutual-exclusion logic below
    ''' depends on that immediate event.
    ''' </summary>
    Private Sub DGVInputSegments_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGVInputSegments.CurrentCellDirtyStateChanged
        If DGVInputSegments.IsCurrentCellDirty Then
            DGVInputSegments.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Applies two rules to each of three check-box groups: ticking one option clears the rest of
    ''' its group, and a group left with nothing ticked gets its NoStiff column ticked again.
    ''' Header-row events (negative row index) are ignored.
    ''' </summary>
    Private Sub DGVInputSegments_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVInputSegments.CellValueChanged
        ' Inspection
        If e.RowIndex < 0 Then Exit Sub

        ' Despite its name, ri holds the column index of the changed cell, and every group test
        ' below compares it against column indexes.
        Dim ri As Integer = e.ColumnIndex

        ' Mutual exclusivity for Vertical Stiffeners
        Dim VertStiffLeft As Integer = DGVInputSegments.Columns("VertStiff_NoStiff").Index
        ' The group is every column whose index in the Columns collection lies between
        ' VertStiff_NoStiff and VertStiff_IsT. It therefore follows the collection order, not the
        ' display order, and a column placed between the two would join the group.
        Dim VertStiffRight As Integer = DGVInputSegments.Columns("VertStiff_IsT").Index
        If ri >= VertStiffLeft AndAlso ri <= VertStiffRight Then
            Dim rw As Object = DGVInputSegments.Rows(e.RowIndex)
            ' Ticking an option clears the other cells of the group. Each of those assignments
            ' raises CellValueChanged again for its own cell. Because that cell's value is False,
            ' the nested call skips this block, and its at-least-one check still finds the newly
            ' ticked cell True, so the nesting stops there.
            If CType(rw.Cells(ri), DataGridViewCheckBoxCell).Value Then
                For ii = VertStiffLeft To VertStiffRight
                    If ii <> ri Then
                        rw.Cells(ii).Value = False
                    End If
                Next
            End If
            ' Repaints so the cleared check boxes show at once.
            DGVInputSegments.Invalidate()
        End If

        ' Keeps at least one option ticked. Example: in a row where only VertStiff_IsR is ticked,
        ' the user unticks it; every cell in the range then reads False, so VertStiff_NoStiff is
        ' set back to True. Unticking NoStiff while it is the only tick is undone the same way, so
        ' NoStiff can be turned off only by ticking another option.
        If ri >= VertStiffLeft AndAlso ri <= VertStiffRight Then
            Dim rw As Object = DGVInputSegments.Rows(e.RowIndex)
            Dim allUnselected As Boolean = True
            For ii = VertStiffLeft To VertStiffRight
                If CType(rw.Cells(ii), DataGridViewCheckBoxCell).Value Then
                    allUnselected = False
                End If
            Next
            If allUnselected Then
                rw.Cells(VertStiffLeft).Value = True
            End If
            DGVInputSegments.Invalidate()
        End If

        ' Mutual exclusivity for Longitudinal stiffeners
        Dim webSlsxLeft As Integer = DGVInputSegments.Columns("IsWebSlsx_NoStiff").Index
        Dim webSlsxRight As Integer = DGVInputSegments.Columns("IsWebSlsx_T").Index
        ' The same two rules for the Slsx web options, over the column range from
        ' IsWebSlsx_NoStiff to IsWebSlsx_T.
        If ri >= webSlsxLeft AndAlso ri <= webSlsxRight Then
            Dim rw As Object = DGVInputSegments.Rows(e.RowIndex)
            If CType(rw.Cells(ri), DataGridViewCheckBoxCell).Value Then
                For ii = webSlsxLeft To webSlsxRight
                    If ii <> ri Then
                        rw.Cells(ii).Value = False
                    End If
                Next
            End If
            DGVInputSegments.Invalidate()
        End If

        If ri >= webSlsxLeft AndAlso ri <= webSlsxRight Then
            Dim rw As Object = DGVInputSegments.Rows(e.RowIndex)
            Dim allUnselected As Boolean = True
            For ii = webSlsxLeft To webSlsxRight
                If CType(rw.Cells(ii), DataGridViewCheckBoxCell).Value Then
                    allUnselected = False
                End If
            Next
            If allUnselected Then
                rw.Cells(webSlsxLeft).Value = True
            End If
            DGVInputSegments.Invalidate()
        End If

        ' Mutual exclusivity for Longitudinal stiffeners
        Dim webSldxLeft As Integer = DGVInputSegments.Columns("IsWebSldx_NoStiff").Index
        Dim webSldxRight As Integer = DGVInputSegments.Columns("IsWebSldx_T").Index
        ' And again for the Sldx options. The three groups are handled independently, so a change
        ' in one clears nothing in another as long as their column ranges do not overlap.
        If ri >= webSldxLeft AndAlso ri <= webSldxRight Then
            Dim rw As Object = DGVInputSegments.Rows(e.RowIndex)
            If CType(rw.Cells(ri), DataGridViewCheckBoxCell).Value Then
                For ii = webSldxLeft To webSldxRight
                    If ii <> ri Then
                        rw.Cells(ii).Value = False
                    End If
                Next
            End If
            DGVInputSegments.Invalidate()
        End If

        If ri >= webSldxLeft AndAlso ri <= webSldxRight Then
            Dim rw As Object = DGVInputSegments.Rows(e.RowIndex)
            Dim allUnselected As Boolean = True
            For ii = webSldxLeft To webSldxRight
                If CType(rw.Cells(ii), DataGridViewCheckBoxCell).Value Then
                    allUnselected = False
                End If
            Next
            If allUnselected Then
                rw.Cells(webSldxLeft).Value = True
            End If
            DGVInputSegments.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Because this handler exists, the grid does not show its default error dialog. The user gets
    ''' the exception text instead, for example when a typed value cannot be converted to the
    ''' column's type.
    ''' </summary>
    Private Sub DGVInputSegments_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVInputSegments.DataError
        MsgBox(e.Exception.Message, MsgBoxStyle.Critical, Application.ProductName)

    End Sub

    Private Sub DisableDropMenuClose(sender As Object, e As EventArgs)
        CType(sender, ToolStripDropDownMenu).AutoClose = False
    End Sub

    Private Sub EnableDropMenuClose(sender As Object, e As EventArgs)
        CType(sender, ToolStripDropDownMenu).AutoClose = True
    End Sub
    ''' <summary>
    ''' The 34 fatigue column headers are taken from resource strings, so changing the resource text
    ''' relabels them. Every other column keeps the header set in the designer.
    ''' </summary>
    Private Sub SetDGVHeaderColumn()
        Dim DGV As DataGridView = DGVInputSegments
        DGV.Columns("DsigmaRs_Psup").HeaderText = My.Resources.FormEditSegFatigueCol00
        DGV.Columns("GammaMf_Psup").HeaderText = My.Resources.FormEditSegFatigueCol01
        DGV.Columns("DsigmaRs_Pinf").HeaderText = My.Resources.FormEditSegFatigueCol02
        DGV.Columns("GammaMf_Pinf").HeaderText = My.Resources.FormEditSegFatigueCol03
        DGV.Columns("DTauRs_Web").HeaderText = My.Resources.FormEditSegFatigueCol04
        DGV.Columns("GammaMf_Web").HeaderText = My.Resources.FormEditSegFatigueCol05
        DGV.Columns("DsigmaRsk_PPsup").HeaderText = My.Resources.FormEditSegFatigueCol06
        DGV.Columns("GammaMf_PPsup").HeaderText = My.Resources.FormEditSegFatigueCol07
        DGV.Columns("tks1_PPsup").HeaderText = My.Resources.FormEditSegFatigueCol08
        DGV.Columns("tks2_PPsup").HeaderText = My.Resources.FormEditSegFatigueCol09
        DGV.Columns("eks_PPsup").HeaderText = My.Resources.FormEditSegFatigueCol10
        DGV.Columns("DsigmaRsk_PPinf").HeaderText = My.Resources.FormEditSegFatigueCol11
        DGV.Columns("GammaMf_PPinf").HeaderText = My.Resources.FormEditSegFatigueCol12
        DGV.Columns("tks1_PPinf").HeaderText = My.Resources.FormEditSegFatigueCol13
        DGV.Columns("tks2_PPinf").HeaderText = My.Resources.FormEditSegFatigueCol14
        DGV.Columns("eks_PPinf").HeaderText = My.Resources.FormEditSegFatigueCol15
        DGV.Columns("DsigmaRs_WPsup").HeaderText = My.Resources.FormEditSegFatigueCol16
        DGV.Columns("GammaMf_WPsup").HeaderText = My.Resources.FormEditSegFatigueCol17
        DGV.Columns("DsigmaRs_WPinf").HeaderText = My.Resources.FormEditSegFatigueCol18
        DGV.Columns("GammaMf_WPinf").HeaderText = My.Resources.FormEditSegFatigueCol19
        DGV.Columns("DsigmaRs_VStiffW").HeaderText = My.Resources.FormEditSegFatigueCol20
        DGV.Columns("GammaMf_VStiffW").HeaderText = My.Resources.FormEditSegFatigueCol21
        DGV.Columns("DsigmaRs_VStiffPsup").HeaderText = My.Resources.FormEditSegFatigueCol22
        DGV.Columns("GammaMf_VStiffPsup").HeaderText = My.Resources.FormEditSegFatigueCol23
        DGV.Columns("DsigmaRs_VStiffPinf").HeaderText = My.Resources.FormEditSegFatigueCol24
        DGV.Columns("GammaMf_VStiffPinf").HeaderText = My.Resources.FormEditSegFatigueCol25
        DGV.Columns("DsigmaRs_LStiffW").HeaderText = My.Resources.FormEditSegFatigueCol26
        DGV.Columns("GammaMf_LStiffW").HeaderText = My.Resources.FormEditSegFatigueCol27
        DGV.Columns("DsigmaRs_Wz1").HeaderText = My.Resources.FormEditSegFatigueCol28
        DGV.Columns("GammaMf_Wz1").HeaderText = My.Resources.FormEditSegFatigueCol29
        DGV.Columns("z1").HeaderText = My.Resources.FormEditSegFatigueCol30
        DGV.Columns("DsigmaRs_Wz2").HeaderText = My.Resources.FormEditSegFatigueCol31
        DGV.Columns("GammaMf_Wz2").HeaderText = My.Resources.FormEditSegFatigueCol32
        DGV.Columns("z2").HeaderText = My.Resources.FormEditSegFatigueCol33
    End Sub

    ''' <summary>
    ''' Check if the number of sections of original and copy are consistent.
    ''' </summary>
    ''' <remarks>
    ''' It is used when the user try to save changes. The input is not accepted
    ''' if the number of sections is inconsistent.
    ''' </remarks>

    Public Sub CheckNumSectionsIsConsistent(Sources As List(Of CSezioneFase), Copies As List(Of CSezioneFase), ByRef IsError As Boolean, ByRef ElencoErrori As String)
        ' Both outputs are reset, so nothing from an earlier call carries over. ElencoErrori
        ' collects one tab-indented, line-feed-terminated line per mismatch, made of the segment
        ' name, a resource message and the expected count from the source.
        IsError = False
        ElencoErrori = ""
        ' Walks Copies by index and reads Sources at the same index, so Sources must have at least
        ' as many items. The constructor builds the two lists with equal counts.
        Dim NumSegments As Integer = Copies.Count - 1
        For ii = 0 To NumSegments
            ' Counts items as the number of space-separated tokens, that is UBound of the Split
            ' result plus one. Example: "0 12.5 25" gives UBound 2, so 3 items. An empty string
            ' still counts as one token, and a double space adds an empty token, so "0  25" also
            ' counts 3.
            Dim NumSectionSource As Object = UBound(Split(Sources(ii).StringaElencoSezioni, SepStr)) + 1
            Dim NumSectionCopy As Object = UBound(Split(Copies(ii).StringaElencoSezioni, SepStr)) + 1
            Dim NumPositionSource As Object = UBound(Split(Sources(ii).StringaElencoAscisse, SepStr)) + 1
            Dim NumPositionCopy As Object = UBound(Split(Copies(ii).StringaElencoAscisse, SepStr)) + 1
            Dim NumlongBarsSource As Object = UBound(Split(Sources(ii).StringaElencobcls, SepStr)) + 1
            Dim NumlongBarsCopy As Object = UBound(Split(Copies(ii).StringaElencobcls, SepStr)) + 1
            Dim NumlongBarsSXSource As Object = UBound(Split(Sources(ii).StringaElencobclsSX, SepStr)) + 1
            Dim NumlongBarsSXCopy As Object = UBound(Split(Copies(ii).StringaElencobclsSX, SepStr)) + 1
            Dim NumhmetSource As Object = UBound(Split(Sources(ii).StringaElencohmet, SepStr)) + 1
            Dim NumhmetCopy As Object = UBound(Split(Copies(ii).StringaElencohmet, SepStr)) + 1

            ' Section names and abscissae must keep exactly the original count. Otherwise the
            ' segment is reported with the count taken from the source as the expected value.
            If NumSectionSource <> NumSectionCopy Then
                IsError = True
                ElencoErrori = ElencoErrori & vbTab & Sources(ii).Nome & My.Resources.FormEditSegmentsByGrid_Msg1 & NumSectionSource & "." & vbLf
            End If
            If NumPositionSource <> NumPositionCopy Then
                IsError = True
                ElencoErrori = ElencoErrori & vbTab & Sources(ii).Nome & My.Resources.FormEditSegmentsByGrid_Msg2 & NumPositionSource & "." & vbLf
            End If

            ' For these three lists, a copy reduced to a single token passes whatever the source
            ' count is; only a copy with two or more tokens must match. Example: for a source of
            ' "30 30 30", a copy of "30" passes, while "30 30" fails and reports 3.
            If NumlongBarsCopy > 1 AndAlso NumlongBarsSource <> NumlongBarsCopy Then
                IsError = True
                ElencoErrori = ElencoErrori & vbTab & Sources(ii).Nome & My.Resources.FormEditSegmentsByGrid_Msg3 & NumlongBarsSource & "." & vbLf
            End If

            If NumlongBarsSXCopy > 1 AndAlso NumlongBarsSXSource <> NumlongBarsSXCopy Then
                IsError = True
                ElencoErrori = ElencoErrori & vbTab & Sources(ii).Nome & My.Resources.FormEditSegmentsByGrid_Msg4 & NumlongBarsSXSource & "." & vbLf
            End If

            If NumhmetCopy > 1 AndAlso NumhmetSource <> NumhmetCopy Then
                IsError = True
                ElencoErrori = ElencoErrori & vbTab & Sources(ii).Nome & My.Resources.FormEditSegmentsByGrid_Msg5 & NumhmetSource & "." & vbLf
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies each listed property from Sources(i) into the existing object Copies(i). It runs
    ''' source-to-clone when the form opens and clone-to-caller on OK. Copies must already hold at
    ''' least Sources.Count items. A CSezioneFase property missing from this list keeps its default
    ''' value in the clone, and edits to it never reach the caller.
    ''' </summary>
    Private Sub BackUpData(Sources As List(Of CSezioneFase), Copies As List(Of CSezioneFase))
        Dim NumSegments As Integer = Sources.Count - 1
        For ii = 0 To NumSegments
            Dim targetElement As CSezioneFase = Copies(ii)
            targetElement.Nome = Sources(ii).Nome
            targetElement.NPioliMetro = Sources(ii).NPioliMetro
            targetElement.dPioli = Sources(ii).dPioli
            targetElement.hPioli = Sources(ii).hPioli
            targetElement.bsup = Sources(ii).bsup
            targetElement.tsup = Sources(ii).tsup
            targetElement.IsAlwaysTfCl1 = Sources(ii).IsAlwaysTfCl1
            targetElement.IsTopFlangeDw40 = Sources(ii).IsTopFlangeDw40
            targetElement.StringaElencohmet = Sources(ii).StringaElencohmet
            targetElement.twr = Sources(ii).twr
            targetElement.alfaw = Sources(ii).alfaw
            targetElement.binf = Sources(ii).binf
            targetElement.tinf = Sources(ii).tinf
            targetElement.IsBottomFlangeDw40 = Sources(ii).IsBottomFlangeDw40
            targetElement.Fisup = Sources(ii).Fisup
            targetElement.pbsup = Sources(ii).pbsup
            targetElement.csup = Sources(ii).csup
            targetElement.Fiinf = Sources(ii).Fiinf
            targetElement.pbinf = Sources(ii).pbinf
            targetElement.cinf = Sources(ii).cinf
            targetElement.StringaElencobcls = Sources(ii).StringaElencobcls
            targetElement.tcls = Sources(ii).tcls
            targetElement.b1 = Sources(ii).b1
            targetElement.StringaElencobclsSX = Sources(ii).StringaElencobclsSX
            targetElement.hcop = Sources(ii).hcop
            targetElement.IsCalcCoppella = Sources(ii).IsCalcCoppella
            targetElement.StringaElencoSezioni = Sources(ii).StringaElencoSezioni
            targetElement.StringaElencoAscisse = Sources(ii).StringaElencoAscisse
            targetElement.IsRigidEndPost = Sources(ii).IsRigidEndPost
            targetElement.a = Sources(ii).a
            targetElement.VertStiff_NoStiff = Sources(ii).VertStiff_NoStiff
            targetElement.VertStiff_IsR = Sources(ii).VertStiff_IsR
            targetElement.VertStiff_IsL = Sources(ii).VertStiff_IsL
            targetElement.VertStiff_IsT = Sources(ii).VertStiff_IsT
            targetElement.VertStiff_IsDouble = Sources(ii).VertStiff_IsDouble
            targetElement.VertStiff_b1 = Sources(ii).VertStiff_b1
            targetElement.VertStiff_t1 = Sources(ii).VertStiff_t1
            targetElement.VertStiff_b2 = Sources(ii).VertStiff_b2
            targetElement.VertStiff_t2 = Sources(ii).VertStiff_t2
            targetElement.VertStiff_Nstex = Sources(ii).VertStiff_Nstex
            targetElement.h1 = Sources(ii).h1
            targetElement.h2 = Sources(ii).h2
            targetElement.IsWebSlsx_NoStiff = Sources(ii).IsWebSlsx_NoStiff
            targetElement.IsWebSlsx_R = Sources(ii).IsWebSlsx_R
            targetElement.IsWebSlsx_L = Sources(ii).IsWebSlsx_L
            targetElement.IsWebSlsx_T = Sources(ii).IsWebSlsx_T
            targetElement.bslsx = Sources(ii).bslsx
            targetElement.tbslsx = Sources(ii).tbslsx
            targetElement.hslsx = Sources(ii).hslsx
            targetElement.thslsx = Sources(ii).thslsx
            targetElement.IsWebSldx_NoStiff = Sources(ii).IsWebSldx_NoStiff
            targetElement.IsWebSldx_R = Sources(ii).IsWebSldx_R
            targetElement.IsWebSldx_L = Sources(ii).IsWebSldx_L
            targetElement.IsWebSldx_T = Sources(ii).IsWebSldx_T
            targetElement.bsldx = Sources(ii).bsldx
            targetElement.tbsldx = Sources(ii).tbsldx
            targetElement.hsldx = Sources(ii).hsldx
            targetElement.thsldx = Sources(ii).thsldx
            targetElement.DsigmaRs_Psup = Sources(ii).DsigmaRs_Psup
            targetElement.GammaMf_Psup = Sources(ii).GammaMf_Psup
            targetElement.DsigmaRs_Pinf = Sources(ii).DsigmaRs_Pinf
            targetElement.GammaMf_Pinf = Sources(ii).GammaMf_Pinf
            targetElement.DTauRs_Web = Sources(ii).DTauRs_Web
            targetElement.GammaMf_Web = Sources(ii).GammaMf_Web
            targetElement.DsigmaRsk_PPsup = Sources(ii).DsigmaRsk_PPsup
            targetElement.GammaMf_PPsup = Sources(ii).GammaMf_PPsup
            targetElement.eks_PPsup = Sources(ii).eks_PPsup
            targetElement.tks1_PPsup = Sources(ii).tks1_PPsup
            targetElement.tks2_PPsup = Sources(ii).tks2_PPsup
            targetElement.DsigmaRsk_PPinf = Sources(ii).DsigmaRsk_PPinf
            targetElement.GammaMf_PPinf = Sources(ii).GammaMf_PPinf
            targetElement.tks1_PPinf = Sources(ii).tks1_PPinf
            targetElement.tks2_PPinf = Sources(ii).tks2_PPinf
            targetElement.eks_PPinf = Sources(ii).eks_PPinf
            targetElement.DsigmaRs_WPsup = Sources(ii).DsigmaRs_WPsup
            targetElement.GammaMf_WPsup = Sources(ii).GammaMf_WPsup
            targetElement.DsigmaRs_WPinf = Sources(ii).DsigmaRs_WPinf
            targetElement.GammaMf_WPinf = Sources(ii).GammaMf_WPinf
            targetElement.DsigmaRs_VStiffW = Sources(ii).DsigmaRs_VStiffW
            targetElement.GammaMf_VStiffW = Sources(ii).GammaMf_VStiffW
            targetElement.DsigmaRs_VStiffPsup = Sources(ii).DsigmaRs_VStiffPsup
            targetElement.GammaMf_VStiffPsup = Sources(ii).GammaMf_VStiffPsup
            targetElement.DsigmaRs_VStiffPinf = Sources(ii).DsigmaRs_VStiffPinf
            targetElement.GammaMf_VStiffPinf = Sources(ii).GammaMf_VStiffPinf
            targetElement.DsigmaRs_LStiffW = Sources(ii).DsigmaRs_LStiffW
            targetElement.GammaMf_LStiffW = Sources(ii).GammaMf_LStiffW
            targetElement.DsigmaRs_Wz1 = Sources(ii).DsigmaRs_Wz1
            targetElement.GammaMf_Wz1 = Sources(ii).GammaMf_Wz1
            targetElement.z1 = Sources(ii).z1
            targetElement.DsigmaRs_Wz2 = Sources(ii).DsigmaRs_Wz2
            targetElement.GammaMf_Wz2 = Sources(ii).GammaMf_Wz2
            targetElement.z2 = Sources(ii).z2

        Next
    End Sub

    ''' <summary>
    ''' Validation compares the clone against the caller's untouched list. On success the clone is
    ''' written back into those same objects and the form closes. Otherwise the combined message is
    ''' shown and the form stays open with the edits intact, so the user can correct them.
    ''' </summary>
    Private Sub CmdOk_Click(sender As Object, e As EventArgs) Handles CmdOk.Click
        ' Verifiy and Save Chage
        Dim IsError As Boolean
        Dim ElencoErrori As String = ""
        CheckNumSectionsIsConsistent(InputSegments, CopyForEditing, IsError, ElencoErrori)

        ' If not Errors Save... else show a msg to users and not save any changes
        If IsError = False Then
            ' Reverses the constructor's call, with the clone now acting as the source.
            BackUpData(CopyForEditing, InputSegments)
            Me.Close()
        Else
            MsgBox(My.Resources.FormEditSegmentsByGrid_Msg6 & vbLf & ElencoErrori, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    ''' <summary>
    ''' Closes without calling BackUpData, so every grid edit is dropped and the caller's segments
    ''' stay as they were.
    ''' </summary>
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
