<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormDBSteel
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    ''NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    ''Può essere modificata in Progettazione Windows Form.  
    ''Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDBSteel))
        Me.FKDataTableGradeDataTablefyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataTableGradeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetSteel = New PontiEC4.DataSetSteel()
        Me.FKDataTableGradeDataTablefuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DGVSteelfu = New System.Windows.Forms.DataGridView()
        Me.TminfuColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TmaxfuColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FuColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGVSteelfy = New System.Windows.Forms.DataGridView()
        Me.TminfyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TmaxfyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVSteelGrade = New System.Windows.Forms.DataGridView()
        Me.SteelGradeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrbSteelTables = New System.Windows.Forms.GroupBox()
        Me.LblStandard = New System.Windows.Forms.Label()
        Me.ChkIsEditable = New System.Windows.Forms.CheckBox()
        Me.CmdAdd = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.ChkIsTF = New System.Windows.Forms.CheckBox()
        Me.ChkIsWeb = New System.Windows.Forms.CheckBox()
        Me.ChkIsBF = New System.Windows.Forms.CheckBox()
        Me.GrbSectComp = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrariesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EN199311ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EN100252ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EN100253ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EN100254ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EN100255ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EN100256ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.FKDataTableGradeDataTablefyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTableGradeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetSteel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FKDataTableGradeDataTablefuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVSteelfu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip.SuspendLayout()
        CType(Me.DGVSteelfy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVSteelGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbSteelTables.SuspendLayout()
        Me.GrbSectComp.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FKDataTableGradeDataTablefyBindingSource
        '
        Me.FKDataTableGradeDataTablefyBindingSource.DataMember = "FK_DataTableGrade_DataTablefy"
        Me.FKDataTableGradeDataTablefyBindingSource.DataSource = Me.DataTableGradeBindingSource
        '
        'DataTableGradeBindingSource
        '
        Me.DataTableGradeBindingSource.DataMember = "DataTableGrade"
        Me.DataTableGradeBindingSource.DataSource = Me.DataSetSteel
        '
        'DataSetSteel
        '
        Me.DataSetSteel.DataSetName = "DataSetSteel"
        Me.DataSetSteel.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FKDataTableGradeDataTablefuBindingSource
        '
        Me.FKDataTableGradeDataTablefuBindingSource.DataMember = "FK_DataTableGrade_DataTablefu"
        Me.FKDataTableGradeDataTablefuBindingSource.DataSource = Me.DataTableGradeBindingSource
        '
        'DGVSteelfu
        '
        Me.DGVSteelfu.AllowUserToAddRows = False
        Me.DGVSteelfu.AutoGenerateColumns = False
        Me.DGVSteelfu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSteelfu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TminfuColumn, Me.TmaxfuColumn, Me.FuColumn})
        Me.DGVSteelfu.ContextMenuStrip = Me.ContextMenuStrip
        Me.DGVSteelfu.DataSource = Me.FKDataTableGradeDataTablefuBindingSource
        resources.ApplyResources(Me.DGVSteelfu, "DGVSteelfu")
        Me.DGVSteelfu.Name = "DGVSteelfu"
        '
        'TminfuColumn
        '
        Me.TminfuColumn.DataPropertyName = "tmin_fu"
        resources.ApplyResources(Me.TminfuColumn, "TminfuColumn")
        Me.TminfuColumn.Name = "TminfuColumn"
        '
        'TmaxfuColumn
        '
        Me.TmaxfuColumn.DataPropertyName = "tmax_fu"
        resources.ApplyResources(Me.TmaxfuColumn, "TmaxfuColumn")
        Me.TmaxfuColumn.Name = "TmaxfuColumn"
        '
        'FuColumn
        '
        Me.FuColumn.DataPropertyName = "fu"
        resources.ApplyResources(Me.FuColumn, "FuColumn")
        Me.FuColumn.Name = "FuColumn"
        '
        'ContextMenuStrip
        '
        Me.ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.ContextMenuStrip.Name = "ContextMenuStrip"
        resources.ApplyResources(Me.ContextMenuStrip, "ContextMenuStrip")
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        '
        'DGVSteelfy
        '
        Me.DGVSteelfy.AllowUserToAddRows = False
        Me.DGVSteelfy.AutoGenerateColumns = False
        Me.DGVSteelfy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSteelfy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TminfyColumn, Me.TmaxfyColumn, Me.FyColumn})
        Me.DGVSteelfy.ContextMenuStrip = Me.ContextMenuStrip
        Me.DGVSteelfy.DataSource = Me.FKDataTableGradeDataTablefyBindingSource
        resources.ApplyResources(Me.DGVSteelfy, "DGVSteelfy")
        Me.DGVSteelfy.Name = "DGVSteelfy"
        '
        'TminfyColumn
        '
        Me.TminfyColumn.DataPropertyName = "tmin_fy"
        resources.ApplyResources(Me.TminfyColumn, "TminfyColumn")
        Me.TminfyColumn.Name = "TminfyColumn"
        '
        'TmaxfyColumn
        '
        Me.TmaxfyColumn.DataPropertyName = "tmax_fy"
        resources.ApplyResources(Me.TmaxfyColumn, "TmaxfyColumn")
        Me.TmaxfyColumn.Name = "TmaxfyColumn"
        '
        'FyColumn
        '
        Me.FyColumn.DataPropertyName = "fy"
        resources.ApplyResources(Me.FyColumn, "FyColumn")
        Me.FyColumn.Name = "FyColumn"
        '
        'DGVSteelGrade
        '
        Me.DGVSteelGrade.AllowUserToAddRows = False
        Me.DGVSteelGrade.AutoGenerateColumns = False
        Me.DGVSteelGrade.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSteelGrade.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SteelGradeColumn})
        Me.DGVSteelGrade.ContextMenuStrip = Me.ContextMenuStrip
        Me.DGVSteelGrade.DataSource = Me.DataTableGradeBindingSource
        resources.ApplyResources(Me.DGVSteelGrade, "DGVSteelGrade")
        Me.DGVSteelGrade.MultiSelect = False
        Me.DGVSteelGrade.Name = "DGVSteelGrade"
        Me.DGVSteelGrade.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SteelGradeColumn
        '
        Me.SteelGradeColumn.DataPropertyName = "SteelGrade"
        resources.ApplyResources(Me.SteelGradeColumn, "SteelGradeColumn")
        Me.SteelGradeColumn.Name = "SteelGradeColumn"
        '
        'GrbSteelTables
        '
        Me.GrbSteelTables.Controls.Add(Me.LblStandard)
        Me.GrbSteelTables.Controls.Add(Me.ChkIsEditable)
        Me.GrbSteelTables.Controls.Add(Me.DGVSteelGrade)
        Me.GrbSteelTables.Controls.Add(Me.DGVSteelfu)
        Me.GrbSteelTables.Controls.Add(Me.DGVSteelfy)
        resources.ApplyResources(Me.GrbSteelTables, "GrbSteelTables")
        Me.GrbSteelTables.Name = "GrbSteelTables"
        Me.GrbSteelTables.TabStop = False
        '
        'LblStandard
        '
        resources.ApplyResources(Me.LblStandard, "LblStandard")
        Me.LblStandard.Name = "LblStandard"
        '
        'ChkIsEditable
        '
        resources.ApplyResources(Me.ChkIsEditable, "ChkIsEditable")
        Me.ChkIsEditable.Name = "ChkIsEditable"
        Me.ChkIsEditable.UseVisualStyleBackColor = True
        '
        'CmdAdd
        '
        resources.ApplyResources(Me.CmdAdd, "CmdAdd")
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.UseVisualStyleBackColor = True
        '
        'CmdCancel
        '
        resources.ApplyResources(Me.CmdCancel, "CmdCancel")
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'ChkIsTF
        '
        resources.ApplyResources(Me.ChkIsTF, "ChkIsTF")
        Me.ChkIsTF.Name = "ChkIsTF"
        Me.ChkIsTF.UseVisualStyleBackColor = True
        '
        'ChkIsWeb
        '
        resources.ApplyResources(Me.ChkIsWeb, "ChkIsWeb")
        Me.ChkIsWeb.Name = "ChkIsWeb"
        Me.ChkIsWeb.UseVisualStyleBackColor = True
        '
        'ChkIsBF
        '
        resources.ApplyResources(Me.ChkIsBF, "ChkIsBF")
        Me.ChkIsBF.Name = "ChkIsBF"
        Me.ChkIsBF.UseVisualStyleBackColor = True
        '
        'GrbSectComp
        '
        Me.GrbSectComp.Controls.Add(Me.ChkIsBF)
        Me.GrbSectComp.Controls.Add(Me.ChkIsWeb)
        Me.GrbSectComp.Controls.Add(Me.ChkIsTF)
        resources.ApplyResources(Me.GrbSectComp, "GrbSectComp")
        Me.GrbSectComp.Name = "GrbSectComp"
        Me.GrbSectComp.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem, Me.LibrariesToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.CloseToolStripMenuItem, Me.ToolStripSeparator1, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator2, Me.ImportToolStripMenuItem1, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        resources.ApplyResources(Me.ImportToolStripMenuItem, "ImportToolStripMenuItem")
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        resources.ApplyResources(Me.NewToolStripMenuItem, "NewToolStripMenuItem")
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        resources.ApplyResources(Me.CloseToolStripMenuItem, "CloseToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        resources.ApplyResources(Me.SaveAsToolStripMenuItem, "SaveAsToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        resources.ApplyResources(Me.ImportToolStripMenuItem1, "ImportToolStripMenuItem1")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'LibrariesToolStripMenuItem
        '
        Me.LibrariesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EN199311ToolStripMenuItem, Me.EN100252ToolStripMenuItem, Me.EN100253ToolStripMenuItem, Me.EN100254ToolStripMenuItem1, Me.EN100255ToolStripMenuItem2, Me.EN100256ToolStripMenuItem3})
        Me.LibrariesToolStripMenuItem.Name = "LibrariesToolStripMenuItem"
        resources.ApplyResources(Me.LibrariesToolStripMenuItem, "LibrariesToolStripMenuItem")
        '
        'EN199311ToolStripMenuItem
        '
        Me.EN199311ToolStripMenuItem.Name = "EN199311ToolStripMenuItem"
        resources.ApplyResources(Me.EN199311ToolStripMenuItem, "EN199311ToolStripMenuItem")
        '
        'EN100252ToolStripMenuItem
        '
        Me.EN100252ToolStripMenuItem.Name = "EN100252ToolStripMenuItem"
        resources.ApplyResources(Me.EN100252ToolStripMenuItem, "EN100252ToolStripMenuItem")
        '
        'EN100253ToolStripMenuItem
        '
        Me.EN100253ToolStripMenuItem.Name = "EN100253ToolStripMenuItem"
        resources.ApplyResources(Me.EN100253ToolStripMenuItem, "EN100253ToolStripMenuItem")
        '
        'EN100254ToolStripMenuItem1
        '
        Me.EN100254ToolStripMenuItem1.Name = "EN100254ToolStripMenuItem1"
        resources.ApplyResources(Me.EN100254ToolStripMenuItem1, "EN100254ToolStripMenuItem1")
        '
        'EN100255ToolStripMenuItem2
        '
        Me.EN100255ToolStripMenuItem2.Name = "EN100255ToolStripMenuItem2"
        resources.ApplyResources(Me.EN100255ToolStripMenuItem2, "EN100255ToolStripMenuItem2")
        '
        'EN100256ToolStripMenuItem3
        '
        Me.EN100256ToolStripMenuItem3.Name = "EN100256ToolStripMenuItem3"
        resources.ApplyResources(Me.EN100256ToolStripMenuItem3, "EN100256ToolStripMenuItem3")
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'FormDBSteel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrbSectComp)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdAdd)
        Me.Controls.Add(Me.GrbSteelTables)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormDBSteel"
        CType(Me.FKDataTableGradeDataTablefyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTableGradeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetSteel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FKDataTableGradeDataTablefuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVSteelfu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip.ResumeLayout(False)
        CType(Me.DGVSteelfy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVSteelGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbSteelTables.ResumeLayout(False)
        Me.GrbSteelTables.PerformLayout()
        Me.GrbSectComp.ResumeLayout(False)
        Me.GrbSectComp.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataSetSteel As DataSetSteel
    Friend WithEvents DataTableGradeBindingSource As BindingSource
    Friend WithEvents FKDataTableGradeDataTablefyBindingSource As BindingSource
    Friend WithEvents FKDataTableGradeDataTablefuBindingSource As BindingSource
    Friend WithEvents DGVSteelfu As DataGridView
    Friend WithEvents DGVSteelfy As DataGridView
    Friend WithEvents DGVSteelGrade As DataGridView
    Friend WithEvents GrbSteelTables As GroupBox
    Friend WithEvents CmdAdd As Button
    Friend WithEvents CmdCancel As Button
    Friend WithEvents ChkIsEditable As CheckBox
    Friend WithEvents TminfuColumn As DataGridViewTextBoxColumn
    Friend WithEvents TmaxfuColumn As DataGridViewTextBoxColumn
    Friend WithEvents FuColumn As DataGridViewTextBoxColumn
    Friend WithEvents SteelGradeColumn As DataGridViewTextBoxColumn
    Friend WithEvents TminfyColumn As DataGridViewTextBoxColumn
    Friend WithEvents TmaxfyColumn As DataGridViewTextBoxColumn
    Friend WithEvents FyColumn As DataGridViewTextBoxColumn
    Friend WithEvents ChkIsTF As CheckBox
    Friend WithEvents ChkIsWeb As CheckBox
    Friend WithEvents ChkIsBF As CheckBox
    Friend WithEvents GrbSectComp As GroupBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents NewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog As SaveFileDialog
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents LblStandard As Label
    Friend WithEvents LibrariesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EN199311ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EN100252ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EN100253ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EN100254ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EN100255ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents EN100256ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip As ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
End Class
