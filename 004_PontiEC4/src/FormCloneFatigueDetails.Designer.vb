<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloneFatigueDetails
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCloneFatigueDetails))
        Me.GrbSource = New System.Windows.Forms.GroupBox()
        Me.LstSource = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LstDestination = New System.Windows.Forms.ListBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.GrbSource.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrbSource
        '
        Me.GrbSource.Controls.Add(Me.LstSource)
        resources.ApplyResources(Me.GrbSource, "GrbSource")
        Me.GrbSource.Name = "GrbSource"
        Me.GrbSource.TabStop = False
        '
        'LstSource
        '
        Me.LstSource.FormattingEnabled = True
        resources.ApplyResources(Me.LstSource, "LstSource")
        Me.LstSource.Name = "LstSource"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LstDestination)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'LstDestination
        '
        Me.LstDestination.FormattingEnabled = True
        resources.ApplyResources(Me.LstDestination, "LstDestination")
        Me.LstDestination.Name = "LstDestination"
        Me.LstDestination.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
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
        'FormCloneFatigueDetails
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrbSource)
        Me.Name = "FormCloneFatigueDetails"
        Me.GrbSource.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrbSource As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents LstSource As System.Windows.Forms.ListBox
    Friend WithEvents LstDestination As System.Windows.Forms.ListBox
End Class
