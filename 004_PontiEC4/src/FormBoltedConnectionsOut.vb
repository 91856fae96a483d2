Imports System
Imports Microsoft.VisualBasic.ApplicationServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBoltedConnectionsOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These public fields have no initializer, so they stay Nothing until the code that opens the
    ''' form assigns them. Nothing in this class creates them.
    ''' </summary>
    Public Sections As List(Of CSezioneFase)
    Public ConnectTopFl As List(Of CConnection)
    Public ConnectBotFl As List(Of CConnection)
    Public ConnectWeb As List(Of CConnection)
    Public Materials As CConnectMaterials
    ''' <summary>
    ''' These Private fields can be set only by this class's own members. As Integers they start at
    ''' 0, which is also a valid first row or column index, so 0 does not by itself mean nothing has
    ''' been selected yet.
    ''' </summary>
    Private LastIdConnections As Integer
    Private LastForceMomentsRef As ForceMomentsRefType
    Private LastIdRowSelectDGVsummury As Integer
    Private LastIdColSelectDGVsummury As Integer
    Public NomeApp As String

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is always disposed, even if releasing the
        ' components throws.
        Try
            ' When disposing is False, the call comes from the finalizer, so managed components
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                ' The container holds only the components built with Me.components, which here is
                ' just the shared context menu. The two grids and the menu strip are released
                ' instead through the form's Controls collection when the base Form is disposed.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBoltedConnectionsOut))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVSummary = New System.Windows.Forms.DataGridView()
        Me.ConnectName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DimCheck = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Component = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuFv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuFb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuFsSLU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuVmax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuNnet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuVpl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuNMpl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CombSLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComponentSLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuFsSLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CombFLS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompFLS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuDSigFat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuDSigFatPlates = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuDTauFatBolts = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuStripCopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGVDetail = New System.Windows.Forms.DataGridView()
        Me.PropTopFl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValTopFlL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValTopFlR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PropWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValWebL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValWebR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PropBotFl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValBotFlL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValBotFlR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.MnuStripReport = New System.Windows.Forms.MenuStrip()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DGVSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMnuStripCopyPaste.SuspendLayout()
        CType(Me.DGVDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVSummary
        '
        Me.DGVSummary.AllowUserToAddRows = False
        Me.DGVSummary.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.DGVSummary, "DGVSummary")
        Me.DGVSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSummary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ConnectName, Me.DimCheck, Me.Comb, Me.Component, Me.cuFv, Me.cuFb, Me.cuFsSLU, Me.cuVmax, Me.cuNnet, Me.cuVpl, Me.cuNMpl, Me.CombSLE, Me.ComponentSLE, Me.cuFsSLE, Me.CombFLS, Me.CompFLS, Me.cuDSigFat, Me.cuDSigFatPlates, Me.cuDTauFatBolts})
        Me.DGVSummary.ContextMenuStrip = Me.CMnuStripCopyPaste
        Me.DGVSummary.Name = "DGVSummary"
        '
        'ConnectName
        '
        resources.ApplyResources(Me.ConnectName, "ConnectName")
        Me.ConnectName.Name = "ConnectName"
        Me.ConnectName.ReadOnly = True
        Me.ConnectName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DimCheck
        '
        resources.ApplyResources(Me.DimCheck, "DimCheck")
        Me.DimCheck.Name = "DimCheck"
        Me.DimCheck.ReadOnly = True
        Me.DimCheck.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Comb
        '
        resources.ApplyResources(Me.Comb, "Comb")
        Me.Comb.Name = "Comb"
        Me.Comb.ReadOnly = True
        Me.Comb.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Component
        '
        resources.ApplyResources(Me.Component, "Component")
        Me.Component.Name = "Component"
        Me.Component.ReadOnly = True
        Me.Component.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuFv
        '
        resources.ApplyResources(Me.cuFv, "cuFv")
        Me.cuFv.Name = "cuFv"
        Me.cuFv.ReadOnly = True
        Me.cuFv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuFb
        '
        resources.ApplyResources(Me.cuFb, "cuFb")
        Me.cuFb.Name = "cuFb"
        Me.cuFb.ReadOnly = True
        Me.cuFb.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuFsSLU
        '
        resources.ApplyResources(Me.cuFsSLU, "cuFsSLU")
        Me.cuFsSLU.Name = "cuFsSLU"
        Me.cuFsSLU.ReadOnly = True
        Me.cuFsSLU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuVmax
        '
        resources.ApplyResources(Me.cuVmax, "cuVmax")
        Me.cuVmax.Name = "cuVmax"
        '
        'cuNnet
        '
        resources.ApplyResources(Me.cuNnet, "cuNnet")
        Me.cuNnet.Name = "cuNnet"
        Me.cuNnet.ReadOnly = True
        Me.cuNnet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuVpl
        '
        resources.ApplyResources(Me.cuVpl, "cuVpl")
        Me.cuVpl.Name = "cuVpl"
        Me.cuVpl.ReadOnly = True
        Me.cuVpl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuNMpl
        '
        resources.ApplyResources(Me.cuNMpl, "cuNMpl")
        Me.cuNMpl.Name = "cuNMpl"
        Me.cuNMpl.ReadOnly = True
        Me.cuNMpl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CombSLE
        '
        resources.ApplyResources(Me.CombSLE, "CombSLE")
        Me.CombSLE.Name = "CombSLE"
        Me.CombSLE.ReadOnly = True
        Me.CombSLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ComponentSLE
        '
        resources.ApplyResources(Me.ComponentSLE, "ComponentSLE")
        Me.ComponentSLE.Name = "ComponentSLE"
        Me.ComponentSLE.ReadOnly = True
        Me.ComponentSLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cuFsSLE
        '
        resources.ApplyResources(Me.cuFsSLE, "cuFsSLE")
        Me.cuFsSLE.Name = "cuFsSLE"
        Me.cuFsSLE.ReadOnly = True
        Me.cuFsSLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CombFLS
        '
        resources.ApplyResources(Me.CombFLS, "CombFLS")
        Me.CombFLS.Name = "CombFLS"
        '
        'CompFLS
        '
        resources.ApplyResources(Me.CompFLS, "CompFLS")
        Me.CompFLS.Name = "CompFLS"
        '
        'cuDSigFat
        '
        resources.ApplyResources(Me.cuDSigFat, "cuDSigFat")
        Me.cuDSigFat.Name = "cuDSigFat"
        '
        'cuDSigFatPlates
        '
        resources.ApplyResources(Me.cuDSigFatPlates, "cuDSigFatPlates")
        Me.cuDSigFatPlates.Name = "cuDSigFatPlates"
        '
        'cuDTauFatBolts
        '
        resources.ApplyResources(Me.cuDTauFatBolts, "cuDTauFatBolts")
        Me.cuDTauFatBolts.Name = "cuDTauFatBolts"
        '
        'CMnuStripCopyPaste
        '
        Me.CMnuStripCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.CMnuStripCopyPaste.Name = "CMnuStripCopyPaste"
        resources.ApplyResources(Me.CMnuStripCopyPaste, "CMnuStripCopyPaste")
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        '
        'DGVDetail
        '
        Me.DGVDetail.AllowUserToAddRows = False
        Me.DGVDetail.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.DGVDetail, "DGVDetail")
        Me.DGVDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PropTopFl, Me.ValTopFlL, Me.ValTopFlR, Me.PropWeb, Me.ValWebL, Me.ValWebR, Me.PropBotFl, Me.ValBotFlL, Me.ValBotFlR})
        Me.DGVDetail.ContextMenuStrip = Me.CMnuStripCopyPaste
        Me.DGVDetail.Name = "DGVDetail"
        '
        'PropTopFl
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.PropTopFl.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.PropTopFl, "PropTopFl")
        Me.PropTopFl.Name = "PropTopFl"
        Me.PropTopFl.ReadOnly = True
        Me.PropTopFl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValTopFlL
        '
        resources.ApplyResources(Me.ValTopFlL, "ValTopFlL")
        Me.ValTopFlL.Name = "ValTopFlL"
        Me.ValTopFlL.ReadOnly = True
        Me.ValTopFlL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValTopFlR
        '
        resources.ApplyResources(Me.ValTopFlR, "ValTopFlR")
        Me.ValTopFlR.Name = "ValTopFlR"
        Me.ValTopFlR.ReadOnly = True
        Me.ValTopFlR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PropWeb
        '
        resources.ApplyResources(Me.PropWeb, "PropWeb")
        Me.PropWeb.Name = "PropWeb"
        Me.PropWeb.ReadOnly = True
        Me.PropWeb.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValWebL
        '
        resources.ApplyResources(Me.ValWebL, "ValWebL")
        Me.ValWebL.Name = "ValWebL"
        Me.ValWebL.ReadOnly = True
        Me.ValWebL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValWebR
        '
        resources.ApplyResources(Me.ValWebR, "ValWebR")
        Me.ValWebR.Name = "ValWebR"
        Me.ValWebR.ReadOnly = True
        Me.ValWebR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PropBotFl
        '
        resources.ApplyResources(Me.PropBotFl, "PropBotFl")
        Me.PropBotFl.Name = "PropBotFl"
        Me.PropBotFl.ReadOnly = True
        Me.PropBotFl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValBotFlL
        '
        resources.ApplyResources(Me.ValBotFlL, "ValBotFlL")
        Me.ValBotFlL.Name = "ValBotFlL"
        Me.ValBotFlL.ReadOnly = True
        Me.ValBotFlL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ValBotFlR
        '
        resources.ApplyResources(Me.ValBotFlR, "ValBotFlR")
        Me.ValBotFlR.Name = "ValBotFlR"
        Me.ValBotFlR.ReadOnly = True
        Me.ValBotFlR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MnuStripReport
        '
        resources.ApplyResources(Me.MnuStripReport, "MnuStripReport")
        Me.MnuStripReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportToolStripMenuItem})
        Me.MnuStripReport.Name = "MnuStripReport"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        resources.ApplyResources(Me.ReportToolStripMenuItem, "ReportToolStripMenuItem")
        '
        'FormBoltedConnectionsOut
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVDetail)
        Me.Controls.Add(Me.DGVSummary)
        Me.Controls.Add(Me.MnuStripReport)
        Me.MainMenuStrip = Me.MnuStripReport
        Me.Name = "FormBoltedConnectionsOut"
        Me.ShowInTaskbar = False
        CType(Me.DGVSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuStripCopyPaste.ResumeLayout(False)
        CType(Me.DGVDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses. Because the
    ''' variables are Friend, other code in the same assembly can also reach and change the grids
    ''' directly.
    ''' </summary>
    Friend WithEvents DGVSummary As DataGridView
    Friend WithEvents DGVDetail As DataGridView
    Friend WithEvents SaveFileDialog As SaveFileDialog
    ''' <summary>
    ''' This strip is added to Controls and is also set as the form's MainMenuStrip. Its only entry
    ''' is ReportToolStripMenuItem.
    ''' </summary>
    Friend WithEvents MnuStripReport As MenuStrip
    Friend WithEvents ReportToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Both grids share this context menu, so the Copy handler has to work out which grid opened
    ''' it.
    ''' </summary>
    Friend WithEvents CMnuStripCopyPaste As ContextMenuStrip
    ''' <summary>
    ''' This is the only item in the context menu shared by both grids, so one Copy action has to
    ''' serve DGVSummary and DGVDetail alike.
    ''' </summary>
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The detail grid has three groups of property, left value and right value columns: top
    ''' flange, web, then bottom flange.
    ''' </summary>
    Friend WithEvents PropTopFl As DataGridViewTextBoxColumn
    Friend WithEvents ValTopFlL As DataGridViewTextBoxColumn
    Friend WithEvents ValTopFlR As DataGridViewTextBoxColumn
    Friend WithEvents PropWeb As DataGridViewTextBoxColumn
    Friend WithEvents ValWebL As DataGridViewTextBoxColumn
    Friend WithEvents ValWebR As DataGridViewTextBoxColumn
    Friend WithEvents PropBotFl As DataGridViewTextBoxColumn
    Friend WithEvents ValBotFlL As DataGridViewTextBoxColumn
    Friend WithEvents ValBotFlR As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cell indexes follow the column order in AddRange. cuVmax, CombFLS, CompFLS and the three
    ''' fatigue columns are not set read-only or unsortable, unlike the others.
    ''' </summary>
    Friend WithEvents ConnectName As DataGridViewTextBoxColumn
    ''' <summary>
    ''' InitializeComponent adds the summary columns in a fixed AddRange order. Any code that reads
    ''' summary cells by index must keep matching that order whenever a column is inserted or moved.
    ''' </summary>
    Friend WithEvents DimCheck As DataGridViewTextBoxColumn
    Friend WithEvents Comb As DataGridViewTextBoxColumn
    Friend WithEvents Component As DataGridViewTextBoxColumn
    Friend WithEvents cuFv As DataGridViewTextBoxColumn
    Friend WithEvents cuFb As DataGridViewTextBoxColumn
    Friend WithEvents cuFsSLU As DataGridViewTextBoxColumn
    Friend WithEvents cuVmax As DataGridViewTextBoxColumn
    Friend WithEvents cuNnet As DataGridViewTextBoxColumn
    Friend WithEvents cuVpl As DataGridViewTextBoxColumn
    Friend WithEvents cuNMpl As DataGridViewTextBoxColumn
    Friend WithEvents CombSLE As DataGridViewTextBoxColumn
    Friend WithEvents ComponentSLE As DataGridViewTextBoxColumn
    Friend WithEvents cuFsSLE As DataGridViewTextBoxColumn
    Friend WithEvents CombFLS As DataGridViewTextBoxColumn
    Friend WithEvents CompFLS As DataGridViewTextBoxColumn
    Friend WithEvents cuDSigFat As DataGridViewTextBoxColumn
    Friend WithEvents cuDSigFatPlates As DataGridViewTextBoxColumn
    Friend WithEvents cuDTauFatBolts As DataGridViewTextBoxColumn
End Class
