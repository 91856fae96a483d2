' Declares the designer half of the main window: the menu, toolbar and status-bar controls it
' handles events for, the program state that other forms reach through its public fields, and the
' cleanup of its component container. The Imports bring math, printing, licensing and hardware
' namespaces into scope for every part of this partial class. Almost every field is declared
' without an initializer, so reference fields hold Nothing and value fields hold False or 0 until
' something assigns them. Code that reads them must either check for Nothing or run after they
' have been set.
Imports System.Drawing.Printing
Imports System.Math
Imports QuadeTro
Imports LicenceManager.NET
Imports Hardware
Imports System.Runtime.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses. Assigning a new
    ''' control to one of these fields moves those handlers to the new control and detaches them
    ''' from the old one.
    ''' </summary>
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitiesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Because these menu items are declared Friend, code anywhere in the assembly can enable, hide
    ''' or relabel them, not just this form.
    ''' </summary>
    Friend WithEvents MnuEsportaLorvilor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuImportaSoll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileTipoImportSollTSMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuEsportaVarTermLorvilor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RiepDatiGeomTSMnuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalcBeffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuEsportaSAP2000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DTEqToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RitiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TermicaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegTestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoltConnecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoltInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoltOutputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Four fixed menu slots are declared here. Code that fills them from MRUFileList must stop
    ''' after four entries or hide the slots it does not use.
    ''' </summary>
    Friend WithEvents MRUsedFile0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRUsedFile1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRUsedFile2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRUsedFile3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HmetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabulateStressesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ' Variabili di programma
    Public Lingua As String 'ok da tenere all'avvio.

    '***Variabili per la Protezione e la Licenze
    Friend ReadOnly Protezione As CProtezione
    ''' <summary>
    ''' ReadOnly means this field can only be set in its declaration or in a constructor. After
    ''' construction the reference cannot change, although the object it points to still can.
    ''' </summary>
    Private ReadOnly FailedLorvilorLicence As LorvilorLicensing
    '***************

    Public NomeApp As String
    ''' <summary>
    ''' This flag is False by default. Handlers that run while the form shuts down can test it to
    ''' skip work that needs the window to stay open.
    ''' </summary>
    Public IsClosing As Boolean
    ''' <summary>
    ''' This flag is False by default, which reads as "no recalculation needed" until code sets it
    ''' to True.
    ''' </summary>
    Public NecessarioRicalcolo As Boolean   'serve per verificare se bisogna ricalcolo né alla chiusura
    'dell'applicazione o alla creazione di un documnt prima del salvataggio
    Public NumMaxIt As Integer
    Public ErroreIt As Double
    Public IsAddTensionStiffening As Boolean
    ''' <summary>
    ''' These child-form references are Nothing until each form is created. Code that uses a form
    ''' must create it first, or check for Nothing if the form may already have been closed.
    ''' </summary>
    Public frmMateriali As FormInpMateriali
    Public frmGeometria As FormInpGeometria
    Public frmSollec As FormInpSollecitazioni
    Public frmOutput As FormOutput
    Public frmReport As FormReport
    Public frmRiepilogo As FormOutRiepilogo
    Public frmFessurazione As FormOutFessurazione
    Public frmRiepilogoCarGeom As FormOutRiepilogoDatiInput
    Public frmGraf As FormGrafici
    Public frmTabellaDTeq As FormOutDTequiv
    Public frmBoltConnections As FormBoltedConnections
    Public frmBoltConnectionsOut As FormBoltedConnectionsOut

    ''' <summary>
    ''' Rit, Perm and DefImp all share the type CCls, so they are separate instances that code can
    ''' swap or compare without converting between types.
    ''' </summary>
    Public Rit As CCls
    Public Perm As CCls
    Public DefImp As CCls
    Public Acciaio As CAcciaioCarpenteria
    Public Ferro As CAcciaioOrdinario
    Public FerroPioli As CAccPioli
    Public Materials As CConnectMaterials

    '28-10-09
    Public SezioneF1 As List(Of CSezioneFase)
    Public SezioneF2a As List(Of CSezioneFase)
    Public SezioneF2b As List(Of CSezioneFase)
    Public SezioneF2c As List(Of CSezioneFase)
    Public SezioneF3a As List(Of CSezioneFase)
    Public SezioneF3b As List(Of CSezioneFase)
    ''' <summary>
    ''' Each Craked list mirrors the list of the same phase declared above it. Code that walks the
    ''' two side by side needs both to have the same number of entries.
    ''' </summary>
    Public SezioneF2aCraked As List(Of CSezioneFase)
    Public SezioneF2bCraked As List(Of CSezioneFase)
    Public SezioneF2cCraked As List(Of CSezioneFase)
    Public SezioneF3aCraked As List(Of CSezioneFase)
    Public SezioneF3bCraked As List(Of CSezioneFase)
    Public SezCarattBeff As List(Of CBeff)
    Public SectionHeights As List(Of CHeight)
    '16-01-09
    Public Const ForReading As Integer = 1
    Public Const ForWriting As Integer = 2
    Public Const ForAppending As Integer = 8
    Public NomeProgettoNoExtension As String
    ''' <summary>
    ''' NomeProgetto and NomeProgettoNoExtension are separate fields, so changing one does not
    ''' update the other. Any code that renames the project must set both.
    ''' </summary>
    Public NomeProgetto As String
    Public ContatoreNuoviPorgetti As Integer

    Public RefAppPath As String
    '********Variabili x collegamento

    Public ConnectTopFl As List(Of CConnection)  'dichiarazione 08 giugno 2013..v3.3.1.3
    Public ConnectBotFl As List(Of CConnection)
    Public ConnectWeb As List(Of CConnection)

    '*****************

    Public MRUFileList As List(Of String)

    ''' <summary>
    ''' SepEl and SepStr are Private, so only code inside this class can read or change them.
    ''' </summary>
    Private SepEl As String
    Private SepStr As String

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class disposal runs even if disposing the
        ' components throws an exception.
        Try
            ' When disposing is False, this call comes from finalization and the managed
            ' components are left alone. components stays Nothing if no designer component was
            ' ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Calling MyBase.Dispose last releases the window handle and the child controls only
            ' after the container has been cleaned up.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
