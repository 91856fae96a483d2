<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInpMateriali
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInpMateriali))
        Me.GrpCls = New System.Windows.Forms.GroupBox()
        Me.CmbWk = New System.Windows.Forms.ComboBox()
        Me.LblWk = New System.Windows.Forms.Label()
        Me.Txtfck = New System.Windows.Forms.TextBox()
        Me.TxtFcteff = New System.Windows.Forms.TextBox()
        Me.LblFcteff = New System.Windows.Forms.Label()
        Me.LblGammac = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TxtAlfaTerm = New System.Windows.Forms.TextBox()
        Me.LblAlfaTerm = New System.Windows.Forms.Label()
        Me.CmbTipoInerti = New System.Windows.Forms.ComboBox()
        Me.CmbTipo = New System.Windows.Forms.ComboBox()
        Me.TxtGammac = New System.Windows.Forms.TextBox()
        Me.LblTipoInerti = New System.Windows.Forms.Label()
        Me.LblTipo = New System.Windows.Forms.Label()
        Me.Lblfck = New System.Windows.Forms.Label()
        Me.GrpAcciaio = New System.Windows.Forms.GroupBox()
        Me.AccCarp = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtEtaPlafond = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmdSteelBF = New System.Windows.Forms.Button()
        Me.CmdSteelWeb = New System.Windows.Forms.Button()
        Me.CmdSteelTF = New System.Windows.Forms.Button()
        Me.LblSteelGradeBF = New System.Windows.Forms.Label()
        Me.LblSteelGradeWeb = New System.Windows.Forms.Label()
        Me.LblTipoAccBF = New System.Windows.Forms.Label()
        Me.LblTipoAccWeb = New System.Windows.Forms.Label()
        Me.CmdShowSteelDatabase = New System.Windows.Forms.Button()
        Me.LblSteelGradeTF = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtGammaFCarp = New System.Windows.Forms.TextBox()
        Me.TxtGammaMserv = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.CmdGammaMfCarp = New System.Windows.Forms.Button()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtGammaMfCarp = New System.Windows.Forms.TextBox()
        Me.LblCoeffParz = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtGammaM1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtGammaM0 = New System.Windows.Forms.TextBox()
        Me.LblTipoAccTF = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.AccOrd = New System.Windows.Forms.GroupBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.LblResistFat = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TxtDeltaSigmaRsk = New System.Windows.Forms.TextBox()
        Me.LblCoefAccOrd = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtGammaMfArm = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtGammaFArm = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TxtgammaSArm = New System.Windows.Forms.TextBox()
        Me.Txtfyk = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txtvacc = New System.Windows.Forms.TextBox()
        Me.TxtEacc = New System.Windows.Forms.TextBox()
        Me.Lblvacc = New System.Windows.Forms.Label()
        Me.LblEacc = New System.Windows.Forms.Label()
        Me.GrpEtaCls = New System.Windows.Forms.GroupBox()
        Me.LblPsiLDefImp = New System.Windows.Forms.Label()
        Me.Txtts = New System.Windows.Forms.TextBox()
        Me.Lblts = New System.Windows.Forms.Label()
        Me.TxtPsiLDefImp = New System.Windows.Forms.TextBox()
        Me.Txtt0DefImp = New System.Windows.Forms.TextBox()
        Me.Lblt0DefImp = New System.Windows.Forms.Label()
        Me.LblPsiLritiro = New System.Windows.Forms.Label()
        Me.Txtt0Rit = New System.Windows.Forms.TextBox()
        Me.Lblt0Rit = New System.Windows.Forms.Label()
        Me.TxtPsiLritiro = New System.Windows.Forms.TextBox()
        Me.Txtt0Perm = New System.Windows.Forms.TextBox()
        Me.Lblt0Perm = New System.Windows.Forms.Label()
        Me.LblPsiLPerm = New System.Windows.Forms.Label()
        Me.Txtt = New System.Windows.Forms.TextBox()
        Me.Lblt = New System.Windows.Forms.Label()
        Me.TxtPsiLPerm = New System.Windows.Forms.TextBox()
        Me.GrpAmbiente = New System.Windows.Forms.GroupBox()
        Me.TxtAesp = New System.Windows.Forms.TextBox()
        Me.LblAesp = New System.Windows.Forms.Label()
        Me.TxtRH = New System.Windows.Forms.TextBox()
        Me.LblRH = New System.Windows.Forms.Label()
        Me.TxtUesp = New System.Windows.Forms.TextBox()
        Me.LblUesp = New System.Windows.Forms.Label()
        Me.GrpCoazioniCls = New System.Windows.Forms.GroupBox()
        Me.LblGammaQth = New System.Windows.Forms.Label()
        Me.TxtGammaQth = New System.Windows.Forms.TextBox()
        Me.TxtGammaQsh = New System.Windows.Forms.TextBox()
        Me.LblGammaQsh = New System.Windows.Forms.Label()
        Me.OptIsInpDirRitiro = New System.Windows.Forms.RadioButton()
        Me.OptIsCalcAutoRitiro = New System.Windows.Forms.RadioButton()
        Me.LblDeltaT = New System.Windows.Forms.Label()
        Me.TxtEpsRitiro = New System.Windows.Forms.TextBox()
        Me.LblEpsRitiro = New System.Windows.Forms.Label()
        Me.TxtDeltaT = New System.Windows.Forms.TextBox()
        Me.GrpPioli = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LblDeltaTauc = New System.Windows.Forms.Label()
        Me.LblDeltaSigmac = New System.Windows.Forms.Label()
        Me.TxtDeltaTauc = New System.Windows.Forms.TextBox()
        Me.TxtDeltaSigmac = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblRange = New System.Windows.Forms.Label()
        Me.Txtks = New System.Windows.Forms.TextBox()
        Me.TxtGammav = New System.Windows.Forms.TextBox()
        Me.Lblfupioli = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txtfupioli = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtGammaFfPioli = New System.Windows.Forms.TextBox()
        Me.LblCoeffPioliFatica = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtGammaMfsPioli = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CmdDeafault = New System.Windows.Forms.Button()
        Me.GrbInputDirCoeff = New System.Windows.Forms.GroupBox()
        Me.OptInpDirCoefOmog = New System.Windows.Forms.RadioButton()
        Me.OptAutoCalcCoefOmog = New System.Windows.Forms.RadioButton()
        Me.TxtnEtt0DefImposte = New System.Windows.Forms.TextBox()
        Me.LblnEtt0DefImposte = New System.Windows.Forms.Label()
        Me.TxtnEtt0Ritiro = New System.Windows.Forms.TextBox()
        Me.LblnEtt0Ritiro = New System.Windows.Forms.Label()
        Me.TxtnEtt0Perm = New System.Windows.Forms.TextBox()
        Me.LblnEtt0Perm = New System.Windows.Forms.Label()
        Me.TxtnE0 = New System.Windows.Forms.TextBox()
        Me.LblnE0 = New System.Windows.Forms.Label()
        Me.GrpFaticaLambda = New System.Windows.Forms.GroupBox()
        Me.LblTraffAltreCorsie1 = New System.Windows.Forms.Label()
        Me.LblVitaStrutt1 = New System.Windows.Forms.Label()
        Me.LblCompTraff1 = New System.Windows.Forms.Label()
        Me.LblVolTraff1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtFiFat = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtLambdaS4 = New System.Windows.Forms.TextBox()
        Me.TxtLambdaS3 = New System.Windows.Forms.TextBox()
        Me.TxtLambdaS2 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.LblArmature = New System.Windows.Forms.Label()
        Me.LblCarpenteria = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmdLambdaV2 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtLambda4 = New System.Windows.Forms.TextBox()
        Me.TxtLambda3 = New System.Windows.Forms.TextBox()
        Me.TxtLambda2 = New System.Windows.Forms.TextBox()
        Me.CmdLambdaV3 = New System.Windows.Forms.Button()
        Me.LblAsterisc = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtLambdaV4 = New System.Windows.Forms.TextBox()
        Me.LblConnettori = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TxtLambdaV1 = New System.Windows.Forms.TextBox()
        Me.TxtLambdaV3 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TxtLambdaV2 = New System.Windows.Forms.TextBox()
        Me.CClsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CClsBindingSourceDefImp = New System.Windows.Forms.BindingSource(Me.components)
        Me.CClsBindingSourceRitiro = New System.Windows.Forms.BindingSource(Me.components)
        Me.CAcciaioOrdinarioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CAcciaioCarpenteriaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CAccPioliBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrpCls.SuspendLayout()
        Me.GrpAcciaio.SuspendLayout()
        Me.AccCarp.SuspendLayout()
        Me.AccOrd.SuspendLayout()
        Me.GrpEtaCls.SuspendLayout()
        Me.GrpAmbiente.SuspendLayout()
        Me.GrpCoazioniCls.SuspendLayout()
        Me.GrpPioli.SuspendLayout()
        Me.GrbInputDirCoeff.SuspendLayout()
        Me.GrpFaticaLambda.SuspendLayout()
        CType(Me.CClsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CClsBindingSourceDefImp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CClsBindingSourceRitiro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAcciaioOrdinarioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAcciaioCarpenteriaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAccPioliBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrpCls
        '
        Me.GrpCls.Controls.Add(Me.CmbWk)
        Me.GrpCls.Controls.Add(Me.LblWk)
        Me.GrpCls.Controls.Add(Me.Txtfck)
        Me.GrpCls.Controls.Add(Me.TxtFcteff)
        Me.GrpCls.Controls.Add(Me.LblFcteff)
        Me.GrpCls.Controls.Add(Me.LblGammac)
        Me.GrpCls.Controls.Add(Me.Label2)
        Me.GrpCls.Controls.Add(Me.Label101)
        Me.GrpCls.Controls.Add(Me.TxtAlfaTerm)
        Me.GrpCls.Controls.Add(Me.LblAlfaTerm)
        Me.GrpCls.Controls.Add(Me.CmbTipoInerti)
        Me.GrpCls.Controls.Add(Me.CmbTipo)
        Me.GrpCls.Controls.Add(Me.TxtGammac)
        Me.GrpCls.Controls.Add(Me.LblTipoInerti)
        Me.GrpCls.Controls.Add(Me.LblTipo)
        Me.GrpCls.Controls.Add(Me.Lblfck)
        resources.ApplyResources(Me.GrpCls, "GrpCls")
        Me.GrpCls.Name = "GrpCls"
        Me.GrpCls.TabStop = False
        '
        'CmbWk
        '
        Me.CmbWk.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "wk", True))
        Me.CmbWk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWk.FormattingEnabled = True
        resources.ApplyResources(Me.CmbWk, "CmbWk")
        Me.CmbWk.Name = "CmbWk"
        '
        'LblWk
        '
        resources.ApplyResources(Me.LblWk, "LblWk")
        Me.LblWk.Name = "LblWk"
        '
        'Txtfck
        '
        Me.Txtfck.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "fck", True))
        resources.ApplyResources(Me.Txtfck, "Txtfck")
        Me.Txtfck.Name = "Txtfck"
        '
        'TxtFcteff
        '
        Me.TxtFcteff.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "fcteff", True))
        resources.ApplyResources(Me.TxtFcteff, "TxtFcteff")
        Me.TxtFcteff.Name = "TxtFcteff"
        '
        'LblFcteff
        '
        resources.ApplyResources(Me.LblFcteff, "LblFcteff")
        Me.LblFcteff.Name = "LblFcteff"
        '
        'LblGammac
        '
        resources.ApplyResources(Me.LblGammac, "LblGammac")
        Me.LblGammac.Name = "LblGammac"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        '
        'TxtAlfaTerm
        '
        Me.TxtAlfaTerm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "AlfaTerm", True))
        resources.ApplyResources(Me.TxtAlfaTerm, "TxtAlfaTerm")
        Me.TxtAlfaTerm.Name = "TxtAlfaTerm"
        '
        'LblAlfaTerm
        '
        resources.ApplyResources(Me.LblAlfaTerm, "LblAlfaTerm")
        Me.LblAlfaTerm.Name = "LblAlfaTerm"
        '
        'CmbTipoInerti
        '
        Me.CmbTipoInerti.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "tipoInerti", True))
        Me.CmbTipoInerti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoInerti.FormattingEnabled = True
        Me.CmbTipoInerti.Items.AddRange(New Object() {resources.GetString("CmbTipoInerti.Items"), resources.GetString("CmbTipoInerti.Items1"), resources.GetString("CmbTipoInerti.Items2"), resources.GetString("CmbTipoInerti.Items3")})
        resources.ApplyResources(Me.CmbTipoInerti, "CmbTipoInerti")
        Me.CmbTipoInerti.Name = "CmbTipoInerti"
        '
        'CmbTipo
        '
        Me.CmbTipo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "tipo", True))
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.FormattingEnabled = True
        Me.CmbTipo.Items.AddRange(New Object() {resources.GetString("CmbTipo.Items"), resources.GetString("CmbTipo.Items1"), resources.GetString("CmbTipo.Items2")})
        resources.ApplyResources(Me.CmbTipo, "CmbTipo")
        Me.CmbTipo.Name = "CmbTipo"
        '
        'TxtGammac
        '
        Me.TxtGammac.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "gammac", True))
        resources.ApplyResources(Me.TxtGammac, "TxtGammac")
        Me.TxtGammac.Name = "TxtGammac"
        '
        'LblTipoInerti
        '
        resources.ApplyResources(Me.LblTipoInerti, "LblTipoInerti")
        Me.LblTipoInerti.Name = "LblTipoInerti"
        '
        'LblTipo
        '
        resources.ApplyResources(Me.LblTipo, "LblTipo")
        Me.LblTipo.Name = "LblTipo"
        '
        'Lblfck
        '
        resources.ApplyResources(Me.Lblfck, "Lblfck")
        Me.Lblfck.Name = "Lblfck"
        '
        'GrpAcciaio
        '
        Me.GrpAcciaio.Controls.Add(Me.AccCarp)
        Me.GrpAcciaio.Controls.Add(Me.AccOrd)
        Me.GrpAcciaio.Controls.Add(Me.Txtvacc)
        Me.GrpAcciaio.Controls.Add(Me.TxtEacc)
        Me.GrpAcciaio.Controls.Add(Me.Lblvacc)
        Me.GrpAcciaio.Controls.Add(Me.LblEacc)
        resources.ApplyResources(Me.GrpAcciaio, "GrpAcciaio")
        Me.GrpAcciaio.Name = "GrpAcciaio"
        Me.GrpAcciaio.TabStop = False
        '
        'AccCarp
        '
        Me.AccCarp.Controls.Add(Me.Label21)
        Me.AccCarp.Controls.Add(Me.TxtEtaPlafond)
        Me.AccCarp.Controls.Add(Me.Label13)
        Me.AccCarp.Controls.Add(Me.CmdSteelBF)
        Me.AccCarp.Controls.Add(Me.CmdSteelWeb)
        Me.AccCarp.Controls.Add(Me.CmdSteelTF)
        Me.AccCarp.Controls.Add(Me.LblSteelGradeBF)
        Me.AccCarp.Controls.Add(Me.LblSteelGradeWeb)
        Me.AccCarp.Controls.Add(Me.LblTipoAccBF)
        Me.AccCarp.Controls.Add(Me.LblTipoAccWeb)
        Me.AccCarp.Controls.Add(Me.CmdShowSteelDatabase)
        Me.AccCarp.Controls.Add(Me.LblSteelGradeTF)
        Me.AccCarp.Controls.Add(Me.Label45)
        Me.AccCarp.Controls.Add(Me.TxtGammaFCarp)
        Me.AccCarp.Controls.Add(Me.TxtGammaMserv)
        Me.AccCarp.Controls.Add(Me.Label14)
        Me.AccCarp.Controls.Add(Me.Label83)
        Me.AccCarp.Controls.Add(Me.CmdGammaMfCarp)
        Me.AccCarp.Controls.Add(Me.Label82)
        Me.AccCarp.Controls.Add(Me.Label10)
        Me.AccCarp.Controls.Add(Me.Label67)
        Me.AccCarp.Controls.Add(Me.Label43)
        Me.AccCarp.Controls.Add(Me.TxtGammaMfCarp)
        Me.AccCarp.Controls.Add(Me.LblCoeffParz)
        Me.AccCarp.Controls.Add(Me.Label44)
        Me.AccCarp.Controls.Add(Me.TxtGammaM1)
        Me.AccCarp.Controls.Add(Me.Label12)
        Me.AccCarp.Controls.Add(Me.TxtGammaM0)
        Me.AccCarp.Controls.Add(Me.LblTipoAccTF)
        Me.AccCarp.Controls.Add(Me.Label84)
        resources.ApplyResources(Me.AccCarp, "AccCarp")
        Me.AccCarp.Name = "AccCarp"
        Me.AccCarp.TabStop = False
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'TxtEtaPlafond
        '
        Me.TxtEtaPlafond.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "etaPlafond", True))
        resources.ApplyResources(Me.TxtEtaPlafond, "TxtEtaPlafond")
        Me.TxtEtaPlafond.Name = "TxtEtaPlafond"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'CmdSteelBF
        '
        resources.ApplyResources(Me.CmdSteelBF, "CmdSteelBF")
        Me.CmdSteelBF.Name = "CmdSteelBF"
        Me.CmdSteelBF.UseVisualStyleBackColor = True
        '
        'CmdSteelWeb
        '
        resources.ApplyResources(Me.CmdSteelWeb, "CmdSteelWeb")
        Me.CmdSteelWeb.Name = "CmdSteelWeb"
        Me.CmdSteelWeb.UseVisualStyleBackColor = True
        '
        'CmdSteelTF
        '
        resources.ApplyResources(Me.CmdSteelTF, "CmdSteelTF")
        Me.CmdSteelTF.Name = "CmdSteelTF"
        Me.CmdSteelTF.UseVisualStyleBackColor = True
        '
        'LblSteelGradeBF
        '
        Me.LblSteelGradeBF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSteelGradeBF.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "SteelGrade_BottomFlange", True))
        resources.ApplyResources(Me.LblSteelGradeBF, "LblSteelGradeBF")
        Me.LblSteelGradeBF.Name = "LblSteelGradeBF"
        '
        'LblSteelGradeWeb
        '
        Me.LblSteelGradeWeb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSteelGradeWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "SteelGrade_Web", True))
        resources.ApplyResources(Me.LblSteelGradeWeb, "LblSteelGradeWeb")
        Me.LblSteelGradeWeb.Name = "LblSteelGradeWeb"
        '
        'LblTipoAccBF
        '
        resources.ApplyResources(Me.LblTipoAccBF, "LblTipoAccBF")
        Me.LblTipoAccBF.Name = "LblTipoAccBF"
        '
        'LblTipoAccWeb
        '
        resources.ApplyResources(Me.LblTipoAccWeb, "LblTipoAccWeb")
        Me.LblTipoAccWeb.Name = "LblTipoAccWeb"
        '
        'CmdShowSteelDatabase
        '
        resources.ApplyResources(Me.CmdShowSteelDatabase, "CmdShowSteelDatabase")
        Me.CmdShowSteelDatabase.Name = "CmdShowSteelDatabase"
        Me.CmdShowSteelDatabase.UseVisualStyleBackColor = True
        '
        'LblSteelGradeTF
        '
        Me.LblSteelGradeTF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSteelGradeTF.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "SteelGrade_TopFlange", True))
        resources.ApplyResources(Me.LblSteelGradeTF, "LblSteelGradeTF")
        Me.LblSteelGradeTF.Name = "LblSteelGradeTF"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'TxtGammaFCarp
        '
        Me.TxtGammaFCarp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "gammaFf", True))
        resources.ApplyResources(Me.TxtGammaFCarp, "TxtGammaFCarp")
        Me.TxtGammaFCarp.Name = "TxtGammaFCarp"
        '
        'TxtGammaMserv
        '
        Me.TxtGammaMserv.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "gammaMser", True))
        resources.ApplyResources(Me.TxtGammaMserv, "TxtGammaMserv")
        Me.TxtGammaMserv.Name = "TxtGammaMserv"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        '
        'CmdGammaMfCarp
        '
        resources.ApplyResources(Me.CmdGammaMfCarp, "CmdGammaMfCarp")
        Me.CmdGammaMfCarp.Name = "CmdGammaMfCarp"
        Me.CmdGammaMfCarp.UseVisualStyleBackColor = True
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'TxtGammaMfCarp
        '
        Me.TxtGammaMfCarp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "gammaMf", True))
        resources.ApplyResources(Me.TxtGammaMfCarp, "TxtGammaMfCarp")
        Me.TxtGammaMfCarp.Name = "TxtGammaMfCarp"
        '
        'LblCoeffParz
        '
        resources.ApplyResources(Me.LblCoeffParz, "LblCoeffParz")
        Me.LblCoeffParz.Name = "LblCoeffParz"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'TxtGammaM1
        '
        Me.TxtGammaM1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "gammaM1", True))
        resources.ApplyResources(Me.TxtGammaM1, "TxtGammaM1")
        Me.TxtGammaM1.Name = "TxtGammaM1"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'TxtGammaM0
        '
        Me.TxtGammaM0.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "gammaM0", True))
        resources.ApplyResources(Me.TxtGammaM0, "TxtGammaM0")
        Me.TxtGammaM0.Name = "TxtGammaM0"
        '
        'LblTipoAccTF
        '
        resources.ApplyResources(Me.LblTipoAccTF, "LblTipoAccTF")
        Me.LblTipoAccTF.Name = "LblTipoAccTF"
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        '
        'AccOrd
        '
        Me.AccOrd.Controls.Add(Me.Label99)
        Me.AccOrd.Controls.Add(Me.LblResistFat)
        Me.AccOrd.Controls.Add(Me.Label71)
        Me.AccOrd.Controls.Add(Me.Label72)
        Me.AccOrd.Controls.Add(Me.TxtDeltaSigmaRsk)
        Me.AccOrd.Controls.Add(Me.LblCoefAccOrd)
        Me.AccOrd.Controls.Add(Me.Label42)
        Me.AccOrd.Controls.Add(Me.TxtGammaMfArm)
        Me.AccOrd.Controls.Add(Me.Label85)
        Me.AccOrd.Controls.Add(Me.Label19)
        Me.AccOrd.Controls.Add(Me.Label39)
        Me.AccOrd.Controls.Add(Me.TxtGammaFArm)
        Me.AccOrd.Controls.Add(Me.Label80)
        Me.AccOrd.Controls.Add(Me.TxtgammaSArm)
        Me.AccOrd.Controls.Add(Me.Txtfyk)
        Me.AccOrd.Controls.Add(Me.Label8)
        Me.AccOrd.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.AccOrd, "AccOrd")
        Me.AccOrd.Name = "AccOrd"
        Me.AccOrd.TabStop = False
        '
        'Label99
        '
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        '
        'LblResistFat
        '
        resources.ApplyResources(Me.LblResistFat, "LblResistFat")
        Me.LblResistFat.Name = "LblResistFat"
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        '
        'TxtDeltaSigmaRsk
        '
        Me.TxtDeltaSigmaRsk.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "DeltaSigmaRsk", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N2"))
        resources.ApplyResources(Me.TxtDeltaSigmaRsk, "TxtDeltaSigmaRsk")
        Me.TxtDeltaSigmaRsk.Name = "TxtDeltaSigmaRsk"
        '
        'LblCoefAccOrd
        '
        resources.ApplyResources(Me.LblCoefAccOrd, "LblCoefAccOrd")
        Me.LblCoefAccOrd.Name = "LblCoefAccOrd"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'TxtGammaMfArm
        '
        Me.TxtGammaMfArm.AcceptsReturn = True
        Me.TxtGammaMfArm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "gammaMf", True))
        resources.ApplyResources(Me.TxtGammaMfArm, "TxtGammaMfArm")
        Me.TxtGammaMfArm.Name = "TxtGammaMfArm"
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'TxtGammaFArm
        '
        Me.TxtGammaFArm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "gammaFf", True))
        resources.ApplyResources(Me.TxtGammaFArm, "TxtGammaFArm")
        Me.TxtGammaFArm.Name = "TxtGammaFArm"
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        '
        'TxtgammaSArm
        '
        Me.TxtgammaSArm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "gammas", True))
        resources.ApplyResources(Me.TxtgammaSArm, "TxtgammaSArm")
        Me.TxtgammaSArm.Name = "TxtgammaSArm"
        '
        'Txtfyk
        '
        Me.Txtfyk.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "fyk", True))
        resources.ApplyResources(Me.Txtfyk, "Txtfyk")
        Me.Txtfyk.Name = "Txtfyk"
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
        'Txtvacc
        '
        Me.Txtvacc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "v", True))
        resources.ApplyResources(Me.Txtvacc, "Txtvacc")
        Me.Txtvacc.Name = "Txtvacc"
        '
        'TxtEacc
        '
        Me.TxtEacc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "E", True))
        resources.ApplyResources(Me.TxtEacc, "TxtEacc")
        Me.TxtEacc.Name = "TxtEacc"
        '
        'Lblvacc
        '
        resources.ApplyResources(Me.Lblvacc, "Lblvacc")
        Me.Lblvacc.Name = "Lblvacc"
        '
        'LblEacc
        '
        resources.ApplyResources(Me.LblEacc, "LblEacc")
        Me.LblEacc.Name = "LblEacc"
        '
        'GrpEtaCls
        '
        Me.GrpEtaCls.Controls.Add(Me.LblPsiLDefImp)
        Me.GrpEtaCls.Controls.Add(Me.Txtts)
        Me.GrpEtaCls.Controls.Add(Me.Lblts)
        Me.GrpEtaCls.Controls.Add(Me.TxtPsiLDefImp)
        Me.GrpEtaCls.Controls.Add(Me.Txtt0DefImp)
        Me.GrpEtaCls.Controls.Add(Me.Lblt0DefImp)
        Me.GrpEtaCls.Controls.Add(Me.LblPsiLritiro)
        Me.GrpEtaCls.Controls.Add(Me.Txtt0Rit)
        Me.GrpEtaCls.Controls.Add(Me.Lblt0Rit)
        Me.GrpEtaCls.Controls.Add(Me.TxtPsiLritiro)
        Me.GrpEtaCls.Controls.Add(Me.Txtt0Perm)
        Me.GrpEtaCls.Controls.Add(Me.Lblt0Perm)
        Me.GrpEtaCls.Controls.Add(Me.LblPsiLPerm)
        Me.GrpEtaCls.Controls.Add(Me.Txtt)
        Me.GrpEtaCls.Controls.Add(Me.Lblt)
        Me.GrpEtaCls.Controls.Add(Me.TxtPsiLPerm)
        resources.ApplyResources(Me.GrpEtaCls, "GrpEtaCls")
        Me.GrpEtaCls.Name = "GrpEtaCls"
        Me.GrpEtaCls.TabStop = False
        '
        'LblPsiLDefImp
        '
        resources.ApplyResources(Me.LblPsiLDefImp, "LblPsiLDefImp")
        Me.LblPsiLDefImp.Name = "LblPsiLDefImp"
        '
        'Txtts
        '
        Me.Txtts.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "ts", True))
        resources.ApplyResources(Me.Txtts, "Txtts")
        Me.Txtts.Name = "Txtts"
        '
        'Lblts
        '
        resources.ApplyResources(Me.Lblts, "Lblts")
        Me.Lblts.Name = "Lblts"
        '
        'TxtPsiLDefImp
        '
        Me.TxtPsiLDefImp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceDefImp, "psi", True))
        resources.ApplyResources(Me.TxtPsiLDefImp, "TxtPsiLDefImp")
        Me.TxtPsiLDefImp.Name = "TxtPsiLDefImp"
        '
        'Txtt0DefImp
        '
        Me.Txtt0DefImp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceDefImp, "t0", True))
        resources.ApplyResources(Me.Txtt0DefImp, "Txtt0DefImp")
        Me.Txtt0DefImp.Name = "Txtt0DefImp"
        '
        'Lblt0DefImp
        '
        resources.ApplyResources(Me.Lblt0DefImp, "Lblt0DefImp")
        Me.Lblt0DefImp.Name = "Lblt0DefImp"
        '
        'LblPsiLritiro
        '
        resources.ApplyResources(Me.LblPsiLritiro, "LblPsiLritiro")
        Me.LblPsiLritiro.Name = "LblPsiLritiro"
        '
        'Txtt0Rit
        '
        Me.Txtt0Rit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceRitiro, "t0", True))
        resources.ApplyResources(Me.Txtt0Rit, "Txtt0Rit")
        Me.Txtt0Rit.Name = "Txtt0Rit"
        '
        'Lblt0Rit
        '
        resources.ApplyResources(Me.Lblt0Rit, "Lblt0Rit")
        Me.Lblt0Rit.Name = "Lblt0Rit"
        '
        'TxtPsiLritiro
        '
        Me.TxtPsiLritiro.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceRitiro, "psi", True))
        resources.ApplyResources(Me.TxtPsiLritiro, "TxtPsiLritiro")
        Me.TxtPsiLritiro.Name = "TxtPsiLritiro"
        '
        'Txtt0Perm
        '
        Me.Txtt0Perm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "t0", True))
        resources.ApplyResources(Me.Txtt0Perm, "Txtt0Perm")
        Me.Txtt0Perm.Name = "Txtt0Perm"
        '
        'Lblt0Perm
        '
        resources.ApplyResources(Me.Lblt0Perm, "Lblt0Perm")
        Me.Lblt0Perm.Name = "Lblt0Perm"
        '
        'LblPsiLPerm
        '
        resources.ApplyResources(Me.LblPsiLPerm, "LblPsiLPerm")
        Me.LblPsiLPerm.Name = "LblPsiLPerm"
        '
        'Txtt
        '
        Me.Txtt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "t", True))
        resources.ApplyResources(Me.Txtt, "Txtt")
        Me.Txtt.Name = "Txtt"
        '
        'Lblt
        '
        resources.ApplyResources(Me.Lblt, "Lblt")
        Me.Lblt.Name = "Lblt"
        '
        'TxtPsiLPerm
        '
        Me.TxtPsiLPerm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "psi", True))
        resources.ApplyResources(Me.TxtPsiLPerm, "TxtPsiLPerm")
        Me.TxtPsiLPerm.Name = "TxtPsiLPerm"
        '
        'GrpAmbiente
        '
        Me.GrpAmbiente.Controls.Add(Me.TxtAesp)
        Me.GrpAmbiente.Controls.Add(Me.LblAesp)
        Me.GrpAmbiente.Controls.Add(Me.TxtRH)
        Me.GrpAmbiente.Controls.Add(Me.LblRH)
        Me.GrpAmbiente.Controls.Add(Me.TxtUesp)
        Me.GrpAmbiente.Controls.Add(Me.LblUesp)
        resources.ApplyResources(Me.GrpAmbiente, "GrpAmbiente")
        Me.GrpAmbiente.Name = "GrpAmbiente"
        Me.GrpAmbiente.TabStop = False
        '
        'TxtAesp
        '
        Me.TxtAesp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "Aesposta", True))
        resources.ApplyResources(Me.TxtAesp, "TxtAesp")
        Me.TxtAesp.Name = "TxtAesp"
        '
        'LblAesp
        '
        resources.ApplyResources(Me.LblAesp, "LblAesp")
        Me.LblAesp.Name = "LblAesp"
        '
        'TxtRH
        '
        Me.TxtRH.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "RH", True))
        resources.ApplyResources(Me.TxtRH, "TxtRH")
        Me.TxtRH.Name = "TxtRH"
        '
        'LblRH
        '
        resources.ApplyResources(Me.LblRH, "LblRH")
        Me.LblRH.Name = "LblRH"
        '
        'TxtUesp
        '
        Me.TxtUesp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "Uesposto", True))
        resources.ApplyResources(Me.TxtUesp, "TxtUesp")
        Me.TxtUesp.Name = "TxtUesp"
        '
        'LblUesp
        '
        resources.ApplyResources(Me.LblUesp, "LblUesp")
        Me.LblUesp.Name = "LblUesp"
        '
        'GrpCoazioniCls
        '
        Me.GrpCoazioniCls.Controls.Add(Me.LblGammaQth)
        Me.GrpCoazioniCls.Controls.Add(Me.TxtGammaQth)
        Me.GrpCoazioniCls.Controls.Add(Me.TxtGammaQsh)
        Me.GrpCoazioniCls.Controls.Add(Me.LblGammaQsh)
        Me.GrpCoazioniCls.Controls.Add(Me.OptIsInpDirRitiro)
        Me.GrpCoazioniCls.Controls.Add(Me.OptIsCalcAutoRitiro)
        Me.GrpCoazioniCls.Controls.Add(Me.LblDeltaT)
        Me.GrpCoazioniCls.Controls.Add(Me.TxtEpsRitiro)
        Me.GrpCoazioniCls.Controls.Add(Me.LblEpsRitiro)
        Me.GrpCoazioniCls.Controls.Add(Me.TxtDeltaT)
        resources.ApplyResources(Me.GrpCoazioniCls, "GrpCoazioniCls")
        Me.GrpCoazioniCls.Name = "GrpCoazioniCls"
        Me.GrpCoazioniCls.TabStop = False
        '
        'LblGammaQth
        '
        resources.ApplyResources(Me.LblGammaQth, "LblGammaQth")
        Me.LblGammaQth.Name = "LblGammaQth"
        '
        'TxtGammaQth
        '
        Me.TxtGammaQth.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "GammaQ", True))
        resources.ApplyResources(Me.TxtGammaQth, "TxtGammaQth")
        Me.TxtGammaQth.Name = "TxtGammaQth"
        '
        'TxtGammaQsh
        '
        Me.TxtGammaQsh.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceRitiro, "GammaQ", True))
        resources.ApplyResources(Me.TxtGammaQsh, "TxtGammaQsh")
        Me.TxtGammaQsh.Name = "TxtGammaQsh"
        '
        'LblGammaQsh
        '
        resources.ApplyResources(Me.LblGammaQsh, "LblGammaQsh")
        Me.LblGammaQsh.Name = "LblGammaQsh"
        '
        'OptIsInpDirRitiro
        '
        resources.ApplyResources(Me.OptIsInpDirRitiro, "OptIsInpDirRitiro")
        Me.OptIsInpDirRitiro.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CClsBindingSourceRitiro, "IsInpDirRitiro", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptIsInpDirRitiro.Name = "OptIsInpDirRitiro"
        Me.OptIsInpDirRitiro.TabStop = True
        Me.OptIsInpDirRitiro.UseVisualStyleBackColor = True
        '
        'OptIsCalcAutoRitiro
        '
        resources.ApplyResources(Me.OptIsCalcAutoRitiro, "OptIsCalcAutoRitiro")
        Me.OptIsCalcAutoRitiro.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CClsBindingSourceRitiro, "IsCalcRitAuto", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptIsCalcAutoRitiro.Name = "OptIsCalcAutoRitiro"
        Me.OptIsCalcAutoRitiro.TabStop = True
        Me.OptIsCalcAutoRitiro.UseVisualStyleBackColor = True
        '
        'LblDeltaT
        '
        resources.ApplyResources(Me.LblDeltaT, "LblDeltaT")
        Me.LblDeltaT.Name = "LblDeltaT"
        '
        'TxtEpsRitiro
        '
        Me.TxtEpsRitiro.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceRitiro, "epsttoInpDir", True))
        resources.ApplyResources(Me.TxtEpsRitiro, "TxtEpsRitiro")
        Me.TxtEpsRitiro.Name = "TxtEpsRitiro"
        '
        'LblEpsRitiro
        '
        resources.ApplyResources(Me.LblEpsRitiro, "LblEpsRitiro")
        Me.LblEpsRitiro.Name = "LblEpsRitiro"
        '
        'TxtDeltaT
        '
        Me.TxtDeltaT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "DeltaT", True))
        resources.ApplyResources(Me.TxtDeltaT, "TxtDeltaT")
        Me.TxtDeltaT.Name = "TxtDeltaT"
        '
        'GrpPioli
        '
        Me.GrpPioli.Controls.Add(Me.Label32)
        Me.GrpPioli.Controls.Add(Me.Label34)
        Me.GrpPioli.Controls.Add(Me.Label33)
        Me.GrpPioli.Controls.Add(Me.Label35)
        Me.GrpPioli.Controls.Add(Me.LblDeltaTauc)
        Me.GrpPioli.Controls.Add(Me.LblDeltaSigmac)
        Me.GrpPioli.Controls.Add(Me.TxtDeltaTauc)
        Me.GrpPioli.Controls.Add(Me.TxtDeltaSigmac)
        Me.GrpPioli.Controls.Add(Me.Label31)
        Me.GrpPioli.Controls.Add(Me.LblRange)
        Me.GrpPioli.Controls.Add(Me.Txtks)
        Me.GrpPioli.Controls.Add(Me.TxtGammav)
        Me.GrpPioli.Controls.Add(Me.Lblfupioli)
        Me.GrpPioli.Controls.Add(Me.Label17)
        Me.GrpPioli.Controls.Add(Me.Txtfupioli)
        Me.GrpPioli.Controls.Add(Me.Label16)
        Me.GrpPioli.Controls.Add(Me.TxtGammaFfPioli)
        Me.GrpPioli.Controls.Add(Me.LblCoeffPioliFatica)
        Me.GrpPioli.Controls.Add(Me.Label38)
        Me.GrpPioli.Controls.Add(Me.Label37)
        Me.GrpPioli.Controls.Add(Me.TxtGammaMfsPioli)
        Me.GrpPioli.Controls.Add(Me.Label41)
        Me.GrpPioli.Controls.Add(Me.Label40)
        resources.ApplyResources(Me.GrpPioli, "GrpPioli")
        Me.GrpPioli.Name = "GrpPioli"
        Me.GrpPioli.TabStop = False
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'LblDeltaTauc
        '
        resources.ApplyResources(Me.LblDeltaTauc, "LblDeltaTauc")
        Me.LblDeltaTauc.Name = "LblDeltaTauc"
        '
        'LblDeltaSigmac
        '
        resources.ApplyResources(Me.LblDeltaSigmac, "LblDeltaSigmac")
        Me.LblDeltaSigmac.Name = "LblDeltaSigmac"
        '
        'TxtDeltaTauc
        '
        Me.TxtDeltaTauc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "DeltaTauC", True))
        resources.ApplyResources(Me.TxtDeltaTauc, "TxtDeltaTauc")
        Me.TxtDeltaTauc.Name = "TxtDeltaTauc"
        '
        'TxtDeltaSigmac
        '
        Me.TxtDeltaSigmac.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "DeltaSigmaC", True))
        resources.ApplyResources(Me.TxtDeltaSigmac, "TxtDeltaSigmac")
        Me.TxtDeltaSigmac.Name = "TxtDeltaSigmac"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'LblRange
        '
        resources.ApplyResources(Me.LblRange, "LblRange")
        Me.LblRange.Name = "LblRange"
        '
        'Txtks
        '
        Me.Txtks.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "ks", True))
        resources.ApplyResources(Me.Txtks, "Txtks")
        Me.Txtks.Name = "Txtks"
        '
        'TxtGammav
        '
        Me.TxtGammav.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "Gammav", True))
        resources.ApplyResources(Me.TxtGammav, "TxtGammav")
        Me.TxtGammav.Name = "TxtGammav"
        '
        'Lblfupioli
        '
        resources.ApplyResources(Me.Lblfupioli, "Lblfupioli")
        Me.Lblfupioli.Name = "Lblfupioli"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Txtfupioli
        '
        Me.Txtfupioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "fu", True))
        resources.ApplyResources(Me.Txtfupioli, "Txtfupioli")
        Me.Txtfupioli.Name = "Txtfupioli"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'TxtGammaFfPioli
        '
        Me.TxtGammaFfPioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "gammaFf", True))
        resources.ApplyResources(Me.TxtGammaFfPioli, "TxtGammaFfPioli")
        Me.TxtGammaFfPioli.Name = "TxtGammaFfPioli"
        '
        'LblCoeffPioliFatica
        '
        resources.ApplyResources(Me.LblCoeffPioliFatica, "LblCoeffPioliFatica")
        Me.LblCoeffPioliFatica.Name = "LblCoeffPioliFatica"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'TxtGammaMfsPioli
        '
        Me.TxtGammaMfsPioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "gammaMFs", True))
        resources.ApplyResources(Me.TxtGammaMfsPioli, "TxtGammaMfsPioli")
        Me.TxtGammaMfsPioli.Name = "TxtGammaMfsPioli"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'CmdDeafault
        '
        resources.ApplyResources(Me.CmdDeafault, "CmdDeafault")
        Me.CmdDeafault.Name = "CmdDeafault"
        Me.CmdDeafault.UseVisualStyleBackColor = True
        '
        'GrbInputDirCoeff
        '
        Me.GrbInputDirCoeff.Controls.Add(Me.OptInpDirCoefOmog)
        Me.GrbInputDirCoeff.Controls.Add(Me.OptAutoCalcCoefOmog)
        Me.GrbInputDirCoeff.Controls.Add(Me.TxtnEtt0DefImposte)
        Me.GrbInputDirCoeff.Controls.Add(Me.LblnEtt0DefImposte)
        Me.GrbInputDirCoeff.Controls.Add(Me.TxtnEtt0Ritiro)
        Me.GrbInputDirCoeff.Controls.Add(Me.LblnEtt0Ritiro)
        Me.GrbInputDirCoeff.Controls.Add(Me.TxtnEtt0Perm)
        Me.GrbInputDirCoeff.Controls.Add(Me.LblnEtt0Perm)
        Me.GrbInputDirCoeff.Controls.Add(Me.TxtnE0)
        Me.GrbInputDirCoeff.Controls.Add(Me.LblnE0)
        resources.ApplyResources(Me.GrbInputDirCoeff, "GrbInputDirCoeff")
        Me.GrbInputDirCoeff.Name = "GrbInputDirCoeff"
        Me.GrbInputDirCoeff.TabStop = False
        '
        'OptInpDirCoefOmog
        '
        resources.ApplyResources(Me.OptInpDirCoefOmog, "OptInpDirCoefOmog")
        Me.OptInpDirCoefOmog.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CClsBindingSource, "IsCoeffOmogInputDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptInpDirCoefOmog.Name = "OptInpDirCoefOmog"
        Me.OptInpDirCoefOmog.TabStop = True
        Me.OptInpDirCoefOmog.UseVisualStyleBackColor = True
        '
        'OptAutoCalcCoefOmog
        '
        resources.ApplyResources(Me.OptAutoCalcCoefOmog, "OptAutoCalcCoefOmog")
        Me.OptAutoCalcCoefOmog.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CClsBindingSource, "IsAutoCalcCoefOmog", True))
        Me.OptAutoCalcCoefOmog.Name = "OptAutoCalcCoefOmog"
        Me.OptAutoCalcCoefOmog.TabStop = True
        Me.OptAutoCalcCoefOmog.UseVisualStyleBackColor = True
        '
        'TxtnEtt0DefImposte
        '
        Me.TxtnEtt0DefImposte.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceDefImp, "nEtt0_inpdir", True))
        resources.ApplyResources(Me.TxtnEtt0DefImposte, "TxtnEtt0DefImposte")
        Me.TxtnEtt0DefImposte.Name = "TxtnEtt0DefImposte"
        '
        'LblnEtt0DefImposte
        '
        resources.ApplyResources(Me.LblnEtt0DefImposte, "LblnEtt0DefImposte")
        Me.LblnEtt0DefImposte.Name = "LblnEtt0DefImposte"
        '
        'TxtnEtt0Ritiro
        '
        Me.TxtnEtt0Ritiro.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSourceRitiro, "nEtt0_inpdir", True))
        resources.ApplyResources(Me.TxtnEtt0Ritiro, "TxtnEtt0Ritiro")
        Me.TxtnEtt0Ritiro.Name = "TxtnEtt0Ritiro"
        '
        'LblnEtt0Ritiro
        '
        resources.ApplyResources(Me.LblnEtt0Ritiro, "LblnEtt0Ritiro")
        Me.LblnEtt0Ritiro.Name = "LblnEtt0Ritiro"
        '
        'TxtnEtt0Perm
        '
        Me.TxtnEtt0Perm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "nEtt0_inpdir", True))
        resources.ApplyResources(Me.TxtnEtt0Perm, "TxtnEtt0Perm")
        Me.TxtnEtt0Perm.Name = "TxtnEtt0Perm"
        '
        'LblnEtt0Perm
        '
        resources.ApplyResources(Me.LblnEtt0Perm, "LblnEtt0Perm")
        Me.LblnEtt0Perm.Name = "LblnEtt0Perm"
        '
        'TxtnE0
        '
        Me.TxtnE0.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CClsBindingSource, "nE0_inpdir", True))
        resources.ApplyResources(Me.TxtnE0, "TxtnE0")
        Me.TxtnE0.Name = "TxtnE0"
        '
        'LblnE0
        '
        resources.ApplyResources(Me.LblnE0, "LblnE0")
        Me.LblnE0.Name = "LblnE0"
        '
        'GrpFaticaLambda
        '
        Me.GrpFaticaLambda.Controls.Add(Me.LblTraffAltreCorsie1)
        Me.GrpFaticaLambda.Controls.Add(Me.LblVitaStrutt1)
        Me.GrpFaticaLambda.Controls.Add(Me.LblCompTraff1)
        Me.GrpFaticaLambda.Controls.Add(Me.LblVolTraff1)
        Me.GrpFaticaLambda.Controls.Add(Me.Label1)
        Me.GrpFaticaLambda.Controls.Add(Me.Label3)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtFiFat)
        Me.GrpFaticaLambda.Controls.Add(Me.TextBox3)
        Me.GrpFaticaLambda.Controls.Add(Me.Label4)
        Me.GrpFaticaLambda.Controls.Add(Me.Label5)
        Me.GrpFaticaLambda.Controls.Add(Me.Label6)
        Me.GrpFaticaLambda.Controls.Add(Me.Label7)
        Me.GrpFaticaLambda.Controls.Add(Me.Label11)
        Me.GrpFaticaLambda.Controls.Add(Me.Label15)
        Me.GrpFaticaLambda.Controls.Add(Me.Label18)
        Me.GrpFaticaLambda.Controls.Add(Me.Label20)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaS4)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaS3)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaS2)
        Me.GrpFaticaLambda.Controls.Add(Me.TextBox8)
        Me.GrpFaticaLambda.Controls.Add(Me.LblArmature)
        Me.GrpFaticaLambda.Controls.Add(Me.LblCarpenteria)
        Me.GrpFaticaLambda.Controls.Add(Me.Label23)
        Me.GrpFaticaLambda.Controls.Add(Me.Label24)
        Me.GrpFaticaLambda.Controls.Add(Me.CmdLambdaV2)
        Me.GrpFaticaLambda.Controls.Add(Me.Label25)
        Me.GrpFaticaLambda.Controls.Add(Me.Label26)
        Me.GrpFaticaLambda.Controls.Add(Me.Label27)
        Me.GrpFaticaLambda.Controls.Add(Me.Label28)
        Me.GrpFaticaLambda.Controls.Add(Me.Label29)
        Me.GrpFaticaLambda.Controls.Add(Me.Label30)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambda4)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambda3)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambda2)
        Me.GrpFaticaLambda.Controls.Add(Me.CmdLambdaV3)
        Me.GrpFaticaLambda.Controls.Add(Me.LblAsterisc)
        Me.GrpFaticaLambda.Controls.Add(Me.Label46)
        Me.GrpFaticaLambda.Controls.Add(Me.Label48)
        Me.GrpFaticaLambda.Controls.Add(Me.Label50)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaV4)
        Me.GrpFaticaLambda.Controls.Add(Me.LblConnettori)
        Me.GrpFaticaLambda.Controls.Add(Me.Label56)
        Me.GrpFaticaLambda.Controls.Add(Me.Label60)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaV1)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaV3)
        Me.GrpFaticaLambda.Controls.Add(Me.Label63)
        Me.GrpFaticaLambda.Controls.Add(Me.Label68)
        Me.GrpFaticaLambda.Controls.Add(Me.Label69)
        Me.GrpFaticaLambda.Controls.Add(Me.Label70)
        Me.GrpFaticaLambda.Controls.Add(Me.TxtLambdaV2)
        resources.ApplyResources(Me.GrpFaticaLambda, "GrpFaticaLambda")
        Me.GrpFaticaLambda.Name = "GrpFaticaLambda"
        Me.GrpFaticaLambda.TabStop = False
        '
        'LblTraffAltreCorsie1
        '
        resources.ApplyResources(Me.LblTraffAltreCorsie1, "LblTraffAltreCorsie1")
        Me.LblTraffAltreCorsie1.Name = "LblTraffAltreCorsie1"
        '
        'LblVitaStrutt1
        '
        resources.ApplyResources(Me.LblVitaStrutt1, "LblVitaStrutt1")
        Me.LblVitaStrutt1.Name = "LblVitaStrutt1"
        '
        'LblCompTraff1
        '
        resources.ApplyResources(Me.LblCompTraff1, "LblCompTraff1")
        Me.LblCompTraff1.Name = "LblCompTraff1"
        '
        'LblVolTraff1
        '
        resources.ApplyResources(Me.LblVolTraff1, "LblVolTraff1")
        Me.LblVolTraff1.Name = "LblVolTraff1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TxtFiFat
        '
        Me.TxtFiFat.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "FiFat", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtFiFat, "TxtFiFat")
        Me.TxtFiFat.Name = "TxtFiFat"
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabStop = False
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
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'TxtLambdaS4
        '
        Me.TxtLambdaS4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "Lambda4", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaS4, "TxtLambdaS4")
        Me.TxtLambdaS4.Name = "TxtLambdaS4"
        '
        'TxtLambdaS3
        '
        Me.TxtLambdaS3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "Lambda3", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaS3, "TxtLambdaS3")
        Me.TxtLambdaS3.Name = "TxtLambdaS3"
        '
        'TxtLambdaS2
        '
        Me.TxtLambdaS2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioOrdinarioBindingSource, "Lambda2", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaS2, "TxtLambdaS2")
        Me.TxtLambdaS2.Name = "TxtLambdaS2"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabStop = False
        '
        'LblArmature
        '
        resources.ApplyResources(Me.LblArmature, "LblArmature")
        Me.LblArmature.Name = "LblArmature"
        '
        'LblCarpenteria
        '
        resources.ApplyResources(Me.LblCarpenteria, "LblCarpenteria")
        Me.LblCarpenteria.Name = "LblCarpenteria"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'CmdLambdaV2
        '
        resources.ApplyResources(Me.CmdLambdaV2, "CmdLambdaV2")
        Me.CmdLambdaV2.Name = "CmdLambdaV2"
        Me.CmdLambdaV2.UseVisualStyleBackColor = True
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'TxtLambda4
        '
        Me.TxtLambda4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "Lambda4", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambda4, "TxtLambda4")
        Me.TxtLambda4.Name = "TxtLambda4"
        '
        'TxtLambda3
        '
        Me.TxtLambda3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "Lambda3", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambda3, "TxtLambda3")
        Me.TxtLambda3.Name = "TxtLambda3"
        '
        'TxtLambda2
        '
        Me.TxtLambda2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAcciaioCarpenteriaBindingSource, "Lambda2", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambda2, "TxtLambda2")
        Me.TxtLambda2.Name = "TxtLambda2"
        '
        'CmdLambdaV3
        '
        resources.ApplyResources(Me.CmdLambdaV3, "CmdLambdaV3")
        Me.CmdLambdaV3.Name = "CmdLambdaV3"
        Me.CmdLambdaV3.UseVisualStyleBackColor = True
        '
        'LblAsterisc
        '
        resources.ApplyResources(Me.LblAsterisc, "LblAsterisc")
        Me.LblAsterisc.Name = "LblAsterisc"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'TxtLambdaV4
        '
        Me.TxtLambdaV4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "LambdaV4", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaV4, "TxtLambdaV4")
        Me.TxtLambdaV4.Name = "TxtLambdaV4"
        '
        'LblConnettori
        '
        resources.ApplyResources(Me.LblConnettori, "LblConnettori")
        Me.LblConnettori.Name = "LblConnettori"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'TxtLambdaV1
        '
        Me.TxtLambdaV1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "LambdaV1", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaV1, "TxtLambdaV1")
        Me.TxtLambdaV1.Name = "TxtLambdaV1"
        '
        'TxtLambdaV3
        '
        Me.TxtLambdaV3.AcceptsReturn = True
        Me.TxtLambdaV3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "LambdaV3", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaV3, "TxtLambdaV3")
        Me.TxtLambdaV3.Name = "TxtLambdaV3"
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        '
        'TxtLambdaV2
        '
        Me.TxtLambdaV2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CAccPioliBindingSource, "LambdaV2", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaV2, "TxtLambdaV2")
        Me.TxtLambdaV2.Name = "TxtLambdaV2"
        '
        'CClsBindingSource
        '
        Me.CClsBindingSource.DataSource = GetType(CCls)
        '
        'CClsBindingSourceDefImp
        '
        Me.CClsBindingSourceDefImp.DataSource = GetType(CCls)
        '
        'CClsBindingSourceRitiro
        '
        Me.CClsBindingSourceRitiro.DataSource = GetType(CCls)
        '
        'CAcciaioOrdinarioBindingSource
        '
        Me.CAcciaioOrdinarioBindingSource.DataSource = GetType(CAcciaioOrdinario)
        '
        'CAcciaioCarpenteriaBindingSource
        '
        Me.CAcciaioCarpenteriaBindingSource.DataSource = GetType(CAcciaioCarpenteria)
        '
        'CAccPioliBindingSource
        '
        Me.CAccPioliBindingSource.DataSource = GetType(CAccPioli)
        '
        'FormInpMateriali
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrbInputDirCoeff)
        Me.Controls.Add(Me.CmdDeafault)
        Me.Controls.Add(Me.GrpFaticaLambda)
        Me.Controls.Add(Me.GrpCoazioniCls)
        Me.Controls.Add(Me.GrpAmbiente)
        Me.Controls.Add(Me.GrpEtaCls)
        Me.Controls.Add(Me.GrpAcciaio)
        Me.Controls.Add(Me.GrpCls)
        Me.Controls.Add(Me.GrpPioli)
        Me.Name = "FormInpMateriali"
        Me.GrpCls.ResumeLayout(False)
        Me.GrpCls.PerformLayout()
        Me.GrpAcciaio.ResumeLayout(False)
        Me.GrpAcciaio.PerformLayout()
        Me.AccCarp.ResumeLayout(False)
        Me.AccCarp.PerformLayout()
        Me.AccOrd.ResumeLayout(False)
        Me.AccOrd.PerformLayout()
        Me.GrpEtaCls.ResumeLayout(False)
        Me.GrpEtaCls.PerformLayout()
        Me.GrpAmbiente.ResumeLayout(False)
        Me.GrpAmbiente.PerformLayout()
        Me.GrpCoazioniCls.ResumeLayout(False)
        Me.GrpCoazioniCls.PerformLayout()
        Me.GrpPioli.ResumeLayout(False)
        Me.GrpPioli.PerformLayout()
        Me.GrbInputDirCoeff.ResumeLayout(False)
        Me.GrbInputDirCoeff.PerformLayout()
        Me.GrpFaticaLambda.ResumeLayout(False)
        Me.GrpFaticaLambda.PerformLayout()
        CType(Me.CClsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CClsBindingSourceDefImp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CClsBindingSourceRitiro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAcciaioOrdinarioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAcciaioCarpenteriaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAccPioliBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpCls As System.Windows.Forms.GroupBox
    Friend WithEvents LblTipoInerti As System.Windows.Forms.Label
    Friend WithEvents LblTipo As System.Windows.Forms.Label
    Friend WithEvents Lblfck As System.Windows.Forms.Label
    Friend WithEvents CmbTipoInerti As System.Windows.Forms.ComboBox
    Friend WithEvents CmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtGammac As System.Windows.Forms.TextBox
    Friend WithEvents GrpAcciaio As System.Windows.Forms.GroupBox
    Friend WithEvents Txtvacc As System.Windows.Forms.TextBox
    Friend WithEvents TxtEacc As System.Windows.Forms.TextBox
    Friend WithEvents Lblvacc As System.Windows.Forms.Label
    Friend WithEvents LblEacc As System.Windows.Forms.Label
    Friend WithEvents AccOrd As System.Windows.Forms.GroupBox
    Friend WithEvents TxtgammaSArm As System.Windows.Forms.TextBox
    Friend WithEvents Txtfyk As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents AccCarp As System.Windows.Forms.GroupBox
    Friend WithEvents TxtGammaM0 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LblTipoAccTF As System.Windows.Forms.Label
    Friend WithEvents TxtGammaMserv As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaM1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GrpEtaCls As System.Windows.Forms.GroupBox
    Friend WithEvents Txtts As System.Windows.Forms.TextBox
    Friend WithEvents Lblts As System.Windows.Forms.Label
    Friend WithEvents Txtt0DefImp As System.Windows.Forms.TextBox
    Friend WithEvents Lblt0DefImp As System.Windows.Forms.Label
    Friend WithEvents Txtt0Rit As System.Windows.Forms.TextBox
    Friend WithEvents Lblt0Rit As System.Windows.Forms.Label
    Friend WithEvents Txtt0Perm As System.Windows.Forms.TextBox
    Friend WithEvents Lblt0Perm As System.Windows.Forms.Label
    Friend WithEvents Txtt As System.Windows.Forms.TextBox
    Friend WithEvents Lblt As System.Windows.Forms.Label
    Friend WithEvents GrpAmbiente As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAesp As System.Windows.Forms.TextBox
    Friend WithEvents LblAesp As System.Windows.Forms.Label
    Friend WithEvents TxtRH As System.Windows.Forms.TextBox
    Friend WithEvents LblRH As System.Windows.Forms.Label
    Friend WithEvents TxtUesp As System.Windows.Forms.TextBox
    Friend WithEvents LblUesp As System.Windows.Forms.Label
    Friend WithEvents CClsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CAcciaioCarpenteriaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CClsBindingSourceDefImp As System.Windows.Forms.BindingSource
    Friend WithEvents CClsBindingSourceRitiro As System.Windows.Forms.BindingSource
    Friend WithEvents CAcciaioOrdinarioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TxtAlfaTerm As System.Windows.Forms.TextBox
    Friend WithEvents LblAlfaTerm As System.Windows.Forms.Label
    Friend WithEvents GrpCoazioniCls As System.Windows.Forms.GroupBox
    Friend WithEvents LblDeltaT As System.Windows.Forms.Label
    Friend WithEvents TxtEpsRitiro As System.Windows.Forms.TextBox
    Friend WithEvents LblEpsRitiro As System.Windows.Forms.Label
    Friend WithEvents TxtDeltaT As System.Windows.Forms.TextBox
    Friend WithEvents GrpPioli As System.Windows.Forms.GroupBox
    Friend WithEvents Txtfupioli As System.Windows.Forms.TextBox
    Friend WithEvents Lblfupioli As System.Windows.Forms.Label
    Friend WithEvents TxtGammav As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtDeltaTauc As System.Windows.Forms.TextBox
    Friend WithEvents LblDeltaTauc As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CAccPioliBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LblPsiLritiro As System.Windows.Forms.Label
    Friend WithEvents TxtPsiLritiro As System.Windows.Forms.TextBox
    Friend WithEvents LblPsiLPerm As System.Windows.Forms.Label
    Friend WithEvents TxtPsiLPerm As System.Windows.Forms.TextBox
    Friend WithEvents LblPsiLDefImp As System.Windows.Forms.Label
    Friend WithEvents TxtPsiLDefImp As System.Windows.Forms.TextBox
    Friend WithEvents Txtks As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaFfPioli As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtDeltaSigmac As System.Windows.Forms.TextBox
    Friend WithEvents LblDeltaSigmac As System.Windows.Forms.Label
    Friend WithEvents LblCoeffPioliFatica As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaMfCarp As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaMfsPioli As System.Windows.Forms.TextBox
    Friend WithEvents LblRange As System.Windows.Forms.Label
    Friend WithEvents LblCoeffParz As System.Windows.Forms.Label
    Friend WithEvents CmdGammaMfCarp As System.Windows.Forms.Button
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaFCarp As System.Windows.Forms.TextBox
    Friend WithEvents LblCoefAccOrd As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaMfArm As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TxtGammaFArm As System.Windows.Forms.TextBox
    Friend WithEvents LblSteelGradeTF As System.Windows.Forms.Label
    Friend WithEvents CmdShowSteelDatabase As System.Windows.Forms.Button
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents LblResistFat As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TxtDeltaSigmaRsk As System.Windows.Forms.TextBox
    Friend WithEvents LblGammac As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents CmdDeafault As System.Windows.Forms.Button
    Friend WithEvents TxtFcteff As System.Windows.Forms.TextBox
    Friend WithEvents LblFcteff As System.Windows.Forms.Label
    Friend WithEvents LblWk As System.Windows.Forms.Label
    Friend WithEvents CmbWk As System.Windows.Forms.ComboBox
    Friend WithEvents Txtfck As System.Windows.Forms.TextBox
    Friend WithEvents GrbInputDirCoeff As System.Windows.Forms.GroupBox
    Friend WithEvents TxtnE0 As System.Windows.Forms.TextBox
    Friend WithEvents LblnE0 As System.Windows.Forms.Label
    Friend WithEvents TxtnEtt0DefImposte As System.Windows.Forms.TextBox
    Friend WithEvents LblnEtt0DefImposte As System.Windows.Forms.Label
    Friend WithEvents TxtnEtt0Ritiro As System.Windows.Forms.TextBox
    Friend WithEvents LblnEtt0Ritiro As System.Windows.Forms.Label
    Friend WithEvents TxtnEtt0Perm As System.Windows.Forms.TextBox
    Friend WithEvents LblnEtt0Perm As System.Windows.Forms.Label
    Friend WithEvents GrpFaticaLambda As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtFiFat As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtLambdaS4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLambdaS3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLambdaS2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents LblArmature As System.Windows.Forms.Label
    Friend WithEvents LblCarpenteria As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmdLambdaV2 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtLambda4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLambda3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLambda2 As System.Windows.Forms.TextBox
    Friend WithEvents CmdLambdaV3 As System.Windows.Forms.Button
    Friend WithEvents LblAsterisc As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtLambdaV4 As System.Windows.Forms.TextBox
    Friend WithEvents LblConnettori As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TxtLambdaV1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLambdaV3 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TxtLambdaV2 As System.Windows.Forms.TextBox
    Friend WithEvents LblVolTraff1 As System.Windows.Forms.Label
    Friend WithEvents LblTraffAltreCorsie1 As System.Windows.Forms.Label
    Friend WithEvents LblVitaStrutt1 As System.Windows.Forms.Label
    Friend WithEvents LblCompTraff1 As System.Windows.Forms.Label
    Friend WithEvents OptIsInpDirRitiro As System.Windows.Forms.RadioButton
    Friend WithEvents OptIsCalcAutoRitiro As System.Windows.Forms.RadioButton
    Friend WithEvents OptInpDirCoefOmog As System.Windows.Forms.RadioButton
    Friend WithEvents OptAutoCalcCoefOmog As System.Windows.Forms.RadioButton
    Friend WithEvents LblGammaQth As System.Windows.Forms.Label
    Friend WithEvents TxtGammaQth As System.Windows.Forms.TextBox
    Friend WithEvents TxtGammaQsh As System.Windows.Forms.TextBox
    Friend WithEvents LblGammaQsh As System.Windows.Forms.Label
    Friend WithEvents LblSteelGradeBF As System.Windows.Forms.Label
    Friend WithEvents LblSteelGradeWeb As System.Windows.Forms.Label
    Friend WithEvents LblTipoAccBF As System.Windows.Forms.Label
    Friend WithEvents LblTipoAccWeb As System.Windows.Forms.Label
    Friend WithEvents CmdSteelBF As System.Windows.Forms.Button
    Friend WithEvents CmdSteelWeb As System.Windows.Forms.Button
    Friend WithEvents CmdSteelTF As System.Windows.Forms.Button
    Friend WithEvents TxtEtaPlafond As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label21 As Label
End Class
