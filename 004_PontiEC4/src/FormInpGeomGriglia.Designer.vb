<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInpGeomGriglia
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInpGeomGriglia))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVInputHbXNome = New System.Windows.Forms.DataGridView()
        Me.Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ascissa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Altezza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Base = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bclsSX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsConnectDefining = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CMnuStripCopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaRigheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        CType(Me.DGVInputHbXNome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripCopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVInputHbXNome
        '
        Me.DGVInputHbXNome.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVInputHbXNome.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVInputHbXNome.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVInputHbXNome.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nome, Me.Ascissa, Me.Altezza, Me.Base, Me.bclsSX, Me.IsConnectDefining})
        Me.DGVInputHbXNome.ContextMenuStrip = Me.CMnuStripCopyPaste
        resources.ApplyResources(Me.DGVInputHbXNome, "DGVInputHbXNome")
        Me.DGVInputHbXNome.Name = "DGVInputHbXNome"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVInputHbXNome.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        '
        'Nome
        '
        resources.ApplyResources(Me.Nome, "Nome")
        Me.Nome.Name = "Nome"
        Me.Nome.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Ascissa
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N3"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Ascissa.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Ascissa, "Ascissa")
        Me.Ascissa.Name = "Ascissa"
        Me.Ascissa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Altezza
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N1"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Altezza.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Altezza, "Altezza")
        Me.Altezza.Name = "Altezza"
        Me.Altezza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Base
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N1"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Base.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Base, "Base")
        Me.Base.Name = "Base"
        Me.Base.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'bclsSX
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N1"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.bclsSX.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.bclsSX, "bclsSX")
        Me.bclsSX.Name = "bclsSX"
        Me.bclsSX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'IsConnectDefining
        '
        resources.ApplyResources(Me.IsConnectDefining, "IsConnectDefining")
        Me.IsConnectDefining.Name = "IsConnectDefining"
        Me.IsConnectDefining.ReadOnly = True
        Me.IsConnectDefining.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsConnectDefining.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'CMnuStripCopyPaste
        '
        Me.CMnuStripCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.InsertToolStripMenuItem, Me.EliminaRigheToolStripMenuItem})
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
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        resources.ApplyResources(Me.DeleteToolStripMenuItem, "DeleteToolStripMenuItem")
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        resources.ApplyResources(Me.InsertToolStripMenuItem, "InsertToolStripMenuItem")
        '
        'EliminaRigheToolStripMenuItem
        '
        Me.EliminaRigheToolStripMenuItem.Name = "EliminaRigheToolStripMenuItem"
        resources.ApplyResources(Me.EliminaRigheToolStripMenuItem, "EliminaRigheToolStripMenuItem")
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
        'FormInpGeomGriglia
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVInputHbXNome)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Name = "FormInpGeomGriglia"
        CType(Me.DGVInputHbXNome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripCopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVInputHbXNome As System.Windows.Forms.DataGridView
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents CMnuStripCopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaRigheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ascissa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Altezza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Base As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bclsSX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsConnectDefining As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
