' Edits the longitudinal web stiffener data of one CSezioneFase: the heights h1 and h2, plus the
' width, thickness and shape of the stiffener on each side, left (sx) and right (dx). The caller
' must hand the object over through the InitializeComponent(ByRef) overload before the form loads.
' The Load handler then copies its fields into the text boxes and option buttons, and ManageGrb
' and ManagePicture set which controls are enabled and which bitmaps are shown. On OK, CheckData
' validates every field and collects failures in the Errore flags. The values are written back
' only if all checks pass, after which the main form's geometry binding source is refreshed.
Imports System.ComponentModel

Public Class FormStiffLongWeb

    ''' <summary>
    ''' Used as the caption of every message box raised by this form.
    ''' </summary>
    Public NomeApp As String = "Ponti EC4"
    ''' <summary>
    ''' The section being edited; it is modified in place when OK succeeds.
    ''' </summary>
    Private Concio As CSezioneFase
    Private msg(0) As String
    Private RefAppPath As String
    'Vettore delle stringhe separati da uno spazio
    Private SepStr As String = " "
    ''' <summary>
    ''' Errore and MsgErrore are parallel arrays indexed by error code 0..17; CheckData raises flags
    ''' in Errore and CheckErrorType receives both arrays together.
    ''' </summary>
    Private Errore(17) As Boolean
    Private MsgErrore(17) As String

    Public Sub New(ByVal RfApPth As String, ByVal Language As String)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        RefAppPath = RfApPth
        ' Resource strings are loaded here so they are ready before any validation message can be
        ' shown.
        Call InitializeLanguage(Language)
    End Sub
	
    Private Sub InitializeLanguage(ByVal Language As String)
                        
        msg(0) = My.Resources.FormStiffLongWeb_msg0
        
        MsgErrore(0) = My.Resources.FormStiffLongWeb_MsgErrore0
        MsgErrore(1) = My.Resources.FormStiffLongWeb_MsgErrore1
        MsgErrore(2) = My.Resources.FormStiffLongWeb_MsgErrore2
        MsgErrore(3) = My.Resources.FormStiffLongWeb_MsgErrore3
        MsgErrore(4) = My.Resources.FormStiffLongWeb_MsgErrore4
        MsgErrore(5) = My.Resources.FormStiffLongWeb_MsgErrore5
        MsgErrore(7) = My.Resources.FormStiffLongWeb_MsgErrore7
        MsgErrore(8) = My.Resources.FormStiffLongWeb_MsgErrore8
        MsgErrore(9) = My.Resources.FormStiffLongWeb_MsgErrore9
        MsgErrore(10) = My.Resources.FormStiffLongWeb_MsgErrore10
        MsgErrore(11) = My.Resources.FormStiffLongWeb_MsgErrore11
        MsgErrore(12) = My.Resources.FormStiffLongWeb_MsgErrore12
        MsgErrore(13) = My.Resources.FormStiffLongWeb_MsgErrore13
        MsgErrore(14) = My.Resources.FormStiffLongWeb_MsgErrore14
        MsgErrore(15) = My.Resources.FormStiffLongWeb_MsgErrore15
        MsgErrore(16) = My.Resources.FormStiffLongWeb_MsgErrore16
        MsgErrore(17) = My.Resources.FormStiffLongWeb_MsgErrore17

    End Sub

    Public Sub InitializeComponent(ByRef inpConcio As CSezioneFase)
        Concio = inpConcio
    End Sub

    Private Sub FormStiffLongWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caption ends with the section name, e.g. "<title> ( S1 )" for a section named S1.
        Me.Text = _
        My.Resources.FormStiffLongWeb_msg0 & " ( " & Concio.Nome & " )"
        
        With Concio
            Txth1.Text = .h1
            Txth2.Text = .h2
            Txtbsldx.Text = .bsldx
            Txttbsldx.Text = .tbsldx
            Txthsldx.Text = .hsldx
            Txtthsldx.Text = .thsldx
            Txtbslsx.Text = .bslsx
            Txttbslsx.Text = .tbslsx
            Txthslsx.Text = .hslsx
            Txtthslsx.Text = .thslsx
            OptIsNoStiffSX.Checked = .IsWebSlsx_NoStiff
            OptIsRshapedSX.Checked = .IsWebSlsx_R
            OptIsLshapedSX.Checked = .IsWebSlsx_L
            OptIsTshapedSX.Checked = .IsWebSlsx_T
            OptIsNoStiffDX.Checked = .IsWebSldx_NoStiff
            OptIsRshapedDX.Checked = .IsWebSldx_R
            OptIsLshapedDX.Checked = .IsWebSldx_L
            OptIsTshapedDX.Checked = .IsWebSldx_T
            ' ManageGrb runs before ManagePicture, so the group boxes reflect h1 before the
            ' per-side text boxes are enabled or disabled to match the loaded shapes.
            Call ManageGrb()
            Call ManagePicture(OptIsNoStiffSX.Checked, OptIsRshapedSX.Checked, OptIsLshapedSX.Checked, OptIsTshapedSX.Checked, _
                                OptIsNoStiffDX.Checked, OptIsRshapedDX.Checked, OptIsLshapedDX.Checked, OptIsTshapedDX.Checked)
        End With

    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click

        ' Nothing is written to Concio unless every check passes, so a rejected entry leaves the
        ' section exactly as it was.
        If CheckData() = True Then
            With Concio
                .h1 = CDbl(Txth1.Text)
                .h2 = CDbl(Txth2.Text)
                .bsldx = CDbl(Txtbsldx.Text)
                .tbsldx = CDbl(Txttbsldx.Text)
                .hsldx = CDbl(Txthsldx.Text)
                .thsldx = CDbl(Txtthsldx.Text)
                .bslsx = CDbl(Txtbslsx.Text)
                .tbslsx = CDbl(Txttbslsx.Text)
                .hslsx = CDbl(Txthslsx.Text)
                .thslsx = CDbl(Txtthslsx.Text)
                .IsWebSlsx_NoStiff = OptIsNoStiffSX.Checked
                .IsWebSlsx_R = OptIsRshapedSX.Checked
                .IsWebSlsx_L = OptIsLshapedSX.Checked
                .IsWebSlsx_T = OptIsTshapedSX.Checked
                .IsWebSldx_NoStiff = OptIsNoStiffDX.Checked
                .IsWebSldx_R = OptIsRshapedDX.Checked
                .IsWebSldx_L = OptIsLshapedDX.Checked
                .IsWebSldx_T = OptIsTshapedDX.Checked
                ' Dimensions that the chosen shape does not use are forced to zero whatever the
                ' text boxes still hold: no stiffener clears all four, and a rectangular (R)
                ' stiffener clears the second pair h and th.
                If OptIsNoStiffSX.Checked = True Then
                    .bslsx = 0
                    .tbslsx = 0
                    .hslsx = 0
                    .thslsx = 0
                ElseIf OptIsRshapedSX.Checked = True Then
                    .hslsx = 0
                    .thslsx = 0
                End If
                If OptIsNoStiffDX.Checked = True Then
                    .bsldx = 0
                    .tbsldx = 0
                    .hsldx = 0
                    .thsldx = 0
                ElseIf OptIsRshapedDX.Checked = True Then
                    .hsldx = 0
                    .thsldx = 0
                End If
                ' With both heights zero there is no stiffener at all, so both sides are reset to
                ' the NoStiff state regardless of the options chosen.
                If .h1 = 0.0 And .h2 = 0.0 Then
                    .bslsx = 0
                    .tbslsx = 0
                    .hslsx = 0
                    .thslsx = 0
                    .bsldx = 0
                    .tbsldx = 0
                    .hsldx = 0
                    .thsldx = 0
                    .IsWebSlsx_NoStiff = True
                    .IsWebSlsx_R = False
                    .IsWebSlsx_L = False
                    .IsWebSlsx_T = False
                    .IsWebSldx_NoStiff = True
                    .IsWebSldx_R = False
                    .IsWebSldx_L = False
                    .IsWebSldx_T = False
                End If
            End With
            ' Refreshes controls bound through the main form's geometry binding source, so they
            ' show the values just written into Concio.
            Call FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
            Me.Close()
        Else
            ' CheckErrorType receives the whole flag array and reports the messages whose flags
            ' CheckData raised.
            Call CheckErrorType(Errore, MsgErrore, NomeApp)
        End If

    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each edit of h1 re-evaluates whether the stiffener group boxes are enabled.
    ''' </summary>
    Private Sub Txth1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txth1.TextChanged
        ManageGrb()
    End Sub

    ''' <summary>
    ''' These Validating handlers only warn; e.Cancel is never set, so focus can still leave the
    ''' box, and CheckData repeats the same test on OK.
    ''' </summary>
    Private Sub Txth1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txth1.Validating
        If CheckPosZeroNumber(Txth1.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore0, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txth2_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txth2.Validating
        If CheckPosZeroNumber(Txth2.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore1, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txtbsldx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbsldx.Validating
        If CheckPosZeroNumber(Txtbsldx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore3, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txttbsldx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txttbsldx.Validating
        If CheckPosZeroNumber(Txttbsldx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore4, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txthsldx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txthsldx.Validating
        If CheckPosZeroNumber(Txthsldx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore5, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txtthsldx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtthsldx.Validating
        If CheckPosZeroNumber(Txtthsldx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore7, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txtbslsx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtbslsx.Validating
        If CheckPosZeroNumber(Txtbslsx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore8, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txttbslsx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txttbslsx.Validating
        If CheckPosZeroNumber(Txttbslsx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore9, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txthslsx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txthslsx.Validating
        If CheckPosZeroNumber(Txthslsx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore10, vbCritical, NomeApp)
        End If
    End Sub
    Private Sub Txtthslsx_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtthslsx.Validating
        If CheckPosZeroNumber(Txtthslsx.Text) = False Then
            MsgBox(My.Resources.FormStiffLongWeb_MsgErrore11, vbCritical, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, so several Errore flags can be
    ''' raised in one pass; the result is True only if none failed. CDbl is only reached for texts
    ''' that have already passed CheckPosZeroNumber.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim ris As Boolean
        ris = True
        If CheckPosZeroNumber(Txth1.Text) = False Then
            ris = False
            Errore(0) = True
        End If
        If CheckPosZeroNumber(Txth2.Text) = False Then
            ris = False
            Errore(1) = True
        End If
        ' When both heights are nonzero, h1 must be strictly below h2, so h1=300 with h2=300
        ' raises error 2. A zero h1 with a positive h2 raises error 12, which means h2 alone
        ' cannot be set.
        If CheckPosZeroNumber(Txth1.Text) = True And CheckPosZeroNumber(Txth2.Text) = True Then
            If CDbl(Txth1.Text) > 0.0 And CDbl(Txth2.Text) > 0.0 Then
                If CDbl(Txth1.Text) >= CDbl(Txth2.Text) Then
                    ris = False
                    Errore(2) = True
                End If
            End If
            If CDbl(Txth1.Text) = 0.0 And CDbl(Txth2.Text) > 0.0 Then
                ris = False
                Errore(12) = True
            End If
        End If
        ' h1 must not exceed the smallest web height in the section's space-separated list minus
        ' tinf. For example, a list of "1200 1000 1500" with tinf=20 gives a minimum of 1000 and a
        ' limit of 980, so h1=990 raises error 13.
        If CheckPosZeroNumber(Txth1.Text) = True And Len(Concio.StringaElencohmet) > 0 And CheckNumber(Concio.tinf) = True Then
            Dim VettoreElenco As Object
            ' Split returns strings. Assigning the first item to the Double converts it, and each
            ' later comparison against the Double is made numerically.
            VettoreElenco = Split(Concio.StringaElencohmet, SepStr)
            Dim MinimoHmet As Double
            MinimoHmet = VettoreElenco(0)
            If UBound(VettoreElenco) > 0 Then
                For i As Integer = 0 To UBound(VettoreElenco)
                    If VettoreElenco(i) < MinimoHmet Then
                        MinimoHmet = VettoreElenco(i)
                    End If
                Next
            End If
            If CDbl(Txth1.Text) > MinimoHmet - Concio.tinf Then
                ris = False
                Errore(13) = True
            End If
        End If
        ' The same minimum-web-height limit is applied to h2, which raises error 14 instead.
        If CheckPosZeroNumber(Txth2.Text) = True And Len(Concio.StringaElencohmet) > 0 And CheckNumber(Concio.tinf) = True Then
            Dim VettoreElenco As Object
            VettoreElenco = Split(Concio.StringaElencohmet, SepStr)
            Dim MinimoHmet As Double
            MinimoHmet = VettoreElenco(0)
            If UBound(VettoreElenco) > 0 Then
                For i As Integer = 0 To UBound(VettoreElenco)
                    If VettoreElenco(i) < MinimoHmet Then
                        MinimoHmet = VettoreElenco(i)
                    End If
                Next
            End If
            If CDbl(Txth2.Text) > MinimoHmet - Concio.tinf Then
                ris = False
                Errore(14) = True
            End If
        End If
        ' Each of the eight stiffener dimensions is checked on its own text and gets its own error
        ' code; code 6 is never raised here.
        If CheckPosZeroNumber(Txtbsldx.Text) = False Then
            ris = False
            Errore(3) = True
        End If
        If CheckPosZeroNumber(Txttbsldx.Text) = False Then
            ris = False
            Errore(4) = True
        End If
        If CheckPosZeroNumber(Txthsldx.Text) = False Then
            ris = False
            Errore(5) = True
        End If
        If CheckPosZeroNumber(Txtthsldx.Text) = False Then
            ris = False
            Errore(7) = True
        End If
        If CheckPosZeroNumber(Txtbslsx.Text) = False Then
            ris = False
            Errore(8) = True
        End If
        If CheckPosZeroNumber(Txttbslsx.Text) = False Then
            ris = False
            Errore(9) = True
        End If
        If CheckPosZeroNumber(Txthslsx.Text) = False Then
            ris = False
            Errore(10) = True
        End If
        If CheckPosZeroNumber(Txtthslsx.Text) = False Then
            ris = False
            Errore(11) = True
        End If
        ' When h1 is positive, at least one stiffener must have real size. Error 15 is raised if
        ' b*tb and h*th are zero on both sides, e.g. every width zero, or if both sides are set to
        ' no stiffener. The AndAlso chain guarantees CDbl only sees validated texts.
        If CheckPosZeroNumber(Txth1.Text) = True AndAlso CDbl(Txth1.Text) > 0.0 Then
            If CheckPosZeroNumber(Txtbsldx.Text) AndAlso CheckPosZeroNumber(Txttbsldx.Text) AndAlso CheckPosZeroNumber(Txthsldx.Text) AndAlso _
               CheckPosZeroNumber(Txtthsldx.Text) AndAlso CheckPosZeroNumber(Txtbslsx.Text) AndAlso CheckPosZeroNumber(Txttbslsx.Text) AndAlso _
               CheckPosZeroNumber(Txthslsx.Text) AndAlso CheckPosZeroNumber(Txtthslsx.Text) AndAlso _
               (CDbl(Txtbsldx.Text) * CDbl(Txttbsldx.Text) = 0.0 And CDbl(Txthsldx.Text) * CDbl(Txtthsldx.Text) = 0.0 And _
               CDbl(Txtbslsx.Text) * CDbl(Txttbslsx.Text) = 0.0 And CDbl(Txthslsx.Text) * CDbl(Txtthslsx.Text) = 0.0) Then
                ris = False
                Errore(15) = True
            End If
            If OptIsNoStiffSX.Checked And OptIsNoStiffDX.Checked Then
                ris = False
                Errore(15) = True
            End If
        End If
        ' L and T shapes use the second pair, so on the left side a zero h or th (product zero)
        ' raises error 16.
        If OptIsLshapedSX.Checked = True Or OptIsTshapedSX.Checked = True Then
            If CheckPosZeroNumber(Txthslsx.Text) = True And CheckPosZeroNumber(Txtthslsx.Text) = True Then
                If CDbl(Txthslsx.Text) * CDbl(Txtthslsx.Text) = 0.0 Then
                    ris = False
                    Errore(16) = True
                End If
            End If
        End If
        ' This is the right-side counterpart of the previous rule and raises error 17.
        If OptIsLshapedDX.Checked = True Or OptIsTshapedDX.Checked = True Then
            If CheckPosZeroNumber(Txthsldx.Text) = True And CheckPosZeroNumber(Txtthsldx.Text) = True Then
                If CDbl(Txthsldx.Text) * CDbl(Txtthsldx.Text) = 0.0 Then
                    ris = False
                    Errore(17) = True
                End If
            End If
        End If
        Return ris
    End Function


    ''' <summary>
    ''' Chooses one bitmap per side and the enabled state of that side's four text boxes. The
    ''' options are tested in the order R, L, T, none. R enables only b and tb, L and T enable all
    ''' four, and none disables all four. If no option is checked, the text boxes keep their state
    ''' and the no-stiffener picture is shown.
    ''' </summary>
    Private Sub ManagePicture(ByVal IsNosx As Boolean, ByVal IsRsx As Boolean, ByVal IsLsx As Boolean, ByVal IsTsx As Boolean, _
                                ByVal IsNodx As Boolean, ByVal IsRdx As Boolean, ByVal IsLdx As Boolean, ByVal IsTdx As Boolean)
        ' Paths are built from the application folder passed to the constructor. Image.FromFile
        ' throws if the bitmap is not found there.
        Dim strBmpPathSX As String = RefAppPath & "/Bmp/Stiff_No_sx.bmp"
        Dim strBmpPathDX As String = RefAppPath & "/Bmp/Stiff_No_dx.bmp"
        If IsRsx = True Then
            strBmpPathSX = RefAppPath & "/Bmp/Stiff_R_sx.bmp"
            Txtbslsx.Enabled = True
            Txttbslsx.Enabled = True
            Txthslsx.Enabled = False
            Txtthslsx.Enabled = False
        ElseIf IsLsx = True Then
            strBmpPathSX = RefAppPath & "/Bmp/Stiff_L_sx.bmp"
            Txtbslsx.Enabled = True
            Txttbslsx.Enabled = True
            Txthslsx.Enabled = True
            Txtthslsx.Enabled = True
        ElseIf IsTsx = True Then
            strBmpPathSX = RefAppPath & "/Bmp/Stiff_T_sx.bmp"
            Txtbslsx.Enabled = True
            Txttbslsx.Enabled = True
            Txthslsx.Enabled = True
            Txtthslsx.Enabled = True
        ElseIf IsNosx = True Then
            strBmpPathSX = RefAppPath & "/Bmp/Stiff_No_sx.bmp"
            Txtbslsx.Enabled = False
            Txttbslsx.Enabled = False
            Txthslsx.Enabled = False
            Txtthslsx.Enabled = False
        End If

        If IsRdx = True Then
            strBmpPathDX = RefAppPath & "/Bmp/Stiff_R_dx.bmp"
            Txtbsldx.Enabled = True
            Txttbsldx.Enabled = True
            Txthsldx.Enabled = False
            Txtthsldx.Enabled = False
        ElseIf IsLdx = True Then
            strBmpPathDX = RefAppPath & "/Bmp/Stiff_L_dx.bmp"
            Txtbsldx.Enabled = True
            Txttbsldx.Enabled = True
            Txthsldx.Enabled = True
            Txtthsldx.Enabled = True
        ElseIf IsTdx = True Then
            strBmpPathDX = RefAppPath & "/Bmp/Stiff_T_dx.bmp"
            Txtbsldx.Enabled = True
            Txttbsldx.Enabled = True
            Txthsldx.Enabled = True
            Txtthsldx.Enabled = True
        ElseIf IsNodx = True Then
            strBmpPathDX = RefAppPath & "/Bmp/Stiff_No_dx.bmp"
            Txtbsldx.Enabled = False
            Txttbsldx.Enabled = False
            Txthsldx.Enabled = False
            Txtthsldx.Enabled = False
        End If
        ' The old images are disposed only after the new ones are assigned, so the picture boxes
        ' never hold a disposed image. The images were loaded with Image.FromFile, and disposing
        ' them frees the resources they hold.
        Dim OldImgSX As Image = PicStifSX.Image
        Dim OldImgDX As Image = PicStifDX.Image
        PicStifSX.Image = Image.FromFile(strBmpPathSX)
        PicStifDX.Image = Image.FromFile(strBmpPathDX)
        If OldImgSX IsNot Nothing Then OldImgSX.Dispose()
        If OldImgDX IsNot Nothing Then OldImgDX.Dispose()

    End Sub
    ''' <summary>
    ''' The side group boxes are disabled when h1 is a valid zero and enabled when it is a valid
    ''' nonzero value. An invalid h1 leaves them as they were.
    ''' </summary>
    Private Sub ManageGrb()
        If CheckPosZeroNumber(Txth1.Text) = True Then
            If Val(Txth1.Text) = 0.0 Then
                GrbL.Enabled = False
                GrbR.Enabled = False
            Else
                GrbL.Enabled = True
                GrbR.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' A single handler serves all eight option buttons, so any change of shape on either side
    ''' redraws both pictures and resets the enabled state of both sides.
    ''' </summary>
    Private Sub OptIsRshaped_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsRshapedSX.Click, OptIsRshapedDX.Click, _
            OptIsLshapedSX.Click, OptIsLshapedDX.Click, OptIsTshapedSX.Click, OptIsTshapedDX.Click, OptIsNoStiffSX.Click, OptIsNoStiffDX.Click
        Call ManagePicture(OptIsNoStiffSX.Checked, OptIsRshapedSX.Checked, OptIsLshapedSX.Checked, OptIsTshapedSX.Checked, _
                                OptIsNoStiffDX.Checked, OptIsRshapedDX.Checked, OptIsLshapedDX.Checked, OptIsTshapedDX.Checked)
    End Sub
    
End Class
