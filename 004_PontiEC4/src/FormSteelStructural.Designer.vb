<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSteelStructural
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSteelStructural))
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSteelGrade = New System.Windows.Forms.TextBox()
        Me.DGVTableFy = New System.Windows.Forms.DataGridView()
        Me.tminfy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tmaxfy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVTableFu = New System.Windows.Forms.DataGridView()
        Me.tminfu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tmaxfu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TminfyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CSteelTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DGVTableFy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVTableFu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TminfyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSteelTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdCancel
        '
        resources.ApplyResources(Me.CmdCancel, "CmdCancel")
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'CmdOK
        '
        resources.ApplyResources(Me.CmdOK, "CmdOK")
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TxtSteelGrade
        '
        resources.ApplyResources(Me.TxtSteelGrade, "TxtSteelGrade")
        Me.TxtSteelGrade.Name = "TxtSteelGrade"
        '
        'DGVTableFy
        '
        Me.DGVTableFy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTableFy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tminfy, Me.tmaxfy, Me.fy})
        resources.ApplyResources(Me.DGVTableFy, "DGVTableFy")
        Me.DGVTableFy.Name = "DGVTableFy"
        '
        'tminfy
        '
        resources.ApplyResources(Me.tminfy, "tminfy")
        Me.tminfy.Name = "tminfy"
        '
        'tmaxfy
        '
        resources.ApplyResources(Me.tmaxfy, "tmaxfy")
        Me.tmaxfy.Name = "tmaxfy"
        '
        'fy
        '
        resources.ApplyResources(Me.fy, "fy")
        Me.fy.Name = "fy"
        '
        'DGVTableFu
        '
        Me.DGVTableFu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTableFu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tminfu, Me.tmaxfu, Me.fu})
        resources.ApplyResources(Me.DGVTableFu, "DGVTableFu")
        Me.DGVTableFu.Name = "DGVTableFu"
        '
        'tminfu
        '
        resources.ApplyResources(Me.tminfu, "tminfu")
        Me.tminfu.Name = "tminfu"
        '
        'tmaxfu
        '
        resources.ApplyResources(Me.tmaxfu, "tmaxfu")
        Me.tmaxfu.Name = "tmaxfu"
        '
        'fu
        '
        resources.ApplyResources(Me.fu, "fu")
        Me.fu.Name = "fu"
        '
        'TminfyBindingSource
        '
        Me.TminfyBindingSource.DataMember = "tmin_fy"
        Me.TminfyBindingSource.DataSource = Me.CSteelTableBindingSource
        '
        'CSteelTableBindingSource
        '
        Me.CSteelTableBindingSource.DataSource = GetType(CSteelTable)
        '
        'FormSteelStructural
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVTableFu)
        Me.Controls.Add(Me.DGVTableFy)
        Me.Controls.Add(Me.TxtSteelGrade)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdOK)
        Me.Name = "FormSteelStructural"
        CType(Me.DGVTableFy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVTableFu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TminfyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSteelTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSteelGrade As System.Windows.Forms.TextBox
    Friend WithEvents DGVTableFy As System.Windows.Forms.DataGridView
    Friend WithEvents DGVTableFu As System.Windows.Forms.DataGridView
    Friend WithEvents CSteelTableBindingSource As BindingSource
    Friend WithEvents TminfyBindingSource As BindingSource
    Friend WithEvents tminfy As DataGridViewTextBoxColumn
    Friend WithEvents tmaxfy As DataGridViewTextBoxColumn
    Friend WithEvents fy As DataGridViewTextBoxColumn
    Friend WithEvents tminfu As DataGridViewTextBoxColumn
    Friend WithEvents tmaxfu As DataGridViewTextBoxColumn
    Friend WithEvents fu As DataGridViewTextBoxColumn
End Class
