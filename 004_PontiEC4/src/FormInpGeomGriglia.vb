' Edits, in one grid, the per-section lists that a CSezioneFase keeps as space-separated strings
' (Nome, Ascissa, Altezza, Base, bclsSX), and keeps the main form's per-section lists in step with
' the rows. Grid row k corresponds to index IdLastSection + k in every frmSollec list, so in edit
' mode inserting, deleting or renaming rows changes those lists and the connections at once. After
' construction, the InitializeComponent overload must supply the segment, edit flag, first index
' and tree before Load runs. Load snapshots rows, stress entries and connections; OK validates and
' writes back; Exit in edit mode restores from the snapshots.
Imports QuadeTro
Public Class FormInpGeomGriglia
    ''' <summary>
    ''' Used as the caption of this form's message boxes and passed to CheckErrorType.
    ''' </summary>
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' Segment being edited. Its five Stringa properties are read at load and overwritten by
    ''' GetDataFromGrid, and its Nome prefixes every per-section name given to the list and
    ''' connection helpers, as Nome &amp; "_" &amp; row name.
    ''' </summary>
    Private Concio As CSezioneFase
    ''' <summary>
    ''' True when the segment already has entries in the main lists. Only then do row edits touch
    ''' the main form's lists, the connections and the tree. Load also hides the title-bar close box
    ''' in this mode, which steers the user to OK or Exit.
    ''' </summary>
    Private IsEditing As Boolean
    ''' <summary>
    ''' Index, in the main form's per-section lists, of this segment's first row; grid row k maps to
    ''' IdLastSection + k throughout the form.
    ''' </summary>
    Private IdLastSection As Integer
    ''' <summary>
    ''' Length of SLUf_InpSollF3b_Mmax at load, the reference point for the entries that row inserts
    ''' and deletes add or remove while the form is open.
    ''' </summary>
    Private CountSollAtLoad As Integer
    ''' <summary>
    ''' Tree whose selected node, or that node's parent, is the node whose children list this
    ''' segment's section names; GetDataFromGrid and Exit rebuild those children.
    ''' </summary>
    Private TreeViewSections As TreeView
    ''' <summary>
    ''' Validation flags set by CheckData: index 0 marks an empty required cell and index 1 a
    ''' repeated name. MsgErrore holds the matching texts in the same order, and both arrays go to
    ''' CheckErrorType.
    ''' </summary>
    Private Errore(1) As Boolean
    Private MsgErrore(1) As String
    ''' <summary>
    ''' Internal copy buffer filled by copy() through CopySpecialDataGridView, with its row and
    ''' column counts. Paste reads it only when pasting through PasteClipboard throws.
    ''' </summary>
    Public CopiedItems As New List(Of Object)
    Public CopiedNRows As Integer
    Public CopiedNColumns As Integer
    ''' <summary>
    ''' Hidden grid that holds the rows exactly as loaded, under the same column names as the
    ''' visible grid. Exit rebuilds the tree, the list entries and the segment strings from it.
    ''' </summary>
    Private DGVStarting As New DataGridView

    'Dichiarazione variabili che servono per salvare le classi contenenti le sollecitazioni prima della chiusura
    Public Copy_SLUf_InpSollF1_Mmax As New List(Of CSollecitazioni)
    ''' <summary>
    ''' Each Copy_ list mirrors the frmSollec list of the same name, but only for this segment:
    ''' element k is a clone of the entry at IdLastSection + k taken at load, and RestoreFromCopy
    ''' writes it back on Exit. The lists keep equal lengths because AddClassesCSoll appends to all
    ''' of them together.
    ''' </summary>
    Public Copy_SLUf_InpSollF2a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2b_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2c_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3b_Mmax As New List(Of CSollecitazioni)

    Public Copy_SLUf_InpSollF1_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2b_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2c_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3b_Mmin As New List(Of CSollecitazioni)

    Public Copy_SLUf_InpSollF1_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2b_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2c_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3b_Vmax As New List(Of CSollecitazioni)

    Public Copy_SLUf_InpSollF1_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2b_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF2c_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLUf_InpSollF3b_Vmin As New List(Of CSollecitazioni)

    Public Copy_SLSc_InpSollF1_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2b_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2c_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3b_Mmax As New List(Of CSollecitazioni)

    Public Copy_SLSc_InpSollF1_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2b_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2c_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3b_Mmin As New List(Of CSollecitazioni)

    Public Copy_SLSc_InpSollF1_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2b_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2c_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3b_Vmax As New List(Of CSollecitazioni)

    Public Copy_SLSc_InpSollF1_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2b_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF2c_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSc_InpSollF3b_Vmin As New List(Of CSollecitazioni)

    Public Copy_SLF_InpSollF1_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2b_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2c_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3a_Mmax As New List(Of CSollecitazioni)
    ''' <summary>
    ''' The SLF group has two F3b lists in each block, with the double suffixes, where the other
    ''' groups have one. AddClassesCSoll, CreateCopy, ClearClassesCSoll and RestoreFromCopy must all
    ''' name the same set of lists.
    ''' </summary>
    Public Copy_SLF_InpSollF3b_Mmax_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Mmax_Mmin As New List(Of CSollecitazioni)

    Public Copy_SLF_InpSollF1_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2b_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2c_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Mmin_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Mmin_Mmin As New List(Of CSollecitazioni)

    Public Copy_SLF_InpSollF1_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2b_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2c_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Vmax_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Vmax_Vmin As New List(Of CSollecitazioni)

    Public Copy_SLF_InpSollF1_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2b_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF2c_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Vmin_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLF_InpSollF3b_Vmin_Vmin As New List(Of CSollecitazioni)

    Public Copy_SLSf_InpSollF1_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2b_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2c_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3a_Mmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3b_Mmax As New List(Of CSollecitazioni)

    Public Copy_SLSf_InpSollF1_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2b_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2c_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3a_Mmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3b_Mmin As New List(Of CSollecitazioni)

    Public Copy_SLSf_InpSollF1_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2b_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2c_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3a_Vmax As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3b_Vmax As New List(Of CSollecitazioni)

    Public Copy_SLSf_InpSollF1_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2b_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF2c_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3a_Vmin As New List(Of CSollecitazioni)
    Public Copy_SLSf_InpSollF3b_Vmin As New List(Of CSollecitazioni)

    ''' <summary>
    ''' Clones of the main form's connection lists and report options taken at load, aligned by
    ''' index with one another. Exit in edit mode replaces the live lists with fresh clones of
    ''' these.
    ''' </summary>
    Public ConnectionsBotFl_bak As New List(Of CConnection)
    Public ConnectionsTopFl_bak As New List(Of CConnection)
    Public ConnectionsWeb_bak As New List(Of CConnection)
    Public ConnectionsReportOption_bak As New List(Of CReportConnectOptions)

    ''' <summary>
    ''' Separator for Concio's list strings. GetDataFromGrid joins with it, and FillDGV and the tree
    ''' rebuild split on it, so the two sides must agree.
    ''' </summary>
    Private SepStr As String = " "

    ''' <summary>
    ''' Only builds the controls and loads the error texts. The segment and its context come from
    ''' the InitializeComponent overload, which must run before the form is shown because Load reads
    ''' Concio, IsEditing, IdLastSection and the tree.
    ''' </summary>
    Public Sub New(ByVal Language As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Inizializzo la lingua
        InitializeLanguage(Language)
    End Sub
    Public Sub InitializeComponent(ByRef inpConcio As CSezioneFase, ByVal IsEdt As Boolean, ByVal IdLstSect As Integer, ByRef TrvSez As TreeView)
        Concio = inpConcio
        IsEditing = IsEdt
        IdLastSection = IdLstSect
        TreeViewSections = TrvSez
    End Sub
    ''' <summary>
    ''' The order here matters. The stress-list length is recorded before any row edit, the Copy_
    ''' lists are emptied before FillDGV appends one clone per row, and the connections are backed
    ''' up before any rename or delete can change them.
    ''' </summary>
    Private Sub FormInpGeomGriglia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Nomi As String = Concio.StringaElencoSezioni
        Dim Ascisse As String = Concio.StringaElencoAscisse
        Dim Bcls As String = Concio.StringaElencobcls
        Dim BclsSX As String = Concio.StringaElencobclsSX
        Dim Hmet As String = Concio.StringaElencohmet
        CmdExit.Enabled = True
        Me.ControlBox = Not IsEditing
        ' The same list is measured in GetDataFromGrid and CmdExit_Click, which keeps the three
        ' counts comparable.
        CountSollAtLoad = My.Forms.FormPrincipale.frmSollec.SLUf_InpSollF3b_Mmax.Count

        'CLONAZIONE CLASSI CONTENTI SOLLECITAZIONI
        ClearClassesCSoll()
        ' Fills the visible grid and DGVStarting from the strings read above, and takes the
        ' per-row stress copies.
        FillDGV(Nomi, Ascisse, Bcls, BclsSX, Hmet)

        ' The loop runs over the length of ConnectBotFl and reads ConnectTopFl, ConnectWeb and
        ' ReportConnectOptions at the same positions, so the four lists are treated as
        ' index-aligned. Each element is stored through Clone rather than by reference.
        For I As Integer = 0 To My.Forms.FormPrincipale.ConnectBotFl.Count - 1
            ConnectionsBotFl_bak.Add(My.Forms.FormPrincipale.ConnectBotFl(I).Clone)
            ConnectionsTopFl_bak.Add(My.Forms.FormPrincipale.ConnectTopFl(I).Clone)
            ConnectionsWeb_bak.Add(My.Forms.FormPrincipale.ConnectWeb(I).Clone)
            ConnectionsReportOption_bak.Add(My.Forms.FormPrincipale.frmReport.ReportConnectOptions(I).Clone)
        Next

    End Sub

    ''' <summary>
    ''' The context-menu item shares copy() with the Ctrl+C shortcut.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        copy()
    End Sub

    ''' <summary>
    ''' The context-menu item shares Paste() with the Ctrl+V shortcut.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Paste()
    End Sub

    ''' <summary>
    ''' Ctrl+C and Ctrl+V on the grid run the same copy and Paste as the context menu. Setting
    ''' Handled marks the keystroke as consumed by this handler.
    ''' </summary>
    Private Sub DGVInputHbXNome_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVInputHbXNome.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.C
                    copy()
                    e.Handled = True
                Case Keys.V
                    Paste()
                    e.Handled = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Copies the selection twice: once through CopyDatagridView, and once into the form's own
    ''' buffer through CopySpecialDataGridView, which Paste falls back to.
    ''' </summary>
    Private Sub copy()
        CopyDatagridView(DGVInputHbXNome)
        CopySpecialDataGridView(DGVInputHbXNome, CopiedItems, CopiedNRows, CopiedNColumns)
    End Sub
    ''' <summary>
    ''' A paste can overwrite the Nome column, so names are captured before it and compared after
    ''' it. In edit mode, each row whose name changed has its connections renamed. Example: in
    ''' segment S, row 1 changes from B to D, so RenameConnectionsDefinedBySezione("S_B", "D", "S")
    ''' runs.
    ''' </summary>
    Private Sub Paste()
        Dim WasPasted As Boolean = False
        Dim OldSections As New List(Of String)
        ' Rows.Count - 2 leaves out the trailing new row, which holds no section.
        For I As Integer = 0 To DGVInputHbXNome.Rows.Count - 2
            OldSections.Add(DGVInputHbXNome.Item(0, I).Value)
        Next

        Try
            ' PasteClipboard is tried first. Any exception falls through to the internal buffer.
            ' Only if that also throws is the error shown, and WasPasted then stays False, so no
            ' rename follows.
            PasteClipboard(DGVInputHbXNome)
            WasPasted = True
        Catch
            Try
                PasteSpecialDataGridView(DGVInputHbXNome, CopiedItems, CopiedNRows, CopiedNColumns)
                WasPasted = True
            Catch
                MsgBox(My.Resources.FormInpGeomGriglia_ErrPaste,
                       vbCritical, NomeApp)
            End Try
        End Try
        Dim NewName As String
        Dim OldName As String

        If IsEditing And WasPasted Then
            ' Only the row indices captured before the paste are compared.
            For I As Integer = 0 To OldSections.Count - 1
                If DGVInputHbXNome.Item(0, I).Value <> OldSections(I) Then
                    OldName = Concio.Nome & "_" & OldSections(I)
                    NewName = DGVInputHbXNome.Item(0, I).Value
                    Service.RenameConnectionsDefinedBySezione(OldName, NewName, Concio.Nome)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Turns the grid rows into Concio's five space-separated strings and, in edit mode, makes the
    ''' main per-section lists and the tree match the rows. OK calls it with the visible grid and
    ''' Exit calls it with DGVStarting. Either grid must therefore carry the Nome, Ascissa, Altezza,
    ''' Base and bclsSX columns and a trailing new row.
    ''' </summary>
    Private Sub GetDataFromGrid(ByVal DGVData As DataGridView)
        Dim strNomi As String = ""
        Dim strX As String = ""
        Dim strbcls As String = ""
        Dim strbclsSx As String = ""
        Dim strHmet As String = ""

        ' NumSezione is the index of the last data row. RowCount includes the trailing new row, so
        ' 4 sections give RowCount 5 and NumSezione 3.
        Dim NumSezione As Integer = DGVData.RowCount - 1 - 1
        ' DeltaSez turns the test below into IdLastSection + K <= list length - 1, meaning the
        ' slot already exists. Example: IdLastSection 4, list length 7, four rows: NumSezione 3,
        ' DeltaSez 4 + 5 - 7 = 2, threshold 3 - 1 = 2. Rows 0 to 2 rename slots 4 to 6, and row 3
        ' is added at slot 7.
        Dim DeltaSez As Integer = NumSezione + 1 + (IdLastSection + 1) - My.Forms.FormPrincipale.frmSollec.SLUf_InpSollF3b_Mmax.Count

        ' A flag stays True while every pair of neighbouring rows differs by at most 0.01. A
        ' constant column is then stored as row 0's single value, which FillDGV expands back to
        ' every row.
        Dim CostantH As Boolean = True
        Dim CostantB As Boolean = True
        Dim CostantbclsSX As Boolean = True

        ' The loop starts at 1 because each row is compared with the row above it. With a single
        ' row it never runs, and all three flags stay True.
        For I As Integer = 1 To NumSezione
            Dim Hi As Double = DGVData.Item("Altezza", I).Value
            Dim Him1 As Double = DGVData.Item("Altezza", I - 1).Value

            If Math.Abs(Hi - Him1) > 0.01 Then
                CostantH = False
            End If

            Dim Bi As Double = DGVData.Item("Base", I).Value
            Dim Bim1 As Double = DGVData.Item("Base", I - 1).Value

            If Math.Abs(Bi - Bim1) > 0.01 Then
                CostantB = False
            End If

            Dim bclsSXi As Double = DGVData.Item("bclsSX", I).Value
            Dim bclsSXim1 As Double = DGVData.Item("bclsSX", I - 1).Value

            If Math.Abs(bclsSXi - bclsSXim1) > 0.01 Then
                CostantbclsSX = False
            End If
        Next


        ' Ascissa is optional. If no row has a value, strX becomes an empty string rather than a
        ' run of separators; three empty rows would otherwise give two spaces.
        Dim WithoutX As Boolean = True
        For K As Integer = 0 To NumSezione
            If Len(DGVData.Item("Ascissa", K).Value) > 0 Then WithoutX = False
        Next

        ' Values are joined with SepStr between them and none after the last, so names A, B, C
        ' give "A B C".
        For K As Integer = 0 To NumSezione
            If K < NumSezione Then
                strNomi = strNomi & DGVData.Item("Nome", K).Value & SepStr
                strX = strX & DGVData.Item("Ascissa", K).Value & SepStr
                strHmet = strHmet & DGVData.Item("Altezza", K).Value & SepStr
                strbcls = strbcls & DGVData.Item("Base", K).Value & SepStr
                strbclsSx = strbclsSx & DGVData.Item("bclsSX", K).Value & SepStr
            Else
                strNomi = strNomi & DGVData.Item("Nome", K).Value
                strX = strX & DGVData.Item("Ascissa", K).Value
                strHmet = strHmet & DGVData.Item("Altezza", K).Value
                strbcls = strbcls & DGVData.Item("Base", K).Value
                strbclsSx = strbclsSx & DGVData.Item("bclsSX", K).Value
            End If

            ' In edit mode, each row's list entry is either renamed at its existing slot or
            ' created through AddClassiInpSoll at IdLastSection + K. The name used is Concio.Nome
            ' & "_" & row name.
            If IsEditing Then

                Dim ClassName As String = Concio.Nome & "_" & DGVData.Item("Nome", K).Value

                If K <= NumSezione - (DeltaSez - 1) Then
                    My.Forms.FormPrincipale.RenameClassiInpSoll(IdLastSection + K, ClassName)
                Else
                    My.Forms.FormPrincipale.AddClassiInpSoll(ClassName, IdLastSection + K)
                End If
            End If


        Next

        If CostantH Then strHmet = DGVData.Item("Altezza", 0).Value
        If CostantB Then strbcls = DGVData.Item("Base", 0).Value
        If CostantbclsSX Then strbclsSx = DGVData.Item("bclsSX", 0).Value

        If WithoutX Then strX = ""

        ' All five properties are rewritten, including columns the user left unchanged.
        Concio.StringaElencoSezioni = strNomi
        Concio.StringaElencoAscisse = strX
        Concio.StringaElencobcls = strbcls
        Concio.StringaElencobclsSX = strbclsSx
        Concio.StringaElencohmet = strHmet

        ' A selected tree node is required here. At level 0 it is the segment node itself; at a
        ' deeper level its parent is used. That node's children are rebuilt from the names just
        ' stored.
        If IsEditing Then
            Dim SelLiv As Integer
            Dim SelSez As Integer

            If TreeViewSections.SelectedNode.Level = 0 Then
                SelLiv = 0
                SelSez = TreeViewSections.SelectedNode.Index
            Else
                SelLiv = 1
                SelSez = TreeViewSections.SelectedNode.Parent.Index
            End If
            Dim I As Integer = SelSez


            TreeViewSections.Nodes(I).Nodes.Clear()
            ' Splitting the just-stored StringaElencoSezioni gives the names in row order, one
            ' child node each, for Concio.NumSezNelConcio entries.
            Dim StrArray = Split(Concio.StringaElencoSezioni, SepStr)
            For K As Integer = 0 To Concio.NumSezNelConcio - 1

                TreeViewSections.Nodes.Item(I).Nodes.Add(New Windows.Forms.TreeNode(StrArray(K)))

            Next
        End If
        ' ResetBindings(False) tells the controls bound to frmGeometria's
        ' CSezioneFaseBindingSource to re-read values, because only property values changed, not
        ' the shape of the data.
        FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
    End Sub
    ''' <summary>
    ''' Nothing is written unless CheckData passes. On failure the form stays open, and
    ''' CheckErrorType reports the raised Errore flags with the texts in MsgErrore.
    ''' </summary>
    Private Sub CmdOk_Click(sender As Object, e As EventArgs) Handles CmdOk.Click
        If CheckData(DGVInputHbXNome) = True Then
            GetDataFromGrid(DGVInputHbXNome)
            Me.Close()
        Else
            CheckErrorType(Errore, MsgErrore, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Cancels the dialog. Outside edit mode, no handler in this form has changed anything outside
    ''' it, so the form just closes. In edit mode it undoes all changes since load in a fixed order:
    ''' tree, list entries (remove, re-insert, refill), segment strings, then connections.
    ''' </summary>
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click


        If IsEditing Then
            Dim SelLiv As Integer
            Dim SelSez As Integer

            If TreeViewSections.SelectedNode.Level = 0 Then
                SelLiv = 0
                SelSez = TreeViewSections.SelectedNode.Index
            Else
                SelLiv = 1
                SelSez = TreeViewSections.SelectedNode.Parent.Index
            End If
            Dim I As Integer = SelSez

            ' The children are rebuilt from the names in DGVStarting, that is, the rows as they
            ' were at load.
            TreeViewSections.Nodes(I).Nodes.Clear()
            Dim StrArray = Split(Concio.StringaElencoSezioni, SepStr)
            For K As Integer = 0 To DGVStarting.RowCount - 1
                TreeViewSections.Nodes.Item(I).Nodes.Add(New Windows.Forms.TreeNode(DGVStarting.Item("Nome", K).Value))
            Next


            ' Each removal at IdLastSection lets the next section of this segment slide into that
            ' slot, so removing at the same index once per owned entry clears all of them. The
            ' count is the rows at load plus the entries that Insert and Delete rows have added or
            ' removed since. For example, 3 owned entries remove the entry at IdLastSection three
            ' times.
            For KB As Integer = 0 To DGVStarting.RowCount - 1 - 1 + My.Forms.FormPrincipale.frmSollec.SLUf_InpSollF3b_Mmax.Count - CountSollAtLoad

                My.Forms.FormPrincipale.RemoveClassiInpSoll(IdLastSection)
            Next


            ' One entry per original row is inserted back at IdLastSection + K under its loaded
            ' name. The slots then line up with the DGVStarting rows before their contents are
            ' refilled.
            For K As Integer = 0 To DGVStarting.RowCount - 1 - 1
                My.Forms.FormPrincipale.InsertClassiInpSoll(DGVStarting.Item("Nome", K).Value, IdLastSection + K)
            Next

            For K As Integer = 0 To DGVStarting.RowCount - 1 - 1

                ' Overwrites each re-inserted entry with the clone taken at load. This relies on
                ' the Copy_ lists, which FillDGV fills only when SLUf_InpSollF1_Mmax was not empty
                ' at load.
                RestoreFromCopy(K, IdLastSection + K)

            Next

            ' Writes the loaded strings back to Concio. With the entries re-inserted, each row
            ' index falls on an existing slot, so this pass renames rather than adds, and it
            ' rebuilds the tree once more.
            GetDataFromGrid(DGVStarting)

            'Ritorno all'ultima connessione
            FormPrincipale.ConnectTopFl.Clear()
            ' The live lists are emptied and refilled with new clones, so the backup objects
            ' themselves never become live entries.
            FormPrincipale.ConnectBotFl.Clear()
            FormPrincipale.ConnectWeb.Clear()
            My.Forms.FormPrincipale.frmReport.ReportConnectOptions.Clear()

            '           CHECK PER EVITARE ERROR 04/04/2017
            For K As Integer = 0 To ConnectionsTopFl_bak.Count - 1
                ' ConnectionsTopFl_bak.Count sets the count for all four lists, which Load filled
                ' together in one loop and so have equal length.
                My.Forms.FormPrincipale.ConnectTopFl.Add(ConnectionsTopFl_bak(K).Clone)
                My.Forms.FormPrincipale.ConnectBotFl.Add(ConnectionsBotFl_bak(K).Clone)
                My.Forms.FormPrincipale.ConnectWeb.Add(ConnectionsWeb_bak(K).Clone)
                My.Forms.FormPrincipale.frmReport.ReportConnectOptions.Add(ConnectionsReportOption_bak(K).Clone)
            Next
        End If

        ' Reached in both modes; in edit mode only after the rollback above has finished.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Expands the five strings into one row per name in the visible grid and mirrors them into
    ''' DGVStarting. It then clones this segment's stress entries into the Copy_ lists and marks the
    ''' rows whose name has connections. A single-valued Altezza, Base or bclsSX string applies to
    ''' every row. Otherwise that string needs at least as many values as there are names.
    ''' </summary>
    Private Sub FillDGV(strNomi As String, strX As String, strBcls As String, strBclsSX As String, strHmet As String)
        ' Splitting an empty string yields one empty element, so an empty name list still produces
        ' one row.
        Dim strSplit = Split(strNomi, SepStr)
        Dim strarrayHmet = Split(strHmet, SepStr)
        Dim strarrayBcls = Split(strBcls, SepStr)
        Dim strarrayBclsSX = Split(strBclsSX, SepStr)
        Dim strarrayX As String() = Split(strX, SepStr)
        DGVInputHbXNome.Rows.Clear()
        DGVStarting.Rows.Clear()

        ' Columns are added by the same names as the visible grid, so GetDataFromGrid and Exit can
        ' read DGVStarting by name. Load calls FillDGV once, so they are added once.
        DGVStarting.Columns.Add("Nome", "Col1")
        DGVStarting.Columns.Add("Ascissa", "Col2")
        DGVStarting.Columns.Add("Altezza", "Col3")
        DGVStarting.Columns.Add("Base", "Col4")
        DGVStarting.Columns.Add("bclsSX", "Col5")
        DGVStarting.Columns.Add("IsConnectDefining", "Col6")



        ' One row per name is added to both grids, which keeps row indices aligned between them.
        For I As Integer = 0 To UBound(strSplit)
            DGVInputHbXNome.Rows.Add()
            DGVStarting.Rows.Add()
        Next

        For I As Integer = 0 To UBound(strSplit)
            DGVInputHbXNome.Item("Nome", I).Value = strSplit(I)
            ' Ascissa is set only where the split list has a value, so rows past the end of a
            ' shorter list stay blank instead of raising an index error.
            If UBound(strarrayX) >= I Then DGVInputHbXNome.Item("Ascissa", I).Value = strarrayX(I)
            ' A single height (UBound 0) fills every row. For example, "0.8" with three names
            ' gives 0.8 in all three rows, which is what GetDataFromGrid writes back when the
            ' column is constant.
            If UBound(strarrayHmet) = 0 Then
                DGVInputHbXNome.Item("Altezza", I).Value = strarrayHmet(0)
            Else
                DGVInputHbXNome.Item("Altezza", I).Value = strarrayHmet(I)
            End If

            If UBound(strarrayBcls) = 0 Then
                DGVInputHbXNome.Item("Base", I).Value = strarrayBcls(0)
            Else
                DGVInputHbXNome.Item("Base", I).Value = strarrayBcls(I)
            End If

            If UBound(strarrayBclsSX) = 0 Then
                DGVInputHbXNome.Item("bclsSX", I).Value = strarrayBclsSX(0)
            Else

                DGVInputHbXNome.Item("bclsSX", I).Value = strarrayBclsSX(I)
            End If

        Next I

        Me.DGVStarting.Visible = False

        ' Copies cell by cell by position, since both grids have the same column order.
        ' IsConnectDefining is filled later and only in the visible grid.
        For r As Integer = 0 To DGVInputHbXNome.RowCount - 1
            For c As Integer = 0 To DGVInputHbXNome.ColumnCount - 1
                DGVStarting.Item(c, r).Value = DGVInputHbXNome.Item(c, r).Value
            Next
        Next

        ' Copies are taken only if the main lists already hold entries. Row R is cloned from slot
        ' IdLastSection + R, after AddClassesCSoll has created index R in every Copy_ list.
        ' RowCount - 2 again leaves out the new row.
        If My.Forms.FormPrincipale.frmSollec.SLUf_InpSollF1_Mmax.Count > 0 Then
            For R As Integer = 0 To DGVInputHbXNome.RowCount - 2
                AddClassesCSoll()
                CreateCopy(R, IdLastSection + R)
            Next
        End If

        Dim NewConnectionsBotFl As New List(Of CConnection)
        Dim NewConnectionsTopFl As New List(Of CConnection)
        Dim NewConnectionsWeb As New List(Of CConnection)
        Dim NewConnectionsReport As New List(Of CReportConnectOptions)

        ' For each name, the IsVerified value returned by GetConnectListDefinedBySezione for
        ' Concio.Nome & "_" & name goes into IsConnectDefining. CellEndEdit reads that flag to
        ' decide whether a rename must update connections.
        For I As Integer = 0 To UBound(strSplit)
            Dim IsVerified As Boolean = False
            Dim ClassName As String = Concio.Nome & "_" & strSplit(I)
            With My.Forms.FormPrincipale
                Service.GetConnectListDefinedBySezione(.ConnectTopFl, .ConnectWeb, .ConnectBotFl, .frmReport.ReportConnectOptions, ClassName, IsVerified, NewConnectionsTopFl, NewConnectionsWeb, NewConnectionsBotFl, NewConnectionsReport, FormInpGeometria.TypeOfList.LR)
            End With
            DGVInputHbXNome.Item("IsConnectDefining", I).Value = IsVerified
        Next


    End Sub
    ''' <summary>
    ''' The items are enabled or disabled each time the menu paints. Insert needs at least one
    ''' selected row. Deleting needs a selection that leaves at least one data row: 4 sections give
    ''' RowCount 5, so at most 3 rows can be deleted at once.
    ''' </summary>
    Private Sub CMnuStripCopyPaste_Paint(sender As Object, e As PaintEventArgs) Handles CMnuStripCopyPaste.Paint
        If DGVInputHbXNome.SelectedRows.Count > 0 Then

            InsertToolStripMenuItem.Enabled = True

        Else

            InsertToolStripMenuItem.Enabled = False

        End If
        If DGVInputHbXNome.SelectedRows.Count > 0 And DGVInputHbXNome.SelectedRows.Count < DGVInputHbXNome.RowCount - 1 Then
            EliminaRigheToolStripMenuItem.Enabled = True
        Else
            EliminaRigheToolStripMenuItem.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Inserts as many blank rows as are selected, before the row at the end of the SelectedRows
    ''' collection; Paint enables this item only when rows are selected. In edit mode, placeholder
    ''' entries TempName0, TempName1 and so on go in at IdLastSection + selec + I, so row k still
    ''' maps to slot k. GetDataFromGrid later renames them to the real names.
    ''' </summary>
    Private Sub InsertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertToolStripMenuItem.Click
        Dim numRowInsert, selec As Integer
        numRowInsert = DGVInputHbXNome.SelectedRows.Count
        selec = DGVInputHbXNome.SelectedRows(DGVInputHbXNome.SelectedRows.Count - 1).Index
        If numRowInsert > 0 Then
            DGVInputHbXNome.Rows.Insert(selec, numRowInsert)
            If IsEditing Then
                For I As Integer = 0 To numRowInsert - 1
                    My.Forms.FormPrincipale.InsertClassiInpSoll("TempName" & I, IdLastSection + selec + I)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each selected data row in edit mode, the connections defined by that section are deleted
    ''' first, and checkedEr decides whether to continue. If it is False afterwards, both the row
    ''' and its list entry stay. The entry at IdLastSection + row.Index is removed before the grid
    ''' row, while that index still points at it. Outside edit mode checkedEr stays True.
    ''' </summary>
    Private Sub EliminaRigheToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaRigheToolStripMenuItem.Click
        For Each row As DataGridViewRow In DGVInputHbXNome.SelectedRows
            If row.IsNewRow Then Continue For
            Dim checkedEr As Boolean = True
            If IsEditing Then
                Service.DeleteConnectionsDefinedBySezione(Concio.Nome & "_" & Convert.ToString(DGVInputHbXNome.Item(0, row.Index).Value), checkedEr)
                If checkedEr Then My.Forms.FormPrincipale.RemoveClassiInpSoll(IdLastSection + row.Index)
            End If
            If checkedEr Then
                DGVInputHbXNome.Rows.Remove(row)

            End If

        Next
    End Sub

    ''' <summary>
    ''' Blanks the selected cells that are not read-only, leaving the rows and the list entries in
    ''' place.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        If DGVInputHbXNome.SelectedCells.Count > 0 Then
            For I As Integer = 0 To DGVInputHbXNome.SelectedCells.Count - 1
                If DGVInputHbXNome.SelectedCells.Item(I).ReadOnly = False Then
                    DGVInputHbXNome.SelectedCells(I).Value = ""
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reports problems through the return value and the Errore flags instead of raising. The flags
    ''' are reset on each call, so earlier failures do not linger. Ascissa is the only optional
    ''' column. Len of Nothing is 0, so untouched cells count as empty. The first loop stops at the
    ''' first empty required cell.
    ''' </summary>
    Public Function CheckData(dgv As DataGridView) As Boolean
        CheckData = True
        Errore(0) = False
        Errore(1) = False

        Dim NumSezione As Integer = dgv.RowCount - 1 - 1
        For I As Integer = 0 To NumSezione
            If Len(dgv.Item("Nome", I).Value) = 0 Then
                CheckData = False
                Errore(0) = True
                Exit For
            End If

            If Len(dgv.Item("Altezza", I).Value) = 0 Then
                CheckData = False
                Errore(0) = True
                Exit For
            End If

            If Len(dgv.Item("Base", I).Value) = 0 Then
                CheckData = False
                Errore(0) = True
                Exit For
            End If
            If Len(dgv.Item("bclsSX", I).Value) = 0 Then
                CheckData = False
                Errore(0) = True
                Exit For
            End If
        Next

        ' Duplicate names are looked for only when no required cell is empty, so at most one kind
        ' of error is reported per check.
        If Errore(0) = False Then
            For I As Integer = 0 To NumSezione
                ' Every ordered pair is compared, so one duplicate is hit twice: names A, B, A
                ' match at (0,2) and at (2,0). Only the flag is kept.
                For J As Integer = 0 To NumSezione
                    If J <> I Then
                        If dgv.Item("Nome", I).Value = dgv.Item("Nome", J).Value Then
                            Errore(1) = True
                            CheckData = False
                        End If
                    End If
                Next
            Next
        End If
    End Function
    ''' <summary>
    ''' Loads the two validation texts from the resources, in the same order as the Errore flags
    ''' they describe.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Language As String)
        MsgErrore(0) = My.Resources.FormInpGeomGriglia_MsgErrore0
        MsgErrore(1) = My.Resources.FormInpGeomGriglia_MsgErrore1
    End Sub
    ''' <summary>
    ''' Appends one new CSollecitazioni to every Copy_ list, so all of them gain the index Count - 1
    ''' together. CreateCopy then fills that index. A list added to the fields must be added here
    ''' too, or the indices would drift apart.
    ''' </summary>
    Public Sub AddClassesCSoll()

        'CLONAZIONE CLASSI CONTENTI SOLLECITAZIONI
        Copy_SLUf_InpSollF1_Mmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2a_Mmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2b_Mmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2c_Mmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3a_Mmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3b_Mmax.Add(New CSollecitazioni)

        Copy_SLUf_InpSollF1_Mmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2a_Mmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2b_Mmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2c_Mmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3a_Mmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3b_Mmin.Add(New CSollecitazioni)

        Copy_SLUf_InpSollF1_Vmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2a_Vmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2b_Vmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2c_Vmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3a_Vmax.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3b_Vmax.Add(New CSollecitazioni)

        Copy_SLUf_InpSollF1_Vmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2a_Vmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2b_Vmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF2c_Vmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3a_Vmin.Add(New CSollecitazioni)
        Copy_SLUf_InpSollF3b_Vmin.Add(New CSollecitazioni)

        Copy_SLSc_InpSollF1_Mmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2a_Mmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2b_Mmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2c_Mmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3a_Mmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3b_Mmax.Add(New CSollecitazioni)

        Copy_SLSc_InpSollF1_Mmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2a_Mmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2b_Mmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2c_Mmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3a_Mmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3b_Mmin.Add(New CSollecitazioni)

        Copy_SLSc_InpSollF1_Vmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2a_Vmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2b_Vmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2c_Vmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3a_Vmax.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3b_Vmax.Add(New CSollecitazioni)

        Copy_SLSc_InpSollF1_Vmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2a_Vmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2b_Vmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF2c_Vmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3a_Vmin.Add(New CSollecitazioni)
        Copy_SLSc_InpSollF3b_Vmin.Add(New CSollecitazioni)

        Copy_SLF_InpSollF1_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2a_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2b_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2c_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3a_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Mmax_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Mmax_Mmin.Add(New CSollecitazioni)

        Copy_SLF_InpSollF1_Mmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2a_Mmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2b_Mmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2c_Mmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3a_Mmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Mmin_Mmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Mmin_Mmin.Add(New CSollecitazioni)

        Copy_SLF_InpSollF1_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2a_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2b_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2c_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3a_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Vmax_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Vmax_Vmin.Add(New CSollecitazioni)

        Copy_SLF_InpSollF1_Vmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2a_Vmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2b_Vmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF2c_Vmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3a_Vmin.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Vmin_Vmax.Add(New CSollecitazioni)
        Copy_SLF_InpSollF3b_Vmin_Vmin.Add(New CSollecitazioni)

        Copy_SLSf_InpSollF1_Mmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2a_Mmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2b_Mmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2c_Mmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3a_Mmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3b_Mmax.Add(New CSollecitazioni)

        Copy_SLSf_InpSollF1_Mmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2a_Mmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2b_Mmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2c_Mmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3a_Mmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3b_Mmin.Add(New CSollecitazioni)

        Copy_SLSf_InpSollF1_Vmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2a_Vmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2b_Vmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2c_Vmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3a_Vmax.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3b_Vmax.Add(New CSollecitazioni)

        Copy_SLSf_InpSollF1_Vmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2a_Vmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2b_Vmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF2c_Vmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3a_Vmin.Add(New CSollecitazioni)
        Copy_SLSf_InpSollF3b_Vmin.Add(New CSollecitazioni)

    End Sub
    ''' <summary>
    ''' Clones each frmSollec entry at idSource into the Copy_ entry at idCopy, list by list, so
    ''' both indices must already exist. FillDGV calls it with idCopy R and idSource IdLastSection +
    ''' R.
    ''' </summary>
    Public Sub CreateCopy(idCopy As Integer, idSource As Integer)
        With My.Forms.FormPrincipale.frmSollec
            .Clona_Sollecitazioni(.SLUf_InpSollF1_Mmax(idSource), Copy_SLUf_InpSollF1_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2a_Mmax(idSource), Copy_SLUf_InpSollF2a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2b_Mmax(idSource), Copy_SLUf_InpSollF2b_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2c_Mmax(idSource), Copy_SLUf_InpSollF2c_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3a_Mmax(idSource), Copy_SLUf_InpSollF3a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3b_Mmax(idSource), Copy_SLUf_InpSollF3b_Mmax(idCopy))

            .Clona_Sollecitazioni(.SLUf_InpSollF1_Mmin(idSource), Copy_SLUf_InpSollF1_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2a_Mmin(idSource), Copy_SLUf_InpSollF2a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2b_Mmin(idSource), Copy_SLUf_InpSollF2b_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2c_Mmin(idSource), Copy_SLUf_InpSollF2c_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3a_Mmin(idSource), Copy_SLUf_InpSollF3a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3b_Mmin(idSource), Copy_SLUf_InpSollF3b_Mmin(idCopy))

            .Clona_Sollecitazioni(.SLUf_InpSollF1_Vmax(idSource), Copy_SLUf_InpSollF1_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2a_Vmax(idSource), Copy_SLUf_InpSollF2a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2b_Vmax(idSource), Copy_SLUf_InpSollF2b_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2c_Vmax(idSource), Copy_SLUf_InpSollF2c_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3a_Vmax(idSource), Copy_SLUf_InpSollF3a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3b_Vmax(idSource), Copy_SLUf_InpSollF3b_Vmax(idCopy))

            .Clona_Sollecitazioni(.SLUf_InpSollF1_Vmin(idSource), Copy_SLUf_InpSollF1_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2a_Vmin(idSource), Copy_SLUf_InpSollF2a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2b_Vmin(idSource), Copy_SLUf_InpSollF2b_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF2c_Vmin(idSource), Copy_SLUf_InpSollF2c_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3a_Vmin(idSource), Copy_SLUf_InpSollF3a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLUf_InpSollF3b_Vmin(idSource), Copy_SLUf_InpSollF3b_Vmin(idCopy))

            .Clona_Sollecitazioni(.SLSc_InpSollF1_Mmax(idSource), Copy_SLSc_InpSollF1_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2a_Mmax(idSource), Copy_SLSc_InpSollF2a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2b_Mmax(idSource), Copy_SLSc_InpSollF2b_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2c_Mmax(idSource), Copy_SLSc_InpSollF2c_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3a_Mmax(idSource), Copy_SLSc_InpSollF3a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3b_Mmax(idSource), Copy_SLSc_InpSollF3b_Mmax(idCopy))

            .Clona_Sollecitazioni(.SLSc_InpSollF1_Mmin(idSource), Copy_SLSc_InpSollF1_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2a_Mmin(idSource), Copy_SLSc_InpSollF2a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2b_Mmin(idSource), Copy_SLSc_InpSollF2b_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2c_Mmin(idSource), Copy_SLSc_InpSollF2c_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3a_Mmin(idSource), Copy_SLSc_InpSollF3a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3b_Mmin(idSource), Copy_SLSc_InpSollF3b_Mmin(idCopy))

            .Clona_Sollecitazioni(.SLSc_InpSollF1_Vmax(idSource), Copy_SLSc_InpSollF1_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2a_Vmax(idSource), Copy_SLSc_InpSollF2a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2b_Vmax(idSource), Copy_SLSc_InpSollF2b_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2c_Vmax(idSource), Copy_SLSc_InpSollF2c_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3a_Vmax(idSource), Copy_SLSc_InpSollF3a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3b_Vmax(idSource), Copy_SLSc_InpSollF3b_Vmax(idCopy))

            .Clona_Sollecitazioni(.SLSc_InpSollF1_Vmin(idSource), Copy_SLSc_InpSollF1_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2a_Vmin(idSource), Copy_SLSc_InpSollF2a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2b_Vmin(idSource), Copy_SLSc_InpSollF2b_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF2c_Vmin(idSource), Copy_SLSc_InpSollF2c_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3a_Vmin(idSource), Copy_SLSc_InpSollF3a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSc_InpSollF3b_Vmin(idSource), Copy_SLSc_InpSollF3b_Vmin(idCopy))

            .Clona_Sollecitazioni(.SLF_InpSollF1_Mmax(idSource), Copy_SLF_InpSollF1_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2a_Mmax(idSource), Copy_SLF_InpSollF2a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2b_Mmax(idSource), Copy_SLF_InpSollF2b_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2c_Mmax(idSource), Copy_SLF_InpSollF2c_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3a_Mmax(idSource), Copy_SLF_InpSollF3a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Mmax_Mmax(idSource), Copy_SLF_InpSollF3b_Mmax_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Mmax_Mmin(idSource), Copy_SLF_InpSollF3b_Mmax_Mmin(idCopy))

            .Clona_Sollecitazioni(.SLF_InpSollF1_Mmin(idSource), Copy_SLF_InpSollF1_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2a_Mmin(idSource), Copy_SLF_InpSollF2a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2b_Mmin(idSource), Copy_SLF_InpSollF2b_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2c_Mmin(idSource), Copy_SLF_InpSollF2c_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3a_Mmin(idSource), Copy_SLF_InpSollF3a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Mmin_Mmax(idSource), Copy_SLF_InpSollF3b_Mmin_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Mmin_Mmin(idSource), Copy_SLF_InpSollF3b_Mmin_Mmin(idCopy))

            .Clona_Sollecitazioni(.SLF_InpSollF1_Vmax(idSource), Copy_SLF_InpSollF1_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2a_Vmax(idSource), Copy_SLF_InpSollF2a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2b_Vmax(idSource), Copy_SLF_InpSollF2b_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2c_Vmax(idSource), Copy_SLF_InpSollF2c_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3a_Vmax(idSource), Copy_SLF_InpSollF3a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Vmax_Vmax(idSource), Copy_SLF_InpSollF3b_Vmax_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Vmax_Vmin(idSource), Copy_SLF_InpSollF3b_Vmax_Vmin(idCopy))

            .Clona_Sollecitazioni(.SLF_InpSollF1_Vmin(idSource), Copy_SLF_InpSollF1_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2a_Vmin(idSource), Copy_SLF_InpSollF2a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2b_Vmin(idSource), Copy_SLF_InpSollF2b_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF2c_Vmin(idSource), Copy_SLF_InpSollF2c_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3a_Vmin(idSource), Copy_SLF_InpSollF3a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Vmin_Vmax(idSource), Copy_SLF_InpSollF3b_Vmin_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLF_InpSollF3b_Vmin_Vmin(idSource), Copy_SLF_InpSollF3b_Vmin_Vmin(idCopy))

            .Clona_Sollecitazioni(.SLSf_InpSollF1_Mmax(idSource), Copy_SLSf_InpSollF1_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2a_Mmax(idSource), Copy_SLSf_InpSollF2a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2b_Mmax(idSource), Copy_SLSf_InpSollF2b_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2c_Mmax(idSource), Copy_SLSf_InpSollF2c_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3a_Mmax(idSource), Copy_SLSf_InpSollF3a_Mmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3b_Mmax(idSource), Copy_SLSf_InpSollF3b_Mmax(idCopy))

            .Clona_Sollecitazioni(.SLSf_InpSollF1_Mmin(idSource), Copy_SLSf_InpSollF1_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2a_Mmin(idSource), Copy_SLSf_InpSollF2a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2b_Mmin(idSource), Copy_SLSf_InpSollF2b_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2c_Mmin(idSource), Copy_SLSf_InpSollF2c_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3a_Mmin(idSource), Copy_SLSf_InpSollF3a_Mmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3b_Mmin(idSource), Copy_SLSf_InpSollF3b_Mmin(idCopy))

            .Clona_Sollecitazioni(.SLSf_InpSollF1_Vmax(idSource), Copy_SLSf_InpSollF1_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2a_Vmax(idSource), Copy_SLSf_InpSollF2a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2b_Vmax(idSource), Copy_SLSf_InpSollF2b_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2c_Vmax(idSource), Copy_SLSf_InpSollF2c_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3a_Vmax(idSource), Copy_SLSf_InpSollF3a_Vmax(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3b_Vmax(idSource), Copy_SLSf_InpSollF3b_Vmax(idCopy))

            .Clona_Sollecitazioni(.SLSf_InpSollF1_Vmin(idSource), Copy_SLSf_InpSollF1_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2a_Vmin(idSource), Copy_SLSf_InpSollF2a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2b_Vmin(idSource), Copy_SLSf_InpSollF2b_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF2c_Vmin(idSource), Copy_SLSf_InpSollF2c_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3a_Vmin(idSource), Copy_SLSf_InpSollF3a_Vmin(idCopy))
            .Clona_Sollecitazioni(.SLSf_InpSollF3b_Vmin(idSource), Copy_SLSf_InpSollF3b_Vmin(idCopy))
        End With

    End Sub
    ''' <summary>
    ''' Empties every Copy_ list, so that after FillDGV the Copy_ index k belongs to row k of this
    ''' load. Load calls it before FillDGV.
    ''' </summary>
    Public Sub ClearClassesCSoll()
        Copy_SLUf_InpSollF1_Mmax.Clear()
        Copy_SLUf_InpSollF2a_Mmax.Clear()
        Copy_SLUf_InpSollF2b_Mmax.Clear()
        Copy_SLUf_InpSollF2c_Mmax.Clear()
        Copy_SLUf_InpSollF3a_Mmax.Clear()
        Copy_SLUf_InpSollF3b_Mmax.Clear()

        Copy_SLUf_InpSollF1_Mmin.Clear()
        Copy_SLUf_InpSollF2a_Mmin.Clear()
        Copy_SLUf_InpSollF2b_Mmin.Clear()
        Copy_SLUf_InpSollF2c_Mmin.Clear()
        Copy_SLUf_InpSollF3a_Mmin.Clear()
        Copy_SLUf_InpSollF3b_Mmin.Clear()

        Copy_SLUf_InpSollF1_Vmax.Clear()
        Copy_SLUf_InpSollF2a_Vmax.Clear()
        Copy_SLUf_InpSollF2b_Vmax.Clear()
        Copy_SLUf_InpSollF2c_Vmax.Clear()
        Copy_SLUf_InpSollF3a_Vmax.Clear()
        Copy_SLUf_InpSollF3b_Vmax.Clear()

        Copy_SLUf_InpSollF1_Vmin.Clear()
        Copy_SLUf_InpSollF2a_Vmin.Clear()
        Copy_SLUf_InpSollF2b_Vmin.Clear()
        Copy_SLUf_InpSollF2c_Vmin.Clear()
        Copy_SLUf_InpSollF3a_Vmin.Clear()
        Copy_SLUf_InpSollF3b_Vmin.Clear()

        Copy_SLSc_InpSollF1_Mmax.Clear()
        Copy_SLSc_InpSollF2a_Mmax.Clear()
        Copy_SLSc_InpSollF2b_Mmax.Clear()
        Copy_SLSc_InpSollF2c_Mmax.Clear()
        Copy_SLSc_InpSollF3a_Mmax.Clear()
        Copy_SLSc_InpSollF3b_Mmax.Clear()

        Copy_SLSc_InpSollF1_Mmin.Clear()
        Copy_SLSc_InpSollF2a_Mmin.Clear()
        Copy_SLSc_InpSollF2b_Mmin.Clear()
        Copy_SLSc_InpSollF2c_Mmin.Clear()
        Copy_SLSc_InpSollF3a_Mmin.Clear()
        Copy_SLSc_InpSollF3b_Mmin.Clear()

        Copy_SLSc_InpSollF1_Vmax.Clear()
        Copy_SLSc_InpSollF2a_Vmax.Clear()
        Copy_SLSc_InpSollF2b_Vmax.Clear()
        Copy_SLSc_InpSollF2c_Vmax.Clear()
        Copy_SLSc_InpSollF3a_Vmax.Clear()
        Copy_SLSc_InpSollF3b_Vmax.Clear()

        Copy_SLSc_InpSollF1_Vmin.Clear()
        Copy_SLSc_InpSollF2a_Vmin.Clear()
        Copy_SLSc_InpSollF2b_Vmin.Clear()
        Copy_SLSc_InpSollF2c_Vmin.Clear()
        Copy_SLSc_InpSollF3a_Vmin.Clear()
        Copy_SLSc_InpSollF3b_Vmin.Clear()

        Copy_SLF_InpSollF1_Mmax.Clear()
        Copy_SLF_InpSollF2a_Mmax.Clear()
        Copy_SLF_InpSollF2b_Mmax.Clear()
        Copy_SLF_InpSollF2c_Mmax.Clear()
        Copy_SLF_InpSollF3a_Mmax.Clear()
        Copy_SLF_InpSollF3b_Mmax_Mmax.Clear()
        Copy_SLF_InpSollF3b_Mmax_Mmin.Clear()

        Copy_SLF_InpSollF1_Mmin.Clear()
        Copy_SLF_InpSollF2a_Mmin.Clear()
        Copy_SLF_InpSollF2b_Mmin.Clear()
        Copy_SLF_InpSollF2c_Mmin.Clear()
        Copy_SLF_InpSollF3a_Mmin.Clear()
        Copy_SLF_InpSollF3b_Mmin_Mmax.Clear()
        Copy_SLF_InpSollF3b_Mmin_Mmin.Clear()

        Copy_SLF_InpSollF1_Vmax.Clear()
        Copy_SLF_InpSollF2a_Vmax.Clear()
        Copy_SLF_InpSollF2b_Vmax.Clear()
        Copy_SLF_InpSollF2c_Vmax.Clear()
        Copy_SLF_InpSollF3a_Vmax.Clear()
        Copy_SLF_InpSollF3b_Vmax_Vmax.Clear()
        Copy_SLF_InpSollF3b_Vmax_Vmin.Clear()

        Copy_SLF_InpSollF1_Vmin.Clear()
        Copy_SLF_InpSollF2a_Vmin.Clear()
        Copy_SLF_InpSollF2b_Vmin.Clear()
        Copy_SLF_InpSollF2c_Vmin.Clear()
        Copy_SLF_InpSollF3a_Vmin.Clear()
        Copy_SLF_InpSollF3b_Vmin_Vmax.Clear()
        Copy_SLF_InpSollF3b_Vmin_Vmin.Clear()


        Copy_SLSf_InpSollF1_Mmax.Clear()
        Copy_SLSf_InpSollF2a_Mmax.Clear()
        Copy_SLSf_InpSollF2b_Mmax.Clear()
        Copy_SLSf_InpSollF2c_Mmax.Clear()
        Copy_SLSf_InpSollF3a_Mmax.Clear()
        Copy_SLSf_InpSollF3b_Mmax.Clear()

        Copy_SLSf_InpSollF1_Mmin.Clear()
        Copy_SLSf_InpSollF2a_Mmin.Clear()
        Copy_SLSf_InpSollF2b_Mmin.Clear()
        Copy_SLSf_InpSollF2c_Mmin.Clear()
        Copy_SLSf_InpSollF3a_Mmin.Clear()
        Copy_SLSf_InpSollF3b_Mmin.Clear()

        Copy_SLSf_InpSollF1_Vmax.Clear()
        Copy_SLSf_InpSollF2a_Vmax.Clear()
        Copy_SLSf_InpSollF2b_Vmax.Clear()
        Copy_SLSf_InpSollF2c_Vmax.Clear()
        Copy_SLSf_InpSollF3a_Vmax.Clear()
        Copy_SLSf_InpSollF3b_Vmax.Clear()

        Copy_SLSf_InpSollF1_Vmin.Clear()
        Copy_SLSf_InpSollF2a_Vmin.Clear()
        Copy_SLSf_InpSollF2b_Vmin.Clear()
        Copy_SLSf_InpSollF2c_Vmin.Clear()
        Copy_SLSf_InpSollF3a_Vmin.Clear()
        Copy_SLSf_InpSollF3b_Vmin.Clear()
    End Sub

    ''' <summary>
    ''' Makes the same Clona_Sollecitazioni calls as CreateCopy with the arguments swapped: the
    ''' Copy_ entry at idCopy first and the frmSollec entry at idSource second. Exit calls it after
    ''' re-inserting the entries, with idSource IdLastSection + idCopy.
    ''' </summary>
    Public Sub RestoreFromCopy(idCopy As Integer, idSource As Integer)
        With My.Forms.FormPrincipale.frmSollec
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF1_Mmax(idCopy), .SLUf_InpSollF1_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2a_Mmax(idCopy), .SLUf_InpSollF2a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2b_Mmax(idCopy), .SLUf_InpSollF2b_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2c_Mmax(idCopy), .SLUf_InpSollF2c_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3a_Mmax(idCopy), .SLUf_InpSollF3a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3b_Mmax(idCopy), .SLUf_InpSollF3b_Mmax(idSource))

            .Clona_Sollecitazioni(Copy_SLUf_InpSollF1_Mmin(idCopy), .SLUf_InpSollF1_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2a_Mmin(idCopy), .SLUf_InpSollF2a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2b_Mmin(idCopy), .SLUf_InpSollF2b_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2c_Mmin(idCopy), .SLUf_InpSollF2c_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3a_Mmin(idCopy), .SLUf_InpSollF3a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3b_Mmin(idCopy), .SLUf_InpSollF3b_Mmin(idSource))

            .Clona_Sollecitazioni(Copy_SLUf_InpSollF1_Vmax(idCopy), .SLUf_InpSollF1_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2a_Vmax(idCopy), .SLUf_InpSollF2a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2b_Vmax(idCopy), .SLUf_InpSollF2b_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2c_Vmax(idCopy), .SLUf_InpSollF2c_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3a_Vmax(idCopy), .SLUf_InpSollF3a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3b_Vmax(idCopy), .SLUf_InpSollF3b_Vmax(idSource))

            .Clona_Sollecitazioni(Copy_SLUf_InpSollF1_Vmin(idCopy), .SLUf_InpSollF1_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2a_Vmin(idCopy), .SLUf_InpSollF2a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2b_Vmin(idCopy), .SLUf_InpSollF2b_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF2c_Vmin(idCopy), .SLUf_InpSollF2c_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3a_Vmin(idCopy), .SLUf_InpSollF3a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLUf_InpSollF3b_Vmin(idCopy), .SLUf_InpSollF3b_Vmin(idSource))

            .Clona_Sollecitazioni(Copy_SLSc_InpSollF1_Mmax(idCopy), .SLSc_InpSollF1_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2a_Mmax(idCopy), .SLSc_InpSollF2a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2b_Mmax(idCopy), .SLSc_InpSollF2b_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2c_Mmax(idCopy), .SLSc_InpSollF2c_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3a_Mmax(idCopy), .SLSc_InpSollF3a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3b_Mmax(idCopy), .SLSc_InpSollF3b_Mmax(idSource))

            .Clona_Sollecitazioni(Copy_SLSc_InpSollF1_Mmin(idCopy), .SLSc_InpSollF1_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2a_Mmin(idCopy), .SLSc_InpSollF2a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2b_Mmin(idCopy), .SLSc_InpSollF2b_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2c_Mmin(idCopy), .SLSc_InpSollF2c_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3a_Mmin(idCopy), .SLSc_InpSollF3a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3b_Mmin(idCopy), .SLSc_InpSollF3b_Mmin(idSource))

            .Clona_Sollecitazioni(Copy_SLSc_InpSollF1_Vmax(idCopy), .SLSc_InpSollF1_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2a_Vmax(idCopy), .SLSc_InpSollF2a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2b_Vmax(idCopy), .SLSc_InpSollF2b_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2c_Vmax(idCopy), .SLSc_InpSollF2c_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3a_Vmax(idCopy), .SLSc_InpSollF3a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3b_Vmax(idCopy), .SLSc_InpSollF3b_Vmax(idSource))

            .Clona_Sollecitazioni(Copy_SLSc_InpSollF1_Vmin(idCopy), .SLSc_InpSollF1_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2a_Vmin(idCopy), .SLSc_InpSollF2a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2b_Vmin(idCopy), .SLSc_InpSollF2b_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF2c_Vmin(idCopy), .SLSc_InpSollF2c_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3a_Vmin(idCopy), .SLSc_InpSollF3a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSc_InpSollF3b_Vmin(idCopy), .SLSc_InpSollF3b_Vmin(idSource))

            .Clona_Sollecitazioni(Copy_SLF_InpSollF1_Mmax(idCopy), .SLF_InpSollF1_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2a_Mmax(idCopy), .SLF_InpSollF2a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2b_Mmax(idCopy), .SLF_InpSollF2b_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2c_Mmax(idCopy), .SLF_InpSollF2c_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3a_Mmax(idCopy), .SLF_InpSollF3a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Mmax_Mmax(idCopy), .SLF_InpSollF3b_Mmax_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Mmax_Mmin(idCopy), .SLF_InpSollF3b_Mmax_Mmin(idSource))

            .Clona_Sollecitazioni(Copy_SLF_InpSollF1_Mmin(idCopy), .SLF_InpSollF1_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2a_Mmin(idCopy), .SLF_InpSollF2a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2b_Mmin(idCopy), .SLF_InpSollF2b_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2c_Mmin(idCopy), .SLF_InpSollF2c_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3a_Mmin(idCopy), .SLF_InpSollF3a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Mmin_Mmax(idCopy), .SLF_InpSollF3b_Mmin_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Mmin_Mmin(idCopy), .SLF_InpSollF3b_Mmin_Mmin(idSource))

            .Clona_Sollecitazioni(Copy_SLF_InpSollF1_Vmax(idCopy), .SLF_InpSollF1_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2a_Vmax(idCopy), .SLF_InpSollF2a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2b_Vmax(idCopy), .SLF_InpSollF2b_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2c_Vmax(idCopy), .SLF_InpSollF2c_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3a_Vmax(idCopy), .SLF_InpSollF3a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Vmax_Vmax(idCopy), .SLF_InpSollF3b_Vmax_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Vmax_Vmin(idCopy), .SLF_InpSollF3b_Vmax_Vmin(idSource))

            .Clona_Sollecitazioni(Copy_SLF_InpSollF1_Vmin(idCopy), .SLF_InpSollF1_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2a_Vmin(idCopy), .SLF_InpSollF2a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2b_Vmin(idCopy), .SLF_InpSollF2b_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF2c_Vmin(idCopy), .SLF_InpSollF2c_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3a_Vmin(idCopy), .SLF_InpSollF3a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Vmin_Vmax(idCopy), .SLF_InpSollF3b_Vmin_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLF_InpSollF3b_Vmin_Vmin(idCopy), .SLF_InpSollF3b_Vmin_Vmin(idSource))

            .Clona_Sollecitazioni(Copy_SLSf_InpSollF1_Mmax(idCopy), .SLSf_InpSollF1_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2a_Mmax(idCopy), .SLSf_InpSollF2a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2b_Mmax(idCopy), .SLSf_InpSollF2b_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2c_Mmax(idCopy), .SLSf_InpSollF2c_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3a_Mmax(idCopy), .SLSf_InpSollF3a_Mmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3b_Mmax(idCopy), .SLSf_InpSollF3b_Mmax(idSource))

            .Clona_Sollecitazioni(Copy_SLSf_InpSollF1_Mmin(idCopy), .SLSf_InpSollF1_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2a_Mmin(idCopy), .SLSf_InpSollF2a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2b_Mmin(idCopy), .SLSf_InpSollF2b_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2c_Mmin(idCopy), .SLSf_InpSollF2c_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3a_Mmin(idCopy), .SLSf_InpSollF3a_Mmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3b_Mmin(idCopy), .SLSf_InpSollF3b_Mmin(idSource))

            .Clona_Sollecitazioni(Copy_SLSf_InpSollF1_Vmax(idCopy), .SLSf_InpSollF1_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2a_Vmax(idCopy), .SLSf_InpSollF2a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2b_Vmax(idCopy), .SLSf_InpSollF2b_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2c_Vmax(idCopy), .SLSf_InpSollF2c_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3a_Vmax(idCopy), .SLSf_InpSollF3a_Vmax(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3b_Vmax(idCopy), .SLSf_InpSollF3b_Vmax(idSource))

            .Clona_Sollecitazioni(Copy_SLSf_InpSollF1_Vmin(idCopy), .SLSf_InpSollF1_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2a_Vmin(idCopy), .SLSf_InpSollF2a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2b_Vmin(idCopy), .SLSf_InpSollF2b_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF2c_Vmin(idCopy), .SLSf_InpSollF2c_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3a_Vmin(idCopy), .SLSf_InpSollF3a_Vmin(idSource))
            .Clona_Sollecitazioni(Copy_SLSf_InpSollF3b_Vmin(idCopy), .SLSf_InpSollF3b_Vmin(idSource))
        End With


    End Sub

    ''' <summary>
    ''' Keeps the cell's value from before the edit, so CellEndEdit can tell whether it changed and
    ''' can build the old connection name from it.
    ''' </summary>
    Private Sub DGVInputHbXNome_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGVInputHbXNome.CellBeginEdit
        StartingValue = DGVInputHbXNome.CurrentCell.Value
    End Sub

    ''' <summary>
    ''' In edit mode, a changed value on a row flagged IsConnectDefining renames that section's
    ''' connections from Concio.Nome &amp; "_" &amp; old value to the new value. Paste makes the
    ''' same call.
    ''' </summary>
    Private Sub DGVInputHbXNome_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGVInputHbXNome.CellEndEdit
        If IsEditing Then

            If DGVInputHbXNome.CurrentCell.Value <> StartingValue Then
                Dim RowIndex = DGVInputHbXNome.CurrentRow.Index

                ' The flag is set per row by FillDGV. Rows inserted later have no value in this
                ' cell and test False, so they are skipped.
                If DGVInputHbXNome.Item("IsConnectDefining", RowIndex).Value Then

                    Dim OldName As String = Concio.Nome & "_" & StartingValue
                    Dim NewName As String = DGVInputHbXNome.CurrentCell.Value
                    Service.RenameConnectionsDefinedBySezione(OldName, NewName, Concio.Nome)

                End If

            End If


        End If
    End Sub
    ''' <summary>
    ''' Shared between the begin-edit and end-edit handlers. It is typed String, so the cell value
    ''' is converted to text when stored.
    ''' </summary>
    Public StartingValue As String

    ''' <summary>
    ''' Shows the grid's data error message in a message box with the application name as caption;
    ''' the event arguments are left unchanged.
    ''' </summary>
    Private Sub DGVInputHbXNome_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVInputHbXNome.DataError
        MsgBox(e.Exception.Message, vbCritical, Application.ProductName)
    End Sub
End Class
