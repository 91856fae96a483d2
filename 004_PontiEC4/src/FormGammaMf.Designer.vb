<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGammaMf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGammaMf))
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OptDamageLow = New System.Windows.Forms.RadioButton()
        Me.OptDamageHigh = New System.Windows.Forms.RadioButton()
        Me.OptSafeLow = New System.Windows.Forms.RadioButton()
        Me.OptSafeHigh = New System.Windows.Forms.RadioButton()
        Me.CmdExit = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdOk
        '
        resources.ApplyResources(Me.CmdOk, "CmdOk")
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'OptDamageLow
        '
        resources.ApplyResources(Me.OptDamageLow, "OptDamageLow")
        Me.OptDamageLow.Name = "OptDamageLow"
        Me.OptDamageLow.TabStop = True
        Me.OptDamageLow.UseVisualStyleBackColor = True
        '
        'OptDamageHigh
        '
        resources.ApplyResources(Me.OptDamageHigh, "OptDamageHigh")
        Me.OptDamageHigh.Name = "OptDamageHigh"
        Me.OptDamageHigh.TabStop = True
        Me.OptDamageHigh.UseVisualStyleBackColor = True
        '
        'OptSafeLow
        '
        resources.ApplyResources(Me.OptSafeLow, "OptSafeLow")
        Me.OptSafeLow.Name = "OptSafeLow"
        Me.OptSafeLow.TabStop = True
        Me.OptSafeLow.UseVisualStyleBackColor = True
        '
        'OptSafeHigh
        '
        resources.ApplyResources(Me.OptSafeHigh, "OptSafeHigh")
        Me.OptSafeHigh.Name = "OptSafeHigh"
        Me.OptSafeHigh.TabStop = True
        Me.OptSafeHigh.UseVisualStyleBackColor = True
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'FormGammaMf
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.OptSafeHigh)
        Me.Controls.Add(Me.OptSafeLow)
        Me.Controls.Add(Me.OptDamageHigh)
        Me.Controls.Add(Me.OptDamageLow)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdOk)
        Me.Name = "FormGammaMf"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OptDamageLow As System.Windows.Forms.RadioButton
    Friend WithEvents OptDamageHigh As System.Windows.Forms.RadioButton
    Friend WithEvents OptSafeLow As System.Windows.Forms.RadioButton
    Friend WithEvents OptSafeHigh As System.Windows.Forms.RadioButton
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
