<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGrigliaInpShearLag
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGrigliaInpShearLag))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVInputBetaShLag = New System.Windows.Forms.DataGridView()
        Me.Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ascissa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetaSLEsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetaSLEdx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetaSLUsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetaSLUdx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuStripCopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        CType(Me.DGVInputBetaShLag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripCopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVInputBetaShLag
        '
        Me.DGVInputBetaShLag.AllowUserToAddRows = False
        Me.DGVInputBetaShLag.AllowUserToDeleteRows = False
        Me.DGVInputBetaShLag.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVInputBetaShLag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVInputBetaShLag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVInputBetaShLag.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nome, Me.Ascissa, Me.BetaSLEsx, Me.BetaSLEdx, Me.BetaSLUsx, Me.BetaSLUdx})
        Me.DGVInputBetaShLag.ContextMenuStrip = Me.CMnuStripCopyPaste
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVInputBetaShLag.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DGVInputBetaShLag, "DGVInputBetaShLag")
        Me.DGVInputBetaShLag.Name = "DGVInputBetaShLag"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVInputBetaShLag.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        '
        'Nome
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Nome.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.Name = "Nome"
        Me.Nome.ReadOnly = True
        Me.Nome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Ascissa
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Ascissa.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Ascissa, "Ascissa")
        Me.Ascissa.Name = "Ascissa"
        Me.Ascissa.ReadOnly = True
        Me.Ascissa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BetaSLEsx
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N1"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.BetaSLEsx.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.BetaSLEsx, "BetaSLEsx")
        Me.BetaSLEsx.Name = "BetaSLEsx"
        Me.BetaSLEsx.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BetaSLEdx
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BetaSLEdx.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.BetaSLEdx, "BetaSLEdx")
        Me.BetaSLEdx.Name = "BetaSLEdx"
        '
        'BetaSLUsx
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N1"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.BetaSLUsx.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.BetaSLUsx, "BetaSLUsx")
        Me.BetaSLUsx.Name = "BetaSLUsx"
        Me.BetaSLUsx.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BetaSLUdx
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BetaSLUdx.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.BetaSLUdx, "BetaSLUdx")
        Me.BetaSLUdx.Name = "BetaSLUdx"
        '
        'CMnuStripCopyPaste
        '
        Me.CMnuStripCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.CMnuStripCopyPaste.Name = "CMnuStripCopyPaste"
        resources.ApplyResources(Me.CMnuStripCopyPaste, "CMnuStripCopyPaste")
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
        'FormGrigliaInpShearLag
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVInputBetaShLag)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Name = "FormGrigliaInpShearLag"
        Me.ShowInTaskbar = False
        CType(Me.DGVInputBetaShLag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripCopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVInputBetaShLag As System.Windows.Forms.DataGridView
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CMnuStripCopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ascissa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BetaSLEsx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BetaSLEdx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BetaSLUsx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BetaSLUdx As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
