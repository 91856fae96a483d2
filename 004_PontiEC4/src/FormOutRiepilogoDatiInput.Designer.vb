<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOutRiepilogoDatiInput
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOutRiepilogoDatiInput))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVRiepilogoDatiInput = New System.Windows.Forms.DataGridView()
        Me.Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ascissa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.binf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tcls = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hcop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.beff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fisup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbsup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.csup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fiinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cinf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dStuds = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hStuds = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nStuds = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuStripRiepDatiGeom = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiaToolStripMenuSLU = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DGVRiepilogoDatiInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripRiepDatiGeom.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVRiepilogoDatiInput
        '
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DGVRiepilogoDatiInput.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRiepilogoDatiInput.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGVRiepilogoDatiInput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRiepilogoDatiInput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nome, Me.Ascissa, Me.hs, Me.bsup, Me.tsup, Me.hw, Me.tw, Me.binf, Me.tinf, Me.tcls, Me.hcop, Me.beff, Me.Fisup, Me.pbsup, Me.csup, Me.Fiinf, Me.pbinf, Me.cinf, Me.dStuds, Me.hStuds, Me.nStuds})
        Me.DGVRiepilogoDatiInput.ContextMenuStrip = Me.CMnuStripRiepDatiGeom
        resources.ApplyResources(Me.DGVRiepilogoDatiInput, "DGVRiepilogoDatiInput")
        Me.DGVRiepilogoDatiInput.Name = "DGVRiepilogoDatiInput"
        Me.DGVRiepilogoDatiInput.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRiepilogoDatiInput.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVRiepilogoDatiInput.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        '
        'Nome
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nome.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.Name = "Nome"
        Me.Nome.ReadOnly = True
        '
        'Ascissa
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.Ascissa.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Ascissa, "Ascissa")
        Me.Ascissa.Name = "Ascissa"
        Me.Ascissa.ReadOnly = True
        '
        'hs
        '
        resources.ApplyResources(Me.hs, "hs")
        Me.hs.Name = "hs"
        Me.hs.ReadOnly = True
        '
        'bsup
        '
        resources.ApplyResources(Me.bsup, "bsup")
        Me.bsup.Name = "bsup"
        Me.bsup.ReadOnly = True
        '
        'tsup
        '
        resources.ApplyResources(Me.tsup, "tsup")
        Me.tsup.Name = "tsup"
        Me.tsup.ReadOnly = True
        '
        'hw
        '
        resources.ApplyResources(Me.hw, "hw")
        Me.hw.Name = "hw"
        Me.hw.ReadOnly = True
        '
        'tw
        '
        resources.ApplyResources(Me.tw, "tw")
        Me.tw.Name = "tw"
        Me.tw.ReadOnly = True
        '
        'binf
        '
        resources.ApplyResources(Me.binf, "binf")
        Me.binf.Name = "binf"
        Me.binf.ReadOnly = True
        '
        'tinf
        '
        resources.ApplyResources(Me.tinf, "tinf")
        Me.tinf.Name = "tinf"
        Me.tinf.ReadOnly = True
        '
        'tcls
        '
        resources.ApplyResources(Me.tcls, "tcls")
        Me.tcls.Name = "tcls"
        Me.tcls.ReadOnly = True
        '
        'hcop
        '
        resources.ApplyResources(Me.hcop, "hcop")
        Me.hcop.Name = "hcop"
        Me.hcop.ReadOnly = True
        '
        'beff
        '
        resources.ApplyResources(Me.beff, "beff")
        Me.beff.Name = "beff"
        Me.beff.ReadOnly = True
        '
        'Fisup
        '
        resources.ApplyResources(Me.Fisup, "Fisup")
        Me.Fisup.Name = "Fisup"
        Me.Fisup.ReadOnly = True
        '
        'pbsup
        '
        resources.ApplyResources(Me.pbsup, "pbsup")
        Me.pbsup.Name = "pbsup"
        Me.pbsup.ReadOnly = True
        '
        'csup
        '
        resources.ApplyResources(Me.csup, "csup")
        Me.csup.Name = "csup"
        Me.csup.ReadOnly = True
        '
        'Fiinf
        '
        resources.ApplyResources(Me.Fiinf, "Fiinf")
        Me.Fiinf.Name = "Fiinf"
        Me.Fiinf.ReadOnly = True
        '
        'pbinf
        '
        resources.ApplyResources(Me.pbinf, "pbinf")
        Me.pbinf.Name = "pbinf"
        Me.pbinf.ReadOnly = True
        '
        'cinf
        '
        resources.ApplyResources(Me.cinf, "cinf")
        Me.cinf.Name = "cinf"
        Me.cinf.ReadOnly = True
        '
        'dStuds
        '
        resources.ApplyResources(Me.dStuds, "dStuds")
        Me.dStuds.Name = "dStuds"
        Me.dStuds.ReadOnly = True
        '
        'hStuds
        '
        resources.ApplyResources(Me.hStuds, "hStuds")
        Me.hStuds.Name = "hStuds"
        Me.hStuds.ReadOnly = True
        '
        'nStuds
        '
        resources.ApplyResources(Me.nStuds, "nStuds")
        Me.nStuds.Name = "nStuds"
        Me.nStuds.ReadOnly = True
        '
        'CMnuStripRiepDatiGeom
        '
        Me.CMnuStripRiepDatiGeom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaToolStripMenuSLU})
        Me.CMnuStripRiepDatiGeom.Name = "CMnuStripSLU"
        resources.ApplyResources(Me.CMnuStripRiepDatiGeom, "CMnuStripRiepDatiGeom")
        '
        'CopiaToolStripMenuSLU
        '
        Me.CopiaToolStripMenuSLU.Name = "CopiaToolStripMenuSLU"
        resources.ApplyResources(Me.CopiaToolStripMenuSLU, "CopiaToolStripMenuSLU")
        '
        'FormOutRiepilogoDatiInput
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVRiepilogoDatiInput)
        Me.Name = "FormOutRiepilogoDatiInput"
        CType(Me.DGVRiepilogoDatiInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripRiepDatiGeom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVRiepilogoDatiInput As DataGridView
    Friend WithEvents CMnuStripRiepDatiGeom As ContextMenuStrip
    Friend WithEvents CopiaToolStripMenuSLU As ToolStripMenuItem
    Friend WithEvents Nome As DataGridViewTextBoxColumn
    Friend WithEvents Ascissa As DataGridViewTextBoxColumn
    Friend WithEvents hs As DataGridViewTextBoxColumn
    Friend WithEvents bsup As DataGridViewTextBoxColumn
    Friend WithEvents tsup As DataGridViewTextBoxColumn
    Friend WithEvents hw As DataGridViewTextBoxColumn
    Friend WithEvents tw As DataGridViewTextBoxColumn
    Friend WithEvents binf As DataGridViewTextBoxColumn
    Friend WithEvents tinf As DataGridViewTextBoxColumn
    Friend WithEvents tcls As DataGridViewTextBoxColumn
    Friend WithEvents hcop As DataGridViewTextBoxColumn
    Friend WithEvents beff As DataGridViewTextBoxColumn
    Friend WithEvents Fisup As DataGridViewTextBoxColumn
    Friend WithEvents pbsup As DataGridViewTextBoxColumn
    Friend WithEvents csup As DataGridViewTextBoxColumn
    Friend WithEvents Fiinf As DataGridViewTextBoxColumn
    Friend WithEvents pbinf As DataGridViewTextBoxColumn
    Friend WithEvents cinf As DataGridViewTextBoxColumn
    Friend WithEvents dStuds As DataGridViewTextBoxColumn
    Friend WithEvents hStuds As DataGridViewTextBoxColumn
    Friend WithEvents nStuds As DataGridViewTextBoxColumn
End Class
