Imports System.Windows.Forms

Partial Class FormBoltedConnections
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBoltedConnections))
        Me.CmdAddConnections = New System.Windows.Forms.Button()
        Me.CmdRemoveConnections = New System.Windows.Forms.Button()
        Me.LstConnections = New System.Windows.Forms.ListBox()
        Me.BindingSourceLista = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceTopFlange = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceBottomFlange = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceWeb = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrpMaterial = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmdSteelPlates = New System.Windows.Forms.Button()
        Me.CmdShowSteelDatabase = New System.Windows.Forms.Button()
        Me.LblSteelGradePlates = New System.Windows.Forms.Label()
        Me.CConnectMaterialsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblTipoAccPlates = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Txtmu = New System.Windows.Forms.TextBox()
        Me.Txtks = New System.Windows.Forms.TextBox()
        Me.Lblks = New System.Windows.Forms.Label()
        Me.Lblmu = New System.Windows.Forms.Label()
        Me.CmdDefault = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LblM3SLU = New System.Windows.Forms.Label()
        Me.LblM2 = New System.Windows.Forms.Label()
        Me.TxtGammaM3SLE = New System.Windows.Forms.TextBox()
        Me.LblM3SLE = New System.Windows.Forms.Label()
        Me.TxtGammaM2 = New System.Windows.Forms.TextBox()
        Me.LblGammaM3SLU = New System.Windows.Forms.Label()
        Me.LblGammaM3SLE = New System.Windows.Forms.Label()
        Me.TxtGammaM3SLU = New System.Windows.Forms.TextBox()
        Me.LblGammaM2 = New System.Windows.Forms.Label()
        Me.GrpBolts = New System.Windows.Forms.GroupBox()
        Me.OptIsAnom = New System.Windows.Forms.RadioButton()
        Me.CmbClasse = New System.Windows.Forms.ComboBox()
        Me.LblClasse = New System.Windows.Forms.Label()
        Me.OptIsAres = New System.Windows.Forms.RadioButton()
        Me.CmbCategory = New System.Windows.Forms.ComboBox()
        Me.LblCategory = New System.Windows.Forms.Label()
        Me.GrpSections = New System.Windows.Forms.GroupBox()
        Me.LstCSections = New System.Windows.Forms.ListBox()
        Me.CSezioneFaseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblConnections = New System.Windows.Forms.Label()
        Me.LblSections = New System.Windows.Forms.Label()
        Me.PicBoxTopFlange = New System.Windows.Forms.PictureBox()
        Me.TabComponent = New System.Windows.Forms.TabControl()
        Me.CntMnuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DrawConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Lble2IISup = New System.Windows.Forms.Label()
        Me.LblInOutPlSup = New System.Windows.Forms.Label()
        Me.Txte2IISup = New System.Windows.Forms.TextBox()
        Me.LblPackPlSup = New System.Windows.Forms.Label()
        Me.LbldSup = New System.Windows.Forms.Label()
        Me.LbltcSup = New System.Windows.Forms.Label()
        Me.LbltimbSupDX = New System.Windows.Forms.Label()
        Me.TxttcSup = New System.Windows.Forms.TextBox()
        Me.LblDistSpacSup = New System.Windows.Forms.Label()
        Me.LbltimbSupSX = New System.Windows.Forms.Label()
        Me.Lbld0Sup = New System.Windows.Forms.Label()
        Me.TxttimbSupDX = New System.Windows.Forms.TextBox()
        Me.LblBoltsSup = New System.Windows.Forms.Label()
        Me.TxttimbSupSX = New System.Windows.Forms.TextBox()
        Me.Txtd0Sup = New System.Windows.Forms.TextBox()
        Me.Lblp2Sup = New System.Windows.Forms.Label()
        Me.TxtdSup = New System.Windows.Forms.TextBox()
        Me.Lblp1Sup = New System.Windows.Forms.Label()
        Me.Lble2ISup = New System.Windows.Forms.Label()
        Me.Lble1Sup = New System.Windows.Forms.Label()
        Me.Txtp2Sup = New System.Windows.Forms.TextBox()
        Me.Txtp1Sup = New System.Windows.Forms.TextBox()
        Me.LblNbxFilaSup = New System.Windows.Forms.Label()
        Me.LblNFileSup = New System.Windows.Forms.Label()
        Me.Txte2ISup = New System.Windows.Forms.TextBox()
        Me.Txte1Sup = New System.Windows.Forms.TextBox()
        Me.TxtNFileSup = New System.Windows.Forms.TextBox()
        Me.TxtNbxFilaSup = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbTopFlDistrType = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LblwWeb = New System.Windows.Forms.Label()
        Me.Lble2Web = New System.Windows.Forms.Label()
        Me.TxtwWeb = New System.Windows.Forms.TextBox()
        Me.LblInOutPlWeb = New System.Windows.Forms.Label()
        Me.Txte2Web = New System.Windows.Forms.TextBox()
        Me.LblPackPlWeb = New System.Windows.Forms.Label()
        Me.LbldWeb = New System.Windows.Forms.Label()
        Me.LbltcWeb = New System.Windows.Forms.Label()
        Me.LbltimbWebDX = New System.Windows.Forms.Label()
        Me.Txtp1Web = New System.Windows.Forms.TextBox()
        Me.Lblp1Web = New System.Windows.Forms.Label()
        Me.TxttcWeb = New System.Windows.Forms.TextBox()
        Me.LblDistSpacWeb = New System.Windows.Forms.Label()
        Me.LbltimbWebSX = New System.Windows.Forms.Label()
        Me.Lbld0Web = New System.Windows.Forms.Label()
        Me.TxttimbWebDX = New System.Windows.Forms.TextBox()
        Me.LblBoltsWeb = New System.Windows.Forms.Label()
        Me.TxttimbWebSX = New System.Windows.Forms.TextBox()
        Me.Txtd0Web = New System.Windows.Forms.TextBox()
        Me.Lblp2Web = New System.Windows.Forms.Label()
        Me.TxtdWeb = New System.Windows.Forms.TextBox()
        Me.Lble1IIWeb = New System.Windows.Forms.Label()
        Me.Lble1IWeb = New System.Windows.Forms.Label()
        Me.Txtp2Web = New System.Windows.Forms.TextBox()
        Me.LblNbxFilaWeb = New System.Windows.Forms.Label()
        Me.LblNFileWeb = New System.Windows.Forms.Label()
        Me.Txte1IIWeb = New System.Windows.Forms.TextBox()
        Me.Txte1IWeb = New System.Windows.Forms.TextBox()
        Me.TxtNFileWeb = New System.Windows.Forms.TextBox()
        Me.TxtNbxFilaWeb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbWebDistrType = New System.Windows.Forms.ComboBox()
        Me.PicBoxWeb = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Lble2IIInf = New System.Windows.Forms.Label()
        Me.LblInOutPlInf = New System.Windows.Forms.Label()
        Me.Txte2IIInf = New System.Windows.Forms.TextBox()
        Me.LblPackPlInf = New System.Windows.Forms.Label()
        Me.LbldInf = New System.Windows.Forms.Label()
        Me.LbltcInf = New System.Windows.Forms.Label()
        Me.LbltimbInfDX = New System.Windows.Forms.Label()
        Me.TxttcInf = New System.Windows.Forms.TextBox()
        Me.LblDistSpacInf = New System.Windows.Forms.Label()
        Me.LbltimbInfSX = New System.Windows.Forms.Label()
        Me.Lbld0Inf = New System.Windows.Forms.Label()
        Me.TxttimbInfDX = New System.Windows.Forms.TextBox()
        Me.LblBoltsInf = New System.Windows.Forms.Label()
        Me.TxttimbInfSX = New System.Windows.Forms.TextBox()
        Me.Txtd0Inf = New System.Windows.Forms.TextBox()
        Me.Lblp2Inf = New System.Windows.Forms.Label()
        Me.TxtdInf = New System.Windows.Forms.TextBox()
        Me.Lblp1Inf = New System.Windows.Forms.Label()
        Me.Lble2IInf = New System.Windows.Forms.Label()
        Me.Lble1Inf = New System.Windows.Forms.Label()
        Me.Txtp2Inf = New System.Windows.Forms.TextBox()
        Me.Txtp1Inf = New System.Windows.Forms.TextBox()
        Me.LblNbxFilaInf = New System.Windows.Forms.Label()
        Me.LblNFileInf = New System.Windows.Forms.Label()
        Me.Txte2IInf = New System.Windows.Forms.TextBox()
        Me.Txte1Inf = New System.Windows.Forms.TextBox()
        Me.TxtNFileInf = New System.Windows.Forms.TextBox()
        Me.TxtNbxFilaInf = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbBotFlDistrType = New System.Windows.Forms.ComboBox()
        Me.PicBoxBotFlange = New System.Windows.Forms.PictureBox()
        Me.TtpNbxline = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RbIsNetSection = New System.Windows.Forms.RadioButton()
        Me.RbIsGrossSection = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RbIsNetPlate = New System.Windows.Forms.RadioButton()
        Me.RbIsGrossPlate = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDSigmaSection = New System.Windows.Forms.TextBox()
        Me.TxtDSigmaPlate = New System.Windows.Forms.TextBox()
        Me.TxtDTau = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.BindingSourceLista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceTopFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceBottomFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpMaterial.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.CConnectMaterialsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrpBolts.SuspendLayout()
        Me.GrpSections.SuspendLayout()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxTopFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabComponent.SuspendLayout()
        Me.CntMnuStrip.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PicBoxWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PicBoxBotFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdAddConnections
        '
        resources.ApplyResources(Me.CmdAddConnections, "CmdAddConnections")
        Me.CmdAddConnections.Name = "CmdAddConnections"
        Me.CmdAddConnections.UseVisualStyleBackColor = True
        '
        'CmdRemoveConnections
        '
        resources.ApplyResources(Me.CmdRemoveConnections, "CmdRemoveConnections")
        Me.CmdRemoveConnections.Name = "CmdRemoveConnections"
        Me.CmdRemoveConnections.UseVisualStyleBackColor = True
        '
        'LstConnections
        '
        Me.LstConnections.DataSource = Me.BindingSourceLista
        Me.LstConnections.DisplayMember = "Nome"
        Me.LstConnections.FormattingEnabled = True
        resources.ApplyResources(Me.LstConnections, "LstConnections")
        Me.LstConnections.Name = "LstConnections"
        '
        'BindingSourceLista
        '
        Me.BindingSourceLista.DataSource = GetType(CConnection)
        '
        'BindingSourceTopFlange
        '
        Me.BindingSourceTopFlange.DataSource = GetType(CConnection)
        '
        'BindingSourceBottomFlange
        '
        Me.BindingSourceBottomFlange.DataSource = GetType(CConnection)
        '
        'BindingSourceWeb
        '
        Me.BindingSourceWeb.DataSource = GetType(CConnection)
        '
        'GrpMaterial
        '
        Me.GrpMaterial.Controls.Add(Me.GroupBox2)
        Me.GrpMaterial.Controls.Add(Me.GroupBox3)
        Me.GrpMaterial.Controls.Add(Me.CmdDefault)
        Me.GrpMaterial.Controls.Add(Me.GroupBox4)
        Me.GrpMaterial.Controls.Add(Me.GrpBolts)
        resources.ApplyResources(Me.GrpMaterial, "GrpMaterial")
        Me.GrpMaterial.Name = "GrpMaterial"
        Me.GrpMaterial.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmdSteelPlates)
        Me.GroupBox2.Controls.Add(Me.CmdShowSteelDatabase)
        Me.GroupBox2.Controls.Add(Me.LblSteelGradePlates)
        Me.GroupBox2.Controls.Add(Me.LblTipoAccPlates)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'CmdSteelPlates
        '
        resources.ApplyResources(Me.CmdSteelPlates, "CmdSteelPlates")
        Me.CmdSteelPlates.Name = "CmdSteelPlates"
        Me.CmdSteelPlates.UseVisualStyleBackColor = True
        '
        'CmdShowSteelDatabase
        '
        resources.ApplyResources(Me.CmdShowSteelDatabase, "CmdShowSteelDatabase")
        Me.CmdShowSteelDatabase.Name = "CmdShowSteelDatabase"
        Me.CmdShowSteelDatabase.UseVisualStyleBackColor = True
        '
        'LblSteelGradePlates
        '
        Me.LblSteelGradePlates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSteelGradePlates.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "SteelGrade_Plates", True))
        resources.ApplyResources(Me.LblSteelGradePlates, "LblSteelGradePlates")
        Me.LblSteelGradePlates.Name = "LblSteelGradePlates"
        '
        'CConnectMaterialsBindingSource
        '
        Me.CConnectMaterialsBindingSource.DataSource = GetType(CConnectMaterials)
        '
        'LblTipoAccPlates
        '
        resources.ApplyResources(Me.LblTipoAccPlates, "LblTipoAccPlates")
        Me.LblTipoAccPlates.Name = "LblTipoAccPlates"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Txtmu)
        Me.GroupBox3.Controls.Add(Me.Txtks)
        Me.GroupBox3.Controls.Add(Me.Lblks)
        Me.GroupBox3.Controls.Add(Me.Lblmu)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Txtmu
        '
        Me.Txtmu.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "mu", True))
        resources.ApplyResources(Me.Txtmu, "Txtmu")
        Me.Txtmu.Name = "Txtmu"
        '
        'Txtks
        '
        Me.Txtks.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "ks", True))
        resources.ApplyResources(Me.Txtks, "Txtks")
        Me.Txtks.Name = "Txtks"
        '
        'Lblks
        '
        resources.ApplyResources(Me.Lblks, "Lblks")
        Me.Lblks.Name = "Lblks"
        '
        'Lblmu
        '
        resources.ApplyResources(Me.Lblmu, "Lblmu")
        Me.Lblmu.Name = "Lblmu"
        '
        'CmdDefault
        '
        resources.ApplyResources(Me.CmdDefault, "CmdDefault")
        Me.CmdDefault.Name = "CmdDefault"
        Me.CmdDefault.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LblM3SLU)
        Me.GroupBox4.Controls.Add(Me.LblM2)
        Me.GroupBox4.Controls.Add(Me.TxtGammaM3SLE)
        Me.GroupBox4.Controls.Add(Me.LblM3SLE)
        Me.GroupBox4.Controls.Add(Me.TxtGammaM2)
        Me.GroupBox4.Controls.Add(Me.LblGammaM3SLU)
        Me.GroupBox4.Controls.Add(Me.LblGammaM3SLE)
        Me.GroupBox4.Controls.Add(Me.TxtGammaM3SLU)
        Me.GroupBox4.Controls.Add(Me.LblGammaM2)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'LblM3SLU
        '
        resources.ApplyResources(Me.LblM3SLU, "LblM3SLU")
        Me.LblM3SLU.Name = "LblM3SLU"
        '
        'LblM2
        '
        resources.ApplyResources(Me.LblM2, "LblM2")
        Me.LblM2.Name = "LblM2"
        '
        'TxtGammaM3SLE
        '
        Me.TxtGammaM3SLE.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "GammaM3SLE", True))
        resources.ApplyResources(Me.TxtGammaM3SLE, "TxtGammaM3SLE")
        Me.TxtGammaM3SLE.Name = "TxtGammaM3SLE"
        '
        'LblM3SLE
        '
        resources.ApplyResources(Me.LblM3SLE, "LblM3SLE")
        Me.LblM3SLE.Name = "LblM3SLE"
        '
        'TxtGammaM2
        '
        Me.TxtGammaM2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "GammaM2", True))
        resources.ApplyResources(Me.TxtGammaM2, "TxtGammaM2")
        Me.TxtGammaM2.Name = "TxtGammaM2"
        '
        'LblGammaM3SLU
        '
        resources.ApplyResources(Me.LblGammaM3SLU, "LblGammaM3SLU")
        Me.LblGammaM3SLU.Name = "LblGammaM3SLU"
        '
        'LblGammaM3SLE
        '
        resources.ApplyResources(Me.LblGammaM3SLE, "LblGammaM3SLE")
        Me.LblGammaM3SLE.Name = "LblGammaM3SLE"
        '
        'TxtGammaM3SLU
        '
        Me.TxtGammaM3SLU.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "GammaM3SLU", True))
        resources.ApplyResources(Me.TxtGammaM3SLU, "TxtGammaM3SLU")
        Me.TxtGammaM3SLU.Name = "TxtGammaM3SLU"
        '
        'LblGammaM2
        '
        resources.ApplyResources(Me.LblGammaM2, "LblGammaM2")
        Me.LblGammaM2.Name = "LblGammaM2"
        '
        'GrpBolts
        '
        Me.GrpBolts.Controls.Add(Me.OptIsAnom)
        Me.GrpBolts.Controls.Add(Me.CmbClasse)
        Me.GrpBolts.Controls.Add(Me.LblClasse)
        Me.GrpBolts.Controls.Add(Me.OptIsAres)
        resources.ApplyResources(Me.GrpBolts, "GrpBolts")
        Me.GrpBolts.Name = "GrpBolts"
        Me.GrpBolts.TabStop = False
        '
        'OptIsAnom
        '
        resources.ApplyResources(Me.OptIsAnom, "OptIsAnom")
        Me.OptIsAnom.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CConnectMaterialsBindingSource, "IsAnom", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptIsAnom.Name = "OptIsAnom"
        Me.OptIsAnom.UseVisualStyleBackColor = True
        '
        'CmbClasse
        '
        Me.CmbClasse.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "Classe", True))
        Me.CmbClasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbClasse, "CmbClasse")
        Me.CmbClasse.FormattingEnabled = True
        Me.CmbClasse.Items.AddRange(New Object() {resources.GetString("CmbClasse.Items"), resources.GetString("CmbClasse.Items1"), resources.GetString("CmbClasse.Items2"), resources.GetString("CmbClasse.Items3"), resources.GetString("CmbClasse.Items4"), resources.GetString("CmbClasse.Items5"), resources.GetString("CmbClasse.Items6")})
        Me.CmbClasse.Name = "CmbClasse"
        '
        'LblClasse
        '
        resources.ApplyResources(Me.LblClasse, "LblClasse")
        Me.LblClasse.Name = "LblClasse"
        '
        'OptIsAres
        '
        resources.ApplyResources(Me.OptIsAres, "OptIsAres")
        Me.OptIsAres.Checked = True
        Me.OptIsAres.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CConnectMaterialsBindingSource, "IsTaglioParteFilet", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.OptIsAres.Name = "OptIsAres"
        Me.OptIsAres.TabStop = True
        Me.OptIsAres.UseVisualStyleBackColor = True
        '
        'CmbCategory
        '
        Me.CmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCategory.FormattingEnabled = True
        Me.CmbCategory.Items.AddRange(New Object() {resources.GetString("CmbCategory.Items"), resources.GetString("CmbCategory.Items1"), resources.GetString("CmbCategory.Items2")})
        resources.ApplyResources(Me.CmbCategory, "CmbCategory")
        Me.CmbCategory.Name = "CmbCategory"
        '
        'LblCategory
        '
        resources.ApplyResources(Me.LblCategory, "LblCategory")
        Me.LblCategory.Name = "LblCategory"
        '
        'GrpSections
        '
        Me.GrpSections.Controls.Add(Me.LstCSections)
        Me.GrpSections.Controls.Add(Me.LblConnections)
        Me.GrpSections.Controls.Add(Me.LblSections)
        Me.GrpSections.Controls.Add(Me.LstConnections)
        Me.GrpSections.Controls.Add(Me.LblCategory)
        Me.GrpSections.Controls.Add(Me.CmbCategory)
        Me.GrpSections.Controls.Add(Me.CmdRemoveConnections)
        Me.GrpSections.Controls.Add(Me.CmdAddConnections)
        resources.ApplyResources(Me.GrpSections, "GrpSections")
        Me.GrpSections.Name = "GrpSections"
        Me.GrpSections.TabStop = False
        '
        'LstCSections
        '
        Me.LstCSections.DataSource = Me.CSezioneFaseBindingSource
        Me.LstCSections.DisplayMember = "Nome"
        Me.LstCSections.FormattingEnabled = True
        resources.ApplyResources(Me.LstCSections, "LstCSections")
        Me.LstCSections.Name = "LstCSections"
        Me.LstCSections.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'CSezioneFaseBindingSource
        '
        Me.CSezioneFaseBindingSource.DataSource = GetType(CSezioneFase)
        '
        'LblConnections
        '
        resources.ApplyResources(Me.LblConnections, "LblConnections")
        Me.LblConnections.Name = "LblConnections"
        '
        'LblSections
        '
        resources.ApplyResources(Me.LblSections, "LblSections")
        Me.LblSections.Name = "LblSections"
        '
        'PicBoxTopFlange
        '
        Me.PicBoxTopFlange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PicBoxTopFlange, "PicBoxTopFlange")
        Me.PicBoxTopFlange.Name = "PicBoxTopFlange"
        Me.PicBoxTopFlange.TabStop = False
        '
        'TabComponent
        '
        Me.TabComponent.ContextMenuStrip = Me.CntMnuStrip
        Me.TabComponent.Controls.Add(Me.TabPage1)
        Me.TabComponent.Controls.Add(Me.TabPage2)
        Me.TabComponent.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TabComponent, "TabComponent")
        Me.TabComponent.Name = "TabComponent"
        Me.TabComponent.SelectedIndex = 0
        '
        'CntMnuStrip
        '
        Me.CntMnuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrawConnectionToolStripMenuItem})
        Me.CntMnuStrip.Name = "CntMnuStrip"
        resources.ApplyResources(Me.CntMnuStrip, "CntMnuStrip")
        '
        'DrawConnectionToolStripMenuItem
        '
        Me.DrawConnectionToolStripMenuItem.Name = "DrawConnectionToolStripMenuItem"
        resources.ApplyResources(Me.DrawConnectionToolStripMenuItem, "DrawConnectionToolStripMenuItem")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Lble2IISup)
        Me.TabPage1.Controls.Add(Me.LblInOutPlSup)
        Me.TabPage1.Controls.Add(Me.Txte2IISup)
        Me.TabPage1.Controls.Add(Me.LblPackPlSup)
        Me.TabPage1.Controls.Add(Me.LbldSup)
        Me.TabPage1.Controls.Add(Me.LbltcSup)
        Me.TabPage1.Controls.Add(Me.LbltimbSupDX)
        Me.TabPage1.Controls.Add(Me.TxttcSup)
        Me.TabPage1.Controls.Add(Me.LblDistSpacSup)
        Me.TabPage1.Controls.Add(Me.LbltimbSupSX)
        Me.TabPage1.Controls.Add(Me.Lbld0Sup)
        Me.TabPage1.Controls.Add(Me.TxttimbSupDX)
        Me.TabPage1.Controls.Add(Me.LblBoltsSup)
        Me.TabPage1.Controls.Add(Me.TxttimbSupSX)
        Me.TabPage1.Controls.Add(Me.Txtd0Sup)
        Me.TabPage1.Controls.Add(Me.Lblp2Sup)
        Me.TabPage1.Controls.Add(Me.TxtdSup)
        Me.TabPage1.Controls.Add(Me.Lblp1Sup)
        Me.TabPage1.Controls.Add(Me.Lble2ISup)
        Me.TabPage1.Controls.Add(Me.Lble1Sup)
        Me.TabPage1.Controls.Add(Me.Txtp2Sup)
        Me.TabPage1.Controls.Add(Me.Txtp1Sup)
        Me.TabPage1.Controls.Add(Me.LblNbxFilaSup)
        Me.TabPage1.Controls.Add(Me.LblNFileSup)
        Me.TabPage1.Controls.Add(Me.Txte2ISup)
        Me.TabPage1.Controls.Add(Me.Txte1Sup)
        Me.TabPage1.Controls.Add(Me.TxtNFileSup)
        Me.TabPage1.Controls.Add(Me.TxtNbxFilaSup)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.CmbTopFlDistrType)
        Me.TabPage1.Controls.Add(Me.PicBoxTopFlange)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Lble2IISup
        '
        resources.ApplyResources(Me.Lble2IISup, "Lble2IISup")
        Me.Lble2IISup.Name = "Lble2IISup"
        '
        'LblInOutPlSup
        '
        resources.ApplyResources(Me.LblInOutPlSup, "LblInOutPlSup")
        Me.LblInOutPlSup.Name = "LblInOutPlSup"
        '
        'Txte2IISup
        '
        Me.Txte2IISup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "e2II", True))
        resources.ApplyResources(Me.Txte2IISup, "Txte2IISup")
        Me.Txte2IISup.Name = "Txte2IISup"
        '
        'LblPackPlSup
        '
        resources.ApplyResources(Me.LblPackPlSup, "LblPackPlSup")
        Me.LblPackPlSup.Name = "LblPackPlSup"
        '
        'LbldSup
        '
        resources.ApplyResources(Me.LbldSup, "LbldSup")
        Me.LbldSup.Name = "LbldSup"
        '
        'LbltcSup
        '
        resources.ApplyResources(Me.LbltcSup, "LbltcSup")
        Me.LbltcSup.Name = "LbltcSup"
        '
        'LbltimbSupDX
        '
        resources.ApplyResources(Me.LbltimbSupDX, "LbltimbSupDX")
        Me.LbltimbSupDX.Name = "LbltimbSupDX"
        '
        'TxttcSup
        '
        Me.TxttcSup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "tc", True))
        resources.ApplyResources(Me.TxttcSup, "TxttcSup")
        Me.TxttcSup.Name = "TxttcSup"
        '
        'LblDistSpacSup
        '
        resources.ApplyResources(Me.LblDistSpacSup, "LblDistSpacSup")
        Me.LblDistSpacSup.Name = "LblDistSpacSup"
        '
        'LbltimbSupSX
        '
        resources.ApplyResources(Me.LbltimbSupSX, "LbltimbSupSX")
        Me.LbltimbSupSX.Name = "LbltimbSupSX"
        '
        'Lbld0Sup
        '
        resources.ApplyResources(Me.Lbld0Sup, "Lbld0Sup")
        Me.Lbld0Sup.Name = "Lbld0Sup"
        '
        'TxttimbSupDX
        '
        Me.TxttimbSupDX.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "timbDX", True))
        resources.ApplyResources(Me.TxttimbSupDX, "TxttimbSupDX")
        Me.TxttimbSupDX.Name = "TxttimbSupDX"
        '
        'LblBoltsSup
        '
        resources.ApplyResources(Me.LblBoltsSup, "LblBoltsSup")
        Me.LblBoltsSup.Name = "LblBoltsSup"
        '
        'TxttimbSupSX
        '
        Me.TxttimbSupSX.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "timbSX", True))
        resources.ApplyResources(Me.TxttimbSupSX, "TxttimbSupSX")
        Me.TxttimbSupSX.Name = "TxttimbSupSX"
        '
        'Txtd0Sup
        '
        Me.Txtd0Sup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "d0", True))
        resources.ApplyResources(Me.Txtd0Sup, "Txtd0Sup")
        Me.Txtd0Sup.Name = "Txtd0Sup"
        '
        'Lblp2Sup
        '
        resources.ApplyResources(Me.Lblp2Sup, "Lblp2Sup")
        Me.Lblp2Sup.Name = "Lblp2Sup"
        '
        'TxtdSup
        '
        Me.TxtdSup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "d", True))
        resources.ApplyResources(Me.TxtdSup, "TxtdSup")
        Me.TxtdSup.Name = "TxtdSup"
        '
        'Lblp1Sup
        '
        resources.ApplyResources(Me.Lblp1Sup, "Lblp1Sup")
        Me.Lblp1Sup.Name = "Lblp1Sup"
        '
        'Lble2ISup
        '
        resources.ApplyResources(Me.Lble2ISup, "Lble2ISup")
        Me.Lble2ISup.Name = "Lble2ISup"
        '
        'Lble1Sup
        '
        resources.ApplyResources(Me.Lble1Sup, "Lble1Sup")
        Me.Lble1Sup.Name = "Lble1Sup"
        '
        'Txtp2Sup
        '
        Me.Txtp2Sup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "p2", True))
        resources.ApplyResources(Me.Txtp2Sup, "Txtp2Sup")
        Me.Txtp2Sup.Name = "Txtp2Sup"
        '
        'Txtp1Sup
        '
        Me.Txtp1Sup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "p1", True))
        resources.ApplyResources(Me.Txtp1Sup, "Txtp1Sup")
        Me.Txtp1Sup.Name = "Txtp1Sup"
        '
        'LblNbxFilaSup
        '
        resources.ApplyResources(Me.LblNbxFilaSup, "LblNbxFilaSup")
        Me.LblNbxFilaSup.Name = "LblNbxFilaSup"
        '
        'LblNFileSup
        '
        resources.ApplyResources(Me.LblNFileSup, "LblNFileSup")
        Me.LblNFileSup.Name = "LblNFileSup"
        '
        'Txte2ISup
        '
        Me.Txte2ISup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "e2I", True))
        resources.ApplyResources(Me.Txte2ISup, "Txte2ISup")
        Me.Txte2ISup.Name = "Txte2ISup"
        '
        'Txte1Sup
        '
        Me.Txte1Sup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "e1I", True))
        resources.ApplyResources(Me.Txte1Sup, "Txte1Sup")
        Me.Txte1Sup.Name = "Txte1Sup"
        '
        'TxtNFileSup
        '
        Me.TxtNFileSup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "Nfile", True))
        resources.ApplyResources(Me.TxtNFileSup, "TxtNFileSup")
        Me.TxtNFileSup.Name = "TxtNFileSup"
        '
        'TxtNbxFilaSup
        '
        Me.TxtNbxFilaSup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceTopFlange, "StrArrayNbxFila", True))
        resources.ApplyResources(Me.TxtNbxFilaSup, "TxtNbxFilaSup")
        Me.TxtNbxFilaSup.Name = "TxtNbxFilaSup"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'CmbTopFlDistrType
        '
        Me.CmbTopFlDistrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTopFlDistrType.FormattingEnabled = True
        resources.ApplyResources(Me.CmbTopFlDistrType, "CmbTopFlDistrType")
        Me.CmbTopFlDistrType.Name = "CmbTopFlDistrType"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LblwWeb)
        Me.TabPage2.Controls.Add(Me.Lble2Web)
        Me.TabPage2.Controls.Add(Me.TxtwWeb)
        Me.TabPage2.Controls.Add(Me.LblInOutPlWeb)
        Me.TabPage2.Controls.Add(Me.Txte2Web)
        Me.TabPage2.Controls.Add(Me.LblPackPlWeb)
        Me.TabPage2.Controls.Add(Me.LbldWeb)
        Me.TabPage2.Controls.Add(Me.LbltcWeb)
        Me.TabPage2.Controls.Add(Me.LbltimbWebDX)
        Me.TabPage2.Controls.Add(Me.Txtp1Web)
        Me.TabPage2.Controls.Add(Me.Lblp1Web)
        Me.TabPage2.Controls.Add(Me.TxttcWeb)
        Me.TabPage2.Controls.Add(Me.LblDistSpacWeb)
        Me.TabPage2.Controls.Add(Me.LbltimbWebSX)
        Me.TabPage2.Controls.Add(Me.Lbld0Web)
        Me.TabPage2.Controls.Add(Me.TxttimbWebDX)
        Me.TabPage2.Controls.Add(Me.LblBoltsWeb)
        Me.TabPage2.Controls.Add(Me.TxttimbWebSX)
        Me.TabPage2.Controls.Add(Me.Txtd0Web)
        Me.TabPage2.Controls.Add(Me.Lblp2Web)
        Me.TabPage2.Controls.Add(Me.TxtdWeb)
        Me.TabPage2.Controls.Add(Me.Lble1IIWeb)
        Me.TabPage2.Controls.Add(Me.Lble1IWeb)
        Me.TabPage2.Controls.Add(Me.Txtp2Web)
        Me.TabPage2.Controls.Add(Me.LblNbxFilaWeb)
        Me.TabPage2.Controls.Add(Me.LblNFileWeb)
        Me.TabPage2.Controls.Add(Me.Txte1IIWeb)
        Me.TabPage2.Controls.Add(Me.Txte1IWeb)
        Me.TabPage2.Controls.Add(Me.TxtNFileWeb)
        Me.TabPage2.Controls.Add(Me.TxtNbxFilaWeb)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.CmbWebDistrType)
        Me.TabPage2.Controls.Add(Me.PicBoxWeb)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LblwWeb
        '
        resources.ApplyResources(Me.LblwWeb, "LblwWeb")
        Me.LblwWeb.Name = "LblwWeb"
        '
        'Lble2Web
        '
        resources.ApplyResources(Me.Lble2Web, "Lble2Web")
        Me.Lble2Web.Name = "Lble2Web"
        '
        'TxtwWeb
        '
        Me.TxtwWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "w", True))
        resources.ApplyResources(Me.TxtwWeb, "TxtwWeb")
        Me.TxtwWeb.Name = "TxtwWeb"
        '
        'LblInOutPlWeb
        '
        resources.ApplyResources(Me.LblInOutPlWeb, "LblInOutPlWeb")
        Me.LblInOutPlWeb.Name = "LblInOutPlWeb"
        '
        'Txte2Web
        '
        Me.Txte2Web.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "e2I", True))
        resources.ApplyResources(Me.Txte2Web, "Txte2Web")
        Me.Txte2Web.Name = "Txte2Web"
        '
        'LblPackPlWeb
        '
        resources.ApplyResources(Me.LblPackPlWeb, "LblPackPlWeb")
        Me.LblPackPlWeb.Name = "LblPackPlWeb"
        '
        'LbldWeb
        '
        resources.ApplyResources(Me.LbldWeb, "LbldWeb")
        Me.LbldWeb.Name = "LbldWeb"
        '
        'LbltcWeb
        '
        resources.ApplyResources(Me.LbltcWeb, "LbltcWeb")
        Me.LbltcWeb.Name = "LbltcWeb"
        '
        'LbltimbWebDX
        '
        resources.ApplyResources(Me.LbltimbWebDX, "LbltimbWebDX")
        Me.LbltimbWebDX.Name = "LbltimbWebDX"
        '
        'Txtp1Web
        '
        Me.Txtp1Web.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "p1", True))
        resources.ApplyResources(Me.Txtp1Web, "Txtp1Web")
        Me.Txtp1Web.Name = "Txtp1Web"
        '
        'Lblp1Web
        '
        resources.ApplyResources(Me.Lblp1Web, "Lblp1Web")
        Me.Lblp1Web.Name = "Lblp1Web"
        '
        'TxttcWeb
        '
        Me.TxttcWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "tc", True))
        resources.ApplyResources(Me.TxttcWeb, "TxttcWeb")
        Me.TxttcWeb.Name = "TxttcWeb"
        '
        'LblDistSpacWeb
        '
        resources.ApplyResources(Me.LblDistSpacWeb, "LblDistSpacWeb")
        Me.LblDistSpacWeb.Name = "LblDistSpacWeb"
        '
        'LbltimbWebSX
        '
        resources.ApplyResources(Me.LbltimbWebSX, "LbltimbWebSX")
        Me.LbltimbWebSX.Name = "LbltimbWebSX"
        '
        'Lbld0Web
        '
        resources.ApplyResources(Me.Lbld0Web, "Lbld0Web")
        Me.Lbld0Web.Name = "Lbld0Web"
        '
        'TxttimbWebDX
        '
        Me.TxttimbWebDX.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "timbDX", True))
        resources.ApplyResources(Me.TxttimbWebDX, "TxttimbWebDX")
        Me.TxttimbWebDX.Name = "TxttimbWebDX"
        '
        'LblBoltsWeb
        '
        resources.ApplyResources(Me.LblBoltsWeb, "LblBoltsWeb")
        Me.LblBoltsWeb.Name = "LblBoltsWeb"
        '
        'TxttimbWebSX
        '
        Me.TxttimbWebSX.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "timbSX", True))
        resources.ApplyResources(Me.TxttimbWebSX, "TxttimbWebSX")
        Me.TxttimbWebSX.Name = "TxttimbWebSX"
        '
        'Txtd0Web
        '
        Me.Txtd0Web.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "d0", True))
        resources.ApplyResources(Me.Txtd0Web, "Txtd0Web")
        Me.Txtd0Web.Name = "Txtd0Web"
        '
        'Lblp2Web
        '
        resources.ApplyResources(Me.Lblp2Web, "Lblp2Web")
        Me.Lblp2Web.Name = "Lblp2Web"
        '
        'TxtdWeb
        '
        Me.TxtdWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "d", True))
        resources.ApplyResources(Me.TxtdWeb, "TxtdWeb")
        Me.TxtdWeb.Name = "TxtdWeb"
        '
        'Lble1IIWeb
        '
        resources.ApplyResources(Me.Lble1IIWeb, "Lble1IIWeb")
        Me.Lble1IIWeb.Name = "Lble1IIWeb"
        '
        'Lble1IWeb
        '
        resources.ApplyResources(Me.Lble1IWeb, "Lble1IWeb")
        Me.Lble1IWeb.Name = "Lble1IWeb"
        '
        'Txtp2Web
        '
        Me.Txtp2Web.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "p2", True))
        resources.ApplyResources(Me.Txtp2Web, "Txtp2Web")
        Me.Txtp2Web.Name = "Txtp2Web"
        '
        'LblNbxFilaWeb
        '
        resources.ApplyResources(Me.LblNbxFilaWeb, "LblNbxFilaWeb")
        Me.LblNbxFilaWeb.Name = "LblNbxFilaWeb"
        '
        'LblNFileWeb
        '
        resources.ApplyResources(Me.LblNFileWeb, "LblNFileWeb")
        Me.LblNFileWeb.Name = "LblNFileWeb"
        '
        'Txte1IIWeb
        '
        Me.Txte1IIWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "e1II", True))
        resources.ApplyResources(Me.Txte1IIWeb, "Txte1IIWeb")
        Me.Txte1IIWeb.Name = "Txte1IIWeb"
        '
        'Txte1IWeb
        '
        Me.Txte1IWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "e1I", True))
        resources.ApplyResources(Me.Txte1IWeb, "Txte1IWeb")
        Me.Txte1IWeb.Name = "Txte1IWeb"
        '
        'TxtNFileWeb
        '
        Me.TxtNFileWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "Nfile", True))
        resources.ApplyResources(Me.TxtNFileWeb, "TxtNFileWeb")
        Me.TxtNFileWeb.Name = "TxtNFileWeb"
        '
        'TxtNbxFilaWeb
        '
        Me.TxtNbxFilaWeb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceWeb, "StrArrayNbxFila", True))
        resources.ApplyResources(Me.TxtNbxFilaWeb, "TxtNbxFilaWeb")
        Me.TxtNbxFilaWeb.Name = "TxtNbxFilaWeb"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'CmbWebDistrType
        '
        Me.CmbWebDistrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWebDistrType.FormattingEnabled = True
        resources.ApplyResources(Me.CmbWebDistrType, "CmbWebDistrType")
        Me.CmbWebDistrType.Name = "CmbWebDistrType"
        '
        'PicBoxWeb
        '
        Me.PicBoxWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PicBoxWeb, "PicBoxWeb")
        Me.PicBoxWeb.Name = "PicBoxWeb"
        Me.PicBoxWeb.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Lble2IIInf)
        Me.TabPage3.Controls.Add(Me.LblInOutPlInf)
        Me.TabPage3.Controls.Add(Me.Txte2IIInf)
        Me.TabPage3.Controls.Add(Me.LblPackPlInf)
        Me.TabPage3.Controls.Add(Me.LbldInf)
        Me.TabPage3.Controls.Add(Me.LbltcInf)
        Me.TabPage3.Controls.Add(Me.LbltimbInfDX)
        Me.TabPage3.Controls.Add(Me.TxttcInf)
        Me.TabPage3.Controls.Add(Me.LblDistSpacInf)
        Me.TabPage3.Controls.Add(Me.LbltimbInfSX)
        Me.TabPage3.Controls.Add(Me.Lbld0Inf)
        Me.TabPage3.Controls.Add(Me.TxttimbInfDX)
        Me.TabPage3.Controls.Add(Me.LblBoltsInf)
        Me.TabPage3.Controls.Add(Me.TxttimbInfSX)
        Me.TabPage3.Controls.Add(Me.Txtd0Inf)
        Me.TabPage3.Controls.Add(Me.Lblp2Inf)
        Me.TabPage3.Controls.Add(Me.TxtdInf)
        Me.TabPage3.Controls.Add(Me.Lblp1Inf)
        Me.TabPage3.Controls.Add(Me.Lble2IInf)
        Me.TabPage3.Controls.Add(Me.Lble1Inf)
        Me.TabPage3.Controls.Add(Me.Txtp2Inf)
        Me.TabPage3.Controls.Add(Me.Txtp1Inf)
        Me.TabPage3.Controls.Add(Me.LblNbxFilaInf)
        Me.TabPage3.Controls.Add(Me.LblNFileInf)
        Me.TabPage3.Controls.Add(Me.Txte2IInf)
        Me.TabPage3.Controls.Add(Me.Txte1Inf)
        Me.TabPage3.Controls.Add(Me.TxtNFileInf)
        Me.TabPage3.Controls.Add(Me.TxtNbxFilaInf)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.CmbBotFlDistrType)
        Me.TabPage3.Controls.Add(Me.PicBoxBotFlange)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Lble2IIInf
        '
        resources.ApplyResources(Me.Lble2IIInf, "Lble2IIInf")
        Me.Lble2IIInf.Name = "Lble2IIInf"
        '
        'LblInOutPlInf
        '
        resources.ApplyResources(Me.LblInOutPlInf, "LblInOutPlInf")
        Me.LblInOutPlInf.Name = "LblInOutPlInf"
        '
        'Txte2IIInf
        '
        Me.Txte2IIInf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "e2II", True))
        resources.ApplyResources(Me.Txte2IIInf, "Txte2IIInf")
        Me.Txte2IIInf.Name = "Txte2IIInf"
        '
        'LblPackPlInf
        '
        resources.ApplyResources(Me.LblPackPlInf, "LblPackPlInf")
        Me.LblPackPlInf.Name = "LblPackPlInf"
        '
        'LbldInf
        '
        resources.ApplyResources(Me.LbldInf, "LbldInf")
        Me.LbldInf.Name = "LbldInf"
        '
        'LbltcInf
        '
        resources.ApplyResources(Me.LbltcInf, "LbltcInf")
        Me.LbltcInf.Name = "LbltcInf"
        '
        'LbltimbInfDX
        '
        resources.ApplyResources(Me.LbltimbInfDX, "LbltimbInfDX")
        Me.LbltimbInfDX.Name = "LbltimbInfDX"
        '
        'TxttcInf
        '
        Me.TxttcInf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "tc", True))
        resources.ApplyResources(Me.TxttcInf, "TxttcInf")
        Me.TxttcInf.Name = "TxttcInf"
        '
        'LblDistSpacInf
        '
        resources.ApplyResources(Me.LblDistSpacInf, "LblDistSpacInf")
        Me.LblDistSpacInf.Name = "LblDistSpacInf"
        '
        'LbltimbInfSX
        '
        resources.ApplyResources(Me.LbltimbInfSX, "LbltimbInfSX")
        Me.LbltimbInfSX.Name = "LbltimbInfSX"
        '
        'Lbld0Inf
        '
        resources.ApplyResources(Me.Lbld0Inf, "Lbld0Inf")
        Me.Lbld0Inf.Name = "Lbld0Inf"
        '
        'TxttimbInfDX
        '
        Me.TxttimbInfDX.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "timbDX", True))
        resources.ApplyResources(Me.TxttimbInfDX, "TxttimbInfDX")
        Me.TxttimbInfDX.Name = "TxttimbInfDX"
        '
        'LblBoltsInf
        '
        Me.LblBoltsInf.AutoEllipsis = True
        resources.ApplyResources(Me.LblBoltsInf, "LblBoltsInf")
        Me.LblBoltsInf.Name = "LblBoltsInf"
        '
        'TxttimbInfSX
        '
        Me.TxttimbInfSX.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "timbSX", True))
        resources.ApplyResources(Me.TxttimbInfSX, "TxttimbInfSX")
        Me.TxttimbInfSX.Name = "TxttimbInfSX"
        '
        'Txtd0Inf
        '
        Me.Txtd0Inf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "d0", True))
        resources.ApplyResources(Me.Txtd0Inf, "Txtd0Inf")
        Me.Txtd0Inf.Name = "Txtd0Inf"
        '
        'Lblp2Inf
        '
        resources.ApplyResources(Me.Lblp2Inf, "Lblp2Inf")
        Me.Lblp2Inf.Name = "Lblp2Inf"
        '
        'TxtdInf
        '
        Me.TxtdInf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "d", True))
        resources.ApplyResources(Me.TxtdInf, "TxtdInf")
        Me.TxtdInf.Name = "TxtdInf"
        '
        'Lblp1Inf
        '
        resources.ApplyResources(Me.Lblp1Inf, "Lblp1Inf")
        Me.Lblp1Inf.Name = "Lblp1Inf"
        '
        'Lble2IInf
        '
        resources.ApplyResources(Me.Lble2IInf, "Lble2IInf")
        Me.Lble2IInf.Name = "Lble2IInf"
        '
        'Lble1Inf
        '
        resources.ApplyResources(Me.Lble1Inf, "Lble1Inf")
        Me.Lble1Inf.Name = "Lble1Inf"
        '
        'Txtp2Inf
        '
        Me.Txtp2Inf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "p2", True))
        resources.ApplyResources(Me.Txtp2Inf, "Txtp2Inf")
        Me.Txtp2Inf.Name = "Txtp2Inf"
        '
        'Txtp1Inf
        '
        Me.Txtp1Inf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "p1", True))
        resources.ApplyResources(Me.Txtp1Inf, "Txtp1Inf")
        Me.Txtp1Inf.Name = "Txtp1Inf"
        '
        'LblNbxFilaInf
        '
        resources.ApplyResources(Me.LblNbxFilaInf, "LblNbxFilaInf")
        Me.LblNbxFilaInf.Name = "LblNbxFilaInf"
        '
        'LblNFileInf
        '
        resources.ApplyResources(Me.LblNFileInf, "LblNFileInf")
        Me.LblNFileInf.Name = "LblNFileInf"
        '
        'Txte2IInf
        '
        Me.Txte2IInf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "e2I", True))
        resources.ApplyResources(Me.Txte2IInf, "Txte2IInf")
        Me.Txte2IInf.Name = "Txte2IInf"
        '
        'Txte1Inf
        '
        Me.Txte1Inf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "e1I", True))
        resources.ApplyResources(Me.Txte1Inf, "Txte1Inf")
        Me.Txte1Inf.Name = "Txte1Inf"
        '
        'TxtNFileInf
        '
        Me.TxtNFileInf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "Nfile", True))
        resources.ApplyResources(Me.TxtNFileInf, "TxtNFileInf")
        Me.TxtNFileInf.Name = "TxtNFileInf"
        '
        'TxtNbxFilaInf
        '
        Me.TxtNbxFilaInf.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BindingSourceBottomFlange, "StrArrayNbxFila", True))
        resources.ApplyResources(Me.TxtNbxFilaInf, "TxtNbxFilaInf")
        Me.TxtNbxFilaInf.Name = "TxtNbxFilaInf"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'CmbBotFlDistrType
        '
        Me.CmbBotFlDistrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBotFlDistrType.FormattingEnabled = True
        resources.ApplyResources(Me.CmbBotFlDistrType, "CmbBotFlDistrType")
        Me.CmbBotFlDistrType.Name = "CmbBotFlDistrType"
        '
        'PicBoxBotFlange
        '
        Me.PicBoxBotFlange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PicBoxBotFlange, "PicBoxBotFlange")
        Me.PicBoxBotFlange.Name = "PicBoxBotFlange"
        Me.PicBoxBotFlange.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtDSigmaSection)
        Me.GroupBox1.Controls.Add(Me.TxtDSigmaPlate)
        Me.GroupBox1.Controls.Add(Me.TxtDTau)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RbIsNetSection)
        Me.Panel2.Controls.Add(Me.RbIsGrossSection)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'RbIsNetSection
        '
        resources.ApplyResources(Me.RbIsNetSection, "RbIsNetSection")
        Me.RbIsNetSection.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CConnectMaterialsBindingSource, "IsNetSection", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RbIsNetSection.Name = "RbIsNetSection"
        Me.RbIsNetSection.UseVisualStyleBackColor = True
        '
        'RbIsGrossSection
        '
        resources.ApplyResources(Me.RbIsGrossSection, "RbIsGrossSection")
        Me.RbIsGrossSection.Checked = True
        Me.RbIsGrossSection.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CConnectMaterialsBindingSource, "IsGrossSection", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RbIsGrossSection.Name = "RbIsGrossSection"
        Me.RbIsGrossSection.TabStop = True
        Me.RbIsGrossSection.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RbIsNetPlate)
        Me.Panel1.Controls.Add(Me.RbIsGrossPlate)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'RbIsNetPlate
        '
        resources.ApplyResources(Me.RbIsNetPlate, "RbIsNetPlate")
        Me.RbIsNetPlate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CConnectMaterialsBindingSource, "IsNetPlate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RbIsNetPlate.Name = "RbIsNetPlate"
        Me.RbIsNetPlate.UseVisualStyleBackColor = True
        '
        'RbIsGrossPlate
        '
        resources.ApplyResources(Me.RbIsGrossPlate, "RbIsGrossPlate")
        Me.RbIsGrossPlate.Checked = True
        Me.RbIsGrossPlate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.CConnectMaterialsBindingSource, "IsGrossPlate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RbIsGrossPlate.Name = "RbIsGrossPlate"
        Me.RbIsGrossPlate.TabStop = True
        Me.RbIsGrossPlate.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'TxtDSigmaSection
        '
        Me.TxtDSigmaSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "DSigmaSec", True))
        resources.ApplyResources(Me.TxtDSigmaSection, "TxtDSigmaSection")
        Me.TxtDSigmaSection.Name = "TxtDSigmaSection"
        '
        'TxtDSigmaPlate
        '
        Me.TxtDSigmaPlate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "DSigmaPlate", True))
        resources.ApplyResources(Me.TxtDSigmaPlate, "TxtDSigmaPlate")
        Me.TxtDSigmaPlate.Name = "TxtDSigmaPlate"
        '
        'TxtDTau
        '
        Me.TxtDTau.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.CConnectMaterialsBindingSource, "DtauBolt", True))
        resources.ApplyResources(Me.TxtDTau, "TxtDTau")
        Me.TxtDTau.Name = "TxtDTau"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'FormBoltedConnections
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabComponent)
        Me.Controls.Add(Me.GrpSections)
        Me.Controls.Add(Me.GrpMaterial)
        Me.Name = "FormBoltedConnections"
        Me.ShowInTaskbar = False
        CType(Me.BindingSourceLista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceTopFlange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceBottomFlange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceWeb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpMaterial.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.CConnectMaterialsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrpBolts.ResumeLayout(False)
        Me.GrpBolts.PerformLayout()
        Me.GrpSections.ResumeLayout(False)
        Me.GrpSections.PerformLayout()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxTopFlange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabComponent.ResumeLayout(False)
        Me.CntMnuStrip.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PicBoxWeb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PicBoxBotFlange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
