Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormInpSollecitazioni
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when disposing the components throws, so
        ' the form's own handle and controls are still released.
        Try
            ' The components are disposed only on an explicit Dispose call. When disposing is
            ' False the call comes from finalization, and other managed objects must not be
            ' touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal comes last, after the components this form owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so that Handles clauses in the other part of this class
    ''' bind to them. Assigning a new object to one of these fields moves its handlers to the new
    ''' object and leaves the old one unhandled.
    ''' </summary>
    Friend WithEvents CSollecitazioniBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CmbComb As System.Windows.Forms.ComboBox
    Friend WithEvents CSezioneFaseBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' There are six phase grids, F1, F2a, F2b, F2c, F3a and F3b, each with a matching
    ''' BindingSource and label below. A new phase needs all three.
    ''' </summary>
    Friend WithEvents DGVFase1 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVFase2a As System.Windows.Forms.DataGridView
    Friend WithEvents DGVFase2b As System.Windows.Forms.DataGridView
    Friend WithEvents DGVFase2c As DataGridView
    Friend WithEvents DGVFase3a As DataGridView
    Friend WithEvents DGVFase3b As DataGridView
    ''' <summary>
    ''' There is one BindingSource per phase grid. Keep the suffix of source, grid and label in step
    ''' when adding or renaming one.
    ''' </summary>
    Friend WithEvents CSolleBindiSource_F1 As BindingSource
    Friend WithEvents CSolleBindiSource_F2a As BindingSource
    Friend WithEvents CSolleBindiSource_F2b As BindingSource
    Friend WithEvents CSolleBindiSource_F2c As BindingSource
    Friend WithEvents CSolleBindiSource_F3a As BindingSource
    Friend WithEvents CSolleBindiSource_F3b As BindingSource
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents LblF1 As Label
    Friend WithEvents LblF2a As Label
    Friend WithEvents LblF2b As Label
    Friend WithEvents LblF3B As Label
    Friend WithEvents LblF3a As Label
    Friend WithEvents LblF2c As Label
    ''' <summary>
    ''' Phase 3b has a second grid, label and binding source besides DGVFase3b, so F3b is the one
    ''' phase shown in two grids.
    ''' </summary>
    Friend WithEvents LblFase3B_min As Label
    Friend WithEvents DGVFase3bMin As DataGridView
    Friend WithEvents CSolleBindiSource_F3bmin As BindingSource
    Friend WithEvents NomeSezione As DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents GammaPsiRit As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents NDataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents VDataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents MDataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents TDataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The clone menu and the copy/paste menu are separate ContextMenuStrip objects. Each one opens
    ''' only on the controls whose ContextMenuStrip property is set to it.
    ''' </summary>
    Friend WithEvents CMnuStripClonaSoll As ContextMenuStrip
    Friend WithEvents TSMnuClonaSollecit As ToolStripMenuItem
    ''' <summary>
    ''' Reset offers an ALL item plus one item for each phase from Fase1 to Fase3b.
    ''' </summary>
    Friend WithEvents ResetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ALLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Fase1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Fase2aToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Fase2bToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Fase2cToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Fase3aToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Fase3bToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents CMnuStripDGVService As ContextMenuStrip
    Friend WithEvents CMnuStripDGVServCopy As ToolStripMenuItem
    Friend WithEvents CMnuStripDGVServPaste As ToolStripMenuItem
    ''' <summary>
    ''' There are four limit-state items, as many as the four groups of lists declared below.
    ''' </summary>
    Friend WithEvents ULSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SLSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SLSFreqToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FatigueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator

    'SLUf valori fase F1
    '********************************************************************************************************************
    'NOMI VARIABILI:
    '
    'SLUf_InpSollF1_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Massimo Momento (M) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2a_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a applicazione perm portata e portate variabili (F2a) di 
    'Massimo Momento (M) Max, riferito alla sezione di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2b_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2a) di Massimo Momento (M) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF3a_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a generico (F3a) di Massimo Momento (M) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF1_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2a_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a (F2) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2b_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_F3a_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a (F2) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF1_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2a_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a (F2) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2b_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF3a_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a generico (F3a) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF1_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Minimo Taglio (v) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2A_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a (F2) di Minimo Taglio (V) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF2B_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2) di Minimo Taglio (V) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLUf_InpSollF3a_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a generico(F2) di Minimo Taglio (V) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)
    '********************************************************************************************************************



    'SLSc valori fase F1
    '********************************************************************************************************************
    'NOMI VARIABILI:
    '
    'SLSc_InpSollF1_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Massimo Momento (M) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2a_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a applicazione perm portata e portate variabili (F2a) di 
    'Massimo Momento (M) Max, riferito alla sezione di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2b_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2a) di Massimo Momento (M) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF3a_mmax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a generico (F3a) di Massimo Momento (M) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_mF1_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2a_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a (F2) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2b_mmin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_F3a_mMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a (F2) di Minimo Momento (m) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF1_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2a_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a (F2) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2b_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF3a_VMax
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a generico (F3a) di Massimo Taglio (V) Max, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF1_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 1 (F1) di Minimo Taglio (v) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2A_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2a (F2) di Minimo Taglio (V) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF2B_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 2b (F2) di Minimo Taglio (V) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    'SLSc_InpSollF3a_VMin
    'Sollecitazioni di inviluppo di Flessione (f) allo SLU fase 3a generico(F2) di Minimo Taglio (V) Min, riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)
    '********************************************************************************************************************



    'SL Fatigue
    '***********************************************************************************
    'Note. il valore di VMax due dati di taglio: uno con il gamma Psi massimizzante, quindi i carichi da traffico vengono
    'considerati tutti sfavorevoli e uno con gamma_psi riduttivo

    'Note. il valore di VMax due dati di taglio: uno con il gamma Psi massimizzante, quindi i carichi da traffico vengono
    'considerati tutti sfavorevoli e uno con gamma_psi riduttivo

    'SL per fatica
    '***********************************************************************************
    'SLUf valori fase F1
    '********************************************************************************************************************
    'NOMI VARIABILI:
    'Per ciscuna fase inserire dati di max e min per M e V 
    'SLSf_InpSollF1_mmax
    'Sollecitazioni di Flessione (f) allo SLU fase F1 di Massimo Momento (M) Max (mmax), riferito alla sezione
    'di verifica che va inserita (proprietà Input Vector)

    '***********************************************************************************



    ''' <summary>
    ''' This is Nothing until assigned.
    ''' </summary>
    Private CurrentLanguage As String

    Public CopiedNRows As Integer
    Public CopiedNColumns As Integer

End Class
