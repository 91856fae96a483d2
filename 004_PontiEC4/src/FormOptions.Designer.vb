<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOptions))
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.OptCalcSigTopBottom = New System.Windows.Forms.RadioButton()
        Me.OptCalcSigMiddle = New System.Windows.Forms.RadioButton()
        Me.GrbTrazCls = New System.Windows.Forms.GroupBox()
        Me.ChkIsAddTensionStiffening = New System.Windows.Forms.CheckBox()
        Me.GrbIterazCl4 = New System.Windows.Forms.GroupBox()
        Me.TxtDefault = New System.Windows.Forms.Button()
        Me.LblErr = New System.Windows.Forms.Label()
        Me.TxtErroreIt = New System.Windows.Forms.TextBox()
        Me.LblNumMaxIt = New System.Windows.Forms.Label()
        Me.TxtNumMaxIt = New System.Windows.Forms.TextBox()
        Me.CClsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrbTrazCls.SuspendLayout()
        Me.GrbIterazCl4.SuspendLayout()
        CType(Me.CClsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'OptCalcSigTopBottom
        '
        resources.ApplyResources(Me.OptCalcSigTopBottom, "OptCalcSigTopBottom")
        Me.OptCalcSigTopBottom.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CClsBindingSource, "chkTopBottom", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptCalcSigTopBottom.Name = "OptCalcSigTopBottom"
        Me.OptCalcSigTopBottom.TabStop = True
        Me.OptCalcSigTopBottom.UseVisualStyleBackColor = True
        '
        'OptCalcSigMiddle
        '
        resources.ApplyResources(Me.OptCalcSigMiddle, "OptCalcSigMiddle")
        Me.OptCalcSigMiddle.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CClsBindingSource, "chkMiddle", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptCalcSigMiddle.Name = "OptCalcSigMiddle"
        Me.OptCalcSigMiddle.TabStop = True
        Me.OptCalcSigMiddle.UseVisualStyleBackColor = True
        '
        'GrbTrazCls
        '
        Me.GrbTrazCls.Controls.Add(Me.ChkIsAddTensionStiffening)
        Me.GrbTrazCls.Controls.Add(Me.OptCalcSigMiddle)
        Me.GrbTrazCls.Controls.Add(Me.OptCalcSigTopBottom)
        resources.ApplyResources(Me.GrbTrazCls, "GrbTrazCls")
        Me.GrbTrazCls.Name = "GrbTrazCls"
        Me.GrbTrazCls.TabStop = False
        '
        'ChkIsAddTensionStiffening
        '
        resources.ApplyResources(Me.ChkIsAddTensionStiffening, "ChkIsAddTensionStiffening")
        Me.ChkIsAddTensionStiffening.Name = "ChkIsAddTensionStiffening"
        Me.ChkIsAddTensionStiffening.UseVisualStyleBackColor = True
        '
        'GrbIterazCl4
        '
        Me.GrbIterazCl4.Controls.Add(Me.TxtDefault)
        Me.GrbIterazCl4.Controls.Add(Me.LblErr)
        Me.GrbIterazCl4.Controls.Add(Me.TxtErroreIt)
        Me.GrbIterazCl4.Controls.Add(Me.LblNumMaxIt)
        Me.GrbIterazCl4.Controls.Add(Me.TxtNumMaxIt)
        resources.ApplyResources(Me.GrbIterazCl4, "GrbIterazCl4")
        Me.GrbIterazCl4.Name = "GrbIterazCl4"
        Me.GrbIterazCl4.TabStop = False
        '
        'TxtDefault
        '
        resources.ApplyResources(Me.TxtDefault, "TxtDefault")
        Me.TxtDefault.Name = "TxtDefault"
        Me.TxtDefault.UseVisualStyleBackColor = True
        '
        'LblErr
        '
        resources.ApplyResources(Me.LblErr, "LblErr")
        Me.LblErr.Name = "LblErr"
        '
        'TxtErroreIt
        '
        resources.ApplyResources(Me.TxtErroreIt, "TxtErroreIt")
        Me.TxtErroreIt.Name = "TxtErroreIt"
        '
        'LblNumMaxIt
        '
        resources.ApplyResources(Me.LblNumMaxIt, "LblNumMaxIt")
        Me.LblNumMaxIt.Name = "LblNumMaxIt"
        '
        'TxtNumMaxIt
        '
        resources.ApplyResources(Me.TxtNumMaxIt, "TxtNumMaxIt")
        Me.TxtNumMaxIt.Name = "TxtNumMaxIt"
        '
        'CClsBindingSource
        '
        Me.CClsBindingSource.DataSource = GetType(Global.PontiEC4.CCls)
        '
        'FormOptions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrbIterazCl4)
        Me.Controls.Add(Me.GrbTrazCls)
        Me.Controls.Add(Me.CmdExit)
        Me.Name = "FormOptions"
        Me.GrbTrazCls.ResumeLayout(False)
        Me.GrbTrazCls.PerformLayout()
        Me.GrbIterazCl4.ResumeLayout(False)
        Me.GrbIterazCl4.PerformLayout()
        CType(Me.CClsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents OptCalcSigTopBottom As System.Windows.Forms.RadioButton
    Friend WithEvents OptCalcSigMiddle As System.Windows.Forms.RadioButton
    Friend WithEvents GrbTrazCls As System.Windows.Forms.GroupBox
    Friend WithEvents CClsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GrbIterazCl4 As System.Windows.Forms.GroupBox
    Friend WithEvents LblNumMaxIt As System.Windows.Forms.Label
    Friend WithEvents TxtNumMaxIt As System.Windows.Forms.TextBox
    Friend WithEvents LblErr As System.Windows.Forms.Label
    Friend WithEvents TxtErroreIt As System.Windows.Forms.TextBox
    Friend WithEvents TxtDefault As System.Windows.Forms.Button
    Friend WithEvents ChkIsAddTensionStiffening As System.Windows.Forms.CheckBox
End Class
