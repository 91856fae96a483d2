Partial Public Class FormPrincipale
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        Lingua = System.Globalization.CultureInfo.CurrentUICulture.Name
        NomeApp = My.Application.Info.ProductName
        RefAppPath = System.Windows.Forms.Application.StartupPath
        SepEl = ";"
        SepStr = " "
        Dim lorvilorLic As New LorvilorLicensing(Nothing)
        If lorvilorLic.validLorvilorLicenceFound Then
            Protezione = lorvilorLic
        Else
            FailedLorvilorLicence = lorvilorLic
            Protezione = New TeldezoNewLicensing()
        End If
        MRUFileList = New List(Of String)
        For Each lFile As String In New String() {My.Settings.MRUsedFile0, My.Settings.MRUsedFile1, My.Settings.MRUsedFile2, My.Settings.MRUsedFile3}
            If Len(lFile) > 0 Then MRUFileList.Add(lFile)
        Next
        SezioneF1 = New List(Of CSezioneFase)
        SezioneF2a = New List(Of CSezioneFase)
        SezioneF2b = New List(Of CSezioneFase)
        SezioneF2c = New List(Of CSezioneFase)
        SezioneF3a = New List(Of CSezioneFase)
        SezioneF3b = New List(Of CSezioneFase)
        SezioneF2aCraked = New List(Of CSezioneFase)
        SezioneF2bCraked = New List(Of CSezioneFase)
        SezioneF2cCraked = New List(Of CSezioneFase)
        SezioneF3aCraked = New List(Of CSezioneFase)
        SezioneF3bCraked = New List(Of CSezioneFase)
        SezCarattBeff = New List(Of CBeff)
        SectionHeights = New List(Of CHeight)
        ConnectTopFl = New List(Of CConnection)
        ConnectBotFl = New List(Of CConnection)
        ConnectWeb = New List(Of CConnection)
        Rit = New CCls
        Perm = New CCls
        DefImp = New CCls
        Acciaio = New CAcciaioCarpenteria
        Ferro = New CAcciaioOrdinario
        FerroPioli = New CAccPioli
        Materials = New CConnectMaterials
        RegTestsToolStripMenuItem.Visible = My.Settings.IsRegressionTestMenu
        TabulateStressesToolStripMenuItem.Visible = My.Settings.IsTabulateStresses
        EnabledMRUFileList(True)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MRUsedFile0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRUsedFile1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRUsedFile2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRUsedFile3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitiesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuImportaSoll = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileTipoImportSollTSMnuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RiepDatiGeomTSMnuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabulateStressesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DTEqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcBeffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HmetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BoltConnecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuEsportaLorvilor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuEsportaSAP2000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuEsportaVarTermLorvilor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegTestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RitiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TermicaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BoltInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BoltOutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.UtilitiesMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.CloseToolStripMenuItem, Me.ToolStripSeparator9, Me.MRUsedFile0ToolStripMenuItem, Me.MRUsedFile1ToolStripMenuItem, Me.MRUsedFile2ToolStripMenuItem, Me.MRUsedFile3ToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "&File"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Text = "&View"
        '
        'UtilitiesMenu
        '
        Me.UtilitiesMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuImportaSoll, Me.FileTipoImportSollTSMnuItem, Me.ToolStripSeparator4, Me.RiepDatiGeomTSMnuItem, Me.GraficiToolStripMenuItem, Me.TabulateStressesToolStripMenuItem, Me.DTEqToolStripMenuItem, Me.CalcBeffToolStripMenuItem, Me.HmetToolStripMenuItem, Me.BoltConnecToolStripMenuItem, Me.ToolStripSeparator6, Me.MnuEsportaLorvilor, Me.MnuEsportaSAP2000, Me.MnuEsportaVarTermLorvilor, Me.ToolStripSeparator10, Me.OptionsToolStripMenuItem, Me.RegTestsToolStripMenuItem})
        Me.UtilitiesMenu.Name = "UtilitiesMenu"
        Me.UtilitiesMenu.Text = "&Utilities"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Text = "&Windows"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Text = "&Help"
        '
        'DTEqToolStripMenuItem
        '
        Me.DTEqToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RitiroToolStripMenuItem, Me.TermicaToolStripMenuItem})
        Me.DTEqToolStripMenuItem.Name = "DTEqToolStripMenuItem"
        '
        'BoltConnecToolStripMenuItem
        '
        Me.BoltConnecToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BoltInputToolStripMenuItem, Me.BoltOutputToolStripMenuItem})
        Me.BoltConnecToolStripMenuItem.Name = "BoltConnecToolStripMenuItem"
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Text = "&New"
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Open..."
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "&Save"
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Text = "Save &As..."
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Text = "&Close"
        Me.CloseToolStripMenuItem.Enabled = False
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.MRUsedFile0ToolStripMenuItem.Name = "MRUsedFile0ToolStripMenuItem"
        Me.MRUsedFile0ToolStripMenuItem.Text = "1"
        Me.MRUsedFile0ToolStripMenuItem.Visible = False
        Me.MRUsedFile1ToolStripMenuItem.Name = "MRUsedFile1ToolStripMenuItem"
        Me.MRUsedFile1ToolStripMenuItem.Text = "2"
        Me.MRUsedFile1ToolStripMenuItem.Visible = False
        Me.MRUsedFile2ToolStripMenuItem.Name = "MRUsedFile2ToolStripMenuItem"
        Me.MRUsedFile2ToolStripMenuItem.Text = "3"
        Me.MRUsedFile2ToolStripMenuItem.Visible = False
        Me.MRUsedFile3ToolStripMenuItem.Name = "MRUsedFile3ToolStripMenuItem"
        Me.MRUsedFile3ToolStripMenuItem.Text = "4"
        Me.MRUsedFile3ToolStripMenuItem.Visible = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.MnuImportaSoll.Name = "MnuImportaSoll"
        Me.MnuImportaSoll.Text = "&Import load effects from workbook..."
        Me.MnuImportaSoll.Enabled = False
        Me.FileTipoImportSollTSMnuItem.Name = "FileTipoImportSollTSMnuItem"
        Me.FileTipoImportSollTSMnuItem.Text = "Create load effects &template workbook..."
        Me.FileTipoImportSollTSMnuItem.Enabled = False
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.RiepDatiGeomTSMnuItem.Name = "RiepDatiGeomTSMnuItem"
        Me.RiepDatiGeomTSMnuItem.Text = "Input &geometry summary"
        Me.RiepDatiGeomTSMnuItem.Enabled = False
        Me.GraficiToolStripMenuItem.Name = "GraficiToolStripMenuItem"
        Me.GraficiToolStripMenuItem.Text = "&Charts"
        Me.GraficiToolStripMenuItem.Enabled = False
        Me.TabulateStressesToolStripMenuItem.Name = "TabulateStressesToolStripMenuItem"
        Me.TabulateStressesToolStripMenuItem.Text = "Tabulate &stresses..."
        Me.TabulateStressesToolStripMenuItem.Enabled = False
        Me.DTEqToolStripMenuItem.Name = "DTEqToolStripMenuItem"
        Me.DTEqToolStripMenuItem.Text = "&Equivalent temperatures"
        Me.DTEqToolStripMenuItem.Enabled = False
        Me.CalcBeffToolStripMenuItem.Name = "CalcBeffToolStripMenuItem"
        Me.CalcBeffToolStripMenuItem.Text = "Effective &width (shear lag)..."
        Me.CalcBeffToolStripMenuItem.Enabled = False
        Me.HmetToolStripMenuItem.Name = "HmetToolStripMenuItem"
        Me.HmetToolStripMenuItem.Text = "Steel &height variation..."
        Me.HmetToolStripMenuItem.Enabled = False
        Me.BoltConnecToolStripMenuItem.Name = "BoltConnecToolStripMenuItem"
        Me.BoltConnecToolStripMenuItem.Text = "&Bolted connections"
        Me.BoltConnecToolStripMenuItem.Enabled = False
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.MnuEsportaLorvilor.Name = "MnuEsportaLorvilor"
        Me.MnuEsportaLorvilor.Text = "Export sections to the &FEA modeller..."
        Me.MnuEsportaLorvilor.Enabled = False
        Me.MnuEsportaSAP2000.Name = "MnuEsportaSAP2000"
        Me.MnuEsportaSAP2000.Text = "Export sections to SAP&2000..."
        Me.MnuEsportaSAP2000.Enabled = False
        Me.MnuEsportaVarTermLorvilor.Name = "MnuEsportaVarTermLorvilor"
        Me.MnuEsportaVarTermLorvilor.Text = "Export shrinkage/thermal &loads to the FEA modeller..."
        Me.MnuEsportaVarTermLorvilor.Enabled = False
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Text = "&Options..."
        Me.OptionsToolStripMenuItem.Enabled = False
        Me.RegTestsToolStripMenuItem.Name = "RegTestsToolStripMenuItem"
        Me.RegTestsToolStripMenuItem.Text = "&Regression tests..."
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&About..."
        Me.RitiroToolStripMenuItem.Name = "RitiroToolStripMenuItem"
        Me.RitiroToolStripMenuItem.Text = "&Shrinkage"
        Me.TermicaToolStripMenuItem.Name = "TermicaToolStripMenuItem"
        Me.TermicaToolStripMenuItem.Text = "&Thermal"
        Me.BoltInputToolStripMenuItem.Name = "BoltInputToolStripMenuItem"
        Me.BoltInputToolStripMenuItem.Text = "&Input"
        Me.BoltOutputToolStripMenuItem.Name = "BoltOutputToolStripMenuItem"
        Me.BoltOutputToolStripMenuItem.Text = "&Results"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.HelpToolStripButton, Me.ToolStripSeparator2})
        Me.ToolStrip.Name = "ToolStrip"
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NewToolStripButton.Text = "New"
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpenToolStripButton.Text = "Open"
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SaveToolStripButton.Text = "Save"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HelpToolStripButton.Text = "Help"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.SaveToolStripButton.Enabled = False
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TSProgressBar})
        Me.StatusStrip.Name = "StatusStrip"
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Text = "Ready"
        Me.TSProgressBar.Name = "TSProgressBar"
        Me.TSProgressBar.Size = New System.Drawing.Size(200, 16)
        Me.TSProgressBar.Visible = False
        '
        'FormPrincipale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FormPrincipale"
        Me.Text = "Ponti EC4"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
