<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLambda1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLambda1))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblLuceMom = New System.Windows.Forms.Label()
        Me.TxtLuceLambda1Mom = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.OptMidspan = New System.Windows.Forms.RadioButton()
        Me.OptSupport = New System.Windows.Forms.RadioButton()
        Me.LblLambda1Mom = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblLuceShear = New System.Windows.Forms.Label()
        Me.TxtLuceLambda1Shear = New System.Windows.Forms.TextBox()
        Me.LblLambda1Shear = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'LblLuceMom
        '
        resources.ApplyResources(Me.LblLuceMom, "LblLuceMom")
        Me.LblLuceMom.Name = "LblLuceMom"
        '
        'TxtLuceLambda1Mom
        '
        resources.ApplyResources(Me.TxtLuceLambda1Mom, "TxtLuceLambda1Mom")
        Me.TxtLuceLambda1Mom.Name = "TxtLuceLambda1Mom"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'CmdExit
        '
        resources.ApplyResources(Me.CmdExit, "CmdExit")
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'CmdOk
        '
        resources.ApplyResources(Me.CmdOk, "CmdOk")
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'OptMidspan
        '
        resources.ApplyResources(Me.OptMidspan, "OptMidspan")
        Me.OptMidspan.Name = "OptMidspan"
        Me.OptMidspan.TabStop = True
        Me.OptMidspan.UseVisualStyleBackColor = True
        '
        'OptSupport
        '
        resources.ApplyResources(Me.OptSupport, "OptSupport")
        Me.OptSupport.Name = "OptSupport"
        Me.OptSupport.TabStop = True
        Me.OptSupport.UseVisualStyleBackColor = True
        '
        'LblLambda1Mom
        '
        resources.ApplyResources(Me.LblLambda1Mom, "LblLambda1Mom")
        Me.LblLambda1Mom.Name = "LblLambda1Mom"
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
        'LblLuceShear
        '
        resources.ApplyResources(Me.LblLuceShear, "LblLuceShear")
        Me.LblLuceShear.Name = "LblLuceShear"
        '
        'TxtLuceLambda1Shear
        '
        resources.ApplyResources(Me.TxtLuceLambda1Shear, "TxtLuceLambda1Shear")
        Me.TxtLuceLambda1Shear.Name = "TxtLuceLambda1Shear"
        '
        'LblLambda1Shear
        '
        resources.ApplyResources(Me.LblLambda1Shear, "LblLambda1Shear")
        Me.LblLambda1Shear.Name = "LblLambda1Shear"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'FormLambda1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LblLambda1Shear)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblLuceShear)
        Me.Controls.Add(Me.TxtLuceLambda1Shear)
        Me.Controls.Add(Me.LblLambda1Mom)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.OptSupport)
        Me.Controls.Add(Me.OptMidspan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblLuceMom)
        Me.Controls.Add(Me.TxtLuceLambda1Mom)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CmdOk)
        Me.Name = "FormLambda1"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblLuceMom As System.Windows.Forms.Label
    Friend WithEvents TxtLuceLambda1Mom As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents OptMidspan As System.Windows.Forms.RadioButton
    Friend WithEvents OptSupport As System.Windows.Forms.RadioButton
    Friend WithEvents LblLambda1Mom As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LblLuceShear As System.Windows.Forms.Label
    Friend WithEvents TxtLuceLambda1Shear As System.Windows.Forms.TextBox
    Friend WithEvents LblLambda1Shear As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
