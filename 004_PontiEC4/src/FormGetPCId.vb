' Shows the protection key's identifier, taken from the parent window's protection object, if its
' HASP check passes; otherwise it shows a critical message box.
Imports System.Windows.Forms

Public Class FormGetPCId

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub FormGetPCId_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form must be opened as an MDI child of FormPrincipale, or this cast fails.
        If CType(MdiParent, FormPrincipale).Protezione.HASP_CHECK Then
            LblAttendere.Text = My.Resources.FormGetPCId_Msg0
            TxtHaspKeyId.Text = CType(MdiParent, FormPrincipale).Protezione.IdHaspKey
            LblAttendere.Text = ""
        Else
            MsgBox(My.Resources.FormPrincipale_Msg0 & ControlChars.Lf & My.Resources.FormPrincipale_Msg1, MsgBoxStyle.Critical, Windows.Forms.Application.ProductName)
        End If

    End Sub


    Public Sub New(ByVal Language As String)
        InitializeComponent()
        InitializeLanguage(Language)
    End Sub
    Private Sub InitializeLanguage(ByVal Language As String)

    End Sub


End Class
