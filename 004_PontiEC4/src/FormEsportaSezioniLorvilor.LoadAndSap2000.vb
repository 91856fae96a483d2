' Exports bridge cross-section properties either as a LORVILOR file with a .vbs name or as a
' SAP2000 Excel workbook with an .xls name, chosen by the SolFEM value. On load, the form sets its
' title, file name and enabled options from SolFEM, restores every checkbox and option from
' My.Settings, and then hands the restored states to ManageOptions. CmdOK_Click asks before
' overwriting an existing file and validates geometry, concrete and steel through Service. It
' requires at least one phase through IsFaseScelta and then calls exactly one export routine.
' EsportaGeomSAP2000 fills a workbook built from an Excel template through late-bound COM. On
' success it writes the form choices back to My.Settings with GetDatiForm and closes the form.
Partial Public Class FormEsportaSezioniLorvilor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MdiParent is assigned to a FormPrincipale variable, so this form is expected to be opened as
    ''' an MDI child of a FormPrincipale. If it has no parent, frmPrinc is Nothing and the
    ''' project-name reads below throw a NullReferenceException.
    ''' </summary>
    Private Sub FormEsportaSezioniLorvilor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmPrinc As FormPrincipale = Me.MdiParent

        ' Any SolFEM value other than LORVILOR is shown as SAP2000, with an .xls file name.
        If SolFEM = "LORVILOR" Then
            Me.Text = Me.Text + " LORVILOR"
            ' The name is the project name without extension plus the suffix, with no folder added
            ' here; for example, a project named Ponte1 gives Ponte1.vbs.
            Me.LblNomeFile.Text = frmPrinc.NomeProgettoNoExtension & ".vbs"

            Me.OptIsAsTapered.Enabled = True
            Me.OptIsEccPMS_G.Enabled = True
            Me.OptIsEccESTR_G.Enabled = True
            Me.OptIsEcc0.Enabled = True
        Else
            Me.Text = Me.Text + " SAP2000"
            Me.LblNomeFile.Text = frmPrinc.NomeProgettoNoExtension & ".xls"

            ' Tapered and eccentricity options apply to LORVILOR only and are turned off for SAP2000.
            Me.OptIsAsTapered.Enabled = False
            Me.OptIsEccPMS_G.Enabled = False
            Me.OptIsEccESTR_G.Enabled = False
            Me.OptIsEcc0.Enabled = False
        End If

        ' The restored key names match one-to-one the keys written in GetDatiForm, so a control
        ' added to one block must also be added to the other.
        With My.Settings
            Me.ChkFase1.Checked = .IsCheckedFase1
            Me.ChkFase2a.Checked = .IsCheckedFase2a
            Me.ChkFase2b.Checked = .IsCheckedFase2b
            Me.ChkFase2c.Checked = .IsCheckedFase2c
            Me.ChkFase3.Checked = .IsCheckedFase3
            Me.ChkFaseCracked.Checked = .IsCheckedFaseCracked
            Me.OptIsEccPMS_G.Checked = .IsEccPMS_G
            Me.OptIsEccESTR_G.Checked = .IsEccESTR_G
            Me.OptIsEcc0.Checked = .IsEcc0
            Me.OptIsWslabConstMax.Checked = .IsWslabConstMax
            Me.OptIsWslabConstMin.Checked = .IsWslabConstMin
            Me.OptIsWslabConstAverage.Checked = .IsWslabConstAverage
            Me.OptIsExportAllSections.Checked = .IsExportAllSections
            Me.OptIsAsTapered.Checked = .IsAsTapered
            Me.OptIsGirder.Checked = .IsGirder
            Me.ChkIsExportMaterial.Checked = .IsExportMaterial
            Me.OptIsFlangesWeb.Checked = .IsFlangesWeb
            ' IsComposite is kept in settings as text ("True" or "False", written with CStr in
            ' GetDatiForm). CBool turns it back into a Boolean, and text it cannot parse raises an
            ' InvalidCastException during load.
            Me.OptIsComposite.Checked = CBool(.IsComposite)
            Me.OptIsBridgeWizardSections.Checked = .IsBridgeWizardSections
            Me.OptIsExportOneSections.Checked = .IsExportOneSections
        End With

        ' ManageOptions is called once, after every control holds its restored value, so it sees
        ' the complete saved combination instead of a half-restored one.
        Me.ManageOptions(Me.OptIsComposite.Checked, _
                        Me.OptIsGirder.Checked, _
                        Me.OptIsFlangesWeb.Checked, _
                        Me.OptIsBridgeWizardSections.Checked, _
                        Me.OptIsExportOneSections.Checked, _
                        Me.OptIsExportAllSections.Checked, _
                        Me.OptIsAsTapered.Checked)

        frmPrinc = Nothing
    End Sub

    ''' <summary>
    ''' The order is file-name check, overwrite prompt, input validation, phase check, then the
    ''' export matching SolFEM.
    ''' </summary>
    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        Dim frmPrinc As FormPrincipale = Me.MdiParent

        ' Both values are passed to each Service check below. Their final state decides whether an
        ' export runs or StrError is shown to the user.
        Dim ValiditaDati As Boolean = True
        Dim StrError As String = ""

        ' An empty label means no output name, which leads straight to Msg3 in the outer Else.
        If Len(Me.LblNomeFile.Text) > 0 Then
            If Funzioni.ExistsFile(Me.LblNomeFile.Text) Then
                Dim Scelta As MsgBoxResult
                Scelta = MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg11, _
                                MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, _
                                frmPrinc.NomeApp)
                ' A No or Cancel answer stops the export; a Yes answer goes on.
                If Scelta = MsgBoxResult.No Or Scelta = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If

            ' The flag is computed once over all segments. When it is true, the concrete check is
            ' skipped, and it is also passed to CheckAcciaio.
            Dim OnlySteel As Boolean = Service.IsAllSegmentsOnlySteel(frmPrinc.frmGeometria.ConcioInput)
            Dim StringaLuci As String = ""
            ' The span string comes from the first SezCarattBeff entry if there is one; otherwise
            ' an empty string goes to CheckGeometricData.
            If CType(Me.MdiParent, FormPrincipale).SezCarattBeff.Count > 0 Then
                StringaLuci = CType(Me.MdiParent, FormPrincipale).SezCarattBeff(0).StringaLuci
            End If

            'controllo dati input Geometria
            Service.CheckGeometricData(frmPrinc.frmGeometria.ConcioInput, StringaLuci, ValiditaDati, StrError)

            'sola se non ci sono solo sezioni acciaio
            If Not OnlySteel Then
                'controllo dati input Cls
                Service.CheckClsInput(frmPrinc.frmMateriali.ClsPermInput, _
                                    frmPrinc.frmMateriali.ClsRitInput, _
                                    frmPrinc.frmMateriali.ClsDefImpInput, _
                                    ValiditaDati, StrError)
            End If

            'controllo dati input Acciaio
            Service.CheckAcciaio(OnlySteel, _
                                frmPrinc.frmMateriali.AccCarpInput, _
                                frmPrinc.frmMateriali.AccOrdInput, _
                                frmPrinc.frmMateriali.AccPioliInput, _
                                ValiditaDati, _
                                StrError)

            ' The missing-phase check runs only when the data are valid. Invalid data skip it and
            ' are reported in the solver branch below instead.
            If ValiditaDati AndAlso Not IsFaseScelta() Then
                MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg2, MsgBoxStyle.Information, frmPrinc.NomeApp)
                Exit Sub
            End If

            ' The LORVILOR export is chosen in a fixed order: girder, flanges and web, bridge wizard,
            ' tapered, then the default geometry export.
            If Me.SolFEM = "LORVILOR" Then
                If ValiditaDati Then
                    If OptIsGirder.Checked Then
                        EsportaGeomLorvilor19(Me.LblNomeFile.Text)
                    ElseIf OptIsFlangesWeb.Checked Then
                        EsportaWebFlanges(Me.LblNomeFile.Text)
                    ElseIf OptIsBridgeWizardSections.Checked Then
                        EsportaLorvilor19BridgeWizardSection(Me.LblNomeFile.Text)
                    ElseIf OptIsAsTapered.Checked Then
                        EsportaGeomLorvilorTapered(Me.LblNomeFile.Text)
                    Else
                        EsportaGeomLorvilor(Me.LblNomeFile.Text)
                    End If
                Else
                    ' The error text is Msg1 followed by the accumulated StrError on a new line,
                    ' then Msg2 is shown as a second box.
                    MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg1 & vbLf & StrError, MsgBoxStyle.Critical, frmPrinc.NomeApp)
                    MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg2, MsgBoxStyle.Information, frmPrinc.NomeApp)
                End If
            End If

            ' Only the exact text SAP2000 exports here; any other SolFEM value that is not LORVILOR
            ' does nothing.
            If Me.SolFEM = "SAP2000" Then
                'nuovi dati geom Sap
                If ValiditaDati Then
                    ' The SAP2000 exporter saves settings and closes the form itself when it
                    ' succeeds, so nothing further happens here.
                    EsportaGeomSAP2000(Me.LblNomeFile.Text)
                Else
                    MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg1 & vbLf & StrError, MsgBoxStyle.Critical, frmPrinc.NomeApp)
                    MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg2, MsgBoxStyle.Information, frmPrinc.NomeApp)
                End If
            End If
        Else
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg3, MsgBoxStyle.Critical, frmPrinc.NomeApp)
        End If

        frmPrinc = Nothing
    End Sub

    ''' <summary>
    ''' Copies every control state into My.Settings, mirroring the load block, so the next opening
    ''' of the form shows the same choices.
    ''' </summary>
    Private Sub GetDatiForm()
        With My.Settings
            .IsCheckedFase1 = Me.ChkFase1.Checked
            .IsCheckedFase2a = Me.ChkFase2a.Checked
            .IsCheckedFase2b = Me.ChkFase2b.Checked
            .IsCheckedFase2c = Me.ChkFase2c.Checked
            .IsCheckedFase3 = Me.ChkFase3.Checked
            .IsCheckedFaseCracked = Me.ChkFaseCracked.Checked
            .IsEccPMS_G = Me.OptIsEccPMS_G.Checked
            .IsEccESTR_G = Me.OptIsEccESTR_G.Checked
            .IsEcc0 = Me.OptIsEcc0.Checked
            .IsWslabConstMax = Me.OptIsWslabConstMax.Checked
            .IsWslabConstMin = Me.OptIsWslabConstMin.Checked
            .IsWslabConstAverage = Me.OptIsWslabConstAverage.Checked
            .IsExportAllSections = Me.OptIsExportAllSections.Checked
            .IsAsTapered = Me.OptIsAsTapered.Checked
            .IsGirder = Me.OptIsGirder.Checked
            .IsExportMaterial = Me.ChkIsExportMaterial.Checked
            .IsFlangesWeb = Me.OptIsFlangesWeb.Checked
            ' The composite option is saved as the text form of the Boolean, matching the CBool
            ' read at load.
            .IsComposite = CStr(Me.OptIsComposite.Checked)
            .IsBridgeWizardSections = Me.OptIsBridgeWizardSections.Checked
            .IsExportOneSections = Me.OptIsExportOneSections.Checked
        End With
    End Sub

    ''' <summary>
    ''' Builds the workbook from the template and saves it at once under NomeFile. It then walks
    ''' every segment and every section in it, writing one line per checked phase through
    ''' SAP2000CreateGeometricLine. NumElem is the running index into the frmPrinc phase arrays
    ''' across all segments, and NumSez counts the lines written so far and is passed to each call.
    ''' Any exception closes Excel without saving, shows Msg2, leaves the form open and skips
    ''' GetDatiForm.
    ''' </summary>
    Private Sub EsportaGeomSAP2000(ByVal NomeFile As String)
        Dim TraveLavoro As String = ""
        Dim m_xlApp As Object = Nothing
        Dim m_xlWrkBk As Object = Nothing

        Try
            Dim frmPrinc As FormPrincipale = Me.MdiParent
            'nuovi dati geom Sap
            m_xlApp = CreateObject("Excel.Application")
            TraveLavoro = frmPrinc.RefAppPath & "\Modelli\FileTipo_EsportaSez_x_SAP.xlt"
            m_xlWrkBk = m_xlApp.Workbooks.Add(TraveLavoro)
            ' This holds the workbook's Sheets collection, not a single sheet; each
            ' SAP2000CreateGeometricLine call receives the whole collection.
            Dim m_xlWrkSh As Object = m_xlWrkBk.sheets
            m_xlApp.visible = False

            ' Saving under the target name right away means the plain save() after the loop writes
            ' to NomeFile rather than to a new unnamed workbook.
            m_xlWrkBk.saveas(NomeFile)
            Dim NumElem As Integer = 0
            Dim NumSez As Integer = 0

            For I As Integer = 0 To frmPrinc.frmGeometria.ConcioInput.Count - 1

                ' controllo che sia geometria & materiali non siano solo associati a sezioni metalliche
                Dim Hmetal() As String = Split(frmPrinc.frmGeometria.ConcioInput(I).StringaElencohmet, SepStr)
                Dim bCls As Object = Split(frmPrinc.frmGeometria.ConcioInput(I).StringaElencobcls, SepStr)
                ' This is true when any of the three constant slab-width options is chosen.
                Dim IsWslabConst As Boolean = OptIsWslabConstMax.Checked Or OptIsWslabConstMin.Checked Or OptIsWslabConstAverage.Checked
                Dim OnlySteel As Boolean
                ' The flag is False only when the hmet list splits into a single item and either
                ' the bcls list is a single item or a constant slab width is chosen; otherwise it
                ' is True. For example, an hmet string containing one SepStr gives UBound 1 and so
                ' True. True means a line for every section, and False means lines for the first
                ' section of the segment only.
                If UBound(Hmetal) = 0 And (UBound(bCls) = 0 Or IsWslabConst) Then
                    OnlySteel = False
                Else
                    OnlySteel = True
                End If

                ' NumElem advances on every j, including the j > 0 passes that write nothing in
                ' the False case, so the index stays aligned with the phase arrays.
                For j As Integer = 0 To frmPrinc.frmGeometria.ConcioInput(I).NumSezNelConcio - 1
                    ' Each checked phase adds one line named after the section plus a suffix,
                    ' always in the order F1, F2a, F2b, F2c, F3, cracked. For example, with F1 and
                    ' F3 checked, a 4-section segment adds 8 lines.
                    If OnlySteel Then
                        If ChkFase1.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF1(NumElem), frmPrinc.SezioneF1(NumElem).Nome, "_F1")
                            NumSez += 1
                        End If
                        If ChkFase2a.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF2a(NumElem), frmPrinc.SezioneF2a(NumElem).Nome, "_F2a")
                            NumSez += 1
                        End If
                        If ChkFase2b.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF2b(NumElem), frmPrinc.SezioneF2b(NumElem).Nome, "_F2b")
                            NumSez += 1
                        End If
                        If ChkFase2c.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF2c(NumElem), frmPrinc.SezioneF2c(NumElem).Nome, "_F2c")
                            NumSez += 1
                        End If
                        If ChkFase3.Checked Then
                            ' Phase 3 is read from the SezioneF3a array but labelled with the
                            ' suffix _F3.
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF3a(NumElem), frmPrinc.SezioneF3a(NumElem).Nome, "_F3")
                            NumSez += 1
                        End If
                        If ChkFaseCracked.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF3aCraked(NumElem), frmPrinc.SezioneF3aCraked(NumElem).Nome, "_craked")
                            NumSez += 1
                        End If
                    ElseIf j = 0 Then
                        'calcolo le sezioni con Bcostante
                        Dim BcClsAverage As Double
                        Dim BcClsMax As Double
                        ' The range passed is every section of the current segment in the
                        ' SezioneF2a array; for example, a segment starting at NumElem 5 with 4
                        ' sections covers 5 to 8. The three option flags choose how the constant
                        ' width is derived, and only BcClsMax is applied below.
                        Service.CalcSectionWithBConst(BcClsMax, BcClsAverage, _
                                                    frmPrinc.SezioneF2a, _
                                                    NumElem, NumElem + _
                                                    (frmPrinc.frmGeometria.ConcioInput(I).NumSezNelConcio - 1), _
                                                    Me.OptIsWslabConstMax.Checked, _
                                                    Me.OptIsWslabConstMin.Checked, _
                                                    Me.OptIsWslabConstAverage.Checked)

                        ' Each copy is filled from the segment's first section only when its phase
                        ' is checked. Copies for unchecked phases stay new objects and are never
                        ' written.
                        Dim SezF2aBcls As New CSezioneFase
                        Dim SezF2bBcls As New CSezioneFase
                        Dim SezF2cBcls As New CSezioneFase
                        Dim SezF3Bcls As New CSezioneFase
                        Dim SezF3CrackedBcls As New CSezioneFase
                        If ChkFase2a.Checked Then Service.ClonaCSezioneFase(frmPrinc.SezioneF2a(NumElem), SezF2aBcls)
                        If ChkFase2b.Checked Then Service.ClonaCSezioneFase(frmPrinc.SezioneF2b(NumElem), SezF2bBcls)
                        If ChkFase2c.Checked Then Service.ClonaCSezioneFase(frmPrinc.SezioneF2c(NumElem), SezF2cBcls)
                        If ChkFase3.Checked Then Service.ClonaCSezioneFase(frmPrinc.SezioneF3a(NumElem), SezF3Bcls)
                        If ChkFaseCracked.Checked Then Service.ClonaCSezioneFase(frmPrinc.SezioneF3aCraked(NumElem), SezF3CrackedBcls)

                        ' The segment-wide width replaces the width cloned from the first section,
                        ' giving one line per phase for the whole segment.
                        SezF2aBcls.bcls = BcClsMax
                        SezF2bBcls.bcls = BcClsMax
                        SezF2cBcls.bcls = BcClsMax
                        SezF3Bcls.bcls = BcClsMax
                        SezF3CrackedBcls.bcls = BcClsMax

                        ' The reset follows the width change, so anything the section keeps from
                        ' its old values is discarded before the export reads it.
                        If ChkFase2a.Checked Then SezF2aBcls.ResetVariabiliCache()
                        If ChkFase2b.Checked Then SezF2bBcls.ResetVariabiliCache()
                        If ChkFase2c.Checked Then SezF2cBcls.ResetVariabiliCache()
                        If ChkFase3.Checked Then SezF3Bcls.ResetVariabiliCache()
                        If ChkFaseCracked.Checked Then SezF3CrackedBcls.ResetVariabiliCache()


                        If ChkFase1.Checked Then
                            ' Phase 1 uses the segment's first section as is, without cloning or a
                            ' width change, and the line is named after the segment rather than
                            ' the section.
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, frmPrinc.SezioneF1(NumElem), frmPrinc.frmGeometria.ConcioInput(I).Nome, "_F1")
                            NumSez += 1
                        End If
                        If ChkFase2a.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, SezF2aBcls, frmPrinc.frmGeometria.ConcioInput(I).Nome, "_F2a")
                            NumSez += 1
                        End If
                        If ChkFase2b.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, SezF2bBcls, frmPrinc.frmGeometria.ConcioInput(I).Nome, "_F2b")
                            NumSez += 1
                        End If
                        If ChkFase2c.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, SezF2cBcls, frmPrinc.frmGeometria.ConcioInput(I).Nome, "_F2c")
                            NumSez += 1
                        End If
                        If ChkFase3.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, SezF3Bcls, frmPrinc.frmGeometria.ConcioInput(I).Nome, "_F3")
                            NumSez += 1
                        End If
                        If ChkFaseCracked.Checked Then
                            SAP2000CreateGeometricLine(m_xlWrkSh, NumSez, SezF3CrackedBcls, frmPrinc.frmGeometria.ConcioInput(I).Nome, "_craked")
                            NumSez += 1
                        End If
                    End If

                    ' NumElem advances here for every section, whichever branch ran.
                    NumElem += 1
                Next
            Next
            ' This writes to the name set by saveas, then closes the workbook and quits Excel
            ' before the references are dropped.
            m_xlWrkBk.save()
            m_xlWrkBk.close()
            m_xlApp.quit()

            m_xlWrkBk = Nothing
            m_xlApp = Nothing

            ' Settings are stored and the form closes only after the success message, so a failed
            ' export keeps the form open with its choices unsaved.
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg4, MsgBoxStyle.Information, frmPrinc.NomeApp)

            Call GetDatiForm()
            Me.Close()

            frmPrinc = Nothing

        Catch ex As Exception
            ' Each cleanup call has its own Try, so a failing close still lets quit run.
            ' close(False) discards unsaved changes, and the exception detail is not shown, only
            ' Msg2.
            Try
                If m_xlWrkBk IsNot Nothing Then m_xlWrkBk.close(False)
            Catch
            End Try
            Try
                If m_xlApp IsNot Nothing Then m_xlApp.quit()
            Catch
            End Try
            m_xlWrkBk = Nothing
            m_xlApp = Nothing
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg2, MsgBoxStyle.Information, CType(Me.MdiParent, FormPrincipale).NomeApp)
        End Try

    End Sub

End Class
