Partial Public Class FormEsportaSezioniLorvilor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' inp_SolFEM is "LORVILOR" (script for the FEA modeller) or "SAP2000" (workbook).
    ''' </summary>
    Public Sub New(ByVal inp_SolFEM As String)
        InitializeComponent()
        ' SolFEM decides whether ManageOptions changes anything and whether IsFaseScelta can skip
        ' the phase check.
        SolFEM = inp_SolFEM
        SepStr = " "
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all seven options and rebuilds every enabled state from the current
    ''' checks, so it gives the same result whichever button raised the event.
    ''' </summary>
    Private Sub OptSectionType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptIsComposite.CheckedChanged, OptIsGirder.CheckedChanged, OptIsFlangesWeb.CheckedChanged, OptIsBridgeWizardSections.CheckedChanged, OptIsExportOneSections.CheckedChanged, OptIsExportAllSections.CheckedChanged, OptIsAsTapered.CheckedChanged
        Me.ManageOptions(Me.OptIsComposite.Checked, Me.OptIsGirder.Checked, Me.OptIsFlangesWeb.Checked, Me.OptIsBridgeWizardSections.Checked, _
                         Me.OptIsExportOneSections.Checked, Me.OptIsExportAllSections.Checked, Me.OptIsAsTapered.Checked)
    End Sub

    ''' <summary>
    ''' Enables the choices that the chosen section type uses. Phases apply to the composite beam
    ''' (the girder takes only the cracked one), the slab width to one section per segment.
    ''' </summary>
    Private Sub ManageOptions(ByVal IsComposite As Boolean, ByVal IsGirder As Boolean, ByVal IsFlangesWeb As Boolean, ByVal IsBridgeWizardSections As Boolean, _
                              ByVal IsExportOneSections As Boolean, ByVal IsExportAllSections As Boolean, ByVal IsAsTapered As Boolean)
        ' For any SolFEM other than "LORVILOR" the two groups are disabled and the phase boxes are
        ' left as they are.
        If SolFEM <> "LORVILOR" Then
            GrbSectionType.Enabled = False
            GroupBox5.Enabled = False
            Exit Sub
        End If
        ' IsFasi is true for the composite beam or when none of girder, flanges-web and bridge
        ' wizard is chosen; with the girder chosen it is false, so the phase boxes go off while
        ' ChkFaseCracked and the eccentricity group stay on.
        Dim IsFasi As Boolean = IsComposite Or Not (IsGirder Or IsFlangesWeb Or IsBridgeWizardSections)
        ChkFase1.Enabled = IsFasi
        ChkFase2a.Enabled = IsFasi
        ChkFase2b.Enabled = IsFasi
        ChkFase2c.Enabled = IsFasi
        ChkFase3.Enabled = IsFasi
        ChkFaseCracked.Enabled = IsFasi Or IsGirder
        OptIsAsTapered.Enabled = IsFasi
        ' The constant slab width group is only enabled when neither every section nor the tapered
        ' export is chosen.
        GrbSlabWidthCostant.Enabled = Not (IsExportAllSections Or IsAsTapered)
        GrbEccentricity.Enabled = IsFasi Or IsGirder
        GroupBox5.Enabled = Not IsBridgeWizardSections
    End Sub

    ''' <summary>
    ''' False when the chosen export writes phases and none is checked.
    ''' </summary>
    Private Function IsFaseScelta() As Boolean
        ' Girder, flanges-web and bridge wizard exports under "LORVILOR" need no phase; every
        ' other case needs at least one of the six boxes checked.
        If SolFEM = "LORVILOR" AndAlso (OptIsGirder.Checked Or OptIsFlangesWeb.Checked Or OptIsBridgeWizardSections.Checked) Then Return True
        Return ChkFase1.Checked Or ChkFase2a.Checked Or ChkFase2b.Checked Or ChkFase2c.Checked Or ChkFase3.Checked Or ChkFaseCracked.Checked
    End Function

    ''' <summary>
    ''' The four wrappers differ only in the Tipo string; "Composite" matches no named Case in
    ''' EsportaSezioniLorvilor and so takes the Case Else branch that writes one beam line per
    ''' checked phase.
    ''' </summary>
    Private Sub EsportaGeomLorvilor(ByVal NomeFile As String)
        EsportaSezioniLorvilor(NomeFile, "Composite")
    End Sub

    Private Sub EsportaGeomLorvilor19(ByVal NomeFile As String)
        EsportaSezioniLorvilor(NomeFile, "Girder")
    End Sub

    Private Sub EsportaWebFlanges(ByVal NomeFile As String)
        EsportaSezioniLorvilor(NomeFile, "FlangesWeb")
    End Sub

    Private Sub EsportaLorvilor19BridgeWizardSection(ByVal NomeFile As String)
        EsportaSezioniLorvilor(NomeFile, "BridgeWizard")
    End Sub

    ''' <summary>
    ''' Writes the modeller's script for every segment: Composite = one beam line per checked phase,
    ''' Girder = the modeller's girder with slab (uncracked, and cracked if checked), FlangesWeb = a
    ''' thickness for each plate, BridgeWizard = the steel sections for the bridge wizard.
    ''' </summary>
    Private Sub EsportaSezioniLorvilor(ByVal NomeFile As String, ByVal Tipo As String)
        ' Untyped variables, since the file is written through the late-bound
        ' Scripting.FileSystemObject.
        Dim fso, objFso
        Try
            Dim ParentiForm As FormPrincipale = MdiParent
            fso = CreateObject("Scripting.FileSystemObject")
            ' The second argument True lets createTextFile overwrite an existing file of that
            ' name.
            objFso = fso.createTextFile(NomeFile, True)
            ' The script starts with the engine line and a blank line before any material or
            ' section.
            objFso.writeline("$ENGINE=VBSCRIPT")
            objFso.writeline()

            If ChkIsExportMaterial.Checked And Tipo <> "BridgeWizard" Then
                ' E is multiplied by 1 000 000 (N/mm² to N/m²) because the material is declared in
                ' N, m units; the densities 7850 and 2500 are in kg/m³.
                Call LorvilorCreateMaterial(objFso, "Steel", ParentiForm.Acciaio.E * 1000000, ParentiForm.Acciaio.v, 7850)
                ' Long-term concrete modulus is the steel E divided by the phase's nEtt0: E =
                ' 210000 with nEtt0 = 15 gives 14000, written as 1.4E10.
                Call LorvilorCreateMaterial(objFso, "Concrete_long_term_Phase2a", ParentiForm.Acciaio.E / ParentiForm.Perm.nEtt0 * 1000000, ParentiForm.Perm.vcls, 2500)
                Call LorvilorCreateMaterial(objFso, "Concrete_long_term_Phase2b", ParentiForm.Acciaio.E / ParentiForm.Rit.nEtt0 * 1000000, ParentiForm.Rit.vcls, 2500)
                Call LorvilorCreateMaterial(objFso, "Concrete_long_term_Phase2c", ParentiForm.Acciaio.E / ParentiForm.DefImp.nEtt0 * 1000000, ParentiForm.DefImp.vcls, 2500)
                Call LorvilorCreateMaterial(objFso, "Concrete_short_term_Phase3", ParentiForm.Perm.Ecm * 1000000, ParentiForm.Perm.vcls, 2500)
            End If
            ' With the girder export the script itself asks the model for its analysis category
            ' when it runs, and picks "3D Thick Beam" or "Thick Beam" from it.
            If Tipo = "Girder" Then
                objFso.writeline("AnalysisCategory = Database.getAnalysisCategory")
                objFso.writeline("If AnalysisCategory = ""3D"" Then elementType = ""3D Thick Beam"" Else elementType = ""Thick Beam""")
            End If

            ' Fasi and Scelte are parallel: Scelte(k) tells whether phase Fasi(k) is written.
            Dim Fasi() As String = {"Phase1", "Phase2a", "Phase2b", "Phase2c", "Phase3", "Cracked"}
            Dim Scelte() As Boolean = {ChkFase1.Checked, ChkFase2a.Checked, ChkFase2b.Checked, ChkFase2c.Checked, ChkFase3.Checked, ChkFaseCracked.Checked}
            ' NumElem is the first section of the segment in the SezioneF* lists.
            Dim NumElem As Integer = 0
            ' NumElem advances by each segment's NumSezNelConcio, so segments map to consecutive
            ' ranges of the SezioneF* lists: segments of 3 and 4 sections start at 0 and 3, the
            ' second covering indices 3 to 6.
            For Each Concio As CSezioneFase In ParentiForm.frmGeometria.ConcioInput
                Select Case Tipo
                    Case "Girder"
                        ' The girder export takes the phase 3 sections (SezioneF3b); each one gets
                        ' the uncracked line and, with ChkFaseCracked checked, the same section
                        ' again with False.
                        For Each Sez As CSezioneFase In SezioniDaEsportare("Phase3", Concio, NumElem)
                            Lorvilor19CreateGeometricLine(objFso, Sez, Sez.Nome)
                            If ChkFaseCracked.Checked Then Lorvilor19CreateGeometricLine(objFso, Sez, Sez.Nome, False)
                        Next
                    Case "FlangesWeb"
                        For Each Sez As CSezioneFase In SezioniDaEsportare("Phase3", Concio, NumElem)
                            objFso.writeline("")
                            objFso.writeline("' Section = " & Sez.Nome)
                            LorvilorCreateGeometricSurface(objFso, Sez.Nome & "_Top flange", Sez.tsup)
                            LorvilorCreateGeometricSurface(objFso, Sez.Nome & "_Web", Sez.twr)
                            LorvilorCreateGeometricSurface(objFso, Sez.Nome & "_Bottom flange", Sez.tinf)
                            ' The slab surface is written only for a positive slab thickness; the
                            ' three steel plates are always written.
                            If Sez.tcls > 0 Then LorvilorCreateGeometricSurface(objFso, Sez.Nome & "_Slab", Sez.tcls)
                        Next
                    Case "BridgeWizard"
                        ' The bridge wizard export takes the phase 1 sections.
                        For Each Sez As CSezioneFase In SezioniDaEsportare("Phase1", Concio, NumElem)
                            Lorvilor19CreateParametricSection(objFso, Sez)
                        Next
                    Case Else
                        ' Within each segment the checked phases are written in turn, so the file
                        ' goes segment by segment and, inside a segment, phase by phase.
                        For k As Integer = 0 To Fasi.Length - 1
                            If Scelte(k) Then
                                For Each Sez As CSezioneFase In SezioniDaEsportare(Fasi(k), Concio, NumElem)
                                    LorvilorCreateGeometricLine(objFso, Fasi(k), Sez)
                                Next
                            End If
                        Next
                End Select
                NumElem += Concio.NumSezNelConcio
            Next
            ' The file is closed before the message, so it is complete when the user is told.
            objFso.close()
            objFso = Nothing
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg0, vbInformation + vbOKOnly, ParentiForm.NomeApp)
            GetDatiForm()
            Me.Close()
            ParentiForm = Nothing
        Catch
            ' Any exception lands here: a file already opened is closed, the message is shown and
            ' the form stays open; when CreateObject itself fails objFso is still Nothing.
            If objFso IsNot Nothing Then
                objFso.close()
                objFso = Nothing
            End If
            MsgBox(My.Resources.FormEsportaSezioniLorvilor_Msg2, vbInformation + vbOKOnly, CType(MdiParent, FormPrincipale).NomeApp)
        End Try
    End Sub

    ''' <summary>
    ''' The section of the phase at position idSec of the SezioneF* lists, as the tapered export takes it.
    ''' </summary>
    Private Function SezioneFase(ByVal Phase As String, ByVal idSec As Integer) As CSezioneFase
        Dim frmPrinc As FormPrincipale = MdiParent
        Select Case Phase
            Case "Phase1" : Return frmPrinc.SezioneF1(idSec)
            Case "Phase2a" : Return frmPrinc.SezioneF2a(idSec)
            Case "Phase2b" : Return frmPrinc.SezioneF2b(idSec)
            Case "Phase2c" : Return frmPrinc.SezioneF2c(idSec)
            Case "Cracked" : Return frmPrinc.SezioneF3bCraked(idSec)
            ' "Phase3" and any name not listed read SezioneF3b.
            Case Else : Return frmPrinc.SezioneF3b(idSec)
        End Select
    End Function

    ''' <summary>
    ''' The sections of one segment to write: every section, or with OptIsExportOneSections a single
    ''' section named after the segment whose slab width is the max, min or average of the segment
    ''' (worked out on the phase 2a sections, as the SAP2000 export does).
    ''' </summary>
    Private Function SezioniDaEsportare(ByVal Phase As String, ByVal Concio As CSezioneFase, ByVal idFirstSection As Integer) As List(Of CSezioneFase)
        Dim Sezioni As New List(Of CSezioneFase)
        ' One section per segment: the slab width BcCls comes from the segment's range of
        ' SezioneF2a, idFirstSection to idFirstSection + NumSezNelConcio - 1.
        If OptIsExportOneSections.Checked Then
            Dim BcCls, BcClsSX As Double
            Service.CalcSectionWithBConst(BcCls, BcClsSX, CType(MdiParent, FormPrincipale).SezioneF2a, idFirstSection, idFirstSection + Concio.NumSezNelConcio - 1, _
                                          OptIsWslabConstMax.Checked, OptIsWslabConstMin.Checked, OptIsWslabConstAverage.Checked)
            Dim SezBcls As New CSezioneFase
            ' The clone starts from the segment's first section of the phase, so all properties
            ' except the slab width come from that section; phase 1 keeps its own bcls.
            Service.ClonaCSezioneFase(SezioneFase(Phase, idFirstSection), SezBcls)
            If Phase <> "Phase1" Then SezBcls.bcls = BcCls
            SezBcls.Nome = Concio.Nome
            SezBcls.ResetVariabiliCache()
            Sezioni.Add(SezBcls)
        Else
            ' Without the one-section option the returned items are the objects held in the
            ' SezioneF* lists themselves, one per section of the segment.
            For idSec As Integer = idFirstSection To idFirstSection + Concio.NumSezNelConcio - 1
                Sezioni.Add(SezioneFase(Phase, idSec))
            Next
        End If
        Return Sezioni
    End Function

    Private Sub LorvilorCreateMaterial(ByVal vbsfile As Object, ByVal NomeMateriale As String, ByVal E As Double, ByVal nu As Double, ByVal Densita As Double)
        ' Values must already be in SI, because the next line applies the units N, m, kg, s, C to
        ' the material.
        vbsfile.writeline("set attr = database.createIsotropicMaterial(""" & NomeMateriale & """, " & Funzioni.ValW(E) & ", " & Funzioni.ValW(nu) & ", " & Funzioni.ValW(Densita) & ")")
        vbsfile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")
    End Sub

    Private Sub LorvilorCreateGeometricSurface(ByVal vbsfile As Object, ByVal NomeAttr As String, ByVal Spessore As Double)
        vbsfile.writeline("set attr = database.createGeometricSurface(""" & NomeAttr & """)")
        ' Thickness is given in mm and written in m: 20 mm becomes 0.02.
        vbsfile.writeline("call attr.setSurface(" & Funzioni.ValW(Spessore * 0.001) & ", 0)")
        vbsfile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")
    End Sub

    ''' <summary>
    ''' The steel section as the modeller's parametric I section, as Lorvilor19CreateGeometricLine writes it.
    ''' </summary>
    Private Sub Lorvilor19CreateParametricSection(ByVal vbsfile As Object, ByVal Sezione As CSezioneFase)
        ' Nomi and Valori are parallel, seven entries each; the last dimension, r, is written as
        ' 0.
        Dim Nomi() As String = {"Bt", "Bb", "D", "tft", "tfb", "tw", "r"}
        Dim Valori() As Double = {Sezione.bsup, Sezione.binf, Sezione.hmet, Sezione.tsup, Sezione.tinf, Sezione.twr, 0}
        ' kul is read when the script runs, and each value is written as metres times kul, so 1500
        ' mm for hmet becomes 1.5*kul.
        vbsfile.writeline("kul=Database.getModelUnits.getLengthFactor()")
        vbsfile.writeline("set attr = database.createParametricSection(""" & Sezione.Nome & """)")
        vbsfile.writeline("Call attr.setType(""I (Unequal Flange)"")")
        ' redim (6) gives indices 0 to 6, the seven entries the loop below fills.
        vbsfile.writeline("redim names(6)")
        vbsfile.writeline("redim values(6)")
        For i As Integer = 0 To 6
            vbsfile.writeline("names(" & i & ") =""" & Nomi(i) & """")
            vbsfile.writeline("values(" & i & ") =" & ValW(Valori(i) * 0.001) & "*kul")
        Next
        vbsfile.writeline("Call attr.setDimensions(names, values)")
        vbsfile.writeline("Erase names")
        vbsfile.writeline("Erase values")
        vbsfile.writeline("set attr = nothing")
    End Sub

    ''' <summary>
    ''' One constant beam line for the section in the phase: properties, eccentricity, the plates as
    ''' quadrilaterals and the fibres, as LorvilorCreateGeometricLineTapered writes each section.
    ''' </summary>
    Private Sub LorvilorCreateGeometricLine(ByVal vbsfile As Object, ByVal Phase As String, ByVal Sez As CSezioneFase)
        Dim Scale As Double = 0.001 ' conversione da millimetri a metri
        Dim NomeFase() As String = {My.Resources.FormEsportaSezioniLorvilor_Msg5, My.Resources.FormEsportaSezioniLorvilor_Msg6, My.Resources.FormEsportaSezioniLorvilor_Msg7, _
                                    My.Resources.FormEsportaSezioniLorvilor_Msg8, My.Resources.FormEsportaSezioniLorvilor_Msg9, My.Resources.FormEsportaSezioniLorvilor_Msg10}
        ' The phase name is looked up in the same order as Fasi to pick its label in NomeFase.
        Dim IdFase As Integer = Array.IndexOf(New String() {"Phase1", "Phase2a", "Phase2b", "Phase2c", "Phase3", "Cracked"}, Phase)
        Dim EccPos As String
        ' Eccentricity is zero, zGAcls or EccESTR_G by the chosen option, converted from mm to m.
        If OptIsEcc0.Checked Then
            EccPos = "0"
        ElseIf OptIsEccPMS_G.Checked Then
            EccPos = Funzioni.ValW(Sez.zGAcls * Scale)
        Else
            EccPos = Funzioni.ValW(Sez.EccESTR_G * Scale)
        End If
        ' alfaw is in degrees; dz is the side shift of the web foot over the web height hwt: 5°
        ' with hwt = 1000 mm gives dz ≈ 87.5 mm.
        Dim fa As Double = Sez.alfaw * Math.PI / 180.0# ' in radianti
        Dim dz As Double = Sez.hwt * Math.Tan(fa)

        vbsfile.writeline("")
        vbsfile.writeline("' Section = " & Sez.Nome)
        vbsfile.writeline("set attr= database.createGeometricLine(""" & Sez.Nome & "_" & NomeFase(IdFase) & """)")
        vbsfile.writeline("call attr.setValue(""elementType"", ""3D Thick Beam"")")
        ' Area and shear areas scale by Scale² and inertias by Scale⁴: 50000 mm² becomes 0.05 m².
        vbsfile.writeline("call attr.setBeam(" & Funzioni.ValW(Sez.Area * Scale ^ 2) & "," & Funzioni.ValW(Sez.Jy * Scale ^ 4) & "," & Funzioni.ValW(Sez.Jz * Scale ^ 4) & ",0," & Funzioni.ValW(Sez.Jx * Scale ^ 4) & "," & Funzioni.ValW(Sez.Asy * Scale ^ 2) & "," & Funzioni.ValW(Sez.Asz * Scale ^ 2) & ",0," & EccPos & ")")

        ' rettangoli della sezione: y0, z0 ... y3, z3 dal lembo inferiore dell'acciaio
        Dim Quad As New List(Of Double())
        ' The slab quadrilateral is added for every phase except "Fase1", set on top of the steel
        ' height plus hcop; corners alternate y, z.
        If Sez.NomeFase <> "Fase1" Then
            Dim ys As Double = Sez.hmet + Sez.hcop
            Quad.Add({ys, -Sez.bcls / 2, ys + Sez.tcls, -Sez.bcls / 2, ys + Sez.tcls, Sez.bcls / 2, ys, Sez.bcls / 2})
        End If
        If Sez.IsCalcCoppella Then
            ' The coppella is a trapezoid from the flange width bsup at hmet up to b1 at hmet +
            ' hcop.
            Quad.Add({Sez.hmet, -Sez.bsup / 2, Sez.hmet + Sez.hcop, -Sez.b1 / 2, Sez.hmet + Sez.hcop, Sez.b1 / 2, Sez.hmet, Sez.bsup / 2})
        End If
        Dim yf As Double = Sez.tinf + Sez.hwt
        Quad.Add({yf, -Sez.bsup / 2, yf + Sez.tsup, -Sez.bsup / 2, yf + Sez.tsup, Sez.bsup / 2, yf, Sez.bsup / 2})
        ' Only the two bottom corners of the web are shifted by dz, which tilts it; the bottom
        ' flange below is shifted by dz as a whole.
        Quad.Add({Sez.tinf, -Sez.twt / 2 + dz, yf, -Sez.twt / 2, yf, Sez.twt / 2, Sez.tinf, Sez.twt / 2 + dz})
        Quad.Add({0, -Sez.binf / 2 + dz, Sez.tinf, -Sez.binf / 2 + dz, Sez.tinf, Sez.binf / 2 + dz, 0, Sez.binf / 2 + dz})
        For Each q As Double() In Quad
            Dim Coord As New List(Of String)
            For i As Integer = 0 To 7 Step 2
                ' y is measured from the bottom of the steel and shifted by zG so coordinates
                ' refer to the centroid: with zG = 800 mm, y = 0 is written as -0.8.
                Coord.Add(Funzioni.ValW((q(i) - Sez.zG) * Scale))
                Coord.Add(Funzioni.ValW(q(i + 1) * Scale))
            Next
            vbsfile.writeline("call attr.addSectionQuad(" & String.Join(",", Coord) & ",2,2)")
        Next

        ' aggiunge le fibre
        Dim Fibre As New List(Of String) From {"Fib 0 Bottom flange", "Fib 1 Bottom flange", "Fib 3 Top flange", "Fib 4 Top flange"}
        ' Fibre names, heights and side offsets are parallel lists; the two bottom flange fibres
        ' take the web shift dz, the top flange fibres none.
        Dim yFibre As New List(Of Double) From {0, Sez.tinf, yf, Sez.hmet}
        Dim zFibre As New List(Of Double) From {dz, dz, 0, 0}
        ' Slab fibres at the bottom and top of the slab are added only with the same condition as
        ' the slab quadrilateral.
        If Sez.NomeFase <> "Fase1" Then
            Fibre.AddRange({"Fib 5 Slab", "Fib 6 Slab"})
            yFibre.AddRange({Sez.hmet + Sez.hcop, Sez.hmet + Sez.hcop + Sez.tcls})
            zFibre.AddRange({0.0, 0.0})
        End If
        For i As Integer = 0 To Fibre.Count - 1
            vbsfile.writeline("call attr.addFibre(""" & Fibre(i) & """," & Funzioni.ValW((yFibre(i) - Sez.zG) * Scale) & "," & Funzioni.ValW(zFibre(i) * Scale) & ")")
        Next
        vbsfile.writeline("call attr.applyUnits(""N,m,kg,s,C"",False)")
    End Sub

End Class
