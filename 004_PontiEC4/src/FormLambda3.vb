''' <summary>
''' Dialog for the design life tLd; it writes the derived Lambda3 and LambdaV3 straight into the two
''' material objects it is given, and the exit button puts back the values they had on loading.
''' </summary>
Public Class FormLambda3
    '*****************************************************************************
    'SUB        :   CmdOk_Click             (Inp: val)
    ''*****************************************************************************
    ' DESCRIZIONE: funzione che salva in memoria il db appena definito
    '*****************************************************************************
    Private AcciaioPioli As CAccPioli
    ''' <summary>
    ''' Both fields must be set through the InitializeComponent overload before the form loads, or
    ''' the Load handler fails on Nothing.
    ''' </summary>
    Private AcciaioCarpenteria As CAcciaioCarpenteria
    ' The values found on loading, which the exit button puts back.
    Private tLdIniziale, Lambda3Iniziale, LambdaV3Iniziale As Double

    Private Sub CmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        Close()
        ' Makes the materials form re-read the values this dialog has already written.
        FormPrincipale.frmMateriali.CAccPioliBindingSource.ResetBindings(False)
        FormPrincipale.frmMateriali.CAcciaioCarpenteriaBindingSource.ResetBindings(False)
    End Sub
    '*****************************************************************************
    'SUB        :   CmdExit_Click           (Inp: val)
    ''*****************************************************************************
    ' DESCRIZIONE: esce senza salvare le modifiche
    '*****************************************************************************
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        AcciaioPioli.tLd = tLdIniziale
        AcciaioCarpenteria.Lambda3 = Lambda3Iniziale
        AcciaioPioli.LambdaV3 = LambdaV3Iniziale
        Close()
    End Sub
    '*****************************************************************************
    'SUB        :   Form_Load                 (Inp: val)
    ''*****************************************************************************
    ' DESCRIZIONE: carica la form
    '*****************************************************************************
    Private Sub FormLambda3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '******************************
        tLdIniziale = AcciaioPioli.tLd
        Lambda3Iniziale = AcciaioCarpenteria.Lambda3
        LambdaV3Iniziale = AcciaioPioli.LambdaV3
        TxtTLd.Text = Math.Round(AcciaioPioli.tLd, 0)
        ' Setting TxtTLd.Text above already fires TxttLd_TextChanged, which recomputes and stores
        ' both factors; these lines still show the stored values when the life is not positive and
        ' that handler skips.
        LblLambdaV3.Text = "= " + CStr(Math.Round(AcciaioPioli.LambdaV3, 3))
        LblLambda3.Text = "= " + CStr(Math.Round(AcciaioCarpenteria.Lambda3, 3))

    End Sub
    '*****************************************************************************
    'SUB        :  TxttLd_TextChanged
    ''*****************************************************************************
    ' DESCRIZIONE: aggiorna il valore di lambda3 e lambdaV3
    '*****************************************************************************
    Private Sub TxttLd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTLd.TextChanged

        If IsNumeric(TxtTLd.Text) Then
            ' Only positive lives pass: zero would give factors of 0, and a negative base to a
            ' fractional power gives NaN.
            If (CDbl(TxtTLd.Text) > 0 AndAlso CDbl(TxtTLd.Text) < Integer.MaxValue AndAlso CInt(TxtTLd.Text) > 0) Then
                LblLambda3.Text = "= " + CStr(Math.Round(lambda3(TxtTLd.Text), 3))
                LblLambdaV3.Text = "= " + CStr(Math.Round(lambdaV3(TxtTLd.Text), 3))
                AcciaioPioli.tLd = TxtTLd.Text
                AcciaioCarpenteria.Lambda3 = lambda3(TxtTLd.Text)
                AcciaioPioli.LambdaV3 = lambdaV3(TxtTLd.Text)

            End If
        End If
    End Sub
    'Funzione che calcola effettisvamente lambda3
    '*****************************************************************************
    Public Function lambda3(ByVal t As Integer) As Double
        ' Example: t = 50 gives 0.5^0.2 ≈ 0.871; t = 100 gives 1.
        lambda3 = (t / 100) ^ 0.2

    End Function
    'Funzione che calcola effettisvamente lambdaV3
    '*****************************************************************************
    Public Function lambdaV3(ByVal t As Integer) As Double
        ' Example: t = 50 gives 0.5^0.125 ≈ 0.917; t = 200 gives about 1.091.
        lambdaV3 = (t / 100) ^ 0.125

    End Function
    '**************************************************************************************
    'SUB           :    InitializeComponent
    '**************************************************************************************
    '  DESCRIZIONE: routine chiamata per inizializzare variabili (caricamento dati di input)
    '**************************************************************************************
    Public Sub InitializeComponent(ByRef ClassePioli As CAccPioli, ByRef ClasseAccCarpenteria As CAcciaioCarpenteria)
        AcciaioPioli = ClassePioli
        AcciaioCarpenteria = ClasseAccCarpenteria
    End Sub

    '*****************************************************************************
    Private Sub InitializeLanguage(ByVal Language As String)


    End Sub


    '*****************************************************************************
    Public Sub New(ByVal Language As String)
        InitializeComponent()
        InitializeLanguage(Language)
    End Sub
End Class
