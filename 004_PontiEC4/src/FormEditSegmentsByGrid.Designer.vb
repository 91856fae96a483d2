<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEditSegmentsByGrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEditSegmentsByGrid))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVInputSegments = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SectionsXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StructuralSteelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlabConcreteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReinforcingBarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalStiffenersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LongitudinalStiffenersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailCategoriesDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.CSezioneFaseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NomeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StringaElencoSezioni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StringaElencoAscisse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsAlwaysTfCl1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsTopFlangeDw40 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StringaElencohmet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Twr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alfaw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Binf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsBottomFlangeDw40 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsRigidEndPost = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.a_distance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VertStiff_NoStiff = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VertStiff_IsR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VertStiff_IsL = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VertStiff_IsT = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VertStiff_IsDouble = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VertStiff_b1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VertStiff_t1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VertStiff_b2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VertStiff_t2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VertStiff_Nstex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.h1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.h2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsWebSlsx_NoStiff = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsWebSlsx_R = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsWebSlsx_L = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsWebSlsx_T = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bslsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbslsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hslsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.thslsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsWebSldx_NoStiff = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsWebSldx_R = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsWebSldx_L = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IsWebSldx_T = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bsldx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbsldx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hsldx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.thsldx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StringaElencobcls = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tcls = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.B1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StringaElencobclsSX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hcop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsCalcCoppella = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Fisup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pbsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Csup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fiinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pbinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HPioli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NPioli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dPioli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_Psup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_Psup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_Pinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_Pinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTauRs_Web = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_Web = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRsk_PPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_PPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tks1_PPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tks2_PPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eks_PPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRsk_PPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_PPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tks1_PPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tks2_PPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eks_PPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_WPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_WPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_WPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_WPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_VStiffW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_VStiffW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_VStiffPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_VStiffPsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_VStiffPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_VStiffPinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_LStiffW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_LStiffW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_Wz1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_Wz1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.z1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsigmaRs_Wz2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaMf_Wz2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.z2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVInputSegments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVInputSegments
        '
        Me.DGVInputSegments.AllowUserToAddRows = False
        resources.ApplyResources(Me.DGVInputSegments, "DGVInputSegments")
        Me.DGVInputSegments.AutoGenerateColumns = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVInputSegments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVInputSegments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVInputSegments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NomeDataGridViewTextBoxColumn, Me.StringaElencoSezioni, Me.StringaElencoAscisse, Me.Bsup, Me.tsup, Me.IsAlwaysTfCl1, Me.IsTopFlangeDw40, Me.StringaElencohmet, Me.Twr, Me.Alfaw, Me.Binf, Me.tinf, Me.IsBottomFlangeDw40, Me.IsRigidEndPost, Me.a_distance, Me.VertStiff_NoStiff, Me.VertStiff_IsR, Me.VertStiff_IsL, Me.VertStiff_IsT, Me.VertStiff_IsDouble, Me.VertStiff_b1, Me.VertStiff_t1, Me.VertStiff_b2, Me.VertStiff_t2, Me.VertStiff_Nstex, Me.h1, Me.h2, Me.IsWebSlsx_NoStiff, Me.IsWebSlsx_R, Me.IsWebSlsx_L, Me.IsWebSlsx_T, Me.bslsx, Me.tbslsx, Me.hslsx, Me.thslsx, Me.IsWebSldx_NoStiff, Me.IsWebSldx_R, Me.IsWebSldx_L, Me.IsWebSldx_T, Me.bsldx, Me.tbsldx, Me.hsldx, Me.thsldx, Me.StringaElencobcls, Me.Tcls, Me.B1, Me.StringaElencobclsSX, Me.Hcop, Me.IsCalcCoppella, Me.Fisup, Me.Pbsup, Me.Csup, Me.Fiinf, Me.Pbinf, Me.Cinf, Me.HPioli, Me.NPioli, Me.dPioli, Me.DsigmaRs_Psup, Me.GammaMf_Psup, Me.DsigmaRs_Pinf, Me.GammaMf_Pinf, Me.DTauRs_Web, Me.GammaMf_Web, Me.DsigmaRsk_PPsup, Me.GammaMf_PPsup, Me.tks1_PPsup, Me.tks2_PPsup, Me.eks_PPsup, Me.DsigmaRsk_PPinf, Me.GammaMf_PPinf, Me.tks1_PPinf, Me.tks2_PPinf, Me.eks_PPinf, Me.DsigmaRs_WPsup, Me.GammaMf_WPsup, Me.DsigmaRs_WPinf, Me.GammaMf_WPinf, Me.DsigmaRs_VStiffW, Me.GammaMf_VStiffW, Me.DsigmaRs_VStiffPsup, Me.GammaMf_VStiffPsup, Me.DsigmaRs_VStiffPinf, Me.GammaMf_VStiffPinf, Me.DsigmaRs_LStiffW, Me.GammaMf_LStiffW, Me.DsigmaRs_Wz1, Me.GammaMf_Wz1, Me.z1, Me.DsigmaRs_Wz2, Me.GammaMf_Wz2, Me.z2})
        Me.DGVInputSegments.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGVInputSegments.DataSource = Me.CSezioneFaseBindingSource
        Me.DGVInputSegments.Name = "DGVInputSegments"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        resources.ApplyResources(Me.PasteToolStripMenuItem, "PasteToolStripMenuItem")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Checked = True
        Me.ViewToolStripMenuItem.CheckOnClick = True
        Me.ViewToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SectionsXToolStripMenuItem, Me.StructuralSteelToolStripMenuItem, Me.SlabConcreteToolStripMenuItem, Me.ReinforcingBarsToolStripMenuItem, Me.StudsToolStripMenuItem, Me.VerticalStiffenersToolStripMenuItem, Me.LongitudinalStiffenersToolStripMenuItem, Me.DetailCategoriesDataToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        resources.ApplyResources(Me.ViewToolStripMenuItem, "ViewToolStripMenuItem")
        '
        'SectionsXToolStripMenuItem
        '
        Me.SectionsXToolStripMenuItem.Checked = True
        Me.SectionsXToolStripMenuItem.CheckOnClick = True
        Me.SectionsXToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SectionsXToolStripMenuItem.Name = "SectionsXToolStripMenuItem"
        resources.ApplyResources(Me.SectionsXToolStripMenuItem, "SectionsXToolStripMenuItem")
        '
        'StructuralSteelToolStripMenuItem
        '
        Me.StructuralSteelToolStripMenuItem.Checked = True
        Me.StructuralSteelToolStripMenuItem.CheckOnClick = True
        Me.StructuralSteelToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StructuralSteelToolStripMenuItem.Name = "StructuralSteelToolStripMenuItem"
        resources.ApplyResources(Me.StructuralSteelToolStripMenuItem, "StructuralSteelToolStripMenuItem")
        '
        'SlabConcreteToolStripMenuItem
        '
        Me.SlabConcreteToolStripMenuItem.Checked = True
        Me.SlabConcreteToolStripMenuItem.CheckOnClick = True
        Me.SlabConcreteToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SlabConcreteToolStripMenuItem.Name = "SlabConcreteToolStripMenuItem"
        resources.ApplyResources(Me.SlabConcreteToolStripMenuItem, "SlabConcreteToolStripMenuItem")
        '
        'ReinforcingBarsToolStripMenuItem
        '
        Me.ReinforcingBarsToolStripMenuItem.Checked = True
        Me.ReinforcingBarsToolStripMenuItem.CheckOnClick = True
        Me.ReinforcingBarsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReinforcingBarsToolStripMenuItem.Name = "ReinforcingBarsToolStripMenuItem"
        resources.ApplyResources(Me.ReinforcingBarsToolStripMenuItem, "ReinforcingBarsToolStripMenuItem")
        '
        'StudsToolStripMenuItem
        '
        Me.StudsToolStripMenuItem.Checked = True
        Me.StudsToolStripMenuItem.CheckOnClick = True
        Me.StudsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StudsToolStripMenuItem.Name = "StudsToolStripMenuItem"
        resources.ApplyResources(Me.StudsToolStripMenuItem, "StudsToolStripMenuItem")
        '
        'VerticalStiffenersToolStripMenuItem
        '
        Me.VerticalStiffenersToolStripMenuItem.Checked = True
        Me.VerticalStiffenersToolStripMenuItem.CheckOnClick = True
        Me.VerticalStiffenersToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerticalStiffenersToolStripMenuItem.Name = "VerticalStiffenersToolStripMenuItem"
        resources.ApplyResources(Me.VerticalStiffenersToolStripMenuItem, "VerticalStiffenersToolStripMenuItem")
        '
        'LongitudinalStiffenersToolStripMenuItem
        '
        Me.LongitudinalStiffenersToolStripMenuItem.Checked = True
        Me.LongitudinalStiffenersToolStripMenuItem.CheckOnClick = True
        Me.LongitudinalStiffenersToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LongitudinalStiffenersToolStripMenuItem.Name = "LongitudinalStiffenersToolStripMenuItem"
        resources.ApplyResources(Me.LongitudinalStiffenersToolStripMenuItem, "LongitudinalStiffenersToolStripMenuItem")
        '
        'DetailCategoriesDataToolStripMenuItem
        '
        Me.DetailCategoriesDataToolStripMenuItem.Checked = True
        Me.DetailCategoriesDataToolStripMenuItem.CheckOnClick = True
        Me.DetailCategoriesDataToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DetailCategoriesDataToolStripMenuItem.Name = "DetailCategoriesDataToolStripMenuItem"
        resources.ApplyResources(Me.DetailCategoriesDataToolStripMenuItem, "DetailCategoriesDataToolStripMenuItem")
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'CmdOk
        '
        resources.ApplyResources(Me.CmdOk, "CmdOk")
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'CSezioneFaseBindingSource
        '
        Me.CSezioneFaseBindingSource.DataSource = GetType(PontiEC4.CSezioneFase)
        '
        'NomeDataGridViewTextBoxColumn
        '
        Me.NomeDataGridViewTextBoxColumn.DataPropertyName = "Nome"
        resources.ApplyResources(Me.NomeDataGridViewTextBoxColumn, "NomeDataGridViewTextBoxColumn")
        Me.NomeDataGridViewTextBoxColumn.Name = "NomeDataGridViewTextBoxColumn"
        Me.NomeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'StringaElencoSezioni
        '
        Me.StringaElencoSezioni.DataPropertyName = "StringaElencoSezioni"
        resources.ApplyResources(Me.StringaElencoSezioni, "StringaElencoSezioni")
        Me.StringaElencoSezioni.Name = "StringaElencoSezioni"
        '
        'StringaElencoAscisse
        '
        Me.StringaElencoAscisse.DataPropertyName = "StringaElencoAscisse"
        resources.ApplyResources(Me.StringaElencoAscisse, "StringaElencoAscisse")
        Me.StringaElencoAscisse.Name = "StringaElencoAscisse"
        '
        'Bsup
        '
        Me.Bsup.DataPropertyName = "bsup"
        resources.ApplyResources(Me.Bsup, "Bsup")
        Me.Bsup.Name = "Bsup"
        '
        'tsup
        '
        Me.tsup.DataPropertyName = "tsup"
        resources.ApplyResources(Me.tsup, "tsup")
        Me.tsup.Name = "tsup"
        '
        'IsAlwaysTfCl1
        '
        Me.IsAlwaysTfCl1.DataPropertyName = "IsAlwaysTfCl1"
        resources.ApplyResources(Me.IsAlwaysTfCl1, "IsAlwaysTfCl1")
        Me.IsAlwaysTfCl1.Name = "IsAlwaysTfCl1"
        '
        'IsTopFlangeDw40
        '
        Me.IsTopFlangeDw40.DataPropertyName = "IsTopFlangeDw40"
        resources.ApplyResources(Me.IsTopFlangeDw40, "IsTopFlangeDw40")
        Me.IsTopFlangeDw40.Name = "IsTopFlangeDw40"
        '
        'StringaElencohmet
        '
        Me.StringaElencohmet.DataPropertyName = "StringaElencohmet"
        resources.ApplyResources(Me.StringaElencohmet, "StringaElencohmet")
        Me.StringaElencohmet.Name = "StringaElencohmet"
        '
        'Twr
        '
        Me.Twr.DataPropertyName = "twr"
        resources.ApplyResources(Me.Twr, "Twr")
        Me.Twr.Name = "Twr"
        '
        'Alfaw
        '
        Me.Alfaw.DataPropertyName = "alfaw"
        resources.ApplyResources(Me.Alfaw, "Alfaw")
        Me.Alfaw.Name = "Alfaw"
        '
        'Binf
        '
        Me.Binf.DataPropertyName = "binf"
        resources.ApplyResources(Me.Binf, "Binf")
        Me.Binf.Name = "Binf"
        '
        'tinf
        '
        Me.tinf.DataPropertyName = "tinf"
        resources.ApplyResources(Me.tinf, "tinf")
        Me.tinf.Name = "tinf"
        '
        'IsBottomFlangeDw40
        '
        Me.IsBottomFlangeDw40.DataPropertyName = "IsBottomFlangeDw40"
        resources.ApplyResources(Me.IsBottomFlangeDw40, "IsBottomFlangeDw40")
        Me.IsBottomFlangeDw40.Name = "IsBottomFlangeDw40"
        '
        'IsRigidEndPost
        '
        Me.IsRigidEndPost.DataPropertyName = "IsRigidEndPost"
        resources.ApplyResources(Me.IsRigidEndPost, "IsRigidEndPost")
        Me.IsRigidEndPost.Name = "IsRigidEndPost"
        '
        'a_distance
        '
        Me.a_distance.DataPropertyName = "a"
        resources.ApplyResources(Me.a_distance, "a_distance")
        Me.a_distance.Name = "a_distance"
        '
        'VertStiff_NoStiff
        '
        Me.VertStiff_NoStiff.DataPropertyName = "VertStiff_NoStiff"
        resources.ApplyResources(Me.VertStiff_NoStiff, "VertStiff_NoStiff")
        Me.VertStiff_NoStiff.Name = "VertStiff_NoStiff"
        '
        'VertStiff_IsR
        '
        Me.VertStiff_IsR.DataPropertyName = "VertStiff_IsR"
        resources.ApplyResources(Me.VertStiff_IsR, "VertStiff_IsR")
        Me.VertStiff_IsR.Name = "VertStiff_IsR"
        '
        'VertStiff_IsL
        '
        Me.VertStiff_IsL.DataPropertyName = "VertStiff_IsL"
        resources.ApplyResources(Me.VertStiff_IsL, "VertStiff_IsL")
        Me.VertStiff_IsL.Name = "VertStiff_IsL"
        '
        'VertStiff_IsT
        '
        Me.VertStiff_IsT.DataPropertyName = "VertStiff_IsT"
        resources.ApplyResources(Me.VertStiff_IsT, "VertStiff_IsT")
        Me.VertStiff_IsT.Name = "VertStiff_IsT"
        '
        'VertStiff_IsDouble
        '
        Me.VertStiff_IsDouble.DataPropertyName = "VertStiff_IsDouble"
        resources.ApplyResources(Me.VertStiff_IsDouble, "VertStiff_IsDouble")
        Me.VertStiff_IsDouble.Name = "VertStiff_IsDouble"
        '
        'VertStiff_b1
        '
        Me.VertStiff_b1.DataPropertyName = "VertStiff_b1"
        resources.ApplyResources(Me.VertStiff_b1, "VertStiff_b1")
        Me.VertStiff_b1.Name = "VertStiff_b1"
        '
        'VertStiff_t1
        '
        Me.VertStiff_t1.DataPropertyName = "VertStiff_t1"
        resources.ApplyResources(Me.VertStiff_t1, "VertStiff_t1")
        Me.VertStiff_t1.Name = "VertStiff_t1"
        '
        'VertStiff_b2
        '
        Me.VertStiff_b2.DataPropertyName = "VertStiff_b2"
        resources.ApplyResources(Me.VertStiff_b2, "VertStiff_b2")
        Me.VertStiff_b2.Name = "VertStiff_b2"
        '
        'VertStiff_t2
        '
        Me.VertStiff_t2.DataPropertyName = "VertStiff_t2"
        resources.ApplyResources(Me.VertStiff_t2, "VertStiff_t2")
        Me.VertStiff_t2.Name = "VertStiff_t2"
        '
        'VertStiff_Nstex
        '
        Me.VertStiff_Nstex.DataPropertyName = "VertStiff_Nstex"
        resources.ApplyResources(Me.VertStiff_Nstex, "VertStiff_Nstex")
        Me.VertStiff_Nstex.Name = "VertStiff_Nstex"
        '
        'h1
        '
        Me.h1.DataPropertyName = "h1"
        resources.ApplyResources(Me.h1, "h1")
        Me.h1.Name = "h1"
        '
        'h2
        '
        Me.h2.DataPropertyName = "h2"
        resources.ApplyResources(Me.h2, "h2")
        Me.h2.Name = "h2"
        '
        'IsWebSlsx_NoStiff
        '
        Me.IsWebSlsx_NoStiff.DataPropertyName = "IsWebSlsx_NoStiff"
        resources.ApplyResources(Me.IsWebSlsx_NoStiff, "IsWebSlsx_NoStiff")
        Me.IsWebSlsx_NoStiff.Name = "IsWebSlsx_NoStiff"
        '
        'IsWebSlsx_R
        '
        Me.IsWebSlsx_R.DataPropertyName = "IsWebSlsx_R"
        resources.ApplyResources(Me.IsWebSlsx_R, "IsWebSlsx_R")
        Me.IsWebSlsx_R.Name = "IsWebSlsx_R"
        '
        'IsWebSlsx_L
        '
        Me.IsWebSlsx_L.DataPropertyName = "IsWebSlsx_L"
        resources.ApplyResources(Me.IsWebSlsx_L, "IsWebSlsx_L")
        Me.IsWebSlsx_L.Name = "IsWebSlsx_L"
        '
        'IsWebSlsx_T
        '
        Me.IsWebSlsx_T.DataPropertyName = "IsWebSlsx_T"
        resources.ApplyResources(Me.IsWebSlsx_T, "IsWebSlsx_T")
        Me.IsWebSlsx_T.Name = "IsWebSlsx_T"
        '
        'bslsx
        '
        Me.bslsx.DataPropertyName = "bslsx"
        resources.ApplyResources(Me.bslsx, "bslsx")
        Me.bslsx.Name = "bslsx"
        '
        'tbslsx
        '
        Me.tbslsx.DataPropertyName = "tbslsx"
        resources.ApplyResources(Me.tbslsx, "tbslsx")
        Me.tbslsx.Name = "tbslsx"
        '
        'hslsx
        '
        Me.hslsx.DataPropertyName = "hslsx"
        resources.ApplyResources(Me.hslsx, "hslsx")
        Me.hslsx.Name = "hslsx"
        '
        'thslsx
        '
        Me.thslsx.DataPropertyName = "thslsx"
        resources.ApplyResources(Me.thslsx, "thslsx")
        Me.thslsx.Name = "thslsx"
        '
        'IsWebSldx_NoStiff
        '
        Me.IsWebSldx_NoStiff.DataPropertyName = "IsWebSldx_NoStiff"
        resources.ApplyResources(Me.IsWebSldx_NoStiff, "IsWebSldx_NoStiff")
        Me.IsWebSldx_NoStiff.Name = "IsWebSldx_NoStiff"
        '
        'IsWebSldx_R
        '
        Me.IsWebSldx_R.DataPropertyName = "IsWebSldx_R"
        resources.ApplyResources(Me.IsWebSldx_R, "IsWebSldx_R")
        Me.IsWebSldx_R.Name = "IsWebSldx_R"
        '
        'IsWebSldx_L
        '
        Me.IsWebSldx_L.DataPropertyName = "IsWebSldx_L"
        resources.ApplyResources(Me.IsWebSldx_L, "IsWebSldx_L")
        Me.IsWebSldx_L.Name = "IsWebSldx_L"
        '
        'IsWebSldx_T
        '
        Me.IsWebSldx_T.DataPropertyName = "IsWebSldx_T"
        resources.ApplyResources(Me.IsWebSldx_T, "IsWebSldx_T")
        Me.IsWebSldx_T.Name = "IsWebSldx_T"
        '
        'bsldx
        '
        Me.bsldx.DataPropertyName = "bsldx"
        resources.ApplyResources(Me.bsldx, "bsldx")
        Me.bsldx.Name = "bsldx"
        '
        'tbsldx
        '
        Me.tbsldx.DataPropertyName = "tbsldx"
        resources.ApplyResources(Me.tbsldx, "tbsldx")
        Me.tbsldx.Name = "tbsldx"
        '
        'hsldx
        '
        Me.hsldx.DataPropertyName = "hsldx"
        resources.ApplyResources(Me.hsldx, "hsldx")
        Me.hsldx.Name = "hsldx"
        '
        'thsldx
        '
        Me.thsldx.DataPropertyName = "thsldx"
        resources.ApplyResources(Me.thsldx, "thsldx")
        Me.thsldx.Name = "thsldx"
        '
        'StringaElencobcls
        '
        Me.StringaElencobcls.DataPropertyName = "StringaElencobcls"
        resources.ApplyResources(Me.StringaElencobcls, "StringaElencobcls")
        Me.StringaElencobcls.Name = "StringaElencobcls"
        '
        'Tcls
        '
        Me.Tcls.DataPropertyName = "tcls"
        resources.ApplyResources(Me.Tcls, "Tcls")
        Me.Tcls.Name = "Tcls"
        '
        'B1
        '
        Me.B1.DataPropertyName = "b1"
        resources.ApplyResources(Me.B1, "B1")
        Me.B1.Name = "B1"
        '
        'StringaElencobclsSX
        '
        Me.StringaElencobclsSX.DataPropertyName = "StringaElencobclsSX"
        resources.ApplyResources(Me.StringaElencobclsSX, "StringaElencobclsSX")
        Me.StringaElencobclsSX.Name = "StringaElencobclsSX"
        '
        'Hcop
        '
        Me.Hcop.DataPropertyName = "hcop"
        resources.ApplyResources(Me.Hcop, "Hcop")
        Me.Hcop.Name = "Hcop"
        '
        'IsCalcCoppella
        '
        Me.IsCalcCoppella.DataPropertyName = "IsCalcCoppella"
        resources.ApplyResources(Me.IsCalcCoppella, "IsCalcCoppella")
        Me.IsCalcCoppella.Name = "IsCalcCoppella"
        '
        'Fisup
        '
        Me.Fisup.DataPropertyName = "Fisup"
        resources.ApplyResources(Me.Fisup, "Fisup")
        Me.Fisup.Name = "Fisup"
        '
        'Pbsup
        '
        Me.Pbsup.DataPropertyName = "pbsup"
        resources.ApplyResources(Me.Pbsup, "Pbsup")
        Me.Pbsup.Name = "Pbsup"
        '
        'Csup
        '
        Me.Csup.DataPropertyName = "csup"
        resources.ApplyResources(Me.Csup, "Csup")
        Me.Csup.Name = "Csup"
        '
        'Fiinf
        '
        Me.Fiinf.DataPropertyName = "Fiinf"
        resources.ApplyResources(Me.Fiinf, "Fiinf")
        Me.Fiinf.Name = "Fiinf"
        '
        'Pbinf
        '
        Me.Pbinf.DataPropertyName = "pbinf"
        resources.ApplyResources(Me.Pbinf, "Pbinf")
        Me.Pbinf.Name = "Pbinf"
        '
        'Cinf
        '
        Me.Cinf.DataPropertyName = "cinf"
        resources.ApplyResources(Me.Cinf, "Cinf")
        Me.Cinf.Name = "Cinf"
        '
        'HPioli
        '
        Me.HPioli.DataPropertyName = "hPioli"
        resources.ApplyResources(Me.HPioli, "HPioli")
        Me.HPioli.Name = "HPioli"
        '
        'NPioli
        '
        Me.NPioli.DataPropertyName = "NPioliMetro"
        resources.ApplyResources(Me.NPioli, "NPioli")
        Me.NPioli.Name = "NPioli"
        '
        'dPioli
        '
        Me.dPioli.DataPropertyName = "dPioli"
        resources.ApplyResources(Me.dPioli, "dPioli")
        Me.dPioli.Name = "dPioli"
        '
        'DsigmaRs_Psup
        '
        Me.DsigmaRs_Psup.DataPropertyName = "DsigmaRs_Psup"
        resources.ApplyResources(Me.DsigmaRs_Psup, "DsigmaRs_Psup")
        Me.DsigmaRs_Psup.Name = "DsigmaRs_Psup"
        '
        'GammaMf_Psup
        '
        Me.GammaMf_Psup.DataPropertyName = "GammaMf_Psup"
        resources.ApplyResources(Me.GammaMf_Psup, "GammaMf_Psup")
        Me.GammaMf_Psup.Name = "GammaMf_Psup"
        '
        'DsigmaRs_Pinf
        '
        Me.DsigmaRs_Pinf.DataPropertyName = "DsigmaRs_Pinf"
        resources.ApplyResources(Me.DsigmaRs_Pinf, "DsigmaRs_Pinf")
        Me.DsigmaRs_Pinf.Name = "DsigmaRs_Pinf"
        '
        'GammaMf_Pinf
        '
        Me.GammaMf_Pinf.DataPropertyName = "GammaMf_Pinf"
        resources.ApplyResources(Me.GammaMf_Pinf, "GammaMf_Pinf")
        Me.GammaMf_Pinf.Name = "GammaMf_Pinf"
        '
        'DTauRs_Web
        '
        Me.DTauRs_Web.DataPropertyName = "DTauRs_Web"
        resources.ApplyResources(Me.DTauRs_Web, "DTauRs_Web")
        Me.DTauRs_Web.Name = "DTauRs_Web"
        '
        'GammaMf_Web
        '
        Me.GammaMf_Web.DataPropertyName = "GammaMf_Web"
        resources.ApplyResources(Me.GammaMf_Web, "GammaMf_Web")
        Me.GammaMf_Web.Name = "GammaMf_Web"
        '
        'DsigmaRsk_PPsup
        '
        Me.DsigmaRsk_PPsup.DataPropertyName = "DsigmaRsk_PPsup"
        resources.ApplyResources(Me.DsigmaRsk_PPsup, "DsigmaRsk_PPsup")
        Me.DsigmaRsk_PPsup.Name = "DsigmaRsk_PPsup"
        '
        'GammaMf_PPsup
        '
        Me.GammaMf_PPsup.DataPropertyName = "GammaMf_PPsup"
        resources.ApplyResources(Me.GammaMf_PPsup, "GammaMf_PPsup")
        Me.GammaMf_PPsup.Name = "GammaMf_PPsup"
        '
        'tks1_PPsup
        '
        Me.tks1_PPsup.DataPropertyName = "tks1_PPsup"
        resources.ApplyResources(Me.tks1_PPsup, "tks1_PPsup")
        Me.tks1_PPsup.Name = "tks1_PPsup"
        '
        'tks2_PPsup
        '
        Me.tks2_PPsup.DataPropertyName = "tks2_PPsup"
        resources.ApplyResources(Me.tks2_PPsup, "tks2_PPsup")
        Me.tks2_PPsup.Name = "tks2_PPsup"
        '
        'eks_PPsup
        '
        Me.eks_PPsup.DataPropertyName = "eks_PPsup"
        resources.ApplyResources(Me.eks_PPsup, "eks_PPsup")
        Me.eks_PPsup.Name = "eks_PPsup"
        '
        'DsigmaRsk_PPinf
        '
        Me.DsigmaRsk_PPinf.DataPropertyName = "DsigmaRsk_PPinf"
        resources.ApplyResources(Me.DsigmaRsk_PPinf, "DsigmaRsk_PPinf")
        Me.DsigmaRsk_PPinf.Name = "DsigmaRsk_PPinf"
        '
        'GammaMf_PPinf
        '
        Me.GammaMf_PPinf.DataPropertyName = "GammaMf_PPinf"
        resources.ApplyResources(Me.GammaMf_PPinf, "GammaMf_PPinf")
        Me.GammaMf_PPinf.Name = "GammaMf_PPinf"
        '
        'tks1_PPinf
        '
        Me.tks1_PPinf.DataPropertyName = "tks1_PPinf"
        resources.ApplyResources(Me.tks1_PPinf, "tks1_PPinf")
        Me.tks1_PPinf.Name = "tks1_PPinf"
        '
        'tks2_PPinf
        '
        Me.tks2_PPinf.DataPropertyName = "tks2_PPinf"
        resources.ApplyResources(Me.tks2_PPinf, "tks2_PPinf")
        Me.tks2_PPinf.Name = "tks2_PPinf"
        '
        'eks_PPinf
        '
        Me.eks_PPinf.DataPropertyName = "eks_PPinf"
        resources.ApplyResources(Me.eks_PPinf, "eks_PPinf")
        Me.eks_PPinf.Name = "eks_PPinf"
        '
        'DsigmaRs_WPsup
        '
        Me.DsigmaRs_WPsup.DataPropertyName = "DsigmaRs_WPsup"
        resources.ApplyResources(Me.DsigmaRs_WPsup, "DsigmaRs_WPsup")
        Me.DsigmaRs_WPsup.Name = "DsigmaRs_WPsup"
        '
        'GammaMf_WPsup
        '
        Me.GammaMf_WPsup.DataPropertyName = "GammaMf_WPsup"
        resources.ApplyResources(Me.GammaMf_WPsup, "GammaMf_WPsup")
        Me.GammaMf_WPsup.Name = "GammaMf_WPsup"
        '
        'DsigmaRs_WPinf
        '
        Me.DsigmaRs_WPinf.DataPropertyName = "DsigmaRs_WPinf"
        resources.ApplyResources(Me.DsigmaRs_WPinf, "DsigmaRs_WPinf")
        Me.DsigmaRs_WPinf.Name = "DsigmaRs_WPinf"
        '
        'GammaMf_WPinf
        '
        Me.GammaMf_WPinf.DataPropertyName = "GammaMf_WPinf"
        resources.ApplyResources(Me.GammaMf_WPinf, "GammaMf_WPinf")
        Me.GammaMf_WPinf.Name = "GammaMf_WPinf"
        '
        'DsigmaRs_VStiffW
        '
        Me.DsigmaRs_VStiffW.DataPropertyName = "DsigmaRs_VStiffW"
        resources.ApplyResources(Me.DsigmaRs_VStiffW, "DsigmaRs_VStiffW")
        Me.DsigmaRs_VStiffW.Name = "DsigmaRs_VStiffW"
        '
        'GammaMf_VStiffW
        '
        Me.GammaMf_VStiffW.DataPropertyName = "GammaMf_VStiffW"
        resources.ApplyResources(Me.GammaMf_VStiffW, "GammaMf_VStiffW")
        Me.GammaMf_VStiffW.Name = "GammaMf_VStiffW"
        '
        'DsigmaRs_VStiffPsup
        '
        Me.DsigmaRs_VStiffPsup.DataPropertyName = "DsigmaRs_VStiffPsup"
        resources.ApplyResources(Me.DsigmaRs_VStiffPsup, "DsigmaRs_VStiffPsup")
        Me.DsigmaRs_VStiffPsup.Name = "DsigmaRs_VStiffPsup"
        '
        'GammaMf_VStiffPsup
        '
        Me.GammaMf_VStiffPsup.DataPropertyName = "GammaMf_VStiffPsup"
        resources.ApplyResources(Me.GammaMf_VStiffPsup, "GammaMf_VStiffPsup")
        Me.GammaMf_VStiffPsup.Name = "GammaMf_VStiffPsup"
        '
        'DsigmaRs_VStiffPinf
        '
        Me.DsigmaRs_VStiffPinf.DataPropertyName = "DsigmaRs_VStiffPinf"
        resources.ApplyResources(Me.DsigmaRs_VStiffPinf, "DsigmaRs_VStiffPinf")
        Me.DsigmaRs_VStiffPinf.Name = "DsigmaRs_VStiffPinf"
        '
        'GammaMf_VStiffPinf
        '
        Me.GammaMf_VStiffPinf.DataPropertyName = "GammaMf_VStiffPinf"
        resources.ApplyResources(Me.GammaMf_VStiffPinf, "GammaMf_VStiffPinf")
        Me.GammaMf_VStiffPinf.Name = "GammaMf_VStiffPinf"
        '
        'DsigmaRs_LStiffW
        '
        Me.DsigmaRs_LStiffW.DataPropertyName = "DsigmaRs_LStiffW"
        resources.ApplyResources(Me.DsigmaRs_LStiffW, "DsigmaRs_LStiffW")
        Me.DsigmaRs_LStiffW.Name = "DsigmaRs_LStiffW"
        '
        'GammaMf_LStiffW
        '
        Me.GammaMf_LStiffW.DataPropertyName = "GammaMf_LStiffW"
        resources.ApplyResources(Me.GammaMf_LStiffW, "GammaMf_LStiffW")
        Me.GammaMf_LStiffW.Name = "GammaMf_LStiffW"
        '
        'DsigmaRs_Wz1
        '
        Me.DsigmaRs_Wz1.DataPropertyName = "DsigmaRs_Wz1"
        resources.ApplyResources(Me.DsigmaRs_Wz1, "DsigmaRs_Wz1")
        Me.DsigmaRs_Wz1.Name = "DsigmaRs_Wz1"
        '
        'GammaMf_Wz1
        '
        Me.GammaMf_Wz1.DataPropertyName = "GammaMf_Wz1"
        resources.ApplyResources(Me.GammaMf_Wz1, "GammaMf_Wz1")
        Me.GammaMf_Wz1.Name = "GammaMf_Wz1"
        '
        'z1
        '
        Me.z1.DataPropertyName = "z1"
        resources.ApplyResources(Me.z1, "z1")
        Me.z1.Name = "z1"
        '
        'DsigmaRs_Wz2
        '
        Me.DsigmaRs_Wz2.DataPropertyName = "DsigmaRs_Wz2"
        resources.ApplyResources(Me.DsigmaRs_Wz2, "DsigmaRs_Wz2")
        Me.DsigmaRs_Wz2.Name = "DsigmaRs_Wz2"
        '
        'GammaMf_Wz2
        '
        Me.GammaMf_Wz2.DataPropertyName = "GammaMf_Wz2"
        resources.ApplyResources(Me.GammaMf_Wz2, "GammaMf_Wz2")
        Me.GammaMf_Wz2.Name = "GammaMf_Wz2"
        '
        'z2
        '
        Me.z2.DataPropertyName = "z2"
        resources.ApplyResources(Me.z2, "z2")
        Me.z2.Name = "z2"
        '
        'FormEditSegmentsByGrid
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.DGVInputSegments)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormEditSegmentsByGrid"
        CType(Me.DGVInputSegments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DGVInputSegments As DataGridView
    Friend WithEvents CSezioneFaseBindingSource As BindingSource
    Friend WithEvents BclsSXDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StructuralSteelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SectionsXToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SlabConcreteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReinforcingBarsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StudsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerticalStiffenersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LongitudinalStiffenersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DetailCategoriesDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CmdExit As Button
    Friend WithEvents CmdOk As Button
    Friend WithEvents NomeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents StringaElencoSezioni As DataGridViewTextBoxColumn
    Friend WithEvents StringaElencoAscisse As DataGridViewTextBoxColumn
    Friend WithEvents Bsup As DataGridViewTextBoxColumn
    Friend WithEvents tsup As DataGridViewTextBoxColumn
    Friend WithEvents IsAlwaysTfCl1 As DataGridViewCheckBoxColumn
    Friend WithEvents IsTopFlangeDw40 As DataGridViewCheckBoxColumn
    Friend WithEvents StringaElencohmet As DataGridViewTextBoxColumn
    Friend WithEvents Twr As DataGridViewTextBoxColumn
    Friend WithEvents Alfaw As DataGridViewTextBoxColumn
    Friend WithEvents Binf As DataGridViewTextBoxColumn
    Friend WithEvents tinf As DataGridViewTextBoxColumn
    Friend WithEvents IsBottomFlangeDw40 As DataGridViewCheckBoxColumn
    Friend WithEvents IsRigidEndPost As DataGridViewCheckBoxColumn
    Friend WithEvents a_distance As DataGridViewTextBoxColumn
    Friend WithEvents VertStiff_NoStiff As DataGridViewCheckBoxColumn
    Friend WithEvents VertStiff_IsR As DataGridViewCheckBoxColumn
    Friend WithEvents VertStiff_IsL As DataGridViewCheckBoxColumn
    Friend WithEvents VertStiff_IsT As DataGridViewCheckBoxColumn
    Friend WithEvents VertStiff_IsDouble As DataGridViewCheckBoxColumn
    Friend WithEvents VertStiff_b1 As DataGridViewTextBoxColumn
    Friend WithEvents VertStiff_t1 As DataGridViewTextBoxColumn
    Friend WithEvents VertStiff_b2 As DataGridViewTextBoxColumn
    Friend WithEvents VertStiff_t2 As DataGridViewTextBoxColumn
    Friend WithEvents VertStiff_Nstex As DataGridViewTextBoxColumn
    Friend WithEvents h1 As DataGridViewTextBoxColumn
    Friend WithEvents h2 As DataGridViewTextBoxColumn
    Friend WithEvents IsWebSlsx_NoStiff As DataGridViewCheckBoxColumn
    Friend WithEvents IsWebSlsx_R As DataGridViewCheckBoxColumn
    Friend WithEvents IsWebSlsx_L As DataGridViewCheckBoxColumn
    Friend WithEvents IsWebSlsx_T As DataGridViewCheckBoxColumn
    Friend WithEvents bslsx As DataGridViewTextBoxColumn
    Friend WithEvents tbslsx As DataGridViewTextBoxColumn
    Friend WithEvents hslsx As DataGridViewTextBoxColumn
    Friend WithEvents thslsx As DataGridViewTextBoxColumn
    Friend WithEvents IsWebSldx_NoStiff As DataGridViewCheckBoxColumn
    Friend WithEvents IsWebSldx_R As DataGridViewCheckBoxColumn
    Friend WithEvents IsWebSldx_L As DataGridViewCheckBoxColumn
    Friend WithEvents IsWebSldx_T As DataGridViewCheckBoxColumn
    Friend WithEvents bsldx As DataGridViewTextBoxColumn
    Friend WithEvents tbsldx As DataGridViewTextBoxColumn
    Friend WithEvents hsldx As DataGridViewTextBoxColumn
    Friend WithEvents thsldx As DataGridViewTextBoxColumn
    Friend WithEvents StringaElencobcls As DataGridViewTextBoxColumn
    Friend WithEvents Tcls As DataGridViewTextBoxColumn
    Friend WithEvents B1 As DataGridViewTextBoxColumn
    Friend WithEvents StringaElencobclsSX As DataGridViewTextBoxColumn
    Friend WithEvents Hcop As DataGridViewTextBoxColumn
    Friend WithEvents IsCalcCoppella As DataGridViewCheckBoxColumn
    Friend WithEvents Fisup As DataGridViewTextBoxColumn
    Friend WithEvents Pbsup As DataGridViewTextBoxColumn
    Friend WithEvents Csup As DataGridViewTextBoxColumn
    Friend WithEvents Fiinf As DataGridViewTextBoxColumn
    Friend WithEvents Pbinf As DataGridViewTextBoxColumn
    Friend WithEvents Cinf As DataGridViewTextBoxColumn
    Friend WithEvents HPioli As DataGridViewTextBoxColumn
    Friend WithEvents NPioli As DataGridViewTextBoxColumn
    Friend WithEvents dPioli As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_Psup As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_Psup As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_Pinf As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_Pinf As DataGridViewTextBoxColumn
    Friend WithEvents DTauRs_Web As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_Web As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRsk_PPsup As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_PPsup As DataGridViewTextBoxColumn
    Friend WithEvents tks1_PPsup As DataGridViewTextBoxColumn
    Friend WithEvents tks2_PPsup As DataGridViewTextBoxColumn
    Friend WithEvents eks_PPsup As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRsk_PPinf As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_PPinf As DataGridViewTextBoxColumn
    Friend WithEvents tks1_PPinf As DataGridViewTextBoxColumn
    Friend WithEvents tks2_PPinf As DataGridViewTextBoxColumn
    Friend WithEvents eks_PPinf As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_WPsup As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_WPsup As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_WPinf As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_WPinf As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_VStiffW As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_VStiffW As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_VStiffPsup As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_VStiffPsup As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_VStiffPinf As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_VStiffPinf As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_LStiffW As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_LStiffW As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_Wz1 As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_Wz1 As DataGridViewTextBoxColumn
    Friend WithEvents z1 As DataGridViewTextBoxColumn
    Friend WithEvents DsigmaRs_Wz2 As DataGridViewTextBoxColumn
    Friend WithEvents GammaMf_Wz2 As DataGridViewTextBoxColumn
    Friend WithEvents z2 As DataGridViewTextBoxColumn
End Class
