Option Explicit On
Imports PontiEC4.PontiEC4Functions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBoltedConnections
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field below is Friend and declared WithEvents. Code in the same assembly can
    ''' reach each one through the form. A method with a Handles clause naming a field is reattached
    ''' whenever the field is assigned a new control. The fields ending in Sup form one group of
    ''' label and text box pairs, and the groups ending in Web and Inf follow the same pattern.
    ''' </summary>
    Friend WithEvents Lblp2Sup As System.Windows.Forms.Label
    Friend WithEvents TxtdSup As System.Windows.Forms.TextBox
    Friend WithEvents Lblp1Sup As System.Windows.Forms.Label
    Friend WithEvents Lble2ISup As System.Windows.Forms.Label
    Friend WithEvents Lble1Sup As System.Windows.Forms.Label
    Friend WithEvents Txtp2Sup As System.Windows.Forms.TextBox
    Friend WithEvents Txtp1Sup As System.Windows.Forms.TextBox
    Friend WithEvents LblNbxFilaSup As System.Windows.Forms.Label
    Friend WithEvents LblNFileSup As System.Windows.Forms.Label
    Friend WithEvents Txte2ISup As System.Windows.Forms.TextBox
    Friend WithEvents Txte1Sup As System.Windows.Forms.TextBox
    Friend WithEvents TxtNFileSup As System.Windows.Forms.TextBox
    Friend WithEvents TxtNbxFilaSup As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The Web group has pairs that the Sup group lacks: w, tc, the two timb boxes and d0. Code
    ''' that walks the groups side by side cannot assume each holds the same set of controls.
    ''' </summary>
    Friend WithEvents LblwWeb As System.Windows.Forms.Label
    Friend WithEvents Lble2Web As System.Windows.Forms.Label
    Friend WithEvents TxtwWeb As System.Windows.Forms.TextBox
    Friend WithEvents LblInOutPlWeb As System.Windows.Forms.Label
    Friend WithEvents Txte2Web As System.Windows.Forms.TextBox
    Friend WithEvents LblPackPlWeb As System.Windows.Forms.Label
    Friend WithEvents LbldWeb As System.Windows.Forms.Label
    Friend WithEvents LbltcWeb As System.Windows.Forms.Label
    Friend WithEvents LbltimbWebDX As System.Windows.Forms.Label
    Friend WithEvents Txtp1Web As System.Windows.Forms.TextBox
    Friend WithEvents Lblp1Web As System.Windows.Forms.Label
    Friend WithEvents TxttcWeb As System.Windows.Forms.TextBox
    Friend WithEvents LblDistSpacWeb As System.Windows.Forms.Label
    Friend WithEvents LbltimbWebSX As System.Windows.Forms.Label
    Friend WithEvents Lbld0Web As System.Windows.Forms.Label
    Friend WithEvents TxttimbWebDX As System.Windows.Forms.TextBox
    Friend WithEvents LblBoltsWeb As System.Windows.Forms.Label
    Friend WithEvents TxttimbWebSX As System.Windows.Forms.TextBox
    Friend WithEvents Txtd0Web As System.Windows.Forms.TextBox
    Friend WithEvents Lblp2Web As System.Windows.Forms.Label
    Friend WithEvents TxtdWeb As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The edge-distance suffixes differ per group. Sup has e1 and e2I, Web has e1I, e1II and e2,
    ''' and Inf has e1, e2I and e2II. A loop over matching names would miss some of them.
    ''' </summary>
    Friend WithEvents Lble1IIWeb As System.Windows.Forms.Label
    Friend WithEvents Lble1IWeb As System.Windows.Forms.Label
    Friend WithEvents Txtp2Web As System.Windows.Forms.TextBox
    Friend WithEvents LblNbxFilaWeb As System.Windows.Forms.Label
    Friend WithEvents LblNFileWeb As System.Windows.Forms.Label
    Friend WithEvents Txte1IIWeb As System.Windows.Forms.TextBox
    Friend WithEvents Txte1IWeb As System.Windows.Forms.TextBox
    Friend WithEvents TxtNFileWeb As System.Windows.Forms.TextBox
    Friend WithEvents TxtNbxFilaWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Web group is followed by a combo box and a picture box. The Inf group is likewise
    ''' followed by CmbBotFlDistrType and PicBoxBotFlange, while no such pair is declared for the
    ''' Sup group.
    ''' </summary>
    Friend WithEvents CmbWebDistrType As System.Windows.Forms.ComboBox
    Friend WithEvents PicBoxWeb As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The Inf group has the same tc, timb, d0 and d pairs as the Web group but has no w pair.
    ''' </summary>
    Friend WithEvents Lble2IIInf As System.Windows.Forms.Label
    Friend WithEvents LblInOutPlInf As System.Windows.Forms.Label
    Friend WithEvents Txte2IIInf As System.Windows.Forms.TextBox
    Friend WithEvents LblPackPlInf As System.Windows.Forms.Label
    Friend WithEvents LbldInf As System.Windows.Forms.Label
    Friend WithEvents LbltcInf As System.Windows.Forms.Label
    Friend WithEvents LbltimbInfDX As System.Windows.Forms.Label
    Friend WithEvents TxttcInf As System.Windows.Forms.TextBox
    Friend WithEvents LblDistSpacInf As System.Windows.Forms.Label
    Friend WithEvents LbltimbInfSX As System.Windows.Forms.Label
    Friend WithEvents Lbld0Inf As System.Windows.Forms.Label
    Friend WithEvents TxttimbInfDX As System.Windows.Forms.TextBox
    Friend WithEvents LblBoltsInf As System.Windows.Forms.Label
    Friend WithEvents TxttimbInfSX As System.Windows.Forms.TextBox
    Friend WithEvents Txtd0Inf As System.Windows.Forms.TextBox
    Friend WithEvents Lblp2Inf As System.Windows.Forms.Label
    Friend WithEvents TxtdInf As System.Windows.Forms.TextBox
    Friend WithEvents Lblp1Inf As System.Windows.Forms.Label
    Friend WithEvents Lble2IInf As System.Windows.Forms.Label
    Friend WithEvents Lble1Inf As System.Windows.Forms.Label
    Friend WithEvents Txtp2Inf As System.Windows.Forms.TextBox
    Friend WithEvents Txtp1Inf As System.Windows.Forms.TextBox
    Friend WithEvents LblNbxFilaInf As System.Windows.Forms.Label
    Friend WithEvents LblNFileInf As System.Windows.Forms.Label
    Friend WithEvents Txte2IInf As System.Windows.Forms.TextBox
    Friend WithEvents Txte1Inf As System.Windows.Forms.TextBox
    Friend WithEvents TxtNFileInf As System.Windows.Forms.TextBox
    Friend WithEvents TxtNbxFilaInf As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbBotFlDistrType As System.Windows.Forms.ComboBox
    Friend WithEvents PicBoxBotFlange As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A ContextMenuStrip appears only once it is assigned to a control's ContextMenuStrip property
    ''' or shown from code. Its single item is the field that follows.
    ''' </summary>
    Friend WithEvents CntMnuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DrawConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One ToolTip component can carry separate text for many controls, each set through
    ''' SetToolTip.
    ''' </summary>
    Friend WithEvents TtpNbxline As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WinForms radio buttons with AutoCheck exclude each other only within their shared parent
    ''' container. Whether the section choice and the plate choice are independent therefore depends
    ''' on which container holds each pair.
    ''' </summary>
    Friend WithEvents RbIsNetSection As System.Windows.Forms.RadioButton
    Friend WithEvents RbIsGrossSection As System.Windows.Forms.RadioButton
    Friend WithEvents RbIsNetPlate As System.Windows.Forms.RadioButton
    Friend WithEvents RbIsGrossPlate As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox exposes its content only as a String. Code reading these three values must convert
    ''' them itself, and an empty box gives an empty string, not zero.
    ''' </summary>
    Friend WithEvents TxtDSigmaSection As System.Windows.Forms.TextBox
    Friend WithEvents TxtDSigmaPlate As System.Windows.Forms.TextBox
    Friend WithEvents TxtDTau As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' These use bare type names, while this file imports only PontiEC4Functions. They compile only
    ''' while System.Windows.Forms is imported at project level.
    ''' </summary>
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    ''' <summary>
    ''' Because these buttons are WithEvents fields, a Click handler can be bound to them with a
    ''' Handles clause instead of AddHandler.
    ''' </summary>
    Friend WithEvents CmdSteelPlates As Button
    Friend WithEvents CmdShowSteelDatabase As Button
    Friend WithEvents LblSteelGradePlates As Label
    Friend WithEvents LblTipoAccPlates As Label

    ''' <summary>
    ''' In VB one As clause covers every name in the list, so all three fields are List(Of
    ''' CConnection). None is created with New here, so each stays Nothing until assigned.
    ''' </summary>
    Public ConnectTopFl, ConnectBotFl, ConnectWeb As List(Of CConnection)
    ''' <summary>
    ''' Materials holds a single CConnectMaterials value, not a list. Like the other public fields,
    ''' any code holding a reference to the form can read or replace it.
    ''' </summary>
    Public Materials As CConnectMaterials
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned. Reading it before then fails.
    ''' </summary>
    Public Sections As List(Of CSezioneFase)
    ''' <summary>
    ''' A Boolean field starts as False, so a caller that reads it before anything sets it sees the
    ''' input as invalid.
    ''' </summary>
    Public IsInputValid As Boolean

End Class
