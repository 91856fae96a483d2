' Checks and fills the geometry input form for one section-phase object, a CSezioneFase held in
' CSezioneFaseBindingSource.DataSource. Each Validating handler warns about one field as it loses
' focus, while CheckData re-examines the whole form, returns False on any failure and sets flags
' in the shared Errore array. The buttons open sub-forms on the same bound object. The menu
' handlers interpolate tabulated values held by the parent FormPrincipale at the section abscissas
' and write separator-joined strings back to the object. Most handlers cast MdiParent to
' FormPrincipale, so the form must be hosted in that MDI parent.
Imports System.ComponentModel
Imports Lorvilor.LraTeldezo
Imports StruttureLib.MathFunctions


Partial Public Class FormInpGeometria
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each single-field handler only shows a critical message box. e.Cancel is never set, so focus
    ''' can still leave a bad field, and the value is rejected only later when CheckData runs.
    ''' </summary>
    Private Sub Txthcop_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txthcop.Validating
        If Not CheckPosZeroNumber(Txthcop.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore10, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    ''' <summary>
    ''' The handler name says nbsup, but it is wired to Txtpbsup. Its message number 11 matches
    ''' Errore(11) in CheckData.
    ''' </summary>
    Private Sub Txtnbsup_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txtpbsup.Validating
        If Not CheckPosZeroNumber(Txtpbsup.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore11, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    Private Sub Txtnbinf_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txtpbinf.Validating
        If Not CheckPosZeroNumber(Txtpbinf.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore13, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    Private Sub TxtFisup_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtFisup.Validating
        If Not CheckPosZeroNumber(TxtFisup.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore15, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    Private Sub TxtFiinf_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtFiinf.Validating
        If Not CheckPosZeroNumber(TxtFiinf.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore16, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    Private Sub Txtcsup_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txtcsup.Validating
        If Not CheckPosZeroNumber(Txtcsup.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore17, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    Private Sub Txtcinf_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txtcinf.Validating
        If Not CheckPosZeroNumber(Txtcinf.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore18, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    ''' <summary>
    ''' This field is tested with CheckNumber rather than CheckPosZeroNumber, and CheckData uses the
    ''' same test for it under Errore(19).
    ''' </summary>
    Private Sub Txta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txta.Validating
        If Not CheckNumber(Txta.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore19, MsgBoxStyle.Critical, NomeApp)
        End If

    End Sub

    ''' <summary>
    ''' The pile-related handlers use messages 64 to 66, which have no matching check in CheckData,
    ''' so only this focus-time warning guards them. TxtLplastPioli is the exception and is checked
    ''' again as Errore(37).
    ''' </summary>
    Private Sub TxtNpioliMetro_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtNpioliMetro.Validating
        If Not CheckPosZeroNumber(TxtNpioliMetro.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore64, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub


    Private Sub TxtDpioli_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtDpioli.Validating
        If Not CheckPosZeroNumber(TxtDpioli.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore65, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub Txthpioli_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txthpioli.Validating
        If Not CheckPosZeroNumber(Txthpioli.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore66, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub TxtLplastPioli_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtLplastPioli.Validating
        If Not CheckPosZeroNumber(TxtLplastPioli.Text) Then
            MsgBox(My.Resources.FormInpGeometria_MsgErrore37, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub




    Function CheckData() As Boolean
        ' Starts optimistic and is only ever switched to False, so every check runs and all
        ' failing fields get flagged in one pass. Errore entries are only set to True here, never
        ' cleared. Where a message resource exists, the index matches its number, e.g. 10 for
        ' Txthcop.
        CheckData = True
        'Controlli validazione nomi
        If Len(TxtNome.Text) = 0 Then
            CheckData = False
            Errore(0) = True
        End If

        If Len(TxtElencoSezioni.Text) = 0 Then
            CheckData = False
            Errore(57) = True
        End If

        'Controllo Altezza Sezione Metallica
        If Len(Txthmet.Text) = 0 Then
            CheckData = False
            Errore(1) = True
        End If
        ' A list of heights is compared with the section list entry by entry. Both are split with
        ' the same SepStr, so UBound equality means equal counts.
        If (Len(Txthmet.Text) > 0) And (Len(TxtElencoSezioni.Text) > 0) Then
            Dim Xh, XSec
            Xh = Split(Txthmet.Text, SepStr)

            XSec = Split(TxtElencoSezioni.Text, SepStr)
            ' A single height (UBound 0) skips both the count and the numeric tests and is taken
            ' as applying to all sections. Example: two heights against three sections give UBound
            ' 1 against 2, which sets Errore(60).
            If UBound(Xh) > 0 Then
                If Not UBound(Xh) = UBound(XSec) Then
                    CheckData = False
                    Errore(60) = True
                End If
                ' GoOn collects the numeric test over every entry, so one non-numeric item
                ' anywhere sets Errore(61) once.
                Dim GoOn As Boolean = True
                For i = 0 To UBound(Xh)
                    If Not IsNumeric(Xh(i)) Then
                        GoOn = False
                    End If
                Next
                If Not GoOn Then
                    CheckData = False
                    Errore(61) = True
                End If
            End If
        End If

        ' Unlike heights, the abscissa list must match the section count even when it holds one
        ' value, and each entry must be numeric (Errore 62 and 63).
        If (Len(TxtElencoAscisse.Text) > 0) And (Len(TxtElencoSezioni.Text) > 0) Then
            Dim Xh, XSec
            Xh = Split(TxtElencoAscisse.Text, SepStr)
            XSec = Split(TxtElencoSezioni.Text, SepStr)

            If Not UBound(Xh) = UBound(XSec) Then
                CheckData = False
                Errore(62) = True
            End If
            Dim GoOn As Boolean = True
            For i = 0 To UBound(Xh)
                If Not IsNumeric(Xh(i)) Then
                    GoOn = False
                End If
            Next
            If Not GoOn Then
                CheckData = False
                Errore(63) = True
            End If
        End If


        'Controllo Larghezza Ala Inferiore
        If Not CheckNumber(Txtbinf.Text) Then
            ' Flange and web dimensions use CheckNumber, while the slab and stiffener fields
            ' further down use CheckPosZeroNumber.
            CheckData = False
            Errore(2) = True
        End If

        'Controllo Spessore Ala Inferiore
        If Not CheckNumber(Txttinf.Text) Then
            CheckData = False
            Errore(3) = True
        End If

        'Controllo Larghezza Ala Superiore
        If Not CheckNumber(Txtbsup.Text) Then
            CheckData = False
            Errore(4) = True
        End If

        'Controllo Spessore Ala Superiore
        If Not CheckNumber(Txttsup.Text) Then
            CheckData = False
            Errore(5) = True
        End If

        'Controllo Spessore Anima
        If Not CheckNumber(Txttw.Text) Then
            CheckData = False
            Errore(6) = True
        End If

        'Controllo bcls Dx
        If Len(Txtbcls.Text) = 0 Then
            ' The right and left concrete widths are both required, but an empty field is only
            ' flagged here. The per-entry checks below run only when the text is non-empty.
            CheckData = False
            Errore(68) = True
        End If
        If Len(TxtbclsSx.Text) = 0 Then
            CheckData = False
            Errore(77) = True
        End If


        ' The right-side widths follow the same single-value-or-one-per-section rule as heights,
        ' and each entry must also be non-negative. Example: "1.2" passes alone, while "1.2"
        ' SepStr "-0.5" with two sections sets Errore(59).
        If (Len(Txtbcls.Text) > 0) And (Len(TxtElencoSezioni.Text) > 0) Then
            Dim bcls, XSec
            bcls = Split(Txtbcls.Text, SepStr)

            XSec = Split(TxtElencoSezioni.Text, SepStr)
            If UBound(bcls) > 0 Then
                If Not UBound(bcls) = UBound(XSec) Then
                    CheckData = False
                    Errore(58) = True
                End If
                Dim GoOn As Boolean = True
                For i = 0 To UBound(bcls)
                    ' The negative test sits in ElseIf after IsNumeric, so the late-bound
                    ' string-to-number comparison only runs on entries already known to be
                    ' numeric.
                    If Not IsNumeric(bcls(i)) Then
                        GoOn = False
                    ElseIf bcls(i) < 0 Then
                        GoOn = False
                    End If
                Next
                If Not GoOn Then
                    CheckData = False
                    Errore(59) = True
                End If
            End If
        End If

        ' Mirrors the right-side block for TxtbclsSx, with flags 78 and 79 in place of 58 and 59.
        If (Len(TxtbclsSx.Text) > 0) And (Len(TxtElencoSezioni.Text) > 0) Then
            Dim bcls, XSec
            bcls = Split(TxtbclsSx.Text, SepStr)

            XSec = Split(TxtElencoSezioni.Text, SepStr)
            If UBound(bcls) > 0 Then
                If Not UBound(bcls) = UBound(XSec) Then
                    CheckData = False
                    Errore(78) = True
                End If
                Dim GoOn As Boolean = True
                For i = 0 To UBound(bcls)
                    If Not IsNumeric(bcls(i)) Then
                        GoOn = False
                    ElseIf bcls(i) < 0 Then
                        GoOn = False
                    End If
                Next
                If Not GoOn Then
                    CheckData = False
                    Errore(79) = True
                End If
            End If
        End If

        'Controllo Spessore solaio
        If Not CheckPosZeroNumber(Txttcls.Text) Then
            ' Slab thickness, bay spacing and orthotropic deck thickness all use the
            ' CheckPosZeroNumber test.
            CheckData = False
            Errore(8) = True
        End If

        'Controllo Interasse vani solaio
        If Not CheckPosZeroNumber(Txtb1.Text) Then
            CheckData = False
            Errore(9) = True
        End If

        'Controllo Spessore cam. ortotropa 
        If Not CheckPosZeroNumber(Txthcop.Text) Then
            CheckData = False
            Errore(10) = True
        End If

        'Controllo Passo irrigidimenti sup
        If (Not IsNumeric(Txtpbsup.Text)) Or (Len(Txtpbsup.Text) = 0) Then
            ' Stiffener pitch is checked in two steps: non-numeric or empty sets Errore(11), and a
            ' numeric negative value sets the separate Errore(12). The CDbl below is reached only
            ' after IsNumeric, so it cannot throw on bad text.
            CheckData = False
            Errore(11) = True
        End If

        If IsNumeric(Txtpbsup.Text) Then
            If CDbl(Txtpbsup.Text) < 0 Then
                CheckData = False
                Errore(12) = True
            End If
        End If

        'Controllo Passo irrigidimenti inf
        If (Not IsNumeric(Txtpbinf.Text)) Or (Len(Txtpbinf.Text) = 0) Then
            CheckData = False
            Errore(13) = True
        End If

        If IsNumeric(Txtpbinf.Text) Then
            If CDbl(Txtpbinf.Text) < 0 Then
                CheckData = False
                Errore(14) = True
            End If
        End If


        'Controllo Spessore Irrigidimento Sup
        If Not CheckPosZeroNumber(TxtFisup.Text) Then
            CheckData = False
            Errore(15) = True
        End If

        'Controllo Spessore Irrigidimento inf
        If Not CheckPosZeroNumber(TxtFiinf.Text) Then
            CheckData = False
            Errore(16) = True
        End If

        'Controllo interval Irrigidimento Sup
        If Not CheckPosZeroNumber(Txtcsup.Text) Then
            CheckData = False
            Errore(17) = True
        End If

        'Controllo interval Irrigidimento inf
        If Not CheckPosZeroNumber(Txtcinf.Text) Then
            CheckData = False
            Errore(18) = True
        End If

        'Controllo Aderenza
        If Not CheckNumber(Txta.Text) Then
            CheckData = False
            Errore(19) = True
        End If


        'Controlli Nuova Versione
        If Not CheckPosZeroNumber(TxtLambdaS1.Text) Then
            ' These four fields all use CheckPosZeroNumber and map to flags 36, 37, 71 and 72.
            CheckData = False
            Errore(36) = True
        End If

        If Not CheckPosZeroNumber(TxtLplastPioli.Text) Then
            CheckData = False
            Errore(37) = True
        End If

        If Not CheckPosZeroNumber(TxtLambda1M.Text) Then
            CheckData = False
            Errore(71) = True
        End If

        If Not CheckPosZeroNumber(TxtLambda1V.Text) Then
            CheckData = False
            Errore(72) = True
        End If

    End Function

    ''' <summary>
    ''' The sub-form gets the bound CSezioneFase through its InitializeComponent overload, is shown
    ''' modally and is disposed once it closes.
    ''' </summary>
    Private Sub CmdLambdaV1_Click(sender As Object, e As System.EventArgs) Handles CmdLambda1.Click
        Dim SezioneFaseLoc As CSezioneFase
        SezioneFaseLoc = CSezioneFaseBindingSource.DataSource

        Dim Form As New FormLambda1(CurrentLanguage)
        Call Form.InitializeComponent(SezioneFaseLoc)
        Form.ShowDialog()
        Form.Dispose()
    End Sub

    Private Sub CmdStiffWeb_Click(sender As Object, e As System.EventArgs) Handles CmdStiffWeb.Click
        Dim SezioneFaseLoc As CSezioneFase
        SezioneFaseLoc = CSezioneFaseBindingSource.DataSource

        ' FormPrincipale supplies RefAppPath, so the cast fails if the form is not hosted in that
        ' MDI parent.
        Dim Form As New FormStiffLongWeb(CType(MdiParent, FormPrincipale).RefAppPath, CurrentLanguage)
        Call Form.InitializeComponent(SezioneFaseLoc)
        Form.ShowDialog()
        Form.Dispose()
    End Sub

    Private Sub CmdVerticalStiff_Click(sender As Object, e As System.EventArgs) Handles CmdVerticalStiff.Click
        Dim SezioneFaseLoc As CSezioneFase
        SezioneFaseLoc = CSezioneFaseBindingSource.DataSource

        'Effettuo la chiamata al form/nascosto
        Dim Form As New FormVerticStiff(CType(MdiParent, FormPrincipale).RefAppPath, CurrentLanguage)
        Call Form.InitializeComponent(SezioneFaseLoc)
        Form.ShowDialog()
        Form.Dispose()
    End Sub

    Private Sub CmdTopFlange_Click(sender As Object, e As System.EventArgs) Handles CmdTopFlange.Click
        With CType(MdiParent, FormPrincipale)
            ' The integer argument picks the flange: 0 here for the top and 1 in the bottom-flange
            ' handler. The parent's SezCarattBeff list is passed along with the bound section.
            ' FormLoc is typed Object, so ShowDialog and Dispose are late-bound calls.
            Dim FormLoc As Object = New FormStiffLongFlange(.RefAppPath, 0, CType(CSezioneFaseBindingSource.DataSource, CSezioneFase), .SezCarattBeff)
            FormLoc.ShowDialog()
            FormLoc.Dispose()
        End With
    End Sub

    Private Sub CmdBottomFlange_Click(sender As Object, e As System.EventArgs) Handles CmdBottomFlange.Click
        Dim FormLoc As Object = New FormStiffLongFlange((CType(MdiParent, FormPrincipale)).RefAppPath, 1, CType(CSezioneFaseBindingSource.DataSource, CSezioneFase), CType(MdiParent, FormPrincipale).SezCarattBeff)
        FormLoc.ShowDialog()
        FormLoc.Dispose()
    End Sub

    Private Sub CmdInputVerificaSaldature_Click(sender As Object, e As System.EventArgs) Handles CmdInputVerificaSaldature.Click

        Dim SezioneFaseLoc As CSezioneFase
        SezioneFaseLoc = CSezioneFaseBindingSource.DataSource

        ' This sub-form is opened modeless with Show and is not disposed here, so it stays open
        ' independently of this form.
        Dim Form As New FormInpFaticaSaldature(CurrentLanguage, CType(MdiParent, FormPrincipale).RefAppPath)
        Call Form.InitializeComponent(SezioneFaseLoc)
        Form.Show()

    End Sub

    ''' <summary>
    ''' Checking the box only enables the button. Unchecking it also returns both halves of the top
    ''' flange to the unstiffened default, each half getting b = bsup / 2 (e.g. bsup 600 gives 300
    ''' per side) and both beta strings reset to 1.
    ''' </summary>
    Private Sub ChkIsApplyAdvOptTopFlange_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChkIsApplyAdvOptTopFlange.CheckedChanged
        If ChkIsApplyAdvOptTopFlange.Checked Then
            CmdTopFlange.Enabled = True
        Else
            CmdTopFlange.Enabled = False

            'reset svuota campi
            With CType(CSezioneFaseBindingSource.DataSource, CSezioneFase)
                .TopFlangeSX.b = .bsup / 2.0
                .TopFlangeSX.IsNoStiffened = True
                .TopFlangeSX.IsLshaped = False
                .TopFlangeSX.IsVshaped = False
                .TopFlangeSX.IsTshaped = False
                .TopFlangeSX.IsInternal = False
                .TopFlangeSX.StringaBetaSLE = 1
                .TopFlangeSX.StringabetaSLU = 1

                .TopFlangeDX.b = .bsup / 2.0
                .TopFlangeDX.IsNoStiffened = True
                .TopFlangeDX.IsLshaped = False
                .TopFlangeDX.IsVshaped = False
                .TopFlangeDX.IsTshaped = False
                .TopFlangeDX.IsInternal = False
                .TopFlangeDX.StringaBetaSLE = 1
                .TopFlangeDX.StringabetaSLU = 1
            End With
        End If
    End Sub


    ''' <summary>
    ''' Same reset as for the top flange, applied to the bottom halves with b = binf / 2.
    ''' </summary>
    Private Sub ChkIsApplyAdvOptBottomFlange_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChkIsApplyAdvOptBottomFlange.CheckedChanged
        If ChkIsApplyAdvOptBottomFlange.Checked Then
            CmdBottomFlange.Enabled = True
        Else
            CmdBottomFlange.Enabled = False
            'reset svuota campi
            With CType(CSezioneFaseBindingSource.DataSource, CSezioneFase)
                .BottomFlangeSX.b = .binf / 2.0
                .BottomFlangeSX.IsNoStiffened = True
                .BottomFlangeSX.IsLshaped = False
                .BottomFlangeSX.IsVshaped = False
                .BottomFlangeSX.IsTshaped = False
                .BottomFlangeSX.IsInternal = False
                .BottomFlangeSX.StringaBetaSLE = 1
                .BottomFlangeSX.StringabetaSLU = 1

                .BottomFlangeDX.b = .binf / 2.0
                .BottomFlangeDX.IsNoStiffened = True
                .BottomFlangeDX.IsLshaped = False
                .BottomFlangeDX.IsVshaped = False
                .BottomFlangeDX.IsTshaped = False
                .BottomFlangeDX.IsInternal = False
                .BottomFlangeDX.StringaBetaSLE = 1
                .BottomFlangeDX.StringabetaSLU = 1
            End With
        End If
    End Sub

    Private Sub Lblhmet_MouseUp(sender As Object, e As MouseEventArgs) Handles Lblhmet.MouseUp
        ' Sets the tooltip to the full height list, since a long separator-joined list may not fit
        ' in the text box.
        ToolTipHsez.SetToolTip(Txthmet, Txthmet.Text)
    End Sub

    Private Sub Txthmet_MouseUp(sender As Object, e As MouseEventArgs) Handles Txthmet.MouseUp
        ToolTipHsez.SetToolTip(Txthmet, Txthmet.Text)
    End Sub


    ''' <summary>
    ''' Needs both an abscissa list and a non-empty SezCarattBeff table in the parent, otherwise
    ''' message 70 or 69 is shown. Two tables are built over the same X values: beff, and b0 / 2 +
    ''' be1 * beta1. Example: b0 0.4, be1 1.2 and beta1 1 give 0.2 + 1.2 = 1.4.
    ''' </summary>
    Private Sub CurSegBeffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CurSegBeffToolStripMenuItem.Click
        If Len(TxtElencoAscisse.Text) > 0 Then
            Dim SectionCarattBeffLoc As List(Of CBeff) = CType(MdiParent, FormPrincipale).SezCarattBeff
            If SectionCarattBeffLoc.Count > 0 Then
                Dim XtB(SectionCarattBeffLoc.Count - 1) As Double
                Dim Yeff(SectionCarattBeffLoc.Count - 1) As Double
                Dim YbclRight(SectionCarattBeffLoc.Count - 1) As Double   'larghezza collaborante calcestruzzo lato dx
                For i = 0 To UBound(XtB)
                    XtB(i) = SectionCarattBeffLoc(i).X
                    Yeff(i) = SectionCarattBeffLoc(i).beff
                    YbclRight(i) = SectionCarattBeffLoc(i).b0 / 2 + SectionCarattBeffLoc(i).be1 * SectionCarattBeffLoc(i).beta1
                Next
                Dim Xi(), Newstring As String
                Xi = Split(TxtElencoAscisse.Text, SepStr)
                Newstring = ""

                Dim Newstring1 As String
                Newstring1 = ""

                ' The beff table fills StringaElencobcls and the second table fills
                ' StringaElencobclsSX. The abscissas come from the text box, and any non-numeric
                ' entry makes CDbl in the helper throw.
                GetSectionsValuesFromVariation(XtB, Yeff, Xi, Newstring)
                GetSectionsValuesFromVariation(XtB, YbclRight, Xi, Newstring1)

                Dim SezioneFaseLoc As CSezioneFase = CSezioneFaseBindingSource.DataSource
                SezioneFaseLoc.StringaElencobcls = Newstring
                SezioneFaseLoc.StringaElencobclsSX = Newstring1
                ' The values were written to the object directly rather than through the controls,
                ' so ResetBindings is needed for the text boxes to show them.
                CSezioneFaseBindingSource.ResetBindings(False)
                MsgBox(My.Resources.FormInpGeometria_MsgInfo12, MsgBoxStyle.Information, NomeApp)
            Else
                MsgBox(My.Resources.FormInpGeometria_MsgErrore69, MsgBoxStyle.Critical, NomeApp)
            End If
        Else
            MsgBox(My.Resources.FormInpGeometria_MsgErrore70, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub AllSegBeffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllSegBeffToolStripMenuItem.Click
        Dim SectionCarattBeffLoc As List(Of CBeff) = CType(MdiParent, FormPrincipale).SezCarattBeff
        If SectionCarattBeffLoc.Count > 0 Then
            Dim XtB(SectionCarattBeffLoc.Count - 1) As Double
            Dim Yeff(SectionCarattBeffLoc.Count - 1) As Double
            Dim YbclRight(SectionCarattBeffLoc.Count - 1) As Double  'larghezza collaborante calcestruzzo lato dx
            For i = 0 To UBound(XtB)
                XtB(i) = SectionCarattBeffLoc(i).X
                Yeff(i) = SectionCarattBeffLoc(i).beff
                YbclRight(i) = SectionCarattBeffLoc(i).b0 / 2 + SectionCarattBeffLoc(i).be1 * SectionCarattBeffLoc(i).beta1
            Next

            ' Applies the same interpolation to every ConcioInput item. Items with an empty
            ' abscissa string are skipped, and the one-element array that Split returns for them
            ' is never used. ResetBindings afterwards refreshes only the object currently bound.
            For k = 0 To ConcioInput.Count - 1
                Dim Xi As String() = Split(ConcioInput(k).StringaElencoAscisse, SepStr)
                If Len(ConcioInput(k).StringaElencoAscisse) > 0 Then
                    Dim Newstring As String = ""
                    Dim Newstring1 As String = ""

                    GetSectionsValuesFromVariation(XtB, Yeff, Xi, Newstring)
                    GetSectionsValuesFromVariation(XtB, YbclRight, Xi, Newstring1)

                    ConcioInput(k).StringaElencobcls = Newstring
                    ConcioInput(k).StringaElencobclsSX = Newstring1
                End If
            Next
            CSezioneFaseBindingSource.ResetBindings(False)
            MsgBox(My.Resources.FormInpGeometria_MsgInfo12, MsgBoxStyle.Information, NomeApp)
        Else
            MsgBox(My.Resources.FormInpGeometria_MsgErrore69, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub


    ''' <summary>
    ''' Same flow as the effective-width handler, interpolating the parent's SectionHeights h values
    ''' into StringaElencohmet for the current object. An empty height table shows message 80.
    ''' </summary>
    Private Sub CurrSegToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CurrSegHeightToolStripMenuItem.Click
        If Len(TxtElencoAscisse.Text) > 0 Then
            Dim SectionHLoc As List(Of CHeight) = CType(MdiParent, FormPrincipale).SectionHeights
            If SectionHLoc.Count > 0 Then
                Dim XtH(SectionHLoc.Count - 1) As Double
                Dim YH(SectionHLoc.Count - 1) As Double
                For i = 0 To UBound(XtH)
                    XtH(i) = SectionHLoc(i).X
                    YH(i) = SectionHLoc(i).h
                Next

                Dim Xi() As String
                Xi = Split(TxtElencoAscisse.Text, SepStr)
                Dim Newstring As String
                Newstring = ""
                GetSectionsValuesFromVariation(XtH, YH, Xi, Newstring)
                Dim SezioneFaseLoc As CSezioneFase = CSezioneFaseBindingSource.DataSource
                SezioneFaseLoc.StringaElencohmet = Newstring
                CSezioneFaseBindingSource.ResetBindings(False)
                MsgBox(My.Resources.FormInpGeometria_MsgInfo12, MsgBoxStyle.Information, NomeApp)
            Else
                MsgBox(My.Resources.FormInpGeometria_MsgErrore80, MsgBoxStyle.Critical, NomeApp)
            End If
        Else
            MsgBox(My.Resources.FormInpGeometria_MsgErrore70, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes StringaElencohmet for every ConcioInput item that has abscissas and leaves the
    ''' others unchanged.
    ''' </summary>
    Private Sub AllSegToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllSegHeightToolStripMenuItem.Click
        Dim SectionHLoc As List(Of CHeight) = CType(MdiParent, FormPrincipale).SectionHeights
        If SectionHLoc.Count > 0 Then
            Dim XtH(SectionHLoc.Count - 1) As Double
            Dim YH(SectionHLoc.Count - 1) As Double
            For i = 0 To UBound(XtH)
                XtH(i) = SectionHLoc(i).X
                YH(i) = SectionHLoc(i).h
            Next

            For k = 0 To ConcioInput.Count - 1
                Dim Xi As String() = Split(ConcioInput(k).StringaElencoAscisse, SepStr)
                If Len(ConcioInput(k).StringaElencoAscisse) > 0 Then
                    Dim Newstring As String = ""
                    GetSectionsValuesFromVariation(XtH, YH, Xi, Newstring)
                    ConcioInput(k).StringaElencohmet = Newstring
                End If
            Next
            CSezioneFaseBindingSource.ResetBindings(False)
            MsgBox(My.Resources.FormInpGeometria_MsgInfo12, MsgBoxStyle.Information, NomeApp)
        Else
            MsgBox(My.Resources.FormInpGeometria_MsgErrore80, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Linearly maps each abscissa through Funzioni.Interpola on the table (Xtb, Ytb) and writes
    ''' the result to NewString by reference. Xtb and Ytb must have the same length, since both are
    ''' filled from one list in the callers.
    ''' </summary>
    Private Sub GetSectionsValuesFromVariation(ByVal Xtb() As Double, ByVal Ytb() As Double, ByVal Xi() As String, ByRef NewString As String)
        Dim Yi(UBound(Xi)) As Double
        Dim AllEqual As Boolean
        For i = 0 To UBound(Xi)
            Yi(i) = Funzioni.Interpola(Xtb, Ytb, CDbl(Xi(i)))
        Next

        AllEqual = True
        ' Only adjacent values are compared, so a slow drift can still count as constant. Example:
        ' 1.400, 1.408 and 1.416 differ by 0.008 per step and collapse to the single value 1.4,
        ' even though the ends differ by 0.016. With one abscissa this loop does not run and
        ' AllEqual stays True.
        For i = 1 To UBound(Yi)
            Dim Ycur As Double = Yi(i)
            Dim Yprev As Double = Yi(i - 1)
            If Math.Abs(Ycur - Yprev) > 0.01 Then
                AllEqual = False
            End If
        Next

        NewString = ""
        If AllEqual Then
            ' The single collapsed value is written unrounded, while the list form below rounds
            ' each value to one decimal. CStr formats using the current culture's decimal
            ' separator.
            NewString = CStr(Yi(0))
            Exit Sub
        End If

        ' Joins the values with SepStr and adds no trailing separator. Example: values 300 and
        ' 350.04 become "300" SepStr "350".
        For i = 0 To UBound(Xi)
            If i < UBound(Xi) Then
                NewString = NewString & CStr(Math.Round(Yi(i), 1)) & SepStr
            Else
                NewString = NewString & CStr(Math.Round(Yi(i), 1))
            End If
        Next
    End Sub

End Class
