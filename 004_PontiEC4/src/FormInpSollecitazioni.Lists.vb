' Holds a hundred lists of CSollecitazioni, grouped by the prefixes SLUf, SLSc, SLF and SLSf, with
' each group split by the suffixes F1 to F3b and by Mmax, Mmin, Vmax and Vmin. The lists are
' created empty together with the form. They are Friend, so other code in the project fills and
' reads them directly. The constructor builds the designer controls and then applies the chosen
' language. Each time the form is activated it refreshes its seven binding sources, reruns the
' extra grid handling for the selected combination, updates the status bar and menus of the parent
' FormPrincipale, and restores the combo box to the stored combination index.
Imports System
Imports System.Math
Imports system.IO
Imports System.collections.generic
Imports System.Data.OleDb
Imports GemBox.Spreadsheet
Imports SharedClass3


Partial Public Class FormInpSollecitazioni
    Inherits System.Windows.Forms.Form


    'VARIABILI PRIVATE
    Public NomeApp As String = "PontiEC4"

    ''' <summary>
    ''' The SLUf group has twelve lists here: one for each suffix F1, F2a, F2b, F2c, F3a and F3b,
    ''' first for Mmax and then for Mmin. Each list is a reference type, so any code holding it sees
    ''' the same items.
    ''' </summary>
    Friend SLUf_InpSollF1_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2c_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    ''' <summary>
    ''' These are the same six suffixes, in the same order, for Mmin.
    ''' </summary>
    Friend SLUf_InpSollF1_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2c_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)

    ''' <summary>
    ''' This block follows the same layout as the Mmax and Mmin block above, for Vmax and Vmin,
    ''' which brings the SLUf group to twenty-four lists.
    ''' </summary>
    Friend SLUf_InpSollF1_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2c_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF1_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF2c_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLUf_InpSollF3b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)


    ''' <summary>
    ''' SLSc repeats the SLUf layout exactly: six suffixes under each of Mmax, Mmin, Vmax and Vmin.
    ''' </summary>
    Friend SLSc_InpSollF1_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2c_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF1_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2c_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)

    ''' <summary>
    ''' These are the SLSc lists for Vmax and Vmin, in the same suffix order.
    ''' </summary>
    Friend SLSc_InpSollF1_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2c_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF1_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF2c_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSc_InpSollF3b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)

    ''' <summary>
    ''' Unlike the other groups, SLF gives F3b two lists under each of Mmax, Mmin, Vmax and Vmin,
    ''' each with a second extreme added to its name. This group therefore has 28 lists rather than
    ''' 24, and code that walks all groups in the same way will not find a single F3b list here.
    ''' </summary>
    Friend SLF_InpSollF1_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2c_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    ''' <summary>
    ''' Under Mmax, F3b is split into a _Mmax list and a _Mmin list.
    ''' </summary>
    Friend SLF_InpSollF3b_Mmax_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Mmax_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)

    Friend SLF_InpSollF1_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2c_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Mmin_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Mmin_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)

    ''' <summary>
    ''' The same split of F3b applies here under Vmax and below under Vmin.
    ''' </summary>
    Friend SLF_InpSollF1_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2c_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Vmax_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Vmax_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)

    Friend SLF_InpSollF1_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF2c_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Vmin_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLF_InpSollF3b_Vmin_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)


    ''' <summary>
    ''' SLSf goes back to the plain layout, with one F3b list under each extreme, as in SLUf and
    ''' SLSc.
    ''' </summary>
    Friend SLSf_InpSollF1_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2c_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3a_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3b_Mmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF1_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2c_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3a_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3b_Mmin As New System.Collections.Generic.List(Of CSollecitazioni)

    ''' <summary>
    ''' These are the SLSf lists for Vmax and Vmin, with the same six suffixes.
    ''' </summary>
    Friend SLSf_InpSollF1_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2c_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3a_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3b_Vmax As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF1_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF2c_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3a_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)
    Friend SLSf_InpSollF3b_Vmin As New System.Collections.Generic.List(Of CSollecitazioni)

    ''' <summary>
    ''' The list is typed as Object, so it accepts items of any type, and whoever reads them must
    ''' cast them back.
    ''' </summary>
    Private CopiedItems As New System.Collections.Generic.List(Of Object)

    ''' <summary>
    ''' This index is written back into CmbComb on every activation. Because it starts at 0, the
    ''' combo box must already hold at least one item when the form is first activated, since
    ''' setting SelectedIndex to an index at or past the item count throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private CurrentIdSelectedComb As Integer = 0
    ''' <summary>
    ''' Declared with Dim at class level, this field is Private. It holds a single space.
    ''' </summary>
    Dim SepStr As String = " "


    ''' <summary>
    ''' The designer controls are built first, so the language setup runs only once they exist.
    ''' </summary>
    Public Sub New(ByVal lnguage As String)

        ' Chiamata necessaria per il Progettista di Windows Form.
        Me.InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        InitializeLanguage(lnguage)
        ' CurrentLanguage is assigned only after InitializeLanguage returns, so during that call
        ' it still holds its previous value.
        CurrentLanguage = lnguage

    End Sub

    ''' <summary>
    ''' This runs every time the form becomes active, not only when it is first shown, so each step
    ''' repeats whenever the user switches back from another child window.
    ''' </summary>
    Private Sub FormInpSollecitazioni_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' ResetBindings(False) makes the bound controls reread every item from their data source
        ' without rereading its property layout, so changes made to the underlying data while the
        ' form was inactive become visible. F3b has two sources, F3b and F3bmin, which makes seven
        ' in all.
        CSolleBindiSource_F1.ResetBindings(False)
        CSolleBindiSource_F2a.ResetBindings(False)
        CSolleBindiSource_F2b.ResetBindings(False)
        CSolleBindiSource_F2c.ResetBindings(False)
        CSolleBindiSource_F3a.ResetBindings(False)
        CSolleBindiSource_F3b.ResetBindings(False)
        CSolleBindiSource_F3bmin.ResetBindings(False)

        ' The call uses the index the combo box shows at this moment, before that index is reset
        ' from CurrentIdSelectedComb at the end of this handler.
        Call GestioneDGVAggiuntivaFatica(Me.CmbComb.SelectedIndex)

        ' Each CType assumes the form is an MDI child of FormPrincipale. With no parent it throws
        ' NullReferenceException, and with a parent of another type it throws
        ' InvalidCastException.
        CType(Me.MdiParent, FormPrincipale).ToolStripStatusLabel.Text = My.Resources.FormInpSollecitazioni_BarMsg
        ' The flag is set to True on every activation, whether or not any data changed.
        CType(Me.MdiParent, FormPrincipale).NecessarioRicalcolo = True
        CType(Me.MdiParent, FormPrincipale).OptionsToolStripMenuItem.Enabled = True

        ' The Grafici menu and both export menus are disabled while this form is active, and
        ' nothing in this handler enables them again.
        CType(Me.MdiParent, FormPrincipale).GraficiToolStripMenuItem.Enabled = False
        CType(Me.MdiParent, FormPrincipale).MnuEsportaLorvilor.Enabled = False
        CType(Me.MdiParent, FormPrincipale).MnuEsportaVarTermLorvilor.Enabled = False

        ' This step comes last, after the grid handling. If the stored index differs from the
        ' current one, the combo box raises its selection-changed event at this point.
        Me.CmbComb.SelectedIndex = CurrentIdSelectedComb

    End Sub

End Class
