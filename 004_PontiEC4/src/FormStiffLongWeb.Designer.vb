<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStiffLongWeb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStiffLongWeb))
        Me.PicSez = New System.Windows.Forms.PictureBox()
        Me.GrpCarattStiffnersLong = New System.Windows.Forms.GroupBox()
        Me.GrbR = New System.Windows.Forms.GroupBox()
        Me.OptIsNoStiffDX = New System.Windows.Forms.RadioButton()
        Me.OptIsTshapedDX = New System.Windows.Forms.RadioButton()
        Me.OptIsLshapedDX = New System.Windows.Forms.RadioButton()
        Me.OptIsRshapedDX = New System.Windows.Forms.RadioButton()
        Me.LblVerticDX = New System.Windows.Forms.Label()
        Me.LblHorizDX = New System.Windows.Forms.Label()
        Me.Txtthsldx = New System.Windows.Forms.TextBox()
        Me.Txthsldx = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Txttbsldx = New System.Windows.Forms.TextBox()
        Me.Txtbsldx = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GrbL = New System.Windows.Forms.GroupBox()
        Me.OptIsNoStiffSX = New System.Windows.Forms.RadioButton()
        Me.OptIsTshapedSX = New System.Windows.Forms.RadioButton()
        Me.OptIsLshapedSX = New System.Windows.Forms.RadioButton()
        Me.OptIsRshapedSX = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Txtbslsx = New System.Windows.Forms.TextBox()
        Me.Txttbslsx = New System.Windows.Forms.TextBox()
        Me.LblVerticSX = New System.Windows.Forms.Label()
        Me.LblHorizSX = New System.Windows.Forms.Label()
        Me.Txtthslsx = New System.Windows.Forms.TextBox()
        Me.Txthslsx = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Txth2 = New System.Windows.Forms.TextBox()
        Me.Txth1 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.PicStifSX = New System.Windows.Forms.PictureBox()
        Me.PicStifDX = New System.Windows.Forms.PictureBox()
        CType(Me.PicSez, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCarattStiffnersLong.SuspendLayout()
        Me.GrbR.SuspendLayout()
        Me.GrbL.SuspendLayout()
        CType(Me.PicStifSX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStifDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicSez
        '
        Me.PicSez.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicSez.ErrorImage = Nothing
        resources.ApplyResources(Me.PicSez, "PicSez")
        Me.PicSez.InitialImage = Nothing
        Me.PicSez.Name = "PicSez"
        Me.PicSez.TabStop = False
        '
        'GrpCarattStiffnersLong
        '
        Me.GrpCarattStiffnersLong.Controls.Add(Me.GrbR)
        Me.GrpCarattStiffnersLong.Controls.Add(Me.GrbL)
        Me.GrpCarattStiffnersLong.Controls.Add(Me.Label48)
        Me.GrpCarattStiffnersLong.Controls.Add(Me.Txth2)
        Me.GrpCarattStiffnersLong.Controls.Add(Me.Txth1)
        Me.GrpCarattStiffnersLong.Controls.Add(Me.Label47)
        resources.ApplyResources(Me.GrpCarattStiffnersLong, "GrpCarattStiffnersLong")
        Me.GrpCarattStiffnersLong.Name = "GrpCarattStiffnersLong"
        Me.GrpCarattStiffnersLong.TabStop = False
        '
        'GrbR
        '
        Me.GrbR.Controls.Add(Me.OptIsNoStiffDX)
        Me.GrbR.Controls.Add(Me.OptIsTshapedDX)
        Me.GrbR.Controls.Add(Me.OptIsLshapedDX)
        Me.GrbR.Controls.Add(Me.OptIsRshapedDX)
        Me.GrbR.Controls.Add(Me.LblVerticDX)
        Me.GrbR.Controls.Add(Me.LblHorizDX)
        Me.GrbR.Controls.Add(Me.Txtthsldx)
        Me.GrbR.Controls.Add(Me.Txthsldx)
        Me.GrbR.Controls.Add(Me.Label44)
        Me.GrbR.Controls.Add(Me.Txttbsldx)
        Me.GrbR.Controls.Add(Me.Txtbsldx)
        Me.GrbR.Controls.Add(Me.Label45)
        resources.ApplyResources(Me.GrbR, "GrbR")
        Me.GrbR.Name = "GrbR"
        Me.GrbR.TabStop = False
        '
        'OptIsNoStiffDX
        '
        resources.ApplyResources(Me.OptIsNoStiffDX, "OptIsNoStiffDX")
        Me.OptIsNoStiffDX.Name = "OptIsNoStiffDX"
        Me.OptIsNoStiffDX.TabStop = True
        Me.OptIsNoStiffDX.UseVisualStyleBackColor = True
        '
        'OptIsTshapedDX
        '
        resources.ApplyResources(Me.OptIsTshapedDX, "OptIsTshapedDX")
        Me.OptIsTshapedDX.Name = "OptIsTshapedDX"
        Me.OptIsTshapedDX.TabStop = True
        Me.OptIsTshapedDX.UseVisualStyleBackColor = True
        '
        'OptIsLshapedDX
        '
        resources.ApplyResources(Me.OptIsLshapedDX, "OptIsLshapedDX")
        Me.OptIsLshapedDX.Name = "OptIsLshapedDX"
        Me.OptIsLshapedDX.TabStop = True
        Me.OptIsLshapedDX.UseVisualStyleBackColor = True
        '
        'OptIsRshapedDX
        '
        resources.ApplyResources(Me.OptIsRshapedDX, "OptIsRshapedDX")
        Me.OptIsRshapedDX.Name = "OptIsRshapedDX"
        Me.OptIsRshapedDX.TabStop = True
        Me.OptIsRshapedDX.UseVisualStyleBackColor = True
        '
        'LblVerticDX
        '
        resources.ApplyResources(Me.LblVerticDX, "LblVerticDX")
        Me.LblVerticDX.Name = "LblVerticDX"
        '
        'LblHorizDX
        '
        resources.ApplyResources(Me.LblHorizDX, "LblHorizDX")
        Me.LblHorizDX.Name = "LblHorizDX"
        '
        'Txtthsldx
        '
        resources.ApplyResources(Me.Txtthsldx, "Txtthsldx")
        Me.Txtthsldx.Name = "Txtthsldx"
        '
        'Txthsldx
        '
        resources.ApplyResources(Me.Txthsldx, "Txthsldx")
        Me.Txthsldx.Name = "Txthsldx"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'Txttbsldx
        '
        resources.ApplyResources(Me.Txttbsldx, "Txttbsldx")
        Me.Txttbsldx.Name = "Txttbsldx"
        '
        'Txtbsldx
        '
        resources.ApplyResources(Me.Txtbsldx, "Txtbsldx")
        Me.Txtbsldx.Name = "Txtbsldx"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'GrbL
        '
        Me.GrbL.Controls.Add(Me.OptIsNoStiffSX)
        Me.GrbL.Controls.Add(Me.OptIsTshapedSX)
        Me.GrbL.Controls.Add(Me.OptIsLshapedSX)
        Me.GrbL.Controls.Add(Me.OptIsRshapedSX)
        Me.GrbL.Controls.Add(Me.Label43)
        Me.GrbL.Controls.Add(Me.Label41)
        Me.GrbL.Controls.Add(Me.Txtbslsx)
        Me.GrbL.Controls.Add(Me.Txttbslsx)
        Me.GrbL.Controls.Add(Me.LblVerticSX)
        Me.GrbL.Controls.Add(Me.LblHorizSX)
        Me.GrbL.Controls.Add(Me.Txtthslsx)
        Me.GrbL.Controls.Add(Me.Txthslsx)
        resources.ApplyResources(Me.GrbL, "GrbL")
        Me.GrbL.Name = "GrbL"
        Me.GrbL.TabStop = False
        '
        'OptIsNoStiffSX
        '
        resources.ApplyResources(Me.OptIsNoStiffSX, "OptIsNoStiffSX")
        Me.OptIsNoStiffSX.Name = "OptIsNoStiffSX"
        Me.OptIsNoStiffSX.TabStop = True
        Me.OptIsNoStiffSX.UseVisualStyleBackColor = True
        '
        'OptIsTshapedSX
        '
        resources.ApplyResources(Me.OptIsTshapedSX, "OptIsTshapedSX")
        Me.OptIsTshapedSX.Name = "OptIsTshapedSX"
        Me.OptIsTshapedSX.TabStop = True
        Me.OptIsTshapedSX.UseVisualStyleBackColor = True
        '
        'OptIsLshapedSX
        '
        resources.ApplyResources(Me.OptIsLshapedSX, "OptIsLshapedSX")
        Me.OptIsLshapedSX.Name = "OptIsLshapedSX"
        Me.OptIsLshapedSX.TabStop = True
        Me.OptIsLshapedSX.UseVisualStyleBackColor = True
        '
        'OptIsRshapedSX
        '
        resources.ApplyResources(Me.OptIsRshapedSX, "OptIsRshapedSX")
        Me.OptIsRshapedSX.Name = "OptIsRshapedSX"
        Me.OptIsRshapedSX.TabStop = True
        Me.OptIsRshapedSX.UseVisualStyleBackColor = True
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
        'Txtbslsx
        '
        resources.ApplyResources(Me.Txtbslsx, "Txtbslsx")
        Me.Txtbslsx.Name = "Txtbslsx"
        '
        'Txttbslsx
        '
        resources.ApplyResources(Me.Txttbslsx, "Txttbslsx")
        Me.Txttbslsx.Name = "Txttbslsx"
        '
        'LblVerticSX
        '
        resources.ApplyResources(Me.LblVerticSX, "LblVerticSX")
        Me.LblVerticSX.Name = "LblVerticSX"
        '
        'LblHorizSX
        '
        resources.ApplyResources(Me.LblHorizSX, "LblHorizSX")
        Me.LblHorizSX.Name = "LblHorizSX"
        '
        'Txtthslsx
        '
        resources.ApplyResources(Me.Txtthslsx, "Txtthslsx")
        Me.Txtthslsx.Name = "Txtthslsx"
        '
        'Txthslsx
        '
        resources.ApplyResources(Me.Txthslsx, "Txthslsx")
        Me.Txthslsx.Name = "Txthslsx"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Txth2
        '
        resources.ApplyResources(Me.Txth2, "Txth2")
        Me.Txth2.Name = "Txth2"
        '
        'Txth1
        '
        resources.ApplyResources(Me.Txth1, "Txth1")
        Me.Txth1.Name = "Txth1"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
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
        'PicStifSX
        '
        resources.ApplyResources(Me.PicStifSX, "PicStifSX")
        Me.PicStifSX.Name = "PicStifSX"
        Me.PicStifSX.TabStop = False
        '
        'PicStifDX
        '
        resources.ApplyResources(Me.PicStifDX, "PicStifDX")
        Me.PicStifDX.Name = "PicStifDX"
        Me.PicStifDX.TabStop = False
        '
        'FormStiffLongWeb
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicStifDX)
        Me.Controls.Add(Me.PicStifSX)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.GrpCarattStiffnersLong)
        Me.Controls.Add(Me.PicSez)
        Me.Name = "FormStiffLongWeb"
        CType(Me.PicSez, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCarattStiffnersLong.ResumeLayout(False)
        Me.GrpCarattStiffnersLong.PerformLayout()
        Me.GrbR.ResumeLayout(False)
        Me.GrbR.PerformLayout()
        Me.GrbL.ResumeLayout(False)
        Me.GrbL.PerformLayout()
        CType(Me.PicStifSX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStifDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PicSez As System.Windows.Forms.PictureBox
    Friend WithEvents GrpCarattStiffnersLong As System.Windows.Forms.GroupBox
    Friend WithEvents Txtthsldx As System.Windows.Forms.TextBox
    Friend WithEvents Txth2 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Txthsldx As System.Windows.Forms.TextBox
    Friend WithEvents Txth1 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Txttbsldx As System.Windows.Forms.TextBox
    Friend WithEvents Txtbsldx As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents LblVerticSX As System.Windows.Forms.Label
    Friend WithEvents Txtthslsx As System.Windows.Forms.TextBox
    Friend WithEvents Txthslsx As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents LblHorizSX As System.Windows.Forms.Label
    Friend WithEvents Txttbslsx As System.Windows.Forms.TextBox
    Friend WithEvents Txtbslsx As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents GrbL As System.Windows.Forms.GroupBox
    Friend WithEvents OptIsTshapedSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsLshapedSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsRshapedSX As System.Windows.Forms.RadioButton
    Friend WithEvents GrbR As System.Windows.Forms.GroupBox
    Friend WithEvents LblVerticDX As System.Windows.Forms.Label
    Friend WithEvents LblHorizDX As System.Windows.Forms.Label
    Friend WithEvents OptIsTshapedDX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsLshapedDX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsRshapedDX As System.Windows.Forms.RadioButton
    Friend WithEvents PicStifSX As System.Windows.Forms.PictureBox
    Friend WithEvents PicStifDX As System.Windows.Forms.PictureBox
    Friend WithEvents OptIsNoStiffSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsNoStiffDX As System.Windows.Forms.RadioButton
End Class
