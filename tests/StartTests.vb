Imports PontiEC4

' The program's start: the main window that My.Application creates, its menus, and the licence
' check that refuses File > New with the stand-ins (no key, licence server refusing).
Public Class StartTests

    <Fact>
    Public Sub MainWindowStartsWithItsMenusAndRefusesNewWithoutLicence()
        Dim f As FormPrincipale = PontiEC4.My.MyProject.Forms.FormPrincipale
        Try
            Assert.True(f.IsMdiContainer)
            Dim menus = f.MenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Name).ToArray()
            Assert.Equal({"FileMenu", "ViewMenu", "UtilitiesMenu", "WindowsMenu", "HelpMenu"}, menus)
            Assert.Same(f.RitiroToolStripMenuItem.OwnerItem, f.DTEqToolStripMenuItem)
            Assert.Same(f.BoltOutputToolStripMenuItem.OwnerItem, f.BoltConnecToolStripMenuItem)
            Assert.False(f.SaveToolStripMenuItem.Enabled)

            Assert.IsType(Of TeldezoNewLicensing)(f.Protezione)
            Assert.False(f.Protezione.HASP_CHECK())
            Assert.StartsWith(PontiEC4.My.Resources.CProtezione_NoTeldezoLicence, f.Protezione.MsgPcNonAbilitato)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
