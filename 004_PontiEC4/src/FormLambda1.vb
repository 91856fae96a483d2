''' <summary>
''' Lets the user enter a moment span and a shear span and choose midspan or support, shows the
''' lambda1 value for each span as they type, and on OK writes the spans, the choice and the
''' recomputed values back to the CSezioneFase object. That object must be passed through the
''' InitializeComponent(inpConcio) overload before the form loads, because Load reads it at once.
''' Calcola holds the one formula used by both the live previews and the OK handler, and it reads
''' the radio buttons rather than the stored flags.
''' </summary>
Public Class FormLambda1

#Region "Dichiarazioni"

    Public NomeApp As String = "PontiEC4"
    Private Concio As CSezioneFase
    Private Errore(2) As Boolean ' vettore contenente gli errori del form
    Private MsgErrore(2) As String ' vettore contenente i messaggi di errore

#End Region


#Region "New - Load"

    Public Sub New(ByVal Language As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        InitializeLanguage(Language)

    End Sub

    Private Sub FormLambda1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
           Handles Me.Load


        OptMidspan.Checked = Concio.IsMidspanxLambda1
        OptSupport.Checked = Concio.IsSupportxLambda1

        ' Setting the text fires the TextChanged handler, which fills the label from the rounded
        ' span; the next line then replaces that with the stored value.
        TxtLuceLambda1Mom.Text = Math.Round(Concio.LuceLambda1Mom, 2)
        LblLambda1Mom.Text = Math.Round(Concio.Lambda1Mom, 3)

        TxtLuceLambda1Shear.Text = Math.Round(Concio.LuceLambda1Shear, 2)
        LblLambda1Shear.Text = Math.Round(Concio.Lambda1Shear, 3)


    End Sub

#End Region

#Region "Command"

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click

        ' Validation runs first so CDbl never receives non-numeric text.
        If CheckData() Then 'se non ci sono errori
            Concio.IsMidspanxLambda1 = OptMidspan.Checked
            Concio.IsSupportxLambda1 = OptSupport.Checked

            Concio.LuceLambda1Mom = CDbl(TxtLuceLambda1Mom.Text)
            ' The ByRef argument is a property, so VB copies Calcola's result back into Concio.
            Calcola(TxtLuceLambda1Mom.Text, Concio.Lambda1Mom)
            Concio.LuceLambda1Shear = CDbl(TxtLuceLambda1Shear.Text)
            Calcola(TxtLuceLambda1Shear.Text, Concio.Lambda1Shear)


            ' Makes the geometry form reread the changed object so it shows the new values.
            FormPrincipale.frmGeometria.CSezioneFaseBindingSource.ResetBindings(False)
            Me.Close()

        Else 'se ci sono errori
            Call CheckErrorType(Errore, MsgErrore, NomeApp)
        End If


    End Sub

    ''' <summary>
    ''' Index 0 flags the moment span, 1 the shear span and 2 a missing choice. All three checks
    ''' run, so every problem is reported together.
    ''' </summary>
    Private Function CheckData()

        'controlla i dati inseriti dall'utente
        CheckData = True
        If Not CheckNumber(TxtLuceLambda1Mom.Text) Then
            CheckData = False
            Errore(0) = True
        End If

        If Not CheckNumber(TxtLuceLambda1Shear.Text) Then
            CheckData = False
            Errore(1) = True
        End If

        If Not OptMidspan.Checked And Not OptSupport.Checked Then
            CheckData = False
            Errore(2) = True
        End If


    End Function


    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Me.Close()

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Linear interpolation over spans from 10 to 80, with no clamping outside that range. For
    ''' midspan, a span of 45 gives 2.55 - 0.7*35/70 = 2.2. For support, 20 gives 1.85 and 55 gives
    ''' 1.7 + 0.5*25/50 = 1.95. If neither option is checked, tempLambda1 is left unchanged.
    ''' </summary>
    Private Sub Calcola(ByVal tempLuce As Double, ByRef tempLambda1 As Double)

        If OptMidspan.Checked Then
            tempLambda1 = 2.55 - (0.7 * (tempLuce - 10) / (80 - 10))
        End If

        If OptSupport.Checked Then
            If tempLuce < 30 Then
                tempLambda1 = 2 - (0.3 * (tempLuce - 10) / (30 - 10))
            Else
                tempLambda1 = 1.7 + (0.5 * (tempLuce - 30) / (80 - 30))
            End If
        End If

    End Sub

    Public Sub InitializeComponent(ByRef inpConcio As CSezioneFase)

        Concio = inpConcio

    End Sub

    Private Sub TxtLuceLambda1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLuceLambda1Mom.TextChanged

        Dim tempLambda1 As Double


        ' Only a preview: if the text is empty or non-numeric, the label keeps its last value.
        If Len(TxtLuceLambda1Mom.Text) > 0 Then
            If IsNumeric(TxtLuceLambda1Mom.Text) = True Then


                Call Calcola(TxtLuceLambda1Mom.Text, tempLambda1)

                LblLambda1Mom.Text = Math.Round(tempLambda1, 3)

            End If
        End If


    End Sub

    Private Sub TxtLuceLambda1Shear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLuceLambda1Shear.TextChanged


        Dim tempLambda1 As Double


        If Len(TxtLuceLambda1Shear.Text) > 0 Then
            If IsNumeric(TxtLuceLambda1Shear.Text) = True Then


                Call Calcola(TxtLuceLambda1Shear.Text, tempLambda1)

                LblLambda1Shear.Text = Math.Round(tempLambda1, 3)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Wired to both radio buttons because changing the choice changes the formula for both spans.
    ''' </summary>
    Private Sub OptMidspan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptMidspan.Click, OptSupport.Click


        Dim tempLambda1 As Double
        If Len(TxtLuceLambda1Mom.Text) > 0 Then
            If IsNumeric(TxtLuceLambda1Mom.Text) = True Then

                Call Calcola(TxtLuceLambda1Mom.Text, tempLambda1)

                LblLambda1Mom.Text = Math.Round(tempLambda1, 3)

            End If
        End If

        Dim tempLambda1Shear As Double
        If Len(TxtLuceLambda1Shear.Text) > 0 Then
            If IsNumeric(TxtLuceLambda1Shear.Text) = True Then


                Call Calcola(TxtLuceLambda1Shear.Text, tempLambda1Shear)

                LblLambda1Shear.Text = Math.Round(tempLambda1Shear, 3)

            End If
        End If

    End Sub

#End Region

#Region "Funzioni Multi Lingua"

    Private Sub InitializeLanguage(ByVal Language As String)

        ' These indices match the Errore flags set by CheckData.
        MsgErrore(0) = My.Resources.FormLambda1_MsgErrore0
        MsgErrore(1) = My.Resources.FormLambda1_MsgErrore1
        MsgErrore(2) = My.Resources.FormLambda1_MsgErrore2

    End Sub

#End Region


End Class
