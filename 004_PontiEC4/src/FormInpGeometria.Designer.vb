Partial Class FormInpGeometria
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInpGeometria))
        Me.TxtNome = New System.Windows.Forms.TextBox()
        Me.CSezioneFaseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CmdAdd = New System.Windows.Forms.Button()
        Me.GrpStiffnersV = New System.Windows.Forms.GroupBox()
        Me.ChkIsVertStiffToCheck = New System.Windows.Forms.CheckBox()
        Me.CmdVerticalStiff = New System.Windows.Forms.Button()
        Me.ChkIsRigidEndPost = New System.Windows.Forms.CheckBox()
        Me.Txta = New System.Windows.Forms.TextBox()
        Me.LblDistanceStiff = New System.Windows.Forms.Label()
        Me.GrbStiffnersCassoni = New System.Windows.Forms.GroupBox()
        Me.ChkIsApplyAdvOptBottomFlange = New System.Windows.Forms.CheckBox()
        Me.ChkIsApplyAdvOptTopFlange = New System.Windows.Forms.CheckBox()
        Me.CmdBottomFlange = New System.Windows.Forms.Button()
        Me.CmdTopFlange = New System.Windows.Forms.Button()
        Me.CmdStiffWeb = New System.Windows.Forms.Button()
        Me.GrpArmatureSoletta = New System.Windows.Forms.GroupBox()
        Me.LblLayerBottom = New System.Windows.Forms.Label()
        Me.TxtFisup = New System.Windows.Forms.TextBox()
        Me.LblDiametro = New System.Windows.Forms.Label()
        Me.LblLayerTop = New System.Windows.Forms.Label()
        Me.TxtFiinf = New System.Windows.Forms.TextBox()
        Me.Txtcsup = New System.Windows.Forms.TextBox()
        Me.LblCopriferro = New System.Windows.Forms.Label()
        Me.Txtpbsup = New System.Windows.Forms.TextBox()
        Me.LblPasso = New System.Windows.Forms.Label()
        Me.Txtcinf = New System.Windows.Forms.TextBox()
        Me.Txtpbinf = New System.Windows.Forms.TextBox()
        Me.GrpClsSoletta = New System.Windows.Forms.GroupBox()
        Me.TxtbclsSx = New System.Windows.Forms.TextBox()
        Me.CMnuStripHXbNome = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GrigliaDiInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SegmentDataGridInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurSegBeffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllSegBeffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShLagStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalcHeightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrSegHeightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllSegHeightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HeightVarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FatigueDetailsCloneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckAutomaticCalculationForAllSegmentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UncheckAutomaticCalculationForAllSegmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetSectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkValutaCoppella = New System.Windows.Forms.CheckBox()
        Me.Txttcls = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Txtbcls = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Txthcop = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Txtb1 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GrpLamiere = New System.Windows.Forms.GroupBox()
        Me.ChkIsInclined = New System.Windows.Forms.CheckBox()
        Me.ChkIsBottomFlangeDw40 = New System.Windows.Forms.CheckBox()
        Me.ChkIsTopFlangeDw40 = New System.Windows.Forms.CheckBox()
        Me.TxtAlfaw = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkIsAlwaysTfCl1 = New System.Windows.Forms.CheckBox()
        Me.Txttinf = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txtbinf = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txttsup = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txtbsup = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txttw = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Txthmet = New System.Windows.Forms.TextBox()
        Me.Lblhmet = New System.Windows.Forms.Label()
        Me.CMnuStripLista = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RinominaCMnuStripListaItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminCMnuStripListaItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrpNomi = New System.Windows.Forms.GroupBox()
        Me.TxtElencoAscisse = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtElencoSezioni = New System.Windows.Forms.TextBox()
        Me.LblElencoSez = New System.Windows.Forms.Label()
        Me.GrpPioli = New System.Windows.Forms.GroupBox()
        Me.GrpPioliZonaPlast = New System.Windows.Forms.GroupBox()
        Me.TxtLplastPioli = New System.Windows.Forms.TextBox()
        Me.TxtFxelsolettaPioli = New System.Windows.Forms.TextBox()
        Me.LblLplastPioli = New System.Windows.Forms.Label()
        Me.LblFxelsolettaPioli = New System.Windows.Forms.Label()
        Me.TxtNpioliMetro = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDpioli = New System.Windows.Forms.TextBox()
        Me.LblStudDiameter = New System.Windows.Forms.Label()
        Me.Txthpioli = New System.Windows.Forms.TextBox()
        Me.LblStudHeight = New System.Windows.Forms.Label()
        Me.GrbFatica = New System.Windows.Forms.GroupBox()
        Me.GrbLambda1Steel = New System.Windows.Forms.GroupBox()
        Me.LblCarpV = New System.Windows.Forms.Label()
        Me.TxtLambda1V = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblCarpM = New System.Windows.Forms.Label()
        Me.CmdLambda1 = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TxtLambda1M = New System.Windows.Forms.TextBox()
        Me.ChkIsLam1AutoCalc = New System.Windows.Forms.CheckBox()
        Me.LblFattTrafficoArm = New System.Windows.Forms.Label()
        Me.TxtFattTrafficoArm = New System.Windows.Forms.TextBox()
        Me.LblArm = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtLambdaS1 = New System.Windows.Forms.TextBox()
        Me.CmdInputVerificaSaldature = New System.Windows.Forms.Button()
        Me.TrvSezioni = New System.Windows.Forms.TreeView()
        Me.CmdClearForm = New System.Windows.Forms.Button()
        Me.ToolTipHsez = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicSez = New System.Windows.Forms.PictureBox()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpStiffnersV.SuspendLayout()
        Me.GrbStiffnersCassoni.SuspendLayout()
        Me.GrpArmatureSoletta.SuspendLayout()
        Me.GrpClsSoletta.SuspendLayout()
        Me.CMnuStripHXbNome.SuspendLayout()
        Me.GrpLamiere.SuspendLayout()
        Me.CMnuStripLista.SuspendLayout()
        Me.GrpNomi.SuspendLayout()
        Me.GrpPioli.SuspendLayout()
        Me.GrpPioliZonaPlast.SuspendLayout()
        Me.GrbFatica.SuspendLayout()
        Me.GrbLambda1Steel.SuspendLayout()
        CType(Me.PicSez, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNome
        '
        Me.TxtNome.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "Nome", True))
        resources.ApplyResources(Me.TxtNome, "TxtNome")
        Me.TxtNome.Name = "TxtNome"
        '
        'CSezioneFaseBindingSource
        '
        Me.CSezioneFaseBindingSource.DataSource = GetType(PontiEC4.CSezioneFase)
        '
        'CmdAdd
        '
        resources.ApplyResources(Me.CmdAdd, "CmdAdd")
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.UseVisualStyleBackColor = True
        '
        'GrpStiffnersV
        '
        Me.GrpStiffnersV.Controls.Add(Me.ChkIsVertStiffToCheck)
        Me.GrpStiffnersV.Controls.Add(Me.CmdVerticalStiff)
        Me.GrpStiffnersV.Controls.Add(Me.ChkIsRigidEndPost)
        Me.GrpStiffnersV.Controls.Add(Me.Txta)
        Me.GrpStiffnersV.Controls.Add(Me.LblDistanceStiff)
        resources.ApplyResources(Me.GrpStiffnersV, "GrpStiffnersV")
        Me.GrpStiffnersV.Name = "GrpStiffnersV"
        Me.GrpStiffnersV.TabStop = False
        '
        'ChkIsVertStiffToCheck
        '
        resources.ApplyResources(Me.ChkIsVertStiffToCheck, "ChkIsVertStiffToCheck")
        Me.ChkIsVertStiffToCheck.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsVertStiffToCheck", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsVertStiffToCheck.Name = "ChkIsVertStiffToCheck"
        Me.ChkIsVertStiffToCheck.UseVisualStyleBackColor = True
        '
        'CmdVerticalStiff
        '
        resources.ApplyResources(Me.CmdVerticalStiff, "CmdVerticalStiff")
        Me.CmdVerticalStiff.Name = "CmdVerticalStiff"
        Me.CmdVerticalStiff.UseVisualStyleBackColor = True
        '
        'ChkIsRigidEndPost
        '
        resources.ApplyResources(Me.ChkIsRigidEndPost, "ChkIsRigidEndPost")
        Me.ChkIsRigidEndPost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsRigidEndPost", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsRigidEndPost.Name = "ChkIsRigidEndPost"
        Me.ChkIsRigidEndPost.UseVisualStyleBackColor = True
        '
        'Txta
        '
        Me.Txta.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "a", True))
        resources.ApplyResources(Me.Txta, "Txta")
        Me.Txta.Name = "Txta"
        '
        'LblDistanceStiff
        '
        resources.ApplyResources(Me.LblDistanceStiff, "LblDistanceStiff")
        Me.LblDistanceStiff.Name = "LblDistanceStiff"
        '
        'GrbStiffnersCassoni
        '
        Me.GrbStiffnersCassoni.Controls.Add(Me.ChkIsApplyAdvOptBottomFlange)
        Me.GrbStiffnersCassoni.Controls.Add(Me.ChkIsApplyAdvOptTopFlange)
        Me.GrbStiffnersCassoni.Controls.Add(Me.CmdBottomFlange)
        Me.GrbStiffnersCassoni.Controls.Add(Me.CmdTopFlange)
        resources.ApplyResources(Me.GrbStiffnersCassoni, "GrbStiffnersCassoni")
        Me.GrbStiffnersCassoni.Name = "GrbStiffnersCassoni"
        Me.GrbStiffnersCassoni.TabStop = False
        '
        'ChkIsApplyAdvOptBottomFlange
        '
        resources.ApplyResources(Me.ChkIsApplyAdvOptBottomFlange, "ChkIsApplyAdvOptBottomFlange")
        Me.ChkIsApplyAdvOptBottomFlange.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsApplyAdvOptBottomFlange", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsApplyAdvOptBottomFlange.Name = "ChkIsApplyAdvOptBottomFlange"
        Me.ChkIsApplyAdvOptBottomFlange.UseVisualStyleBackColor = True
        '
        'ChkIsApplyAdvOptTopFlange
        '
        resources.ApplyResources(Me.ChkIsApplyAdvOptTopFlange, "ChkIsApplyAdvOptTopFlange")
        Me.ChkIsApplyAdvOptTopFlange.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsApplyAdvOptTopFlange", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsApplyAdvOptTopFlange.Name = "ChkIsApplyAdvOptTopFlange"
        Me.ChkIsApplyAdvOptTopFlange.UseVisualStyleBackColor = True
        '
        'CmdBottomFlange
        '
        resources.ApplyResources(Me.CmdBottomFlange, "CmdBottomFlange")
        Me.CmdBottomFlange.Name = "CmdBottomFlange"
        Me.CmdBottomFlange.UseVisualStyleBackColor = True
        '
        'CmdTopFlange
        '
        resources.ApplyResources(Me.CmdTopFlange, "CmdTopFlange")
        Me.CmdTopFlange.Name = "CmdTopFlange"
        Me.CmdTopFlange.UseVisualStyleBackColor = True
        '
        'CmdStiffWeb
        '
        resources.ApplyResources(Me.CmdStiffWeb, "CmdStiffWeb")
        Me.CmdStiffWeb.Name = "CmdStiffWeb"
        Me.CmdStiffWeb.UseVisualStyleBackColor = True
        '
        'GrpArmatureSoletta
        '
        Me.GrpArmatureSoletta.Controls.Add(Me.LblLayerBottom)
        Me.GrpArmatureSoletta.Controls.Add(Me.TxtFisup)
        Me.GrpArmatureSoletta.Controls.Add(Me.LblDiametro)
        Me.GrpArmatureSoletta.Controls.Add(Me.LblLayerTop)
        Me.GrpArmatureSoletta.Controls.Add(Me.TxtFiinf)
        Me.GrpArmatureSoletta.Controls.Add(Me.Txtcsup)
        Me.GrpArmatureSoletta.Controls.Add(Me.LblCopriferro)
        Me.GrpArmatureSoletta.Controls.Add(Me.Txtpbsup)
        Me.GrpArmatureSoletta.Controls.Add(Me.LblPasso)
        Me.GrpArmatureSoletta.Controls.Add(Me.Txtcinf)
        Me.GrpArmatureSoletta.Controls.Add(Me.Txtpbinf)
        resources.ApplyResources(Me.GrpArmatureSoletta, "GrpArmatureSoletta")
        Me.GrpArmatureSoletta.Name = "GrpArmatureSoletta"
        Me.GrpArmatureSoletta.TabStop = False
        '
        'LblLayerBottom
        '
        resources.ApplyResources(Me.LblLayerBottom, "LblLayerBottom")
        Me.LblLayerBottom.Name = "LblLayerBottom"
        '
        'TxtFisup
        '
        Me.TxtFisup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "Fisup", True))
        resources.ApplyResources(Me.TxtFisup, "TxtFisup")
        Me.TxtFisup.Name = "TxtFisup"
        '
        'LblDiametro
        '
        resources.ApplyResources(Me.LblDiametro, "LblDiametro")
        Me.LblDiametro.Name = "LblDiametro"
        '
        'LblLayerTop
        '
        resources.ApplyResources(Me.LblLayerTop, "LblLayerTop")
        Me.LblLayerTop.Name = "LblLayerTop"
        '
        'TxtFiinf
        '
        Me.TxtFiinf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "Fiinf", True))
        resources.ApplyResources(Me.TxtFiinf, "TxtFiinf")
        Me.TxtFiinf.Name = "TxtFiinf"
        '
        'Txtcsup
        '
        Me.Txtcsup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "csup", True))
        resources.ApplyResources(Me.Txtcsup, "Txtcsup")
        Me.Txtcsup.Name = "Txtcsup"
        '
        'LblCopriferro
        '
        resources.ApplyResources(Me.LblCopriferro, "LblCopriferro")
        Me.LblCopriferro.Name = "LblCopriferro"
        '
        'Txtpbsup
        '
        Me.Txtpbsup.AcceptsReturn = True
        Me.Txtpbsup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "pbsup", True))
        resources.ApplyResources(Me.Txtpbsup, "Txtpbsup")
        Me.Txtpbsup.Name = "Txtpbsup"
        '
        'LblPasso
        '
        resources.ApplyResources(Me.LblPasso, "LblPasso")
        Me.LblPasso.Name = "LblPasso"
        '
        'Txtcinf
        '
        Me.Txtcinf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "cinf", True))
        resources.ApplyResources(Me.Txtcinf, "Txtcinf")
        Me.Txtcinf.Name = "Txtcinf"
        '
        'Txtpbinf
        '
        Me.Txtpbinf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "pbinf", True))
        resources.ApplyResources(Me.Txtpbinf, "Txtpbinf")
        Me.Txtpbinf.Name = "Txtpbinf"
        '
        'GrpClsSoletta
        '
        Me.GrpClsSoletta.Controls.Add(Me.TxtbclsSx)
        Me.GrpClsSoletta.Controls.Add(Me.Label6)
        Me.GrpClsSoletta.Controls.Add(Me.ChkValutaCoppella)
        Me.GrpClsSoletta.Controls.Add(Me.Txttcls)
        Me.GrpClsSoletta.Controls.Add(Me.Label31)
        Me.GrpClsSoletta.Controls.Add(Me.Txtbcls)
        Me.GrpClsSoletta.Controls.Add(Me.Label32)
        Me.GrpClsSoletta.Controls.Add(Me.Txthcop)
        Me.GrpClsSoletta.Controls.Add(Me.Label33)
        Me.GrpClsSoletta.Controls.Add(Me.Txtb1)
        Me.GrpClsSoletta.Controls.Add(Me.Label34)
        resources.ApplyResources(Me.GrpClsSoletta, "GrpClsSoletta")
        Me.GrpClsSoletta.Name = "GrpClsSoletta"
        Me.GrpClsSoletta.TabStop = False
        '
        'TxtbclsSx
        '
        Me.TxtbclsSx.ContextMenuStrip = Me.CMnuStripHXbNome
        Me.TxtbclsSx.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "StringaElencobclsSX", True))
        resources.ApplyResources(Me.TxtbclsSx, "TxtbclsSx")
        Me.TxtbclsSx.Name = "TxtbclsSx"
        '
        'CMnuStripHXbNome
        '
        Me.CMnuStripHXbNome.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrigliaDiInputToolStripMenuItem, Me.SegmentDataGridInputToolStripMenuItem, Me.ToolStripSeparator1, Me.BeffToolStripMenuItem, Me.ShLagStripMenuItem, Me.ToolStripSeparator2, Me.CalcHeightToolStripMenuItem, Me.ToolStripSeparator3, Me.HeightVarToolStripMenuItem, Me.ToolStripSeparator4, Me.FatigueDetailsCloneToolStripMenuItem, Me.ToolStripSeparator5, Me.ResetSectionsToolStripMenuItem})
        Me.CMnuStripHXbNome.Name = "CMnuStripHXbNome"
        resources.ApplyResources(Me.CMnuStripHXbNome, "CMnuStripHXbNome")
        '
        'GrigliaDiInputToolStripMenuItem
        '
        Me.GrigliaDiInputToolStripMenuItem.Name = "GrigliaDiInputToolStripMenuItem"
        resources.ApplyResources(Me.GrigliaDiInputToolStripMenuItem, "GrigliaDiInputToolStripMenuItem")
        '
        'SegmentDataGridInputToolStripMenuItem
        '
        Me.SegmentDataGridInputToolStripMenuItem.Name = "SegmentDataGridInputToolStripMenuItem"
        resources.ApplyResources(Me.SegmentDataGridInputToolStripMenuItem, "SegmentDataGridInputToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'BeffToolStripMenuItem
        '
        Me.BeffToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurSegBeffToolStripMenuItem, Me.AllSegBeffToolStripMenuItem})
        Me.BeffToolStripMenuItem.Name = "BeffToolStripMenuItem"
        resources.ApplyResources(Me.BeffToolStripMenuItem, "BeffToolStripMenuItem")
        '
        'CurSegBeffToolStripMenuItem
        '
        Me.CurSegBeffToolStripMenuItem.Name = "CurSegBeffToolStripMenuItem"
        resources.ApplyResources(Me.CurSegBeffToolStripMenuItem, "CurSegBeffToolStripMenuItem")
        '
        'AllSegBeffToolStripMenuItem
        '
        Me.AllSegBeffToolStripMenuItem.Name = "AllSegBeffToolStripMenuItem"
        resources.ApplyResources(Me.AllSegBeffToolStripMenuItem, "AllSegBeffToolStripMenuItem")
        '
        'ShLagStripMenuItem
        '
        Me.ShLagStripMenuItem.Name = "ShLagStripMenuItem"
        resources.ApplyResources(Me.ShLagStripMenuItem, "ShLagStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'CalcHeightToolStripMenuItem
        '
        Me.CalcHeightToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CurrSegHeightToolStripMenuItem, Me.AllSegHeightToolStripMenuItem})
        Me.CalcHeightToolStripMenuItem.Name = "CalcHeightToolStripMenuItem"
        resources.ApplyResources(Me.CalcHeightToolStripMenuItem, "CalcHeightToolStripMenuItem")
        '
        'CurrSegHeightToolStripMenuItem
        '
        Me.CurrSegHeightToolStripMenuItem.Name = "CurrSegHeightToolStripMenuItem"
        resources.ApplyResources(Me.CurrSegHeightToolStripMenuItem, "CurrSegHeightToolStripMenuItem")
        '
        'AllSegHeightToolStripMenuItem
        '
        Me.AllSegHeightToolStripMenuItem.Name = "AllSegHeightToolStripMenuItem"
        resources.ApplyResources(Me.AllSegHeightToolStripMenuItem, "AllSegHeightToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'HeightVarToolStripMenuItem
        '
        Me.HeightVarToolStripMenuItem.Name = "HeightVarToolStripMenuItem"
        resources.ApplyResources(Me.HeightVarToolStripMenuItem, "HeightVarToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'FatigueDetailsCloneToolStripMenuItem
        '
        Me.FatigueDetailsCloneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckAutomaticCalculationForAllSegmentsToolStripMenuItem, Me.UncheckAutomaticCalculationForAllSegmentToolStripMenuItem})
        Me.FatigueDetailsCloneToolStripMenuItem.Name = "FatigueDetailsCloneToolStripMenuItem"
        resources.ApplyResources(Me.FatigueDetailsCloneToolStripMenuItem, "FatigueDetailsCloneToolStripMenuItem")
        '
        'CheckAutomaticCalculationForAllSegmentsToolStripMenuItem
        '
        Me.CheckAutomaticCalculationForAllSegmentsToolStripMenuItem.Name = "CheckAutomaticCalculationForAllSegmentsToolStripMenuItem"
        resources.ApplyResources(Me.CheckAutomaticCalculationForAllSegmentsToolStripMenuItem, "CheckAutomaticCalculationForAllSegmentsToolStripMenuItem")
        '
        'UncheckAutomaticCalculationForAllSegmentToolStripMenuItem
        '
        Me.UncheckAutomaticCalculationForAllSegmentToolStripMenuItem.Name = "UncheckAutomaticCalculationForAllSegmentToolStripMenuItem"
        resources.ApplyResources(Me.UncheckAutomaticCalculationForAllSegmentToolStripMenuItem, "UncheckAutomaticCalculationForAllSegmentToolStripMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ResetSectionsToolStripMenuItem
        '
        Me.ResetSectionsToolStripMenuItem.Name = "ResetSectionsToolStripMenuItem"
        resources.ApplyResources(Me.ResetSectionsToolStripMenuItem, "ResetSectionsToolStripMenuItem")
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'ChkValutaCoppella
        '
        resources.ApplyResources(Me.ChkValutaCoppella, "ChkValutaCoppella")
        Me.ChkValutaCoppella.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsCalcCoppella", True))
        Me.ChkValutaCoppella.Name = "ChkValutaCoppella"
        Me.ChkValutaCoppella.UseVisualStyleBackColor = True
        '
        'Txttcls
        '
        Me.Txttcls.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "tcls", True))
        resources.ApplyResources(Me.Txttcls, "Txttcls")
        Me.Txttcls.Name = "Txttcls"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Txtbcls
        '
        Me.Txtbcls.ContextMenuStrip = Me.CMnuStripHXbNome
        Me.Txtbcls.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "StringaElencobcls", True))
        resources.ApplyResources(Me.Txtbcls, "Txtbcls")
        Me.Txtbcls.Name = "Txtbcls"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Txthcop
        '
        Me.Txthcop.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "hcop", True))
        resources.ApplyResources(Me.Txthcop, "Txthcop")
        Me.Txthcop.Name = "Txthcop"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Txtb1
        '
        Me.Txtb1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "b1", True))
        resources.ApplyResources(Me.Txtb1, "Txtb1")
        Me.Txtb1.Name = "Txtb1"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'GrpLamiere
        '
        Me.GrpLamiere.Controls.Add(Me.ChkIsInclined)
        Me.GrpLamiere.Controls.Add(Me.CmdStiffWeb)
        Me.GrpLamiere.Controls.Add(Me.GrbStiffnersCassoni)
        Me.GrpLamiere.Controls.Add(Me.ChkIsBottomFlangeDw40)
        Me.GrpLamiere.Controls.Add(Me.ChkIsTopFlangeDw40)
        Me.GrpLamiere.Controls.Add(Me.TxtAlfaw)
        Me.GrpLamiere.Controls.Add(Me.Label5)
        Me.GrpLamiere.Controls.Add(Me.ChkIsAlwaysTfCl1)
        Me.GrpLamiere.Controls.Add(Me.Txttinf)
        Me.GrpLamiere.Controls.Add(Me.Label19)
        Me.GrpLamiere.Controls.Add(Me.Txtbinf)
        Me.GrpLamiere.Controls.Add(Me.Label26)
        Me.GrpLamiere.Controls.Add(Me.Txttsup)
        Me.GrpLamiere.Controls.Add(Me.Label16)
        Me.GrpLamiere.Controls.Add(Me.Txtbsup)
        Me.GrpLamiere.Controls.Add(Me.Label17)
        Me.GrpLamiere.Controls.Add(Me.Txttw)
        Me.GrpLamiere.Controls.Add(Me.Label18)
        Me.GrpLamiere.Controls.Add(Me.Txthmet)
        Me.GrpLamiere.Controls.Add(Me.Lblhmet)
        resources.ApplyResources(Me.GrpLamiere, "GrpLamiere")
        Me.GrpLamiere.Name = "GrpLamiere"
        Me.GrpLamiere.TabStop = False
        '
        'ChkIsInclined
        '
        resources.ApplyResources(Me.ChkIsInclined, "ChkIsInclined")
        Me.ChkIsInclined.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsInclinedWeb", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsInclined.Name = "ChkIsInclined"
        Me.ChkIsInclined.UseVisualStyleBackColor = True
        '
        'ChkIsBottomFlangeDw40
        '
        resources.ApplyResources(Me.ChkIsBottomFlangeDw40, "ChkIsBottomFlangeDw40")
        Me.ChkIsBottomFlangeDw40.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsBottomFlangeDw40", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsBottomFlangeDw40.Name = "ChkIsBottomFlangeDw40"
        Me.ChkIsBottomFlangeDw40.UseVisualStyleBackColor = True
        '
        'ChkIsTopFlangeDw40
        '
        resources.ApplyResources(Me.ChkIsTopFlangeDw40, "ChkIsTopFlangeDw40")
        Me.ChkIsTopFlangeDw40.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsTopFlangeDw40", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsTopFlangeDw40.Name = "ChkIsTopFlangeDw40"
        Me.ChkIsTopFlangeDw40.UseVisualStyleBackColor = True
        '
        'TxtAlfaw
        '
        Me.TxtAlfaw.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "alfaw", True))
        resources.ApplyResources(Me.TxtAlfaw, "TxtAlfaw")
        Me.TxtAlfaw.Name = "TxtAlfaw"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ChkIsAlwaysTfCl1
        '
        resources.ApplyResources(Me.ChkIsAlwaysTfCl1, "ChkIsAlwaysTfCl1")
        Me.ChkIsAlwaysTfCl1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsAlwaysTfCl1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsAlwaysTfCl1.Name = "ChkIsAlwaysTfCl1"
        Me.ChkIsAlwaysTfCl1.UseVisualStyleBackColor = True
        '
        'Txttinf
        '
        Me.Txttinf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "tinf", True))
        resources.ApplyResources(Me.Txttinf, "Txttinf")
        Me.Txttinf.Name = "Txttinf"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Txtbinf
        '
        Me.Txtbinf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "binf", True))
        resources.ApplyResources(Me.Txtbinf, "Txtbinf")
        Me.Txtbinf.Name = "Txtbinf"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Txttsup
        '
        Me.Txttsup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "tsup", True))
        resources.ApplyResources(Me.Txttsup, "Txttsup")
        Me.Txttsup.Name = "Txttsup"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Txtbsup
        '
        Me.Txtbsup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "bsup", True))
        resources.ApplyResources(Me.Txtbsup, "Txtbsup")
        Me.Txtbsup.Name = "Txtbsup"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Txttw
        '
        Me.Txttw.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "twr", True))
        resources.ApplyResources(Me.Txttw, "Txttw")
        Me.Txttw.Name = "Txttw"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Txthmet
        '
        Me.Txthmet.ContextMenuStrip = Me.CMnuStripHXbNome
        Me.Txthmet.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "StringaElencohmet", True))
        resources.ApplyResources(Me.Txthmet, "Txthmet")
        Me.Txthmet.Name = "Txthmet"
        '
        'Lblhmet
        '
        resources.ApplyResources(Me.Lblhmet, "Lblhmet")
        Me.Lblhmet.Name = "Lblhmet"
        '
        'CMnuStripLista
        '
        Me.CMnuStripLista.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RinominaCMnuStripListaItem, Me.EliminCMnuStripListaItem, Me.AggiungiToolStripMenuItem})
        Me.CMnuStripLista.Name = "CMnuStripLista"
        resources.ApplyResources(Me.CMnuStripLista, "CMnuStripLista")
        '
        'RinominaCMnuStripListaItem
        '
        Me.RinominaCMnuStripListaItem.Name = "RinominaCMnuStripListaItem"
        resources.ApplyResources(Me.RinominaCMnuStripListaItem, "RinominaCMnuStripListaItem")
        '
        'EliminCMnuStripListaItem
        '
        Me.EliminCMnuStripListaItem.Name = "EliminCMnuStripListaItem"
        resources.ApplyResources(Me.EliminCMnuStripListaItem, "EliminCMnuStripListaItem")
        '
        'AggiungiToolStripMenuItem
        '
        Me.AggiungiToolStripMenuItem.Name = "AggiungiToolStripMenuItem"
        resources.ApplyResources(Me.AggiungiToolStripMenuItem, "AggiungiToolStripMenuItem")
        '
        'GrpNomi
        '
        Me.GrpNomi.Controls.Add(Me.TxtElencoAscisse)
        Me.GrpNomi.Controls.Add(Me.Label4)
        Me.GrpNomi.Controls.Add(Me.TxtElencoSezioni)
        Me.GrpNomi.Controls.Add(Me.LblElencoSez)
        Me.GrpNomi.Controls.Add(Me.TxtNome)
        resources.ApplyResources(Me.GrpNomi, "GrpNomi")
        Me.GrpNomi.Name = "GrpNomi"
        Me.GrpNomi.TabStop = False
        '
        'TxtElencoAscisse
        '
        Me.TxtElencoAscisse.ContextMenuStrip = Me.CMnuStripHXbNome
        Me.TxtElencoAscisse.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "StringaElencoAscisse", True))
        resources.ApplyResources(Me.TxtElencoAscisse, "TxtElencoAscisse")
        Me.TxtElencoAscisse.Name = "TxtElencoAscisse"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TxtElencoSezioni
        '
        Me.TxtElencoSezioni.ContextMenuStrip = Me.CMnuStripHXbNome
        Me.TxtElencoSezioni.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "StringaElencoSezioni", True))
        resources.ApplyResources(Me.TxtElencoSezioni, "TxtElencoSezioni")
        Me.TxtElencoSezioni.Name = "TxtElencoSezioni"
        Me.ToolTipHsez.SetToolTip(Me.TxtElencoSezioni, resources.GetString("TxtElencoSezioni.ToolTip"))
        '
        'LblElencoSez
        '
        resources.ApplyResources(Me.LblElencoSez, "LblElencoSez")
        Me.LblElencoSez.Name = "LblElencoSez"
        '
        'GrpPioli
        '
        Me.GrpPioli.Controls.Add(Me.GrpPioliZonaPlast)
        Me.GrpPioli.Controls.Add(Me.TxtNpioliMetro)
        Me.GrpPioli.Controls.Add(Me.Label1)
        Me.GrpPioli.Controls.Add(Me.TxtDpioli)
        Me.GrpPioli.Controls.Add(Me.LblStudDiameter)
        Me.GrpPioli.Controls.Add(Me.Txthpioli)
        Me.GrpPioli.Controls.Add(Me.LblStudHeight)
        resources.ApplyResources(Me.GrpPioli, "GrpPioli")
        Me.GrpPioli.Name = "GrpPioli"
        Me.GrpPioli.TabStop = False
        '
        'GrpPioliZonaPlast
        '
        Me.GrpPioliZonaPlast.Controls.Add(Me.TxtLplastPioli)
        Me.GrpPioliZonaPlast.Controls.Add(Me.TxtFxelsolettaPioli)
        Me.GrpPioliZonaPlast.Controls.Add(Me.LblLplastPioli)
        Me.GrpPioliZonaPlast.Controls.Add(Me.LblFxelsolettaPioli)
        resources.ApplyResources(Me.GrpPioliZonaPlast, "GrpPioliZonaPlast")
        Me.GrpPioliZonaPlast.Name = "GrpPioliZonaPlast"
        Me.GrpPioliZonaPlast.TabStop = False
        '
        'TxtLplastPioli
        '
        Me.TxtLplastPioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "LSelSpl", True))
        resources.ApplyResources(Me.TxtLplastPioli, "TxtLplastPioli")
        Me.TxtLplastPioli.Name = "TxtLplastPioli"
        '
        'TxtFxelsolettaPioli
        '
        Me.TxtFxelsolettaPioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "FxelSolettaPioli", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "E3"))
        resources.ApplyResources(Me.TxtFxelsolettaPioli, "TxtFxelsolettaPioli")
        Me.TxtFxelsolettaPioli.Name = "TxtFxelsolettaPioli"
        '
        'LblLplastPioli
        '
        resources.ApplyResources(Me.LblLplastPioli, "LblLplastPioli")
        Me.LblLplastPioli.Name = "LblLplastPioli"
        '
        'LblFxelsolettaPioli
        '
        resources.ApplyResources(Me.LblFxelsolettaPioli, "LblFxelsolettaPioli")
        Me.LblFxelsolettaPioli.Name = "LblFxelsolettaPioli"
        '
        'TxtNpioliMetro
        '
        Me.TxtNpioliMetro.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "NPioliMetro", True))
        resources.ApplyResources(Me.TxtNpioliMetro, "TxtNpioliMetro")
        Me.TxtNpioliMetro.Name = "TxtNpioliMetro"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TxtDpioli
        '
        Me.TxtDpioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "dPioli", True))
        resources.ApplyResources(Me.TxtDpioli, "TxtDpioli")
        Me.TxtDpioli.Name = "TxtDpioli"
        '
        'LblStudDiameter
        '
        resources.ApplyResources(Me.LblStudDiameter, "LblStudDiameter")
        Me.LblStudDiameter.Name = "LblStudDiameter"
        '
        'Txthpioli
        '
        Me.Txthpioli.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "hPioli", True))
        resources.ApplyResources(Me.Txthpioli, "Txthpioli")
        Me.Txthpioli.Name = "Txthpioli"
        '
        'LblStudHeight
        '
        resources.ApplyResources(Me.LblStudHeight, "LblStudHeight")
        Me.LblStudHeight.Name = "LblStudHeight"
        '
        'GrbFatica
        '
        Me.GrbFatica.Controls.Add(Me.GrbLambda1Steel)
        Me.GrbFatica.Controls.Add(Me.ChkIsLam1AutoCalc)
        Me.GrbFatica.Controls.Add(Me.LblFattTrafficoArm)
        Me.GrbFatica.Controls.Add(Me.TxtFattTrafficoArm)
        Me.GrbFatica.Controls.Add(Me.LblArm)
        Me.GrbFatica.Controls.Add(Me.Label9)
        Me.GrbFatica.Controls.Add(Me.Label10)
        Me.GrbFatica.Controls.Add(Me.TxtLambdaS1)
        Me.GrbFatica.Controls.Add(Me.CmdInputVerificaSaldature)
        resources.ApplyResources(Me.GrbFatica, "GrbFatica")
        Me.GrbFatica.Name = "GrbFatica"
        Me.GrbFatica.TabStop = False
        '
        'GrbLambda1Steel
        '
        Me.GrbLambda1Steel.Controls.Add(Me.LblCarpV)
        Me.GrbLambda1Steel.Controls.Add(Me.TxtLambda1V)
        Me.GrbLambda1Steel.Controls.Add(Me.Label7)
        Me.GrbLambda1Steel.Controls.Add(Me.Label8)
        Me.GrbLambda1Steel.Controls.Add(Me.LblCarpM)
        Me.GrbLambda1Steel.Controls.Add(Me.CmdLambda1)
        Me.GrbLambda1Steel.Controls.Add(Me.Label58)
        Me.GrbLambda1Steel.Controls.Add(Me.Label57)
        Me.GrbLambda1Steel.Controls.Add(Me.TxtLambda1M)
        resources.ApplyResources(Me.GrbLambda1Steel, "GrbLambda1Steel")
        Me.GrbLambda1Steel.Name = "GrbLambda1Steel"
        Me.GrbLambda1Steel.TabStop = False
        '
        'LblCarpV
        '
        resources.ApplyResources(Me.LblCarpV, "LblCarpV")
        Me.LblCarpV.Name = "LblCarpV"
        '
        'TxtLambda1V
        '
        Me.TxtLambda1V.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "Lambda1Shear", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambda1V, "TxtLambda1V")
        Me.TxtLambda1V.Name = "TxtLambda1V"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'LblCarpM
        '
        resources.ApplyResources(Me.LblCarpM, "LblCarpM")
        Me.LblCarpM.Name = "LblCarpM"
        '
        'CmdLambda1
        '
        resources.ApplyResources(Me.CmdLambda1, "CmdLambda1")
        Me.CmdLambda1.Name = "CmdLambda1"
        Me.CmdLambda1.UseVisualStyleBackColor = True
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        '
        'TxtLambda1M
        '
        Me.TxtLambda1M.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "Lambda1Mom", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambda1M, "TxtLambda1M")
        Me.TxtLambda1M.Name = "TxtLambda1M"
        '
        'ChkIsLam1AutoCalc
        '
        resources.ApplyResources(Me.ChkIsLam1AutoCalc, "ChkIsLam1AutoCalc")
        Me.ChkIsLam1AutoCalc.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CSezioneFaseBindingSource, "IsLam1AutoCalc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkIsLam1AutoCalc.Name = "ChkIsLam1AutoCalc"
        Me.ChkIsLam1AutoCalc.UseVisualStyleBackColor = True
        '
        'LblFattTrafficoArm
        '
        resources.ApplyResources(Me.LblFattTrafficoArm, "LblFattTrafficoArm")
        Me.LblFattTrafficoArm.Name = "LblFattTrafficoArm"
        '
        'TxtFattTrafficoArm
        '
        Me.TxtFattTrafficoArm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "FattTrafficoArm", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtFattTrafficoArm, "TxtFattTrafficoArm")
        Me.TxtFattTrafficoArm.Name = "TxtFattTrafficoArm"
        '
        'LblArm
        '
        resources.ApplyResources(Me.LblArm, "LblArm")
        Me.LblArm.Name = "LblArm"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'TxtLambdaS1
        '
        Me.TxtLambdaS1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CSezioneFaseBindingSource, "LambdaS1", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "N3"))
        resources.ApplyResources(Me.TxtLambdaS1, "TxtLambdaS1")
        Me.TxtLambdaS1.Name = "TxtLambdaS1"
        '
        'CmdInputVerificaSaldature
        '
        resources.ApplyResources(Me.CmdInputVerificaSaldature, "CmdInputVerificaSaldature")
        Me.CmdInputVerificaSaldature.Name = "CmdInputVerificaSaldature"
        Me.CmdInputVerificaSaldature.UseVisualStyleBackColor = True
        '
        'TrvSezioni
        '
        Me.TrvSezioni.ContextMenuStrip = Me.CMnuStripLista
        Me.TrvSezioni.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.CSezioneFaseBindingSource, "Nome", True))
        Me.TrvSezioni.HideSelection = False
        resources.ApplyResources(Me.TrvSezioni, "TrvSezioni")
        Me.TrvSezioni.Name = "TrvSezioni"
        '
        'CmdClearForm
        '
        resources.ApplyResources(Me.CmdClearForm, "CmdClearForm")
        Me.CmdClearForm.Name = "CmdClearForm"
        Me.CmdClearForm.UseVisualStyleBackColor = True
        '
        'PicSez
        '
        Me.PicSez.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.PicSez, "PicSez")
        Me.PicSez.Name = "PicSez"
        Me.PicSez.TabStop = False
        '
        'FormInpGeometria
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ContextMenuStrip = Me.CMnuStripHXbNome
        Me.Controls.Add(Me.PicSez)
        Me.Controls.Add(Me.GrpNomi)
        Me.Controls.Add(Me.GrbFatica)
        Me.Controls.Add(Me.GrpLamiere)
        Me.Controls.Add(Me.GrpArmatureSoletta)
        Me.Controls.Add(Me.GrpPioli)
        Me.Controls.Add(Me.TrvSezioni)
        Me.Controls.Add(Me.CmdClearForm)
        Me.Controls.Add(Me.GrpClsSoletta)
        Me.Controls.Add(Me.GrpStiffnersV)
        Me.Controls.Add(Me.CmdAdd)
        Me.Name = "FormInpGeometria"
        Me.ShowInTaskbar = False
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpStiffnersV.ResumeLayout(False)
        Me.GrpStiffnersV.PerformLayout()
        Me.GrbStiffnersCassoni.ResumeLayout(False)
        Me.GrbStiffnersCassoni.PerformLayout()
        Me.GrpArmatureSoletta.ResumeLayout(False)
        Me.GrpArmatureSoletta.PerformLayout()
        Me.GrpClsSoletta.ResumeLayout(False)
        Me.GrpClsSoletta.PerformLayout()
        Me.CMnuStripHXbNome.ResumeLayout(False)
        Me.GrpLamiere.ResumeLayout(False)
        Me.GrpLamiere.PerformLayout()
        Me.CMnuStripLista.ResumeLayout(False)
        Me.GrpNomi.ResumeLayout(False)
        Me.GrpNomi.PerformLayout()
        Me.GrpPioli.ResumeLayout(False)
        Me.GrpPioli.PerformLayout()
        Me.GrpPioliZonaPlast.ResumeLayout(False)
        Me.GrpPioliZonaPlast.PerformLayout()
        Me.GrbFatica.ResumeLayout(False)
        Me.GrbFatica.PerformLayout()
        Me.GrbLambda1Steel.ResumeLayout(False)
        Me.GrbLambda1Steel.PerformLayout()
        CType(Me.PicSez, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
