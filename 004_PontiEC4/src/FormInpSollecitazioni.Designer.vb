Partial Class FormInpSollecitazioni
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInpSollecitazioni))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbComb = New System.Windows.Forms.ComboBox()
        Me.DGVFase1 = New System.Windows.Forms.DataGridView()
        Me.NomeSezione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuStripDGVService = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMnuStripDGVServCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMnuStripDGVServPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSolleBindiSource_F1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVFase2a = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSolleBindiSource_F2a = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVFase2b = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GammaPsiRit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSolleBindiSource_F2b = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVFase2c = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSolleBindiSource_F2c = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVFase3a = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSolleBindiSource_F3a = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVFase3b = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSolleBindiSource_F3b = New System.Windows.Forms.BindingSource(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.LblF1 = New System.Windows.Forms.Label()
        Me.LblF2a = New System.Windows.Forms.Label()
        Me.LblF2b = New System.Windows.Forms.Label()
        Me.LblF3B = New System.Windows.Forms.Label()
        Me.LblF3a = New System.Windows.Forms.Label()
        Me.LblF2c = New System.Windows.Forms.Label()
        Me.LblFase3B_min = New System.Windows.Forms.Label()
        Me.DGVFase3bMin = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSolleBindiSource_F3bmin = New System.Windows.Forms.BindingSource(Me.components)
        Me.CMnuStripClonaSoll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMnuClonaSollecit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Fase1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fase2aToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fase2bToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fase2cToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fase3aToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fase3bToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ULSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SLSFreqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FatigueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSollecitazioniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CSezioneFaseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DGVFase1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripDGVService.SuspendLayout()
        CType(Me.CSolleBindiSource_F1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFase2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSolleBindiSource_F2a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFase2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSolleBindiSource_F2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFase2c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSolleBindiSource_F2c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFase3a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSolleBindiSource_F3a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFase3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSolleBindiSource_F3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFase3bMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSolleBindiSource_F3bmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripClonaSoll.SuspendLayout()
        CType(Me.CSollecitazioniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbComb
        '
        Me.CmbComb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbComb.FormattingEnabled = True
        Me.CmbComb.Items.AddRange(New Object() {resources.GetString("CmbComb.Items"), resources.GetString("CmbComb.Items1"), resources.GetString("CmbComb.Items2"), resources.GetString("CmbComb.Items3"), resources.GetString("CmbComb.Items4"), resources.GetString("CmbComb.Items5"), resources.GetString("CmbComb.Items6"), resources.GetString("CmbComb.Items7"), resources.GetString("CmbComb.Items8"), resources.GetString("CmbComb.Items9"), resources.GetString("CmbComb.Items10"), resources.GetString("CmbComb.Items11"), resources.GetString("CmbComb.Items12"), resources.GetString("CmbComb.Items13"), resources.GetString("CmbComb.Items14"), resources.GetString("CmbComb.Items15")})
        resources.ApplyResources(Me.CmbComb, "CmbComb")
        Me.CmbComb.Name = "CmbComb"
        '
        'DGVFase1
        '
        Me.DGVFase1.AllowUserToAddRows = False
        Me.DGVFase1.AllowUserToDeleteRows = False
        Me.DGVFase1.AllowUserToResizeColumns = False
        Me.DGVFase1.AllowUserToResizeRows = False
        Me.DGVFase1.AutoGenerateColumns = False
        Me.DGVFase1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.DGVFase1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NomeSezione, Me.NDataGridViewTextBoxColumn, Me.VDataGridViewTextBoxColumn, Me.MDataGridViewTextBoxColumn, Me.TDataGridViewTextBoxColumn})
        Me.DGVFase1.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase1.DataSource = Me.CSolleBindiSource_F1
        resources.ApplyResources(Me.DGVFase1, "DGVFase1")
        Me.DGVFase1.Name = "DGVFase1"
        '
        'NomeSezione
        '
        Me.NomeSezione.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.NomeSezione, "NomeSezione")
        Me.NomeSezione.Name = "NomeSezione"
        Me.NomeSezione.ReadOnly = True
        '
        'NDataGridViewTextBoxColumn
        '
        Me.NDataGridViewTextBoxColumn.DataPropertyName = "N"
        DataGridViewCellStyle1.Format = "E3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.NDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.NDataGridViewTextBoxColumn, "NDataGridViewTextBoxColumn")
        Me.NDataGridViewTextBoxColumn.Name = "NDataGridViewTextBoxColumn"
        '
        'VDataGridViewTextBoxColumn
        '
        Me.VDataGridViewTextBoxColumn.DataPropertyName = "V"
        DataGridViewCellStyle2.Format = "E3"
        Me.VDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.VDataGridViewTextBoxColumn, "VDataGridViewTextBoxColumn")
        Me.VDataGridViewTextBoxColumn.Name = "VDataGridViewTextBoxColumn"
        '
        'MDataGridViewTextBoxColumn
        '
        Me.MDataGridViewTextBoxColumn.DataPropertyName = "M"
        DataGridViewCellStyle3.Format = "E3"
        Me.MDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.MDataGridViewTextBoxColumn, "MDataGridViewTextBoxColumn")
        Me.MDataGridViewTextBoxColumn.Name = "MDataGridViewTextBoxColumn"
        '
        'TDataGridViewTextBoxColumn
        '
        Me.TDataGridViewTextBoxColumn.DataPropertyName = "T"
        DataGridViewCellStyle4.Format = "E3"
        Me.TDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.TDataGridViewTextBoxColumn, "TDataGridViewTextBoxColumn")
        Me.TDataGridViewTextBoxColumn.Name = "TDataGridViewTextBoxColumn"
        '
        'CMnuStripDGVService
        '
        Me.CMnuStripDGVService.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMnuStripDGVServCopy, Me.CMnuStripDGVServPaste})
        Me.CMnuStripDGVService.Name = "CMnuStrip1"
        resources.ApplyResources(Me.CMnuStripDGVService, "CMnuStripDGVService")
        '
        'CMnuStripDGVServCopy
        '
        Me.CMnuStripDGVServCopy.Name = "CMnuStripDGVServCopy"
        resources.ApplyResources(Me.CMnuStripDGVServCopy, "CMnuStripDGVServCopy")
        '
        'CMnuStripDGVServPaste
        '
        Me.CMnuStripDGVServPaste.Name = "CMnuStripDGVServPaste"
        resources.ApplyResources(Me.CMnuStripDGVServPaste, "CMnuStripDGVServPaste")
        '
        'CSolleBindiSource_F1
        '
        Me.CSolleBindiSource_F1.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'DGVFase2a
        '
        Me.DGVFase2a.AllowUserToAddRows = False
        Me.DGVFase2a.AllowUserToDeleteRows = False
        Me.DGVFase2a.AllowUserToResizeColumns = False
        Me.DGVFase2a.AllowUserToResizeRows = False
        Me.DGVFase2a.AutoGenerateColumns = False
        Me.DGVFase2a.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase2a.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.NDataGridViewTextBoxColumn1, Me.VDataGridViewTextBoxColumn1, Me.MDataGridViewTextBoxColumn1, Me.TDataGridViewTextBoxColumn1})
        Me.DGVFase2a.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase2a.DataSource = Me.CSolleBindiSource_F2a
        resources.ApplyResources(Me.DGVFase2a, "DGVFase2a")
        Me.DGVFase2a.Name = "DGVFase2a"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NDataGridViewTextBoxColumn1
        '
        Me.NDataGridViewTextBoxColumn1.DataPropertyName = "N"
        DataGridViewCellStyle5.Format = "E3"
        Me.NDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.NDataGridViewTextBoxColumn1, "NDataGridViewTextBoxColumn1")
        Me.NDataGridViewTextBoxColumn1.Name = "NDataGridViewTextBoxColumn1"
        '
        'VDataGridViewTextBoxColumn1
        '
        Me.VDataGridViewTextBoxColumn1.DataPropertyName = "V"
        DataGridViewCellStyle6.Format = "E3"
        Me.VDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.VDataGridViewTextBoxColumn1, "VDataGridViewTextBoxColumn1")
        Me.VDataGridViewTextBoxColumn1.Name = "VDataGridViewTextBoxColumn1"
        '
        'MDataGridViewTextBoxColumn1
        '
        Me.MDataGridViewTextBoxColumn1.DataPropertyName = "M"
        DataGridViewCellStyle7.Format = "E3"
        Me.MDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.MDataGridViewTextBoxColumn1, "MDataGridViewTextBoxColumn1")
        Me.MDataGridViewTextBoxColumn1.Name = "MDataGridViewTextBoxColumn1"
        '
        'TDataGridViewTextBoxColumn1
        '
        Me.TDataGridViewTextBoxColumn1.DataPropertyName = "T"
        DataGridViewCellStyle8.Format = "E3"
        Me.TDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.TDataGridViewTextBoxColumn1, "TDataGridViewTextBoxColumn1")
        Me.TDataGridViewTextBoxColumn1.Name = "TDataGridViewTextBoxColumn1"
        '
        'CSolleBindiSource_F2a
        '
        Me.CSolleBindiSource_F2a.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'DGVFase2b
        '
        Me.DGVFase2b.AllowUserToAddRows = False
        Me.DGVFase2b.AllowUserToDeleteRows = False
        Me.DGVFase2b.AllowUserToResizeColumns = False
        Me.DGVFase2b.AllowUserToResizeRows = False
        Me.DGVFase2b.AutoGenerateColumns = False
        Me.DGVFase2b.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase2b.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.NDataGridViewTextBoxColumn2, Me.VDataGridViewTextBoxColumn2, Me.MDataGridViewTextBoxColumn2, Me.TDataGridViewTextBoxColumn2, Me.GammaPsiRit})
        Me.DGVFase2b.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase2b.DataSource = Me.CSolleBindiSource_F2b
        resources.ApplyResources(Me.DGVFase2b, "DGVFase2b")
        Me.DGVFase2b.Name = "DGVFase2b"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NDataGridViewTextBoxColumn2
        '
        Me.NDataGridViewTextBoxColumn2.DataPropertyName = "N"
        DataGridViewCellStyle9.Format = "E3"
        Me.NDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.NDataGridViewTextBoxColumn2, "NDataGridViewTextBoxColumn2")
        Me.NDataGridViewTextBoxColumn2.Name = "NDataGridViewTextBoxColumn2"
        '
        'VDataGridViewTextBoxColumn2
        '
        Me.VDataGridViewTextBoxColumn2.DataPropertyName = "V"
        DataGridViewCellStyle10.Format = "E3"
        Me.VDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.VDataGridViewTextBoxColumn2, "VDataGridViewTextBoxColumn2")
        Me.VDataGridViewTextBoxColumn2.Name = "VDataGridViewTextBoxColumn2"
        '
        'MDataGridViewTextBoxColumn2
        '
        Me.MDataGridViewTextBoxColumn2.DataPropertyName = "M"
        DataGridViewCellStyle11.Format = "E3"
        Me.MDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.MDataGridViewTextBoxColumn2, "MDataGridViewTextBoxColumn2")
        Me.MDataGridViewTextBoxColumn2.Name = "MDataGridViewTextBoxColumn2"
        '
        'TDataGridViewTextBoxColumn2
        '
        Me.TDataGridViewTextBoxColumn2.DataPropertyName = "T"
        DataGridViewCellStyle12.Format = "E3"
        Me.TDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.TDataGridViewTextBoxColumn2, "TDataGridViewTextBoxColumn2")
        Me.TDataGridViewTextBoxColumn2.Name = "TDataGridViewTextBoxColumn2"
        '
        'GammaPsiRit
        '
        Me.GammaPsiRit.DataPropertyName = "GammaPsiRit"
        resources.ApplyResources(Me.GammaPsiRit, "GammaPsiRit")
        Me.GammaPsiRit.Name = "GammaPsiRit"
        '
        'CSolleBindiSource_F2b
        '
        Me.CSolleBindiSource_F2b.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'DGVFase2c
        '
        Me.DGVFase2c.AllowUserToAddRows = False
        Me.DGVFase2c.AllowUserToDeleteRows = False
        Me.DGVFase2c.AllowUserToResizeColumns = False
        Me.DGVFase2c.AllowUserToResizeRows = False
        Me.DGVFase2c.AutoGenerateColumns = False
        Me.DGVFase2c.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase2c.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.NDataGridViewTextBoxColumn3, Me.VDataGridViewTextBoxColumn3, Me.MDataGridViewTextBoxColumn3, Me.TDataGridViewTextBoxColumn3})
        Me.DGVFase2c.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase2c.DataSource = Me.CSolleBindiSource_F2c
        resources.ApplyResources(Me.DGVFase2c, "DGVFase2c")
        Me.DGVFase2c.Name = "DGVFase2c"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'NDataGridViewTextBoxColumn3
        '
        Me.NDataGridViewTextBoxColumn3.DataPropertyName = "N"
        DataGridViewCellStyle13.Format = "E3"
        Me.NDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.NDataGridViewTextBoxColumn3, "NDataGridViewTextBoxColumn3")
        Me.NDataGridViewTextBoxColumn3.Name = "NDataGridViewTextBoxColumn3"
        '
        'VDataGridViewTextBoxColumn3
        '
        Me.VDataGridViewTextBoxColumn3.DataPropertyName = "V"
        DataGridViewCellStyle14.Format = "E3"
        Me.VDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.VDataGridViewTextBoxColumn3, "VDataGridViewTextBoxColumn3")
        Me.VDataGridViewTextBoxColumn3.Name = "VDataGridViewTextBoxColumn3"
        '
        'MDataGridViewTextBoxColumn3
        '
        Me.MDataGridViewTextBoxColumn3.DataPropertyName = "M"
        DataGridViewCellStyle15.Format = "E3"
        Me.MDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.MDataGridViewTextBoxColumn3, "MDataGridViewTextBoxColumn3")
        Me.MDataGridViewTextBoxColumn3.Name = "MDataGridViewTextBoxColumn3"
        '
        'TDataGridViewTextBoxColumn3
        '
        Me.TDataGridViewTextBoxColumn3.DataPropertyName = "T"
        DataGridViewCellStyle16.Format = "E3"
        Me.TDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.TDataGridViewTextBoxColumn3, "TDataGridViewTextBoxColumn3")
        Me.TDataGridViewTextBoxColumn3.Name = "TDataGridViewTextBoxColumn3"
        '
        'CSolleBindiSource_F2c
        '
        Me.CSolleBindiSource_F2c.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'DGVFase3a
        '
        Me.DGVFase3a.AllowUserToAddRows = False
        Me.DGVFase3a.AllowUserToDeleteRows = False
        Me.DGVFase3a.AllowUserToResizeColumns = False
        Me.DGVFase3a.AllowUserToResizeRows = False
        Me.DGVFase3a.AutoGenerateColumns = False
        Me.DGVFase3a.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase3a.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.NDataGridViewTextBoxColumn4, Me.VDataGridViewTextBoxColumn4, Me.MDataGridViewTextBoxColumn4, Me.TDataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn6})
        Me.DGVFase3a.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase3a.DataSource = Me.CSolleBindiSource_F3a
        resources.ApplyResources(Me.DGVFase3a, "DGVFase3a")
        Me.DGVFase3a.Name = "DGVFase3a"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'NDataGridViewTextBoxColumn4
        '
        Me.NDataGridViewTextBoxColumn4.DataPropertyName = "N"
        DataGridViewCellStyle17.Format = "E3"
        Me.NDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.NDataGridViewTextBoxColumn4, "NDataGridViewTextBoxColumn4")
        Me.NDataGridViewTextBoxColumn4.Name = "NDataGridViewTextBoxColumn4"
        '
        'VDataGridViewTextBoxColumn4
        '
        Me.VDataGridViewTextBoxColumn4.DataPropertyName = "V"
        DataGridViewCellStyle18.Format = "E3"
        Me.VDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.VDataGridViewTextBoxColumn4, "VDataGridViewTextBoxColumn4")
        Me.VDataGridViewTextBoxColumn4.Name = "VDataGridViewTextBoxColumn4"
        '
        'MDataGridViewTextBoxColumn4
        '
        Me.MDataGridViewTextBoxColumn4.DataPropertyName = "M"
        DataGridViewCellStyle19.Format = "E3"
        Me.MDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.MDataGridViewTextBoxColumn4, "MDataGridViewTextBoxColumn4")
        Me.MDataGridViewTextBoxColumn4.Name = "MDataGridViewTextBoxColumn4"
        '
        'TDataGridViewTextBoxColumn4
        '
        Me.TDataGridViewTextBoxColumn4.DataPropertyName = "T"
        DataGridViewCellStyle20.Format = "E3"
        Me.TDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.TDataGridViewTextBoxColumn4, "TDataGridViewTextBoxColumn4")
        Me.TDataGridViewTextBoxColumn4.Name = "TDataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "GammaPsiTerm"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'CSolleBindiSource_F3a
        '
        Me.CSolleBindiSource_F3a.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'DGVFase3b
        '
        Me.DGVFase3b.AllowUserToAddRows = False
        Me.DGVFase3b.AllowUserToDeleteRows = False
        Me.DGVFase3b.AllowUserToResizeColumns = False
        Me.DGVFase3b.AllowUserToResizeRows = False
        Me.DGVFase3b.AutoGenerateColumns = False
        Me.DGVFase3b.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase3b.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.NDataGridViewTextBoxColumn5, Me.VDataGridViewTextBoxColumn5, Me.MDataGridViewTextBoxColumn5, Me.TDataGridViewTextBoxColumn5})
        Me.DGVFase3b.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase3b.DataSource = Me.CSolleBindiSource_F3b
        resources.ApplyResources(Me.DGVFase3b, "DGVFase3b")
        Me.DGVFase3b.Name = "DGVFase3b"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'NDataGridViewTextBoxColumn5
        '
        Me.NDataGridViewTextBoxColumn5.DataPropertyName = "N"
        DataGridViewCellStyle21.Format = "E3"
        Me.NDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.NDataGridViewTextBoxColumn5, "NDataGridViewTextBoxColumn5")
        Me.NDataGridViewTextBoxColumn5.Name = "NDataGridViewTextBoxColumn5"
        '
        'VDataGridViewTextBoxColumn5
        '
        Me.VDataGridViewTextBoxColumn5.DataPropertyName = "V"
        DataGridViewCellStyle22.Format = "E3"
        Me.VDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle22
        resources.ApplyResources(Me.VDataGridViewTextBoxColumn5, "VDataGridViewTextBoxColumn5")
        Me.VDataGridViewTextBoxColumn5.Name = "VDataGridViewTextBoxColumn5"
        '
        'MDataGridViewTextBoxColumn5
        '
        Me.MDataGridViewTextBoxColumn5.DataPropertyName = "M"
        DataGridViewCellStyle23.Format = "E3"
        Me.MDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.MDataGridViewTextBoxColumn5, "MDataGridViewTextBoxColumn5")
        Me.MDataGridViewTextBoxColumn5.Name = "MDataGridViewTextBoxColumn5"
        '
        'TDataGridViewTextBoxColumn5
        '
        Me.TDataGridViewTextBoxColumn5.DataPropertyName = "T"
        DataGridViewCellStyle24.Format = "E3"
        Me.TDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.TDataGridViewTextBoxColumn5, "TDataGridViewTextBoxColumn5")
        Me.TDataGridViewTextBoxColumn5.Name = "TDataGridViewTextBoxColumn5"
        '
        'CSolleBindiSource_F3b
        '
        Me.CSolleBindiSource_F3b.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'LblF1
        '
        resources.ApplyResources(Me.LblF1, "LblF1")
        Me.LblF1.Name = "LblF1"
        '
        'LblF2a
        '
        resources.ApplyResources(Me.LblF2a, "LblF2a")
        Me.LblF2a.Name = "LblF2a"
        '
        'LblF2b
        '
        resources.ApplyResources(Me.LblF2b, "LblF2b")
        Me.LblF2b.Name = "LblF2b"
        '
        'LblF3B
        '
        resources.ApplyResources(Me.LblF3B, "LblF3B")
        Me.LblF3B.Name = "LblF3B"
        '
        'LblF3a
        '
        resources.ApplyResources(Me.LblF3a, "LblF3a")
        Me.LblF3a.Name = "LblF3a"
        '
        'LblF2c
        '
        resources.ApplyResources(Me.LblF2c, "LblF2c")
        Me.LblF2c.Name = "LblF2c"
        '
        'LblFase3B_min
        '
        resources.ApplyResources(Me.LblFase3B_min, "LblFase3B_min")
        Me.LblFase3B_min.Name = "LblFase3B_min"
        '
        'DGVFase3bMin
        '
        Me.DGVFase3bMin.AllowUserToAddRows = False
        Me.DGVFase3bMin.AllowUserToDeleteRows = False
        Me.DGVFase3bMin.AllowUserToResizeColumns = False
        Me.DGVFase3bMin.AllowUserToResizeRows = False
        Me.DGVFase3bMin.AutoGenerateColumns = False
        Me.DGVFase3bMin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFase3bMin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.DGVFase3bMin.ContextMenuStrip = Me.CMnuStripDGVService
        Me.DGVFase3bMin.DataSource = Me.CSolleBindiSource_F3bmin
        resources.ApplyResources(Me.DGVFase3bMin, "DGVFase3bMin")
        Me.DGVFase3bMin.Name = "DGVFase3bMin"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "NomeSezione"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "N"
        DataGridViewCellStyle25.Format = "E3"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "V"
        DataGridViewCellStyle26.Format = "E3"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "M"
        DataGridViewCellStyle27.Format = "E3"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "T"
        DataGridViewCellStyle28.Format = "E3"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle28
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'CSolleBindiSource_F3bmin
        '
        Me.CSolleBindiSource_F3bmin.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'CMnuStripClonaSoll
        '
        Me.CMnuStripClonaSoll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMnuClonaSollecit, Me.ResetToolStripMenuItem})
        Me.CMnuStripClonaSoll.Name = "CMnuStrip1"
        resources.ApplyResources(Me.CMnuStripClonaSoll, "CMnuStripClonaSoll")
        '
        'TSMnuClonaSollecit
        '
        Me.TSMnuClonaSollecit.Name = "TSMnuClonaSollecit"
        resources.ApplyResources(Me.TSMnuClonaSollecit, "TSMnuClonaSollecit")
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ALLToolStripMenuItem, Me.ToolStripSeparator1, Me.Fase1ToolStripMenuItem, Me.Fase2aToolStripMenuItem, Me.Fase2bToolStripMenuItem, Me.Fase2cToolStripMenuItem, Me.Fase3aToolStripMenuItem, Me.Fase3bToolStripMenuItem, Me.ToolStripSeparator2, Me.ULSToolStripMenuItem, Me.SLSToolStripMenuItem, Me.SLSFreqToolStripMenuItem, Me.FatigueToolStripMenuItem})
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        resources.ApplyResources(Me.ResetToolStripMenuItem, "ResetToolStripMenuItem")
        '
        'ALLToolStripMenuItem
        '
        Me.ALLToolStripMenuItem.Name = "ALLToolStripMenuItem"
        resources.ApplyResources(Me.ALLToolStripMenuItem, "ALLToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'Fase1ToolStripMenuItem
        '
        Me.Fase1ToolStripMenuItem.Name = "Fase1ToolStripMenuItem"
        resources.ApplyResources(Me.Fase1ToolStripMenuItem, "Fase1ToolStripMenuItem")
        '
        'Fase2aToolStripMenuItem
        '
        Me.Fase2aToolStripMenuItem.Name = "Fase2aToolStripMenuItem"
        resources.ApplyResources(Me.Fase2aToolStripMenuItem, "Fase2aToolStripMenuItem")
        '
        'Fase2bToolStripMenuItem
        '
        Me.Fase2bToolStripMenuItem.Name = "Fase2bToolStripMenuItem"
        resources.ApplyResources(Me.Fase2bToolStripMenuItem, "Fase2bToolStripMenuItem")
        '
        'Fase2cToolStripMenuItem
        '
        Me.Fase2cToolStripMenuItem.Name = "Fase2cToolStripMenuItem"
        resources.ApplyResources(Me.Fase2cToolStripMenuItem, "Fase2cToolStripMenuItem")
        '
        'Fase3aToolStripMenuItem
        '
        Me.Fase3aToolStripMenuItem.Name = "Fase3aToolStripMenuItem"
        resources.ApplyResources(Me.Fase3aToolStripMenuItem, "Fase3aToolStripMenuItem")
        '
        'Fase3bToolStripMenuItem
        '
        Me.Fase3bToolStripMenuItem.Name = "Fase3bToolStripMenuItem"
        resources.ApplyResources(Me.Fase3bToolStripMenuItem, "Fase3bToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ULSToolStripMenuItem
        '
        Me.ULSToolStripMenuItem.Name = "ULSToolStripMenuItem"
        resources.ApplyResources(Me.ULSToolStripMenuItem, "ULSToolStripMenuItem")
        '
        'SLSToolStripMenuItem
        '
        Me.SLSToolStripMenuItem.Name = "SLSToolStripMenuItem"
        resources.ApplyResources(Me.SLSToolStripMenuItem, "SLSToolStripMenuItem")
        '
        'SLSFreqToolStripMenuItem
        '
        Me.SLSFreqToolStripMenuItem.Name = "SLSFreqToolStripMenuItem"
        resources.ApplyResources(Me.SLSFreqToolStripMenuItem, "SLSFreqToolStripMenuItem")
        '
        'FatigueToolStripMenuItem
        '
        Me.FatigueToolStripMenuItem.Name = "FatigueToolStripMenuItem"
        resources.ApplyResources(Me.FatigueToolStripMenuItem, "FatigueToolStripMenuItem")
        '
        'CSollecitazioniBindingSource
        '
        Me.CSollecitazioniBindingSource.DataSource = GetType(PontiEC4.CSollecitazioni)
        '
        'CSezioneFaseBindingSource
        '
        Me.CSezioneFaseBindingSource.DataSource = GetType(PontiEC4.CSezioneFase)
        '
        'FormInpSollecitazioni
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ContextMenuStrip = Me.CMnuStripClonaSoll
        Me.Controls.Add(Me.CmbComb)
        Me.Controls.Add(Me.DGVFase1)
        Me.Controls.Add(Me.LblF2a)
        Me.Controls.Add(Me.DGVFase2a)
        Me.Controls.Add(Me.LblF2c)
        Me.Controls.Add(Me.LblFase3B_min)
        Me.Controls.Add(Me.DGVFase3bMin)
        Me.Controls.Add(Me.DGVFase2c)
        Me.Controls.Add(Me.LblF1)
        Me.Controls.Add(Me.LblF2b)
        Me.Controls.Add(Me.DGVFase2b)
        Me.Controls.Add(Me.LblF3a)
        Me.Controls.Add(Me.LblF3B)
        Me.Controls.Add(Me.DGVFase3b)
        Me.Controls.Add(Me.DGVFase3a)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "FormInpSollecitazioni"
        CType(Me.DGVFase1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripDGVService.ResumeLayout(False)
        CType(Me.CSolleBindiSource_F1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFase2a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSolleBindiSource_F2a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFase2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSolleBindiSource_F2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFase2c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSolleBindiSource_F2c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFase3a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSolleBindiSource_F3a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFase3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSolleBindiSource_F3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFase3bMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSolleBindiSource_F3bmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripClonaSoll.ResumeLayout(False)
        CType(Me.CSollecitazioniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
