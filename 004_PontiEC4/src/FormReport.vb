''' <summary>
''' Calculation report: one COpzioniReport per section (kept in step with the sections by
''' FormPrincipale) and one CReportConnectOptions per bolted connection; the user picks the
''' chapters, the language and the fonts, and the report is written as RTF.
''' </summary>
Public Class FormReport

    ''' <summary>
    ''' One entry per section, matched by index to the section arrays of FormPrincipale
    ''' (SezioneF1(i) and the rest) in WriteReport. It is bound to DGVOpzioni through
    ''' COpzioniReportBindingSource, and other code changes it directly, so the grid is re-read on
    ''' Activated.
    ''' </summary>
    Public OpzioniReport As New List(Of COpzioniReport)
    ''' <summary>
    ''' Bound through CReportConnectOptionsBindingSource. Like OpzioniReport, it is changed from
    ''' outside this form and refreshed on Activated.
    ''' </summary>
    Public ReportConnectOptions As New List(Of CReportConnectOptions)
    Public NomeApp As String = "PontiEC4"
    Private CurrentLanguage As String

    ' Option columns of DGVOpzioni: property of COpzioniReport, header, chapter (FormReport_Structure0-5)
    Private ReadOnly ColonneOpzioni(,) As String = { _
        {"IsCarattGenerali", "Properties", "0"}, {"IsPreclassificazione", "Pre-classification", "0"}, {"IsDominio", "M-N domain", "0"}, _
        {"IsVerificheSLU_Mmax", "ULS Mmax", "1"}, {"IsVerificheSLU_Mmin", "ULS Mmin", "1"}, {"IsVerificheSLU_Vmax", "ULS Vmax", "1"}, {"IsVerificheSLU_Vmin", "ULS Vmin", "1"}, _
        {"IsTensioniSLS_Mmax", "Stresses Mmax", "2"}, {"IsTensioniSLS_Mmin", "Stresses Mmin", "2"}, {"IsTensioniSLS_Vmax", "Stresses Vmax", "2"}, {"IsTensioniSLS_Vmin", "Stresses Vmin", "2"}, _
        {"IsWebBreathingSLS_Mmax", "Web breathing Mmax", "2"}, {"IsWebBreathingSLS_Mmin", "Web breathing Mmin", "2"}, {"IsWebBreathingSLS_Vmax", "Web breathing Vmax", "2"}, {"IsWebBreathingSLS_Vmin", "Web breathing Vmin", "2"}, _
        {"IsPioliCalcElastico_Mmax", "Studs Mmax", "3"}, {"IsPioliCalcElastico_Mmin", "Studs Mmin", "3"}, {"IsPioliCalcElastico_Vmax", "Studs Vmax", "3"}, {"IsPioliCalcElastico_Vmin", "Studs Vmin", "3"}, _
        {"IsPioliCalcPlast", "Studs plastic zone", "3"}, {"IsPioliRitVarTerm", "Studs deck ends", "3"}, _
        {"IsPioliFatica_Mmax", "Studs Mmax", "4"}, {"IsPioliFatica_Mmin", "Studs Mmin", "4"}, {"IsPioliFatica_Vmax", "Studs Vmax", "4"}, {"IsPioliFatica_Vmin", "Studs Vmin", "4"}, _
        {"IsCarpenteriaFatica_Mmax", "Steel details Mmax", "4"}, {"IsCarpenteriaFatica_Mmin", "Steel details Mmin", "4"}, {"IsCarpenteriaFatica_Vmax", "Steel details Vmax", "4"}, {"IsCarpenteriaFatica_Vmin", "Steel details Vmin", "4"}, _
        {"IsArmatureFatica_Mmax", "Bars Mmax", "4"}, {"IsArmatureFatica_Mmin", "Bars Mmin", "4"}, {"IsArmatureFatica_Vmax", "Bars Vmax", "4"}, {"IsArmatureFatica_Vmin", "Bars Vmin", "4"}, _
        {"IsLongStiff", "Longitudinal", "5"}, _
        {"IsVertStiff_Mmax", "Vertical Mmax", "5"}, {"IsVertStiff_Mmin", "Vertical Mmin", "5"}, {"IsVertStiff_Vmax", "Vertical Vmax", "5"}, {"IsVertStiff_Vmin", "Vertical Vmin", "5"}}

    ''' <summary>
    ''' InitializeComponent must run first, because every control touched below is created there.
    ''' The Language argument is only stored; the texts come from My.Resources.
    ''' </summary>
    Public Sub New(ByVal Language As String)

        InitializeComponent()
        CurrentLanguage = Language

        CmdSelectAll.Text = My.Resources.FormReport_Msg9
        CmdDeselectAll.Text = My.Resources.FormReport_Msg10
        ColNomeSezione.HeaderText = My.Resources.FormReport_Msg11
        LblConnections.Text = My.Resources.FormReport_Msg26
        ColNomeConnessione.HeaderText = My.Resources.FormBoltedConnectionsOut_Msg12
        ChkConcrete.Text = My.Resources.FormReport_Msg23
        GrbFonts.Text = My.Resources.FormReport_Msg24
        SaveFileDialog.Title = My.Resources.FormReport_Msg6
        ' The order of these three items defines IdLanguage: index 0, 1 and 2 are the values the
        ' report writers read.
        CmbLingua.Items.AddRange(New Object() {My.Resources.FormReport_LinguaReport0, My.Resources.FormReport_LinguaReport1, My.Resources.FormReport_LinguaReport2})
        ' The index of each item is the chapter number that LstStructure_SelectedIndexChanged
        ' compares with the Tag of each option column.
        LstStructure.Items.AddRange(New Object() {My.Resources.FormReport_Structure0, My.Resources.FormReport_Structure1, My.Resources.FormReport_Structure2, _
                                                  My.Resources.FormReport_Structure3, My.Resources.FormReport_Structure4, My.Resources.FormReport_Structure5})
        ' Combo index 0-3 maps to IdFontStyle 1-4, which is stored in the settings and decoded by
        ' FontStyleString.
        For Each Cmb As ComboBox In New ComboBox() {CmbStyleTitle1, CmbStyleTitle2, CmbStyleTitle3}
            Cmb.Items.AddRange(New Object() {My.Resources.FormReport_Style1, My.Resources.FormReport_Style2, My.Resources.FormReport_Style3, My.Resources.FormReport_Style4})
        Next
        ' Each font combo lists every installed family. ImpostaFont later appends a saved name
        ' that is not installed.
        For Each Cmb As ComboBox In New ComboBox() {CmbFontBody, CmbFontTitle1, CmbFontTitle2, CmbFontTitle3, CmbFontLeg, CmbFontRes}
            For Each Famiglia As FontFamily In FontFamily.Families
                Cmb.Items.Add(Famiglia.Name)
            Next
        Next

        ' One checkbox column per row of ColonneOpzioni. DataPropertyName ties the tick to the
        ' COpzioniReport property of the same name. Tag holds the chapter as an Integer, so a row
        ' like "IsDominio" (tag 0) is visible only while chapter 0 is selected.
        For i As Integer = 0 To ColonneOpzioni.GetUpperBound(0)
            Dim Col As New DataGridViewCheckBoxColumn
            Col.DataPropertyName = ColonneOpzioni(i, 0)
            Col.Name = ColonneOpzioni(i, 0)
            Col.HeaderText = ColonneOpzioni(i, 1)
            Col.Tag = CInt(ColonneOpzioni(i, 2))
            DGVOpzioni.Columns.Add(Col)
        Next
        ' Binding is set after all option columns exist, so each column finds its property by
        ' DataPropertyName.
        COpzioniReportBindingSource.DataSource = OpzioniReport
        CReportConnectOptionsBindingSource.DataSource = ReportConnectOptions

        'impostazioni del report salvate
        With My.Settings
            ' The stored index is applied as is, so it must be 0-2, or a value outside the item
            ' range makes the assignment throw.
            CmbLingua.SelectedIndex = .idReportLanguage
            ImpostaFont(CmbFontBody, .Body_FontName)
            ' NumericUpDown.Value throws if the stored size lies outside the control's Minimum and
            ' Maximum.
            NudSizeBody.Value = .Body_FontSize
            ImpostaFont(CmbFontTitle1, .Title1_FontName)
            NudSizeTitle1.Value = .Title1_FontSize
            ' Styles are stored 1-based, so 1 is subtracted to get the combo index. SaveSettings
            ' stores SelectedIndex + 1 through GetReportSettings, which keeps the two in step.
            CmbStyleTitle1.SelectedIndex = .Title1_IdFontStyle - 1
            ChkUnderlineTitle1.Checked = .Title1_IsUnderline
            ImpostaFont(CmbFontTitle2, .Title2_FontName)
            NudSizeTitle2.Value = .Title2_FontSize
            CmbStyleTitle2.SelectedIndex = .Title2_IdFontStyle - 1
            ChkUnderlineTitle2.Checked = .Title2_IsUnderline
            ImpostaFont(CmbFontTitle3, .Title3_FontName)
            NudSizeTitle3.Value = .Title3_FontSize
            CmbStyleTitle3.SelectedIndex = .Title3_IdFontStyle - 1
            ChkUnderlineTitle3.Checked = .Title3_IsUnderline
            ImpostaFont(CmbFontLeg, .LegFontName)
            ImpostaFont(CmbFontRes, .ResFontName)
        End With

    End Sub

    ''' <summary>
    ''' The font of the settings is chosen even if it is not installed here.
    ''' </summary>
    Private Sub ImpostaFont(ByVal Cmb As ComboBox, ByVal NomeFont As String)
        ' Items.Contains uses exact string equality, so a saved name that differs only in case is
        ' added as a separate item. Adding it is what lets SelectedItem find it; otherwise the
        ' combo would keep no selection.
        If Not Cmb.Items.Contains(NomeFont) Then Cmb.Items.Add(NomeFont)
        Cmb.SelectedItem = NomeFont
    End Sub

    ''' <summary>
    ''' 0 Italian, 1 French, 2 English, as ReportRTFNew and CreateReportConnection read it.
    ''' </summary>
    Public ReadOnly Property IdLanguage() As Integer
        Get
            ' Returns -1 when no language is selected.
            Return CmbLingua.SelectedIndex
        End Get
    End Property

    ''' <summary>
    ''' The report settings as chosen on the form. Legends and results use the body size and a
    ''' regular style, which are not stored.
    ''' </summary>
    Public Function GetReportSettings() As CReportSettings
        ' A new object is built on each call and shared by WriteReport and SaveSettings, so the
        ' saved settings are exactly the ones the report used.
        Dim RepSet As New CReportSettings
        With RepSet
            .Body_FontName = CmbFontBody.Text
            .Body_FontSize = NudSizeBody.Value
            .Title1_FontName = CmbFontTitle1.Text
            .Title1_FontSize = NudSizeTitle1.Value
            ' The inverse of the constructor's "- 1". With no style selected, SelectedIndex is -1,
            ' so the Id is 0.
            .Title1_IdFontStyle = CmbStyleTitle1.SelectedIndex + 1
            .Title1_IsUnderline = ChkUnderlineTitle1.Checked
            .Title1_FontStyle = FontStyleString(.Title1_IdFontStyle, .Title1_IsUnderline)
            .Title2_FontName = CmbFontTitle2.Text
            .Title2_FontSize = NudSizeTitle2.Value
            .Title2_IdFontStyle = CmbStyleTitle2.SelectedIndex + 1
            .Title2_IsUnderline = ChkUnderlineTitle2.Checked
            .Title2_FontStyle = FontStyleString(.Title2_IdFontStyle, .Title2_IsUnderline)
            .Title3_FontName = CmbFontTitle3.Text
            .Title3_FontSize = NudSizeTitle3.Value
            .Title3_IdFontStyle = CmbStyleTitle3.SelectedIndex + 1
            .Title3_IsUnderline = ChkUnderlineTitle3.Checked
            .Title3_FontStyle = FontStyleString(.Title3_IdFontStyle, .Title3_IsUnderline)
            .LegFontName = CmbFontLeg.Text
            ' Legend and result text take the body size and Id 1 (Regular), which FontStyleString
            ' turns into "Normal;NoItalic;NoUnderline".
            .LegFontSize = .Body_FontSize
            .Leg_IdFontStyle = 1
            .Leg_FontStyle = FontStyleString(.Leg_IdFontStyle, False)
            .ResFontName = CmbFontRes.Text
            .ResFontSize = .Body_FontSize
            .Res_IdFontStyle = 1
            .Res_FontStyle = FontStyleString(.Res_IdFontStyle, False)
            .idReportLanguage = IdLanguage
            ' The UrRif values are not editable on this form; they pass from My.Settings into the
            ' report unchanged.
            .UrRif_ULS = My.Settings.UrRif_ULS
            .UrRif_SLSstress = My.Settings.UrRif_SLSstress
            .UrRif_ULSStuds = My.Settings.UrRif_ULSStuds
            .UrRif_SLSStuds = My.Settings.UrRif_SLSStuds
            .UrRif_FatigueStuds = My.Settings.UrRif_FatigueStuds
            .UrRif_FatigeStructure = My.Settings.UrRif_FatigeStructure
            .UrRif_FaitgueBars = My.Settings.UrRif_FaitgueBars
            .UrRif_WebBreathing = My.Settings.UrRif_WebBreathing
        End With
        Return RepSet
    End Function

    ''' <summary>
    ''' IdFontStyle 1-4 (FormReport_Style1-4) is the FontStyle Regular, Bold, Italic, Bold Italic
    ''' plus one, written in the style words of RTFUtils.
    ''' </summary>
    Private Function FontStyleString(ByVal IdFontStyle As Integer, ByVal IsUnderline As Boolean) As String
        ' The Id minus one is read as FontStyle bits (Bold 1, Italic 2). For example, Id 4 gives
        ' 3, which is "Bold;Italic", and Id 3 gives 2, which is "Normal;Italic". Underline comes
        ' from the checkbox, not from the bits. Id 0 gives -1, which has all bits set, so it
        ' yields "Bold;Italic".
        Dim Stile As FontStyle = CType(IdFontStyle - 1, FontStyle)
        Return IIf((Stile And FontStyle.Bold) = FontStyle.Bold, "Bold", "Normal") & ";" & _
               IIf((Stile And FontStyle.Italic) = FontStyle.Italic, "Italic", "NoItalic") & ";" & _
               IIf(IsUnderline, "Underline", "NoUnderline")
    End Function

    ''' <summary>
    ''' Only the fields the constructor restores are written back. Legend and result sizes and
    ''' styles are always derived again from the body.
    ''' </summary>
    Private Sub SaveSettings()
        Dim RepSet As CReportSettings = GetReportSettings()
        With My.Settings
            .idReportLanguage = RepSet.idReportLanguage
            .Body_FontName = RepSet.Body_FontName
            .Body_FontSize = RepSet.Body_FontSize
            .Title1_FontName = RepSet.Title1_FontName
            .Title1_FontSize = RepSet.Title1_FontSize
            .Title1_IdFontStyle = RepSet.Title1_IdFontStyle
            .Title1_IsUnderline = RepSet.Title1_IsUnderline
            .Title2_FontName = RepSet.Title2_FontName
            .Title2_FontSize = RepSet.Title2_FontSize
            .Title2_IdFontStyle = RepSet.Title2_IdFontStyle
            .Title2_IsUnderline = RepSet.Title2_IsUnderline
            .Title3_FontName = RepSet.Title3_FontName
            .Title3_FontSize = RepSet.Title3_FontSize
            .Title3_IdFontStyle = RepSet.Title3_IdFontStyle
            .Title3_IsUnderline = RepSet.Title3_IsUnderline
            .LegFontName = RepSet.LegFontName
            .ResFontName = RepSet.ResFontName
        End With
    End Sub

    ''' <summary>
    ''' Writes the report of the analysed project into FileName: the chosen chapters of each
    ''' section with at least one option set, then the creep and shrinkage chapter.
    ''' </summary>
    Public Sub WriteReport(ByVal FileName As String)
        Dim RepSet As CReportSettings = GetReportSettings()
        ' The file is opened with the current time, A4 portrait, and the body font as the default
        ' text font.
        Dim RTFfile As IO.StreamWriter = MainRtfReport.RTFUtils.createFile(FileName, Now, "A4", "Portrait", RepSet.Body_FontName, RepSet.Body_FontSize)

        ' The form must be an MDI child of FormPrincipale, which holds the analysed sections,
        ' materials and the progress bar.
        With CType(MdiParent, FormPrincipale)
            Dim Ltot As Double = 0
            ' The total length is taken from the first section and stays 0 when there are none.
            If .SezCarattBeff.Count > 0 Then Ltot = .SezCarattBeff(0).Ltot

            ' The bar maximum is 1 plus the sum of the estimated durations. For example, durations
            ' 3 and 5 give 9, and it stays 1 when every duration is 0.
            Dim Durata As Integer = 1
            For i As Integer = 0 To OpzioniReport.Count - 1
                Durata += OpzioniReport(i).DurataWordOutput
            Next
            .TSProgressBar.Value = 0
            .TSProgressBar.Maximum = Durata

            ' Index i must be valid in every SezioneF array on FormPrincipale, so OpzioniReport
            ' may not hold more entries than there are sections.
            For i As Integer = 0 To OpzioniReport.Count - 1
                If OpzioniReport(i).IsAnyOptionTrue Then
                    ReportRTFNew(i, .SezioneF1(i), .SezioneF2a(i), .SezioneF2b(i), .SezioneF2c(i), .SezioneF3a(i), .SezioneF3b(i), _
                                 .SezioneF2aCraked(i), .SezioneF2bCraked(i), .SezioneF2cCraked(i), .SezioneF3aCraked(i), .SezioneF3bCraked(i), _
                                 .Perm, .Rit, .Acciaio, .Ferro, .FerroPioli, Ltot, RTFfile, OpzioniReport(i), .TSProgressBar, IdLanguage, .RefAppPath, RepSet, .IsAddTensionStiffening)
                    ' Each written section ends with a page break. Sections without any ticked
                    ' option write nothing and add no page.
                    MainRtfReport.RTFUtils.newPage(RTFfile)
                End If
                ' The bar advances even for skipped sections. Math.Min keeps Value within Maximum,
                ' because ReportRTFNew also receives the bar, and a Value above Maximum throws.
                .TSProgressBar.Value = Math.Min(.TSProgressBar.Value + OpzioniReport(i).DurataWordOutput, Durata)
            Next

            ' The creep and shrinkage chapter comes after all sections and only when its checkbox
            ' is ticked.
            If ChkConcrete.Checked Then ReportConcrete(RTFfile, IdLanguage, .Perm, .Rit, .DefImp, .RefAppPath, .TSProgressBar, RepSet)
            .TSProgressBar.Value = 0
        End With

        MainRtfReport.RTFUtils.close(RTFfile)
    End Sub

    Private Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReport.Click
        ' When FormPrincipale flags that results need recalculating, no report is written.
        If CType(MdiParent, FormPrincipale).NecessarioRicalcolo Then
            MsgBox(My.Resources.FormReport_Msg0, MsgBoxStyle.Exclamation, NomeApp)
            Exit Sub
        End If
        ' At least one ticked option in some section, or the concrete chapter, is required;
        ' otherwise the file would have no content.
        If Not OpzioniReport.Exists(Function(Opz) Opz.IsAnyOptionTrue) And Not ChkConcrete.Checked Then
            MsgBox(My.Resources.FormReport_Msg1, MsgBoxStyle.Exclamation, NomeApp)
            Exit Sub
        End If

        SaveFileDialog.Filter = My.Resources.FileDialog_FilterRTF
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            ' Settings are saved before writing, so they are kept even if the write fails.
            SaveSettings()
            Try
                WriteReport(SaveFileDialog.FileName)
                MsgBox(My.Resources.FormReport_Msg2 & vbLf & SaveFileDialog.FileName, MsgBoxStyle.Information, NomeApp)
            Catch ex As IO.IOException
                MsgBox(My.Resources.FormReport_Msg3 & " " & SaveFileDialog.FileName & vbLf & My.Resources.FormReport_Msg7, MsgBoxStyle.Critical, NomeApp)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' List(Of T) raises no change events, so the grids re-read both lists each time the form gains
    ''' focus. Passing False tells the binding sources that the item properties, and so the columns,
    ''' are unchanged.
    ''' </summary>
    Private Sub FormReport_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Sections and connections are added, renamed and removed straight in OpzioniReport and ReportConnectOptions.
        COpzioniReportBindingSource.ResetBindings(False)
        CReportConnectOptionsBindingSource.ResetBindings(False)
    End Sub

    Private Sub LstStructure_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LstStructure.SelectedIndexChanged
        ' Option columns of other chapters are hidden. Untagged columns, such as the section name,
        ' stay visible. With no chapter selected (index -1), every tagged column is hidden.
        For Each Col As DataGridViewColumn In DGVOpzioni.Columns
            If Col.Tag IsNot Nothing Then Col.Visible = (CInt(Col.Tag) = LstStructure.SelectedIndex)
        Next
    End Sub

    ''' <summary>
    ''' A checkbox cell normally commits only when the cell is left. Committing as soon as it
    ''' becomes dirty writes the tick to the bound object at once, so a click on the report button
    ''' sees it in IsAnyOptionTrue.
    ''' </summary>
    Private Sub DGVOpzioni_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGVOpzioni.CurrentCellDirtyStateChanged, DGVConnections.CurrentCellDirtyStateChanged
        Dim DGV As DataGridView = CType(sender, DataGridView)
        If DGV.IsCurrentCellDirty Then DGV.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' CheckAll changes the objects, not the grid, so the bindings are reset afterwards to show the
    ''' new ticks.
    ''' </summary>
    Private Sub CmdSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSelectAll.Click
        For Each Opz As COpzioniReport In OpzioniReport
            Opz.CheckAll(True)
        Next
        COpzioniReportBindingSource.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Same as select all, clearing every option, with the same reset needed to update the grid.
    ''' </summary>
    Private Sub CmdDeselectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDeselectAll.Click
        For Each Opz As COpzioniReport In OpzioniReport
            Opz.CheckAll(False)
        Next
        COpzioniReportBindingSource.ResetBindings(False)
    End Sub

End Class
