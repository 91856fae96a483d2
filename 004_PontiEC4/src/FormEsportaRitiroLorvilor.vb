''' <summary>
''' Lets the user pick a VBScript file and writes it with one temperature load per segment or per
''' section, for either shrinkage or thermal variation, computed from the section lists held by the
''' parent FormPrincipale. The parent form is read through MdiParent, so this form must be shown as
''' an MDI child of FormPrincipale. On OK, the form checks geometry, concrete and steel input, and
''' only if all checks pass does it call EsportaRitiroLorvilor. That method walks the segments in
''' order, keeping a running index into the flat section list. The two option buttons select both
''' the file-name suffix and which section list, strain values and label are written.
''' </summary>
Public Class FormEsportaRitiroLorvilor
    Private Sub CmdNomeFileVbs_Click(sender As Object, e As EventArgs) Handles CmdNomeFileVbs.Click
        Dim ofd As New SaveFileDialog
        Dim f1 As FormPrincipale = MdiParent
        ' A stored directory is used only when it is non-empty; otherwise the dialog opens in the
        ' process's current directory.
        If Len(My.Settings.CurrentDirectory) > 0 Then
            ofd.InitialDirectory = My.Settings.CurrentDirectory
        Else
            ofd.InitialDirectory = System.IO.Directory.GetCurrentDirectory
        End If

        ofd.Filter = My.Resources.FileDialog_FilterVbs

        ' GetFileName strips any directory from the project path, so a project at C:\p\ponte
        ' yields ponte plus the option's suffix plus .vbs.
        ofd.FileName = System.IO.Path.GetFileName(f1.NomeProgettoNoExtension) & IIf(OptRitiro.Checked, My.Resources.FormEsportaRitiroLorvilor_Msg0, My.Resources.FormEsportaRitiroLorvilor_Msg1) & ".vbs"


        ' The label changes only on OK, so cancelling keeps the previous target name.
        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Me.LblNomeFile.Text = ofd.FileName
        f1 = Nothing
    End Sub

    ''' <summary>
    ''' Builds the export after confirmation and validation, and closes the form only on success.
    ''' </summary>
    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click
        Dim CheckMat As Boolean
        Dim MessaggioInput As String
        Dim f1 As FormPrincipale = MdiParent
        If ExistsFile(LblNomeFile.Text) Then
            ' With YesNoCancel, both No and Cancel abort, so an existing file is replaced only on
            ' an explicit Yes.
            If MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg11, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, f1.NomeApp) <> MsgBoxResult.Yes Then
                f1 = Nothing
                Exit Sub
            End If
        End If
        ' With no sections in SezioneF1 there is nothing to export, and only an information
        ' message is shown.
        If f1.SezioneF1.Count > 0 Then
            ' CheckMat starts True and MessaggioInput starts empty. Both go to every check below,
            ' and the export runs only if CheckMat is still True after all of them.
            CheckMat = True
            MessaggioInput = ""
            ' When every segment is steel only, the concrete check is skipped. The same flag tells
            ' CheckAcciaio which steel inputs apply.
            Dim acciaioConcioSx = Service.IsAllSegmentsOnlySteel(f1.frmGeometria.ConcioInput) ' gli acc interni solo se conci di acciaio.
            Dim sStringaluci As String = ""
            ' Only the first SezCarattBeff entry supplies the span string. If the list is empty,
            ' an empty string is passed to the geometry check.
            If CType(MdiParent, FormPrincipale).SezCarattBeff.Count > 0 Then
                sStringaluci = CType(MdiParent, FormPrincipale).SezCarattBeff(0).StringaLuci
            End If
            Service.CheckGeometricData(f1.frmGeometria.ConcioInput, sStringaluci, CheckMat, MessaggioInput)
            If Not acciaioConcioSx Then
                Service.CheckClsInput(f1.frmMateriali.ClsPermInput, f1.frmMateriali.ClsRitInput, f1.frmMateriali.ClsDefImpInput, CheckMat, MessaggioInput)
            End If
            Service.CheckAcciaio(acciaioConcioSx, f1.frmMateriali.AccCarpInput, f1.frmMateriali.AccOrdInput, f1.frmMateriali.AccPioliInput, CheckMat, MessaggioInput)
            If CheckMat Then
                EsportaRitiroLorvilor(LblNomeFile.Text)
                MsgBox(My.Resources.FormEsportaRitiroLorvilor_Msg2, MsgBoxStyle.Information, f1.NomeApp)
                ' The option is saved only after a successful export, so the next Load restores
                ' the last used choice.
                My.Settings.IsCheckedRitiro = OptRitiro.Checked
                Me.Close()
            Else
                MsgBox(My.Resources.FormEsportaRitiroLorvilor_Msg3 & vbLf & MessaggioInput, MsgBoxStyle.Critical, f1.NomeApp)
                MsgBox(My.Resources.FormEsportaRitiroLorvilor_Msg4, MsgBoxStyle.Information, f1.NomeApp)
            End If
        Else
            MsgBox(My.Resources.FormEsportaRitiroLorvilor_Msg5, MsgBoxStyle.Information, f1.NomeApp)
        End If
        f1 = Nothing
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the script through a late-bound FileSystemObject. The True argument overwrites an
    ''' existing file. Each load is a createLoadingTemperature line followed by an applyUnits line.
    ''' </summary>
    Private Sub EsportaRitiroLorvilor(ByVal NomeFile As String)
        Dim f1 As FormPrincipale = MdiParent
        Dim fso = CreateObject("Scripting.FileSystemObject")
        Dim recFile = fso.createTextFile(NomeFile, True)
        'scrittura titolo
        recFile.writeline("$ENGINE=VBSCRIPT")
        recFile.writeline()
        recFile.writeline("' " + My.Resources.FormEsportaRitiroLorvilor_Msg6)
        recFile.writeline()
        ' indice is the position in the flat section list. Segments are taken in order, each
        ' owning NumSezNelConcio consecutive sections. So SezioneF2b and SezioneF3a must hold that
        ' many entries in the same order.
        Dim indice As Integer = 0
        For i = 0 To f1.frmGeometria.ConcioInput.Count - 1
            Dim elbx, elby As Object
            elbx = Split(f1.frmGeometria.ConcioInput.Item(i).StringaElencohmet, " ")
            elby = Split(f1.frmGeometria.ConcioInput.Item(i).StringaElencobcls, " ")
            Dim xconst As Boolean
            ' Split on a value with no space gives a single element (UBound 0), so xconst is False
            ' only when both the height list and the base list hold one value.
            If UBound(elbx) = 0 And UBound(elby) = 0 Then
                xconst = False
            Else
                xconst = True

            End If
            ' Shrinkage uses SezioneF2b, Rit and the Rit strains. Thermal uses SezioneF3a, Perm
            ' and the Term strains.
            For j = 0 To f1.frmGeometria.ConcioInput.Item(i).NumSezNelConcio - 1
                If OptRitiro.Checked Then
                    ' Here the heights are constant but the bases vary. A single base B is
                    ' computed over the segment's range, from indice to indice+NumSezNelConcio-1,
                    ' and one load is written for the segment.
                    If xconst And UBound(elbx) = 0 Then ' se la base varia ma le altezze sono costanti 
                        If j = 0 Then
                            Dim DeltaB As Double
                            Dim B As Double
                            Service.CalcSectionWithBConst(B, DeltaB, f1.SezioneF2b, indice, indice + f1.frmGeometria.ConcioInput.Item(i).NumSezNelConcio - 1, True, False, False)

                            Dim SezCalcolata As New CSezioneFase
                            Dim SezRisultato As New CSezioneFase

                            ' The first section of the segment is cloned so that setting bcls does
                            ' not alter the shared list.
                            Call Service.ClonaCSezioneFase(f1.SezioneF2b(indice), SezCalcolata)
                            SezCalcolata.bcls = B 'assegna la base calcolata
                            ' The cache is reset after bcls changes, before CalcNcMcRit recomputes
                            ' the strains on the clone.
                            SezCalcolata.ResetVariabiliCache()
                            Service.CalcNcMcRit(f1.Rit, f1.Acciaio, SezCalcolata, SezRisultato)

                            ' Dividing a strain by AlfaTerm gives an equivalent temperature. For
                            ' example, EpsUnifRit -0.0003 with AlfaTerm 0.00001 gives epsT -30.
                            ' The gradient is also multiplied by 1000, so -0.00002 becomes -2000.
                            Dim epsT As Double = SezCalcolata.EpsUnifRit / f1.frmMateriali.ClsPermInput.AlfaTerm
                            Dim grad As Double = SezCalcolata.EpsGradRit / f1.frmMateriali.ClsPermInput.AlfaTerm * 1000
                            ' The load is named with the label plus the segment name. The
                            ' remaining six temperature fields are written as zero.
                            recFile.writeline("set attr= database.createLoadingTemperature(""" & My.Resources.ShrinkageLabel & "_" & f1.frmGeometria.ConcioInput.Item(i).Nome & """).setTemperature(""element""," & ValW(epsT) & ", 0.0, 0.0," & ValW(grad) & ", 0.0, 0.0, 0.0, 0.0)")
                            recFile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")

                        End If


                    ElseIf Not xconst Then ' Se sono costanti le altezze e la base prendo il primo perchè sono costanti.
                        ' Heights and bases are both constant, so the first section stands for the
                        ' whole segment and it gets one load.
                        If j = 0 Then
                            Dim epsT As Double = f1.SezioneF2b(indice).EpsUnifRit / f1.frmMateriali.ClsPermInput.AlfaTerm
                            Dim grad As Double = f1.SezioneF2b(indice).EpsGradRit / f1.frmMateriali.ClsPermInput.AlfaTerm * 1000
                            recFile.writeline("set attr= database.createLoadingTemperature(""" & My.Resources.ShrinkageLabel & "_" & f1.frmGeometria.ConcioInput.Item(i).Nome & """).setTemperature(""element""," & ValW(epsT) & ", 0.0, 0.0," & ValW(grad) & ", 0.0, 0.0, 0.0, 0.0)")
                            recFile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")
                        End If
                    Else 'Se varia il solo spessore
                        ' The steel depth varies here, so one load is written per section and
                        ' named after the section rather than the segment.
                        Dim epsT As Double = f1.SezioneF2b(indice).EpsUnifRit / f1.frmMateriali.ClsPermInput.AlfaTerm
                        Dim grad As Double = f1.SezioneF2b(indice).EpsGradRit / f1.frmMateriali.ClsPermInput.AlfaTerm * 1000
                        ' This load is named after the section, so each section in the segment
                        ' gets its own load.
                        recFile.writeline("set attr= database.createLoadingTemperature(""" & My.Resources.ShrinkageLabel & "_" & f1.SezioneF2b(indice).Nome & """).setTemperature(""element""," & ValW(epsT) & ", 0.0, 0.0," & ValW(grad) & ", 0.0, 0.0, 0.0, 0.0)")
                        recFile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")

                    End If

                Else
                    ' The thermal path tests only the height list. Any segment with a single
                    ' height value therefore takes the computed-base route, whatever its base list
                    ' holds.
                    If UBound(elbx) = 0 Then ' se le altezze sono costanti 

                        If j = 0 Then
                            Dim DeltaB As Double
                            Dim B As Double
                            Service.CalcSectionWithBConst(B, DeltaB, f1.SezioneF3a, indice, indice + f1.frmGeometria.ConcioInput.Item(i).NumSezNelConcio - 1, True, False, False)

                            Dim SezCalcolata As New CSezioneFase
                            Dim SezRisultato As New CSezioneFase


                            Call Service.ClonaCSezioneFase(f1.SezioneF3a(indice), SezCalcolata)
                            SezCalcolata.bcls = B 'assegna la base calcolata
                            SezCalcolata.ResetVariabiliCache()
                            ' CalcNcMcTerm runs on the clone with the widened base, mirroring the
                            ' shrinkage path with Perm in place of Rit.
                            Service.CalcNcMcTerm(f1.Perm, f1.Acciaio, SezCalcolata, SezRisultato)


                            Dim epsT As Double = SezCalcolata.EpsUnifTerm / f1.frmMateriali.ClsPermInput.AlfaTerm
                            Dim grad As Double = SezCalcolata.EpsGradTerm / f1.frmMateriali.ClsPermInput.AlfaTerm * 1000
                            recFile.writeline("set attr= database.createLoadingTemperature(""" & My.Resources.TempVariationLabel & "_" & f1.frmGeometria.ConcioInput.Item(i).Nome & """).setTemperature(""element""," & ValW(epsT) & ", 0.0, 0.0," & ValW(grad) & ", 0.0, 0.0, 0.0, 0.0)")
                            recFile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")

                        End If


                    ElseIf Not xconst Then ' Se sono costanti le altezze e la base prendo il primo perchè sono costanti.
                        If j = 0 Then
                            Dim epsT As Double = f1.SezioneF3a(indice).EpsUnifTerm / f1.frmMateriali.ClsPermInput.AlfaTerm
                            Dim grad As Double = f1.SezioneF3a(indice).EpsGradTerm / f1.frmMateriali.ClsPermInput.AlfaTerm * 1000
                            recFile.writeline("set attr= database.createLoadingTemperature(""" & My.Resources.TempVariationLabel & "_" & f1.frmGeometria.ConcioInput.Item(i).Nome & """).setTemperature(""element""," & ValW(epsT) & ", 0.0, 0.0," & ValW(grad) & ", 0.0, 0.0, 0.0, 0.0)")
                            recFile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")
                        End If
                    Else 'Se varia il solo spessore
                        Dim epsT As Double = f1.SezioneF3a(indice).EpsUnifTerm / f1.frmMateriali.ClsPermInput.AlfaTerm
                        Dim grad As Double = f1.SezioneF3a(indice).EpsGradTerm / f1.frmMateriali.ClsPermInput.AlfaTerm * 1000
                        recFile.writeline("set attr= database.createLoadingTemperature(""" & My.Resources.TempVariationLabel & "_" & f1.SezioneF3a(indice).Nome & """).setTemperature(""element""," & ValW(epsT) & ", 0.0, 0.0," & ValW(grad) & ", 0.0, 0.0, 0.0, 0.0)")
                        recFile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")

                    End If
                End If

                ' indice advances once per section in every branch, even those that write only at
                ' j = 0, so the next segment starts at its own first section.
                indice = indice + 1
            Next
        Next
        ' Closing flushes the written lines, and the script is complete only after this call.
        recFile.close()
        recFile = Nothing
        f1 = Nothing
    End Sub

    ''' <summary>
    ''' The label starts from the full project path without its extension, unlike the dialog, which
    ''' keeps only the file name.
    ''' </summary>
    Private Sub FormEsportaRitiroLorvilor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OptRitiro.Checked = My.Settings.IsCheckedRitiro
        OptTermica.Checked = Not My.Settings.IsCheckedRitiro
        LblNomeFile.Text = CType(MdiParent, FormPrincipale).NomeProgettoNoExtension & IIf(OptRitiro.Checked, My.Resources.FormEsportaRitiroLorvilor_Msg0, My.Resources.FormEsportaRitiroLorvilor_Msg1) & ".vbs"
    End Sub

    Private Sub OptRitiro_Click(sender As Object, e As EventArgs) Handles OptRitiro.Click
        ' Both click handlers test OptRitiro.Checked, so the same expression yields the right
        ' suffix whichever option was clicked.
        LblNomeFile.Text = CType(MdiParent, FormPrincipale).NomeProgettoNoExtension & IIf(OptRitiro.Checked, My.Resources.FormEsportaRitiroLorvilor_Msg0, My.Resources.FormEsportaRitiroLorvilor_Msg1) & ".vbs"
    End Sub

    Private Sub OptTermica_Click(sender As Object, e As EventArgs) Handles OptTermica.Click
        LblNomeFile.Text = CType(MdiParent, FormPrincipale).NomeProgettoNoExtension & IIf(OptRitiro.Checked, My.Resources.FormEsportaRitiroLorvilor_Msg0, My.Resources.FormEsportaRitiroLorvilor_Msg1) & ".vbs"
    End Sub

    Public Sub New(ByVal lingua As String)


        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        InitializeLanguage(lingua)
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub
    Private Sub InitializeLanguage(ByVal Language As String)
    End Sub
End Class
