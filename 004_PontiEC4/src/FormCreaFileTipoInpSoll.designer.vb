<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCreaFileTipoInpSoll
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCreaFileTipoInpSoll))
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.CmdNomeFileXls = New System.Windows.Forms.Button()
        Me.LblNomeFile = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblInfoScrittura = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'CmdOK
        '
        resources.ApplyResources(Me.CmdOK, "CmdOK")
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'CmdNomeFileXls
        '
        resources.ApplyResources(Me.CmdNomeFileXls, "CmdNomeFileXls")
        Me.CmdNomeFileXls.Name = "CmdNomeFileXls"
        Me.CmdNomeFileXls.UseVisualStyleBackColor = True
        '
        'LblNomeFile
        '
        Me.LblNomeFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LblNomeFile, "LblNomeFile")
        Me.LblNomeFile.Name = "LblNomeFile"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblNomeFile)
        Me.GroupBox1.Controls.Add(Me.CmdNomeFileXls)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'LblInfoScrittura
        '
        resources.ApplyResources(Me.LblInfoScrittura, "LblInfoScrittura")
        Me.LblInfoScrittura.Name = "LblInfoScrittura"
        '
        'FormCreaFileTipoInpSoll
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LblInfoScrittura)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FormCreaFileTipoInpSoll"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents CmdNomeFileXls As System.Windows.Forms.Button
    Friend WithEvents LblNomeFile As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblInfoScrittura As System.Windows.Forms.Label
End Class
