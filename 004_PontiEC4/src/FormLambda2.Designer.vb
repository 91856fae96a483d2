<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLambda2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLambda2))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.OptNobs1 = New System.Windows.Forms.RadioButton
        Me.OptNobs2 = New System.Windows.Forms.RadioButton
        Me.OptNobs4 = New System.Windows.Forms.RadioButton
        Me.OptNobs3 = New System.Windows.Forms.RadioButton
        Me.OptNobsUser = New System.Windows.Forms.RadioButton
        Me.GrpNumOsservazioni = New System.Windows.Forms.GroupBox
        Me.CmdCalc2 = New System.Windows.Forms.Button
        Me.TxtNObs = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GrpDistribuzCarico = New System.Windows.Forms.GroupBox
        Me.CmdCalc1 = New System.Windows.Forms.Button
        Me.TxtPercQ5 = New System.Windows.Forms.TextBox
        Me.TxtPercQ4 = New System.Windows.Forms.TextBox
        Me.TxtPercQ3 = New System.Windows.Forms.TextBox
        Me.TxtPercQ2 = New System.Windows.Forms.TextBox
        Me.TxtPercQ1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.OptUser = New System.Windows.Forms.RadioButton
        Me.OptLocalTraffic = New System.Windows.Forms.RadioButton
        Me.OptMediumDistance = New System.Windows.Forms.RadioButton
        Me.OptLongDistance = New System.Windows.Forms.RadioButton
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdOk = New System.Windows.Forms.Button
        Me.GrpCalcolo = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LblQml = New System.Windows.Forms.Label
        Me.LblLambda2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LblLambdaV2 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.LblNobs = New System.Windows.Forms.Label
        Me.LblQmlv = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LblQo = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpNumOsservazioni.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDistribuzCarico.SuspendLayout()
        Me.GrpCalcolo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'OptNobs1
        '
        resources.ApplyResources(Me.OptNobs1, "OptNobs1")
        Me.OptNobs1.Name = "OptNobs1"
        Me.OptNobs1.TabStop = True
        Me.OptNobs1.UseVisualStyleBackColor = True
        '
        'OptNobs2
        '
        resources.ApplyResources(Me.OptNobs2, "OptNobs2")
        Me.OptNobs2.Name = "OptNobs2"
        Me.OptNobs2.TabStop = True
        Me.OptNobs2.UseVisualStyleBackColor = True
        '
        'OptNobs4
        '
        resources.ApplyResources(Me.OptNobs4, "OptNobs4")
        Me.OptNobs4.Name = "OptNobs4"
        Me.OptNobs4.TabStop = True
        Me.OptNobs4.UseVisualStyleBackColor = True
        '
        'OptNobs3
        '
        resources.ApplyResources(Me.OptNobs3, "OptNobs3")
        Me.OptNobs3.Name = "OptNobs3"
        Me.OptNobs3.TabStop = True
        Me.OptNobs3.UseVisualStyleBackColor = True
        '
        'OptNobsUser
        '
        resources.ApplyResources(Me.OptNobsUser, "OptNobsUser")
        Me.OptNobsUser.Name = "OptNobsUser"
        Me.OptNobsUser.TabStop = True
        Me.OptNobsUser.UseVisualStyleBackColor = True
        '
        'GrpNumOsservazioni
        '
        Me.GrpNumOsservazioni.Controls.Add(Me.CmdCalc2)
        Me.GrpNumOsservazioni.Controls.Add(Me.TxtNObs)
        Me.GrpNumOsservazioni.Controls.Add(Me.Label1)
        Me.GrpNumOsservazioni.Controls.Add(Me.OptNobsUser)
        Me.GrpNumOsservazioni.Controls.Add(Me.OptNobs3)
        Me.GrpNumOsservazioni.Controls.Add(Me.OptNobs4)
        Me.GrpNumOsservazioni.Controls.Add(Me.OptNobs2)
        Me.GrpNumOsservazioni.Controls.Add(Me.OptNobs1)
        Me.GrpNumOsservazioni.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.GrpNumOsservazioni, "GrpNumOsservazioni")
        Me.GrpNumOsservazioni.Name = "GrpNumOsservazioni"
        Me.GrpNumOsservazioni.TabStop = False
        '
        'CmdCalc2
        '
        Me.CmdCalc2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CmdCalc2, "CmdCalc2")
        Me.CmdCalc2.Name = "CmdCalc2"
        Me.CmdCalc2.UseVisualStyleBackColor = False
        '
        'TxtNObs
        '
        resources.ApplyResources(Me.TxtNObs, "TxtNObs")
        Me.TxtNObs.Name = "TxtNObs"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'GrpDistribuzCarico
        '
        Me.GrpDistribuzCarico.Controls.Add(Me.CmdCalc1)
        Me.GrpDistribuzCarico.Controls.Add(Me.TxtPercQ5)
        Me.GrpDistribuzCarico.Controls.Add(Me.TxtPercQ4)
        Me.GrpDistribuzCarico.Controls.Add(Me.TxtPercQ3)
        Me.GrpDistribuzCarico.Controls.Add(Me.TxtPercQ2)
        Me.GrpDistribuzCarico.Controls.Add(Me.TxtPercQ1)
        Me.GrpDistribuzCarico.Controls.Add(Me.Label2)
        Me.GrpDistribuzCarico.Controls.Add(Me.OptUser)
        Me.GrpDistribuzCarico.Controls.Add(Me.OptLocalTraffic)
        Me.GrpDistribuzCarico.Controls.Add(Me.OptMediumDistance)
        Me.GrpDistribuzCarico.Controls.Add(Me.OptLongDistance)
        Me.GrpDistribuzCarico.Controls.Add(Me.PictureBox3)
        resources.ApplyResources(Me.GrpDistribuzCarico, "GrpDistribuzCarico")
        Me.GrpDistribuzCarico.Name = "GrpDistribuzCarico"
        Me.GrpDistribuzCarico.TabStop = False
        '
        'CmdCalc1
        '
        Me.CmdCalc1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CmdCalc1, "CmdCalc1")
        Me.CmdCalc1.Name = "CmdCalc1"
        Me.CmdCalc1.UseVisualStyleBackColor = False
        '
        'TxtPercQ5
        '
        resources.ApplyResources(Me.TxtPercQ5, "TxtPercQ5")
        Me.TxtPercQ5.Name = "TxtPercQ5"
        '
        'TxtPercQ4
        '
        resources.ApplyResources(Me.TxtPercQ4, "TxtPercQ4")
        Me.TxtPercQ4.Name = "TxtPercQ4"
        '
        'TxtPercQ3
        '
        resources.ApplyResources(Me.TxtPercQ3, "TxtPercQ3")
        Me.TxtPercQ3.Name = "TxtPercQ3"
        '
        'TxtPercQ2
        '
        resources.ApplyResources(Me.TxtPercQ2, "TxtPercQ2")
        Me.TxtPercQ2.Name = "TxtPercQ2"
        '
        'TxtPercQ1
        '
        resources.ApplyResources(Me.TxtPercQ1, "TxtPercQ1")
        Me.TxtPercQ1.Name = "TxtPercQ1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'OptUser
        '
        resources.ApplyResources(Me.OptUser, "OptUser")
        Me.OptUser.Name = "OptUser"
        Me.OptUser.TabStop = True
        Me.OptUser.UseVisualStyleBackColor = True
        '
        'OptLocalTraffic
        '
        resources.ApplyResources(Me.OptLocalTraffic, "OptLocalTraffic")
        Me.OptLocalTraffic.Name = "OptLocalTraffic"
        Me.OptLocalTraffic.TabStop = True
        Me.OptLocalTraffic.UseVisualStyleBackColor = True
        '
        'OptMediumDistance
        '
        resources.ApplyResources(Me.OptMediumDistance, "OptMediumDistance")
        Me.OptMediumDistance.Name = "OptMediumDistance"
        Me.OptMediumDistance.TabStop = True
        Me.OptMediumDistance.UseVisualStyleBackColor = True
        '
        'OptLongDistance
        '
        resources.ApplyResources(Me.OptLongDistance, "OptLongDistance")
        Me.OptLongDistance.Name = "OptLongDistance"
        Me.OptLongDistance.TabStop = True
        Me.OptLongDistance.UseVisualStyleBackColor = True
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
        'GrpCalcolo
        '
        Me.GrpCalcolo.Controls.Add(Me.Label5)
        Me.GrpCalcolo.Controls.Add(Me.LblQml)
        Me.GrpCalcolo.Controls.Add(Me.LblLambda2)
        Me.GrpCalcolo.Controls.Add(Me.Label6)
        Me.GrpCalcolo.Controls.Add(Me.Label7)
        Me.GrpCalcolo.Controls.Add(Me.LblLambdaV2)
        Me.GrpCalcolo.Controls.Add(Me.Label15)
        Me.GrpCalcolo.Controls.Add(Me.Label14)
        Me.GrpCalcolo.Controls.Add(Me.Label8)
        Me.GrpCalcolo.Controls.Add(Me.Label13)
        Me.GrpCalcolo.Controls.Add(Me.LblNobs)
        Me.GrpCalcolo.Controls.Add(Me.LblQmlv)
        Me.GrpCalcolo.Controls.Add(Me.Label4)
        Me.GrpCalcolo.Controls.Add(Me.LblQo)
        Me.GrpCalcolo.Controls.Add(Me.PictureBox2)
        resources.ApplyResources(Me.GrpCalcolo, "GrpCalcolo")
        Me.GrpCalcolo.Name = "GrpCalcolo"
        Me.GrpCalcolo.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'LblQml
        '
        resources.ApplyResources(Me.LblQml, "LblQml")
        Me.LblQml.Name = "LblQml"
        '
        'LblLambda2
        '
        resources.ApplyResources(Me.LblLambda2, "LblLambda2")
        Me.LblLambda2.Name = "LblLambda2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'LblLambdaV2
        '
        resources.ApplyResources(Me.LblLambdaV2, "LblLambdaV2")
        Me.LblLambdaV2.Name = "LblLambdaV2"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'LblNobs
        '
        resources.ApplyResources(Me.LblNobs, "LblNobs")
        Me.LblNobs.Name = "LblNobs"
        '
        'LblQmlv
        '
        resources.ApplyResources(Me.LblQmlv, "LblQmlv")
        Me.LblQmlv.Name = "LblQmlv"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'LblQo
        '
        resources.ApplyResources(Me.LblQo, "LblQo")
        Me.LblQo.Name = "LblQo"
        '
        'FormLambda2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrpCalcolo)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.GrpDistribuzCarico)
        Me.Controls.Add(Me.GrpNumOsservazioni)
        Me.Name = "FormLambda2"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpNumOsservazioni.ResumeLayout(False)
        Me.GrpNumOsservazioni.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDistribuzCarico.ResumeLayout(False)
        Me.GrpDistribuzCarico.PerformLayout()
        Me.GrpCalcolo.ResumeLayout(False)
        Me.GrpCalcolo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OptNobs1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptNobs2 As System.Windows.Forms.RadioButton
    Friend WithEvents OptNobs4 As System.Windows.Forms.RadioButton
    Friend WithEvents OptNobs3 As System.Windows.Forms.RadioButton
    Friend WithEvents OptNobsUser As System.Windows.Forms.RadioButton
    Friend WithEvents GrpNumOsservazioni As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNObs As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GrpDistribuzCarico As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OptUser As System.Windows.Forms.RadioButton
    Friend WithEvents OptLocalTraffic As System.Windows.Forms.RadioButton
    Friend WithEvents OptMediumDistance As System.Windows.Forms.RadioButton
    Friend WithEvents OptLongDistance As System.Windows.Forms.RadioButton
    Friend WithEvents TxtPercQ5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPercQ4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPercQ3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPercQ2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPercQ1 As System.Windows.Forms.TextBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents GrpCalcolo As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblQo As System.Windows.Forms.Label
    Friend WithEvents LblNobs As System.Windows.Forms.Label
    Friend WithEvents LblQmlv As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblLambdaV2 As System.Windows.Forms.Label
    Friend WithEvents CmdCalc1 As System.Windows.Forms.Button
    Friend WithEvents CmdCalc2 As System.Windows.Forms.Button
    Friend WithEvents LblLambda2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblQml As System.Windows.Forms.Label
End Class
