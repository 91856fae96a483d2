' Declares the controls of an output form as Friend WithEvents fields. The controls are data grids
' with their binding sources, list boxes, tab pages, group boxes, table layout panels, many labels
' and picture boxes, radio buttons, a button, a context menu with one item, and one
' QuadeTro.Grafico. Because the class is Partial, the compiler merges this declaration with every
' other Partial FormOutput declaration into one class that derives from Form. All those parts
' share these fields. Methods in the other parts can handle the controls' events through Handles
' clauses, since each field is declared WithEvents.
Imports System.ComponentModel
Imports QuadeTro
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormOutput
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend access lets any code in the assembly read or change these controls directly. Windows
    ''' Forms controls belong to the thread that created their handle, so such changes must run on
    ''' the UI thread. Code on another thread has to go through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents DGVTensioni As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A ListBox reports SelectedIndex -1 and SelectedItem Nothing when no entry is selected. That
    ''' happens on an empty list or after the selection is cleared, so any code reading the current
    ''' entry must handle that case before indexing into results.
    ''' </summary>
    Friend WithEvents LstSezioni As System.Windows.Forms.ListBox
    ''' <summary>
    ''' BindingSource is a component, not a control, so it never sits in a Controls collection.
    ''' Disposing the form's children does not reach it. It is released only through the components
    ''' container or by disposing it explicitly.
    ''' </summary>
    Friend WithEvents CSigmaOutputBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Declaring a BindingSource does not connect it to a grid. The link exists only once the
    ''' grid's DataSource points at the source, so renaming or replacing one of these fields needs
    ''' the matching DataSource assignment updated too.
    ''' </summary>
    Friend WithEvents CSezioneFaseBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ListComb As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A GroupBox or TableLayoutPanel owns the controls placed inside it. Setting Visible or
    ''' Enabled on the container applies to every child, which is how a whole block of labels can be
    ''' hidden or greyed at once.
    ''' </summary>
    Friend WithEvents GrpClassVerPlast As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TableLayoutPanel places each child in a row and column cell, and each cell holds at most
    ''' one control. A child added without an explicit cell flows into the next free cell, so the
    ''' order of additions decides where an unpositioned label ends up.
    ''' </summary>
    Friend WithEvents TblLayoutPanelClassif As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Generic names such as Label1 to Label7 give no hint of the cell they occupy. Locating one on
    ''' the form needs its Parent and its cell position in the layout panel.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblctrW As System.Windows.Forms.Label
    Friend WithEvents LblctrTf As System.Windows.Forms.Label
    Friend WithEvents LblctrBf As System.Windows.Forms.Label
    Friend WithEvents LblZpl As System.Windows.Forms.Label
    Friend WithEvents Lblalfa As System.Windows.Forms.Label
    Friend WithEvents Lblpsi As System.Windows.Forms.Label
    Friend WithEvents LblClasseW As System.Windows.Forms.Label
    Friend WithEvents LblClasseTf As System.Windows.Forms.Label
    Friend WithEvents LBlClasseBf As System.Windows.Forms.Label
    Friend WithEvents LblClasseInt As System.Windows.Forms.Label
    Friend WithEvents LblClasse As System.Windows.Forms.Label
    Friend WithEvents TblLayoutPanelVerPl2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TblLayoutPanelVerPl1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblIntNM As System.Windows.Forms.Label
    Friend WithEvents LblFlex As System.Windows.Forms.Label
    Friend WithEvents LblAzAssiale As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblNEd1 As System.Windows.Forms.Label
    Friend WithEvents lblNEd As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblMEd1 As System.Windows.Forms.Label
    Friend WithEvents LblMRd As System.Windows.Forms.Label
    Friend WithEvents LblMEd As System.Windows.Forms.Label
    Friend WithEvents lblNRd As System.Windows.Forms.Label
    Friend WithEvents LblMRd1 As System.Windows.Forms.Label
    Friend WithEvents LblrM As System.Windows.Forms.Label
    Friend WithEvents LblrN As System.Windows.Forms.Label
    Friend WithEvents LblrM1 As System.Windows.Forms.Label
    Friend WithEvents LblSiNoVerPlastica As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents on purely static controls such as group boxes and caption labels has no cost
    ''' until a Handles clause or a reassignment uses it. Setting the field to Nothing removes every
    ''' handler attached through Handles.
    ''' </summary>
    Friend WithEvents GrpTensioni As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DGVRiepSoll As System.Windows.Forms.DataGridView
    Friend WithEvents CRiepSollOutBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GrbRiepilogoSoll As System.Windows.Forms.GroupBox
    Friend WithEvents GrpListe As System.Windows.Forms.GroupBox
    Friend WithEvents LblChkVerPlastica As System.Windows.Forms.Label
    Friend WithEvents TblLayoutRitTerm As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LblEpsRit As System.Windows.Forms.Label
    Friend WithEvents LblNrit As System.Windows.Forms.Label
    Friend WithEvents LblMrit As System.Windows.Forms.Label
    Friend WithEvents LblEpsVarTerm As System.Windows.Forms.Label
    Friend WithEvents LblNVarTerm As System.Windows.Forms.Label
    Friend WithEvents LblMVarTerm As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LblRit As System.Windows.Forms.Label
    Friend WithEvents LblVarTerm As System.Windows.Forms.Label
    Friend WithEvents LblGamPsiRit As System.Windows.Forms.Label
    Friend WithEvents LblGamPsiVarTerm As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblChkVerElastica As System.Windows.Forms.Label
    Friend WithEvents LblEffPrim As System.Windows.Forms.Label
    ''' <summary>
    ''' Column objects are kept as fields so code can reach a column by name instead of by index. A
    ''' DataGridViewColumn belongs to at most one grid at a time, and adding it to a second grid's
    ''' Columns collection throws an InvalidOperationException.
    ''' </summary>
    Friend WithEvents LabelRigaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TblDeltaMshiftAn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LblF1 As System.Windows.Forms.Label
    Friend WithEvents LblF2a As System.Windows.Forms.Label
    Friend WithEvents LblF2b As System.Windows.Forms.Label
    Friend WithEvents LblF2c As System.Windows.Forms.Label
    Friend WithEvents LblF3a As System.Windows.Forms.Label
    Friend WithEvents LblF3b As System.Windows.Forms.Label
    Friend WithEvents LblCrakF1 As System.Windows.Forms.Label
    Friend WithEvents LblCrakF2a As System.Windows.Forms.Label
    Friend WithEvents LblCrakF2b As System.Windows.Forms.Label
    Friend WithEvents LblCrakF2c As System.Windows.Forms.Label
    Friend WithEvents LblCrakF3a As System.Windows.Forms.Label
    Friend WithEvents LblCrakF3b As System.Windows.Forms.Label
    Friend WithEvents LblUnCrakF1 As System.Windows.Forms.Label
    Friend WithEvents LblUnCrakF2a As System.Windows.Forms.Label
    Friend WithEvents LblUnCrakF2b As System.Windows.Forms.Label
    Friend WithEvents LblUnCrakF2c As System.Windows.Forms.Label
    Friend WithEvents LblUnCrakF3a As System.Windows.Forms.Label
    Friend WithEvents LblUnCrakF3b As System.Windows.Forms.Label
    Friend WithEvents LblMomAgg As System.Windows.Forms.Label
    ''' <summary>
    ''' The TabPage fields are declared apart from the TabControl. A page is shown only while it is
    ''' in TabVerifiche.TabPages or another TabControl's collection. Removing a page to hide it
    ''' leaves the field still referencing it, so the same instance can be inserted again later.
    ''' </summary>
    Friend WithEvents TabVerifiche As System.Windows.Forms.TabControl
    Friend WithEvents TabVerPlastica As System.Windows.Forms.TabPage
    Friend WithEvents TabTaglio As System.Windows.Forms.TabPage
    Friend WithEvents GrpShearBuklingChk As System.Windows.Forms.GroupBox
    Friend WithEvents TblLayoutShearBuck1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the image it replaces. Code that
    ''' repeatedly generates bitmaps for these boxes has to dispose the old ones itself, or they
    ''' stay alive until collected.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lblhtratio As System.Windows.Forms.Label
    Friend WithEvents LblChkShBuck As System.Windows.Forms.Label
    Friend WithEvents LblChkShBuckSymb As System.Windows.Forms.Label
    Friend WithEvents LblNeedShearBuck As System.Windows.Forms.Label
    Friend WithEvents LblKtau As System.Windows.Forms.Label
    Friend WithEvents LblKtausl As System.Windows.Forms.Label
    Friend WithEvents LblIsl As System.Windows.Forms.Label
    Friend WithEvents LblEta As System.Windows.Forms.Label
    Friend WithEvents Lblahratio As System.Windows.Forms.Label
    Friend WithEvents GrpShearBukling As System.Windows.Forms.GroupBox
    Friend WithEvents LblVbwRd As System.Windows.Forms.Label
    Friend WithEvents LblVbfRd As System.Windows.Forms.Label
    Friend WithEvents LblLambdaw As System.Windows.Forms.Label
    Friend WithEvents Lblchiw As System.Windows.Forms.Label
    Friend WithEvents Lblc As System.Windows.Forms.Label
    Friend WithEvents LblTaucr As System.Windows.Forms.Label
    Friend WithEvents LblVbRd As System.Windows.Forms.Label
    Friend WithEvents LblMeMfratio As System.Windows.Forms.Label
    Friend WithEvents LblMfRd As System.Windows.Forms.Label
    Friend WithEvents LblMEdsh As System.Windows.Forms.Label
    Friend WithEvents TblLayoutShearBuck2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicVbRd As System.Windows.Forms.PictureBox
    Friend WithEvents PicVbwRd As System.Windows.Forms.PictureBox
    Friend WithEvents LblRigidEndPost As System.Windows.Forms.Label
    Friend WithEvents PicVbfRd As System.Windows.Forms.PictureBox
    Friend WithEvents GrbTaglioPlastico As System.Windows.Forms.GroupBox
    Friend WithEvents TblLayoutTaglioPlastico As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Lblfyaw As System.Windows.Forms.Label
    Friend WithEvents LblGammaM0 As System.Windows.Forms.Label
    Friend WithEvents LblVplRd As System.Windows.Forms.Label
    Friend WithEvents GrpInterazioneTaglioMomento As System.Windows.Forms.GroupBox
    Friend WithEvents PicMedMfplratio As System.Windows.Forms.PictureBox
    Friend WithEvents PicEta1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblEta1sg As System.Windows.Forms.Label
    Friend WithEvents LblMedMfplratio As System.Windows.Forms.Label
    Friend WithEvents LblSiNoInterazioneVM As System.Windows.Forms.Label
    Friend WithEvents TblChekInterazioneVM As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicInteraz As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInterazValue As System.Windows.Forms.Label
    Friend WithEvents LblEta3sg As System.Windows.Forms.Label
    Friend WithEvents LblEsitoInteraz As System.Windows.Forms.Label
    Friend WithEvents GrbVerTaglio As System.Windows.Forms.GroupBox
    Friend WithEvents TblVerificaTaglio As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicVRd As System.Windows.Forms.PictureBox
    Friend WithEvents LblEta3 As System.Windows.Forms.Label
    Friend WithEvents TblLayoutEta1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TblInterazioneVM As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblRiga2 As System.Windows.Forms.Label
    Friend WithEvents LblRiga1 As System.Windows.Forms.Label
    Friend WithEvents LblRiga7 As System.Windows.Forms.Label
    Friend WithEvents LblRiga6 As System.Windows.Forms.Label
    Friend WithEvents LblRiga5 As System.Windows.Forms.Label
    Friend WithEvents LblRiga10 As System.Windows.Forms.Label
    Friend WithEvents LblRiga9 As System.Windows.Forms.Label
    Friend WithEvents LblRiga0 As System.Windows.Forms.Label
    Friend WithEvents LblRiga5ter As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab order on screen follows the position of each page in the TabPages collection, not the
    ''' order of these field declarations. For example, TabCarGeom1 declared here can still appear
    ''' after TabTensioni, which is declared later.
    ''' </summary>
    Friend WithEvents TabCarGeom1 As System.Windows.Forms.TabPage
    Friend WithEvents TabMplN As System.Windows.Forms.TabPage
    ''' <summary>
    ''' DGVMpl and DGVMplf each get their own BindingSource field. A grid's current row follows its
    ''' BindingSource's Position, so two grids on separate sources move independently. Two grids on
    ''' one shared source would always select the same record.
    ''' </summary>
    Friend WithEvents DGVMpl As System.Windows.Forms.DataGridView
    Friend WithEvents COutputMplBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' GrafMplN is the only control here whose type comes from QuadeTro rather than Windows Forms.
    ''' The fully qualified QuadeTro.Grafico keeps this declaration valid even without the QuadeTro
    ''' import.
    ''' </summary>
    Friend WithEvents GrafMplN As QuadeTro.Grafico
    Friend WithEvents CmdUnZoom As System.Windows.Forms.Button
    ''' <summary>
    ''' DGVMplf pairs with COutputMplFBindingSource below, just as DGVMpl pairs with
    ''' COutputMplBindingSource. Swapping them changes which collection each grid displays without
    ''' any compile error.
    ''' </summary>
    Friend WithEvents DGVMplf As System.Windows.Forms.DataGridView
    Friend WithEvents COutputMplFBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LblSoloFlange As System.Windows.Forms.Label
    Friend WithEvents LblSezIntera As System.Windows.Forms.Label
    ''' <summary>
    ''' The panel and coefficient grids are read-only views only if their ReadOnly flags say so.
    ''' Edits a user types into a grid bound through a BindingSource are written back to the bound
    ''' objects when the row is validated.
    ''' </summary>
    Friend WithEvents DGVPannelli As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVParteCompRibsEscl As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVDepurInstLocale As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGlobaleRibs As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVCoeffInstGlobale As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Pages declared late in the list can still sit anywhere in the tab strip. Code that selects a
    ''' page should use the field, as in TabVerifiche.SelectedTab = TabTensioni, and not rely on
    ''' SelectedIndex, which shifts if pages are added or removed.
    ''' </summary>
    Friend WithEvents TabTensioni As System.Windows.Forms.TabPage
    Friend WithEvents TabCarGeom2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVDepLocGlob As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GrbCarattGeom As System.Windows.Forms.GroupBox
    Friend WithEvents DGVCarattGeometriche As System.Windows.Forms.DataGridView
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons with AutoCheck, the default, are mutually exclusive only among siblings in the
    ''' same parent container. One click raises CheckedChanged twice: first on the button turning
    ''' off, then on the one turning on. A handler shared by both should act only when the sender's
    ''' Checked is True.
    ''' </summary>
    Friend WithEvents OptIsEfficaci As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' OptIsLorde is the partner of OptIsEfficaci. Setting Checked from code raises the same
    ''' CheckedChanged events as a click, so a programmatic reset during loading also runs the
    ''' handlers.
    ''' </summary>
    Friend WithEvents OptIsLorde As System.Windows.Forms.RadioButton
    Friend WithEvents PicDiagrammaPL As System.Windows.Forms.PictureBox
    Friend WithEvents TblLayoutPanRhocCsi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblCsi As System.Windows.Forms.Label
    Friend WithEvents LblRhoC As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPioli As System.Windows.Forms.TabPage
    Friend WithEvents GrbPioliResistenza As System.Windows.Forms.GroupBox
    Friend WithEvents TblLayoutPrd12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LblPRd1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents LblPRd2 As System.Windows.Forms.Label
    Friend WithEvents LblGammavpioli As System.Windows.Forms.Label
    Friend WithEvents LblAlfaPioli As System.Windows.Forms.Label
    Friend WithEvents LblHpioli As System.Windows.Forms.Label
    Friend WithEvents LblDpioli As System.Windows.Forms.Label
    Friend WithEvents LblfuPioli As System.Windows.Forms.Label
    Friend WithEvents LblEcmPioli As System.Windows.Forms.Label
    Friend WithEvents LblFckPioli As System.Windows.Forms.Label
    Friend WithEvents LblNpioli As System.Windows.Forms.Label
    Friend WithEvents LblVLEd As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' TblLayautFlussi is spelled as it stands. Any Handles clause or reference elsewhere must use
    ''' this exact spelling, or the code will not compile.
    ''' </summary>
    Friend WithEvents TblLayautFlussi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicnPrd As System.Windows.Forms.PictureBox
    Friend WithEvents LblNPrd As System.Windows.Forms.Label
    Friend WithEvents LblCheckFlussoEl As System.Windows.Forms.Label
    Friend WithEvents LblPioliSluOk As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents LblNpioliMetroZonapl As System.Windows.Forms.Label
    Friend WithEvents LlbNB As System.Windows.Forms.Label
    Friend WithEvents LblNelB As System.Windows.Forms.Label
    Friend WithEvents LblNplB As System.Windows.Forms.Label
    Friend WithEvents Lblkpioli As System.Windows.Forms.Label
    Friend WithEvents LblMcEd As System.Windows.Forms.Label
    Friend WithEvents LblMaEd As System.Windows.Forms.Label
    Friend WithEvents LblMEdpioli As System.Windows.Forms.Label
    Friend WithEvents LblMelRd As System.Windows.Forms.Label
    Friend WithEvents LblMplRd As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents LblFlussoRitiro As System.Windows.Forms.Label
    Friend WithEvents LblTotPioliRitTermica As System.Windows.Forms.Label
    Friend WithEvents LblFlussoVarTermica As System.Windows.Forms.Label
    Friend WithEvents LblInfoPioliRitVarTerm As System.Windows.Forms.Label
    ''' <summary>
    ''' OptTensioniLorde and OptTensioniEfficaci form a second pair, separate from OptIsEfficaci and
    ''' OptIsLorde. The two pairs stay independent only if each pair has its own parent container;
    ''' four buttons under one parent would act as a single group.
    ''' </summary>
    Friend WithEvents OptTensioniLorde As System.Windows.Forms.RadioButton
    Friend WithEvents OptTensioniEfficaci As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents TabSLF1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents LblDTauC As System.Windows.Forms.Label
    Friend WithEvents LblDSigmaC As System.Windows.Forms.Label
    Friend WithEvents LblGammaMfs As System.Windows.Forms.Label
    Friend WithEvents LblGammaMf As System.Windows.Forms.Label
    Friend WithEvents LblGammaFf_pioli As System.Windows.Forms.Label
    Friend WithEvents LblLambdaV As System.Windows.Forms.Label
    Friend WithEvents LblLambda As System.Windows.Forms.Label
    Friend WithEvents TblLayoutPioliFatica1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents LblDTauP As System.Windows.Forms.Label
    Friend WithEvents LblDSigP As System.Windows.Forms.Label
    Friend WithEvents LblDTauE As System.Windows.Forms.Label
    Friend WithEvents LblDSigE As System.Windows.Forms.Label
    Friend WithEvents LblChekPioliFatica As System.Windows.Forms.Label
    Friend WithEvents LblDSE_DSc As System.Windows.Forms.Label
    Friend WithEvents LblDSEDTE_DScDTc As System.Windows.Forms.Label
    Friend WithEvents LblDTE_DTc As System.Windows.Forms.Label
    Friend WithEvents GrbPioliFatica As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents LblInfoSubPanel2 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ContextMenuStrip can be assigned to several grids. When it opens, its SourceControl
    ''' property holds the control that was right-clicked, so a shared handler can find the grid it
    ''' must act on.
    ''' </summary>
    Friend WithEvents CMnuServiceDGV As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' The copy item's Click handler runs after the menu closes. Reading
    ''' CMnuServiceDGV.SourceControl there gives the grid whose selection is to be copied. That
    ''' property is Nothing when the menu was shown without a source control.
    ''' </summary>
    Friend WithEvents CMnuServDGVCopy As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These column fields are class members like the controls, so each name must be unique across
    ''' all parts of FormOutput. A later field with the same name in any part would not compile.
    ''' </summary>
    Friend WithEvents Componente As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lambdap As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rho As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aceff As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BetaShLag As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AeffShlBuck As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage1 As Windows.Forms.TabPage
    Friend WithEvents GrbTorsBuckling As Windows.Forms.GroupBox
    Friend WithEvents PicSigcrStif1 As Windows.Forms.PictureBox
    Friend WithEvents DGV_LTBStiff As Windows.Forms.DataGridView
    Friend WithEvents GrbIvstifmin As Windows.Forms.GroupBox
    Friend WithEvents PictureBox16 As Windows.Forms.PictureBox
    Friend WithEvents LblInfoah As Windows.Forms.Label
    Friend WithEvents LblIvstG As Windows.Forms.Label
    Friend WithEvents LblCheckIstmin As Windows.Forms.Label
    ''' <summary>
    ''' Column8 and the web and flange columns after it are ordinary DataGridViewTextBoxColumn
    ''' objects. Their order in a grid comes from the order they were added and from DisplayIndex,
    ''' not from their declaration order here.
    ''' </summary>
    Friend WithEvents Column8 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LeftWeb As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RightWeb As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopLeftFlange As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopRightFlange As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BottomLeftFlange As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BottomRightFlange As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerticalStiff As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents GrbCheckVertStiff As Windows.Forms.GroupBox
    Friend WithEvents PicVertStiffCheck1 As Windows.Forms.PictureBox
    Friend WithEvents PicSigcrStif2 As Windows.Forms.PictureBox
    Friend WithEvents LblTLshape As Windows.Forms.Label
    Friend WithEvents LblRshape As Windows.Forms.Label
    Friend WithEvents LblCheckVertStiff As Windows.Forms.Label
    Friend WithEvents Label26 As Windows.Forms.Label
    Friend WithEvents LblVertStiff2 As Windows.Forms.Label
    Friend WithEvents LblVertStiff1 As Windows.Forms.Label
    Friend WithEvents PictureBox18 As Windows.Forms.PictureBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents LblTBchekNotAv As Windows.Forms.Label
    ''' <summary>
    ''' The numbers in DataGridViewTextBoxColumn4 to 20 carry no position. For example,
    ''' DataGridViewTextBoxColumn12 is declared before DataGridViewTextBoxColumn8, so the number
    ''' says nothing about which column appears first on screen.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn12 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This field is named Label but is a grid column. Inside FormOutput, a bare Label in an
    ''' expression binds to this field and not to the Label control type. The control type then has
    ''' to be written with its namespace, as the label declarations above are.
    ''' </summary>
    Friend WithEvents Label As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WebPanel As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' F1 to F3 are grid columns, separate objects from the labels LblF1 to LblF3b. Writing a value
    ''' into one does not change the other.
    ''' </summary>
    Friend WithEvents F1 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents F2a As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents F2b As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents F2c As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents F3 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim in a class body declares a Private field, visible to every part of FormOutput but not
    ''' outside it. It holds Nothing until assigned, so calling a String method on it before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim CurrentLanguage As String

    'Liste delle caratteristiche calcolate sui risultati

    'Flag che permette di capire se chi ha cliccato la voce corrisponde al lstsezioni attivo. E' una doppia garanzia

    'separatore di valori nelle stringhe di input

    'parametri globali per le clipboards

End Class
