' Lets the user choose one of four partial factors with option buttons, reading and writing the
' choice on FormPrincipale.frmMateriali.AccCarpInput. On load the stored IdGammaMf preselects an
' option, and OK writes back both the factor and its id. Both steps act only when tipo is
' "GammaMfCarpenteria", which the InitializeComponent(InpTipo) overload must set before the form
' loads.
Imports System.Resources

Public Class FormGammaMf
    ''' <summary>
    ''' Selects the target object; no other value is handled.
    ''' </summary>
    Dim tipo As String

    Private Sub CmdOk_Click(sender As Object, e As System.EventArgs) Handles CmdOk.Click
        Dim gammaMf As Double
        Dim gammaMfId As Integer

        ' Each option sets a factor and a matching id from 1 to 4, e.g. OptSafeHigh gives 1.35 and
        ' 4.
        If OptDamageLow.Checked = True Then
            gammaMf = 1
            gammaMfId = 1
        End If
        If OptDamageHigh.Checked = True Then
            gammaMf = 1.15
            gammaMfId = 2
        End If
        If OptSafeLow.Checked = True Then
            gammaMf = 1.15
            gammaMfId = 3
        End If
        If OptSafeHigh.Checked = True Then
            gammaMf = 1.35
            gammaMfId = 4
        End If

        ' Only this tipo writes back, and only with an option checked; otherwise the form closes without storing anything.
        If tipo = "GammaMfCarpenteria" AndAlso gammaMfId <> 0 Then
            FormPrincipale.frmMateriali.AccCarpInput.gammaMf = gammaMf
            FormPrincipale.frmMateriali.AccCarpInput.IdGammaMf = gammaMfId
            ' Refreshes the bound controls so they show the new values.
            FormPrincipale.frmMateriali.CAcciaioCarpenteriaBindingSource.ResetBindings(False)
        End If

        Me.Close()
    End Sub
    Private Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New(Language As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializeLanguage(Language)
    End Sub
    Public Sub InitializeComponent(InpTipo As String)
        tipo = InpTipo
    End Sub


    Private Sub FormGammaMFf_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim gammaMfId As Integer
        If tipo = "GammaMfCarpenteria" Then
            gammaMfId = FormPrincipale.frmMateriali.AccCarpInput.IdGammaMf
        End If

        ' An id of 0 or any value outside 1–4 leaves every option unchecked.
        Select Case gammaMfId
            Case 1
                OptDamageLow.Checked = True
            Case 2
                OptDamageHigh.Checked = True
            Case 3
                OptSafeLow.Checked = True
            Case 4
                OptSafeHigh.Checked = True
        End Select
    End Sub

    Private Sub InitializeLanguage(Language As String)

    End Sub


End Class
