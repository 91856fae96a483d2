''' <summary>
''' Must be shown as an MDI child of FormPrincipale, which holds the iteration limits and the
''' tension stiffening flag.
''' </summary>
Public Class FormOptions
    '*****************************************************************************
    'SUB        :   CmdExit_Click           (Inp: val)
    ''*****************************************************************************
    ' DESCRIZIONE: controlla i dati, salva le opzioni ed esce
    '*****************************************************************************
    Private Sub CmdExit_Click(ByVal sender As Object, e As System.EventArgs) Handles CmdExit.Click
        If CheckData() Then
            CType(MdiParent, FormPrincipale).NumMaxIt = Math.Abs(CInt(TxtNumMaxIt.Text))
            ' CDbl reads the decimal separator of the current culture, as IsNumeric does in CheckData.
            CType(MdiParent, FormPrincipale).ErroreIt = CDbl(TxtErroreIt.Text)
            CType(MdiParent, FormPrincipale).IsAddTensionStiffening = ChkIsAddTensionStiffening.Checked
            Close()

        End If
    End Sub
    Public Sub New(ByVal Language As String, ByVal ClsPrmInp As CCls)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' The radio buttons write chkTopBottom and chkMiddle straight into ClsPrmInp as they
        ' change.
        CClsBindingSource.DataSource = ClsPrmInp
        CClsBindingSource.ResetBindings(False)


        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        CClsBindingSource.ResetBindings(False)
    End Sub
    '*****************************************************************************
    'FUNCTION    :     CheckData (Inp: val, Out: True false)
    ''
    ' DESCRIZIONE: Funzione che controlla che vi la corretta congruenza dei dati
    '              inseriti dall'utente e li aggiorna nel caso siano corretti
    '*****************************************************************************
    Private Function CheckData() As Boolean
        Dim ErrorMessage As String = ""
        Dim IsOK As Boolean = True
        If Not IsNumeric(TxtNumMaxIt.Text) Then

            IsOK = False
            ErrorMessage = My.Resources.FormOptions_Msg0 + vbLf
        End If
        If IsNumeric(TxtNumMaxIt.Text) Then
            Dim myInt As Integer
            ' IsNumeric also accepts decimals and values beyond Integer range, such as "2.5";
            ' TryParse rejects them before CInt runs in CmdExit_Click.
            Dim testResult As Boolean = Int32.TryParse(TxtNumMaxIt.Text, myInt)
            If Not testResult Then
                IsOK = False
                ErrorMessage = ErrorMessage + My.Resources.FormOptions_Msg1 + vbLf
            End If
            ' Zero passes; only negative counts are rejected.
            If Val(TxtNumMaxIt.Text) < 0 Then
                IsOK = False
                ErrorMessage = ErrorMessage + My.Resources.FormOptions_Msg2 + vbLf
            End If
        End If
        If Not IsNumeric(TxtErroreIt.Text) Then
            IsOK = False
            ErrorMessage = ErrorMessage + My.Resources.FormOptions_Msg3 + vbLf
        End If

        If IsNumeric(TxtErroreIt.Text) Then
            ' The tolerance must lie between 0 and 100 inclusive.
            If CDbl(TxtErroreIt.Text) > 100 Or CDbl(TxtErroreIt.Text) < 0 Then
                IsOK = False
                ErrorMessage = ErrorMessage + My.Resources.FormOptions_Msg4 + vbLf
            End If
        End If
        If Not IsOK Then
            MsgBox(ErrorMessage, MsgBoxStyle.Critical, CType(Me.MdiParent, FormPrincipale).NomeApp)
        End If
        Return IsOK
    End Function
    '*****************************************************************************
    'SUB        :       FormOptions_Activated          (!nputs: vlav, Output: nulla)
    ''
    ' DESCRIZIONE  : effettua un setup delle caselle prima della visualizzazione
    '*****************************************************************************
    Private Sub FormOptions_Activated(sender As Object, e As EventArgs) Handles Me.Activated


        ' Runs each time the form regains focus, so unsaved edits in the boxes are reloaded.
        TxtNumMaxIt.Text = CType(MdiParent, FormPrincipale).NumMaxIt
        TxtErroreIt.Text = CType(MdiParent, FormPrincipale).ErroreIt
        ChkIsAddTensionStiffening.Checked = CType(MdiParent, FormPrincipale).IsAddTensionStiffening

    End Sub
    Private Sub TxtDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDefault.Click

        ' Only fills the boxes; nothing is stored until CheckData passes.
        TxtNumMaxIt.Text = 5
        TxtErroreIt.Text = 3
    End Sub
    Private Sub OptCalcSigMiddle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptCalcSigMiddle.Click
        OptCalcSigMiddle.Checked = True
        OptCalcSigTopBottom.Checked = False
    End Sub
    Private Sub OptCalcSigTopBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptCalcSigTopBottom.Click
        OptCalcSigMiddle.Checked = False
        OptCalcSigTopBottom.Checked = True
    End Sub

    Private Sub ChkIsAddTensionStiffening_CheckedChanged(sender As Object, e As EventArgs) Handles ChkIsAddTensionStiffening.CheckedChanged
        ' Stored at once, so the flag applies even if CheckData later fails.
        CType(MdiParent, FormPrincipale).IsAddTensionStiffening = ChkIsAddTensionStiffening.Checked

    End Sub
End Class
