<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEsportaRitiroLorvilor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEsportaRitiroLorvilor))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblNomeFile = New System.Windows.Forms.Label()
        Me.CmdNomeFileVbs = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.OptRitiro = New System.Windows.Forms.RadioButton()
        Me.OptTermica = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblNomeFile)
        Me.GroupBox1.Controls.Add(Me.CmdNomeFileVbs)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'LblNomeFile
        '
        Me.LblNomeFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LblNomeFile, "LblNomeFile")
        Me.LblNomeFile.Name = "LblNomeFile"
        '
        'CmdNomeFileVbs
        '
        resources.ApplyResources(Me.CmdNomeFileVbs, "CmdNomeFileVbs")
        Me.CmdNomeFileVbs.Name = "CmdNomeFileVbs"
        Me.CmdNomeFileVbs.UseVisualStyleBackColor = True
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
        'OptRitiro
        '
        resources.ApplyResources(Me.OptRitiro, "OptRitiro")
        Me.OptRitiro.Name = "OptRitiro"
        Me.OptRitiro.TabStop = True
        Me.OptRitiro.UseVisualStyleBackColor = True
        '
        'OptTermica
        '
        resources.ApplyResources(Me.OptTermica, "OptTermica")
        Me.OptTermica.Name = "OptTermica"
        Me.OptTermica.TabStop = True
        Me.OptTermica.UseVisualStyleBackColor = True
        '
        'FormEsportaRitiroLorvilor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.OptTermica)
        Me.Controls.Add(Me.OptRitiro)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FormEsportaRitiroLorvilor"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblNomeFile As System.Windows.Forms.Label
    Friend WithEvents CmdNomeFileVbs As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents OptRitiro As System.Windows.Forms.RadioButton
    Friend WithEvents OptTermica As System.Windows.Forms.RadioButton
End Class
