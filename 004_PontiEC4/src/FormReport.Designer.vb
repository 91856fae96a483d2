<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReport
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
        Me.LblLingua = New System.Windows.Forms.Label()
        Me.CmbLingua = New System.Windows.Forms.ComboBox()
        Me.LblStructure = New System.Windows.Forms.Label()
        Me.LstStructure = New System.Windows.Forms.ListBox()
        Me.CmdSelectAll = New System.Windows.Forms.Button()
        Me.CmdDeselectAll = New System.Windows.Forms.Button()
        Me.ChkConcrete = New System.Windows.Forms.CheckBox()
        Me.DGVOpzioni = New System.Windows.Forms.DataGridView()
        Me.ColNomeSezione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COpzioniReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblConnections = New System.Windows.Forms.Label()
        Me.DGVConnections = New System.Windows.Forms.DataGridView()
        Me.ColNomeConnessione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMmax = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColMmin = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColVmax = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColVmin = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CReportConnectOptionsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrbFonts = New System.Windows.Forms.GroupBox()
        Me.LblFontName = New System.Windows.Forms.Label()
        Me.LblFontSize = New System.Windows.Forms.Label()
        Me.LblFontStyle = New System.Windows.Forms.Label()
        Me.LblUnderline = New System.Windows.Forms.Label()
        Me.LblFontBody = New System.Windows.Forms.Label()
        Me.CmbFontBody = New System.Windows.Forms.ComboBox()
        Me.NudSizeBody = New System.Windows.Forms.NumericUpDown()
        Me.LblFontTitle1 = New System.Windows.Forms.Label()
        Me.CmbFontTitle1 = New System.Windows.Forms.ComboBox()
        Me.NudSizeTitle1 = New System.Windows.Forms.NumericUpDown()
        Me.CmbStyleTitle1 = New System.Windows.Forms.ComboBox()
        Me.ChkUnderlineTitle1 = New System.Windows.Forms.CheckBox()
        Me.LblFontTitle2 = New System.Windows.Forms.Label()
        Me.CmbFontTitle2 = New System.Windows.Forms.ComboBox()
        Me.NudSizeTitle2 = New System.Windows.Forms.NumericUpDown()
        Me.CmbStyleTitle2 = New System.Windows.Forms.ComboBox()
        Me.ChkUnderlineTitle2 = New System.Windows.Forms.CheckBox()
        Me.LblFontTitle3 = New System.Windows.Forms.Label()
        Me.CmbFontTitle3 = New System.Windows.Forms.ComboBox()
        Me.NudSizeTitle3 = New System.Windows.Forms.NumericUpDown()
        Me.CmbStyleTitle3 = New System.Windows.Forms.ComboBox()
        Me.ChkUnderlineTitle3 = New System.Windows.Forms.CheckBox()
        Me.LblFontLeg = New System.Windows.Forms.Label()
        Me.CmbFontLeg = New System.Windows.Forms.ComboBox()
        Me.LblFontRes = New System.Windows.Forms.Label()
        Me.CmbFontRes = New System.Windows.Forms.ComboBox()
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.DGVOpzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COpzioniReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVConnections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CReportConnectOptionsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbFonts.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblLingua
        '
        Me.LblLingua.AutoSize = True
        Me.LblLingua.Location = New System.Drawing.Point(12, 15)
        Me.LblLingua.Name = "LblLingua"
        Me.LblLingua.Text = "Report language"
        '
        'CmbLingua
        '
        Me.CmbLingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLingua.Location = New System.Drawing.Point(120, 12)
        Me.CmbLingua.Name = "CmbLingua"
        Me.CmbLingua.Size = New System.Drawing.Size(160, 21)
        Me.CmbLingua.TabIndex = 0
        '
        'LblStructure
        '
        Me.LblStructure.AutoSize = True
        Me.LblStructure.Location = New System.Drawing.Point(12, 45)
        Me.LblStructure.Name = "LblStructure"
        Me.LblStructure.Text = "Chapters"
        '
        'LstStructure
        '
        Me.LstStructure.Location = New System.Drawing.Point(12, 63)
        Me.LstStructure.Name = "LstStructure"
        Me.LstStructure.Size = New System.Drawing.Size(200, 95)
        Me.LstStructure.TabIndex = 1
        '
        'CmdSelectAll
        '
        Me.CmdSelectAll.Location = New System.Drawing.Point(12, 168)
        Me.CmdSelectAll.Name = "CmdSelectAll"
        Me.CmdSelectAll.Size = New System.Drawing.Size(95, 25)
        Me.CmdSelectAll.TabIndex = 2
        Me.CmdSelectAll.Text = "Select all"
        Me.CmdSelectAll.UseVisualStyleBackColor = True
        '
        'CmdDeselectAll
        '
        Me.CmdDeselectAll.Location = New System.Drawing.Point(117, 168)
        Me.CmdDeselectAll.Name = "CmdDeselectAll"
        Me.CmdDeselectAll.Size = New System.Drawing.Size(95, 25)
        Me.CmdDeselectAll.TabIndex = 3
        Me.CmdDeselectAll.Text = "Clear all"
        Me.CmdDeselectAll.UseVisualStyleBackColor = True
        '
        'ChkConcrete
        '
        Me.ChkConcrete.AutoSize = True
        Me.ChkConcrete.Checked = True
        Me.ChkConcrete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkConcrete.Location = New System.Drawing.Point(12, 205)
        Me.ChkConcrete.Name = "ChkConcrete"
        Me.ChkConcrete.TabIndex = 4
        Me.ChkConcrete.Text = "Creep and shrinkage"
        Me.ChkConcrete.UseVisualStyleBackColor = True
        '
        'DGVOpzioni
        '
        Me.DGVOpzioni.AllowUserToAddRows = False
        Me.DGVOpzioni.AllowUserToDeleteRows = False
        Me.DGVOpzioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVOpzioni.AutoGenerateColumns = False
        Me.DGVOpzioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVOpzioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNomeSezione})
        Me.DGVOpzioni.DataSource = Me.COpzioniReportBindingSource
        Me.DGVOpzioni.Location = New System.Drawing.Point(225, 45)
        Me.DGVOpzioni.Name = "DGVOpzioni"
        Me.DGVOpzioni.RowHeadersVisible = False
        Me.DGVOpzioni.Size = New System.Drawing.Size(663, 255)
        Me.DGVOpzioni.TabIndex = 5
        '
        'ColNomeSezione
        '
        Me.ColNomeSezione.DataPropertyName = "NomeSezione"
        Me.ColNomeSezione.Frozen = True
        Me.ColNomeSezione.HeaderText = "Section"
        Me.ColNomeSezione.Name = "ColNomeSezione"
        Me.ColNomeSezione.ReadOnly = True
        '
        'COpzioniReportBindingSource
        '
        Me.COpzioniReportBindingSource.DataSource = GetType(COpzioniReport)
        '
        'LblConnections
        '
        Me.LblConnections.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblConnections.AutoSize = True
        Me.LblConnections.Location = New System.Drawing.Point(620, 310)
        Me.LblConnections.Name = "LblConnections"
        Me.LblConnections.Text = "Bolted connections"
        '
        'DGVConnections
        '
        Me.DGVConnections.AllowUserToAddRows = False
        Me.DGVConnections.AllowUserToDeleteRows = False
        Me.DGVConnections.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVConnections.AutoGenerateColumns = False
        Me.DGVConnections.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVConnections.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNomeConnessione, Me.ColMmax, Me.ColMmin, Me.ColVmax, Me.ColVmin})
        Me.DGVConnections.DataSource = Me.CReportConnectOptionsBindingSource
        Me.DGVConnections.Location = New System.Drawing.Point(620, 328)
        Me.DGVConnections.Name = "DGVConnections"
        Me.DGVConnections.RowHeadersVisible = False
        Me.DGVConnections.Size = New System.Drawing.Size(268, 152)
        Me.DGVConnections.TabIndex = 7
        '
        'ColNomeConnessione
        '
        Me.ColNomeConnessione.DataPropertyName = "ConnectionName"
        Me.ColNomeConnessione.HeaderText = "Connection"
        Me.ColNomeConnessione.Name = "ColNomeConnessione"
        Me.ColNomeConnessione.ReadOnly = True
        Me.ColNomeConnessione.Width = 95
        '
        'ColMmax
        '
        Me.ColMmax.DataPropertyName = "IsMmax"
        Me.ColMmax.HeaderText = "Mmax"
        Me.ColMmax.Name = "ColMmax"
        Me.ColMmax.Width = 37
        '
        'ColMmin
        '
        Me.ColMmin.DataPropertyName = "IsMmin"
        Me.ColMmin.HeaderText = "Mmin"
        Me.ColMmin.Name = "ColMmin"
        Me.ColMmin.Width = 37
        '
        'ColVmax
        '
        Me.ColVmax.DataPropertyName = "IsVmax"
        Me.ColVmax.HeaderText = "Vmax"
        Me.ColVmax.Name = "ColVmax"
        Me.ColVmax.Width = 37
        '
        'ColVmin
        '
        Me.ColVmin.DataPropertyName = "IsVmin"
        Me.ColVmin.HeaderText = "Vmin"
        Me.ColVmin.Name = "ColVmin"
        Me.ColVmin.Width = 37
        '
        'CReportConnectOptionsBindingSource
        '
        Me.CReportConnectOptionsBindingSource.DataSource = GetType(CReportConnectOptions)
        '
        'GrbFonts
        '
        Me.GrbFonts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbFonts.Controls.Add(Me.LblFontName)
        Me.GrbFonts.Controls.Add(Me.LblFontSize)
        Me.GrbFonts.Controls.Add(Me.LblFontStyle)
        Me.GrbFonts.Controls.Add(Me.LblUnderline)
        Me.GrbFonts.Controls.Add(Me.LblFontBody)
        Me.GrbFonts.Controls.Add(Me.CmbFontBody)
        Me.GrbFonts.Controls.Add(Me.NudSizeBody)
        Me.GrbFonts.Controls.Add(Me.LblFontTitle1)
        Me.GrbFonts.Controls.Add(Me.CmbFontTitle1)
        Me.GrbFonts.Controls.Add(Me.NudSizeTitle1)
        Me.GrbFonts.Controls.Add(Me.CmbStyleTitle1)
        Me.GrbFonts.Controls.Add(Me.ChkUnderlineTitle1)
        Me.GrbFonts.Controls.Add(Me.LblFontTitle2)
        Me.GrbFonts.Controls.Add(Me.CmbFontTitle2)
        Me.GrbFonts.Controls.Add(Me.NudSizeTitle2)
        Me.GrbFonts.Controls.Add(Me.CmbStyleTitle2)
        Me.GrbFonts.Controls.Add(Me.ChkUnderlineTitle2)
        Me.GrbFonts.Controls.Add(Me.LblFontTitle3)
        Me.GrbFonts.Controls.Add(Me.CmbFontTitle3)
        Me.GrbFonts.Controls.Add(Me.NudSizeTitle3)
        Me.GrbFonts.Controls.Add(Me.CmbStyleTitle3)
        Me.GrbFonts.Controls.Add(Me.ChkUnderlineTitle3)
        Me.GrbFonts.Controls.Add(Me.LblFontLeg)
        Me.GrbFonts.Controls.Add(Me.CmbFontLeg)
        Me.GrbFonts.Controls.Add(Me.LblFontRes)
        Me.GrbFonts.Controls.Add(Me.CmbFontRes)
        Me.GrbFonts.Location = New System.Drawing.Point(12, 310)
        Me.GrbFonts.Name = "GrbFonts"
        Me.GrbFonts.Size = New System.Drawing.Size(600, 205)
        Me.GrbFonts.TabIndex = 6
        Me.GrbFonts.TabStop = False
        Me.GrbFonts.Text = "Fonts"
        '
        'LblFontName
        '
        Me.LblFontName.AutoSize = True
        Me.LblFontName.Location = New System.Drawing.Point(110, 18)
        Me.LblFontName.Name = "LblFontName"
        Me.LblFontName.Text = "Font"
        '
        'LblFontSize
        '
        Me.LblFontSize.AutoSize = True
        Me.LblFontSize.Location = New System.Drawing.Point(300, 18)
        Me.LblFontSize.Name = "LblFontSize"
        Me.LblFontSize.Text = "Size"
        '
        'LblFontStyle
        '
        Me.LblFontStyle.AutoSize = True
        Me.LblFontStyle.Location = New System.Drawing.Point(365, 18)
        Me.LblFontStyle.Name = "LblFontStyle"
        Me.LblFontStyle.Text = "Style"
        '
        'LblUnderline
        '
        Me.LblUnderline.AutoSize = True
        Me.LblUnderline.Location = New System.Drawing.Point(480, 18)
        Me.LblUnderline.Name = "LblUnderline"
        Me.LblUnderline.Text = "Underline"
        '
        'LblFontBody
        '
        Me.LblFontBody.AutoSize = True
        Me.LblFontBody.Location = New System.Drawing.Point(10, 41)
        Me.LblFontBody.Name = "LblFontBody"
        Me.LblFontBody.Text = "Body text"
        '
        'CmbFontBody
        '
        Me.CmbFontBody.Location = New System.Drawing.Point(110, 38)
        Me.CmbFontBody.Name = "CmbFontBody"
        Me.CmbFontBody.Size = New System.Drawing.Size(180, 21)
        Me.CmbFontBody.TabIndex = 1
        '
        'NudSizeBody
        '
        Me.NudSizeBody.Location = New System.Drawing.Point(300, 38)
        Me.NudSizeBody.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NudSizeBody.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NudSizeBody.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NudSizeBody.Name = "NudSizeBody"
        Me.NudSizeBody.Size = New System.Drawing.Size(55, 20)
        Me.NudSizeBody.TabIndex = 2
        '
        'LblFontTitle1
        '
        Me.LblFontTitle1.AutoSize = True
        Me.LblFontTitle1.Location = New System.Drawing.Point(10, 68)
        Me.LblFontTitle1.Name = "LblFontTitle1"
        Me.LblFontTitle1.Text = "Title 1"
        '
        'CmbFontTitle1
        '
        Me.CmbFontTitle1.Location = New System.Drawing.Point(110, 65)
        Me.CmbFontTitle1.Name = "CmbFontTitle1"
        Me.CmbFontTitle1.Size = New System.Drawing.Size(180, 21)
        Me.CmbFontTitle1.TabIndex = 3
        '
        'NudSizeTitle1
        '
        Me.NudSizeTitle1.Location = New System.Drawing.Point(300, 65)
        Me.NudSizeTitle1.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NudSizeTitle1.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NudSizeTitle1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NudSizeTitle1.Name = "NudSizeTitle1"
        Me.NudSizeTitle1.Size = New System.Drawing.Size(55, 20)
        Me.NudSizeTitle1.TabIndex = 4
        '
        'CmbStyleTitle1
        '
        Me.CmbStyleTitle1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStyleTitle1.Location = New System.Drawing.Point(365, 65)
        Me.CmbStyleTitle1.Name = "CmbStyleTitle1"
        Me.CmbStyleTitle1.Size = New System.Drawing.Size(105, 21)
        Me.CmbStyleTitle1.TabIndex = 5
        '
        'ChkUnderlineTitle1
        '
        Me.ChkUnderlineTitle1.AutoSize = True
        Me.ChkUnderlineTitle1.Location = New System.Drawing.Point(500, 68)
        Me.ChkUnderlineTitle1.Name = "ChkUnderlineTitle1"
        Me.ChkUnderlineTitle1.TabIndex = 6
        '
        'LblFontTitle2
        '
        Me.LblFontTitle2.AutoSize = True
        Me.LblFontTitle2.Location = New System.Drawing.Point(10, 95)
        Me.LblFontTitle2.Name = "LblFontTitle2"
        Me.LblFontTitle2.Text = "Title 2"
        '
        'CmbFontTitle2
        '
        Me.CmbFontTitle2.Location = New System.Drawing.Point(110, 92)
        Me.CmbFontTitle2.Name = "CmbFontTitle2"
        Me.CmbFontTitle2.Size = New System.Drawing.Size(180, 21)
        Me.CmbFontTitle2.TabIndex = 7
        '
        'NudSizeTitle2
        '
        Me.NudSizeTitle2.Location = New System.Drawing.Point(300, 92)
        Me.NudSizeTitle2.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NudSizeTitle2.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NudSizeTitle2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NudSizeTitle2.Name = "NudSizeTitle2"
        Me.NudSizeTitle2.Size = New System.Drawing.Size(55, 20)
        Me.NudSizeTitle2.TabIndex = 8
        '
        'CmbStyleTitle2
        '
        Me.CmbStyleTitle2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStyleTitle2.Location = New System.Drawing.Point(365, 92)
        Me.CmbStyleTitle2.Name = "CmbStyleTitle2"
        Me.CmbStyleTitle2.Size = New System.Drawing.Size(105, 21)
        Me.CmbStyleTitle2.TabIndex = 9
        '
        'ChkUnderlineTitle2
        '
        Me.ChkUnderlineTitle2.AutoSize = True
        Me.ChkUnderlineTitle2.Location = New System.Drawing.Point(500, 95)
        Me.ChkUnderlineTitle2.Name = "ChkUnderlineTitle2"
        Me.ChkUnderlineTitle2.TabIndex = 10
        '
        'LblFontTitle3
        '
        Me.LblFontTitle3.AutoSize = True
        Me.LblFontTitle3.Location = New System.Drawing.Point(10, 122)
        Me.LblFontTitle3.Name = "LblFontTitle3"
        Me.LblFontTitle3.Text = "Title 3"
        '
        'CmbFontTitle3
        '
        Me.CmbFontTitle3.Location = New System.Drawing.Point(110, 119)
        Me.CmbFontTitle3.Name = "CmbFontTitle3"
        Me.CmbFontTitle3.Size = New System.Drawing.Size(180, 21)
        Me.CmbFontTitle3.TabIndex = 11
        '
        'NudSizeTitle3
        '
        Me.NudSizeTitle3.Location = New System.Drawing.Point(300, 119)
        Me.NudSizeTitle3.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NudSizeTitle3.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NudSizeTitle3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NudSizeTitle3.Name = "NudSizeTitle3"
        Me.NudSizeTitle3.Size = New System.Drawing.Size(55, 20)
        Me.NudSizeTitle3.TabIndex = 12
        '
        'CmbStyleTitle3
        '
        Me.CmbStyleTitle3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStyleTitle3.Location = New System.Drawing.Point(365, 119)
        Me.CmbStyleTitle3.Name = "CmbStyleTitle3"
        Me.CmbStyleTitle3.Size = New System.Drawing.Size(105, 21)
        Me.CmbStyleTitle3.TabIndex = 13
        '
        'ChkUnderlineTitle3
        '
        Me.ChkUnderlineTitle3.AutoSize = True
        Me.ChkUnderlineTitle3.Location = New System.Drawing.Point(500, 122)
        Me.ChkUnderlineTitle3.Name = "ChkUnderlineTitle3"
        Me.ChkUnderlineTitle3.TabIndex = 14
        '
        'LblFontLeg
        '
        Me.LblFontLeg.AutoSize = True
        Me.LblFontLeg.Location = New System.Drawing.Point(10, 149)
        Me.LblFontLeg.Name = "LblFontLeg"
        Me.LblFontLeg.Text = "Legends"
        '
        'CmbFontLeg
        '
        Me.CmbFontLeg.Location = New System.Drawing.Point(110, 146)
        Me.CmbFontLeg.Name = "CmbFontLeg"
        Me.CmbFontLeg.Size = New System.Drawing.Size(180, 21)
        Me.CmbFontLeg.TabIndex = 15
        '
        'LblFontRes
        '
        Me.LblFontRes.AutoSize = True
        Me.LblFontRes.Location = New System.Drawing.Point(10, 176)
        Me.LblFontRes.Name = "LblFontRes"
        Me.LblFontRes.Text = "Results"
        '
        'CmbFontRes
        '
        Me.CmbFontRes.Location = New System.Drawing.Point(110, 173)
        Me.CmbFontRes.Name = "CmbFontRes"
        Me.CmbFontRes.Size = New System.Drawing.Size(180, 21)
        Me.CmbFontRes.TabIndex = 16
        '
        'CmdReport
        '
        Me.CmdReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReport.Location = New System.Drawing.Point(768, 490)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(120, 25)
        Me.CmdReport.TabIndex = 40
        Me.CmdReport.Text = "Write report"
        Me.CmdReport.UseVisualStyleBackColor = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "rtf"
        '
        'FormReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 527)
        Me.Controls.Add(Me.CmdReport)
        Me.Controls.Add(Me.DGVConnections)
        Me.Controls.Add(Me.LblConnections)
        Me.Controls.Add(Me.GrbFonts)
        Me.Controls.Add(Me.DGVOpzioni)
        Me.Controls.Add(Me.ChkConcrete)
        Me.Controls.Add(Me.CmdDeselectAll)
        Me.Controls.Add(Me.CmdSelectAll)
        Me.Controls.Add(Me.LstStructure)
        Me.Controls.Add(Me.LblStructure)
        Me.Controls.Add(Me.CmbLingua)
        Me.Controls.Add(Me.LblLingua)
        Me.Name = "FormReport"
        Me.Text = "Report"
        CType(Me.DGVOpzioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COpzioniReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVConnections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CReportConnectOptionsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbFonts.ResumeLayout(False)
        Me.GrbFonts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblLingua As System.Windows.Forms.Label
    Friend WithEvents CmbLingua As System.Windows.Forms.ComboBox
    Friend WithEvents LblStructure As System.Windows.Forms.Label
    Friend WithEvents LstStructure As System.Windows.Forms.ListBox
    Friend WithEvents CmdSelectAll As System.Windows.Forms.Button
    Friend WithEvents CmdDeselectAll As System.Windows.Forms.Button
    Friend WithEvents ChkConcrete As System.Windows.Forms.CheckBox
    Friend WithEvents DGVOpzioni As System.Windows.Forms.DataGridView
    Friend WithEvents ColNomeSezione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COpzioniReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LblConnections As System.Windows.Forms.Label
    Friend WithEvents DGVConnections As System.Windows.Forms.DataGridView
    Friend WithEvents ColNomeConnessione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMmax As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColMmin As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColVmax As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColVmin As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CReportConnectOptionsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GrbFonts As System.Windows.Forms.GroupBox
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LblFontName As System.Windows.Forms.Label
    Friend WithEvents LblFontSize As System.Windows.Forms.Label
    Friend WithEvents LblFontStyle As System.Windows.Forms.Label
    Friend WithEvents LblUnderline As System.Windows.Forms.Label
    Friend WithEvents LblFontBody As System.Windows.Forms.Label
    Friend WithEvents CmbFontBody As System.Windows.Forms.ComboBox
    Friend WithEvents NudSizeBody As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblFontTitle1 As System.Windows.Forms.Label
    Friend WithEvents CmbFontTitle1 As System.Windows.Forms.ComboBox
    Friend WithEvents NudSizeTitle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmbStyleTitle1 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkUnderlineTitle1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblFontTitle2 As System.Windows.Forms.Label
    Friend WithEvents CmbFontTitle2 As System.Windows.Forms.ComboBox
    Friend WithEvents NudSizeTitle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmbStyleTitle2 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkUnderlineTitle2 As System.Windows.Forms.CheckBox
    Friend WithEvents LblFontTitle3 As System.Windows.Forms.Label
    Friend WithEvents CmbFontTitle3 As System.Windows.Forms.ComboBox
    Friend WithEvents NudSizeTitle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmbStyleTitle3 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkUnderlineTitle3 As System.Windows.Forms.CheckBox
    Friend WithEvents LblFontLeg As System.Windows.Forms.Label
    Friend WithEvents CmbFontLeg As System.Windows.Forms.ComboBox
    Friend WithEvents LblFontRes As System.Windows.Forms.Label
    Friend WithEvents CmbFontRes As System.Windows.Forms.ComboBox
End Class
