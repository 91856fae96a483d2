' Lets the user edit the vertical stiffener settings of one CSezioneFase: none or an R, L or T
' shape, single or double, the sizes b1, t1, b2 and t2, and Nstex. The caller builds the form with
' the application path and then has to hand over the section through the
' InitializeComponent(ByRef) overload before showing it, because Load reads Concio straight away.
' Load copies the section into the controls, and ManagePicture shows the matching bitmap and
' enables only the size boxes that shape uses. Each option or checkbox click repeats
' ManagePicture. OK validates the input, writes it back and refreshes the geometry binding, while
' Exit closes without writing anything.
Imports LMGestione

Public Class FormVerticStiff
    Public NomeApp As String = "PontiEC4"
    Private Concio As CSezioneFase
    Private RefAppPath As String

    ''' <summary>
    ''' Errore(i) marks which input failed CheckData, and index i pairs with MsgErrore(i) when
    ''' Funzioni.CheckErrorType reports: 0 b1, 1 t1, 2 b2, 3 t2, 4 Nstex.
    ''' </summary>
    Private Errore(4) As Boolean
    Private MsgErrore(4) As String

    ''' <summary>
    ''' RfApPth is the base folder that ManagePicture joins with "/Bmp/..." to find the stiffener
    ''' images.
    ''' </summary>
    Public Sub New(ByVal RfApPth As String, ByVal Language As String)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        RefAppPath = RfApPth
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        InitializeLanguage(Language)
    End Sub

    ''' <summary>
    ''' The messages come from the project resources in the same index order as Errore.
    ''' </summary>
    Private Sub InitializeLanguage(ByVal Language As String)
        MsgErrore(0) = My.Resources.FormVerticStiff_MsgErrore0
        MsgErrore(1) = My.Resources.FormVerticStiff_MsgErrore1
        MsgErrore(2) = My.Resources.FormVerticStiff_MsgErrore2
        MsgErrore(3) = My.Resources.FormVerticStiff_MsgErrore3
        MsgErrore(4) = My.Resources.FormVerticStiff_MsgErrore4
    End Sub

    Public Sub InitializeComponent(ByRef inpConcio As CSezioneFase)
        Concio = inpConcio
    End Sub

    ''' <summary>
    ''' Concio must already be set here, and its Nome goes into the title bar. ManagePicture runs
    ''' after the controls are filled, so the picture and the enabled boxes match the loaded
    ''' options.
    ''' </summary>
    Private Sub FormVerticStiff_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.FormVerticStiff_msg0 & " ( " & Concio.Nome & " )"
        Dim PPF As CSezioneFase = Concio
        With PPF
            Txtb1.Text = .VertStiff_b1
            Txtt1.Text = .VertStiff_t1
            Txtb2.Text = .VertStiff_b2
            Txtt2.Text = .VertStiff_t2
            TxtNstex.Text = .VertStiff_Nstex
            ChkIsDouble.Checked = .VertStiff_IsDouble
            OptNoStiffeners.Checked = .VertStiff_NoStiff
            OptIsRshaped.Checked = .VertStiff_IsR
            OptIsLshaped.Checked = .VertStiff_IsL
            OptIsTshaped.Checked = .VertStiff_IsT
        End With
        ' This clears only the local alias, and Concio still holds the section.
        PPF = Nothing
        Call ManagePicture(ChkIsDouble.Checked, OptNoStiffeners.Checked, OptIsRshaped.Checked, OptIsLshaped.Checked, OptIsTshaped.Checked)
    End Sub

    Private Sub CmdOk_Click(sender As Object, e As EventArgs) Handles CmdOk.Click
        ' With no stiffeners, only IsVertStiffToCheck is set to False. No input is validated and
        ' none of the VertStiff_ fields change.
        If OptNoStiffeners.Checked Then
            Concio.IsVertStiffToCheck = False
            FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
            Me.Close()
        Else
            ' If validation fails, nothing is written to Concio and the form stays open.
            If Me.CheckData() Then
                With Concio
                    ' LeggiValore reads the sizes with the current culture's decimal separator and
                    ' otherwise falls back to Val, which always takes "." as the decimal point.
                    .VertStiff_b1 = LeggiValore(Txtb1.Text)
                    .VertStiff_t1 = LeggiValore(Txtt1.Text)
                    .VertStiff_b2 = LeggiValore(Txtb2.Text)
                    .VertStiff_t2 = LeggiValore(Txtt2.Text)
                    .VertStiff_IsDouble = ChkIsDouble.Checked
                    .VertStiff_NoStiff = OptNoStiffeners.Checked
                    .VertStiff_IsR = OptIsRshaped.Checked
                    .VertStiff_IsL = OptIsLshaped.Checked
                    .VertStiff_IsT = OptIsTshaped.Checked
                    ' Nstex is read with Val alone, so only "." counts as the decimal point. For
                    ' example, "2,5" becomes 2.
                    .VertStiff_Nstex = Val(TxtNstex.Text)
                End With

                ' ResetBindings(False) makes the bound controls re-read their values without
                ' rebuilding the schema, so the geometry form shows the new data.
                FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
                Me.Close()
            Else
                Call Funzioni.CheckErrorType(Errore, MsgErrore, NomeApp)
            End If
        End If

    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With NumberStyles.Float no thousands separator is allowed. Under an Italian culture, "12,5"
    ''' parses to 12.5, while "12.5" fails TryParse and then falls back to Val, which also gives
    ''' 12.5. Text with no leading number, such as "abc", yields 0.
    ''' </summary>
    Private Function LeggiValore(ByVal Testo As String) As Double
        Dim Valore As Double
        If Double.TryParse(Testo, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, Valore) Then Return Valore
        Return Val(Testo)
    End Function

    ''' <summary>
    ''' The Validating handlers only warn the user. They leave e.Cancel unset, so focus can still
    ''' move on and CheckData is the real gate.
    ''' </summary>
    Private Sub Txtbslsx_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtb1.Validating
        If Not Funzioni.CheckPosZeroNumber(Txtb1.Text) Then
            MsgBox(My.Resources.FormVerticStiff_MsgErrore0, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub Txttbslsx_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtt1.Validating
        If Not Funzioni.CheckPosZeroNumber(Txtt1.Text) Then
            MsgBox(My.Resources.FormVerticStiff_MsgErrore1, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub


    Private Sub Txthslsx_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtb2.Validating
        If Not Funzioni.CheckPosZeroNumber(Txtb2.Text) Then
            MsgBox(My.Resources.FormVerticStiff_MsgErrore2, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    Private Sub Txtthslsx_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtt2.Validating
        If Not Funzioni.CheckPosZeroNumber(Txtt2.Text) Then
            MsgBox(My.Resources.FormVerticStiff_MsgErrore3, MsgBoxStyle.Critical, NomeApp)
        End If
    End Sub

    ''' <summary>
    ''' Every test runs without stopping at the first failure, so each bad field gets its own flag.
    ''' b1 and t1 are always checked, but b2 and t2 are checked only for the L and T shapes, the
    ''' same ones ManagePicture enables.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim PassOK As Boolean = True

        If Not Funzioni.CheckNumber(Txtb1.Text) Then
            PassOK = False
            Errore(0) = True
        End If

        If Not Funzioni.CheckNumber(Txtt1.Text) Then
            PassOK = False
            Errore(1) = True
        End If

        If OptIsLshaped.Checked Or OptIsTshaped.Checked Then
            If Not Funzioni.CheckNumber(Txtb2.Text) Then
                PassOK = False
                Errore(2) = True
            End If

            If Not Funzioni.CheckNumber(Txtt2.Text) Then
                PassOK = False
                Errore(3) = True
            End If
        End If

        ' Nstex uses the positive-or-zero check rather than CheckNumber.
        If Not Funzioni.CheckPosZeroNumber(TxtNstex.Text) Then
            PassOK = False
            Errore(4) = True
        End If

        Return PassOK

    End Function

    ''' <summary>
    ''' The image path starts as the no-stiffener bitmap, so it still points to a real image when
    ''' none of IsR, IsL, IsT or IsNoStiff is true. The shapes are tested in the order R, L, T, then
    ''' none. R enables only b1 and t1.
    ''' </summary>
    Private Sub ManagePicture(ByVal IsDouble As Boolean, ByVal IsNoStiff As Boolean, ByVal IsR As Boolean, ByVal IsL As Boolean, ByVal IsT As Boolean)
        Dim NomeFile As String = RefAppPath & "/Bmp/VertStiff_NoStiffeners.bmp"
        If IsDouble Then
            If IsR Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_Double_R.bmp"
                Txtb1.Enabled = True
                Txtt1.Enabled = True
                Txtb2.Enabled = False
                Txtt2.Enabled = False
            ElseIf IsL Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_Double_L.bmp"
                Txtb1.Enabled = True
                Txtt1.Enabled = True
                Txtb2.Enabled = True
                Txtt2.Enabled = True
            ElseIf IsT Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_Double_T.bmp"
                Txtb1.Enabled = True
                Txtt1.Enabled = True
                Txtb2.Enabled = True
                Txtt2.Enabled = True
            ElseIf IsNoStiff Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_NoStiffeners.bmp"
                Txtb1.Enabled = False
                Txtt1.Enabled = False
                Txtb2.Enabled = False
                Txtt2.Enabled = False
            End If
        Else
            If IsR Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_Single_R.bmp"
                Txtb1.Enabled = True
                Txtt1.Enabled = True
                Txtb2.Enabled = False
                Txtt2.Enabled = False
            ElseIf IsL Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_Single_L.bmp"
                Txtb1.Enabled = True
                Txtt1.Enabled = True
                Txtb2.Enabled = True
                Txtt2.Enabled = True
            ElseIf IsT Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_Single_T.bmp"
                Txtb1.Enabled = True
                Txtt1.Enabled = True
                Txtb2.Enabled = True
                Txtt2.Enabled = True
            ElseIf IsNoStiff Then
                NomeFile = RefAppPath & "/Bmp/VertStiff_NoStiffeners.bmp"
                Txtb1.Enabled = False
                Txtt1.Enabled = False
                Txtb2.Enabled = False
                Txtt2.Enabled = False
            End If
        End If

        ' The old image is disposed only after the new one is assigned. Image.FromFile keeps its
        ' file open until disposal, so this frees each replaced bitmap file.
        Dim OldImage As Image = PicSez.Image
        PicSez.Image = Image.FromFile(NomeFile)
        If OldImage IsNot Nothing Then OldImage.Dispose()

    End Sub

    ''' <summary>
    ''' One handler serves all five controls. It reads the Checked states after the click has
    ''' updated them, so the picture follows the current selection.
    ''' </summary>
    Private Sub OptIsRshaped_Click(sender As Object, e As EventArgs) Handles OptIsRshaped.Click, OptNoStiffeners.Click, ChkIsDouble.Click, OptIsTshaped.Click, OptIsLshaped.Click
        Call ManagePicture(ChkIsDouble.Checked, OptNoStiffeners.Checked, OptIsRshaped.Checked, OptIsLshaped.Checked, OptIsTshaped.Checked)
    End Sub

End Class
