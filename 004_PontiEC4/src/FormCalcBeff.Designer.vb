<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCalcBeff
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
        Me.LblLuci = New System.Windows.Forms.Label()
        Me.TxtLuci = New System.Windows.Forms.TextBox()
        Me.DGVBeff = New System.Windows.Forms.DataGridView()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Posizione = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.b0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bsx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bdx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.beff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmdCalcola = New System.Windows.Forms.Button()
        Me.CmdClearList = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        CType(Me.DGVBeff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblLuci
        '
        Me.LblLuci.AutoSize = True
        Me.LblLuci.Location = New System.Drawing.Point(12, 15)
        Me.LblLuci.Name = "LblLuci"
        Me.LblLuci.Text = "Spans (m, separated by a space)"
        '
        'TxtLuci
        '
        Me.TxtLuci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLuci.Location = New System.Drawing.Point(200, 12)
        Me.TxtLuci.Name = "TxtLuci"
        Me.TxtLuci.Size = New System.Drawing.Size(432, 20)
        Me.TxtLuci.TabIndex = 0
        '
        'DGVBeff
        '
        Me.DGVBeff.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBeff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBeff.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.X, Me.Posizione, Me.b0, Me.bsx, Me.bdx, Me.beff})
        Me.DGVBeff.Location = New System.Drawing.Point(12, 42)
        Me.DGVBeff.Name = "DGVBeff"
        Me.DGVBeff.Size = New System.Drawing.Size(620, 300)
        Me.DGVBeff.TabIndex = 1
        '
        'X
        '
        Me.X.HeaderText = "X (m)"
        Me.X.Name = "X"
        Me.X.Width = 80
        '
        'Posizione
        '
        Me.Posizione.HeaderText = "Position"
        Me.Posizione.Items.AddRange(New Object() {"End support", "End span", "Internal support", "Internal span", "Cantilever"})
        Me.Posizione.Name = "Posizione"
        Me.Posizione.Width = 130
        '
        'b0
        '
        Me.b0.HeaderText = "b0 (mm)"
        Me.b0.Name = "b0"
        Me.b0.Width = 90
        '
        'bsx
        '
        Me.bsx.HeaderText = "b left (mm)"
        Me.bsx.Name = "bsx"
        Me.bsx.Width = 90
        '
        'bdx
        '
        Me.bdx.HeaderText = "b right (mm)"
        Me.bdx.Name = "bdx"
        Me.bdx.Width = 90
        '
        'beff
        '
        Me.beff.HeaderText = "beff (mm)"
        Me.beff.Name = "beff"
        Me.beff.ReadOnly = True
        Me.beff.Width = 90
        '
        'CmdCalcola
        '
        Me.CmdCalcola.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdCalcola.Location = New System.Drawing.Point(12, 352)
        Me.CmdCalcola.Name = "CmdCalcola"
        Me.CmdCalcola.Size = New System.Drawing.Size(90, 25)
        Me.CmdCalcola.TabIndex = 2
        Me.CmdCalcola.Text = "Calculate"
        Me.CmdCalcola.UseVisualStyleBackColor = True
        '
        'CmdClearList
        '
        Me.CmdClearList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdClearList.Location = New System.Drawing.Point(108, 352)
        Me.CmdClearList.Name = "CmdClearList"
        Me.CmdClearList.Size = New System.Drawing.Size(90, 25)
        Me.CmdClearList.TabIndex = 3
        Me.CmdClearList.Text = "Clear list"
        Me.CmdClearList.UseVisualStyleBackColor = True
        '
        'CmdOK
        '
        Me.CmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdOK.Location = New System.Drawing.Point(476, 352)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(75, 25)
        Me.CmdOK.TabIndex = 4
        Me.CmdOK.Text = "OK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.Location = New System.Drawing.Point(557, 352)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(75, 25)
        Me.CmdExit.TabIndex = 5
        Me.CmdExit.Text = "Cancel"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'FormCalcBeff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 389)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.CmdClearList)
        Me.Controls.Add(Me.CmdCalcola)
        Me.Controls.Add(Me.DGVBeff)
        Me.Controls.Add(Me.TxtLuci)
        Me.Controls.Add(Me.LblLuci)
        Me.Name = "FormCalcBeff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Effective width of the slab (shear lag)"
        CType(Me.DGVBeff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblLuci As System.Windows.Forms.Label
    Friend WithEvents TxtLuci As System.Windows.Forms.TextBox
    Friend WithEvents DGVBeff As System.Windows.Forms.DataGridView
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Posizione As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents b0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bsx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bdx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents beff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdCalcola As System.Windows.Forms.Button
    Friend WithEvents CmdClearList As System.Windows.Forms.Button
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
