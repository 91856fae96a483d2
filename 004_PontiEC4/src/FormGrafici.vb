<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormGrafici
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, because
            ' managed objects may already be finalized by then.
            If disposing AndAlso components IsNot Nothing Then
                ' Both context menu strips were constructed with this container, so they are
                ' released here, while the controls in the Controls collection are disposed by the
                ' base form.
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed if releasing the components
            ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGrafici))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbListaGrafici = New System.Windows.Forms.ComboBox()
        Me.CmdUnzoom = New System.Windows.Forms.Button()
        Me.Grafico = New QuadeTro.Grafico()
        Me.CMnuGraficoImmagine = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SalvaGraficoCorrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuEsportaGraficiSoll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateDesignCombRepToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportFatigueGraphsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGVXYgrafico = New System.Windows.Forms.DataGridView()
        Me.Ascissa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Val1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Val2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Val3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Val4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeSez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuStripGrafici = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmbEnvelope = New System.Windows.Forms.ComboBox()
        Me.CmbFase = New System.Windows.Forms.ComboBox()
        Me.CmbSollPlot = New System.Windows.Forms.ComboBox()
        Me.CmbSollRif = New System.Windows.Forms.ComboBox()
        Me.LblWtot = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ExportMainGraphesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMnuGraficoImmagine.SuspendLayout()
        CType(Me.DGVXYgrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripGrafici.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbListaGrafici
        '
        Me.CmbListaGrafici.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbListaGrafici.FormattingEnabled = True
        resources.ApplyResources(Me.CmbListaGrafici, "CmbListaGrafici")
        Me.CmbListaGrafici.Name = "CmbListaGrafici"
        '
        'CmdUnzoom
        '
        resources.ApplyResources(Me.CmdUnzoom, "CmdUnzoom")
        Me.CmdUnzoom.Name = "CmdUnzoom"
        Me.CmdUnzoom.UseVisualStyleBackColor = True
        '
        'Grafico
        '
        resources.ApplyResources(Me.Grafico, "Grafico")
        Me.Grafico.BackColor = System.Drawing.Color.Transparent
        Me.Grafico.ContextMenuStrip = Me.CMnuGraficoImmagine
        Me.Grafico.Name = "Grafico"
        '
        'CMnuGraficoImmagine
        '
        Me.CMnuGraficoImmagine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalvaGraficoCorrenteToolStripMenuItem, Me.ToolStripMenuEsportaGraficiSoll, Me.CreateDesignCombRepToolStripMenuItem, Me.ExportFatigueGraphsToolStripMenuItem, Me.ExportMainGraphesToolStripMenuItem})
        Me.CMnuGraficoImmagine.Name = "CMnuStripGrafici"
        resources.ApplyResources(Me.CMnuGraficoImmagine, "CMnuGraficoImmagine")
        '
        'SalvaGraficoCorrenteToolStripMenuItem
        '
        Me.SalvaGraficoCorrenteToolStripMenuItem.Name = "SalvaGraficoCorrenteToolStripMenuItem"
        resources.ApplyResources(Me.SalvaGraficoCorrenteToolStripMenuItem, "SalvaGraficoCorrenteToolStripMenuItem")
        '
        'ToolStripMenuEsportaGraficiSoll
        '
        Me.ToolStripMenuEsportaGraficiSoll.Name = "ToolStripMenuEsportaGraficiSoll"
        resources.ApplyResources(Me.ToolStripMenuEsportaGraficiSoll, "ToolStripMenuEsportaGraficiSoll")
        '
        'CreateDesignCombRepToolStripMenuItem
        '
        Me.CreateDesignCombRepToolStripMenuItem.Name = "CreateDesignCombRepToolStripMenuItem"
        resources.ApplyResources(Me.CreateDesignCombRepToolStripMenuItem, "CreateDesignCombRepToolStripMenuItem")
        '
        'ExportFatigueGraphsToolStripMenuItem
        '
        Me.ExportFatigueGraphsToolStripMenuItem.Name = "ExportFatigueGraphsToolStripMenuItem"
        resources.ApplyResources(Me.ExportFatigueGraphsToolStripMenuItem, "ExportFatigueGraphsToolStripMenuItem")
        '
        'DGVXYgrafico
        '
        resources.ApplyResources(Me.DGVXYgrafico, "DGVXYgrafico")
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVXYgrafico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVXYgrafico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVXYgrafico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ascissa, Me.Val1, Me.Val2, Me.Val3, Me.Val4, Me.NomeSez})
        Me.DGVXYgrafico.ContextMenuStrip = Me.CMnuStripGrafici
        Me.DGVXYgrafico.Name = "DGVXYgrafico"
        Me.DGVXYgrafico.ReadOnly = True
        '
        'Ascissa
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Ascissa.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Ascissa, "Ascissa")
        Me.Ascissa.Name = "Ascissa"
        Me.Ascissa.ReadOnly = True
        '
        'Val1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Val1.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Val1, "Val1")
        Me.Val1.Name = "Val1"
        Me.Val1.ReadOnly = True
        '
        'Val2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Val2.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Val2, "Val2")
        Me.Val2.Name = "Val2"
        Me.Val2.ReadOnly = True
        '
        'Val3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Val3.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Val3, "Val3")
        Me.Val3.Name = "Val3"
        Me.Val3.ReadOnly = True
        '
        'Val4
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Val4.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Val4, "Val4")
        Me.Val4.Name = "Val4"
        Me.Val4.ReadOnly = True
        '
        'NomeSez
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NomeSez.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.NomeSez, "NomeSez")
        Me.NomeSez.Name = "NomeSez"
        Me.NomeSez.ReadOnly = True
        '
        'CMnuStripGrafici
        '
        Me.CMnuStripGrafici.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.CMnuStripGrafici.Name = "CMnuStripGrafici"
        resources.ApplyResources(Me.CMnuStripGrafici, "CMnuStripGrafici")
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        resources.ApplyResources(Me.CopiaToolStripMenuItem, "CopiaToolStripMenuItem")
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        resources.ApplyResources(Me.ExportToolStripMenuItem, "ExportToolStripMenuItem")
        '
        'CmbEnvelope
        '
        Me.CmbEnvelope.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEnvelope.FormattingEnabled = True
        resources.ApplyResources(Me.CmbEnvelope, "CmbEnvelope")
        Me.CmbEnvelope.Name = "CmbEnvelope"
        '
        'CmbFase
        '
        Me.CmbFase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFase.FormattingEnabled = True
        resources.ApplyResources(Me.CmbFase, "CmbFase")
        Me.CmbFase.Name = "CmbFase"
        '
        'CmbSollPlot
        '
        Me.CmbSollPlot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSollPlot.FormattingEnabled = True
        resources.ApplyResources(Me.CmbSollPlot, "CmbSollPlot")
        Me.CmbSollPlot.Name = "CmbSollPlot"
        '
        'CmbSollRif
        '
        Me.CmbSollRif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSollRif.FormattingEnabled = True
        resources.ApplyResources(Me.CmbSollRif, "CmbSollRif")
        Me.CmbSollRif.Name = "CmbSollRif"
        '
        'LblWtot
        '
        resources.ApplyResources(Me.LblWtot, "LblWtot")
        Me.LblWtot.Name = "LblWtot"
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblWtot)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmbListaGrafici)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmbSollPlot)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmdUnzoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmbEnvelope)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grafico)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmbSollRif)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CmbFase)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGVXYgrafico)
        '
        'ExportMainGraphesToolStripMenuItem
        '
        Me.ExportMainGraphesToolStripMenuItem.Name = "ExportMainGraphesToolStripMenuItem"
        resources.ApplyResources(Me.ExportMainGraphesToolStripMenuItem, "ExportMainGraphesToolStripMenuItem")
        '
        'FormGrafici
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "FormGrafici"
        Me.CMnuGraficoImmagine.ResumeLayout(False)
        CType(Me.DGVXYgrafico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripGrafici.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this class bind to these members; removing it
    ''' breaks those handlers.
    ''' </summary>
    Friend WithEvents Grafico As QuadeTro.Grafico
    ''' <summary>
    ''' Like CmbEnvelope, CmbFase, CmbSollPlot and CmbSollRif, this combo is a DropDownList, so a
    ''' selection can only be one of its Items and the user cannot type free text.
    ''' </summary>
    Friend WithEvents CmbListaGrafici As ComboBox
    Friend WithEvents CmdUnzoom As Button
    ''' <summary>
    ''' The grid and each of its columns are ReadOnly, and the grid is the only control in the lower
    ''' split panel.
    ''' </summary>
    Friend WithEvents DGVXYgrafico As DataGridView
    Friend WithEvents CMnuStripGrafici As ContextMenuStrip
    Friend WithEvents CopiaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CmbEnvelope As ComboBox
    Friend WithEvents CmbFase As ComboBox
    Friend WithEvents CmbSollPlot As ComboBox
    Friend WithEvents CmbSollRif As ComboBox
    ''' <summary>
    ''' This is the context menu of Grafico, while CMnuStripGrafici belongs to the value grid.
    ''' </summary>
    Friend WithEvents CMnuGraficoImmagine As ContextMenuStrip
    Friend WithEvents ToolStripMenuEsportaGraficiSoll As ToolStripMenuItem
    Friend WithEvents SalvaGraficoCorrenteToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The grid shows these columns in AddRange order, so any code reading cells by index depends
    ''' on it.
    ''' </summary>
    Friend WithEvents Ascissa As DataGridViewTextBoxColumn
    ''' <summary>
    ''' N3 formatting shows three decimals with group separators, so 1234.5678 appears as 1,234.568
    ''' under an English culture; NullValue Nothing leaves null cells blank.
    ''' </summary>
    Friend WithEvents Val1 As DataGridViewTextBoxColumn
    Friend WithEvents Val2 As DataGridViewTextBoxColumn
    Friend WithEvents Val3 As DataGridViewTextBoxColumn
    Friend WithEvents Val4 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' With no Format set, the section name is shown as given, centred like Ascissa, while the Val
    ''' columns are right-aligned.
    ''' </summary>
    Friend WithEvents NomeSez As DataGridViewTextBoxColumn
    Friend WithEvents CreateDesignCombRepToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The label's text, position and size all come from the form's resources, as do those of every
    ''' other control here.
    ''' </summary>
    Friend WithEvents LblWtot As Label
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' This is the only control added straight to the form; everything else is nested in its two
    ''' panels.
    ''' </summary>
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents ExportFatigueGraphsToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Although created last, this item is placed fifth in CMnuGraficoImmagine, after
    ''' ExportFatigueGraphsToolStripMenuItem.
    ''' </summary>
    Friend WithEvents ExportMainGraphesToolStripMenuItem As ToolStripMenuItem

    'numero sessioni di accesso a form
    '--------------------------------------
    '--------------------------------------

    'aggiunta x utilizzo col nuovo grafico
End Class
