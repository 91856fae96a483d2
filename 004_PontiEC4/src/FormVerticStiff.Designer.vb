<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVerticStiff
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVerticStiff))
        Me.PicSez = New System.Windows.Forms.PictureBox()
        Me.GrbL = New System.Windows.Forms.GroupBox()
        Me.TxtNstex = New System.Windows.Forms.TextBox()
        Me.LblNstex = New System.Windows.Forms.Label()
        Me.OptNoStiffeners = New System.Windows.Forms.RadioButton()
        Me.ChkIsDouble = New System.Windows.Forms.CheckBox()
        Me.OptIsTshaped = New System.Windows.Forms.RadioButton()
        Me.OptIsLshaped = New System.Windows.Forms.RadioButton()
        Me.OptIsRshaped = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Txtb1 = New System.Windows.Forms.TextBox()
        Me.Txtt1 = New System.Windows.Forms.TextBox()
        Me.LblPlate2 = New System.Windows.Forms.Label()
        Me.LblPlate1 = New System.Windows.Forms.Label()
        Me.Txtt2 = New System.Windows.Forms.TextBox()
        Me.Txtb2 = New System.Windows.Forms.TextBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        CType(Me.PicSez, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbL.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicSez
        '
        Me.PicSez.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.PicSez, "PicSez")
        Me.PicSez.Name = "PicSez"
        Me.PicSez.TabStop = False
        '
        'GrbL
        '
        Me.GrbL.Controls.Add(Me.TxtNstex)
        Me.GrbL.Controls.Add(Me.LblNstex)
        Me.GrbL.Controls.Add(Me.OptNoStiffeners)
        Me.GrbL.Controls.Add(Me.ChkIsDouble)
        Me.GrbL.Controls.Add(Me.OptIsTshaped)
        Me.GrbL.Controls.Add(Me.OptIsLshaped)
        Me.GrbL.Controls.Add(Me.OptIsRshaped)
        Me.GrbL.Controls.Add(Me.Label43)
        Me.GrbL.Controls.Add(Me.Label41)
        Me.GrbL.Controls.Add(Me.Txtb1)
        Me.GrbL.Controls.Add(Me.Txtt1)
        Me.GrbL.Controls.Add(Me.LblPlate2)
        Me.GrbL.Controls.Add(Me.LblPlate1)
        Me.GrbL.Controls.Add(Me.Txtt2)
        Me.GrbL.Controls.Add(Me.Txtb2)
        resources.ApplyResources(Me.GrbL, "GrbL")
        Me.GrbL.Name = "GrbL"
        Me.GrbL.TabStop = False
        '
        'TxtNstex
        '
        resources.ApplyResources(Me.TxtNstex, "TxtNstex")
        Me.TxtNstex.Name = "TxtNstex"
        '
        'LblNstex
        '
        resources.ApplyResources(Me.LblNstex, "LblNstex")
        Me.LblNstex.Name = "LblNstex"
        '
        'OptNoStiffeners
        '
        resources.ApplyResources(Me.OptNoStiffeners, "OptNoStiffeners")
        Me.OptNoStiffeners.Name = "OptNoStiffeners"
        Me.OptNoStiffeners.TabStop = True
        Me.OptNoStiffeners.UseVisualStyleBackColor = True
        '
        'ChkIsDouble
        '
        resources.ApplyResources(Me.ChkIsDouble, "ChkIsDouble")
        Me.ChkIsDouble.Name = "ChkIsDouble"
        Me.ChkIsDouble.UseVisualStyleBackColor = True
        '
        'OptIsTshaped
        '
        resources.ApplyResources(Me.OptIsTshaped, "OptIsTshaped")
        Me.OptIsTshaped.Name = "OptIsTshaped"
        Me.OptIsTshaped.TabStop = True
        Me.OptIsTshaped.UseVisualStyleBackColor = True
        '
        'OptIsLshaped
        '
        resources.ApplyResources(Me.OptIsLshaped, "OptIsLshaped")
        Me.OptIsLshaped.Name = "OptIsLshaped"
        Me.OptIsLshaped.TabStop = True
        Me.OptIsLshaped.UseVisualStyleBackColor = True
        '
        'OptIsRshaped
        '
        resources.ApplyResources(Me.OptIsRshaped, "OptIsRshaped")
        Me.OptIsRshaped.Name = "OptIsRshaped"
        Me.OptIsRshaped.TabStop = True
        Me.OptIsRshaped.UseVisualStyleBackColor = True
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Txtb1
        '
        resources.ApplyResources(Me.Txtb1, "Txtb1")
        Me.Txtb1.Name = "Txtb1"
        '
        'Txtt1
        '
        resources.ApplyResources(Me.Txtt1, "Txtt1")
        Me.Txtt1.Name = "Txtt1"
        '
        'LblPlate2
        '
        resources.ApplyResources(Me.LblPlate2, "LblPlate2")
        Me.LblPlate2.Name = "LblPlate2"
        '
        'LblPlate1
        '
        resources.ApplyResources(Me.LblPlate1, "LblPlate1")
        Me.LblPlate1.Name = "LblPlate1"
        '
        'Txtt2
        '
        resources.ApplyResources(Me.Txtt2, "Txtt2")
        Me.Txtt2.Name = "Txtt2"
        '
        'Txtb2
        '
        resources.ApplyResources(Me.Txtb2, "Txtb2")
        Me.Txtb2.Name = "Txtb2"
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'CmdOk
        '
        resources.ApplyResources(Me.CmdOk, "CmdOk")
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'FormVerticStiff
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrbL)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.PicSez)
        Me.Name = "FormVerticStiff"
        CType(Me.PicSez, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbL.ResumeLayout(False)
        Me.GrbL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicSez As System.Windows.Forms.PictureBox
    Friend WithEvents LblPlate2 As System.Windows.Forms.Label
    Friend WithEvents Txtt2 As System.Windows.Forms.TextBox
    Friend WithEvents Txtb2 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents LblPlate1 As System.Windows.Forms.Label
    Friend WithEvents Txtt1 As System.Windows.Forms.TextBox
    Friend WithEvents Txtb1 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents GrbL As System.Windows.Forms.GroupBox
    Friend WithEvents OptIsTshaped As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsLshaped As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsRshaped As System.Windows.Forms.RadioButton
    Friend WithEvents ChkIsDouble As System.Windows.Forms.CheckBox
    Friend WithEvents OptNoStiffeners As System.Windows.Forms.RadioButton
    Friend WithEvents LblNstex As System.Windows.Forms.Label
    Friend WithEvents TxtNstex As System.Windows.Forms.TextBox
End Class
