' Layout of FormOutput: the controls that its WithEvents fields name, placed on the pages of TabVerifiche.
Partial Class FormOutput

    Friend WithEvents CMnuSigma As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyCMnuSigmaItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMnuCarGeom As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyCMnuCarGeomItem As System.Windows.Forms.ToolStripMenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOutput))
        Me.DGVTensioni = New System.Windows.Forms.DataGridView()
        Me.LstSezioni = New System.Windows.Forms.ListBox()
        Me.CSigmaOutputBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CSezioneFaseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ListComb = New System.Windows.Forms.ListBox()
        Me.GrpClassVerPlast = New System.Windows.Forms.GroupBox()
        Me.TblLayoutPanelClassif = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblctrW = New System.Windows.Forms.Label()
        Me.LblctrTf = New System.Windows.Forms.Label()
        Me.LblctrBf = New System.Windows.Forms.Label()
        Me.LblZpl = New System.Windows.Forms.Label()
        Me.Lblalfa = New System.Windows.Forms.Label()
        Me.Lblpsi = New System.Windows.Forms.Label()
        Me.LblClasseW = New System.Windows.Forms.Label()
        Me.LblClasseTf = New System.Windows.Forms.Label()
        Me.LBlClasseBf = New System.Windows.Forms.Label()
        Me.LblClasseInt = New System.Windows.Forms.Label()
        Me.LblClasse = New System.Windows.Forms.Label()
        Me.TblLayoutPanelVerPl2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TblLayoutPanelVerPl1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LblIntNM = New System.Windows.Forms.Label()
        Me.LblFlex = New System.Windows.Forms.Label()
        Me.LblAzAssiale = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNEd1 = New System.Windows.Forms.Label()
        Me.lblNEd = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblMEd1 = New System.Windows.Forms.Label()
        Me.LblMRd = New System.Windows.Forms.Label()
        Me.LblMEd = New System.Windows.Forms.Label()
        Me.lblNRd = New System.Windows.Forms.Label()
        Me.LblMRd1 = New System.Windows.Forms.Label()
        Me.LblrM = New System.Windows.Forms.Label()
        Me.LblrN = New System.Windows.Forms.Label()
        Me.LblrM1 = New System.Windows.Forms.Label()
        Me.LblSiNoVerPlastica = New System.Windows.Forms.Label()
        Me.GrpTensioni = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DGVRiepSoll = New System.Windows.Forms.DataGridView()
        Me.CRiepSollOutBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrbRiepilogoSoll = New System.Windows.Forms.GroupBox()
        Me.GrpListe = New System.Windows.Forms.GroupBox()
        Me.LblChkVerPlastica = New System.Windows.Forms.Label()
        Me.TblLayoutRitTerm = New System.Windows.Forms.TableLayoutPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblEpsRit = New System.Windows.Forms.Label()
        Me.LblNrit = New System.Windows.Forms.Label()
        Me.LblMrit = New System.Windows.Forms.Label()
        Me.LblEpsVarTerm = New System.Windows.Forms.Label()
        Me.LblNVarTerm = New System.Windows.Forms.Label()
        Me.LblMVarTerm = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LblRit = New System.Windows.Forms.Label()
        Me.LblVarTerm = New System.Windows.Forms.Label()
        Me.LblGamPsiRit = New System.Windows.Forms.Label()
        Me.LblGamPsiVarTerm = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblChkVerElastica = New System.Windows.Forms.Label()
        Me.LblEffPrim = New System.Windows.Forms.Label()
        Me.LabelRigaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TblDeltaMshiftAn = New System.Windows.Forms.TableLayoutPanel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblF1 = New System.Windows.Forms.Label()
        Me.LblF2a = New System.Windows.Forms.Label()
        Me.LblF2b = New System.Windows.Forms.Label()
        Me.LblF2c = New System.Windows.Forms.Label()
        Me.LblF3a = New System.Windows.Forms.Label()
        Me.LblF3b = New System.Windows.Forms.Label()
        Me.LblCrakF1 = New System.Windows.Forms.Label()
        Me.LblCrakF2a = New System.Windows.Forms.Label()
        Me.LblCrakF2b = New System.Windows.Forms.Label()
        Me.LblCrakF2c = New System.Windows.Forms.Label()
        Me.LblCrakF3a = New System.Windows.Forms.Label()
        Me.LblCrakF3b = New System.Windows.Forms.Label()
        Me.LblUnCrakF1 = New System.Windows.Forms.Label()
        Me.LblUnCrakF2a = New System.Windows.Forms.Label()
        Me.LblUnCrakF2b = New System.Windows.Forms.Label()
        Me.LblUnCrakF2c = New System.Windows.Forms.Label()
        Me.LblUnCrakF3a = New System.Windows.Forms.Label()
        Me.LblUnCrakF3b = New System.Windows.Forms.Label()
        Me.LblMomAgg = New System.Windows.Forms.Label()
        Me.TabVerifiche = New System.Windows.Forms.TabControl()
        Me.TabVerPlastica = New System.Windows.Forms.TabPage()
        Me.TabTaglio = New System.Windows.Forms.TabPage()
        Me.GrpShearBuklingChk = New System.Windows.Forms.GroupBox()
        Me.TblLayoutShearBuck1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Lblhtratio = New System.Windows.Forms.Label()
        Me.LblChkShBuck = New System.Windows.Forms.Label()
        Me.LblChkShBuckSymb = New System.Windows.Forms.Label()
        Me.LblNeedShearBuck = New System.Windows.Forms.Label()
        Me.LblKtau = New System.Windows.Forms.Label()
        Me.LblKtausl = New System.Windows.Forms.Label()
        Me.LblIsl = New System.Windows.Forms.Label()
        Me.LblEta = New System.Windows.Forms.Label()
        Me.Lblahratio = New System.Windows.Forms.Label()
        Me.GrpShearBukling = New System.Windows.Forms.GroupBox()
        Me.LblVbwRd = New System.Windows.Forms.Label()
        Me.LblVbfRd = New System.Windows.Forms.Label()
        Me.LblLambdaw = New System.Windows.Forms.Label()
        Me.Lblchiw = New System.Windows.Forms.Label()
        Me.Lblc = New System.Windows.Forms.Label()
        Me.LblTaucr = New System.Windows.Forms.Label()
        Me.LblVbRd = New System.Windows.Forms.Label()
        Me.LblMeMfratio = New System.Windows.Forms.Label()
        Me.LblMfRd = New System.Windows.Forms.Label()
        Me.LblMEdsh = New System.Windows.Forms.Label()
        Me.TblLayoutShearBuck2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PicVbRd = New System.Windows.Forms.PictureBox()
        Me.PicVbwRd = New System.Windows.Forms.PictureBox()
        Me.LblRigidEndPost = New System.Windows.Forms.Label()
        Me.PicVbfRd = New System.Windows.Forms.PictureBox()
        Me.GrbTaglioPlastico = New System.Windows.Forms.GroupBox()
        Me.TblLayoutTaglioPlastico = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Lblfyaw = New System.Windows.Forms.Label()
        Me.LblGammaM0 = New System.Windows.Forms.Label()
        Me.LblVplRd = New System.Windows.Forms.Label()
        Me.GrpInterazioneTaglioMomento = New System.Windows.Forms.GroupBox()
        Me.PicMedMfplratio = New System.Windows.Forms.PictureBox()
        Me.PicEta1 = New System.Windows.Forms.PictureBox()
        Me.LblEta1sg = New System.Windows.Forms.Label()
        Me.LblMedMfplratio = New System.Windows.Forms.Label()
        Me.LblSiNoInterazioneVM = New System.Windows.Forms.Label()
        Me.TblChekInterazioneVM = New System.Windows.Forms.TableLayoutPanel()
        Me.PicInteraz = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.LblInterazValue = New System.Windows.Forms.Label()
        Me.LblEta3sg = New System.Windows.Forms.Label()
        Me.LblEsitoInteraz = New System.Windows.Forms.Label()
        Me.GrbVerTaglio = New System.Windows.Forms.GroupBox()
        Me.TblVerificaTaglio = New System.Windows.Forms.TableLayoutPanel()
        Me.PicVRd = New System.Windows.Forms.PictureBox()
        Me.LblEta3 = New System.Windows.Forms.Label()
        Me.TblLayoutEta1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TblInterazioneVM = New System.Windows.Forms.TableLayoutPanel()
        Me.LblRiga2 = New System.Windows.Forms.Label()
        Me.LblRiga1 = New System.Windows.Forms.Label()
        Me.LblRiga7 = New System.Windows.Forms.Label()
        Me.LblRiga6 = New System.Windows.Forms.Label()
        Me.LblRiga5 = New System.Windows.Forms.Label()
        Me.LblRiga10 = New System.Windows.Forms.Label()
        Me.LblRiga9 = New System.Windows.Forms.Label()
        Me.LblRiga0 = New System.Windows.Forms.Label()
        Me.LblRiga5ter = New System.Windows.Forms.Label()
        Me.TabCarGeom1 = New System.Windows.Forms.TabPage()
        Me.TabMplN = New System.Windows.Forms.TabPage()
        Me.DGVMpl = New System.Windows.Forms.DataGridView()
        Me.COutputMplBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrafMplN = New QuadeTro.Grafico()
        Me.CmdUnZoom = New System.Windows.Forms.Button()
        Me.DGVMplf = New System.Windows.Forms.DataGridView()
        Me.COutputMplFBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblSoloFlange = New System.Windows.Forms.Label()
        Me.LblSezIntera = New System.Windows.Forms.Label()
        Me.DGVPannelli = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DGVParteCompRibsEscl = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DGVDepurInstLocale = New System.Windows.Forms.DataGridView()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DGVGlobaleRibs = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DGVCoeffInstGlobale = New System.Windows.Forms.DataGridView()
        Me.TabTensioni = New System.Windows.Forms.TabPage()
        Me.TabCarGeom2 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DGVDepLocGlob = New System.Windows.Forms.DataGridView()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GrbCarattGeom = New System.Windows.Forms.GroupBox()
        Me.DGVCarattGeometriche = New System.Windows.Forms.DataGridView()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.OptIsEfficaci = New System.Windows.Forms.RadioButton()
        Me.OptIsLorde = New System.Windows.Forms.RadioButton()
        Me.PicDiagrammaPL = New System.Windows.Forms.PictureBox()
        Me.TblLayoutPanRhocCsi = New System.Windows.Forms.TableLayoutPanel()
        Me.LblCsi = New System.Windows.Forms.Label()
        Me.LblRhoC = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPioli = New System.Windows.Forms.TabPage()
        Me.GrbPioliResistenza = New System.Windows.Forms.GroupBox()
        Me.TblLayoutPrd12 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.LblPRd1 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.LblPRd2 = New System.Windows.Forms.Label()
        Me.LblGammavpioli = New System.Windows.Forms.Label()
        Me.LblAlfaPioli = New System.Windows.Forms.Label()
        Me.LblHpioli = New System.Windows.Forms.Label()
        Me.LblDpioli = New System.Windows.Forms.Label()
        Me.LblfuPioli = New System.Windows.Forms.Label()
        Me.LblEcmPioli = New System.Windows.Forms.Label()
        Me.LblFckPioli = New System.Windows.Forms.Label()
        Me.LblNpioli = New System.Windows.Forms.Label()
        Me.LblVLEd = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TblLayautFlussi = New System.Windows.Forms.TableLayoutPanel()
        Me.PicnPrd = New System.Windows.Forms.PictureBox()
        Me.LblNPrd = New System.Windows.Forms.Label()
        Me.LblCheckFlussoEl = New System.Windows.Forms.Label()
        Me.LblPioliSluOk = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.LblNpioliMetroZonapl = New System.Windows.Forms.Label()
        Me.LlbNB = New System.Windows.Forms.Label()
        Me.LblNelB = New System.Windows.Forms.Label()
        Me.LblNplB = New System.Windows.Forms.Label()
        Me.Lblkpioli = New System.Windows.Forms.Label()
        Me.LblMcEd = New System.Windows.Forms.Label()
        Me.LblMaEd = New System.Windows.Forms.Label()
        Me.LblMEdpioli = New System.Windows.Forms.Label()
        Me.LblMelRd = New System.Windows.Forms.Label()
        Me.LblMplRd = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.LblFlussoRitiro = New System.Windows.Forms.Label()
        Me.LblTotPioliRitTermica = New System.Windows.Forms.Label()
        Me.LblFlussoVarTermica = New System.Windows.Forms.Label()
        Me.LblInfoPioliRitVarTerm = New System.Windows.Forms.Label()
        Me.OptTensioniLorde = New System.Windows.Forms.RadioButton()
        Me.OptTensioniEfficaci = New System.Windows.Forms.RadioButton()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.TabSLF1 = New System.Windows.Forms.TabPage()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.LblDTauC = New System.Windows.Forms.Label()
        Me.LblDSigmaC = New System.Windows.Forms.Label()
        Me.LblGammaMfs = New System.Windows.Forms.Label()
        Me.LblGammaMf = New System.Windows.Forms.Label()
        Me.LblGammaFf_pioli = New System.Windows.Forms.Label()
        Me.LblLambdaV = New System.Windows.Forms.Label()
        Me.LblLambda = New System.Windows.Forms.Label()
        Me.TblLayoutPioliFatica1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.LblDTauP = New System.Windows.Forms.Label()
        Me.LblDSigP = New System.Windows.Forms.Label()
        Me.LblDTauE = New System.Windows.Forms.Label()
        Me.LblDSigE = New System.Windows.Forms.Label()
        Me.LblChekPioliFatica = New System.Windows.Forms.Label()
        Me.LblDSE_DSc = New System.Windows.Forms.Label()
        Me.LblDSEDTE_DScDTc = New System.Windows.Forms.Label()
        Me.LblDTE_DTc = New System.Windows.Forms.Label()
        Me.GrbPioliFatica = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LblInfoSubPanel2 = New System.Windows.Forms.Label()
        Me.CMnuServiceDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMnuServDGVCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Componente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lambdap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aceff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BetaShLag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AeffShlBuck = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GrbTorsBuckling = New System.Windows.Forms.GroupBox()
        Me.PicSigcrStif1 = New System.Windows.Forms.PictureBox()
        Me.DGV_LTBStiff = New System.Windows.Forms.DataGridView()
        Me.GrbIvstifmin = New System.Windows.Forms.GroupBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.LblInfoah = New System.Windows.Forms.Label()
        Me.LblIvstG = New System.Windows.Forms.Label()
        Me.LblCheckIstmin = New System.Windows.Forms.Label()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LeftWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RightWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopLeftFlange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopRightFlange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomLeftFlange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomRightFlange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VerticalStiff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrbCheckVertStiff = New System.Windows.Forms.GroupBox()
        Me.PicVertStiffCheck1 = New System.Windows.Forms.PictureBox()
        Me.PicSigcrStif2 = New System.Windows.Forms.PictureBox()
        Me.LblTLshape = New System.Windows.Forms.Label()
        Me.LblRshape = New System.Windows.Forms.Label()
        Me.LblCheckVertStiff = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblVertStiff2 = New System.Windows.Forms.Label()
        Me.LblVertStiff1 = New System.Windows.Forms.Label()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblTBchekNotAv = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WebPanel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2a = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2b = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2c = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.LblKs = New System.Windows.Forms.Label()
        Me.DGVFlussoEl = New System.Windows.Forms.DataGridView()
        Me.Fase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Taglio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MomStatico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MomInerzia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FlussoEl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblNota = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.LblGammaFf_carp = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TabSLF2 = New System.Windows.Forms.TabPage()
        Me.TabWebB = New System.Windows.Forms.TabPage()
        Me.DGVWebBreathingLocal = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.LblCheckWebBreathing = New System.Windows.Forms.Label()
        Me.GrbWebBreathingLocal = New System.Windows.Forms.GroupBox()
        Me.GrbWebBreathingGlobal = New System.Windows.Forms.GroupBox()
        Me.DGVWebBreathingGlobal = New System.Windows.Forms.DataGridView()
        Me.LblSiNoSubPanel = New System.Windows.Forms.Label()
        Me.GrbWebBreathingLocalGlobal = New System.Windows.Forms.GroupBox()
        Me.LblInfoClasseFase1 = New System.Windows.Forms.Label()
        Me.LblEpsaw = New System.Windows.Forms.Label()
        Me.LblInfoChekF1 = New System.Windows.Forms.Label()
        Me.LblChkVerElasticaFase1 = New System.Windows.Forms.Label()
        Me.DGVDepCompless = New System.Windows.Forms.DataGridView()
        Me.Comp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.zG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Jy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZplDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabCarGeom0 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGVCoeffBuckFlange = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVSubPanelsFlange = New System.Windows.Forms.DataGridView()
        Me.LblInfoSubPanel = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.DGVStiffFlange = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPII = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPIII = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPIV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPVI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubPVII = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblInfoSubPanel1 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.DGVPlateColumnFlange = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopSX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopDX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BotSX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BotDX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblFlussoTotProgetto = New System.Windows.Forms.Label()
        Me.LblPioliDeckEndsIsOk = New System.Windows.Forms.Label()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrbArmFatica = New System.Windows.Forms.GroupBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.LblStatoSolettaMin = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.LblLambdaS = New System.Windows.Forms.Label()
        Me.LblSigfmin = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.LblSigfmax = New System.Windows.Forms.Label()
        Me.LblStatoSolettaMax = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.LblDSigRsk = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.LblDSigE_Arm = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.LblGammaMfArm = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.LblGammaFfArm = New System.Windows.Forms.Label()
        Me.LblChkFaticaArmatura = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.LblDSE_DSR = New System.Windows.Forms.Label()
        Me.GrbDatiFaticaCarpenteria = New System.Windows.Forms.GroupBox()
        Me.LblLambdaCarpShear1 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.LblksDsigRskPinf1 = New System.Windows.Forms.Label()
        Me.LblksDsigRskPsup1 = New System.Windows.Forms.Label()
        Me.LblLambdaCarpMom1 = New System.Windows.Forms.Label()
        Me.LblGammaFCarpenteria1 = New System.Windows.Forms.Label()
        Me.DGVCarpenteriaSLF1 = New System.Windows.Forms.DataGridView()
        Me.LblLambdaCarpShear = New System.Windows.Forms.Label()
        Me.DGVCarpenteriaSLF = New System.Windows.Forms.DataGridView()
        Me.Detail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gF_DSigE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DSigRs_gM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.LblGammaMCarpenteria = New System.Windows.Forms.Label()
        Me.LblksDsigRskPinf = New System.Windows.Forms.Label()
        Me.LblksDsigRskPsup = New System.Windows.Forms.Label()
        Me.LblLambdaCarpMom = New System.Windows.Forms.Label()
        Me.LblGammaFCarpenteria = New System.Windows.Forms.Label()
        Me.NomeFibraDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2aUncracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2aCracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2bUncracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2bCracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2cUncracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2cCracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF2tot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3aUncracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3aCracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3bUncracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3bCracked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3tot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eta1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaIdeale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoefSicSigId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3bUncrackedMAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3bCrackedMAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3bUncrackedMIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaF3bCrackedMIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaTotF3UnCracked_max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaTotF3Cracked_max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaTotF3UnCracked_min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SigmaTotF3Cracked_min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeltaSigmaTau = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeFibra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMnuSigma = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyCMnuSigmaItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMnuCarGeom = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyCMnuCarGeomItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrpClassVerPlast.SuspendLayout()
        Me.TblLayoutPanelClassif.SuspendLayout()
        Me.TblLayoutPanelVerPl2.SuspendLayout()
        Me.TblLayoutPanelVerPl1.SuspendLayout()
        Me.GrpTensioni.SuspendLayout()
        Me.GrbRiepilogoSoll.SuspendLayout()
        Me.GrpListe.SuspendLayout()
        Me.TblLayoutRitTerm.SuspendLayout()
        Me.TblDeltaMshiftAn.SuspendLayout()
        Me.TabVerifiche.SuspendLayout()
        Me.TabVerPlastica.SuspendLayout()
        Me.TabTaglio.SuspendLayout()
        Me.GrpShearBuklingChk.SuspendLayout()
        Me.TblLayoutShearBuck1.SuspendLayout()
        Me.GrpShearBukling.SuspendLayout()
        Me.TblLayoutShearBuck2.SuspendLayout()
        Me.GrbTaglioPlastico.SuspendLayout()
        Me.TblLayoutTaglioPlastico.SuspendLayout()
        Me.GrpInterazioneTaglioMomento.SuspendLayout()
        Me.TblChekInterazioneVM.SuspendLayout()
        Me.GrbVerTaglio.SuspendLayout()
        Me.TblVerificaTaglio.SuspendLayout()
        Me.TblLayoutEta1.SuspendLayout()
        Me.TblInterazioneVM.SuspendLayout()
        Me.TabCarGeom1.SuspendLayout()
        Me.TabMplN.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabTensioni.SuspendLayout()
        Me.TabCarGeom2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GrbCarattGeom.SuspendLayout()
        Me.TblLayoutPanRhocCsi.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabPioli.SuspendLayout()
        Me.GrbPioliResistenza.SuspendLayout()
        Me.TblLayoutPrd12.SuspendLayout()
        Me.TblLayautFlussi.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabSLF1.SuspendLayout()
        Me.TblLayoutPioliFatica1.SuspendLayout()
        Me.GrbPioliFatica.SuspendLayout()
        Me.CMnuServiceDGV.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GrbTorsBuckling.SuspendLayout()
        Me.GrbIvstifmin.SuspendLayout()
        Me.GrbCheckVertStiff.SuspendLayout()
        Me.TabSLF2.SuspendLayout()
        Me.TabWebB.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GrbWebBreathingLocal.SuspendLayout()
        Me.GrbWebBreathingGlobal.SuspendLayout()
        Me.GrbWebBreathingLocalGlobal.SuspendLayout()
        Me.TabCarGeom0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GrbArmFatica.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GrbDatiFaticaCarpenteria.SuspendLayout()
        Me.CMnuSigma.SuspendLayout()
        Me.CMnuCarGeom.SuspendLayout()
        CType(Me.DGVTensioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSigmaOutputBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRiepSoll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRiepSollOutBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVbRd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVbwRd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVbfRd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMedMfplratio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEta1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicInteraz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVRd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVMpl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COutputMplBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVMplf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COutputMplFBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPannelli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVParteCompRibsEscl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDepurInstLocale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVGlobaleRibs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCoeffInstGlobale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDepLocGlob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCarattGeometriche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicDiagrammaPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicnPrd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSigcrStif1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_LTBStiff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVertStiffCheck1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSigcrStif2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFlussoEl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVWebBreathingLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVWebBreathingGlobal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDepCompless, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCoeffBuckFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVSubPanelsFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVStiffFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVPlateColumnFlange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCarpenteriaSLF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCarpenteriaSLF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.GrpListe.Controls.Add(Me.LstSezioni)
        Me.GrpListe.Controls.Add(Me.ListComb)
        Me.GrpListe.Location = New System.Drawing.Point(12, 12)
        Me.GrpListe.Name = "GrpListe"
        Me.GrpListe.Size = New System.Drawing.Size(216, 694)
        Me.GrpListe.Text = "Section / combination"
        Me.LstSezioni.Location = New System.Drawing.Point(8, 20)
        Me.LstSezioni.Name = "LstSezioni"
        Me.LstSezioni.Size = New System.Drawing.Size(200, 330)
        Me.LstSezioni.TabIndex = 0
        Me.ListComb.Location = New System.Drawing.Point(8, 356)
        Me.ListComb.Name = "ListComb"
        Me.ListComb.Size = New System.Drawing.Size(200, 330)
        Me.ListComb.TabIndex = 1
        Me.TabVerifiche.Controls.Add(Me.TabTensioni)
        Me.TabVerifiche.Controls.Add(Me.TabVerPlastica)
        Me.TabVerifiche.Controls.Add(Me.TabCarGeom2)
        Me.TabVerifiche.Controls.Add(Me.TabCarGeom0)
        Me.TabVerifiche.Controls.Add(Me.TabCarGeom1)
        Me.TabVerifiche.Controls.Add(Me.TabMplN)
        Me.TabVerifiche.Controls.Add(Me.TabTaglio)
        Me.TabVerifiche.Controls.Add(Me.TabPage1)
        Me.TabVerifiche.Controls.Add(Me.TabPioli)
        Me.TabVerifiche.Controls.Add(Me.TabSLF1)
        Me.TabVerifiche.Controls.Add(Me.TabSLF2)
        Me.TabVerifiche.Controls.Add(Me.TabWebB)
        Me.TabVerifiche.Location = New System.Drawing.Point(234, 12)
        Me.TabVerifiche.Name = "TabVerifiche"
        Me.TabVerifiche.Size = New System.Drawing.Size(1000, 736)
        Me.TabVerifiche.TabIndex = 1
        Me.TabTensioni.Controls.Add(Me.GrpTensioni)
        Me.TabTensioni.Controls.Add(Me.GrbRiepilogoSoll)
        Me.TabTensioni.Controls.Add(Me.TblLayoutRitTerm)
        Me.TabTensioni.Controls.Add(Me.TblDeltaMshiftAn)
        Me.TabTensioni.Controls.Add(Me.Label28)
        Me.TabTensioni.Controls.Add(Me.LblChkVerElastica)
        Me.TabTensioni.Controls.Add(Me.LblChkVerElasticaFase1)
        Me.TabTensioni.Controls.Add(Me.LblInfoChekF1)
        Me.TabTensioni.Name = "TabTensioni"
        Me.TabTensioni.TabIndex = 0
        Me.TabTensioni.AutoScroll = True
        Me.TabTensioni.UseVisualStyleBackColor = True
        Me.TabTensioni.Text = "Stresses"
        Me.GrpTensioni.Controls.Add(Me.Label8)
        Me.GrpTensioni.Controls.Add(Me.OptTensioniLorde)
        Me.GrpTensioni.Controls.Add(Me.OptTensioniEfficaci)
        Me.GrpTensioni.Controls.Add(Me.DGVTensioni)
        Me.GrpTensioni.Location = New System.Drawing.Point(6, 6)
        Me.GrpTensioni.Name = "GrpTensioni"
        Me.GrpTensioni.Size = New System.Drawing.Size(976, 294)
        Me.GrpTensioni.Text = "Stresses at the fibres"
        Me.Label8.Location = New System.Drawing.Point(8, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(371, 18)
        Me.Label8.Text = "Stresses in N/mm², from phase 1 to the total of phase 3."
        Me.OptTensioniLorde.Location = New System.Drawing.Point(385, 20)
        Me.OptTensioniLorde.Name = "OptTensioniLorde"
        Me.OptTensioniLorde.Size = New System.Drawing.Size(112, 20)
        Me.OptTensioniLorde.TabIndex = 1
        Me.OptTensioniLorde.Text = "Gross section"
        Me.OptTensioniEfficaci.Location = New System.Drawing.Point(503, 20)
        Me.OptTensioniEfficaci.Name = "OptTensioniEfficaci"
        Me.OptTensioniEfficaci.Size = New System.Drawing.Size(132, 20)
        Me.OptTensioniEfficaci.TabIndex = 2
        Me.OptTensioniEfficaci.Text = "Effective section"
        Me.DGVTensioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTensioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NomeFibraDataGridViewTextBoxColumn, Me.SigmaF1, Me.SigmaF2aUncracked, Me.SigmaF2aCracked, Me.SigmaF2bUncracked, Me.SigmaF2bCracked, Me.SigmaF2cUncracked, Me.SigmaF2cCracked, Me.SigmaF2tot, Me.SigmaF3aUncracked, Me.SigmaF3aCracked, Me.SigmaF3bUncracked, Me.SigmaF3bCracked, Me.SigmaF3tot, Me.Eta1, Me.SigmaIdeale, Me.CoefSicSigId, Me.SigmaF3bUncrackedMAX, Me.SigmaF3bCrackedMAX, Me.SigmaF3bUncrackedMIN, Me.SigmaF3bCrackedMIN, Me.SigmaTotF3UnCracked_max, Me.SigmaTotF3Cracked_max, Me.SigmaTotF3UnCracked_min, Me.SigmaTotF3Cracked_min, Me.DeltaSigmaTau, Me.NomeFibra})
        Me.DGVTensioni.ContextMenuStrip = Me.CMnuSigma
        Me.DGVTensioni.AutoGenerateColumns = False
        Me.DGVTensioni.AllowUserToAddRows = False
        Me.DGVTensioni.DataSource = Me.CSigmaOutputBindingSource
        Me.DGVTensioni.ReadOnly = True
        Me.DGVTensioni.RowHeadersWidth = 24
        Me.DGVTensioni.Location = New System.Drawing.Point(8, 46)
        Me.DGVTensioni.Name = "DGVTensioni"
        Me.DGVTensioni.Size = New System.Drawing.Size(960, 240)
        Me.DGVTensioni.TabIndex = 3
        Me.GrbRiepilogoSoll.Controls.Add(Me.DGVRiepSoll)
        Me.GrbRiepilogoSoll.Location = New System.Drawing.Point(6, 306)
        Me.GrbRiepilogoSoll.Name = "GrbRiepilogoSoll"
        Me.GrbRiepilogoSoll.Size = New System.Drawing.Size(416, 278)
        Me.GrbRiepilogoSoll.Text = "Internal forces of the combination"
        Me.DGVRiepSoll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRiepSoll.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LabelRigaDataGridViewTextBoxColumn, Me.NDataGridViewTextBoxColumn, Me.VDataGridViewTextBoxColumn, Me.MDataGridViewTextBoxColumn, Me.TDataGridViewTextBoxColumn})
        Me.DGVRiepSoll.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVRiepSoll.AutoGenerateColumns = False
        Me.DGVRiepSoll.AllowUserToAddRows = False
        Me.DGVRiepSoll.DataSource = Me.CRiepSollOutBindingSource
        Me.DGVRiepSoll.ReadOnly = True
        Me.DGVRiepSoll.RowHeadersWidth = 24
        Me.DGVRiepSoll.Location = New System.Drawing.Point(8, 20)
        Me.DGVRiepSoll.Name = "DGVRiepSoll"
        Me.DGVRiepSoll.Size = New System.Drawing.Size(400, 250)
        Me.DGVRiepSoll.TabIndex = 0
        Me.TblLayoutRitTerm.ColumnCount = 5
        Me.TblLayoutRitTerm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.TblLayoutRitTerm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutRitTerm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutRitTerm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutRitTerm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutRitTerm.Controls.Add(Me.LblEffPrim, 0, 0)
        Me.TblLayoutRitTerm.SetColumnSpan(Me.LblEffPrim, 5)
        Me.TblLayoutRitTerm.Controls.Add(Me.Label22, 1, 1)
        Me.TblLayoutRitTerm.Controls.Add(Me.Label23, 2, 1)
        Me.TblLayoutRitTerm.Controls.Add(Me.Label24, 3, 1)
        Me.TblLayoutRitTerm.Controls.Add(Me.Label25, 4, 1)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblRit, 0, 2)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblEpsRit, 1, 2)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblNrit, 2, 2)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblMrit, 3, 2)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblGamPsiRit, 4, 2)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblVarTerm, 0, 3)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblEpsVarTerm, 1, 3)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblNVarTerm, 2, 3)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblMVarTerm, 3, 3)
        Me.TblLayoutRitTerm.Controls.Add(Me.LblGamPsiVarTerm, 4, 3)
        Me.TblLayoutRitTerm.RowCount = 4
        Me.TblLayoutRitTerm.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutRitTerm.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutRitTerm.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutRitTerm.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutRitTerm.Location = New System.Drawing.Point(428, 306)
        Me.TblLayoutRitTerm.Name = "TblLayoutRitTerm"
        Me.TblLayoutRitTerm.Size = New System.Drawing.Size(481, 96)
        Me.LblEffPrim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEffPrim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEffPrim.Name = "LblEffPrim"
        Me.LblEffPrim.Size = New System.Drawing.Size(475, 18)
        Me.LblEffPrim.Text = "Primary effects of shrinkage and temperature"
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 18)
        Me.Label22.Text = "ε"
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 18)
        Me.Label23.Text = "N"
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 18)
        Me.Label24.Text = "M"
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 18)
        Me.Label25.Text = "γ·ψ"
        Me.LblRit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblRit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblRit.Name = "LblRit"
        Me.LblRit.Size = New System.Drawing.Size(91, 18)
        Me.LblRit.Text = "Shrinkage"
        Me.LblEpsRit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEpsRit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEpsRit.Name = "LblEpsRit"
        Me.LblEpsRit.Size = New System.Drawing.Size(90, 18)
        Me.LblNrit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNrit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblNrit.Name = "LblNrit"
        Me.LblNrit.Size = New System.Drawing.Size(90, 18)
        Me.LblMrit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMrit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMrit.Name = "LblMrit"
        Me.LblMrit.Size = New System.Drawing.Size(90, 18)
        Me.LblGamPsiRit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGamPsiRit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblGamPsiRit.Name = "LblGamPsiRit"
        Me.LblGamPsiRit.Size = New System.Drawing.Size(90, 18)
        Me.LblVarTerm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVarTerm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVarTerm.Name = "LblVarTerm"
        Me.LblVarTerm.Size = New System.Drawing.Size(91, 18)
        Me.LblVarTerm.Text = "Temperature"
        Me.LblEpsVarTerm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEpsVarTerm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEpsVarTerm.Name = "LblEpsVarTerm"
        Me.LblEpsVarTerm.Size = New System.Drawing.Size(90, 18)
        Me.LblNVarTerm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNVarTerm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblNVarTerm.Name = "LblNVarTerm"
        Me.LblNVarTerm.Size = New System.Drawing.Size(90, 18)
        Me.LblMVarTerm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMVarTerm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMVarTerm.Name = "LblMVarTerm"
        Me.LblMVarTerm.Size = New System.Drawing.Size(90, 18)
        Me.LblGamPsiVarTerm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGamPsiVarTerm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblGamPsiVarTerm.Name = "LblGamPsiVarTerm"
        Me.LblGamPsiVarTerm.Size = New System.Drawing.Size(90, 18)
        Me.TblDeltaMshiftAn.ColumnCount = 3
        Me.TblDeltaMshiftAn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TblDeltaMshiftAn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblDeltaMshiftAn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 194.0!))
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblMomAgg, 0, 0)
        Me.TblDeltaMshiftAn.SetColumnSpan(Me.LblMomAgg, 3)
        Me.TblDeltaMshiftAn.Controls.Add(Me.Label30, 1, 1)
        Me.TblDeltaMshiftAn.Controls.Add(Me.Label31, 2, 1)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblF1, 0, 2)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblUnCrakF1, 1, 2)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblCrakF1, 2, 2)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblF2a, 0, 3)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblUnCrakF2a, 1, 3)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblCrakF2a, 2, 3)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblF2b, 0, 4)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblUnCrakF2b, 1, 4)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblCrakF2b, 2, 4)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblF2c, 0, 5)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblUnCrakF2c, 1, 5)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblCrakF2c, 2, 5)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblF3a, 0, 6)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblUnCrakF3a, 1, 6)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblCrakF3a, 2, 6)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblF3b, 0, 7)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblUnCrakF3b, 1, 7)
        Me.TblDeltaMshiftAn.Controls.Add(Me.LblCrakF3b, 2, 7)
        Me.TblDeltaMshiftAn.RowCount = 8
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblDeltaMshiftAn.Location = New System.Drawing.Point(428, 408)
        Me.TblDeltaMshiftAn.Name = "TblDeltaMshiftAn"
        Me.TblDeltaMshiftAn.Size = New System.Drawing.Size(363, 192)
        Me.LblMomAgg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMomAgg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMomAgg.Name = "LblMomAgg"
        Me.LblMomAgg.Size = New System.Drawing.Size(357, 18)
        Me.LblMomAgg.Text = "Additional moment ΔM from the shift of the axis [kNm]"
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 18)
        Me.Label30.Text = "Uncracked"
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(188, 18)
        Me.Label31.Text = "Cracked"
        Me.LblF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblF1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblF1.Name = "LblF1"
        Me.LblF1.Size = New System.Drawing.Size(67, 18)
        Me.LblF1.Text = "Phase 1"
        Me.LblUnCrakF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUnCrakF1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblUnCrakF1.Name = "LblUnCrakF1"
        Me.LblUnCrakF1.Size = New System.Drawing.Size(90, 18)
        Me.LblCrakF1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCrakF1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCrakF1.Name = "LblCrakF1"
        Me.LblCrakF1.Size = New System.Drawing.Size(188, 18)
        Me.LblF2a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblF2a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblF2a.Name = "LblF2a"
        Me.LblF2a.Size = New System.Drawing.Size(67, 18)
        Me.LblF2a.Text = "Phase 2a"
        Me.LblUnCrakF2a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUnCrakF2a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblUnCrakF2a.Name = "LblUnCrakF2a"
        Me.LblUnCrakF2a.Size = New System.Drawing.Size(90, 18)
        Me.LblCrakF2a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCrakF2a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCrakF2a.Name = "LblCrakF2a"
        Me.LblCrakF2a.Size = New System.Drawing.Size(188, 18)
        Me.LblF2b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblF2b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblF2b.Name = "LblF2b"
        Me.LblF2b.Size = New System.Drawing.Size(67, 18)
        Me.LblF2b.Text = "Phase 2b"
        Me.LblUnCrakF2b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUnCrakF2b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblUnCrakF2b.Name = "LblUnCrakF2b"
        Me.LblUnCrakF2b.Size = New System.Drawing.Size(90, 18)
        Me.LblCrakF2b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCrakF2b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCrakF2b.Name = "LblCrakF2b"
        Me.LblCrakF2b.Size = New System.Drawing.Size(188, 18)
        Me.LblF2c.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblF2c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblF2c.Name = "LblF2c"
        Me.LblF2c.Size = New System.Drawing.Size(67, 18)
        Me.LblF2c.Text = "Phase 2c"
        Me.LblUnCrakF2c.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUnCrakF2c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblUnCrakF2c.Name = "LblUnCrakF2c"
        Me.LblUnCrakF2c.Size = New System.Drawing.Size(90, 18)
        Me.LblCrakF2c.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCrakF2c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCrakF2c.Name = "LblCrakF2c"
        Me.LblCrakF2c.Size = New System.Drawing.Size(188, 18)
        Me.LblF3a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblF3a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblF3a.Name = "LblF3a"
        Me.LblF3a.Size = New System.Drawing.Size(67, 18)
        Me.LblF3a.Text = "Phase 3a"
        Me.LblUnCrakF3a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUnCrakF3a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblUnCrakF3a.Name = "LblUnCrakF3a"
        Me.LblUnCrakF3a.Size = New System.Drawing.Size(90, 18)
        Me.LblCrakF3a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCrakF3a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCrakF3a.Name = "LblCrakF3a"
        Me.LblCrakF3a.Size = New System.Drawing.Size(188, 18)
        Me.LblF3b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblF3b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblF3b.Name = "LblF3b"
        Me.LblF3b.Size = New System.Drawing.Size(67, 18)
        Me.LblF3b.Text = "Phase 3b"
        Me.LblUnCrakF3b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUnCrakF3b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblUnCrakF3b.Name = "LblUnCrakF3b"
        Me.LblUnCrakF3b.Size = New System.Drawing.Size(90, 18)
        Me.LblCrakF3b.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCrakF3b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCrakF3b.Name = "LblCrakF3b"
        Me.LblCrakF3b.Size = New System.Drawing.Size(188, 18)
        Me.Label28.Location = New System.Drawing.Point(6, 606)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 18)
        Me.Label28.Text = "Elastic check:"
        Me.LblChkVerElastica.Location = New System.Drawing.Point(108, 606)
        Me.LblChkVerElastica.Name = "LblChkVerElastica"
        Me.LblChkVerElastica.Size = New System.Drawing.Size(324, 18)
        Me.LblChkVerElasticaFase1.Location = New System.Drawing.Point(6, 630)
        Me.LblChkVerElasticaFase1.Name = "LblChkVerElasticaFase1"
        Me.LblChkVerElasticaFase1.Size = New System.Drawing.Size(482, 18)
        Me.LblInfoChekF1.Location = New System.Drawing.Point(6, 654)
        Me.LblInfoChekF1.Name = "LblInfoChekF1"
        Me.LblInfoChekF1.Size = New System.Drawing.Size(482, 18)
        Me.TabVerPlastica.Controls.Add(Me.GrpClassVerPlast)
        Me.TabVerPlastica.Controls.Add(Me.LblChkVerPlastica)
        Me.TabVerPlastica.Controls.Add(Me.LblInfoClasseFase1)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga0)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga1)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga2)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga5)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga5ter)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga6)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga7)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga9)
        Me.TabVerPlastica.Controls.Add(Me.LblRiga10)
        Me.TabVerPlastica.Name = "TabVerPlastica"
        Me.TabVerPlastica.TabIndex = 1
        Me.TabVerPlastica.AutoScroll = True
        Me.TabVerPlastica.UseVisualStyleBackColor = True
        Me.TabVerPlastica.Text = "Classification and resistance"
        Me.GrpClassVerPlast.Controls.Add(Me.TblLayoutPanelClassif)
        Me.GrpClassVerPlast.Controls.Add(Me.TblLayoutPanelVerPl1)
        Me.GrpClassVerPlast.Controls.Add(Me.TblLayoutPanelVerPl2)
        Me.GrpClassVerPlast.Controls.Add(Me.LblSiNoVerPlastica)
        Me.GrpClassVerPlast.Location = New System.Drawing.Point(6, 6)
        Me.GrpClassVerPlast.Name = "GrpClassVerPlast"
        Me.GrpClassVerPlast.Size = New System.Drawing.Size(824, 274)
        Me.GrpClassVerPlast.Text = "Classification and plastic resistance"
        Me.TblLayoutPanelClassif.ColumnCount = 4
        Me.TblLayoutPanelClassif.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.TblLayoutPanelClassif.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.TblLayoutPanelClassif.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TblLayoutPanelClassif.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label1, 1, 0)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label2, 2, 0)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label3, 0, 1)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblctrTf, 1, 1)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblClasseTf, 2, 1)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label4, 0, 2)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblctrW, 1, 2)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblClasseW, 2, 2)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label5, 0, 3)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblctrBf, 1, 3)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LBlClasseBf, 2, 3)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label6, 0, 4)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblZpl, 1, 4)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Lblalfa, 2, 4)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Lblpsi, 3, 4)
        Me.TblLayoutPanelClassif.Controls.Add(Me.Label7, 0, 5)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblClasseInt, 1, 5)
        Me.TblLayoutPanelClassif.Controls.Add(Me.LblClasse, 2, 5)
        Me.TblLayoutPanelClassif.RowCount = 6
        Me.TblLayoutPanelClassif.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelClassif.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelClassif.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelClassif.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelClassif.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelClassif.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelClassif.Location = New System.Drawing.Point(8, 20)
        Me.TblLayoutPanelClassif.Name = "TblLayoutPanelClassif"
        Me.TblLayoutPanelClassif.Size = New System.Drawing.Size(361, 144)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 18)
        Me.Label1.Text = "c/t"
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 18)
        Me.Label2.Text = "Class"
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.Text = "Top flange"
        Me.LblctrTf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblctrTf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblctrTf.Name = "LblctrTf"
        Me.LblctrTf.Size = New System.Drawing.Size(117, 18)
        Me.LblClasseTf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblClasseTf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblClasseTf.Name = "LblClasseTf"
        Me.LblClasseTf.Size = New System.Drawing.Size(60, 18)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.Text = "Web"
        Me.LblctrW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblctrW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblctrW.Name = "LblctrW"
        Me.LblctrW.Size = New System.Drawing.Size(117, 18)
        Me.LblClasseW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblClasseW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblClasseW.Name = "LblClasseW"
        Me.LblClasseW.Size = New System.Drawing.Size(60, 18)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 18)
        Me.Label5.Text = "Bottom flange"
        Me.LblctrBf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblctrBf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblctrBf.Name = "LblctrBf"
        Me.LblctrBf.Size = New System.Drawing.Size(117, 18)
        Me.LBlClasseBf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBlClasseBf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBlClasseBf.Name = "LBlClasseBf"
        Me.LBlClasseBf.Size = New System.Drawing.Size(60, 18)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 18)
        Me.Label6.Text = "zpl, α, ψ"
        Me.LblZpl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblZpl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblZpl.Name = "LblZpl"
        Me.LblZpl.Size = New System.Drawing.Size(117, 18)
        Me.Lblalfa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblalfa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblalfa.Name = "Lblalfa"
        Me.Lblalfa.Size = New System.Drawing.Size(60, 18)
        Me.Lblpsi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblpsi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblpsi.Name = "Lblpsi"
        Me.Lblpsi.Size = New System.Drawing.Size(60, 18)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 18)
        Me.Label7.Text = "Section class"
        Me.LblClasseInt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblClasseInt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblClasseInt.Name = "LblClasseInt"
        Me.LblClasseInt.Size = New System.Drawing.Size(117, 18)
        Me.LblClasseInt.Text = "(with axial force)"
        Me.LblClasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblClasse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblClasse.Name = "LblClasse"
        Me.LblClasse.Size = New System.Drawing.Size(60, 18)
        Me.TblLayoutPanelVerPl1.ColumnCount = 6
        Me.TblLayoutPanelVerPl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TblLayoutPanelVerPl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutPanelVerPl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TblLayoutPanelVerPl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutPanelVerPl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TblLayoutPanelVerPl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.LblAzAssiale, 0, 0)
        Me.TblLayoutPanelVerPl1.SetColumnSpan(Me.LblAzAssiale, 6)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.Label12, 0, 1)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.lblNEd, 1, 1)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.Label13, 2, 1)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.lblNRd, 3, 1)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.Label14, 4, 1)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.LblrN, 5, 1)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.LblFlex, 0, 2)
        Me.TblLayoutPanelVerPl1.SetColumnSpan(Me.LblFlex, 6)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.Label15, 0, 3)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.LblMEd, 1, 3)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.Label16, 2, 3)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.LblMRd, 3, 3)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.Label17, 4, 3)
        Me.TblLayoutPanelVerPl1.Controls.Add(Me.LblrM, 5, 3)
        Me.TblLayoutPanelVerPl1.RowCount = 4
        Me.TblLayoutPanelVerPl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl1.Location = New System.Drawing.Point(375, 20)
        Me.TblLayoutPanelVerPl1.Name = "TblLayoutPanelVerPl1"
        Me.TblLayoutPanelVerPl1.Size = New System.Drawing.Size(441, 96)
        Me.LblAzAssiale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblAzAssiale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblAzAssiale.Name = "LblAzAssiale"
        Me.LblAzAssiale.Size = New System.Drawing.Size(435, 18)
        Me.LblAzAssiale.Text = "Axial force"
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 18)
        Me.Label12.Text = "NEd"
        Me.lblNEd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNEd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNEd.Name = "lblNEd"
        Me.lblNEd.Size = New System.Drawing.Size(90, 18)
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 18)
        Me.Label13.Text = "NRd"
        Me.lblNRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNRd.Name = "lblNRd"
        Me.lblNRd.Size = New System.Drawing.Size(90, 18)
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 18)
        Me.Label14.Text = "NEd/NRd"
        Me.LblrN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblrN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblrN.Name = "LblrN"
        Me.LblrN.Size = New System.Drawing.Size(90, 18)
        Me.LblFlex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFlex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblFlex.Name = "LblFlex"
        Me.LblFlex.Size = New System.Drawing.Size(435, 18)
        Me.LblFlex.Text = "Bending"
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 18)
        Me.Label15.Text = "MEd"
        Me.LblMEd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMEd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMEd.Name = "LblMEd"
        Me.LblMEd.Size = New System.Drawing.Size(90, 18)
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 18)
        Me.Label16.Text = "MRd"
        Me.LblMRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMRd.Name = "LblMRd"
        Me.LblMRd.Size = New System.Drawing.Size(90, 18)
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 18)
        Me.Label17.Text = "MEd/MRd"
        Me.LblrM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblrM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblrM.Name = "LblrM"
        Me.LblrM.Size = New System.Drawing.Size(90, 18)
        Me.TblLayoutPanelVerPl2.ColumnCount = 4
        Me.TblLayoutPanelVerPl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TblLayoutPanelVerPl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutPanelVerPl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TblLayoutPanelVerPl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.LblIntNM, 0, 0)
        Me.TblLayoutPanelVerPl2.SetColumnSpan(Me.LblIntNM, 4)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.Label18, 0, 1)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.lblNEd1, 1, 1)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.Label19, 2, 1)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.lblMEd1, 3, 1)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.Label20, 0, 2)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.LblMRd1, 1, 2)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.Label21, 2, 2)
        Me.TblLayoutPanelVerPl2.Controls.Add(Me.LblrM1, 3, 2)
        Me.TblLayoutPanelVerPl2.RowCount = 3
        Me.TblLayoutPanelVerPl2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutPanelVerPl2.Location = New System.Drawing.Point(8, 170)
        Me.TblLayoutPanelVerPl2.Name = "TblLayoutPanelVerPl2"
        Me.TblLayoutPanelVerPl2.Size = New System.Drawing.Size(331, 72)
        Me.LblIntNM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblIntNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIntNM.Name = "LblIntNM"
        Me.LblIntNM.Size = New System.Drawing.Size(325, 18)
        Me.LblIntNM.Text = "Bending with axial force"
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 18)
        Me.Label18.Text = "NEd"
        Me.lblNEd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNEd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNEd1.Name = "lblNEd1"
        Me.lblNEd1.Size = New System.Drawing.Size(90, 18)
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 18)
        Me.Label19.Text = "MEd"
        Me.lblMEd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMEd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMEd1.Name = "lblMEd1"
        Me.lblMEd1.Size = New System.Drawing.Size(90, 18)
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 18)
        Me.Label20.Text = "MN,Rd"
        Me.LblMRd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMRd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMRd1.Name = "LblMRd1"
        Me.LblMRd1.Size = New System.Drawing.Size(90, 18)
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 18)
        Me.Label21.Text = "MEd/MN,Rd"
        Me.LblrM1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblrM1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblrM1.Name = "LblrM1"
        Me.LblrM1.Size = New System.Drawing.Size(90, 18)
        Me.LblSiNoVerPlastica.Location = New System.Drawing.Point(8, 248)
        Me.LblSiNoVerPlastica.Name = "LblSiNoVerPlastica"
        Me.LblSiNoVerPlastica.Size = New System.Drawing.Size(482, 18)
        Me.LblChkVerPlastica.Location = New System.Drawing.Point(6, 286)
        Me.LblChkVerPlastica.Name = "LblChkVerPlastica"
        Me.LblChkVerPlastica.Size = New System.Drawing.Size(482, 18)
        Me.LblInfoClasseFase1.Location = New System.Drawing.Point(6, 310)
        Me.LblInfoClasseFase1.Name = "LblInfoClasseFase1"
        Me.LblInfoClasseFase1.Size = New System.Drawing.Size(561, 18)
        Me.LblRiga0.Location = New System.Drawing.Point(6, 334)
        Me.LblRiga0.Name = "LblRiga0"
        Me.LblRiga0.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga1.Location = New System.Drawing.Point(6, 358)
        Me.LblRiga1.Name = "LblRiga1"
        Me.LblRiga1.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga2.Location = New System.Drawing.Point(6, 382)
        Me.LblRiga2.Name = "LblRiga2"
        Me.LblRiga2.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga5.Location = New System.Drawing.Point(6, 406)
        Me.LblRiga5.Name = "LblRiga5"
        Me.LblRiga5.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga5ter.Location = New System.Drawing.Point(6, 430)
        Me.LblRiga5ter.Name = "LblRiga5ter"
        Me.LblRiga5ter.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga6.Location = New System.Drawing.Point(6, 454)
        Me.LblRiga6.Name = "LblRiga6"
        Me.LblRiga6.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga7.Location = New System.Drawing.Point(6, 478)
        Me.LblRiga7.Name = "LblRiga7"
        Me.LblRiga7.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga9.Location = New System.Drawing.Point(6, 502)
        Me.LblRiga9.Name = "LblRiga9"
        Me.LblRiga9.Size = New System.Drawing.Size(877, 18)
        Me.LblRiga10.Location = New System.Drawing.Point(6, 526)
        Me.LblRiga10.Name = "LblRiga10"
        Me.LblRiga10.Size = New System.Drawing.Size(877, 18)
        Me.TabCarGeom2.Controls.Add(Me.GrbCarattGeom)
        Me.TabCarGeom2.Controls.Add(Me.PicDiagrammaPL)
        Me.TabCarGeom2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabCarGeom2.Controls.Add(Me.GroupBox8)
        Me.TabCarGeom2.Controls.Add(Me.GroupBox9)
        Me.TabCarGeom2.Name = "TabCarGeom2"
        Me.TabCarGeom2.TabIndex = 2
        Me.TabCarGeom2.AutoScroll = True
        Me.TabCarGeom2.UseVisualStyleBackColor = True
        Me.TabCarGeom2.Text = "Section properties"
        Me.GrbCarattGeom.Controls.Add(Me.OptIsLorde)
        Me.GrbCarattGeom.Controls.Add(Me.OptIsEfficaci)
        Me.GrbCarattGeom.Controls.Add(Me.DGVCarattGeometriche)
        Me.GrbCarattGeom.Location = New System.Drawing.Point(6, 6)
        Me.GrbCarattGeom.Name = "GrbCarattGeom"
        Me.GrbCarattGeom.Size = New System.Drawing.Size(456, 474)
        Me.GrbCarattGeom.Text = "Section properties"
        Me.OptIsLorde.Location = New System.Drawing.Point(8, 20)
        Me.OptIsLorde.Name = "OptIsLorde"
        Me.OptIsLorde.Size = New System.Drawing.Size(61, 20)
        Me.OptIsLorde.TabIndex = 0
        Me.OptIsLorde.Text = "Gross"
        Me.OptIsEfficaci.Location = New System.Drawing.Point(75, 20)
        Me.OptIsEfficaci.Name = "OptIsEfficaci"
        Me.OptIsEfficaci.Size = New System.Drawing.Size(82, 20)
        Me.OptIsEfficaci.TabIndex = 1
        Me.OptIsEfficaci.Text = "Effective"
        Me.DGVCarattGeometriche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCarattGeometriche.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn20, Me.F1, Me.F2a, Me.F2b, Me.F2c, Me.F3, Me.Column9})
        Me.DGVCarattGeometriche.ContextMenuStrip = Me.CMnuCarGeom
        Me.DGVCarattGeometriche.RowHeadersWidth = 24
        Me.DGVCarattGeometriche.Location = New System.Drawing.Point(8, 46)
        Me.DGVCarattGeometriche.Name = "DGVCarattGeometriche"
        Me.DGVCarattGeometriche.Size = New System.Drawing.Size(440, 420)
        Me.DGVCarattGeometriche.TabIndex = 2
        Me.PicDiagrammaPL.Location = New System.Drawing.Point(468, 6)
        Me.PicDiagrammaPL.Name = "PicDiagrammaPL"
        Me.PicDiagrammaPL.Size = New System.Drawing.Size(510, 360)
        Me.PicDiagrammaPL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 413.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label46, 0, 2)
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(468, 372)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(413, 72)
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(407, 18)
        Me.Label44.Text = "Section with effective widths (red: parts removed by buckling)"
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(407, 18)
        Me.Label45.Text = "Stress diagram of the combination (blue)"
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(407, 18)
        Me.Label46.Text = "Neutral axis (dashed red)"
        Me.GroupBox8.Controls.Add(Me.DGVDepLocGlob)
        Me.GroupBox8.Controls.Add(Me.TblLayoutPanRhocCsi)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 486)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(456, 216)
        Me.GroupBox8.Text = "Effective compressed parts, local and global buckling"
        Me.DGVDepLocGlob.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDepLocGlob.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.DGVDepLocGlob.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVDepLocGlob.RowHeadersWidth = 24
        Me.DGVDepLocGlob.Location = New System.Drawing.Point(8, 20)
        Me.DGVDepLocGlob.Name = "DGVDepLocGlob"
        Me.DGVDepLocGlob.Size = New System.Drawing.Size(440, 130)
        Me.DGVDepLocGlob.TabIndex = 0
        Me.TblLayoutPanRhocCsi.ColumnCount = 3
        Me.TblLayoutPanRhocCsi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TblLayoutPanRhocCsi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TblLayoutPanRhocCsi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TblLayoutPanRhocCsi.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TblLayoutPanRhocCsi.Controls.Add(Me.Label47, 1, 0)
        Me.TblLayoutPanRhocCsi.Controls.Add(Me.LblRhoC, 2, 0)
        Me.TblLayoutPanRhocCsi.Controls.Add(Me.PictureBox3, 0, 1)
        Me.TblLayoutPanRhocCsi.Controls.Add(Me.Label48, 1, 1)
        Me.TblLayoutPanRhocCsi.Controls.Add(Me.LblCsi, 2, 1)
        Me.TblLayoutPanRhocCsi.RowCount = 2
        Me.TblLayoutPanRhocCsi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TblLayoutPanRhocCsi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TblLayoutPanRhocCsi.Location = New System.Drawing.Point(8, 156)
        Me.TblLayoutPanRhocCsi.Name = "TblLayoutPanRhocCsi"
        Me.TblLayoutPanRhocCsi.Size = New System.Drawing.Size(124, 52)
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 20)
        Me.Label47.Text = "ρc"
        Me.LblRhoC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblRhoC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblRhoC.Name = "LblRhoC"
        Me.LblRhoC.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(24, 20)
        Me.Label48.Text = "ξ"
        Me.LblCsi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCsi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCsi.Name = "LblCsi"
        Me.LblCsi.Size = New System.Drawing.Size(58, 20)
        Me.GroupBox9.Controls.Add(Me.DGVDepCompless)
        Me.GroupBox9.Location = New System.Drawing.Point(468, 486)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(456, 128)
        Me.GroupBox9.Text = "Areas removed from the section"
        Me.DGVDepCompless.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDepCompless.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Comp, Me.A, Me.zG, Me.Jy})
        Me.DGVDepCompless.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVDepCompless.RowHeadersWidth = 24
        Me.DGVDepCompless.Location = New System.Drawing.Point(8, 20)
        Me.DGVDepCompless.Name = "DGVDepCompless"
        Me.DGVDepCompless.Size = New System.Drawing.Size(440, 100)
        Me.DGVDepCompless.TabIndex = 0
        Me.TabCarGeom0.Controls.Add(Me.GroupBox1)
        Me.TabCarGeom0.Controls.Add(Me.GroupBox2)
        Me.TabCarGeom0.Controls.Add(Me.GroupBox13)
        Me.TabCarGeom0.Controls.Add(Me.GroupBox14)
        Me.TabCarGeom0.Name = "TabCarGeom0"
        Me.TabCarGeom0.TabIndex = 3
        Me.TabCarGeom0.AutoScroll = True
        Me.TabCarGeom0.UseVisualStyleBackColor = True
        Me.TabCarGeom0.Text = "Flange panels"
        Me.GroupBox1.Controls.Add(Me.DGVCoeffBuckFlange)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(956, 178)
        Me.GroupBox1.Text = "Flanges: local buckling and shear lag"
        Me.DGVCoeffBuckFlange.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCoeffBuckFlange.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Componente, Me.c, Me.t, Me.lambdap, Me.rho, Me.Aceff, Me.BetaShLag, Me.AeffShlBuck})
        Me.DGVCoeffBuckFlange.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVCoeffBuckFlange.RowHeadersWidth = 24
        Me.DGVCoeffBuckFlange.Location = New System.Drawing.Point(8, 20)
        Me.DGVCoeffBuckFlange.Name = "DGVCoeffBuckFlange"
        Me.DGVCoeffBuckFlange.Size = New System.Drawing.Size(940, 150)
        Me.DGVCoeffBuckFlange.TabIndex = 0
        Me.GroupBox2.Controls.Add(Me.LblInfoSubPanel)
        Me.GroupBox2.Controls.Add(Me.DGVSubPanelsFlange)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 190)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(466, 252)
        Me.GroupBox2.Text = "Sub-panels of the stiffened flanges"
        Me.LblInfoSubPanel.Location = New System.Drawing.Point(8, 20)
        Me.LblInfoSubPanel.Name = "LblInfoSubPanel"
        Me.LblInfoSubPanel.Size = New System.Drawing.Size(435, 18)
        Me.DGVSubPanelsFlange.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSubPanelsFlange.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.SubPI, Me.SubPII, Me.SubPIII, Me.SubPIV, Me.SubPV, Me.SubPVI, Me.SubPVII})
        Me.DGVSubPanelsFlange.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVSubPanelsFlange.RowHeadersWidth = 24
        Me.DGVSubPanelsFlange.Location = New System.Drawing.Point(8, 44)
        Me.DGVSubPanelsFlange.Name = "DGVSubPanelsFlange"
        Me.DGVSubPanelsFlange.Size = New System.Drawing.Size(450, 200)
        Me.DGVSubPanelsFlange.TabIndex = 1
        Me.GroupBox13.Controls.Add(Me.LblInfoSubPanel1)
        Me.GroupBox13.Controls.Add(Me.DGVStiffFlange)
        Me.GroupBox13.Location = New System.Drawing.Point(478, 190)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(466, 252)
        Me.GroupBox13.Text = "Longitudinal stiffeners of the flanges"
        Me.LblInfoSubPanel1.Location = New System.Drawing.Point(8, 20)
        Me.LblInfoSubPanel1.Name = "LblInfoSubPanel1"
        Me.LblInfoSubPanel1.Size = New System.Drawing.Size(435, 18)
        Me.DGVStiffFlange.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVStiffFlange.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.TopSX, Me.TopDX, Me.BotSX, Me.BotDX})
        Me.DGVStiffFlange.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVStiffFlange.RowHeadersWidth = 24
        Me.DGVStiffFlange.Location = New System.Drawing.Point(8, 44)
        Me.DGVStiffFlange.Name = "DGVStiffFlange"
        Me.DGVStiffFlange.Size = New System.Drawing.Size(450, 200)
        Me.DGVStiffFlange.TabIndex = 1
        Me.GroupBox14.Controls.Add(Me.LblInfoSubPanel2)
        Me.GroupBox14.Controls.Add(Me.DGVPlateColumnFlange)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 448)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(466, 252)
        Me.GroupBox14.Text = "Plate and column behaviour of the flanges"
        Me.LblInfoSubPanel2.Location = New System.Drawing.Point(8, 20)
        Me.LblInfoSubPanel2.Name = "LblInfoSubPanel2"
        Me.LblInfoSubPanel2.Size = New System.Drawing.Size(435, 18)
        Me.DGVPlateColumnFlange.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPlateColumnFlange.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33})
        Me.DGVPlateColumnFlange.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVPlateColumnFlange.RowHeadersWidth = 24
        Me.DGVPlateColumnFlange.Location = New System.Drawing.Point(8, 44)
        Me.DGVPlateColumnFlange.Name = "DGVPlateColumnFlange"
        Me.DGVPlateColumnFlange.Size = New System.Drawing.Size(450, 200)
        Me.DGVPlateColumnFlange.TabIndex = 1
        Me.TabCarGeom1.Controls.Add(Me.GroupBox3)
        Me.TabCarGeom1.Controls.Add(Me.GroupBox4)
        Me.TabCarGeom1.Controls.Add(Me.GroupBox5)
        Me.TabCarGeom1.Controls.Add(Me.GroupBox6)
        Me.TabCarGeom1.Controls.Add(Me.GroupBox7)
        Me.TabCarGeom1.Name = "TabCarGeom1"
        Me.TabCarGeom1.TabIndex = 4
        Me.TabCarGeom1.AutoScroll = True
        Me.TabCarGeom1.UseVisualStyleBackColor = True
        Me.TabCarGeom1.Text = "Web panels"
        Me.GroupBox3.Controls.Add(Me.DGVPannelli)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(486, 418)
        Me.GroupBox3.Text = "Web panel and sub-panels"
        Me.DGVPannelli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPannelli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Label, Me.WebPanel, Me.Column1, Me.Column2, Me.Column3})
        Me.DGVPannelli.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVPannelli.RowHeadersWidth = 24
        Me.DGVPannelli.Location = New System.Drawing.Point(8, 20)
        Me.DGVPannelli.Name = "DGVPannelli"
        Me.DGVPannelli.Size = New System.Drawing.Size(470, 390)
        Me.DGVPannelli.TabIndex = 0
        Me.GroupBox4.Controls.Add(Me.DGVParteCompRibsEscl)
        Me.GroupBox4.Location = New System.Drawing.Point(498, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(486, 198)
        Me.GroupBox4.Text = "Compressed part of the web"
        Me.DGVParteCompRibsEscl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParteCompRibsEscl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.DGVParteCompRibsEscl.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVParteCompRibsEscl.RowHeadersWidth = 24
        Me.DGVParteCompRibsEscl.Location = New System.Drawing.Point(8, 20)
        Me.DGVParteCompRibsEscl.Name = "DGVParteCompRibsEscl"
        Me.DGVParteCompRibsEscl.Size = New System.Drawing.Size(470, 170)
        Me.DGVParteCompRibsEscl.TabIndex = 0
        Me.GroupBox5.Controls.Add(Me.DGVDepurInstLocale)
        Me.GroupBox5.Location = New System.Drawing.Point(498, 210)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(486, 198)
        Me.GroupBox5.Text = "Compressed part after local buckling"
        Me.DGVDepurInstLocale.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDepurInstLocale.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.DGVDepurInstLocale.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVDepurInstLocale.RowHeadersWidth = 24
        Me.DGVDepurInstLocale.Location = New System.Drawing.Point(8, 20)
        Me.DGVDepurInstLocale.Name = "DGVDepurInstLocale"
        Me.DGVDepurInstLocale.Size = New System.Drawing.Size(470, 170)
        Me.DGVDepurInstLocale.TabIndex = 0
        Me.GroupBox6.Controls.Add(Me.DGVGlobaleRibs)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 430)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(486, 268)
        Me.GroupBox6.Text = "Stiffeners of the web"
        Me.DGVGlobaleRibs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGlobaleRibs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.DGVGlobaleRibs.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVGlobaleRibs.RowHeadersWidth = 24
        Me.DGVGlobaleRibs.Location = New System.Drawing.Point(8, 20)
        Me.DGVGlobaleRibs.Name = "DGVGlobaleRibs"
        Me.DGVGlobaleRibs.Size = New System.Drawing.Size(470, 240)
        Me.DGVGlobaleRibs.TabIndex = 0
        Me.GroupBox7.Controls.Add(Me.DGVCoeffInstGlobale)
        Me.GroupBox7.Location = New System.Drawing.Point(498, 430)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(486, 158)
        Me.GroupBox7.Text = "Global buckling of the stiffened web"
        Me.DGVCoeffInstGlobale.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCoeffInstGlobale.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19})
        Me.DGVCoeffInstGlobale.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVCoeffInstGlobale.RowHeadersWidth = 24
        Me.DGVCoeffInstGlobale.Location = New System.Drawing.Point(8, 20)
        Me.DGVCoeffInstGlobale.Name = "DGVCoeffInstGlobale"
        Me.DGVCoeffInstGlobale.Size = New System.Drawing.Size(470, 130)
        Me.DGVCoeffInstGlobale.TabIndex = 0
        Me.TabMplN.Controls.Add(Me.GrafMplN)
        Me.TabMplN.Controls.Add(Me.CmdUnZoom)
        Me.TabMplN.Controls.Add(Me.LblSezIntera)
        Me.TabMplN.Controls.Add(Me.DGVMpl)
        Me.TabMplN.Controls.Add(Me.LblSoloFlange)
        Me.TabMplN.Controls.Add(Me.DGVMplf)
        Me.TabMplN.Name = "TabMplN"
        Me.TabMplN.TabIndex = 5
        Me.TabMplN.AutoScroll = True
        Me.TabMplN.UseVisualStyleBackColor = True
        Me.TabMplN.Text = "M-N domain"
        Me.GrafMplN.Location = New System.Drawing.Point(6, 6)
        Me.GrafMplN.Name = "GrafMplN"
        Me.GrafMplN.Size = New System.Drawing.Size(650, 600)
        Me.CmdUnZoom.Location = New System.Drawing.Point(6, 612)
        Me.CmdUnZoom.Name = "CmdUnZoom"
        Me.CmdUnZoom.Size = New System.Drawing.Size(75, 23)
        Me.CmdUnZoom.TabIndex = 1
        Me.CmdUnZoom.Text = "Unzoom"
        Me.LblSezIntera.Location = New System.Drawing.Point(662, 6)
        Me.LblSezIntera.Name = "LblSezIntera"
        Me.LblSezIntera.Size = New System.Drawing.Size(300, 18)
        Me.LblSezIntera.Text = "Whole section: Mpl,Rd"
        Me.DGVMpl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVMpl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NDataGridViewTextBoxColumn1, Me.MDataGridViewTextBoxColumn1, Me.ZplDataGridViewTextBoxColumn})
        Me.DGVMpl.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVMpl.AutoGenerateColumns = False
        Me.DGVMpl.AllowUserToAddRows = False
        Me.DGVMpl.DataSource = Me.COutputMplBindingSource
        Me.DGVMpl.ReadOnly = True
        Me.DGVMpl.RowHeadersWidth = 24
        Me.DGVMpl.Location = New System.Drawing.Point(662, 30)
        Me.DGVMpl.Name = "DGVMpl"
        Me.DGVMpl.Size = New System.Drawing.Size(300, 280)
        Me.DGVMpl.TabIndex = 3
        Me.LblSoloFlange.Location = New System.Drawing.Point(662, 316)
        Me.LblSoloFlange.Name = "LblSoloFlange"
        Me.LblSoloFlange.Size = New System.Drawing.Size(300, 18)
        Me.LblSoloFlange.Text = "Flanges only: Mf,Rd"
        Me.DGVMplf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVMplf.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.DGVMplf.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVMplf.AutoGenerateColumns = False
        Me.DGVMplf.AllowUserToAddRows = False
        Me.DGVMplf.DataSource = Me.COutputMplFBindingSource
        Me.DGVMplf.ReadOnly = True
        Me.DGVMplf.RowHeadersWidth = 24
        Me.DGVMplf.Location = New System.Drawing.Point(662, 340)
        Me.DGVMplf.Name = "DGVMplf"
        Me.DGVMplf.Size = New System.Drawing.Size(300, 280)
        Me.DGVMplf.TabIndex = 5
        Me.TabTaglio.Controls.Add(Me.GrpShearBuklingChk)
        Me.TabTaglio.Controls.Add(Me.GrpShearBukling)
        Me.TabTaglio.Controls.Add(Me.GrbTaglioPlastico)
        Me.TabTaglio.Controls.Add(Me.GrbVerTaglio)
        Me.TabTaglio.Controls.Add(Me.GrpInterazioneTaglioMomento)
        Me.TabTaglio.Name = "TabTaglio"
        Me.TabTaglio.TabIndex = 6
        Me.TabTaglio.AutoScroll = True
        Me.TabTaglio.UseVisualStyleBackColor = True
        Me.TabTaglio.Text = "Shear"
        Me.GrpShearBuklingChk.Controls.Add(Me.TblLayoutShearBuck1)
        Me.GrpShearBuklingChk.Location = New System.Drawing.Point(6, 6)
        Me.GrpShearBuklingChk.Name = "GrpShearBuklingChk"
        Me.GrpShearBuklingChk.Size = New System.Drawing.Size(479, 128)
        Me.GrpShearBuklingChk.Text = "Need of a shear buckling check"
        Me.TblLayoutShearBuck1.ColumnCount = 4
        Me.TblLayoutShearBuck1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 181.0!))
        Me.TblLayoutShearBuck1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TblLayoutShearBuck1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.TblLayoutShearBuck1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TblLayoutShearBuck1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TblLayoutShearBuck1.Controls.Add(Me.Lblhtratio, 1, 0)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblChkShBuckSymb, 2, 0)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblChkShBuck, 3, 0)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblNeedShearBuck, 0, 1)
        Me.TblLayoutShearBuck1.SetColumnSpan(Me.LblNeedShearBuck, 4)
        Me.TblLayoutShearBuck1.Controls.Add(Me.Lblahratio, 0, 2)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblEta, 1, 2)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblEpsaw, 2, 2)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblKtau, 0, 3)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblKtausl, 1, 3)
        Me.TblLayoutShearBuck1.Controls.Add(Me.LblIsl, 2, 3)
        Me.TblLayoutShearBuck1.SetColumnSpan(Me.LblIsl, 2)
        Me.TblLayoutShearBuck1.RowCount = 4
        Me.TblLayoutShearBuck1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutShearBuck1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutShearBuck1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutShearBuck1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutShearBuck1.Location = New System.Drawing.Point(8, 20)
        Me.TblLayoutShearBuck1.Name = "TblLayoutShearBuck1"
        Me.TblLayoutShearBuck1.Size = New System.Drawing.Size(463, 100)
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(171, 18)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Lblhtratio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblhtratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblhtratio.Name = "Lblhtratio"
        Me.Lblhtratio.Size = New System.Drawing.Size(105, 22)
        Me.LblChkShBuckSymb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblChkShBuckSymb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblChkShBuckSymb.Name = "LblChkShBuckSymb"
        Me.LblChkShBuckSymb.Size = New System.Drawing.Size(91, 22)
        Me.LblChkShBuck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblChkShBuck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblChkShBuck.Name = "LblChkShBuck"
        Me.LblChkShBuck.Size = New System.Drawing.Size(68, 22)
        Me.LblNeedShearBuck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNeedShearBuck.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblNeedShearBuck.Name = "LblNeedShearBuck"
        Me.LblNeedShearBuck.Size = New System.Drawing.Size(457, 18)
        Me.Lblahratio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblahratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblahratio.Name = "Lblahratio"
        Me.Lblahratio.Size = New System.Drawing.Size(175, 18)
        Me.LblEta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEta.Name = "LblEta"
        Me.LblEta.Size = New System.Drawing.Size(105, 18)
        Me.LblEpsaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEpsaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEpsaw.Name = "LblEpsaw"
        Me.LblEpsaw.Size = New System.Drawing.Size(91, 18)
        Me.LblKtau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblKtau.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblKtau.Name = "LblKtau"
        Me.LblKtau.Size = New System.Drawing.Size(175, 18)
        Me.LblKtausl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblKtausl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblKtausl.Name = "LblKtausl"
        Me.LblKtausl.Size = New System.Drawing.Size(105, 18)
        Me.LblIsl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblIsl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblIsl.Name = "LblIsl"
        Me.LblIsl.Size = New System.Drawing.Size(165, 18)
        Me.GrpShearBukling.Controls.Add(Me.TblLayoutShearBuck2)
        Me.GrpShearBukling.Location = New System.Drawing.Point(6, 140)
        Me.GrpShearBukling.Name = "GrpShearBukling"
        Me.GrpShearBukling.Size = New System.Drawing.Size(522, 198)
        Me.GrpShearBukling.Text = "Shear buckling resistance"
        Me.TblLayoutShearBuck2.ColumnCount = 3
        Me.TblLayoutShearBuck2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 176.0!))
        Me.TblLayoutShearBuck2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 166.0!))
        Me.TblLayoutShearBuck2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TblLayoutShearBuck2.Controls.Add(Me.PicVbRd, 0, 0)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblVbRd, 1, 0)
        Me.TblLayoutShearBuck2.Controls.Add(Me.Lblchiw, 2, 0)
        Me.TblLayoutShearBuck2.Controls.Add(Me.PicVbwRd, 0, 1)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblVbwRd, 1, 1)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblTaucr, 2, 1)
        Me.TblLayoutShearBuck2.Controls.Add(Me.PicVbfRd, 0, 2)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblVbfRd, 1, 2)
        Me.TblLayoutShearBuck2.Controls.Add(Me.Lblc, 2, 2)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblLambdaw, 0, 3)
        Me.TblLayoutShearBuck2.SetColumnSpan(Me.LblLambdaw, 3)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblMEdsh, 0, 4)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblMfRd, 1, 4)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblMeMfratio, 2, 4)
        Me.TblLayoutShearBuck2.Controls.Add(Me.LblRigidEndPost, 0, 5)
        Me.TblLayoutShearBuck2.SetColumnSpan(Me.LblRigidEndPost, 3)
        Me.TblLayoutShearBuck2.RowCount = 6
        Me.TblLayoutShearBuck2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutShearBuck2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutShearBuck2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutShearBuck2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TblLayoutShearBuck2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutShearBuck2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutShearBuck2.Location = New System.Drawing.Point(8, 20)
        Me.TblLayoutShearBuck2.Name = "TblLayoutShearBuck2"
        Me.TblLayoutShearBuck2.Size = New System.Drawing.Size(506, 170)
        Me.PicVbRd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PicVbRd.Name = "PicVbRd"
        Me.PicVbRd.Size = New System.Drawing.Size(39, 18)
        Me.PicVbRd.Image = CType(resources.GetObject("PicVbRd.Image"), System.Drawing.Image)
        Me.PicVbRd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblVbRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVbRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVbRd.Name = "LblVbRd"
        Me.LblVbRd.Size = New System.Drawing.Size(160, 22)
        Me.Lblchiw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblchiw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblchiw.Name = "Lblchiw"
        Me.Lblchiw.Size = New System.Drawing.Size(158, 22)
        Me.PicVbwRd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PicVbwRd.Name = "PicVbwRd"
        Me.PicVbwRd.Size = New System.Drawing.Size(50, 18)
        Me.PicVbwRd.Image = CType(resources.GetObject("PicVbwRd.Image"), System.Drawing.Image)
        Me.PicVbwRd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblVbwRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVbwRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVbwRd.Name = "LblVbwRd"
        Me.LblVbwRd.Size = New System.Drawing.Size(160, 22)
        Me.LblTaucr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTaucr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTaucr.Name = "LblTaucr"
        Me.LblTaucr.Size = New System.Drawing.Size(158, 22)
        Me.PicVbfRd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PicVbfRd.Name = "PicVbfRd"
        Me.PicVbfRd.Size = New System.Drawing.Size(44, 18)
        Me.PicVbfRd.Image = CType(resources.GetObject("PicVbfRd.Image"), System.Drawing.Image)
        Me.PicVbfRd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblVbfRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVbfRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVbfRd.Name = "LblVbfRd"
        Me.LblVbfRd.Size = New System.Drawing.Size(160, 22)
        Me.Lblc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblc.Name = "Lblc"
        Me.Lblc.Size = New System.Drawing.Size(158, 22)
        Me.LblLambdaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblLambdaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblLambdaw.Name = "LblLambdaw"
        Me.LblLambdaw.Size = New System.Drawing.Size(500, 32)
        Me.LblMEdsh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMEdsh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMEdsh.Name = "LblMEdsh"
        Me.LblMEdsh.Size = New System.Drawing.Size(170, 18)
        Me.LblMfRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMfRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMfRd.Name = "LblMfRd"
        Me.LblMfRd.Size = New System.Drawing.Size(160, 18)
        Me.LblMeMfratio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMeMfratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMeMfratio.Name = "LblMeMfratio"
        Me.LblMeMfratio.Size = New System.Drawing.Size(158, 18)
        Me.LblRigidEndPost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblRigidEndPost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblRigidEndPost.Name = "LblRigidEndPost"
        Me.LblRigidEndPost.Size = New System.Drawing.Size(500, 18)
        Me.GrbTaglioPlastico.Controls.Add(Me.TblLayoutTaglioPlastico)
        Me.GrbTaglioPlastico.Location = New System.Drawing.Point(534, 6)
        Me.GrbTaglioPlastico.Name = "GrbTaglioPlastico"
        Me.GrbTaglioPlastico.Size = New System.Drawing.Size(264, 80)
        Me.GrbTaglioPlastico.Text = "Plastic shear resistance"
        Me.TblLayoutTaglioPlastico.ColumnCount = 2
        Me.TblLayoutTaglioPlastico.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TblLayoutTaglioPlastico.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TblLayoutTaglioPlastico.Controls.Add(Me.PictureBox5, 0, 0)
        Me.TblLayoutTaglioPlastico.Controls.Add(Me.LblVplRd, 1, 0)
        Me.TblLayoutTaglioPlastico.Controls.Add(Me.Lblfyaw, 0, 1)
        Me.TblLayoutTaglioPlastico.Controls.Add(Me.LblGammaM0, 1, 1)
        Me.TblLayoutTaglioPlastico.RowCount = 2
        Me.TblLayoutTaglioPlastico.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutTaglioPlastico.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayoutTaglioPlastico.Location = New System.Drawing.Point(8, 20)
        Me.TblLayoutTaglioPlastico.Name = "TblLayoutTaglioPlastico"
        Me.TblLayoutTaglioPlastico.Size = New System.Drawing.Size(248, 52)
        Me.PictureBox5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(55, 18)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblVplRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVplRd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVplRd.Name = "LblVplRd"
        Me.LblVplRd.Size = New System.Drawing.Size(112, 22)
        Me.Lblfyaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lblfyaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblfyaw.Name = "Lblfyaw"
        Me.Lblfyaw.Size = New System.Drawing.Size(124, 18)
        Me.LblGammaM0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblGammaM0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblGammaM0.Name = "LblGammaM0"
        Me.LblGammaM0.Size = New System.Drawing.Size(112, 18)
        Me.GrbVerTaglio.Controls.Add(Me.TblVerificaTaglio)
        Me.GrbVerTaglio.Location = New System.Drawing.Point(534, 92)
        Me.GrbVerTaglio.Name = "GrbVerTaglio"
        Me.GrbVerTaglio.Size = New System.Drawing.Size(432, 94)
        Me.GrbVerTaglio.Text = "Shear check"
        Me.TblVerificaTaglio.ColumnCount = 2
        Me.TblVerificaTaglio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 186.0!))
        Me.TblVerificaTaglio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 230.0!))
        Me.TblVerificaTaglio.Controls.Add(Me.PicVRd, 0, 0)
        Me.TblVerificaTaglio.Controls.Add(Me.LblEta3, 1, 0)
        Me.TblVerificaTaglio.RowCount = 1
        Me.TblVerificaTaglio.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TblVerificaTaglio.Location = New System.Drawing.Point(8, 20)
        Me.TblVerificaTaglio.Name = "TblVerificaTaglio"
        Me.TblVerificaTaglio.Size = New System.Drawing.Size(416, 66)
        Me.PicVRd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicVRd.Name = "PicVRd"
        Me.PicVRd.Size = New System.Drawing.Size(180, 60)
        Me.PicVRd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LblEta3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEta3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEta3.Name = "LblEta3"
        Me.LblEta3.Size = New System.Drawing.Size(224, 60)
        Me.GrpInterazioneTaglioMomento.Controls.Add(Me.TblInterazioneVM)
        Me.GrpInterazioneTaglioMomento.Controls.Add(Me.TblLayoutEta1)
        Me.GrpInterazioneTaglioMomento.Controls.Add(Me.TblChekInterazioneVM)
        Me.GrpInterazioneTaglioMomento.Location = New System.Drawing.Point(534, 192)
        Me.GrpInterazioneTaglioMomento.Name = "GrpInterazioneTaglioMomento"
        Me.GrpInterazioneTaglioMomento.Size = New System.Drawing.Size(386, 266)
        Me.GrpInterazioneTaglioMomento.Text = "Shear and bending interaction"
        Me.TblInterazioneVM.ColumnCount = 2
        Me.TblInterazioneVM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TblInterazioneVM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 283.0!))
        Me.TblInterazioneVM.Controls.Add(Me.PicMedMfplratio, 0, 0)
        Me.TblInterazioneVM.Controls.Add(Me.LblMedMfplratio, 1, 0)
        Me.TblInterazioneVM.Controls.Add(Me.PictureBox9, 0, 1)
        Me.TblInterazioneVM.Controls.Add(Me.LblEta3sg, 1, 1)
        Me.TblInterazioneVM.Controls.Add(Me.LblSiNoInterazioneVM, 0, 2)
        Me.TblInterazioneVM.SetColumnSpan(Me.LblSiNoInterazioneVM, 2)
        Me.TblInterazioneVM.RowCount = 3
        Me.TblInterazioneVM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblInterazioneVM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblInterazioneVM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblInterazioneVM.Location = New System.Drawing.Point(8, 20)
        Me.TblInterazioneVM.Name = "TblInterazioneVM"
        Me.TblInterazioneVM.Size = New System.Drawing.Size(370, 80)
        Me.PicMedMfplratio.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PicMedMfplratio.Name = "PicMedMfplratio"
        Me.PicMedMfplratio.Size = New System.Drawing.Size(77, 18)
        Me.PicMedMfplratio.Image = CType(resources.GetObject("PicMedMfplratio.Image"), System.Drawing.Image)
        Me.PicMedMfplratio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblMedMfplratio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMedMfplratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblMedMfplratio.Name = "LblMedMfplratio"
        Me.LblMedMfplratio.Size = New System.Drawing.Size(277, 22)
        Me.PictureBox9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(36, 18)
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblEta3sg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEta3sg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEta3sg.Name = "LblEta3sg"
        Me.LblEta3sg.Size = New System.Drawing.Size(277, 22)
        Me.LblSiNoInterazioneVM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblSiNoInterazioneVM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSiNoInterazioneVM.Name = "LblSiNoInterazioneVM"
        Me.LblSiNoInterazioneVM.Size = New System.Drawing.Size(364, 18)
        Me.TblLayoutEta1.ColumnCount = 2
        Me.TblLayoutEta1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 166.0!))
        Me.TblLayoutEta1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TblLayoutEta1.Controls.Add(Me.PicEta1, 0, 0)
        Me.TblLayoutEta1.Controls.Add(Me.LblEta1sg, 1, 0)
        Me.TblLayoutEta1.RowCount = 1
        Me.TblLayoutEta1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TblLayoutEta1.Location = New System.Drawing.Point(8, 106)
        Me.TblLayoutEta1.Name = "TblLayoutEta1"
        Me.TblLayoutEta1.Size = New System.Drawing.Size(230, 56)
        Me.PicEta1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicEta1.Name = "PicEta1"
        Me.PicEta1.Size = New System.Drawing.Size(160, 50)
        Me.PicEta1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LblEta1sg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEta1sg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEta1sg.Name = "LblEta1sg"
        Me.LblEta1sg.Size = New System.Drawing.Size(58, 50)
        Me.TblChekInterazioneVM.ColumnCount = 2
        Me.TblChekInterazioneVM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 206.0!))
        Me.TblChekInterazioneVM.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TblChekInterazioneVM.Controls.Add(Me.PicInteraz, 0, 0)
        Me.TblChekInterazioneVM.Controls.Add(Me.LblInterazValue, 1, 0)
        Me.TblChekInterazioneVM.Controls.Add(Me.LblEsitoInteraz, 0, 1)
        Me.TblChekInterazioneVM.SetColumnSpan(Me.LblEsitoInteraz, 2)
        Me.TblChekInterazioneVM.RowCount = 2
        Me.TblChekInterazioneVM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TblChekInterazioneVM.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblChekInterazioneVM.Location = New System.Drawing.Point(8, 168)
        Me.TblChekInterazioneVM.Name = "TblChekInterazioneVM"
        Me.TblChekInterazioneVM.Size = New System.Drawing.Size(313, 90)
        Me.PicInteraz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicInteraz.Name = "PicInteraz"
        Me.PicInteraz.Size = New System.Drawing.Size(200, 60)
        Me.PicInteraz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LblInterazValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInterazValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblInterazValue.Name = "LblInterazValue"
        Me.LblInterazValue.Size = New System.Drawing.Size(101, 60)
        Me.LblEsitoInteraz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEsitoInteraz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblEsitoInteraz.Name = "LblEsitoInteraz"
        Me.LblEsitoInteraz.Size = New System.Drawing.Size(307, 18)
        Me.TabPage1.Controls.Add(Me.GrbTorsBuckling)
        Me.TabPage1.Controls.Add(Me.GrbIvstifmin)
        Me.TabPage1.Controls.Add(Me.GrbCheckVertStiff)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Text = "Stiffeners"
        Me.GrbTorsBuckling.Controls.Add(Me.PicSigcrStif1)
        Me.GrbTorsBuckling.Controls.Add(Me.LblTBchekNotAv)
        Me.GrbTorsBuckling.Controls.Add(Me.DGV_LTBStiff)
        Me.GrbTorsBuckling.Location = New System.Drawing.Point(6, 6)
        Me.GrbTorsBuckling.Name = "GrbTorsBuckling"
        Me.GrbTorsBuckling.Size = New System.Drawing.Size(556, 310)
        Me.GrbTorsBuckling.Text = "Torsional buckling of the stiffeners"
        Me.PicSigcrStif1.Location = New System.Drawing.Point(8, 20)
        Me.PicSigcrStif1.Name = "PicSigcrStif1"
        Me.PicSigcrStif1.Size = New System.Drawing.Size(65, 18)
        Me.PicSigcrStif1.Image = CType(resources.GetObject("PicSigcrStif1.Image"), System.Drawing.Image)
        Me.PicSigcrStif1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblTBchekNotAv.Location = New System.Drawing.Point(8, 48)
        Me.LblTBchekNotAv.Name = "LblTBchekNotAv"
        Me.LblTBchekNotAv.Size = New System.Drawing.Size(403, 18)
        Me.DGV_LTBStiff.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_LTBStiff.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.LeftWeb, Me.RightWeb, Me.TopLeftFlange, Me.TopRightFlange, Me.BottomLeftFlange, Me.BottomRightFlange, Me.VerticalStiff})
        Me.DGV_LTBStiff.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGV_LTBStiff.RowHeadersWidth = 24
        Me.DGV_LTBStiff.Location = New System.Drawing.Point(8, 72)
        Me.DGV_LTBStiff.Name = "DGV_LTBStiff"
        Me.DGV_LTBStiff.Size = New System.Drawing.Size(540, 230)
        Me.DGV_LTBStiff.TabIndex = 2
        Me.GrbIvstifmin.Controls.Add(Me.PictureBox16)
        Me.GrbIvstifmin.Controls.Add(Me.LblIvstG)
        Me.GrbIvstifmin.Controls.Add(Me.LblInfoah)
        Me.GrbIvstifmin.Controls.Add(Me.LblCheckIstmin)
        Me.GrbIvstifmin.Location = New System.Drawing.Point(568, 6)
        Me.GrbIvstifmin.Name = "GrbIvstifmin"
        Me.GrbIvstifmin.Size = New System.Drawing.Size(383, 178)
        Me.GrbIvstifmin.Text = "Minimum stiffness of the vertical stiffener"
        Me.PictureBox16.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(81, 18)
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblIvstG.Location = New System.Drawing.Point(8, 48)
        Me.LblIvstG.Name = "LblIvstG"
        Me.LblIvstG.Size = New System.Drawing.Size(367, 18)
        Me.LblInfoah.Location = New System.Drawing.Point(8, 72)
        Me.LblInfoah.Name = "LblInfoah"
        Me.LblInfoah.Size = New System.Drawing.Size(277, 74)
        Me.LblCheckIstmin.Location = New System.Drawing.Point(8, 152)
        Me.LblCheckIstmin.Name = "LblCheckIstmin"
        Me.LblCheckIstmin.Size = New System.Drawing.Size(206, 18)
        Me.GrbCheckVertStiff.Controls.Add(Me.LblTLshape)
        Me.GrbCheckVertStiff.Controls.Add(Me.LblRshape)
        Me.GrbCheckVertStiff.Controls.Add(Me.LblVertStiff1)
        Me.GrbCheckVertStiff.Controls.Add(Me.Label26)
        Me.GrbCheckVertStiff.Controls.Add(Me.LblVertStiff2)
        Me.GrbCheckVertStiff.Controls.Add(Me.Label9)
        Me.GrbCheckVertStiff.Controls.Add(Me.LblCheckVertStiff)
        Me.GrbCheckVertStiff.Controls.Add(Me.PicVertStiffCheck1)
        Me.GrbCheckVertStiff.Controls.Add(Me.PicSigcrStif2)
        Me.GrbCheckVertStiff.Controls.Add(Me.PictureBox18)
        Me.GrbCheckVertStiff.Controls.Add(Me.Label11)
        Me.GrbCheckVertStiff.Location = New System.Drawing.Point(6, 322)
        Me.GrbCheckVertStiff.Name = "GrbCheckVertStiff"
        Me.GrbCheckVertStiff.Size = New System.Drawing.Size(617, 310)
        Me.GrbCheckVertStiff.Text = "Strength and deflection of the vertical stiffener"
        Me.LblTLshape.Location = New System.Drawing.Point(8, 20)
        Me.LblTLshape.Name = "LblTLshape"
        Me.LblTLshape.Size = New System.Drawing.Size(171, 18)
        Me.LblTLshape.Text = "T and L shaped stiffeners"
        Me.LblRshape.Location = New System.Drawing.Point(185, 20)
        Me.LblRshape.Name = "LblRshape"
        Me.LblRshape.Size = New System.Drawing.Size(97, 18)
        Me.LblRshape.Text = "Flat stiffeners"
        Me.LblVertStiff1.Location = New System.Drawing.Point(8, 44)
        Me.LblVertStiff1.Name = "LblVertStiff1"
        Me.LblVertStiff1.Size = New System.Drawing.Size(74, 18)
        Me.LblVertStiff1.Text = "Deflection"
        Me.Label26.Location = New System.Drawing.Point(88, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(137, 18)
        Me.LblVertStiff2.Location = New System.Drawing.Point(8, 68)
        Me.LblVertStiff2.Name = "LblVertStiff2"
        Me.LblVertStiff2.Size = New System.Drawing.Size(63, 18)
        Me.LblVertStiff2.Text = "Stresses"
        Me.Label9.Location = New System.Drawing.Point(77, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(211, 18)
        Me.LblCheckVertStiff.Location = New System.Drawing.Point(8, 92)
        Me.LblCheckVertStiff.Name = "LblCheckVertStiff"
        Me.LblCheckVertStiff.Size = New System.Drawing.Size(206, 18)
        Me.PicVertStiffCheck1.Location = New System.Drawing.Point(294, 20)
        Me.PicVertStiffCheck1.Name = "PicVertStiffCheck1"
        Me.PicVertStiffCheck1.Size = New System.Drawing.Size(109, 18)
        Me.PicVertStiffCheck1.Image = CType(resources.GetObject("PicVertStiffCheck1.Image"), System.Drawing.Image)
        Me.PicVertStiffCheck1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.PicSigcrStif2.Location = New System.Drawing.Point(413, 20)
        Me.PicSigcrStif2.Name = "PicSigcrStif2"
        Me.PicSigcrStif2.Size = New System.Drawing.Size(65, 18)
        Me.PicSigcrStif2.Image = CType(resources.GetObject("PicSigcrStif2.Image"), System.Drawing.Image)
        Me.PicSigcrStif2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.PictureBox18.Location = New System.Drawing.Point(488, 20)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(86, 18)
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Label11.Location = New System.Drawing.Point(8, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(601, 186)
        Me.TabPioli.Controls.Add(Me.GrbPioliResistenza)
        Me.TabPioli.Controls.Add(Me.GroupBox11)
        Me.TabPioli.Controls.Add(Me.GroupBox12)
        Me.TabPioli.Controls.Add(Me.GroupBox10)
        Me.TabPioli.Name = "TabPioli"
        Me.TabPioli.TabIndex = 8
        Me.TabPioli.AutoScroll = True
        Me.TabPioli.UseVisualStyleBackColor = True
        Me.TabPioli.Text = "Shear connectors"
        Me.GrbPioliResistenza.Controls.Add(Me.LblDpioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblHpioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblfuPioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblFckPioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblEcmPioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblGammavpioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblAlfaPioli)
        Me.GrbPioliResistenza.Controls.Add(Me.LblKs)
        Me.GrbPioliResistenza.Controls.Add(Me.LblNpioli)
        Me.GrbPioliResistenza.Controls.Add(Me.TblLayoutPrd12)
        Me.GrbPioliResistenza.Controls.Add(Me.TblLayautFlussi)
        Me.GrbPioliResistenza.Controls.Add(Me.PictureBox15)
        Me.GrbPioliResistenza.Controls.Add(Me.DGVFlussoEl)
        Me.GrbPioliResistenza.Location = New System.Drawing.Point(6, 6)
        Me.GrbPioliResistenza.Name = "GrbPioliResistenza"
        Me.GrbPioliResistenza.Size = New System.Drawing.Size(536, 446)
        Me.GrbPioliResistenza.Text = "Resistance of the studs"
        Me.LblDpioli.Location = New System.Drawing.Point(8, 20)
        Me.LblDpioli.Name = "LblDpioli"
        Me.LblDpioli.Size = New System.Drawing.Size(74, 18)
        Me.LblHpioli.Location = New System.Drawing.Point(88, 20)
        Me.LblHpioli.Name = "LblHpioli"
        Me.LblHpioli.Size = New System.Drawing.Size(82, 18)
        Me.LblfuPioli.Location = New System.Drawing.Point(176, 20)
        Me.LblfuPioli.Name = "LblfuPioli"
        Me.LblfuPioli.Size = New System.Drawing.Size(118, 18)
        Me.LblFckPioli.Location = New System.Drawing.Point(8, 44)
        Me.LblFckPioli.Name = "LblFckPioli"
        Me.LblFckPioli.Size = New System.Drawing.Size(116, 18)
        Me.LblEcmPioli.Location = New System.Drawing.Point(130, 44)
        Me.LblEcmPioli.Name = "LblEcmPioli"
        Me.LblEcmPioli.Size = New System.Drawing.Size(148, 18)
        Me.LblGammavpioli.Location = New System.Drawing.Point(284, 44)
        Me.LblGammavpioli.Name = "LblGammavpioli"
        Me.LblGammavpioli.Size = New System.Drawing.Size(107, 18)
        Me.LblAlfaPioli.Location = New System.Drawing.Point(8, 68)
        Me.LblAlfaPioli.Name = "LblAlfaPioli"
        Me.LblAlfaPioli.Size = New System.Drawing.Size(182, 18)
        Me.LblKs.Location = New System.Drawing.Point(196, 68)
        Me.LblKs.Name = "LblKs"
        Me.LblKs.Size = New System.Drawing.Size(57, 18)
        Me.LblNpioli.Location = New System.Drawing.Point(259, 68)
        Me.LblNpioli.Name = "LblNpioli"
        Me.LblNpioli.Size = New System.Drawing.Size(169, 18)
        Me.TblLayoutPrd12.ColumnCount = 2
        Me.TblLayoutPrd12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 228.0!))
        Me.TblLayoutPrd12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TblLayoutPrd12.Controls.Add(Me.PictureBox6, 0, 0)
        Me.TblLayoutPrd12.Controls.Add(Me.LblPRd1, 1, 0)
        Me.TblLayoutPrd12.Controls.Add(Me.PictureBox7, 0, 1)
        Me.TblLayoutPrd12.Controls.Add(Me.LblPRd2, 1, 1)
        Me.TblLayoutPrd12.RowCount = 2
        Me.TblLayoutPrd12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutPrd12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TblLayoutPrd12.Location = New System.Drawing.Point(8, 92)
        Me.TblLayoutPrd12.Name = "TblLayoutPrd12"
        Me.TblLayoutPrd12.Size = New System.Drawing.Size(317, 56)
        Me.PictureBox6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(164, 18)
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblPRd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPRd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPRd1.Name = "LblPRd1"
        Me.LblPRd1.Size = New System.Drawing.Size(83, 22)
        Me.PictureBox7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(218, 18)
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblPRd2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPRd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPRd2.Name = "LblPRd2"
        Me.LblPRd2.Size = New System.Drawing.Size(83, 22)
        Me.TblLayautFlussi.ColumnCount = 5
        Me.TblLayautFlussi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TblLayautFlussi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TblLayautFlussi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TblLayautFlussi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 166.0!))
        Me.TblLayautFlussi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TblLayautFlussi.Controls.Add(Me.PictureBox4, 0, 0)
        Me.TblLayautFlussi.Controls.Add(Me.LblVLEd, 1, 0)
        Me.TblLayautFlussi.Controls.Add(Me.LblCheckFlussoEl, 2, 0)
        Me.TblLayautFlussi.Controls.Add(Me.PicnPrd, 3, 0)
        Me.TblLayautFlussi.Controls.Add(Me.LblNPrd, 4, 0)
        Me.TblLayautFlussi.Controls.Add(Me.LblPioliSluOk, 0, 1)
        Me.TblLayautFlussi.SetColumnSpan(Me.LblPioliSluOk, 5)
        Me.TblLayautFlussi.RowCount = 2
        Me.TblLayautFlussi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TblLayautFlussi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TblLayautFlussi.Location = New System.Drawing.Point(8, 154)
        Me.TblLayautFlussi.Name = "TblLayautFlussi"
        Me.TblLayautFlussi.Size = New System.Drawing.Size(422, 70)
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(36, 18)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblVLEd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVLEd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVLEd.Name = "LblVLEd"
        Me.LblVLEd.Size = New System.Drawing.Size(62, 40)
        Me.LblCheckFlussoEl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCheckFlussoEl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCheckFlussoEl.Name = "LblCheckFlussoEl"
        Me.LblCheckFlussoEl.Size = New System.Drawing.Size(26, 40)
        Me.PicnPrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicnPrd.Name = "PicnPrd"
        Me.PicnPrd.Size = New System.Drawing.Size(160, 40)
        Me.PicnPrd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LblNPrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNPrd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblNPrd.Name = "LblNPrd"
        Me.LblNPrd.Size = New System.Drawing.Size(104, 40)
        Me.LblPioliSluOk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPioliSluOk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblPioliSluOk.Name = "LblPioliSluOk"
        Me.LblPioliSluOk.Size = New System.Drawing.Size(416, 18)
        Me.PictureBox15.Location = New System.Drawing.Point(8, 230)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(92, 18)
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.DGVFlussoEl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVFlussoEl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fase, Me.Taglio, Me.MomStatico, Me.MomInerzia, Me.FlussoEl})
        Me.DGVFlussoEl.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVFlussoEl.RowHeadersWidth = 24
        Me.DGVFlussoEl.Location = New System.Drawing.Point(8, 258)
        Me.DGVFlussoEl.Name = "DGVFlussoEl"
        Me.DGVFlussoEl.Size = New System.Drawing.Size(520, 180)
        Me.DGVFlussoEl.TabIndex = 12
        Me.GroupBox11.Controls.Add(Me.Label76)
        Me.GroupBox11.Controls.Add(Me.LblFlussoRitiro)
        Me.GroupBox11.Controls.Add(Me.Label77)
        Me.GroupBox11.Controls.Add(Me.LblFlussoVarTermica)
        Me.GroupBox11.Controls.Add(Me.Label78)
        Me.GroupBox11.Controls.Add(Me.LblFlussoTotProgetto)
        Me.GroupBox11.Controls.Add(Me.Label79)
        Me.GroupBox11.Controls.Add(Me.LblTotPioliRitTermica)
        Me.GroupBox11.Location = New System.Drawing.Point(548, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(311, 118)
        Me.GroupBox11.Text = "Shrinkage and temperature at the deck ends"
        Me.Label76.Location = New System.Drawing.Point(8, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(176, 18)
        Me.Label76.Text = "Shear flow from shrinkage"
        Me.LblFlussoRitiro.Location = New System.Drawing.Point(207, 20)
        Me.LblFlussoRitiro.Name = "LblFlussoRitiro"
        Me.LblFlussoRitiro.Size = New System.Drawing.Size(98, 18)
        Me.LblFlussoRitiro.Text = "--"
        Me.Label77.Location = New System.Drawing.Point(8, 44)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(193, 18)
        Me.Label77.Text = "Shear flow from temperature"
        Me.LblFlussoVarTermica.Location = New System.Drawing.Point(207, 44)
        Me.LblFlussoVarTermica.Name = "LblFlussoVarTermica"
        Me.LblFlussoVarTermica.Size = New System.Drawing.Size(98, 18)
        Me.LblFlussoVarTermica.Text = "--"
        Me.Label78.Location = New System.Drawing.Point(8, 68)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(122, 18)
        Me.Label78.Text = "Design shear flow"
        Me.LblFlussoTotProgetto.Location = New System.Drawing.Point(207, 68)
        Me.LblFlussoTotProgetto.Name = "LblFlussoTotProgetto"
        Me.LblFlussoTotProgetto.Size = New System.Drawing.Size(98, 18)
        Me.LblFlussoTotProgetto.Text = "--"
        Me.Label79.Location = New System.Drawing.Point(8, 92)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(96, 18)
        Me.Label79.Text = "Studs needed"
        Me.LblTotPioliRitTermica.Location = New System.Drawing.Point(207, 92)
        Me.LblTotPioliRitTermica.Name = "LblTotPioliRitTermica"
        Me.LblTotPioliRitTermica.Size = New System.Drawing.Size(98, 18)
        Me.LblTotPioliRitTermica.Text = "--"
        Me.GroupBox12.Controls.Add(Me.PictureBox12)
        Me.GroupBox12.Controls.Add(Me.LblInfoPioliRitVarTerm)
        Me.GroupBox12.Controls.Add(Me.LblPioliDeckEndsIsOk)
        Me.GroupBox12.Location = New System.Drawing.Point(548, 130)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(419, 116)
        Me.GroupBox12.Text = "Check at the deck ends"
        Me.PictureBox12.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LblInfoPioliRitVarTerm.Location = New System.Drawing.Point(8, 66)
        Me.LblInfoPioliRitVarTerm.Name = "LblInfoPioliRitVarTerm"
        Me.LblInfoPioliRitVarTerm.Size = New System.Drawing.Size(403, 18)
        Me.LblPioliDeckEndsIsOk.Location = New System.Drawing.Point(8, 90)
        Me.LblPioliDeckEndsIsOk.Name = "LblPioliDeckEndsIsOk"
        Me.LblPioliDeckEndsIsOk.Size = New System.Drawing.Size(403, 18)
        Me.GroupBox10.Controls.Add(Me.PictureBox11)
        Me.GroupBox10.Controls.Add(Me.Label56)
        Me.GroupBox10.Controls.Add(Me.LblNpioliMetroZonapl)
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Controls.Add(Me.LlbNB)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Controls.Add(Me.LblNelB)
        Me.GroupBox10.Controls.Add(Me.Label67)
        Me.GroupBox10.Controls.Add(Me.LblNplB)
        Me.GroupBox10.Controls.Add(Me.Label70)
        Me.GroupBox10.Controls.Add(Me.Lblkpioli)
        Me.GroupBox10.Controls.Add(Me.Label71)
        Me.GroupBox10.Controls.Add(Me.LblMcEd)
        Me.GroupBox10.Controls.Add(Me.Label72)
        Me.GroupBox10.Controls.Add(Me.LblMaEd)
        Me.GroupBox10.Controls.Add(Me.Label73)
        Me.GroupBox10.Controls.Add(Me.LblMEdpioli)
        Me.GroupBox10.Controls.Add(Me.Label74)
        Me.GroupBox10.Controls.Add(Me.LblMelRd)
        Me.GroupBox10.Controls.Add(Me.Label75)
        Me.GroupBox10.Controls.Add(Me.LblMplRd)
        Me.GroupBox10.Location = New System.Drawing.Point(548, 252)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(311, 308)
        Me.GroupBox10.Text = "Studs in the plastic zone"
        Me.PictureBox11.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label56.Location = New System.Drawing.Point(8, 66)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(111, 18)
        Me.Label56.Text = "Studs per metre"
        Me.LblNpioliMetroZonapl.Location = New System.Drawing.Point(134, 66)
        Me.LblNpioliMetroZonapl.Name = "LblNpioliMetroZonapl"
        Me.LblNpioliMetroZonapl.Size = New System.Drawing.Size(170, 18)
        Me.LblNpioliMetroZonapl.Text = "--"
        Me.Label57.Location = New System.Drawing.Point(8, 90)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(26, 18)
        Me.Label57.Text = "NB"
        Me.LlbNB.Location = New System.Drawing.Point(134, 90)
        Me.LlbNB.Name = "LlbNB"
        Me.LlbNB.Size = New System.Drawing.Size(170, 18)
        Me.LlbNB.Text = "--"
        Me.Label66.Location = New System.Drawing.Point(8, 114)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(42, 18)
        Me.Label66.Text = "Nel,B"
        Me.LblNelB.Location = New System.Drawing.Point(134, 114)
        Me.LblNelB.Name = "LblNelB"
        Me.LblNelB.Size = New System.Drawing.Size(170, 18)
        Me.LblNelB.Text = "--"
        Me.Label67.Location = New System.Drawing.Point(8, 138)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(42, 18)
        Me.Label67.Text = "Npl,B"
        Me.LblNplB.Location = New System.Drawing.Point(134, 138)
        Me.LblNplB.Name = "LblNplB"
        Me.LblNplB.Size = New System.Drawing.Size(170, 18)
        Me.LblNplB.Text = "--"
        Me.Label70.Location = New System.Drawing.Point(8, 162)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 18)
        Me.Label70.Text = "k"
        Me.Lblkpioli.Location = New System.Drawing.Point(134, 162)
        Me.Lblkpioli.Name = "Lblkpioli"
        Me.Lblkpioli.Size = New System.Drawing.Size(170, 18)
        Me.Lblkpioli.Text = "--"
        Me.Label71.Location = New System.Drawing.Point(8, 186)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(45, 18)
        Me.Label71.Text = "Mc,Ed"
        Me.LblMcEd.Location = New System.Drawing.Point(134, 186)
        Me.LblMcEd.Name = "LblMcEd"
        Me.LblMcEd.Size = New System.Drawing.Size(170, 18)
        Me.LblMcEd.Text = "--"
        Me.Label72.Location = New System.Drawing.Point(8, 210)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(46, 18)
        Me.Label72.Text = "Ma,Ed"
        Me.LblMaEd.Location = New System.Drawing.Point(134, 210)
        Me.LblMaEd.Name = "LblMaEd"
        Me.LblMaEd.Size = New System.Drawing.Size(170, 18)
        Me.LblMaEd.Text = "--"
        Me.Label73.Location = New System.Drawing.Point(8, 234)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(34, 18)
        Me.Label73.Text = "MEd"
        Me.LblMEdpioli.Location = New System.Drawing.Point(134, 234)
        Me.LblMEdpioli.Name = "LblMEdpioli"
        Me.LblMEdpioli.Size = New System.Drawing.Size(170, 18)
        Me.LblMEdpioli.Text = "--"
        Me.Label74.Location = New System.Drawing.Point(8, 258)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(51, 18)
        Me.Label74.Text = "Mel,Rd"
        Me.LblMelRd.Location = New System.Drawing.Point(134, 258)
        Me.LblMelRd.Name = "LblMelRd"
        Me.LblMelRd.Size = New System.Drawing.Size(170, 18)
        Me.LblMelRd.Text = "--"
        Me.Label75.Location = New System.Drawing.Point(8, 282)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(51, 18)
        Me.Label75.Text = "Mpl,Rd"
        Me.LblMplRd.Location = New System.Drawing.Point(134, 282)
        Me.LblMplRd.Name = "LblMplRd"
        Me.LblMplRd.Size = New System.Drawing.Size(170, 18)
        Me.LblMplRd.Text = "--"
        Me.TabSLF1.Controls.Add(Me.GrbArmFatica)
        Me.TabSLF1.Controls.Add(Me.GrbPioliFatica)
        Me.TabSLF1.Name = "TabSLF1"
        Me.TabSLF1.TabIndex = 9
        Me.TabSLF1.AutoScroll = True
        Me.TabSLF1.UseVisualStyleBackColor = True
        Me.TabSLF1.Text = "Fatigue: studs and bars"
        Me.GrbArmFatica.Controls.Add(Me.Label124)
        Me.GrbArmFatica.Controls.Add(Me.Label125)
        Me.GrbArmFatica.Controls.Add(Me.Label126)
        Me.GrbArmFatica.Controls.Add(Me.Label127)
        Me.GrbArmFatica.Controls.Add(Me.Label103)
        Me.GrbArmFatica.Controls.Add(Me.LblGammaFfArm)
        Me.GrbArmFatica.Controls.Add(Me.Label113)
        Me.GrbArmFatica.Controls.Add(Me.Label104)
        Me.GrbArmFatica.Controls.Add(Me.LblGammaMfArm)
        Me.GrbArmFatica.Controls.Add(Me.Label114)
        Me.GrbArmFatica.Controls.Add(Me.Label105)
        Me.GrbArmFatica.Controls.Add(Me.LblDSigE_Arm)
        Me.GrbArmFatica.Controls.Add(Me.Label115)
        Me.GrbArmFatica.Controls.Add(Me.Label106)
        Me.GrbArmFatica.Controls.Add(Me.LblDSigRsk)
        Me.GrbArmFatica.Controls.Add(Me.Label116)
        Me.GrbArmFatica.Controls.Add(Me.Label107)
        Me.GrbArmFatica.Controls.Add(Me.LblSigfmax)
        Me.GrbArmFatica.Controls.Add(Me.Label117)
        Me.GrbArmFatica.Controls.Add(Me.Label108)
        Me.GrbArmFatica.Controls.Add(Me.LblSigfmin)
        Me.GrbArmFatica.Controls.Add(Me.Label118)
        Me.GrbArmFatica.Controls.Add(Me.Label109)
        Me.GrbArmFatica.Controls.Add(Me.LblStatoSolettaMax)
        Me.GrbArmFatica.Controls.Add(Me.Label119)
        Me.GrbArmFatica.Controls.Add(Me.Label110)
        Me.GrbArmFatica.Controls.Add(Me.LblStatoSolettaMin)
        Me.GrbArmFatica.Controls.Add(Me.Label120)
        Me.GrbArmFatica.Controls.Add(Me.Label111)
        Me.GrbArmFatica.Controls.Add(Me.LblLambdaS)
        Me.GrbArmFatica.Controls.Add(Me.Label121)
        Me.GrbArmFatica.Controls.Add(Me.Label112)
        Me.GrbArmFatica.Controls.Add(Me.LblChkFaticaArmatura)
        Me.GrbArmFatica.Controls.Add(Me.Label122)
        Me.GrbArmFatica.Controls.Add(Me.TableLayoutPanel1)
        Me.GrbArmFatica.Location = New System.Drawing.Point(6, 6)
        Me.GrbArmFatica.Name = "GrbArmFatica"
        Me.GrbArmFatica.Size = New System.Drawing.Size(362, 362)
        Me.GrbArmFatica.Text = "Fatigue of the reinforcing bars"
        Me.Label124.Location = New System.Drawing.Point(8, 20)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(114, 18)
        Me.Label124.Text = "EN 1992-1-1, 6.8"
        Me.Label125.Location = New System.Drawing.Point(164, 20)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(129, 18)
        Me.Label125.Text = "Stresses in N/mm²"
        Me.Label126.Location = New System.Drawing.Point(8, 44)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(9, 18)
        Me.Label126.Text = ""
        Me.Label127.Location = New System.Drawing.Point(164, 44)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(9, 18)
        Me.Label127.Text = ""
        Me.Label103.Location = New System.Drawing.Point(8, 68)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(46, 18)
        Me.Label103.Text = "γF,fat"
        Me.LblGammaFfArm.Location = New System.Drawing.Point(164, 68)
        Me.LblGammaFfArm.Name = "LblGammaFfArm"
        Me.LblGammaFfArm.Size = New System.Drawing.Size(130, 18)
        Me.LblGammaFfArm.Text = "--"
        Me.Label113.Location = New System.Drawing.Point(299, 68)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(9, 18)
        Me.Label113.Text = ""
        Me.Label104.Location = New System.Drawing.Point(8, 92)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(47, 18)
        Me.Label104.Text = "γS,fat"
        Me.LblGammaMfArm.Location = New System.Drawing.Point(164, 92)
        Me.LblGammaMfArm.Name = "LblGammaMfArm"
        Me.LblGammaMfArm.Size = New System.Drawing.Size(130, 18)
        Me.LblGammaMfArm.Text = "--"
        Me.Label114.Location = New System.Drawing.Point(299, 92)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(9, 18)
        Me.Label114.Text = ""
        Me.Label105.Location = New System.Drawing.Point(8, 116)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(75, 18)
        Me.Label105.Text = "ΔσE (bars)"
        Me.LblDSigE_Arm.Location = New System.Drawing.Point(164, 116)
        Me.LblDSigE_Arm.Name = "LblDSigE_Arm"
        Me.LblDSigE_Arm.Size = New System.Drawing.Size(130, 18)
        Me.LblDSigE_Arm.Text = "--"
        Me.Label115.Location = New System.Drawing.Point(299, 116)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(55, 18)
        Me.Label115.Text = "N/mm²"
        Me.Label106.Location = New System.Drawing.Point(8, 140)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(48, 18)
        Me.Label106.Text = "ΔσRsk"
        Me.LblDSigRsk.Location = New System.Drawing.Point(164, 140)
        Me.LblDSigRsk.Name = "LblDSigRsk"
        Me.LblDSigRsk.Size = New System.Drawing.Size(130, 18)
        Me.LblDSigRsk.Text = "--"
        Me.Label116.Location = New System.Drawing.Point(299, 140)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(55, 18)
        Me.Label116.Text = "N/mm²"
        Me.Label107.Location = New System.Drawing.Point(8, 164)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(56, 18)
        Me.Label107.Text = "σs,max"
        Me.LblSigfmax.Location = New System.Drawing.Point(164, 164)
        Me.LblSigfmax.Name = "LblSigfmax"
        Me.LblSigfmax.Size = New System.Drawing.Size(130, 18)
        Me.LblSigfmax.Text = "--"
        Me.Label117.Location = New System.Drawing.Point(299, 164)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(55, 18)
        Me.Label117.Text = "N/mm²"
        Me.Label108.Location = New System.Drawing.Point(8, 188)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(52, 18)
        Me.Label108.Text = "σs,min"
        Me.LblSigfmin.Location = New System.Drawing.Point(164, 188)
        Me.LblSigfmin.Name = "LblSigfmin"
        Me.LblSigfmin.Size = New System.Drawing.Size(130, 18)
        Me.LblSigfmin.Text = "--"
        Me.Label118.Location = New System.Drawing.Point(299, 188)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(55, 18)
        Me.Label118.Text = "N/mm²"
        Me.Label109.Location = New System.Drawing.Point(8, 212)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(78, 18)
        Me.Label109.Text = "Slab (max)"
        Me.LblStatoSolettaMax.Location = New System.Drawing.Point(164, 212)
        Me.LblStatoSolettaMax.Name = "LblStatoSolettaMax"
        Me.LblStatoSolettaMax.Size = New System.Drawing.Size(130, 18)
        Me.LblStatoSolettaMax.Text = "--"
        Me.Label119.Location = New System.Drawing.Point(299, 212)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(9, 18)
        Me.Label119.Text = ""
        Me.Label110.Location = New System.Drawing.Point(8, 236)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(74, 18)
        Me.Label110.Text = "Slab (min)"
        Me.LblStatoSolettaMin.Location = New System.Drawing.Point(164, 236)
        Me.LblStatoSolettaMin.Name = "LblStatoSolettaMin"
        Me.LblStatoSolettaMin.Size = New System.Drawing.Size(130, 18)
        Me.LblStatoSolettaMin.Text = "--"
        Me.Label120.Location = New System.Drawing.Point(299, 236)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(9, 18)
        Me.Label120.Text = ""
        Me.Label111.Location = New System.Drawing.Point(8, 260)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(24, 18)
        Me.Label111.Text = "λs"
        Me.LblLambdaS.Location = New System.Drawing.Point(164, 260)
        Me.LblLambdaS.Name = "LblLambdaS"
        Me.LblLambdaS.Size = New System.Drawing.Size(130, 18)
        Me.LblLambdaS.Text = "--"
        Me.Label121.Location = New System.Drawing.Point(299, 260)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(9, 18)
        Me.Label121.Text = ""
        Me.Label112.Location = New System.Drawing.Point(8, 284)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(47, 18)
        Me.Label112.Text = "Check"
        Me.LblChkFaticaArmatura.Location = New System.Drawing.Point(164, 284)
        Me.LblChkFaticaArmatura.Name = "LblChkFaticaArmatura"
        Me.LblChkFaticaArmatura.Size = New System.Drawing.Size(130, 18)
        Me.LblChkFaticaArmatura.Text = "--"
        Me.Label122.Location = New System.Drawing.Point(299, 284)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(9, 18)
        Me.Label122.Text = ""
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox17, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDSE_DSR, 1, 0)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 308)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(206, 46)
        Me.PictureBox17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LblDSE_DSR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDSE_DSR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDSE_DSR.Name = "LblDSE_DSR"
        Me.LblDSE_DSR.Size = New System.Drawing.Size(74, 40)
        Me.LblDSE_DSR.Text = "--"
        Me.GrbPioliFatica.Controls.Add(Me.Label65)
        Me.GrbPioliFatica.Controls.Add(Me.Label68)
        Me.GrbPioliFatica.Controls.Add(Me.PictureBox10)
        Me.GrbPioliFatica.Controls.Add(Me.Label69)
        Me.GrbPioliFatica.Controls.Add(Me.Label40)
        Me.GrbPioliFatica.Controls.Add(Me.LblDTauC)
        Me.GrbPioliFatica.Controls.Add(Me.Label49)
        Me.GrbPioliFatica.Controls.Add(Me.LblDSigmaC)
        Me.GrbPioliFatica.Controls.Add(Me.Label50)
        Me.GrbPioliFatica.Controls.Add(Me.LblGammaMfs)
        Me.GrbPioliFatica.Controls.Add(Me.Label51)
        Me.GrbPioliFatica.Controls.Add(Me.LblGammaMf)
        Me.GrbPioliFatica.Controls.Add(Me.Label52)
        Me.GrbPioliFatica.Controls.Add(Me.LblGammaFf_pioli)
        Me.GrbPioliFatica.Controls.Add(Me.Label53)
        Me.GrbPioliFatica.Controls.Add(Me.LblLambdaV)
        Me.GrbPioliFatica.Controls.Add(Me.Label54)
        Me.GrbPioliFatica.Controls.Add(Me.LblLambda)
        Me.GrbPioliFatica.Controls.Add(Me.Label55)
        Me.GrbPioliFatica.Controls.Add(Me.LblDTauP)
        Me.GrbPioliFatica.Controls.Add(Me.Label58)
        Me.GrbPioliFatica.Controls.Add(Me.LblDSigP)
        Me.GrbPioliFatica.Controls.Add(Me.Label59)
        Me.GrbPioliFatica.Controls.Add(Me.LblDTauE)
        Me.GrbPioliFatica.Controls.Add(Me.Label60)
        Me.GrbPioliFatica.Controls.Add(Me.LblDSigE)
        Me.GrbPioliFatica.Controls.Add(Me.Label61)
        Me.GrbPioliFatica.Controls.Add(Me.LblDTE_DTc)
        Me.GrbPioliFatica.Controls.Add(Me.Label62)
        Me.GrbPioliFatica.Controls.Add(Me.LblDSE_DSc)
        Me.GrbPioliFatica.Controls.Add(Me.Label63)
        Me.GrbPioliFatica.Controls.Add(Me.LblDSEDTE_DScDTc)
        Me.GrbPioliFatica.Controls.Add(Me.Label64)
        Me.GrbPioliFatica.Controls.Add(Me.LblChekPioliFatica)
        Me.GrbPioliFatica.Controls.Add(Me.TblLayoutPioliFatica1)
        Me.GrbPioliFatica.Location = New System.Drawing.Point(374, 6)
        Me.GrbPioliFatica.Name = "GrbPioliFatica"
        Me.GrbPioliFatica.Size = New System.Drawing.Size(375, 504)
        Me.GrbPioliFatica.Text = "Fatigue of the studs"
        Me.Label65.Location = New System.Drawing.Point(8, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(129, 18)
        Me.Label65.Text = "Stresses in N/mm²"
        Me.Label68.Location = New System.Drawing.Point(266, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(101, 18)
        Me.Label68.Text = "EN 1994-2, 6.8"
        Me.PictureBox10.Location = New System.Drawing.Point(8, 44)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label69.Location = New System.Drawing.Point(266, 55)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(9, 18)
        Me.Label69.Text = ""
        Me.Label40.Location = New System.Drawing.Point(8, 90)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 18)
        Me.Label40.Text = "ΔτC"
        Me.LblDTauC.Location = New System.Drawing.Point(266, 90)
        Me.LblDTauC.Name = "LblDTauC"
        Me.LblDTauC.Size = New System.Drawing.Size(100, 18)
        Me.LblDTauC.Text = "--"
        Me.Label49.Location = New System.Drawing.Point(8, 114)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(34, 18)
        Me.Label49.Text = "ΔσC"
        Me.LblDSigmaC.Location = New System.Drawing.Point(266, 114)
        Me.LblDSigmaC.Name = "LblDSigmaC"
        Me.LblDSigmaC.Size = New System.Drawing.Size(100, 18)
        Me.LblDSigmaC.Text = "--"
        Me.Label50.Location = New System.Drawing.Point(8, 138)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 18)
        Me.Label50.Text = "γMf,s"
        Me.LblGammaMfs.Location = New System.Drawing.Point(266, 138)
        Me.LblGammaMfs.Name = "LblGammaMfs"
        Me.LblGammaMfs.Size = New System.Drawing.Size(100, 18)
        Me.LblGammaMfs.Text = "--"
        Me.Label51.Location = New System.Drawing.Point(8, 162)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(32, 18)
        Me.Label51.Text = "γMf"
        Me.LblGammaMf.Location = New System.Drawing.Point(266, 162)
        Me.LblGammaMf.Name = "LblGammaMf"
        Me.LblGammaMf.Size = New System.Drawing.Size(100, 18)
        Me.LblGammaMf.Text = "--"
        Me.Label52.Location = New System.Drawing.Point(8, 186)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(29, 18)
        Me.Label52.Text = "γFf"
        Me.LblGammaFf_pioli.Location = New System.Drawing.Point(266, 186)
        Me.LblGammaFf_pioli.Name = "LblGammaFf_pioli"
        Me.LblGammaFf_pioli.Size = New System.Drawing.Size(100, 18)
        Me.LblGammaFf_pioli.Text = "--"
        Me.Label53.Location = New System.Drawing.Point(8, 210)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(25, 18)
        Me.Label53.Text = "λv"
        Me.LblLambdaV.Location = New System.Drawing.Point(266, 210)
        Me.LblLambdaV.Name = "LblLambdaV"
        Me.LblLambdaV.Size = New System.Drawing.Size(100, 18)
        Me.LblLambdaV.Text = "--"
        Me.Label54.Location = New System.Drawing.Point(8, 234)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 18)
        Me.Label54.Text = "λ"
        Me.LblLambda.Location = New System.Drawing.Point(266, 234)
        Me.LblLambda.Name = "LblLambda"
        Me.LblLambda.Size = New System.Drawing.Size(100, 18)
        Me.LblLambda.Text = "--"
        Me.Label55.Location = New System.Drawing.Point(8, 258)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(33, 18)
        Me.Label55.Text = "Δτp"
        Me.LblDTauP.Location = New System.Drawing.Point(266, 258)
        Me.LblDTauP.Name = "LblDTauP"
        Me.LblDTauP.Size = New System.Drawing.Size(100, 18)
        Me.LblDTauP.Text = "--"
        Me.Label58.Location = New System.Drawing.Point(8, 282)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(33, 18)
        Me.Label58.Text = "Δσp"
        Me.LblDSigP.Location = New System.Drawing.Point(266, 282)
        Me.LblDSigP.Name = "LblDSigP"
        Me.LblDSigP.Size = New System.Drawing.Size(100, 18)
        Me.LblDSigP.Text = "--"
        Me.Label59.Location = New System.Drawing.Point(8, 306)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(45, 18)
        Me.Label59.Text = "ΔτE,2"
        Me.LblDTauE.Location = New System.Drawing.Point(266, 306)
        Me.LblDTauE.Name = "LblDTauE"
        Me.LblDTauE.Size = New System.Drawing.Size(100, 18)
        Me.LblDTauE.Text = "--"
        Me.Label60.Location = New System.Drawing.Point(8, 330)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(45, 18)
        Me.Label60.Text = "ΔσE,2"
        Me.LblDSigE.Location = New System.Drawing.Point(266, 330)
        Me.LblDSigE.Name = "LblDSigE"
        Me.LblDSigE.Size = New System.Drawing.Size(100, 18)
        Me.LblDSigE.Text = "--"
        Me.Label61.Location = New System.Drawing.Point(8, 354)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(157, 18)
        Me.Label61.Text = "γFf ΔτE,2 / (ΔτC/γMf,s)"
        Me.LblDTE_DTc.Location = New System.Drawing.Point(266, 354)
        Me.LblDTE_DTc.Name = "LblDTE_DTc"
        Me.LblDTE_DTc.Size = New System.Drawing.Size(100, 18)
        Me.LblDTE_DTc.Text = "--"
        Me.Label62.Location = New System.Drawing.Point(8, 378)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(146, 18)
        Me.Label62.Text = "γFf ΔσE,2 / (ΔσC/γMf)"
        Me.LblDSE_DSc.Location = New System.Drawing.Point(266, 378)
        Me.LblDSE_DSc.Name = "LblDSE_DSc"
        Me.LblDSE_DSc.Size = New System.Drawing.Size(100, 18)
        Me.LblDSE_DSc.Text = "--"
        Me.Label63.Location = New System.Drawing.Point(8, 402)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(78, 18)
        Me.Label63.Text = "Interaction"
        Me.LblDSEDTE_DScDTc.Location = New System.Drawing.Point(266, 402)
        Me.LblDSEDTE_DScDTc.Name = "LblDSEDTE_DScDTc"
        Me.LblDSEDTE_DScDTc.Size = New System.Drawing.Size(100, 18)
        Me.LblDSEDTE_DScDTc.Text = "--"
        Me.Label64.Location = New System.Drawing.Point(8, 426)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(47, 18)
        Me.Label64.Text = "Check"
        Me.LblChekPioliFatica.Location = New System.Drawing.Point(266, 426)
        Me.LblChekPioliFatica.Name = "LblChekPioliFatica"
        Me.LblChekPioliFatica.Size = New System.Drawing.Size(100, 18)
        Me.LblChekPioliFatica.Text = "--"
        Me.TblLayoutPioliFatica1.ColumnCount = 2
        Me.TblLayoutPioliFatica1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TblLayoutPioliFatica1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TblLayoutPioliFatica1.Controls.Add(Me.PictureBox13, 0, 0)
        Me.TblLayoutPioliFatica1.Controls.Add(Me.PictureBox14, 1, 0)
        Me.TblLayoutPioliFatica1.RowCount = 1
        Me.TblLayoutPioliFatica1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TblLayoutPioliFatica1.Location = New System.Drawing.Point(8, 450)
        Me.TblLayoutPioliFatica1.Name = "TblLayoutPioliFatica1"
        Me.TblLayoutPioliFatica1.Size = New System.Drawing.Size(252, 46)
        Me.PictureBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TabSLF2.Controls.Add(Me.Label10)
        Me.TabSLF2.Controls.Add(Me.GrbDatiFaticaCarpenteria)
        Me.TabSLF2.Controls.Add(Me.Label101)
        Me.TabSLF2.Controls.Add(Me.Label102)
        Me.TabSLF2.Controls.Add(Me.Label84)
        Me.TabSLF2.Controls.Add(Me.LblGammaFCarpenteria)
        Me.TabSLF2.Controls.Add(Me.Label91)
        Me.TabSLF2.Controls.Add(Me.Label85)
        Me.TabSLF2.Controls.Add(Me.LblGammaMCarpenteria)
        Me.TabSLF2.Controls.Add(Me.Label92)
        Me.TabSLF2.Controls.Add(Me.Label86)
        Me.TabSLF2.Controls.Add(Me.LblLambdaCarpMom)
        Me.TabSLF2.Controls.Add(Me.Label93)
        Me.TabSLF2.Controls.Add(Me.Label87)
        Me.TabSLF2.Controls.Add(Me.LblLambdaCarpShear)
        Me.TabSLF2.Controls.Add(Me.Label94)
        Me.TabSLF2.Controls.Add(Me.Label88)
        Me.TabSLF2.Controls.Add(Me.LblksDsigRskPsup)
        Me.TabSLF2.Controls.Add(Me.Label95)
        Me.TabSLF2.Controls.Add(Me.Label89)
        Me.TabSLF2.Controls.Add(Me.LblksDsigRskPinf)
        Me.TabSLF2.Controls.Add(Me.Label96)
        Me.TabSLF2.Controls.Add(Me.Label90)
        Me.TabSLF2.Controls.Add(Me.LblGammaFf_carp)
        Me.TabSLF2.Controls.Add(Me.Label97)
        Me.TabSLF2.Controls.Add(Me.Label98)
        Me.TabSLF2.Controls.Add(Me.Label99)
        Me.TabSLF2.Controls.Add(Me.Label100)
        Me.TabSLF2.Controls.Add(Me.DGVCarpenteriaSLF)
        Me.TabSLF2.Controls.Add(Me.LblNota)
        Me.TabSLF2.Controls.Add(Me.Label80)
        Me.TabSLF2.Controls.Add(Me.Label81)
        Me.TabSLF2.Controls.Add(Me.Label82)
        Me.TabSLF2.Controls.Add(Me.Label83)
        Me.TabSLF2.Name = "TabSLF2"
        Me.TabSLF2.TabIndex = 10
        Me.TabSLF2.AutoScroll = True
        Me.TabSLF2.UseVisualStyleBackColor = True
        Me.TabSLF2.Text = "Fatigue: structural steel"
        Me.Label10.Location = New System.Drawing.Point(6, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(290, 18)
        Me.Label10.Text = "Fatigue of the structural steel (EN 1993-1-9)"
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label35)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.LblGammaFCarpenteria1)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label42)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label36)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.LblLambdaCarpMom1)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label43)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label37)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.LblLambdaCarpShear1)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label123)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label38)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.LblksDsigRskPsup1)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label128)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label41)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.LblksDsigRskPinf1)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label131)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.Label132)
        Me.GrbDatiFaticaCarpenteria.Controls.Add(Me.DGVCarpenteriaSLF1)
        Me.GrbDatiFaticaCarpenteria.Location = New System.Drawing.Point(6, 30)
        Me.GrbDatiFaticaCarpenteria.Name = "GrbDatiFaticaCarpenteria"
        Me.GrbDatiFaticaCarpenteria.Size = New System.Drawing.Size(541, 372)
        Me.GrbDatiFaticaCarpenteria.Text = "Fatigue data of the structural steel"
        Me.Label35.Location = New System.Drawing.Point(8, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 18)
        Me.Label35.Text = "γFf"
        Me.LblGammaFCarpenteria1.Location = New System.Drawing.Point(398, 20)
        Me.LblGammaFCarpenteria1.Name = "LblGammaFCarpenteria1"
        Me.LblGammaFCarpenteria1.Size = New System.Drawing.Size(74, 18)
        Me.LblGammaFCarpenteria1.Text = "--"
        Me.Label42.Location = New System.Drawing.Point(478, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(9, 18)
        Me.Label42.Text = ""
        Me.Label36.Location = New System.Drawing.Point(8, 44)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(82, 18)
        Me.Label36.Text = "λ (bending)"
        Me.LblLambdaCarpMom1.Location = New System.Drawing.Point(398, 44)
        Me.LblLambdaCarpMom1.Name = "LblLambdaCarpMom1"
        Me.LblLambdaCarpMom1.Size = New System.Drawing.Size(74, 18)
        Me.LblLambdaCarpMom1.Text = "--"
        Me.Label43.Location = New System.Drawing.Point(478, 44)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(9, 18)
        Me.Label43.Text = ""
        Me.Label37.Location = New System.Drawing.Point(8, 68)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(66, 18)
        Me.Label37.Text = "λ (shear)"
        Me.LblLambdaCarpShear1.Location = New System.Drawing.Point(398, 68)
        Me.LblLambdaCarpShear1.Name = "LblLambdaCarpShear1"
        Me.LblLambdaCarpShear1.Size = New System.Drawing.Size(74, 18)
        Me.LblLambdaCarpShear1.Text = "--"
        Me.Label123.Location = New System.Drawing.Point(478, 68)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(9, 18)
        Me.Label123.Text = ""
        Me.Label38.Location = New System.Drawing.Point(8, 92)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(121, 18)
        Me.Label38.Text = "ks ΔσC top flange"
        Me.LblksDsigRskPsup1.Location = New System.Drawing.Point(398, 92)
        Me.LblksDsigRskPsup1.Name = "LblksDsigRskPsup1"
        Me.LblksDsigRskPsup1.Size = New System.Drawing.Size(74, 18)
        Me.LblksDsigRskPsup1.Text = "--"
        Me.Label128.Location = New System.Drawing.Point(478, 92)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(55, 18)
        Me.Label128.Text = "N/mm²"
        Me.Label41.Location = New System.Drawing.Point(8, 116)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(146, 18)
        Me.Label41.Text = "ks ΔσC bottom flange"
        Me.LblksDsigRskPinf1.Location = New System.Drawing.Point(398, 116)
        Me.LblksDsigRskPinf1.Name = "LblksDsigRskPinf1"
        Me.LblksDsigRskPinf1.Size = New System.Drawing.Size(74, 18)
        Me.LblksDsigRskPinf1.Text = "--"
        Me.Label131.Location = New System.Drawing.Point(478, 116)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(55, 18)
        Me.Label131.Text = "N/mm²"
        Me.Label132.Location = New System.Drawing.Point(8, 140)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(145, 18)
        Me.Label132.Text = "Details of the section"
        Me.DGVCarpenteriaSLF1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCarpenteriaSLF1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.Column10, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37})
        Me.DGVCarpenteriaSLF1.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVCarpenteriaSLF1.RowHeadersWidth = 24
        Me.DGVCarpenteriaSLF1.Location = New System.Drawing.Point(8, 164)
        Me.DGVCarpenteriaSLF1.Name = "DGVCarpenteriaSLF1"
        Me.DGVCarpenteriaSLF1.Size = New System.Drawing.Size(440, 200)
        Me.DGVCarpenteriaSLF1.TabIndex = 16
        Me.Label101.Location = New System.Drawing.Point(553, 30)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(129, 18)
        Me.Label101.Text = "Stresses in N/mm²"
        Me.Label102.Location = New System.Drawing.Point(705, 30)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(87, 18)
        Me.Label102.Text = "EN 1993-1-9"
        Me.Label84.Location = New System.Drawing.Point(553, 54)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(24, 18)
        Me.Label84.Text = "γF"
        Me.LblGammaFCarpenteria.Location = New System.Drawing.Point(705, 54)
        Me.LblGammaFCarpenteria.Name = "LblGammaFCarpenteria"
        Me.LblGammaFCarpenteria.Size = New System.Drawing.Size(90, 18)
        Me.LblGammaFCarpenteria.Text = "--"
        Me.Label91.Location = New System.Drawing.Point(798, 54)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(9, 18)
        Me.Label91.Text = ""
        Me.Label85.Location = New System.Drawing.Point(553, 78)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(32, 18)
        Me.Label85.Text = "γMf"
        Me.LblGammaMCarpenteria.Location = New System.Drawing.Point(705, 78)
        Me.LblGammaMCarpenteria.Name = "LblGammaMCarpenteria"
        Me.LblGammaMCarpenteria.Size = New System.Drawing.Size(90, 18)
        Me.LblGammaMCarpenteria.Text = "--"
        Me.Label92.Location = New System.Drawing.Point(798, 78)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(9, 18)
        Me.Label92.Text = ""
        Me.Label86.Location = New System.Drawing.Point(553, 102)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(82, 18)
        Me.Label86.Text = "λ (bending)"
        Me.LblLambdaCarpMom.Location = New System.Drawing.Point(705, 102)
        Me.LblLambdaCarpMom.Name = "LblLambdaCarpMom"
        Me.LblLambdaCarpMom.Size = New System.Drawing.Size(90, 18)
        Me.LblLambdaCarpMom.Text = "--"
        Me.Label93.Location = New System.Drawing.Point(798, 102)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(9, 18)
        Me.Label93.Text = ""
        Me.Label87.Location = New System.Drawing.Point(553, 126)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(66, 18)
        Me.Label87.Text = "λ (shear)"
        Me.LblLambdaCarpShear.Location = New System.Drawing.Point(705, 126)
        Me.LblLambdaCarpShear.Name = "LblLambdaCarpShear"
        Me.LblLambdaCarpShear.Size = New System.Drawing.Size(90, 18)
        Me.LblLambdaCarpShear.Text = "--"
        Me.Label94.Location = New System.Drawing.Point(798, 126)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(9, 18)
        Me.Label94.Text = ""
        Me.Label88.Location = New System.Drawing.Point(553, 150)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(121, 18)
        Me.Label88.Text = "ks ΔσC top flange"
        Me.LblksDsigRskPsup.Location = New System.Drawing.Point(705, 150)
        Me.LblksDsigRskPsup.Name = "LblksDsigRskPsup"
        Me.LblksDsigRskPsup.Size = New System.Drawing.Size(90, 18)
        Me.LblksDsigRskPsup.Text = "--"
        Me.Label95.Location = New System.Drawing.Point(798, 150)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(55, 18)
        Me.Label95.Text = "N/mm²"
        Me.Label89.Location = New System.Drawing.Point(553, 174)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(146, 18)
        Me.Label89.Text = "ks ΔσC bottom flange"
        Me.LblksDsigRskPinf.Location = New System.Drawing.Point(705, 174)
        Me.LblksDsigRskPinf.Name = "LblksDsigRskPinf"
        Me.LblksDsigRskPinf.Size = New System.Drawing.Size(90, 18)
        Me.LblksDsigRskPinf.Text = "--"
        Me.Label96.Location = New System.Drawing.Point(798, 174)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(55, 18)
        Me.Label96.Text = "N/mm²"
        Me.Label90.Location = New System.Drawing.Point(553, 198)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(29, 18)
        Me.Label90.Text = "γFf"
        Me.LblGammaFf_carp.Location = New System.Drawing.Point(705, 198)
        Me.LblGammaFf_carp.Name = "LblGammaFf_carp"
        Me.LblGammaFf_carp.Size = New System.Drawing.Size(90, 18)
        Me.LblGammaFf_carp.Text = "--"
        Me.Label97.Location = New System.Drawing.Point(798, 198)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(9, 18)
        Me.Label97.Text = ""
        Me.Label98.Location = New System.Drawing.Point(553, 222)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(136, 18)
        Me.Label98.Text = "Check of the details"
        Me.Label99.Location = New System.Drawing.Point(553, 246)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(171, 18)
        Me.Label99.Text = "γFf ΔσE,2 / (ΔσC/γMf) ≤ 1"
        Me.Label100.Location = New System.Drawing.Point(553, 270)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(171, 18)
        Me.Label100.Text = "γFf ΔτE,2 / (ΔτC/γMf) ≤ 1"
        Me.DGVCarpenteriaSLF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCarpenteriaSLF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Detail, Me.gF_DSigE, Me.DSigRs_gM, Me.Eta})
        Me.DGVCarpenteriaSLF.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVCarpenteriaSLF.RowHeadersWidth = 24
        Me.DGVCarpenteriaSLF.Location = New System.Drawing.Point(553, 294)
        Me.DGVCarpenteriaSLF.Name = "DGVCarpenteriaSLF"
        Me.DGVCarpenteriaSLF.Size = New System.Drawing.Size(420, 180)
        Me.DGVCarpenteriaSLF.TabIndex = 28
        Me.LblNota.Location = New System.Drawing.Point(6, 480)
        Me.LblNota.Name = "LblNota"
        Me.LblNota.Size = New System.Drawing.Size(341, 18)
        Me.LblNota.Text = "Note: the ranges come from the fatigue load model."
        Me.Label80.Location = New System.Drawing.Point(6, 504)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(205, 18)
        Me.Label80.Text = "ΔσE,2: equivalent stress range"
        Me.Label81.Location = New System.Drawing.Point(6, 528)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(140, 18)
        Me.Label81.Text = "ΔσC: detail category"
        Me.Label82.Location = New System.Drawing.Point(6, 552)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(216, 18)
        Me.Label82.Text = "γFf: partial factor on the actions"
        Me.Label83.Location = New System.Drawing.Point(6, 576)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(239, 18)
        Me.Label83.Text = "γMf: partial factor on the resistance"
        Me.TabWebB.Controls.Add(Me.GrbWebBreathingGlobal)
        Me.TabWebB.Controls.Add(Me.GrbWebBreathingLocal)
        Me.TabWebB.Controls.Add(Me.GrbWebBreathingLocalGlobal)
        Me.TabWebB.Name = "TabWebB"
        Me.TabWebB.TabIndex = 11
        Me.TabWebB.AutoScroll = True
        Me.TabWebB.UseVisualStyleBackColor = True
        Me.TabWebB.Text = "Web breathing"
        Me.GrbWebBreathingGlobal.Controls.Add(Me.DGVWebBreathingGlobal)
        Me.GrbWebBreathingGlobal.Location = New System.Drawing.Point(6, 6)
        Me.GrbWebBreathingGlobal.Name = "GrbWebBreathingGlobal"
        Me.GrbWebBreathingGlobal.Size = New System.Drawing.Size(316, 448)
        Me.GrbWebBreathingGlobal.Text = "Whole web panel"
        Me.DGVWebBreathingGlobal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVWebBreathingGlobal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn30})
        Me.DGVWebBreathingGlobal.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVWebBreathingGlobal.RowHeadersWidth = 24
        Me.DGVWebBreathingGlobal.Location = New System.Drawing.Point(8, 20)
        Me.DGVWebBreathingGlobal.Name = "DGVWebBreathingGlobal"
        Me.DGVWebBreathingGlobal.Size = New System.Drawing.Size(300, 420)
        Me.DGVWebBreathingGlobal.TabIndex = 0
        Me.GrbWebBreathingLocal.Controls.Add(Me.LblSiNoSubPanel)
        Me.GrbWebBreathingLocal.Controls.Add(Me.DGVWebBreathingLocal)
        Me.GrbWebBreathingLocal.Location = New System.Drawing.Point(328, 6)
        Me.GrbWebBreathingLocal.Name = "GrbWebBreathingLocal"
        Me.GrbWebBreathingLocal.Size = New System.Drawing.Size(496, 432)
        Me.GrbWebBreathingLocal.Text = "Sub-panels"
        Me.LblSiNoSubPanel.Location = New System.Drawing.Point(8, 20)
        Me.LblSiNoSubPanel.Name = "LblSiNoSubPanel"
        Me.LblSiNoSubPanel.Size = New System.Drawing.Size(186, 18)
        Me.LblSiNoSubPanel.Text = "The web has no sub-panels."
        Me.DGVWebBreathingLocal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVWebBreathingLocal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29})
        Me.DGVWebBreathingLocal.ContextMenuStrip = Me.CMnuServiceDGV
        Me.DGVWebBreathingLocal.RowHeadersWidth = 24
        Me.DGVWebBreathingLocal.Location = New System.Drawing.Point(8, 44)
        Me.DGVWebBreathingLocal.Name = "DGVWebBreathingLocal"
        Me.DGVWebBreathingLocal.Size = New System.Drawing.Size(480, 380)
        Me.DGVWebBreathingLocal.TabIndex = 1
        Me.GrbWebBreathingLocalGlobal.Controls.Add(Me.TableLayoutPanel2)
        Me.GrbWebBreathingLocalGlobal.Location = New System.Drawing.Point(6, 460)
        Me.GrbWebBreathingLocalGlobal.Name = "GrbWebBreathingLocalGlobal"
        Me.GrbWebBreathingLocalGlobal.Size = New System.Drawing.Size(680, 56)
        Me.GrbWebBreathingLocalGlobal.Text = "Result"
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 215.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 449.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblCheckWebBreathing, 1, 0)
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 20)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(664, 28)
        Me.PictureBox8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(205, 18)
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.LblCheckWebBreathing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCheckWebBreathing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCheckWebBreathing.Name = "LblCheckWebBreathing"
        Me.LblCheckWebBreathing.Size = New System.Drawing.Size(443, 22)
        Me.NomeFibraDataGridViewTextBoxColumn.DataPropertyName = "NomeFibra"
        Me.NomeFibraDataGridViewTextBoxColumn.HeaderText = "Fibre"
        Me.NomeFibraDataGridViewTextBoxColumn.Name = "NomeFibraDataGridViewTextBoxColumn"
        Me.NomeFibraDataGridViewTextBoxColumn.Width = 60
        Me.SigmaF1.DataPropertyName = "SigmaF1"
        Me.SigmaF1.HeaderText = "σ ph.1"
        Me.SigmaF1.Name = "SigmaF1"
        Me.SigmaF1.Width = 61
        Me.SigmaF2aUncracked.DataPropertyName = "SigmaF2aUncracked"
        Me.SigmaF2aUncracked.HeaderText = "σ 2a"
        Me.SigmaF2aUncracked.Name = "SigmaF2aUncracked"
        Me.SigmaF2aUncracked.Width = 60
        Me.SigmaF2aCracked.DataPropertyName = "SigmaF2aCracked"
        Me.SigmaF2aCracked.HeaderText = "σ 2a cr."
        Me.SigmaF2aCracked.Name = "SigmaF2aCracked"
        Me.SigmaF2aCracked.Width = 69
        Me.SigmaF2bUncracked.DataPropertyName = "SigmaF2bUncracked"
        Me.SigmaF2bUncracked.HeaderText = "σ 2b"
        Me.SigmaF2bUncracked.Name = "SigmaF2bUncracked"
        Me.SigmaF2bUncracked.Width = 60
        Me.SigmaF2bCracked.DataPropertyName = "SigmaF2bCracked"
        Me.SigmaF2bCracked.HeaderText = "σ 2b cr."
        Me.SigmaF2bCracked.Name = "SigmaF2bCracked"
        Me.SigmaF2bCracked.Width = 69
        Me.SigmaF2cUncracked.DataPropertyName = "SigmaF2cUncracked"
        Me.SigmaF2cUncracked.HeaderText = "σ 2c"
        Me.SigmaF2cUncracked.Name = "SigmaF2cUncracked"
        Me.SigmaF2cUncracked.Width = 60
        Me.SigmaF2cCracked.DataPropertyName = "SigmaF2cCracked"
        Me.SigmaF2cCracked.HeaderText = "σ 2c cr."
        Me.SigmaF2cCracked.Name = "SigmaF2cCracked"
        Me.SigmaF2cCracked.Width = 68
        Me.SigmaF2tot.DataPropertyName = "SigmaF2tot"
        Me.SigmaF2tot.HeaderText = "σ ph.2 tot"
        Me.SigmaF2tot.Name = "SigmaF2tot"
        Me.SigmaF2tot.Width = 82
        Me.SigmaF3aUncracked.DataPropertyName = "SigmaF3aUncracked"
        Me.SigmaF3aUncracked.HeaderText = "σ 3a"
        Me.SigmaF3aUncracked.Name = "SigmaF3aUncracked"
        Me.SigmaF3aUncracked.Width = 60
        Me.SigmaF3aCracked.DataPropertyName = "SigmaF3aCracked"
        Me.SigmaF3aCracked.HeaderText = "σ 3a cr."
        Me.SigmaF3aCracked.Name = "SigmaF3aCracked"
        Me.SigmaF3aCracked.Width = 69
        Me.SigmaF3bUncracked.DataPropertyName = "SigmaF3bUncracked"
        Me.SigmaF3bUncracked.HeaderText = "σ 3b"
        Me.SigmaF3bUncracked.Name = "SigmaF3bUncracked"
        Me.SigmaF3bUncracked.Width = 60
        Me.SigmaF3bCracked.DataPropertyName = "SigmaF3bCracked"
        Me.SigmaF3bCracked.HeaderText = "σ 3b cr."
        Me.SigmaF3bCracked.Name = "SigmaF3bCracked"
        Me.SigmaF3bCracked.Width = 69
        Me.SigmaF3tot.DataPropertyName = "SigmaF3tot"
        Me.SigmaF3tot.HeaderText = "σ total"
        Me.SigmaF3tot.Name = "SigmaF3tot"
        Me.SigmaF3tot.Width = 63
        Me.Eta1.DataPropertyName = "eta"
        Me.Eta1.HeaderText = "η1"
        Me.Eta1.Name = "Eta1"
        Me.Eta1.Width = 60
        Me.SigmaIdeale.DataPropertyName = "SigmaIdeale"
        Me.SigmaIdeale.HeaderText = "σ id"
        Me.SigmaIdeale.Name = "SigmaIdeale"
        Me.SigmaIdeale.Width = 60
        Me.CoefSicSigId.DataPropertyName = "CoefSicSigId"
        Me.CoefSicSigId.HeaderText = "σ id/fyd"
        Me.CoefSicSigId.Name = "CoefSicSigId"
        Me.CoefSicSigId.Width = 70
        Me.SigmaF3bUncrackedMAX.DataPropertyName = "SigmaF3bUncrackedMAX"
        Me.SigmaF3bUncrackedMAX.HeaderText = "σ 3b max"
        Me.SigmaF3bUncrackedMAX.Name = "SigmaF3bUncrackedMAX"
        Me.SigmaF3bUncrackedMAX.Width = 80
        Me.SigmaF3bCrackedMAX.DataPropertyName = "SigmaF3bCrackedMAX"
        Me.SigmaF3bCrackedMAX.HeaderText = "σ 3b cr. max"
        Me.SigmaF3bCrackedMAX.Name = "SigmaF3bCrackedMAX"
        Me.SigmaF3bCrackedMAX.Width = 100
        Me.SigmaF3bUncrackedMIN.DataPropertyName = "SigmaF3bUncrackedMIN"
        Me.SigmaF3bUncrackedMIN.HeaderText = "σ 3b min"
        Me.SigmaF3bUncrackedMIN.Name = "SigmaF3bUncrackedMIN"
        Me.SigmaF3bUncrackedMIN.Width = 76
        Me.SigmaF3bCrackedMIN.DataPropertyName = "SigmaF3bCrackedMIN"
        Me.SigmaF3bCrackedMIN.HeaderText = "σ 3b cr. min"
        Me.SigmaF3bCrackedMIN.Name = "SigmaF3bCrackedMIN"
        Me.SigmaF3bCrackedMIN.Width = 96
        Me.SigmaTotF3UnCracked_max.DataPropertyName = "SigmaTotF3UnCracked_max"
        Me.SigmaTotF3UnCracked_max.HeaderText = "σ tot max"
        Me.SigmaTotF3UnCracked_max.Name = "SigmaTotF3UnCracked_max"
        Me.SigmaTotF3UnCracked_max.Width = 83
        Me.SigmaTotF3Cracked_max.DataPropertyName = "SigmaTotF3Cracked_max"
        Me.SigmaTotF3Cracked_max.HeaderText = "σ tot cr. max"
        Me.SigmaTotF3Cracked_max.Name = "SigmaTotF3Cracked_max"
        Me.SigmaTotF3Cracked_max.Width = 102
        Me.SigmaTotF3UnCracked_min.DataPropertyName = "SigmaTotF3UnCracked_min"
        Me.SigmaTotF3UnCracked_min.HeaderText = "σ tot min"
        Me.SigmaTotF3UnCracked_min.Name = "SigmaTotF3UnCracked_min"
        Me.SigmaTotF3UnCracked_min.Width = 79
        Me.SigmaTotF3Cracked_min.DataPropertyName = "SigmaTotF3Cracked_min"
        Me.SigmaTotF3Cracked_min.HeaderText = "σ tot cr. min"
        Me.SigmaTotF3Cracked_min.Name = "SigmaTotF3Cracked_min"
        Me.SigmaTotF3Cracked_min.Width = 98
        Me.DeltaSigmaTau.DataPropertyName = "DeltaSigmaTau"
        Me.DeltaSigmaTau.HeaderText = "Δσ, Δτ"
        Me.DeltaSigmaTau.Name = "DeltaSigmaTau"
        Me.DeltaSigmaTau.Width = 62
        Me.NomeFibra.DataPropertyName = "NomeFibra"
        Me.NomeFibra.HeaderText = "Fibre"
        Me.NomeFibra.Name = "NomeFibra"
        Me.NomeFibra.Width = 60
        Me.LabelRigaDataGridViewTextBoxColumn.DataPropertyName = "LabelRiga"
        Me.LabelRigaDataGridViewTextBoxColumn.HeaderText = "Phase"
        Me.LabelRigaDataGridViewTextBoxColumn.Name = "LabelRigaDataGridViewTextBoxColumn"
        Me.LabelRigaDataGridViewTextBoxColumn.Width = 60
        Me.NDataGridViewTextBoxColumn.DataPropertyName = "N"
        Me.NDataGridViewTextBoxColumn.HeaderText = "N"
        Me.NDataGridViewTextBoxColumn.Name = "NDataGridViewTextBoxColumn"
        Me.NDataGridViewTextBoxColumn.Width = 60
        Me.VDataGridViewTextBoxColumn.DataPropertyName = "V"
        Me.VDataGridViewTextBoxColumn.HeaderText = "V"
        Me.VDataGridViewTextBoxColumn.Name = "VDataGridViewTextBoxColumn"
        Me.VDataGridViewTextBoxColumn.Width = 60
        Me.MDataGridViewTextBoxColumn.DataPropertyName = "M"
        Me.MDataGridViewTextBoxColumn.HeaderText = "M"
        Me.MDataGridViewTextBoxColumn.Name = "MDataGridViewTextBoxColumn"
        Me.MDataGridViewTextBoxColumn.Width = 60
        Me.TDataGridViewTextBoxColumn.DataPropertyName = "T"
        Me.TDataGridViewTextBoxColumn.HeaderText = "T"
        Me.TDataGridViewTextBoxColumn.Name = "TDataGridViewTextBoxColumn"
        Me.TDataGridViewTextBoxColumn.Width = 60
        Me.NDataGridViewTextBoxColumn1.DataPropertyName = "N"
        Me.NDataGridViewTextBoxColumn1.HeaderText = "N [kN]"
        Me.NDataGridViewTextBoxColumn1.Name = "NDataGridViewTextBoxColumn1"
        Me.NDataGridViewTextBoxColumn1.Width = 60
        Me.MDataGridViewTextBoxColumn1.DataPropertyName = "M"
        Me.MDataGridViewTextBoxColumn1.HeaderText = "M [kNm]"
        Me.MDataGridViewTextBoxColumn1.Name = "MDataGridViewTextBoxColumn1"
        Me.MDataGridViewTextBoxColumn1.Width = 72
        Me.ZplDataGridViewTextBoxColumn.DataPropertyName = "zpl"
        Me.ZplDataGridViewTextBoxColumn.HeaderText = "zpl [mm]"
        Me.ZplDataGridViewTextBoxColumn.Name = "ZplDataGridViewTextBoxColumn"
        Me.ZplDataGridViewTextBoxColumn.Width = 77
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "N"
        Me.DataGridViewTextBoxColumn1.HeaderText = "N [kN]"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 60
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "M"
        Me.DataGridViewTextBoxColumn2.HeaderText = "M [kNm]"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 72
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "zpl"
        Me.DataGridViewTextBoxColumn3.HeaderText = "zpl [mm]"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 77
        Me.Componente.HeaderText = "Flange"
        Me.Componente.Name = "Componente"
        Me.Componente.Width = 170
        Me.c.HeaderText = "c [mm]"
        Me.c.Name = "c"
        Me.c.Width = 65
        Me.t.HeaderText = "t [mm]"
        Me.t.Name = "t"
        Me.t.Width = 63
        Me.lambdap.HeaderText = "λp"
        Me.lambdap.Name = "lambdap"
        Me.lambdap.Width = 60
        Me.rho.HeaderText = "ρ"
        Me.rho.Name = "rho"
        Me.rho.Width = 60
        Me.Aceff.HeaderText = "Ac,eff [mm²]"
        Me.Aceff.Name = "Aceff"
        Me.Aceff.Width = 104
        Me.BetaShLag.HeaderText = "β (shear lag)"
        Me.BetaShLag.Name = "BetaShLag"
        Me.BetaShLag.Width = 102
        Me.AeffShlBuck.HeaderText = "Ac,eff · β [mm²]"
        Me.AeffShlBuck.Name = "AeffShlBuck"
        Me.AeffShlBuck.Width = 129
        Me.DataGridViewTextBoxColumn21.HeaderText = ""
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 140
        Me.SubPI.HeaderText = "I"
        Me.SubPI.Name = "SubPI"
        Me.SubPI.Width = 60
        Me.SubPII.HeaderText = "II"
        Me.SubPII.Name = "SubPII"
        Me.SubPII.Width = 60
        Me.SubPIII.HeaderText = "III"
        Me.SubPIII.Name = "SubPIII"
        Me.SubPIII.Width = 60
        Me.SubPIV.HeaderText = "IV"
        Me.SubPIV.Name = "SubPIV"
        Me.SubPIV.Width = 60
        Me.SubPV.HeaderText = "V"
        Me.SubPV.Name = "SubPV"
        Me.SubPV.Width = 60
        Me.SubPVI.HeaderText = "VI"
        Me.SubPVI.Name = "SubPVI"
        Me.SubPVI.Width = 60
        Me.SubPVII.HeaderText = "VII"
        Me.SubPVII.Name = "SubPVII"
        Me.SubPVII.Width = 60
        Me.DataGridViewTextBoxColumn22.HeaderText = ""
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 80
        Me.TopSX.HeaderText = "Top left"
        Me.TopSX.Name = "TopSX"
        Me.TopSX.Width = 70
        Me.TopDX.HeaderText = "Top right"
        Me.TopDX.Name = "TopDX"
        Me.TopDX.Width = 78
        Me.BotSX.HeaderText = "Bottom left"
        Me.BotSX.Name = "BotSX"
        Me.BotSX.Width = 93
        Me.BotDX.HeaderText = "Bottom right"
        Me.BotDX.Name = "BotDX"
        Me.BotDX.Width = 101
        Me.DataGridViewTextBoxColumn23.HeaderText = ""
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 120
        Me.DataGridViewTextBoxColumn24.HeaderText = "Top left"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Width = 70
        Me.DataGridViewTextBoxColumn31.HeaderText = "Top right"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Width = 78
        Me.DataGridViewTextBoxColumn32.HeaderText = "Bottom left"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Width = 93
        Me.DataGridViewTextBoxColumn33.HeaderText = "Bottom right"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Width = 101
        Me.Label.HeaderText = ""
        Me.Label.Name = "Label"
        Me.Label.Width = 90
        Me.WebPanel.HeaderText = "Web panel"
        Me.WebPanel.Name = "WebPanel"
        Me.WebPanel.Width = 88
        Me.Column1.HeaderText = "Sub-panel 1"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 97
        Me.Column2.HeaderText = "Sub-panel 2"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 97
        Me.Column3.HeaderText = "Sub-panel 3"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 97
        Me.DataGridViewTextBoxColumn4.HeaderText = "Part"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 110
        Me.DataGridViewTextBoxColumn5.HeaderText = "A [mm²]"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 76
        Me.DataGridViewTextBoxColumn6.HeaderText = "z [mm]"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 65
        Me.DataGridViewTextBoxColumn7.HeaderText = "J [mm⁴]"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 71
        Me.DataGridViewTextBoxColumn8.HeaderText = "Part"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 110
        Me.DataGridViewTextBoxColumn9.HeaderText = "A [mm²]"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 76
        Me.DataGridViewTextBoxColumn10.HeaderText = "z [mm]"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 65
        Me.DataGridViewTextBoxColumn11.HeaderText = "J [mm⁴]"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 71
        Me.DataGridViewTextBoxColumn12.HeaderText = ""
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 100
        Me.DataGridViewTextBoxColumn13.HeaderText = "Stiffener 1"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 88
        Me.DataGridViewTextBoxColumn14.HeaderText = "Stiffener 2"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 88
        Me.DataGridViewTextBoxColumn15.HeaderText = "Lumped"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 71
        Me.DataGridViewTextBoxColumn16.HeaderText = "Plate"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 90
        Me.DataGridViewTextBoxColumn17.HeaderText = ""
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 60
        Me.DataGridViewTextBoxColumn18.HeaderText = "Column"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 90
        Me.DataGridViewTextBoxColumn19.HeaderText = ""
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 60
        Me.Column4.HeaderText = "Part"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 90
        Me.Column5.HeaderText = "A [mm²]"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 76
        Me.Column6.HeaderText = "z [mm]"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 65
        Me.Column7.HeaderText = "J [mm⁴]"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 71
        Me.Comp.HeaderText = "Part"
        Me.Comp.Name = "Comp"
        Me.Comp.Width = 140
        Me.A.HeaderText = "ΔA [mm²]"
        Me.A.Name = "A"
        Me.A.Width = 84
        Me.zG.HeaderText = "z [mm]"
        Me.zG.Name = "zG"
        Me.zG.Width = 65
        Me.Jy.HeaderText = "J [mm⁴]"
        Me.Jy.Name = "Jy"
        Me.Jy.Width = 71
        Me.DataGridViewTextBoxColumn20.HeaderText = ""
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 90
        Me.F1.HeaderText = "Phase 1"
        Me.F1.Name = "F1"
        Me.F1.Width = 71
        Me.F2a.HeaderText = "Phase 2a"
        Me.F2a.Name = "F2a"
        Me.F2a.Width = 79
        Me.F2b.HeaderText = "Phase 2b"
        Me.F2b.Name = "F2b"
        Me.F2b.Width = 79
        Me.F2c.HeaderText = "Phase 2c"
        Me.F2c.Name = "F2c"
        Me.F2c.Width = 78
        Me.F3.HeaderText = "Phase 3b"
        Me.F3.Name = "F3"
        Me.F3.Width = 79
        Me.Column9.HeaderText = "Phase 3b cracked"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 132
        Me.Column8.HeaderText = ""
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 70
        Me.LeftWeb.HeaderText = "Web left"
        Me.LeftWeb.Name = "LeftWeb"
        Me.LeftWeb.Width = 74
        Me.RightWeb.HeaderText = "Web right"
        Me.RightWeb.Name = "RightWeb"
        Me.RightWeb.Width = 82
        Me.TopLeftFlange.HeaderText = "Top fl. left"
        Me.TopLeftFlange.Name = "TopLeftFlange"
        Me.TopLeftFlange.Width = 87
        Me.TopRightFlange.HeaderText = "Top fl. right"
        Me.TopRightFlange.Name = "TopRightFlange"
        Me.TopRightFlange.Width = 95
        Me.BottomLeftFlange.HeaderText = "Bot. fl. left"
        Me.BottomLeftFlange.Name = "BottomLeftFlange"
        Me.BottomLeftFlange.Width = 89
        Me.BottomRightFlange.HeaderText = "Bot. fl. right"
        Me.BottomRightFlange.Name = "BottomRightFlange"
        Me.BottomRightFlange.Width = 97
        Me.VerticalStiff.HeaderText = "Vertical"
        Me.VerticalStiff.Name = "VerticalStiff"
        Me.VerticalStiff.Width = 70
        Me.Fase.HeaderText = "Phase"
        Me.Fase.Name = "Fase"
        Me.Fase.Width = 60
        Me.Taglio.HeaderText = "V"
        Me.Taglio.Name = "Taglio"
        Me.Taglio.Width = 90
        Me.MomStatico.HeaderText = "S"
        Me.MomStatico.Name = "MomStatico"
        Me.MomStatico.Width = 90
        Me.MomInerzia.HeaderText = "J"
        Me.MomInerzia.Name = "MomInerzia"
        Me.MomInerzia.Width = 90
        Me.FlussoEl.HeaderText = "vL,Ed"
        Me.FlussoEl.Name = "FlussoEl"
        Me.FlussoEl.Width = 80
        Me.DataGridViewTextBoxColumn26.HeaderText = ""
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Width = 110
        Me.DataGridViewTextBoxColumn30.HeaderText = "Web panel"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Width = 88
        Me.DataGridViewTextBoxColumn25.HeaderText = ""
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Width = 110
        Me.DataGridViewTextBoxColumn27.HeaderText = "Sub-panel 1"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 97
        Me.DataGridViewTextBoxColumn28.HeaderText = "Sub-panel 2"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Width = 97
        Me.DataGridViewTextBoxColumn29.HeaderText = "Sub-panel 3"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.Width = 97
        Me.Detail.HeaderText = "Detail"
        Me.Detail.Name = "Detail"
        Me.Detail.Width = 172
        Me.gF_DSigE.HeaderText = "γFf ΔσE"
        Me.gF_DSigE.Name = "gF_DSigE"
        Me.gF_DSigE.Width = 70
        Me.DSigRs_gM.HeaderText = "ΔσC/γMf"
        Me.DSigRs_gM.Name = "DSigRs_gM"
        Me.DSigRs_gM.Width = 75
        Me.Eta.HeaderText = "η"
        Me.Eta.Name = "Eta"
        Me.Eta.Width = 60
        Me.DataGridViewTextBoxColumn34.HeaderText = "Detail"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Width = 157
        Me.DataGridViewTextBoxColumn35.HeaderText = "ΔσC"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Width = 60
        Me.Column10.HeaderText = "t1"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 60
        Me.DataGridViewTextBoxColumn36.HeaderText = "t2"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Width = 60
        Me.DataGridViewTextBoxColumn37.HeaderText = "e"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Width = 60
        Me.CSigmaOutputBindingSource.DataSource = GetType(Global.PontiEC4.CSigmaOutput)
        Me.CSezioneFaseBindingSource.DataSource = GetType(Global.PontiEC4.CSezioneFase)
        Me.CRiepSollOutBindingSource.DataSource = GetType(Global.PontiEC4.CRiepilogSollOut)
        Me.COutputMplBindingSource.DataSource = GetType(Global.PontiEC4.COutputMpl)
        Me.COutputMplFBindingSource.DataSource = GetType(Global.PontiEC4.COutputMpl)
        Me.CMnuServiceDGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMnuServDGVCopy})
        Me.CMnuServiceDGV.Name = "CMnuServiceDGV"
        Me.CMnuServiceDGV.Size = New System.Drawing.Size(103, 26)
        Me.CMnuServDGVCopy.Name = "CMnuServDGVCopy"
        Me.CMnuServDGVCopy.Size = New System.Drawing.Size(102, 22)
        Me.CMnuServDGVCopy.Text = "Copy"
        Me.CMnuSigma.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyCMnuSigmaItem})
        Me.CMnuSigma.Name = "CMnuSigma"
        Me.CMnuSigma.Size = New System.Drawing.Size(103, 26)
        Me.CopyCMnuSigmaItem.Name = "CopyCMnuSigmaItem"
        Me.CopyCMnuSigmaItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyCMnuSigmaItem.Text = "Copy"
        Me.CMnuCarGeom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyCMnuCarGeomItem})
        Me.CMnuCarGeom.Name = "CMnuCarGeom"
        Me.CMnuCarGeom.Size = New System.Drawing.Size(103, 26)
        Me.CopyCMnuCarGeomItem.Name = "CopyCMnuCarGeomItem"
        Me.CopyCMnuCarGeomItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyCMnuCarGeomItem.Text = "Copy"
        '
        'FormOutput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1260, 760)
        Me.Controls.Add(Me.GrpListe)
        Me.Controls.Add(Me.TabVerifiche)
        Me.Name = "FormOutput"
        Me.Text = "Results of the section"
        CType(Me.DGVTensioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSigmaOutputBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSezioneFaseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRiepSoll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRiepSollOutBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVbRd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVbwRd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVbfRd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMedMfplratio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEta1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicInteraz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVRd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVMpl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COutputMplBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVMplf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COutputMplFBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPannelli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVParteCompRibsEscl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDepurInstLocale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVGlobaleRibs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCoeffInstGlobale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDepLocGlob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCarattGeometriche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicDiagrammaPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicnPrd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSigcrStif1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_LTBStiff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVertStiffCheck1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSigcrStif2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFlussoEl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVWebBreathingLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVWebBreathingGlobal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDepCompless, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCoeffBuckFlange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVSubPanelsFlange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVStiffFlange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVPlateColumnFlange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCarpenteriaSLF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCarpenteriaSLF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMnuCarGeom.ResumeLayout(False)
        Me.CMnuSigma.ResumeLayout(False)
        Me.GrbDatiFaticaCarpenteria.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GrbArmFatica.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabCarGeom0.ResumeLayout(False)
        Me.GrbWebBreathingLocalGlobal.ResumeLayout(False)
        Me.GrbWebBreathingGlobal.ResumeLayout(False)
        Me.GrbWebBreathingLocal.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabWebB.ResumeLayout(False)
        Me.TabSLF2.ResumeLayout(False)
        Me.GrbCheckVertStiff.ResumeLayout(False)
        Me.GrbIvstifmin.ResumeLayout(False)
        Me.GrbTorsBuckling.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.CMnuServiceDGV.ResumeLayout(False)
        Me.GrbPioliFatica.ResumeLayout(False)
        Me.TblLayoutPioliFatica1.ResumeLayout(False)
        Me.TabSLF1.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.TblLayautFlussi.ResumeLayout(False)
        Me.TblLayoutPrd12.ResumeLayout(False)
        Me.GrbPioliResistenza.ResumeLayout(False)
        Me.TabPioli.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TblLayoutPanRhocCsi.ResumeLayout(False)
        Me.GrbCarattGeom.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.TabCarGeom2.ResumeLayout(False)
        Me.TabTensioni.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabMplN.ResumeLayout(False)
        Me.TabCarGeom1.ResumeLayout(False)
        Me.TblInterazioneVM.ResumeLayout(False)
        Me.TblLayoutEta1.ResumeLayout(False)
        Me.TblVerificaTaglio.ResumeLayout(False)
        Me.GrbVerTaglio.ResumeLayout(False)
        Me.TblChekInterazioneVM.ResumeLayout(False)
        Me.GrpInterazioneTaglioMomento.ResumeLayout(False)
        Me.TblLayoutTaglioPlastico.ResumeLayout(False)
        Me.GrbTaglioPlastico.ResumeLayout(False)
        Me.TblLayoutShearBuck2.ResumeLayout(False)
        Me.GrpShearBukling.ResumeLayout(False)
        Me.TblLayoutShearBuck1.ResumeLayout(False)
        Me.GrpShearBuklingChk.ResumeLayout(False)
        Me.TabTaglio.ResumeLayout(False)
        Me.TabVerPlastica.ResumeLayout(False)
        Me.TabVerifiche.ResumeLayout(False)
        Me.TblDeltaMshiftAn.ResumeLayout(False)
        Me.TblLayoutRitTerm.ResumeLayout(False)
        Me.GrpListe.ResumeLayout(False)
        Me.GrbRiepilogoSoll.ResumeLayout(False)
        Me.GrpTensioni.ResumeLayout(False)
        Me.TblLayoutPanelVerPl1.ResumeLayout(False)
        Me.TblLayoutPanelVerPl2.ResumeLayout(False)
        Me.TblLayoutPanelClassif.ResumeLayout(False)
        Me.GrpClassVerPlast.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
