<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOutRiepilogo
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOutRiepilogo))
        Dim DataGridViewCellStyle367 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle368 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle369 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle370 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle371 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle372 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle373 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle374 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle375 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle376 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle377 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle378 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle379 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle380 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle381 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle382 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle383 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle384 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle385 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle386 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle387 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle388 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle389 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle390 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle391 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle392 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle393 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle394 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle395 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle396 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle397 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle398 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle399 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle400 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle401 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle402 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle403 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle404 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle405 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle406 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle407 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle408 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGVRiepSLU = New System.Windows.Forms.DataGridView
        Me.Sezione = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ascissa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comb = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClasseF1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Classe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MEdMR_ratio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Eta1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Eta3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MEdMfRdRatio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Eta3sg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InterVMN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SicPioli = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudsEndDecks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LTBLongStiff = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LTBVertStiff = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IstMinVertStiff = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VertStiffSigmax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VertStiffWmax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SezioneBis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DGVRiepSLStensioni = New System.Windows.Forms.DataGridView
        Me.Sez = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ascissa3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CombSLE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CoefSic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SicPioliSLE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.DGVRiepFatica = New System.Windows.Forms.DataGridView
        Me.DGVRiepSLEfreq = New System.Windows.Forms.DataGridView
        Me.Sezione2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ascissa2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comb2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WebBreathing = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer
        Me.SplitContainerTop = New System.Windows.Forms.SplitContainer
        Me.SplitContainerBottom = New System.Windows.Forms.SplitContainer
        Me.Sezione1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ascissa1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comb1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pioli_eta1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pioli_eta2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pioli_eta3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Psup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pinf = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Web = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Psup_Psup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pinf_Pinf = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Web_Psup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Web_Pinf = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IrrV_Web = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IrrV_Psup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IrrV_Pinf = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IrrL1_Web = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IrrL2_Web = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Web_z1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Web_z2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bars = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Sezione1bis = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVRiepSLU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuStrip.SuspendLayout()
        CType(Me.DGVRiepSLStensioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRiepFatica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRiepSLEfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        CType(Me.SplitContainerTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerTop.Panel1.SuspendLayout()
        Me.SplitContainerTop.Panel2.SuspendLayout()
        Me.SplitContainerTop.SuspendLayout()
        CType(Me.SplitContainerBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerBottom.Panel1.SuspendLayout()
        Me.SplitContainerBottom.Panel2.SuspendLayout()
        Me.SplitContainerBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVRiepSLU
        '
        resources.ApplyResources(Me.DGVRiepSLU, "DGVRiepSLU")
        DataGridViewCellStyle367.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle367.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle367.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle367.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle367.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle367.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle367.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRiepSLU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle367
        Me.DGVRiepSLU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRiepSLU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sezione, Me.Ascissa, Me.Comb, Me.ClasseF1, Me.Classe, Me.MEdMR_ratio, Me.Eta1, Me.Eta3, Me.MEdMfRdRatio, Me.Eta3sg, Me.InterVMN, Me.SicPioli, Me.StudsEndDecks, Me.LTBLongStiff, Me.LTBVertStiff, Me.IstMinVertStiff, Me.VertStiffSigmax, Me.VertStiffWmax, Me.SezioneBis})
        Me.DGVRiepSLU.ContextMenuStrip = Me.CMenuStrip
        Me.DGVRiepSLU.Name = "DGVRiepSLU"
        Me.DGVRiepSLU.ReadOnly = True
        '
        'Sezione
        '
        resources.ApplyResources(Me.Sezione, "Sezione")
        Me.Sezione.Name = "Sezione"
        Me.Sezione.ReadOnly = True
        '
        'Ascissa
        '
        DataGridViewCellStyle368.Format = "N3"
        DataGridViewCellStyle368.NullValue = Nothing
        Me.Ascissa.DefaultCellStyle = DataGridViewCellStyle368
        resources.ApplyResources(Me.Ascissa, "Ascissa")
        Me.Ascissa.Name = "Ascissa"
        Me.Ascissa.ReadOnly = True
        '
        'Comb
        '
        resources.ApplyResources(Me.Comb, "Comb")
        Me.Comb.Name = "Comb"
        Me.Comb.ReadOnly = True
        '
        'ClasseF1
        '
        resources.ApplyResources(Me.ClasseF1, "ClasseF1")
        Me.ClasseF1.Name = "ClasseF1"
        Me.ClasseF1.ReadOnly = True
        '
        'Classe
        '
        resources.ApplyResources(Me.Classe, "Classe")
        Me.Classe.Name = "Classe"
        Me.Classe.ReadOnly = True
        '
        'MEdMR_ratio
        '
        DataGridViewCellStyle369.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MEdMR_ratio.DefaultCellStyle = DataGridViewCellStyle369
        resources.ApplyResources(Me.MEdMR_ratio, "MEdMR_ratio")
        Me.MEdMR_ratio.Name = "MEdMR_ratio"
        Me.MEdMR_ratio.ReadOnly = True
        '
        'Eta1
        '
        DataGridViewCellStyle370.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Eta1.DefaultCellStyle = DataGridViewCellStyle370
        resources.ApplyResources(Me.Eta1, "Eta1")
        Me.Eta1.Name = "Eta1"
        Me.Eta1.ReadOnly = True
        '
        'Eta3
        '
        DataGridViewCellStyle371.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Eta3.DefaultCellStyle = DataGridViewCellStyle371
        resources.ApplyResources(Me.Eta3, "Eta3")
        Me.Eta3.Name = "Eta3"
        Me.Eta3.ReadOnly = True
        '
        'MEdMfRdRatio
        '
        DataGridViewCellStyle372.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MEdMfRdRatio.DefaultCellStyle = DataGridViewCellStyle372
        resources.ApplyResources(Me.MEdMfRdRatio, "MEdMfRdRatio")
        Me.MEdMfRdRatio.Name = "MEdMfRdRatio"
        Me.MEdMfRdRatio.ReadOnly = True
        '
        'Eta3sg
        '
        DataGridViewCellStyle373.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Eta3sg.DefaultCellStyle = DataGridViewCellStyle373
        resources.ApplyResources(Me.Eta3sg, "Eta3sg")
        Me.Eta3sg.Name = "Eta3sg"
        Me.Eta3sg.ReadOnly = True
        '
        'InterVMN
        '
        DataGridViewCellStyle374.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InterVMN.DefaultCellStyle = DataGridViewCellStyle374
        resources.ApplyResources(Me.InterVMN, "InterVMN")
        Me.InterVMN.Name = "InterVMN"
        Me.InterVMN.ReadOnly = True
        Me.InterVMN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SicPioli
        '
        DataGridViewCellStyle375.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SicPioli.DefaultCellStyle = DataGridViewCellStyle375
        resources.ApplyResources(Me.SicPioli, "SicPioli")
        Me.SicPioli.Name = "SicPioli"
        Me.SicPioli.ReadOnly = True
        '
        'StudsEndDecks
        '
        DataGridViewCellStyle376.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.StudsEndDecks.DefaultCellStyle = DataGridViewCellStyle376
        resources.ApplyResources(Me.StudsEndDecks, "StudsEndDecks")
        Me.StudsEndDecks.Name = "StudsEndDecks"
        Me.StudsEndDecks.ReadOnly = True
        '
        'LTBLongStiff
        '
        DataGridViewCellStyle377.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTBLongStiff.DefaultCellStyle = DataGridViewCellStyle377
        resources.ApplyResources(Me.LTBLongStiff, "LTBLongStiff")
        Me.LTBLongStiff.Name = "LTBLongStiff"
        Me.LTBLongStiff.ReadOnly = True
        '
        'LTBVertStiff
        '
        DataGridViewCellStyle378.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTBVertStiff.DefaultCellStyle = DataGridViewCellStyle378
        resources.ApplyResources(Me.LTBVertStiff, "LTBVertStiff")
        Me.LTBVertStiff.Name = "LTBVertStiff"
        Me.LTBVertStiff.ReadOnly = True
        '
        'IstMinVertStiff
        '
        DataGridViewCellStyle379.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IstMinVertStiff.DefaultCellStyle = DataGridViewCellStyle379
        resources.ApplyResources(Me.IstMinVertStiff, "IstMinVertStiff")
        Me.IstMinVertStiff.Name = "IstMinVertStiff"
        Me.IstMinVertStiff.ReadOnly = True
        '
        'VertStiffSigmax
        '
        DataGridViewCellStyle380.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VertStiffSigmax.DefaultCellStyle = DataGridViewCellStyle380
        resources.ApplyResources(Me.VertStiffSigmax, "VertStiffSigmax")
        Me.VertStiffSigmax.Name = "VertStiffSigmax"
        Me.VertStiffSigmax.ReadOnly = True
        '
        'VertStiffWmax
        '
        DataGridViewCellStyle381.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VertStiffWmax.DefaultCellStyle = DataGridViewCellStyle381
        resources.ApplyResources(Me.VertStiffWmax, "VertStiffWmax")
        Me.VertStiffWmax.Name = "VertStiffWmax"
        Me.VertStiffWmax.ReadOnly = True
        '
        'SezioneBis
        '
        resources.ApplyResources(Me.SezioneBis, "SezioneBis")
        Me.SezioneBis.Name = "SezioneBis"
        Me.SezioneBis.ReadOnly = True
        '
        'CMenuStrip
        '
        Me.CMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.CMenuStrip.Name = "CMnuStripSLU"
        resources.ApplyResources(Me.CMenuStrip, "CMenuStrip")
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        resources.ApplyResources(Me.ExportToolStripMenuItem, "ExportToolStripMenuItem")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'DGVRiepSLStensioni
        '
        resources.ApplyResources(Me.DGVRiepSLStensioni, "DGVRiepSLStensioni")
        DataGridViewCellStyle382.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle382.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle382.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle382.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle382.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle382.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle382.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRiepSLStensioni.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle382
        Me.DGVRiepSLStensioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRiepSLStensioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sez, Me.Ascissa3, Me.CombSLE, Me.CoefSic, Me.SicPioliSLE})
        Me.DGVRiepSLStensioni.ContextMenuStrip = Me.CMenuStrip
        Me.DGVRiepSLStensioni.Name = "DGVRiepSLStensioni"
        Me.DGVRiepSLStensioni.ReadOnly = True
        '
        'Sez
        '
        resources.ApplyResources(Me.Sez, "Sez")
        Me.Sez.Name = "Sez"
        Me.Sez.ReadOnly = True
        '
        'Ascissa3
        '
        DataGridViewCellStyle383.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle383.Format = "N3"
        DataGridViewCellStyle383.NullValue = Nothing
        Me.Ascissa3.DefaultCellStyle = DataGridViewCellStyle383
        resources.ApplyResources(Me.Ascissa3, "Ascissa3")
        Me.Ascissa3.Name = "Ascissa3"
        Me.Ascissa3.ReadOnly = True
        '
        'CombSLE
        '
        resources.ApplyResources(Me.CombSLE, "CombSLE")
        Me.CombSLE.Name = "CombSLE"
        Me.CombSLE.ReadOnly = True
        '
        'CoefSic
        '
        DataGridViewCellStyle384.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoefSic.DefaultCellStyle = DataGridViewCellStyle384
        resources.ApplyResources(Me.CoefSic, "CoefSic")
        Me.CoefSic.Name = "CoefSic"
        Me.CoefSic.ReadOnly = True
        '
        'SicPioliSLE
        '
        DataGridViewCellStyle385.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SicPioliSLE.DefaultCellStyle = DataGridViewCellStyle385
        resources.ApplyResources(Me.SicPioliSLE, "SicPioliSLE")
        Me.SicPioliSLE.Name = "SicPioliSLE"
        Me.SicPioliSLE.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'DGVRiepFatica
        '
        resources.ApplyResources(Me.DGVRiepFatica, "DGVRiepFatica")
        DataGridViewCellStyle386.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle386.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle386.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle386.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle386.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle386.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle386.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRiepFatica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle386
        Me.DGVRiepFatica.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRiepFatica.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sezione1, Me.Ascissa1, Me.Comb1, Me.Pioli_eta1, Me.Pioli_eta2, Me.Pioli_eta3, Me.Psup, Me.Pinf, Me.Web, Me.Psup_Psup, Me.Pinf_Pinf, Me.Web_Psup, Me.Web_Pinf, Me.IrrV_Web, Me.IrrV_Psup, Me.IrrV_Pinf, Me.IrrL1_Web, Me.IrrL2_Web, Me.Web_z1, Me.Web_z2, Me.Bars, Me.Sezione1bis})
        Me.DGVRiepFatica.ContextMenuStrip = Me.CMenuStrip
        Me.DGVRiepFatica.Name = "DGVRiepFatica"
        Me.DGVRiepFatica.ReadOnly = True
        '
        'DGVRiepSLEfreq
        '
        resources.ApplyResources(Me.DGVRiepSLEfreq, "DGVRiepSLEfreq")
        DataGridViewCellStyle387.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle387.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle387.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle387.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle387.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle387.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle387.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRiepSLEfreq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle387
        Me.DGVRiepSLEfreq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRiepSLEfreq.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sezione2, Me.Ascissa2, Me.Comb2, Me.WebBreathing})
        Me.DGVRiepSLEfreq.ContextMenuStrip = Me.CMenuStrip
        Me.DGVRiepSLEfreq.Name = "DGVRiepSLEfreq"
        Me.DGVRiepSLEfreq.ReadOnly = True
        '
        'Sezione2
        '
        resources.ApplyResources(Me.Sezione2, "Sezione2")
        Me.Sezione2.Name = "Sezione2"
        Me.Sezione2.ReadOnly = True
        '
        'Ascissa2
        '
        DataGridViewCellStyle388.Format = "N3"
        DataGridViewCellStyle388.NullValue = Nothing
        Me.Ascissa2.DefaultCellStyle = DataGridViewCellStyle388
        resources.ApplyResources(Me.Ascissa2, "Ascissa2")
        Me.Ascissa2.Name = "Ascissa2"
        Me.Ascissa2.ReadOnly = True
        '
        'Comb2
        '
        resources.ApplyResources(Me.Comb2, "Comb2")
        Me.Comb2.Name = "Comb2"
        Me.Comb2.ReadOnly = True
        '
        'WebBreathing
        '
        DataGridViewCellStyle389.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle389.Format = "N3"
        Me.WebBreathing.DefaultCellStyle = DataGridViewCellStyle389
        resources.ApplyResources(Me.WebBreathing, "WebBreathing")
        Me.WebBreathing.Name = "WebBreathing"
        Me.WebBreathing.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'SplitContainerMain
        '
        resources.ApplyResources(Me.SplitContainerMain, "SplitContainerMain")
        Me.SplitContainerMain.Name = "SplitContainerMain"
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerTop)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerBottom)
        '
        'SplitContainerTop
        '
        resources.ApplyResources(Me.SplitContainerTop, "SplitContainerTop")
        Me.SplitContainerTop.Name = "SplitContainerTop"
        '
        'SplitContainerTop.Panel1
        '
        Me.SplitContainerTop.Panel1.Controls.Add(Me.DGVRiepSLU)
        Me.SplitContainerTop.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainerTop.Panel2
        '
        Me.SplitContainerTop.Panel2.Controls.Add(Me.DGVRiepSLStensioni)
        Me.SplitContainerTop.Panel2.Controls.Add(Me.Label2)
        '
        'SplitContainerBottom
        '
        resources.ApplyResources(Me.SplitContainerBottom, "SplitContainerBottom")
        Me.SplitContainerBottom.Name = "SplitContainerBottom"
        '
        'SplitContainerBottom.Panel1
        '
        Me.SplitContainerBottom.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainerBottom.Panel1.Controls.Add(Me.DGVRiepFatica)
        '
        'SplitContainerBottom.Panel2
        '
        Me.SplitContainerBottom.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainerBottom.Panel2.Controls.Add(Me.DGVRiepSLEfreq)
        '
        'Sezione1
        '
        resources.ApplyResources(Me.Sezione1, "Sezione1")
        Me.Sezione1.Name = "Sezione1"
        Me.Sezione1.ReadOnly = True
        '
        'Ascissa1
        '
        DataGridViewCellStyle390.Format = "N3"
        DataGridViewCellStyle390.NullValue = Nothing
        Me.Ascissa1.DefaultCellStyle = DataGridViewCellStyle390
        resources.ApplyResources(Me.Ascissa1, "Ascissa1")
        Me.Ascissa1.Name = "Ascissa1"
        Me.Ascissa1.ReadOnly = True
        '
        'Comb1
        '
        resources.ApplyResources(Me.Comb1, "Comb1")
        Me.Comb1.Name = "Comb1"
        Me.Comb1.ReadOnly = True
        '
        'Pioli_eta1
        '
        DataGridViewCellStyle391.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pioli_eta1.DefaultCellStyle = DataGridViewCellStyle391
        resources.ApplyResources(Me.Pioli_eta1, "Pioli_eta1")
        Me.Pioli_eta1.Name = "Pioli_eta1"
        Me.Pioli_eta1.ReadOnly = True
        '
        'Pioli_eta2
        '
        DataGridViewCellStyle392.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pioli_eta2.DefaultCellStyle = DataGridViewCellStyle392
        resources.ApplyResources(Me.Pioli_eta2, "Pioli_eta2")
        Me.Pioli_eta2.Name = "Pioli_eta2"
        Me.Pioli_eta2.ReadOnly = True
        '
        'Pioli_eta3
        '
        DataGridViewCellStyle393.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pioli_eta3.DefaultCellStyle = DataGridViewCellStyle393
        resources.ApplyResources(Me.Pioli_eta3, "Pioli_eta3")
        Me.Pioli_eta3.Name = "Pioli_eta3"
        Me.Pioli_eta3.ReadOnly = True
        '
        'Psup
        '
        DataGridViewCellStyle394.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle394.Format = "N3"
        Me.Psup.DefaultCellStyle = DataGridViewCellStyle394
        resources.ApplyResources(Me.Psup, "Psup")
        Me.Psup.Name = "Psup"
        Me.Psup.ReadOnly = True
        '
        'Pinf
        '
        DataGridViewCellStyle395.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle395.Format = "N3"
        Me.Pinf.DefaultCellStyle = DataGridViewCellStyle395
        resources.ApplyResources(Me.Pinf, "Pinf")
        Me.Pinf.Name = "Pinf"
        Me.Pinf.ReadOnly = True
        '
        'Web
        '
        DataGridViewCellStyle396.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle396.Format = "N3"
        Me.Web.DefaultCellStyle = DataGridViewCellStyle396
        resources.ApplyResources(Me.Web, "Web")
        Me.Web.Name = "Web"
        Me.Web.ReadOnly = True
        '
        'Psup_Psup
        '
        DataGridViewCellStyle397.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle397.Format = "N3"
        Me.Psup_Psup.DefaultCellStyle = DataGridViewCellStyle397
        resources.ApplyResources(Me.Psup_Psup, "Psup_Psup")
        Me.Psup_Psup.Name = "Psup_Psup"
        Me.Psup_Psup.ReadOnly = True
        '
        'Pinf_Pinf
        '
        DataGridViewCellStyle398.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle398.Format = "N3"
        Me.Pinf_Pinf.DefaultCellStyle = DataGridViewCellStyle398
        resources.ApplyResources(Me.Pinf_Pinf, "Pinf_Pinf")
        Me.Pinf_Pinf.Name = "Pinf_Pinf"
        Me.Pinf_Pinf.ReadOnly = True
        '
        'Web_Psup
        '
        DataGridViewCellStyle399.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle399.Format = "N3"
        Me.Web_Psup.DefaultCellStyle = DataGridViewCellStyle399
        resources.ApplyResources(Me.Web_Psup, "Web_Psup")
        Me.Web_Psup.Name = "Web_Psup"
        Me.Web_Psup.ReadOnly = True
        '
        'Web_Pinf
        '
        DataGridViewCellStyle400.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle400.Format = "N3"
        Me.Web_Pinf.DefaultCellStyle = DataGridViewCellStyle400
        resources.ApplyResources(Me.Web_Pinf, "Web_Pinf")
        Me.Web_Pinf.Name = "Web_Pinf"
        Me.Web_Pinf.ReadOnly = True
        '
        'IrrV_Web
        '
        DataGridViewCellStyle401.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle401.Format = "N3"
        Me.IrrV_Web.DefaultCellStyle = DataGridViewCellStyle401
        resources.ApplyResources(Me.IrrV_Web, "IrrV_Web")
        Me.IrrV_Web.Name = "IrrV_Web"
        Me.IrrV_Web.ReadOnly = True
        '
        'IrrV_Psup
        '
        DataGridViewCellStyle402.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle402.Format = "N3"
        Me.IrrV_Psup.DefaultCellStyle = DataGridViewCellStyle402
        resources.ApplyResources(Me.IrrV_Psup, "IrrV_Psup")
        Me.IrrV_Psup.Name = "IrrV_Psup"
        Me.IrrV_Psup.ReadOnly = True
        '
        'IrrV_Pinf
        '
        DataGridViewCellStyle403.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle403.Format = "N3"
        Me.IrrV_Pinf.DefaultCellStyle = DataGridViewCellStyle403
        resources.ApplyResources(Me.IrrV_Pinf, "IrrV_Pinf")
        Me.IrrV_Pinf.Name = "IrrV_Pinf"
        Me.IrrV_Pinf.ReadOnly = True
        '
        'IrrL1_Web
        '
        DataGridViewCellStyle404.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle404.Format = "N3"
        Me.IrrL1_Web.DefaultCellStyle = DataGridViewCellStyle404
        resources.ApplyResources(Me.IrrL1_Web, "IrrL1_Web")
        Me.IrrL1_Web.Name = "IrrL1_Web"
        Me.IrrL1_Web.ReadOnly = True
        '
        'IrrL2_Web
        '
        DataGridViewCellStyle405.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle405.Format = "N3"
        Me.IrrL2_Web.DefaultCellStyle = DataGridViewCellStyle405
        resources.ApplyResources(Me.IrrL2_Web, "IrrL2_Web")
        Me.IrrL2_Web.Name = "IrrL2_Web"
        Me.IrrL2_Web.ReadOnly = True
        '
        'Web_z1
        '
        DataGridViewCellStyle406.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle406.Format = "N3"
        Me.Web_z1.DefaultCellStyle = DataGridViewCellStyle406
        resources.ApplyResources(Me.Web_z1, "Web_z1")
        Me.Web_z1.Name = "Web_z1"
        Me.Web_z1.ReadOnly = True
        '
        'Web_z2
        '
        DataGridViewCellStyle407.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle407.Format = "N3"
        Me.Web_z2.DefaultCellStyle = DataGridViewCellStyle407
        resources.ApplyResources(Me.Web_z2, "Web_z2")
        Me.Web_z2.Name = "Web_z2"
        Me.Web_z2.ReadOnly = True
        '
        'Bars
        '
        DataGridViewCellStyle408.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Bars.DefaultCellStyle = DataGridViewCellStyle408
        resources.ApplyResources(Me.Bars, "Bars")
        Me.Bars.Name = "Bars"
        Me.Bars.ReadOnly = True
        '
        'Sezione1bis
        '
        resources.ApplyResources(Me.Sezione1bis, "Sezione1bis")
        Me.Sezione1bis.Name = "Sezione1bis"
        Me.Sezione1bis.ReadOnly = True
        '
        'FormOutRiepilogo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Name = "FormOutRiepilogo"
        CType(Me.DGVRiepSLU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuStrip.ResumeLayout(False)
        CType(Me.DGVRiepSLStensioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRiepFatica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRiepSLEfreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerTop.Panel1.ResumeLayout(False)
        Me.SplitContainerTop.Panel1.PerformLayout()
        Me.SplitContainerTop.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerTop.ResumeLayout(False)
        Me.SplitContainerBottom.Panel1.ResumeLayout(False)
        Me.SplitContainerBottom.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVRiepSLU As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGVRiepSLStensioni As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGVRiepFatica As System.Windows.Forms.DataGridView
    Friend WithEvents DGVRiepSLEfreq As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Sezione2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ascissa2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comb2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WebBreathing As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ascissa3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CombSLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoefSic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SicPioliSLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sezione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ascissa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClasseF1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Classe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEdMR_ratio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eta3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEdMfRdRatio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eta3sg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InterVMN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SicPioli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudsEndDecks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LTBLongStiff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LTBVertStiff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IstMinVertStiff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VertStiffSigmax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VertStiffWmax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SezioneBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerTop As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerBottom As System.Windows.Forms.SplitContainer
    Friend WithEvents Sezione1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ascissa1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comb1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pioli_eta1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pioli_eta2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pioli_eta3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Psup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pinf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Web As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Psup_Psup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pinf_Pinf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Web_Psup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Web_Pinf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrrV_Web As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrrV_Psup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrrV_Pinf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrrL1_Web As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrrL2_Web As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Web_z1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Web_z2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bars As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sezione1bis As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
