''' <summary>
''' Holds the materials input for the application: concrete for the permanent, shrinkage and
''' imposed-deformation cases, structural steel, reinforcing steel and connectors, each kept in a
''' public object. On Load each object is set as the DataSource of its own BindingSource, so the
''' form's controls edit those objects directly. The radio-button handlers enable or disable fields
''' to match the chosen input mode. The dialog buttons pass the same objects or their steel tables
''' to child forms and then refresh the bindings. The defaults button writes values straight into
''' the objects, so every affected BindingSource must then be reset for the controls to show them.
''' </summary>
Public Class FormInpMateriali
    ''' <summary>
    ''' Application name kept as a public field on the form.
    ''' </summary>
    Public NomeApp As String = "PontiEC4"
    ''' <summary>
    ''' Concrete data for permanent loads, bound through CClsBindingSource; the thermal-difference
    ''' values are stored on this object too.
    ''' </summary>
    Public ClsPermInput As New CCls
    Public ClsRitInput As New CCls
    Public ClsDefImpInput As New CCls
    Public AccCarpInput As New CAcciaioCarpenteria
    Public AccOrdInput As New CAcciaioOrdinario
    Public AccPioliInput As New CAccPioli
    ''' <summary>
    ''' Language passed to the constructor, kept so child dialogs can be created in the same
    ''' language.
    ''' </summary>
    Dim CurrentLanguage As String

    ''' <summary>
    ''' Handles both shrinkage radio buttons, so one switch raises two events; the result depends
    ''' only on the final checked states.
    ''' </summary>
    Private Sub OptIsCalcAutoRitiro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsInpDirRitiro.CheckedChanged, OptIsCalcAutoRitiro.CheckedChanged

        If OptIsCalcAutoRitiro.Checked Then
            TxtEpsRitiro.Enabled = False
            LblEpsRitiro.Enabled = False
        Else
            TxtEpsRitiro.Enabled = True
            LblEpsRitiro.Enabled = True
        End If

        ' The same test appears in OptInpDirCoefOmog_CheckedChanged, so the groups stay consistent
        ' whichever option changes. Environment and concrete-age inputs are disabled only when
        ' both the homogenisation coefficients and the shrinkage strain are typed in directly.
        If OptInpDirCoefOmog.Checked = True And OptIsInpDirRitiro.Checked = True Then
            GrpAmbiente.Enabled = False
            GrpEtaCls.Enabled = False
        Else
            GrpAmbiente.Enabled = True
            GrpEtaCls.Enabled = True
        End If

    End Sub

    Private Sub FormInpMateriali_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Mdi As FormPrincipale
        Mdi = Me.MdiParent
        Mdi.ToolStripStatusLabel.Text = My.Resources.Resources.FormInpMateriali_Msg37
        ' Every activation marks the results as needing recalculation, because the user may edit
        ' materials while this form has focus.
        Mdi.NecessarioRicalcolo = True
        Mdi.OptionsToolStripMenuItem.Enabled = True
        Mdi.MnuImportaSoll.Enabled = True
        Mdi.GraficiToolStripMenuItem.Enabled = False
        Mdi.MnuEsportaLorvilor.Enabled = False
        Mdi.MnuEsportaVarTermLorvilor.Enabled = False
    End Sub

    Private Sub FormInpMateriali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lblfck.Select() 'in questo modo le textbox e combobox appaiono non stabilite 'imposto il fuoco
        ' The six objects must already exist, since they are created with the form; binding here
        ' lets the controls read and write their properties.
        CClsBindingSource.DataSource = ClsPermInput
        CClsBindingSourceRitiro.DataSource = ClsRitInput
        CClsBindingSourceDefImp.DataSource = ClsDefImpInput
        CAcciaioCarpenteriaBindingSource.DataSource = AccCarpInput
        CAcciaioOrdinarioBindingSource.DataSource = AccOrdInput
        CAccPioliBindingSource.DataSource = AccPioliInput

    End Sub

    Private Sub CmdGammaMFfCarp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGammaMfCarp.Click

        Dim frmdlg As New FormGammaMf(CurrentLanguage)
        frmdlg.InitializeComponent("GammaMfCarpenteria")
        frmdlg.ShowDialog()

    End Sub

    Private Sub CmdLambda2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLambdaV2.Click
        Dim frmDlg As New FormLambda2(AccPioliInput)
        frmDlg.ShowDialog()
    End Sub

    Private Sub CmdLambda3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLambdaV3.Click
        Dim frmdlg As New FormLambda3(CurrentLanguage)
        frmdlg.InitializeComponent(AccPioliInput, AccCarpInput)
        frmdlg.ShowDialog()

    End Sub

    Private Sub CmdShowSteelDatabase_Click(sender As Object, e As EventArgs) Handles CmdShowSteelDatabase.Click

        Dim frmdlg As New FormDBSteel(
                            AccCarpInput.SteelTableTopFlange,
                            AccCarpInput.SteelTableWeb,
                            AccCarpInput.SteelTableBottomFlange)
        frmdlg.ShowDialog()
        ' The dialog receives the steel tables of AccCarpInput. ResetBindings(False) makes the
        ' bound controls re-read the object's values without rebuilding the schema.
        CAcciaioCarpenteriaBindingSource.ResetBindings(False)


    End Sub

    Private Sub CmdSteelTF_Click(sender As Object, e As EventArgs) Handles CmdSteelTF.Click

        Dim frmdlg As New FormSteelStructural(AccCarpInput.SteelTableTopFlange, My.Resources.Resources.FormBoltedConnectionsOut_Msg167)
        frmdlg.ShowDialog()
        CAcciaioCarpenteriaBindingSource.ResetBindings(False)

    End Sub

    Private Sub CmdSteelWeb_Click(sender As Object, e As EventArgs) Handles CmdSteelWeb.Click

        Dim frmdlg As New FormSteelStructural(AccCarpInput.SteelTableWeb, My.Resources.Resources.FormBoltedConnectionsOut_Msg168)
        frmdlg.ShowDialog()
        CAcciaioCarpenteriaBindingSource.ResetBindings(False)

    End Sub

    Private Sub CmdSteelBF_Click(sender As Object, e As EventArgs) Handles CmdSteelBF.Click

        Dim frmdlg As New FormSteelStructural(AccCarpInput.SteelTableBottomFlange, My.Resources.Resources.FormBoltedConnectionsOut_Msg169)
        frmdlg.ShowDialog()
        CAcciaioCarpenteriaBindingSource.ResetBindings(False)

    End Sub

    Private Sub CmdDeafault_Click(sender As Object, e As EventArgs) Handles CmdDeafault.Click

        'ambiente
        ClsPermInput.fck = 35
        ClsPermInput.gammac = 1.5
        ClsPermInput.tipo = "N"
        ' Requires CmbTipoInerti to hold at least one item, otherwise indexing throws.
        ClsPermInput.tipoInerti = CmbTipoInerti.Items(0)
        ' 10.00 / 1000000.0 gives 1.0E-5.
        ClsPermInput.AlfaTerm = 10.00 / 1000000.0 'conversione strain to stress
        ClsPermInput.fcteff = 0.0
        ClsPermInput.RH = 75.0
        ' 365 × 100 = 36500 days.
        ClsPermInput.t = 365.0 * 100.0
        ClsPermInput.psi = 1.1

        'stato limite randomico/ritiro
        ClsRitInput.psi = 0.55
        ClsDefImpInput.psi = 1.5
        ClsRitInput.IsCalcRitAuto = True

        'ritiro
        ClsRitInput.GammaQ = 1

        'diff term
        ClsPermInput.DeltaT = 10.00
        ClsPermInput.GammaQ = 1.5

        'acciaio carpenteria
        AccCarpInput.E = 210000.0
        ' The tables are cleared first, so pressing the button again replaces the bands instead of
        ' appending duplicates.
        AccCarpInput.SteelTableTopFlange.Clear()
        AccCarpInput.SteelTableWeb.Clear()
        AccCarpInput.SteelTableBottomFlange.Clear()

        AccCarpInput.SteelTableTopFlange.SteelGrade = "S355"
        AccCarpInput.SteelTableWeb.SteelGrade = "S355"
        AccCarpInput.SteelTableBottomFlange.SteelGrade = "S355"

        ' Bands are added in matching order, so index i of tmin/tmax pairs with fy(i) or fu(i):
        ' 0–40 gives fy 355 and fu 510, 40–80 gives fy 335 and fu 470.
        With AccCarpInput.SteelTableTopFlange
            .tmin_fy.Add(0.0)
            .tmax_fy.Add(40.0)
            .tmin_fy.Add(40.0)
            .tmax_fy.Add(80.0)

            .tmin_fu.Add(0.0)
            .tmax_fu.Add(40.0)
            .tmin_fu.Add(40.0)
            .tmax_fu.Add(80.0)

            .fy.Add(355)
            .fy.Add(335)

            .fu.Add(510)
            .fu.Add(470)
        End With

        With AccCarpInput.SteelTableWeb
            .tmin_fy.Add(0.0)
            .tmax_fy.Add(40.0)
            .tmin_fy.Add(40.0)
            .tmax_fy.Add(80.0)

            .tmin_fu.Add(0.0)
            .tmax_fu.Add(40.0)
            .tmin_fu.Add(40.0)
            .tmax_fu.Add(80.0)

            .fy.Add(355)
            .fy.Add(335)

            .fu.Add(510)
            .fu.Add(470)
        End With

        With AccCarpInput.SteelTableBottomFlange
            .tmin_fy.Add(0.0)
            .tmax_fy.Add(40.0)
            .tmin_fy.Add(40.0)
            .tmax_fy.Add(80.0)

            .tmin_fu.Add(0.0)
            .tmax_fu.Add(40.0)
            .tmin_fu.Add(40.0)
            .tmax_fu.Add(80.0)

            .fy.Add(355)
            .fy.Add(335)

            .fu.Add(510)
            .fu.Add(470)
        End With

        AccCarpInput.gammaM0 = 1.05
        AccCarpInput.gammaM1 = 1.1
        AccCarpInput.gammaMser = 1.0
        AccCarpInput.gammaFf = 1.0
        AccCarpInput.gammaMf = 1.35
        AccCarpInput.v = 0.3
        AccCarpInput.etaPlafond = 1.2

        'acciaio ordinario armature
        AccOrdInput.fyk = 450
        AccOrdInput.DeltaSigmaRsk = 162.5
        AccOrdInput.gammas = 1.15
        AccOrdInput.gammaFf = 1.00
        AccOrdInput.gammaMf = 1.15

        'acciaio connettori
        AccPioliInput.DeltaTauC = 90
        AccPioliInput.DeltaSigmaC = 80
        AccPioliInput.Gammav = 1.25
        AccPioliInput.gammaFf = 1.0
        AccPioliInput.ks = 0.6
        AccPioliInput.gammaMFs = 1.0

        'traffico

        AccPioliInput.LambdaV1 = 1.55

        ' The values were set on the objects, not through the controls, so all six sources are
        ' reset for the form to display them.
        CAcciaioOrdinarioBindingSource.ResetBindings(False)
        CAcciaioCarpenteriaBindingSource.ResetBindings(False)
        CAccPioliBindingSource.ResetBindings(False)

        CClsBindingSource.ResetBindings(False)
        CClsBindingSourceDefImp.ResetBindings(False)
        CClsBindingSourceRitiro.ResetBindings(False)

    End Sub


    '------------------------MODIFICA INPUTDIRCOEFFICIENTI------------------------------------------------------------
    Sub New(lnguage As String)


        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        InitializeLanguage(lnguage)

        ' Kept for the dialogs opened later; InitializeLanguage returns at once and does not use
        ' it.
        CurrentLanguage = lnguage

        ' The homogenisation-coefficient fields start disabled; OptInpDirCoefOmog_CheckedChanged
        ' enables them only while direct input is chosen.
        TxtnE0.Enabled = False
        TxtnEtt0DefImposte.Enabled = False
        TxtnEtt0Perm.Enabled = False
        TxtnEtt0Ritiro.Enabled = False
        LblnE0.Enabled = False
        LblnEtt0DefImposte.Enabled = False
        LblnEtt0Perm.Enabled = False
        LblnEtt0Ritiro.Enabled = False


        ' CStr uses the current culture, so under a comma-decimal culture the items read "0,4",
        ' "0,3" and "0,2".
        CmbWk.Items.Add(CStr(0.4))
        CmbWk.Items.Add(CStr(0.3))
        CmbWk.Items.Add(CStr(0.2))

    End Sub
    ''' <summary>
    ''' Also handles the paired automatic option; both events run the same toggle, and the final
    ''' checked state decides the result.
    ''' </summary>
    Private Sub OptInpDirCoefOmog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptAutoCalcCoefOmog.CheckedChanged, OptInpDirCoefOmog.CheckedChanged
        If OptInpDirCoefOmog.Checked = True Then
            TxtnE0.Enabled = True
            TxtnEtt0DefImposte.Enabled = True
            TxtnEtt0Perm.Enabled = True
            TxtnEtt0Ritiro.Enabled = True
            LblnE0.Enabled = True
            LblnEtt0DefImposte.Enabled = True
            LblnEtt0Perm.Enabled = True
            LblnEtt0Ritiro.Enabled = True
        Else
            TxtnE0.Enabled = False
            TxtnEtt0DefImposte.Enabled = False
            TxtnEtt0Perm.Enabled = False
            TxtnEtt0Ritiro.Enabled = False
            LblnE0.Enabled = False
            LblnEtt0DefImposte.Enabled = False
            LblnEtt0Perm.Enabled = False
            LblnEtt0Ritiro.Enabled = False
        End If

        ' Repeats the rule in OptIsCalcAutoRitiro_CheckedChanged so the two radio groups give the
        ' same result whichever one changed last.
        If OptInpDirCoefOmog.Checked = True And OptIsInpDirRitiro.Checked = True Then
            GrpAmbiente.Enabled = False
            GrpEtaCls.Enabled = False
        Else
            GrpAmbiente.Enabled = True
            GrpEtaCls.Enabled = True
        End If

    End Sub

    '--------------------------------------------------------------------
    Public Sub InitializeLanguage(ByVal Language As String)

        ' Returns at once, so the language argument has no effect here.
        Return

    End Sub

    'Maggio 2022
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base form's parameters so that its existing styles are kept.
            Dim cp As CreateParams = MyBase.CreateParams
            ' The bit is combined with Or, adding it to the window class style without clearing
            ' the other bits.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
End Class
