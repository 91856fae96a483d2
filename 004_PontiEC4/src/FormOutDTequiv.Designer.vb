<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOutDTequiv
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOutDTequiv))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVDTequivalenti = New System.Windows.Forms.DataGridView()
        Me.CMnuStripCopyAgg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomeSez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ecc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SforzoNorm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Area = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Inerzia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eps = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVDTequivalenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripCopyAgg.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVDTequivalenti
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVDTequivalenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGVDTequivalenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDTequivalenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NomeSez, Me.Ecc, Me.SforzoNorm, Me.Area, Me.Inerzia, Me.Eps, Me.Mi, Me.DT, Me.Grad})
        Me.DGVDTequivalenti.ContextMenuStrip = Me.CMnuStripCopyAgg
        resources.ApplyResources(Me.DGVDTequivalenti, "DGVDTequivalenti")
        Me.DGVDTequivalenti.Name = "DGVDTequivalenti"
        Me.DGVDTequivalenti.ReadOnly = True
        '
        'CMnuStripCopyAgg
        '
        Me.CMnuStripCopyAgg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaToolStripMenuItem})
        Me.CMnuStripCopyAgg.Name = "CMnuStripCopyAgg"
        resources.ApplyResources(Me.CMnuStripCopyAgg, "CMnuStripCopyAgg")
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        resources.ApplyResources(Me.CopiaToolStripMenuItem, "CopiaToolStripMenuItem")
        '
        'NomeSez
        '
        resources.ApplyResources(Me.NomeSez, "NomeSez")
        Me.NomeSez.Name = "NomeSez"
        Me.NomeSez.ReadOnly = True
        '
        'Ecc
        '
        DataGridViewCellStyle19.Format = "N1"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.Ecc.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.Ecc, "Ecc")
        Me.Ecc.Name = "Ecc"
        Me.Ecc.ReadOnly = True
        '
        'SforzoNorm
        '
        DataGridViewCellStyle20.Format = "E3"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.SforzoNorm.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.SforzoNorm, "SforzoNorm")
        Me.SforzoNorm.Name = "SforzoNorm"
        Me.SforzoNorm.ReadOnly = True
        '
        'Area
        '
        DataGridViewCellStyle21.Format = "E3"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.Area.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.Area, "Area")
        Me.Area.Name = "Area"
        Me.Area.ReadOnly = True
        '
        'Inerzia
        '
        DataGridViewCellStyle22.Format = "E3"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.Inerzia.DefaultCellStyle = DataGridViewCellStyle22
        resources.ApplyResources(Me.Inerzia, "Inerzia")
        Me.Inerzia.Name = "Inerzia"
        Me.Inerzia.ReadOnly = True
        '
        'Eps
        '
        DataGridViewCellStyle16.Format = "E3"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.Eps.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Eps, "Eps")
        Me.Eps.Name = "Eps"
        Me.Eps.ReadOnly = True
        '
        'Mi
        '
        DataGridViewCellStyle17.Format = "E3"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Mi.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Mi, "Mi")
        Me.Mi.Name = "Mi"
        Me.Mi.ReadOnly = True
        '
        'DT
        '
        DataGridViewCellStyle13.Format = "N3"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DT.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DT, "DT")
        Me.DT.Name = "DT"
        Me.DT.ReadOnly = True
        '
        'Grad
        '
        DataGridViewCellStyle14.Format = "N3"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Grad.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Grad, "Grad")
        Me.Grad.Name = "Grad"
        Me.Grad.ReadOnly = True
        '
        'FormOutDTequiv
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVDTequivalenti)
        Me.Name = "FormOutDTequiv"
        CType(Me.DGVDTequivalenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripCopyAgg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGVDTequivalenti As System.Windows.Forms.DataGridView
    Friend WithEvents CMnuStripCopyAgg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeSez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ecc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SforzoNorm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Area As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Inerzia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eps As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grad As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
