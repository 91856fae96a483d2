<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormClonaSollecitazioni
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
        Me.LblOrigine = New System.Windows.Forms.Label()
        Me.CmbOrigine = New System.Windows.Forms.ComboBox()
        Me.LblDestinazione = New System.Windows.Forms.Label()
        Me.ChkLstDestinazione = New System.Windows.Forms.CheckedListBox()
        Me.CmdClona = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblOrigine
        '
        Me.LblOrigine.AutoSize = True
        Me.LblOrigine.Location = New System.Drawing.Point(12, 15)
        Me.LblOrigine.Name = "LblOrigine"
        Me.LblOrigine.Text = "Copy the load effects of section"
        '
        'CmbOrigine
        '
        Me.CmbOrigine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrigine.Location = New System.Drawing.Point(12, 33)
        Me.CmbOrigine.Name = "CmbOrigine"
        Me.CmbOrigine.Size = New System.Drawing.Size(260, 21)
        Me.CmbOrigine.TabIndex = 0
        '
        'LblDestinazione
        '
        Me.LblDestinazione.AutoSize = True
        Me.LblDestinazione.Location = New System.Drawing.Point(12, 65)
        Me.LblDestinazione.Name = "LblDestinazione"
        Me.LblDestinazione.Text = "to the sections"
        '
        'ChkLstDestinazione
        '
        Me.ChkLstDestinazione.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkLstDestinazione.CheckOnClick = True
        Me.ChkLstDestinazione.Location = New System.Drawing.Point(12, 83)
        Me.ChkLstDestinazione.Name = "ChkLstDestinazione"
        Me.ChkLstDestinazione.Size = New System.Drawing.Size(260, 199)
        Me.ChkLstDestinazione.TabIndex = 1
        '
        'CmdClona
        '
        Me.CmdClona.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdClona.Location = New System.Drawing.Point(116, 295)
        Me.CmdClona.Name = "CmdClona"
        Me.CmdClona.Size = New System.Drawing.Size(75, 25)
        Me.CmdClona.TabIndex = 2
        Me.CmdClona.Text = "Copy"
        Me.CmdClona.UseVisualStyleBackColor = True
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.Location = New System.Drawing.Point(197, 295)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(75, 25)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "Close"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'FormClonaSollecitazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 332)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdClona)
        Me.Controls.Add(Me.ChkLstDestinazione)
        Me.Controls.Add(Me.LblDestinazione)
        Me.Controls.Add(Me.CmbOrigine)
        Me.Controls.Add(Me.LblOrigine)
        Me.Name = "FormClonaSollecitazioni"
        Me.Text = "Copy load effects"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblOrigine As System.Windows.Forms.Label
    Friend WithEvents CmbOrigine As System.Windows.Forms.ComboBox
    Friend WithEvents LblDestinazione As System.Windows.Forms.Label
    Friend WithEvents ChkLstDestinazione As System.Windows.Forms.CheckedListBox
    Friend WithEvents CmdClona As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
