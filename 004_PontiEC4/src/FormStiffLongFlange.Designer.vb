<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStiffLongFlange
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStiffLongFlange))
        Me.OptIsVshapedDX = New System.Windows.Forms.RadioButton()
        Me.OptIsLshapedDX = New System.Windows.Forms.RadioButton()
        Me.LblbIsx = New System.Windows.Forms.Label()
        Me.TxtbIsx = New System.Windows.Forms.TextBox()
        Me.LblbIIDX = New System.Windows.Forms.Label()
        Me.TxtbIIdx = New System.Windows.Forms.TextBox()
        Me.LblbIIIDX = New System.Windows.Forms.Label()
        Me.TxtbIIIdx = New System.Windows.Forms.TextBox()
        Me.LblbIVDX = New System.Windows.Forms.Label()
        Me.TxtbIVDX = New System.Windows.Forms.TextBox()
        Me.Lblbsx = New System.Windows.Forms.Label()
        Me.Txtbsx = New System.Windows.Forms.TextBox()
        Me.LblbVIsx = New System.Windows.Forms.Label()
        Me.TxtbVIsx = New System.Windows.Forms.TextBox()
        Me.lblbdx = New System.Windows.Forms.Label()
        Me.Txtbdx = New System.Windows.Forms.TextBox()
        Me.LbltslIIIDX = New System.Windows.Forms.Label()
        Me.TxttslIIIdx = New System.Windows.Forms.TextBox()
        Me.LbltslIVDX = New System.Windows.Forms.Label()
        Me.TxttslIVdx = New System.Windows.Forms.TextBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.LblNstiffSX = New System.Windows.Forms.Label()
        Me.TxtNstiffSX = New System.Windows.Forms.TextBox()
        Me.LblNstiffDX = New System.Windows.Forms.Label()
        Me.TxtNstiffDX = New System.Windows.Forms.TextBox()
        Me.PicFlangeSX = New System.Windows.Forms.PictureBox()
        Me.OptIsInternalSX = New System.Windows.Forms.RadioButton()
        Me.OptIsOutstandSX = New System.Windows.Forms.RadioButton()
        Me.OptIsInternalDX = New System.Windows.Forms.RadioButton()
        Me.OptIsOutstandDX = New System.Windows.Forms.RadioButton()
        Me.GrbFlangeSX = New System.Windows.Forms.GroupBox()
        Me.TxtcTetaSX = New System.Windows.Forms.TextBox()
        Me.LblTetaSX = New System.Windows.Forms.Label()
        Me.LblcTetaSX = New System.Windows.Forms.Label()
        Me.LblSigmaSX = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OptIsTshapedSX = New System.Windows.Forms.RadioButton()
        Me.OptIsLshapedSX = New System.Windows.Forms.RadioButton()
        Me.OptIsNoStiffenedSX = New System.Windows.Forms.RadioButton()
        Me.OptIsVshapedSX = New System.Windows.Forms.RadioButton()
        Me.LblKsigmaSX = New System.Windows.Forms.Label()
        Me.GrbGeometricSX = New System.Windows.Forms.GroupBox()
        Me.LbltslIVSX = New System.Windows.Forms.Label()
        Me.TxttslIVsx = New System.Windows.Forms.TextBox()
        Me.LblbIVSX = New System.Windows.Forms.Label()
        Me.LbltslIIISX = New System.Windows.Forms.Label()
        Me.TxtbIIIsx = New System.Windows.Forms.TextBox()
        Me.LblbIISX = New System.Windows.Forms.Label()
        Me.TxttslIIIsx = New System.Windows.Forms.TextBox()
        Me.TxtbIVsx = New System.Windows.Forms.TextBox()
        Me.LblbIIISX = New System.Windows.Forms.Label()
        Me.TxtbIIsx = New System.Windows.Forms.TextBox()
        Me.GrbShLagBetaSX = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtBetaSLUSX = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBetaSLESX = New System.Windows.Forms.TextBox()
        Me.TxtKsigmaSX = New System.Windows.Forms.TextBox()
        Me.ChkIsIncludeAreaStiffSX = New System.Windows.Forms.CheckBox()
        Me.GrbFlangeDX = New System.Windows.Forms.GroupBox()
        Me.TxtcTetaDX = New System.Windows.Forms.TextBox()
        Me.LblTetaDX = New System.Windows.Forms.Label()
        Me.LblcTetaDX = New System.Windows.Forms.Label()
        Me.LblSigmaDX = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.OptIsTshapedDX = New System.Windows.Forms.RadioButton()
        Me.OptIsNoStiffenedDX = New System.Windows.Forms.RadioButton()
        Me.LblKsigmaDX = New System.Windows.Forms.Label()
        Me.GrbGeometricDX = New System.Windows.Forms.GroupBox()
        Me.LblbVIdx = New System.Windows.Forms.Label()
        Me.TxtbIdx = New System.Windows.Forms.TextBox()
        Me.TxtbVIdx = New System.Windows.Forms.TextBox()
        Me.LblbIdx = New System.Windows.Forms.Label()
        Me.GrbShLagBetaDX = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtBetaSLUDX = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtBetaSLEDX = New System.Windows.Forms.TextBox()
        Me.TxtKsigmaDX = New System.Windows.Forms.TextBox()
        Me.ChkIsIncludeAreaStiffDX = New System.Windows.Forms.CheckBox()
        Me.CmdDefault = New System.Windows.Forms.Button()
        Me.CMnuBetaShLag = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CalcBetaShLagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridCoefBetaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShLagStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicFlangeDX = New System.Windows.Forms.PictureBox()
        CType(Me.PicFlangeSX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbFlangeSX.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrbGeometricSX.SuspendLayout()
        Me.GrbShLagBetaSX.SuspendLayout()
        Me.GrbFlangeDX.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrbGeometricDX.SuspendLayout()
        Me.GrbShLagBetaDX.SuspendLayout()
        Me.CMnuBetaShLag.SuspendLayout()
        CType(Me.PicFlangeDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OptIsVshapedDX
        '
        resources.ApplyResources(Me.OptIsVshapedDX, "OptIsVshapedDX")
        Me.OptIsVshapedDX.Name = "OptIsVshapedDX"
        Me.OptIsVshapedDX.TabStop = True
        Me.OptIsVshapedDX.UseVisualStyleBackColor = True
        '
        'OptIsLshapedDX
        '
        resources.ApplyResources(Me.OptIsLshapedDX, "OptIsLshapedDX")
        Me.OptIsLshapedDX.Name = "OptIsLshapedDX"
        Me.OptIsLshapedDX.TabStop = True
        Me.OptIsLshapedDX.UseVisualStyleBackColor = True
        '
        'LblbIsx
        '
        resources.ApplyResources(Me.LblbIsx, "LblbIsx")
        Me.LblbIsx.Name = "LblbIsx"
        '
        'TxtbIsx
        '
        resources.ApplyResources(Me.TxtbIsx, "TxtbIsx")
        Me.TxtbIsx.Name = "TxtbIsx"
        '
        'LblbIIDX
        '
        resources.ApplyResources(Me.LblbIIDX, "LblbIIDX")
        Me.LblbIIDX.Name = "LblbIIDX"
        '
        'TxtbIIdx
        '
        resources.ApplyResources(Me.TxtbIIdx, "TxtbIIdx")
        Me.TxtbIIdx.Name = "TxtbIIdx"
        '
        'LblbIIIDX
        '
        resources.ApplyResources(Me.LblbIIIDX, "LblbIIIDX")
        Me.LblbIIIDX.Name = "LblbIIIDX"
        '
        'TxtbIIIdx
        '
        resources.ApplyResources(Me.TxtbIIIdx, "TxtbIIIdx")
        Me.TxtbIIIdx.Name = "TxtbIIIdx"
        '
        'LblbIVDX
        '
        resources.ApplyResources(Me.LblbIVDX, "LblbIVDX")
        Me.LblbIVDX.Name = "LblbIVDX"
        '
        'TxtbIVDX
        '
        resources.ApplyResources(Me.TxtbIVDX, "TxtbIVDX")
        Me.TxtbIVDX.Name = "TxtbIVDX"
        '
        'Lblbsx
        '
        resources.ApplyResources(Me.Lblbsx, "Lblbsx")
        Me.Lblbsx.Name = "Lblbsx"
        '
        'Txtbsx
        '
        resources.ApplyResources(Me.Txtbsx, "Txtbsx")
        Me.Txtbsx.Name = "Txtbsx"
        '
        'LblbVIsx
        '
        resources.ApplyResources(Me.LblbVIsx, "LblbVIsx")
        Me.LblbVIsx.Name = "LblbVIsx"
        '
        'TxtbVIsx
        '
        resources.ApplyResources(Me.TxtbVIsx, "TxtbVIsx")
        Me.TxtbVIsx.Name = "TxtbVIsx"
        '
        'lblbdx
        '
        resources.ApplyResources(Me.lblbdx, "lblbdx")
        Me.lblbdx.Name = "lblbdx"
        '
        'Txtbdx
        '
        resources.ApplyResources(Me.Txtbdx, "Txtbdx")
        Me.Txtbdx.Name = "Txtbdx"
        Me.Txtbdx.ReadOnly = True
        '
        'LbltslIIIDX
        '
        resources.ApplyResources(Me.LbltslIIIDX, "LbltslIIIDX")
        Me.LbltslIIIDX.Name = "LbltslIIIDX"
        '
        'TxttslIIIdx
        '
        resources.ApplyResources(Me.TxttslIIIdx, "TxttslIIIdx")
        Me.TxttslIIIdx.Name = "TxttslIIIdx"
        '
        'LbltslIVDX
        '
        resources.ApplyResources(Me.LbltslIVDX, "LbltslIVDX")
        Me.LbltslIVDX.Name = "LbltslIVDX"
        '
        'TxttslIVdx
        '
        resources.ApplyResources(Me.TxttslIVdx, "TxttslIVdx")
        Me.TxttslIVdx.Name = "TxttslIVdx"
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
        'LblNstiffSX
        '
        resources.ApplyResources(Me.LblNstiffSX, "LblNstiffSX")
        Me.LblNstiffSX.Name = "LblNstiffSX"
        '
        'TxtNstiffSX
        '
        resources.ApplyResources(Me.TxtNstiffSX, "TxtNstiffSX")
        Me.TxtNstiffSX.Name = "TxtNstiffSX"
        '
        'LblNstiffDX
        '
        resources.ApplyResources(Me.LblNstiffDX, "LblNstiffDX")
        Me.LblNstiffDX.Name = "LblNstiffDX"
        '
        'TxtNstiffDX
        '
        resources.ApplyResources(Me.TxtNstiffDX, "TxtNstiffDX")
        Me.TxtNstiffDX.Name = "TxtNstiffDX"
        '
        'PicFlangeSX
        '
        Me.PicFlangeSX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicFlangeSX.ErrorImage = Nothing
        resources.ApplyResources(Me.PicFlangeSX, "PicFlangeSX")
        Me.PicFlangeSX.InitialImage = Nothing
        Me.PicFlangeSX.Name = "PicFlangeSX"
        Me.PicFlangeSX.TabStop = False
        '
        'OptIsInternalSX
        '
        resources.ApplyResources(Me.OptIsInternalSX, "OptIsInternalSX")
        Me.OptIsInternalSX.Name = "OptIsInternalSX"
        Me.OptIsInternalSX.UseVisualStyleBackColor = True
        '
        'OptIsOutstandSX
        '
        resources.ApplyResources(Me.OptIsOutstandSX, "OptIsOutstandSX")
        Me.OptIsOutstandSX.Name = "OptIsOutstandSX"
        Me.OptIsOutstandSX.UseVisualStyleBackColor = True
        '
        'OptIsInternalDX
        '
        resources.ApplyResources(Me.OptIsInternalDX, "OptIsInternalDX")
        Me.OptIsInternalDX.Name = "OptIsInternalDX"
        Me.OptIsInternalDX.UseVisualStyleBackColor = True
        '
        'OptIsOutstandDX
        '
        resources.ApplyResources(Me.OptIsOutstandDX, "OptIsOutstandDX")
        Me.OptIsOutstandDX.Name = "OptIsOutstandDX"
        Me.OptIsOutstandDX.UseVisualStyleBackColor = True
        '
        'GrbFlangeSX
        '
        Me.GrbFlangeSX.Controls.Add(Me.TxtcTetaSX)
        Me.GrbFlangeSX.Controls.Add(Me.LblTetaSX)
        Me.GrbFlangeSX.Controls.Add(Me.LblcTetaSX)
        Me.GrbFlangeSX.Controls.Add(Me.LblSigmaSX)
        Me.GrbFlangeSX.Controls.Add(Me.GroupBox3)
        Me.GrbFlangeSX.Controls.Add(Me.LblKsigmaSX)
        Me.GrbFlangeSX.Controls.Add(Me.GrbGeometricSX)
        Me.GrbFlangeSX.Controls.Add(Me.GrbShLagBetaSX)
        Me.GrbFlangeSX.Controls.Add(Me.Lblbsx)
        Me.GrbFlangeSX.Controls.Add(Me.TxtKsigmaSX)
        Me.GrbFlangeSX.Controls.Add(Me.Txtbsx)
        Me.GrbFlangeSX.Controls.Add(Me.OptIsInternalSX)
        Me.GrbFlangeSX.Controls.Add(Me.OptIsOutstandSX)
        Me.GrbFlangeSX.Controls.Add(Me.ChkIsIncludeAreaStiffSX)
        resources.ApplyResources(Me.GrbFlangeSX, "GrbFlangeSX")
        Me.GrbFlangeSX.Name = "GrbFlangeSX"
        Me.GrbFlangeSX.TabStop = False
        '
        'TxtcTetaSX
        '
        resources.ApplyResources(Me.TxtcTetaSX, "TxtcTetaSX")
        Me.TxtcTetaSX.Name = "TxtcTetaSX"
        '
        'LblTetaSX
        '
        resources.ApplyResources(Me.LblTetaSX, "LblTetaSX")
        Me.LblTetaSX.Name = "LblTetaSX"
        '
        'LblcTetaSX
        '
        resources.ApplyResources(Me.LblcTetaSX, "LblcTetaSX")
        Me.LblcTetaSX.Name = "LblcTetaSX"
        '
        'LblSigmaSX
        '
        resources.ApplyResources(Me.LblSigmaSX, "LblSigmaSX")
        Me.LblSigmaSX.Name = "LblSigmaSX"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.OptIsTshapedSX)
        Me.GroupBox3.Controls.Add(Me.OptIsLshapedSX)
        Me.GroupBox3.Controls.Add(Me.OptIsNoStiffenedSX)
        Me.GroupBox3.Controls.Add(Me.OptIsVshapedSX)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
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
        'OptIsNoStiffenedSX
        '
        resources.ApplyResources(Me.OptIsNoStiffenedSX, "OptIsNoStiffenedSX")
        Me.OptIsNoStiffenedSX.Name = "OptIsNoStiffenedSX"
        Me.OptIsNoStiffenedSX.TabStop = True
        Me.OptIsNoStiffenedSX.UseVisualStyleBackColor = True
        '
        'OptIsVshapedSX
        '
        resources.ApplyResources(Me.OptIsVshapedSX, "OptIsVshapedSX")
        Me.OptIsVshapedSX.Name = "OptIsVshapedSX"
        Me.OptIsVshapedSX.TabStop = True
        Me.OptIsVshapedSX.UseVisualStyleBackColor = True
        '
        'LblKsigmaSX
        '
        resources.ApplyResources(Me.LblKsigmaSX, "LblKsigmaSX")
        Me.LblKsigmaSX.Name = "LblKsigmaSX"
        '
        'GrbGeometricSX
        '
        Me.GrbGeometricSX.Controls.Add(Me.LbltslIVSX)
        Me.GrbGeometricSX.Controls.Add(Me.TxttslIVsx)
        Me.GrbGeometricSX.Controls.Add(Me.LblbIVSX)
        Me.GrbGeometricSX.Controls.Add(Me.LblNstiffSX)
        Me.GrbGeometricSX.Controls.Add(Me.LbltslIIISX)
        Me.GrbGeometricSX.Controls.Add(Me.TxtNstiffSX)
        Me.GrbGeometricSX.Controls.Add(Me.TxtbVIsx)
        Me.GrbGeometricSX.Controls.Add(Me.LblbVIsx)
        Me.GrbGeometricSX.Controls.Add(Me.TxtbIIIsx)
        Me.GrbGeometricSX.Controls.Add(Me.LblbIsx)
        Me.GrbGeometricSX.Controls.Add(Me.LblbIISX)
        Me.GrbGeometricSX.Controls.Add(Me.TxtbIsx)
        Me.GrbGeometricSX.Controls.Add(Me.TxttslIIIsx)
        Me.GrbGeometricSX.Controls.Add(Me.TxtbIVsx)
        Me.GrbGeometricSX.Controls.Add(Me.LblbIIISX)
        Me.GrbGeometricSX.Controls.Add(Me.TxtbIIsx)
        resources.ApplyResources(Me.GrbGeometricSX, "GrbGeometricSX")
        Me.GrbGeometricSX.Name = "GrbGeometricSX"
        Me.GrbGeometricSX.TabStop = False
        '
        'LbltslIVSX
        '
        resources.ApplyResources(Me.LbltslIVSX, "LbltslIVSX")
        Me.LbltslIVSX.Name = "LbltslIVSX"
        '
        'TxttslIVsx
        '
        resources.ApplyResources(Me.TxttslIVsx, "TxttslIVsx")
        Me.TxttslIVsx.Name = "TxttslIVsx"
        '
        'LblbIVSX
        '
        resources.ApplyResources(Me.LblbIVSX, "LblbIVSX")
        Me.LblbIVSX.Name = "LblbIVSX"
        '
        'LbltslIIISX
        '
        resources.ApplyResources(Me.LbltslIIISX, "LbltslIIISX")
        Me.LbltslIIISX.Name = "LbltslIIISX"
        '
        'TxtbIIIsx
        '
        resources.ApplyResources(Me.TxtbIIIsx, "TxtbIIIsx")
        Me.TxtbIIIsx.Name = "TxtbIIIsx"
        '
        'LblbIISX
        '
        resources.ApplyResources(Me.LblbIISX, "LblbIISX")
        Me.LblbIISX.Name = "LblbIISX"
        '
        'TxttslIIIsx
        '
        resources.ApplyResources(Me.TxttslIIIsx, "TxttslIIIsx")
        Me.TxttslIIIsx.Name = "TxttslIIIsx"
        '
        'TxtbIVsx
        '
        resources.ApplyResources(Me.TxtbIVsx, "TxtbIVsx")
        Me.TxtbIVsx.Name = "TxtbIVsx"
        '
        'LblbIIISX
        '
        resources.ApplyResources(Me.LblbIIISX, "LblbIIISX")
        Me.LblbIIISX.Name = "LblbIIISX"
        '
        'TxtbIIsx
        '
        resources.ApplyResources(Me.TxtbIIsx, "TxtbIIsx")
        Me.TxtbIIsx.Name = "TxtbIIsx"
        '
        'GrbShLagBetaSX
        '
        Me.GrbShLagBetaSX.Controls.Add(Me.Label4)
        Me.GrbShLagBetaSX.Controls.Add(Me.Label5)
        Me.GrbShLagBetaSX.Controls.Add(Me.TxtBetaSLUSX)
        Me.GrbShLagBetaSX.Controls.Add(Me.Label3)
        Me.GrbShLagBetaSX.Controls.Add(Me.Label2)
        Me.GrbShLagBetaSX.Controls.Add(Me.TxtBetaSLESX)
        resources.ApplyResources(Me.GrbShLagBetaSX, "GrbShLagBetaSX")
        Me.GrbShLagBetaSX.Name = "GrbShLagBetaSX"
        Me.GrbShLagBetaSX.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'TxtBetaSLUSX
        '
        resources.ApplyResources(Me.TxtBetaSLUSX, "TxtBetaSLUSX")
        Me.TxtBetaSLUSX.Name = "TxtBetaSLUSX"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'TxtBetaSLESX
        '
        resources.ApplyResources(Me.TxtBetaSLESX, "TxtBetaSLESX")
        Me.TxtBetaSLESX.Name = "TxtBetaSLESX"
        '
        'TxtKsigmaSX
        '
        resources.ApplyResources(Me.TxtKsigmaSX, "TxtKsigmaSX")
        Me.TxtKsigmaSX.Name = "TxtKsigmaSX"
        '
        'ChkIsIncludeAreaStiffSX
        '
        resources.ApplyResources(Me.ChkIsIncludeAreaStiffSX, "ChkIsIncludeAreaStiffSX")
        Me.ChkIsIncludeAreaStiffSX.Name = "ChkIsIncludeAreaStiffSX"
        Me.ChkIsIncludeAreaStiffSX.UseVisualStyleBackColor = True
        '
        'GrbFlangeDX
        '
        Me.GrbFlangeDX.Controls.Add(Me.TxtcTetaDX)
        Me.GrbFlangeDX.Controls.Add(Me.LblTetaDX)
        Me.GrbFlangeDX.Controls.Add(Me.LblcTetaDX)
        Me.GrbFlangeDX.Controls.Add(Me.LblSigmaDX)
        Me.GrbFlangeDX.Controls.Add(Me.GroupBox4)
        Me.GrbFlangeDX.Controls.Add(Me.LblKsigmaDX)
        Me.GrbFlangeDX.Controls.Add(Me.GrbGeometricDX)
        Me.GrbFlangeDX.Controls.Add(Me.GrbShLagBetaDX)
        Me.GrbFlangeDX.Controls.Add(Me.Txtbdx)
        Me.GrbFlangeDX.Controls.Add(Me.TxtKsigmaDX)
        Me.GrbFlangeDX.Controls.Add(Me.OptIsOutstandDX)
        Me.GrbFlangeDX.Controls.Add(Me.lblbdx)
        Me.GrbFlangeDX.Controls.Add(Me.OptIsInternalDX)
        Me.GrbFlangeDX.Controls.Add(Me.ChkIsIncludeAreaStiffDX)
        resources.ApplyResources(Me.GrbFlangeDX, "GrbFlangeDX")
        Me.GrbFlangeDX.Name = "GrbFlangeDX"
        Me.GrbFlangeDX.TabStop = False
        '
        'TxtcTetaDX
        '
        resources.ApplyResources(Me.TxtcTetaDX, "TxtcTetaDX")
        Me.TxtcTetaDX.Name = "TxtcTetaDX"
        '
        'LblTetaDX
        '
        resources.ApplyResources(Me.LblTetaDX, "LblTetaDX")
        Me.LblTetaDX.Name = "LblTetaDX"
        '
        'LblcTetaDX
        '
        resources.ApplyResources(Me.LblcTetaDX, "LblcTetaDX")
        Me.LblcTetaDX.Name = "LblcTetaDX"
        '
        'LblSigmaDX
        '
        resources.ApplyResources(Me.LblSigmaDX, "LblSigmaDX")
        Me.LblSigmaDX.Name = "LblSigmaDX"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.OptIsTshapedDX)
        Me.GroupBox4.Controls.Add(Me.OptIsLshapedDX)
        Me.GroupBox4.Controls.Add(Me.OptIsVshapedDX)
        Me.GroupBox4.Controls.Add(Me.OptIsNoStiffenedDX)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'OptIsTshapedDX
        '
        resources.ApplyResources(Me.OptIsTshapedDX, "OptIsTshapedDX")
        Me.OptIsTshapedDX.Name = "OptIsTshapedDX"
        Me.OptIsTshapedDX.TabStop = True
        Me.OptIsTshapedDX.UseVisualStyleBackColor = True
        '
        'OptIsNoStiffenedDX
        '
        resources.ApplyResources(Me.OptIsNoStiffenedDX, "OptIsNoStiffenedDX")
        Me.OptIsNoStiffenedDX.Name = "OptIsNoStiffenedDX"
        Me.OptIsNoStiffenedDX.TabStop = True
        Me.OptIsNoStiffenedDX.UseVisualStyleBackColor = True
        '
        'LblKsigmaDX
        '
        resources.ApplyResources(Me.LblKsigmaDX, "LblKsigmaDX")
        Me.LblKsigmaDX.Name = "LblKsigmaDX"
        '
        'GrbGeometricDX
        '
        Me.GrbGeometricDX.Controls.Add(Me.LbltslIVDX)
        Me.GrbGeometricDX.Controls.Add(Me.TxttslIVdx)
        Me.GrbGeometricDX.Controls.Add(Me.LblbVIdx)
        Me.GrbGeometricDX.Controls.Add(Me.TxtbIdx)
        Me.GrbGeometricDX.Controls.Add(Me.LblNstiffDX)
        Me.GrbGeometricDX.Controls.Add(Me.TxtbVIdx)
        Me.GrbGeometricDX.Controls.Add(Me.LblbIdx)
        Me.GrbGeometricDX.Controls.Add(Me.LblbIVDX)
        Me.GrbGeometricDX.Controls.Add(Me.LbltslIIIDX)
        Me.GrbGeometricDX.Controls.Add(Me.TxtbIIIdx)
        Me.GrbGeometricDX.Controls.Add(Me.TxtbIIdx)
        Me.GrbGeometricDX.Controls.Add(Me.LblbIIDX)
        Me.GrbGeometricDX.Controls.Add(Me.TxttslIIIdx)
        Me.GrbGeometricDX.Controls.Add(Me.TxtbIVDX)
        Me.GrbGeometricDX.Controls.Add(Me.TxtNstiffDX)
        Me.GrbGeometricDX.Controls.Add(Me.LblbIIIDX)
        resources.ApplyResources(Me.GrbGeometricDX, "GrbGeometricDX")
        Me.GrbGeometricDX.Name = "GrbGeometricDX"
        Me.GrbGeometricDX.TabStop = False
        '
        'LblbVIdx
        '
        resources.ApplyResources(Me.LblbVIdx, "LblbVIdx")
        Me.LblbVIdx.Name = "LblbVIdx"
        '
        'TxtbIdx
        '
        resources.ApplyResources(Me.TxtbIdx, "TxtbIdx")
        Me.TxtbIdx.Name = "TxtbIdx"
        '
        'TxtbVIdx
        '
        resources.ApplyResources(Me.TxtbVIdx, "TxtbVIdx")
        Me.TxtbVIdx.Name = "TxtbVIdx"
        '
        'LblbIdx
        '
        resources.ApplyResources(Me.LblbIdx, "LblbIdx")
        Me.LblbIdx.Name = "LblbIdx"
        '
        'GrbShLagBetaDX
        '
        Me.GrbShLagBetaDX.Controls.Add(Me.Label6)
        Me.GrbShLagBetaDX.Controls.Add(Me.Label7)
        Me.GrbShLagBetaDX.Controls.Add(Me.TxtBetaSLUDX)
        Me.GrbShLagBetaDX.Controls.Add(Me.Label8)
        Me.GrbShLagBetaDX.Controls.Add(Me.Label9)
        Me.GrbShLagBetaDX.Controls.Add(Me.TxtBetaSLEDX)
        resources.ApplyResources(Me.GrbShLagBetaDX, "GrbShLagBetaDX")
        Me.GrbShLagBetaDX.Name = "GrbShLagBetaDX"
        Me.GrbShLagBetaDX.TabStop = False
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
        'TxtBetaSLUDX
        '
        resources.ApplyResources(Me.TxtBetaSLUDX, "TxtBetaSLUDX")
        Me.TxtBetaSLUDX.Name = "TxtBetaSLUDX"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'TxtBetaSLEDX
        '
        resources.ApplyResources(Me.TxtBetaSLEDX, "TxtBetaSLEDX")
        Me.TxtBetaSLEDX.Name = "TxtBetaSLEDX"
        '
        'TxtKsigmaDX
        '
        resources.ApplyResources(Me.TxtKsigmaDX, "TxtKsigmaDX")
        Me.TxtKsigmaDX.Name = "TxtKsigmaDX"
        '
        'ChkIsIncludeAreaStiffDX
        '
        resources.ApplyResources(Me.ChkIsIncludeAreaStiffDX, "ChkIsIncludeAreaStiffDX")
        Me.ChkIsIncludeAreaStiffDX.Name = "ChkIsIncludeAreaStiffDX"
        Me.ChkIsIncludeAreaStiffDX.UseVisualStyleBackColor = True
        '
        'CmdDefault
        '
        resources.ApplyResources(Me.CmdDefault, "CmdDefault")
        Me.CmdDefault.Name = "CmdDefault"
        Me.CmdDefault.UseVisualStyleBackColor = True
        '
        'CMnuBetaShLag
        '
        Me.CMnuBetaShLag.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcBetaShLagToolStripMenuItem, Me.GridCoefBetaToolStripMenuItem, Me.ShLagStripMenuItem})
        Me.CMnuBetaShLag.Name = "CMnuBetaShLag"
        resources.ApplyResources(Me.CMnuBetaShLag, "CMnuBetaShLag")
        '
        'CalcBetaShLagToolStripMenuItem
        '
        Me.CalcBetaShLagToolStripMenuItem.Name = "CalcBetaShLagToolStripMenuItem"
        resources.ApplyResources(Me.CalcBetaShLagToolStripMenuItem, "CalcBetaShLagToolStripMenuItem")
        '
        'GridCoefBetaToolStripMenuItem
        '
        Me.GridCoefBetaToolStripMenuItem.Name = "GridCoefBetaToolStripMenuItem"
        resources.ApplyResources(Me.GridCoefBetaToolStripMenuItem, "GridCoefBetaToolStripMenuItem")
        '
        'ShLagStripMenuItem
        '
        Me.ShLagStripMenuItem.Name = "ShLagStripMenuItem"
        resources.ApplyResources(Me.ShLagStripMenuItem, "ShLagStripMenuItem")
        '
        'PicFlangeDX
        '
        Me.PicFlangeDX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicFlangeDX.ErrorImage = Nothing
        resources.ApplyResources(Me.PicFlangeDX, "PicFlangeDX")
        Me.PicFlangeDX.InitialImage = Nothing
        Me.PicFlangeDX.Name = "PicFlangeDX"
        Me.PicFlangeDX.TabStop = False
        '
        'FormStiffLongFlange
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ContextMenuStrip = Me.CMnuBetaShLag
        Me.Controls.Add(Me.PicFlangeDX)
        Me.Controls.Add(Me.GrbFlangeSX)
        Me.Controls.Add(Me.GrbFlangeDX)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdDefault)
        Me.Controls.Add(Me.PicFlangeSX)
        Me.Controls.Add(Me.CmdOk)
        Me.Name = "FormStiffLongFlange"
        CType(Me.PicFlangeSX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbFlangeSX.ResumeLayout(False)
        Me.GrbFlangeSX.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrbGeometricSX.ResumeLayout(False)
        Me.GrbGeometricSX.PerformLayout()
        Me.GrbShLagBetaSX.ResumeLayout(False)
        Me.GrbShLagBetaSX.PerformLayout()
        Me.GrbFlangeDX.ResumeLayout(False)
        Me.GrbFlangeDX.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrbGeometricDX.ResumeLayout(False)
        Me.GrbGeometricDX.PerformLayout()
        Me.GrbShLagBetaDX.ResumeLayout(False)
        Me.GrbShLagBetaDX.PerformLayout()
        Me.CMnuBetaShLag.ResumeLayout(False)
        CType(Me.PicFlangeDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicFlangeSX As System.Windows.Forms.PictureBox
    Friend WithEvents OptIsVshapedDX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsLshapedDX As System.Windows.Forms.RadioButton
    Friend WithEvents LblbIsx As System.Windows.Forms.Label
    Friend WithEvents TxtbIsx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIIDX As System.Windows.Forms.Label
    Friend WithEvents TxtbIIdx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIIIDX As System.Windows.Forms.Label
    Friend WithEvents TxtbIIIdx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIVDX As System.Windows.Forms.Label
    Friend WithEvents TxtbIVDX As System.Windows.Forms.TextBox
    Friend WithEvents Lblbsx As System.Windows.Forms.Label
    Friend WithEvents Txtbsx As System.Windows.Forms.TextBox
    Friend WithEvents LblbVIsx As System.Windows.Forms.Label
    Friend WithEvents TxtbVIsx As System.Windows.Forms.TextBox
    Friend WithEvents lblbdx As System.Windows.Forms.Label
    Friend WithEvents Txtbdx As System.Windows.Forms.TextBox
    Friend WithEvents LbltslIIIDX As System.Windows.Forms.Label
    Friend WithEvents TxttslIIIdx As System.Windows.Forms.TextBox
    Friend WithEvents LbltslIVDX As System.Windows.Forms.Label
    Friend WithEvents TxttslIVdx As System.Windows.Forms.TextBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents LblNstiffSX As System.Windows.Forms.Label
    Friend WithEvents TxtNstiffSX As System.Windows.Forms.TextBox
    Friend WithEvents LblNstiffDX As System.Windows.Forms.Label
    Friend WithEvents TxtNstiffDX As System.Windows.Forms.TextBox
    Friend WithEvents OptIsInternalSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsOutstandSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsInternalDX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsOutstandDX As System.Windows.Forms.RadioButton
    Friend WithEvents GrbFlangeSX As System.Windows.Forms.GroupBox
    Friend WithEvents GrbFlangeDX As System.Windows.Forms.GroupBox
    Friend WithEvents CmdDefault As System.Windows.Forms.Button
    Friend WithEvents OptIsNoStiffenedDX As System.Windows.Forms.RadioButton
    Friend WithEvents TxtBetaSLESX As System.Windows.Forms.TextBox
    Friend WithEvents GrbShLagBetaSX As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtBetaSLUSX As System.Windows.Forms.TextBox
    Friend WithEvents GrbShLagBetaDX As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtBetaSLUDX As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtBetaSLEDX As System.Windows.Forms.TextBox
    Friend WithEvents CMnuBetaShLag As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CalcBetaShLagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridCoefBetaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptIsTshapedDX As System.Windows.Forms.RadioButton
    Friend WithEvents LblbVIdx As System.Windows.Forms.Label
    Friend WithEvents TxtbVIdx As System.Windows.Forms.TextBox
    Friend WithEvents TxtbIdx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIdx As System.Windows.Forms.Label
    Friend WithEvents GrbGeometricDX As System.Windows.Forms.GroupBox
    Friend WithEvents GrbGeometricSX As System.Windows.Forms.GroupBox
    Friend WithEvents OptIsNoStiffenedSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsVshapedSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsTshapedSX As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsLshapedSX As System.Windows.Forms.RadioButton
    Friend WithEvents LbltslIVSX As System.Windows.Forms.Label
    Friend WithEvents TxttslIVsx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIVSX As System.Windows.Forms.Label
    Friend WithEvents LbltslIIISX As System.Windows.Forms.Label
    Friend WithEvents TxtbIIIsx As System.Windows.Forms.TextBox
    Friend WithEvents TxtbIIsx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIISX As System.Windows.Forms.Label
    Friend WithEvents TxttslIIIsx As System.Windows.Forms.TextBox
    Friend WithEvents TxtbIVsx As System.Windows.Forms.TextBox
    Friend WithEvents LblbIIISX As System.Windows.Forms.Label
    Friend WithEvents PicFlangeDX As System.Windows.Forms.PictureBox
    Friend WithEvents ChkIsIncludeAreaStiffSX As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIsIncludeAreaStiffDX As System.Windows.Forms.CheckBox
    Friend WithEvents LblKsigmaSX As System.Windows.Forms.Label
    Friend WithEvents TxtKsigmaSX As System.Windows.Forms.TextBox
    Friend WithEvents LblKsigmaDX As System.Windows.Forms.Label
    Friend WithEvents TxtKsigmaDX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LblSigmaSX As System.Windows.Forms.Label
    Friend WithEvents LblSigmaDX As System.Windows.Forms.Label
    Friend WithEvents ShLagStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtcTetaSX As System.Windows.Forms.TextBox
    Friend WithEvents LblTetaSX As System.Windows.Forms.Label
    Friend WithEvents LblcTetaSX As System.Windows.Forms.Label
    Friend WithEvents TxtcTetaDX As System.Windows.Forms.TextBox
    Friend WithEvents LblTetaDX As System.Windows.Forms.Label
    Friend WithEvents LblcTetaDX As System.Windows.Forms.Label
End Class
