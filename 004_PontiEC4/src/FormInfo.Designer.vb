<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblNomeApp = New System.Windows.Forms.Label()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.LblTitoloVersione = New System.Windows.Forms.Label()
        Me.LblVersione = New System.Windows.Forms.Label()
        Me.LblTitoloLicenza = New System.Windows.Forms.Label()
        Me.LblLicenza = New System.Windows.Forms.Label()
        Me.LblTitoloStato = New System.Windows.Forms.Label()
        Me.LblStato = New System.Windows.Forms.Label()
        Me.LblTitoloScadenza = New System.Windows.Forms.Label()
        Me.LblScadenza = New System.Windows.Forms.Label()
        Me.LblTitoloDaVersione = New System.Windows.Forms.Label()
        Me.LblDaVersione = New System.Windows.Forms.Label()
        Me.LblTitoloHaspId = New System.Windows.Forms.Label()
        Me.LblHaspId = New System.Windows.Forms.Label()
        Me.LblTitoloHaspType = New System.Windows.Forms.Label()
        Me.LblHaspType = New System.Windows.Forms.Label()
        Me.LblTitoloHaspIp = New System.Windows.Forms.Label()
        Me.LblHaspIp = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblNomeApp
        '
        Me.LblNomeApp.AutoSize = True
        Me.LblNomeApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblNomeApp.Location = New System.Drawing.Point(12, 12)
        Me.LblNomeApp.Name = "LblNomeApp"
        Me.LblNomeApp.Text = "PontiEC4"
        '
        'LblTitoloVersione
        '
        Me.LblTitoloVersione.Location = New System.Drawing.Point(12, 50)
        Me.LblTitoloVersione.Name = "LblTitoloVersione"
        Me.LblTitoloVersione.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloVersione.Text = "Version"
        '
        'LblVersione
        '
        Me.LblVersione.Location = New System.Drawing.Point(150, 50)
        Me.LblVersione.Name = "LblVersione"
        Me.LblVersione.Size = New System.Drawing.Size(450, 20)
        '
        'LblTitoloLicenza
        '
        Me.LblTitoloLicenza.Location = New System.Drawing.Point(12, 74)
        Me.LblTitoloLicenza.Name = "LblTitoloLicenza"
        Me.LblTitoloLicenza.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloLicenza.Text = "Licence"
        '
        'LblLicenza
        '
        Me.LblLicenza.Location = New System.Drawing.Point(150, 74)
        Me.LblLicenza.Name = "LblLicenza"
        Me.LblLicenza.Size = New System.Drawing.Size(450, 20)
        '
        'LblTitoloStato
        '
        Me.LblTitoloStato.Location = New System.Drawing.Point(12, 98)
        Me.LblTitoloStato.Name = "LblTitoloStato"
        Me.LblTitoloStato.Size = New System.Drawing.Size(130, 36)
        Me.LblTitoloStato.Text = "Licence state"
        '
        'LblStato
        '
        Me.LblStato.Location = New System.Drawing.Point(150, 98)
        Me.LblStato.Name = "LblStato"
        Me.LblStato.Size = New System.Drawing.Size(450, 36)
        '
        'LblTitoloScadenza
        '
        Me.LblTitoloScadenza.Location = New System.Drawing.Point(12, 138)
        Me.LblTitoloScadenza.Name = "LblTitoloScadenza"
        Me.LblTitoloScadenza.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloScadenza.Text = "Expiry date"
        '
        'LblScadenza
        '
        Me.LblScadenza.Location = New System.Drawing.Point(150, 138)
        Me.LblScadenza.Name = "LblScadenza"
        Me.LblScadenza.Size = New System.Drawing.Size(450, 20)
        '
        'LblTitoloDaVersione
        '
        Me.LblTitoloDaVersione.Location = New System.Drawing.Point(12, 162)
        Me.LblTitoloDaVersione.Name = "LblTitoloDaVersione"
        Me.LblTitoloDaVersione.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloDaVersione.Text = "Licence from version"
        '
        'LblDaVersione
        '
        Me.LblDaVersione.Location = New System.Drawing.Point(150, 162)
        Me.LblDaVersione.Name = "LblDaVersione"
        Me.LblDaVersione.Size = New System.Drawing.Size(450, 20)
        '
        'LblTitoloHaspId
        '
        Me.LblTitoloHaspId.Location = New System.Drawing.Point(12, 186)
        Me.LblTitoloHaspId.Name = "LblTitoloHaspId"
        Me.LblTitoloHaspId.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloHaspId.Text = "Key ID"
        '
        'LblHaspId
        '
        Me.LblHaspId.Location = New System.Drawing.Point(150, 186)
        Me.LblHaspId.Name = "LblHaspId"
        Me.LblHaspId.Size = New System.Drawing.Size(450, 20)
        '
        'LblTitoloHaspType
        '
        Me.LblTitoloHaspType.Location = New System.Drawing.Point(12, 210)
        Me.LblTitoloHaspType.Name = "LblTitoloHaspType"
        Me.LblTitoloHaspType.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloHaspType.Text = "Key type"
        '
        'LblHaspType
        '
        Me.LblHaspType.Location = New System.Drawing.Point(150, 210)
        Me.LblHaspType.Name = "LblHaspType"
        Me.LblHaspType.Size = New System.Drawing.Size(450, 20)
        '
        'LblTitoloHaspIp
        '
        Me.LblTitoloHaspIp.Location = New System.Drawing.Point(12, 234)
        Me.LblTitoloHaspIp.Name = "LblTitoloHaspIp"
        Me.LblTitoloHaspIp.Size = New System.Drawing.Size(130, 20)
        Me.LblTitoloHaspIp.Text = "Key address"
        '
        'LblHaspIp
        '
        Me.LblHaspIp.Location = New System.Drawing.Point(150, 234)
        Me.LblHaspIp.Name = "LblHaspIp"
        Me.LblHaspIp.Size = New System.Drawing.Size(450, 20)
        '
        'CmdOK
        '
        Me.CmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmdOK.Location = New System.Drawing.Point(527, 290)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(75, 25)
        Me.CmdOK.TabIndex = 0
        Me.CmdOK.Text = "OK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'FormInfo
        '
        Me.AcceptButton = Me.CmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 327)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.LblNomeApp)
        Me.Controls.Add(Me.LblTitoloVersione)
        Me.Controls.Add(Me.LblVersione)
        Me.Controls.Add(Me.LblTitoloLicenza)
        Me.Controls.Add(Me.LblLicenza)
        Me.Controls.Add(Me.LblTitoloStato)
        Me.Controls.Add(Me.LblStato)
        Me.Controls.Add(Me.LblTitoloScadenza)
        Me.Controls.Add(Me.LblScadenza)
        Me.Controls.Add(Me.LblTitoloDaVersione)
        Me.Controls.Add(Me.LblDaVersione)
        Me.Controls.Add(Me.LblTitoloHaspId)
        Me.Controls.Add(Me.LblHaspId)
        Me.Controls.Add(Me.LblTitoloHaspType)
        Me.Controls.Add(Me.LblHaspType)
        Me.Controls.Add(Me.LblTitoloHaspIp)
        Me.Controls.Add(Me.LblHaspIp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblNomeApp As System.Windows.Forms.Label
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents LblTitoloVersione As System.Windows.Forms.Label
    Friend WithEvents LblVersione As System.Windows.Forms.Label
    Friend WithEvents LblTitoloLicenza As System.Windows.Forms.Label
    Friend WithEvents LblLicenza As System.Windows.Forms.Label
    Friend WithEvents LblTitoloStato As System.Windows.Forms.Label
    Friend WithEvents LblStato As System.Windows.Forms.Label
    Friend WithEvents LblTitoloScadenza As System.Windows.Forms.Label
    Friend WithEvents LblScadenza As System.Windows.Forms.Label
    Friend WithEvents LblTitoloDaVersione As System.Windows.Forms.Label
    Friend WithEvents LblDaVersione As System.Windows.Forms.Label
    Friend WithEvents LblTitoloHaspId As System.Windows.Forms.Label
    Friend WithEvents LblHaspId As System.Windows.Forms.Label
    Friend WithEvents LblTitoloHaspType As System.Windows.Forms.Label
    Friend WithEvents LblHaspType As System.Windows.Forms.Label
    Friend WithEvents LblTitoloHaspIp As System.Windows.Forms.Label
    Friend WithEvents LblHaspIp As System.Windows.Forms.Label
End Class
