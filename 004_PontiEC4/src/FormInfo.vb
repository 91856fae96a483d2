''' <summary>
''' About box: the program's name and version and the state of the licence in use.
''' </summary>
Public Class FormInfo

    Friend Sub New(ByVal Protezione As CProtezione, ByVal NomeApp As String)

        InitializeComponent()

        LblNomeApp.Text = NomeApp
        LblVersione.Text = My.Application.Info.Version.ToString
        If TypeOf Protezione Is LorvilorLicensing Then
            LblLicenza.Text = My.Resources.FormInfo_LorvilorLicence
        Else
            LblLicenza.Text = My.Resources.FormInfo_SentinelHard
        End If

        ' PcAbilitato comes first: the key's expiry date and data are read from the session of
        ' its login.
        If Protezione.PcAbilitato Then
            LblStato.Text = "OK"
        Else
            LblStato.Text = Replace(Protezione.MsgPcNonAbilitato, vbLf, " ")
        End If
        LblScadenza.Text = Protezione.ExpireDate.ToShortDateString
        LblDaVersione.Text = Protezione.licenceFromVersion
        LblHaspId.Text = Protezione.HaspInfoId
        LblHaspType.Text = Protezione.HaspInfoType
        LblHaspIp.Text = Protezione.HaspInfoIp

    End Sub

End Class
