''' <summary>
''' Dialog that picks a traffic category (which sets Nobs) and a traffic mix (which sets PercQ) for
''' a CAccPioli object, and works out the fatigue damage-equivalent loads Qmlv and Qml and the
''' lambda factors from them. The form loads the object's stored choices into the option buttons and
''' text boxes, then recalculates. Every path into Calcola first passes CheckData. Calcola writes
''' its results back into the same object and into the materials form's AccCarpInput. Preset options
''' recalculate at once. The user-defined options only clear the results, and CmdCalc1 or CmdCalc2
''' must then be pressed to recalculate. CmdOk refreshes the materials form bindings and closes the
''' dialog.
''' </summary>
Public Class FormLambda2
    Private Errore(6) As Boolean
    Private MsgErrore(6) As String
    Private StudsSteel As CAccPioli
    Sub New(ByRef inpSteelStuds As CAccPioli)
        InitializeComponent()
        StudsSteel = inpSteelStuds
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        If CheckData() Then ' verifica i dati inseriti
            Calcola()
            ' The materials form is refreshed so it shows the values Calcola has written.
            FormPrincipale.frmMateriali.CAccPioliBindingSource.ResetBindings(False)
            FormPrincipale.frmMateriali.CAcciaioCarpenteriaBindingSource.ResetBindings(False)
            Me.Close()
        Else
            CheckErrorType(Errore, MsgErrore, "Ponti EC4")
        End If
    End Sub

    Private Sub FormLambda2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        With StudsSteel
            Select Case .IdCategoriaTraffico
                Case 1
                    OptNobs1.Checked = True
                Case 2
                    OptNobs2.Checked = True
                Case 3
                    OptNobs3.Checked = True
                Case 4
                    OptNobs4.Checked = True
                Case 5
                    OptNobsUser.Checked = True
                    TxtNObs.Text = .Nobs
            End Select

            Select Case .IdDistribuzioneTraffico
                Case 1
                    OptLongDistance.Checked = True
                Case 2
                    OptMediumDistance.Checked = True
                Case 3
                    OptLocalTraffic.Checked = True
                Case 4
                    OptUser.Checked = True
                    TxtPercQ1.Text = .PercQ(0) * 100
                    TxtPercQ2.Text = .PercQ(1) * 100
                    TxtPercQ3.Text = .PercQ(2) * 100
                    TxtPercQ4.Text = .PercQ(3) * 100
                    TxtPercQ5.Text = .PercQ(4) * 100
            End Select
        End With

        If CheckData() Then
            Calcola()
        End If
    End Sub

    Private Sub Calcola()
        With StudsSteel
            ' Calcolo coefficiente Lambda per fatica
            ' Tabella della categoria di traffico EC4 Tab. 9.6
            If OptNobs1.Checked Then
                .Nobs = 2000000
                .IdCategoriaTraffico = 1
            End If
            If OptNobs2.Checked Then
                .Nobs = 500000
                .IdCategoriaTraffico = 2
            End If
            If OptNobs3.Checked Then
                .Nobs = 125000
                .IdCategoriaTraffico = 3
            End If
            If OptNobs4.Checked Then
                .Nobs = 50000
                .IdCategoriaTraffico = 4
            End If
            If OptNobsUser.Checked Then
                .Nobs = TxtNObs.Text
                .IdCategoriaTraffico = 5
            End If

            ' Dati fissi
            .Qvk(0) = 200000
            .Qvk(1) = 310000
            .Qvk(2) = 490000
            .Qvk(3) = 390000
            .Qvk(4) = 450000


            ' Tabella 9.7. Percentuale del numero totale effettivo di cicli di resistenza a fatica per la determinazione
            ' dei fattori lambda
            If OptLongDistance.Checked Then
                .PercQ(0) = 0.2
                .PercQ(1) = 0.05
                .PercQ(2) = 0.5
                .PercQ(3) = 0.15
                .PercQ(4) = 0.1
                .IdDistribuzioneTraffico = 1
            End If
            If OptMediumDistance.Checked Then
                .PercQ(0) = 0.4
                .PercQ(1) = 0.1
                .PercQ(2) = 0.3
                .PercQ(3) = 0.15
                .PercQ(4) = 0.05
                .IdDistribuzioneTraffico = 2
            End If
            If OptLocalTraffic.Checked Then
                .PercQ(0) = 0.8
                .PercQ(1) = 0.05
                .PercQ(2) = 0.05
                .PercQ(3) = 0.05
                .PercQ(4) = 0.05
                .IdDistribuzioneTraffico = 3
            End If
            If OptUser.Checked Then
                .PercQ(0) = CDbl(TxtPercQ1.Text) / 100
                .PercQ(1) = CDbl(TxtPercQ2.Text) / 100
                .PercQ(2) = CDbl(TxtPercQ3.Text) / 100
                .PercQ(3) = CDbl(TxtPercQ4.Text) / 100
                .PercQ(4) = CDbl(TxtPercQ5.Text) / 100
                .IdDistribuzioneTraffico = 4
            End If

            ' Assegnazione a Qmlv e Qml
            Dim somma As Double = 0
            For i As Integer = 0 To 4
                somma += (.Qvk(i) ^ 8) * .PercQ(i) * .Nobs
            Next
            Dim somma2 As Double = 0
            For i As Integer = 0 To 4
                somma2 += (.Qvk(i) ^ 5) * .PercQ(i) * .Nobs
            Next
            .Qmlv = (somma / .Nobs) ^ (1 / 8)
            .Qml = (somma2 / .Nobs) ^ (1 / 5)

            ' Coefficiente Lambda
            .LambdaV2 = (.Qmlv / .Q0) * (.Nobs / .N0) ^ (1 / 8)
            ' Assegnazione del valore Lambda2 alla proprietà dell'oggetto Carpenteria
            FormPrincipale.frmMateriali.AccCarpInput.Lambda2 = ((.Qml) / .Q0) * (.Nobs / .N0) ^ (1 / 5)

            LblLambdaV2.Text = Math.Round(.LambdaV2, 3)
            LblLambda2.Text = Math.Round(FormPrincipale.frmMateriali.AccCarpInput.Lambda2, 3)

            LblQmlv.Text = "Qmlv= " & Math.Round(.Qmlv / 1000, 1) & " kN"
            LblQml.Text = "Qml= " & Math.Round(.Qml / 1000, 1) & " kN"
            LblNobs.Text = "Nobs= " & EngFmt(.Nobs, 3)
        End With
    End Sub
    Private Sub ResetLabel()
        LblLambdaV2.Text = "---"
        LblLambda2.Text = "---"
        LblQmlv.Text = "Qmlv= ---"
        LblQml.Text = "Qml= ---"
        LblNobs.Text = "Nobs= ---"
    End Sub
    ' Gestione OptionButton
    Private Sub OptUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptUser.Click
        If OptUser.Checked Then
            TxtPercQ1.Enabled = True
            TxtPercQ2.Enabled = True
            TxtPercQ3.Enabled = True
            TxtPercQ4.Enabled = True
            TxtPercQ5.Enabled = True
            CmdCalc1.Enabled = True
        Else
            TxtPercQ1.Enabled = False
            TxtPercQ2.Enabled = False
            TxtPercQ3.Enabled = False
            TxtPercQ4.Enabled = False
            TxtPercQ5.Enabled = False
            CmdCalc1.Enabled = False
        End If
        ResetLabel()
    End Sub
    Private Sub OptNobsUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptNobsUser.Click
        If OptNobsUser.Checked Then
            TxtNObs.Enabled = True
            CmdCalc2.Enabled = True
        Else
            TxtNObs.Enabled = False
            CmdCalc2.Enabled = False
        End If
        ResetLabel()
    End Sub

    Private Sub OptNobs1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptNobs1.Click, OptNobs2.Click, OptNobs3.Click, OptNobs4.Click
        TxtNObs.Enabled = False
        CmdCalc2.Enabled = False
        If CheckData() Then
            Calcola()
        Else
            CheckErrorType(Errore, MsgErrore, "Ponti EC4")
        End If
    End Sub

    Private Sub OptLongDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptLongDistance.Click, OptMediumDistance.Click, OptLocalTraffic.Click
        TxtPercQ1.Enabled = False
        TxtPercQ2.Enabled = False
        TxtPercQ3.Enabled = False
        TxtPercQ4.Enabled = False
        TxtPercQ5.Enabled = False
        CmdCalc1.Enabled = False
        If CheckData() Then
            Calcola()
        Else
            CheckErrorType(Errore, MsgErrore, "Ponti EC4")
        End If
    End Sub
    Public Function CheckData() As Boolean
        CheckData = True
        If OptUser.Checked Then
            If Not CheckPosZeroNumber(TxtPercQ1.Text) Then
                CheckData = False
                Errore(0) = True
                MsgErrore(0) = My.Resources.FormLambda2_MsgErr0
            End If
            If Not CheckPosZeroNumber(TxtPercQ2.Text) Then
                CheckData = False
                Errore(1) = True
                MsgErrore(1) = My.Resources.FormLambda2_MsgErr1
            End If
            If Not CheckPosZeroNumber(TxtPercQ3.Text) Then
                CheckData = False
                Errore(2) = True
                MsgErrore(2) = My.Resources.FormLambda2_MsgErr2
            End If
            If Not CheckPosZeroNumber(TxtPercQ4.Text) Then
                CheckData = False
                Errore(3) = True
                MsgErrore(3) = My.Resources.FormLambda2_MsgErr3
            End If
            If Not CheckPosZeroNumber(TxtPercQ5.Text) Then
                CheckData = False
                Errore(4) = True
                MsgErrore(4) = My.Resources.FormLambda2_MsgErr4
            End If
            If CheckPosZeroNumber(TxtPercQ1.Text) And CheckPosZeroNumber(TxtPercQ2.Text) And _
            CheckPosZeroNumber(TxtPercQ3.Text) And CheckPosZeroNumber(TxtPercQ4.Text) And _
            CheckPosZeroNumber(TxtPercQ5.Text) Then
                ' controlla affinchè la somma delle percentuali sia 100
                Dim percentuali(4) As Double
                Dim somma As Double = 0
                percentuali(0) = TxtPercQ1.Text
                percentuali(1) = TxtPercQ2.Text
                percentuali(2) = TxtPercQ3.Text
                percentuali(3) = TxtPercQ4.Text
                percentuali(4) = TxtPercQ5.Text
                For i As Integer = 0 To 4
                    somma += percentuali(i)
                Next
                If Math.Abs((somma - 100) / 100) > 0.000001 Then
                    CheckData = False
                    Errore(5) = True
                    MsgErrore(5) = My.Resources.FormLambda2_MsgErr5a & " " & Math.Round(somma, 1) & " " & My.Resources.FormLambda2_MsgErr5b
                End If
            End If
        End If
        If OptNobsUser.Checked Then
            If Not CheckNumber(TxtNObs.Text) Then
                CheckData = False
                Errore(6) = True
                MsgErrore(6) = My.Resources.FormLambda2_MsgErr6
            End If
        End If
    End Function

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdCalc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCalc1.Click, CmdCalc2.Click
        If CheckData() Then
            Calcola()
        Else
            CheckErrorType(Errore, MsgErrore, "Ponti EC4")
        End If
    End Sub
End Class
