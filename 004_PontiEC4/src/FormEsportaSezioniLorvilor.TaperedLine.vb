Partial Public Class FormEsportaSezioniLorvilor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one varying-section geometric line for a single phase, using nsect consecutive
    ''' sections from the main form's phase array, starting at the global index idFirstSection. The
    ''' caller skips segments with fewer than two sections, so the line always gets at least two
    ''' sections to interpolate between.
    ''' </summary>
    Private Sub LorvilorCreateGeometricLineTapered(ByVal vbsfile As Object, ByVal Phase As String, ByVal NomeConcio As String, ByVal idFirstSection As Integer, ByVal nsect As Integer)

        Dim I As Integer
        Dim Scale As Object ' fattore di scala
        ' Stays empty if Phase matches none of the six cases, and the line name then ends with a
        ' bare underscore.
        Dim NomeFase As String = ""
        Dim EccPos As String

        Scale = 0.001 ' conversione da millimetri a metri

        ' The localised phase label becomes the suffix of the line name, so each phase of a
        ' segment gets its own attribute.
        Select Case Phase
            Case "Phase1"
                NomeFase = My.Resources.FormEsportaSezioniLorvilor_Msg5
            Case "Phase2a"
                NomeFase = My.Resources.FormEsportaSezioniLorvilor_Msg6
            Case "Phase2b"
                NomeFase = My.Resources.FormEsportaSezioniLorvilor_Msg7
            Case "Phase2c"
                NomeFase = My.Resources.FormEsportaSezioniLorvilor_Msg8
            Case "Phase3"
                NomeFase = My.Resources.FormEsportaSezioniLorvilor_Msg9
            Case "Cracked"
                NomeFase = My.Resources.FormEsportaSezioniLorvilor_Msg10
        End Select

        vbsfile.writeline("")
        vbsfile.writeline("' Section = " & NomeConcio)
        ' CreateGeometricLine
        vbsfile.writeline("set attr= database.createGeometricLine(" & Chr(34) & NomeConcio & "_" & NomeFase & Chr(34) & ")") ' crea la linea e ottiene gli attributi 
        vbsfile.writeline("call attr.setValue(" & Chr(34) & "elementType" & Chr(34) & ", " & Chr(34) & "3D Thick Beam" & Chr(34) & ")")   ' Specifica il tipo di elemento 
        vbsfile.writeline("Call attr.setMultipleVarying(True)") ' Specifica che proprieta' geometriche variano 
        ' This count must equal the number of setBeam calls written by the loop below, which runs
        ' exactly nsect times.
        vbsfile.writeline("Call attr.setNumberOfSections(" & nsect & ")") ' Specifica il numero di sezioni da introdurre (1 = sezione di estremita', 2 = 2 sezioni di estremita', etc) 
        vbsfile.writeline("Call attr.setValue(" & Chr(34) & "interpMethod" & Chr(34) & ", " & Chr(34) & "Enhanced" & Chr(34) & ")") ' Interpola le proprieta' geometriche tra le sezioni.
        vbsfile.writeline("Call attr.setSpecifyInterp(True)") ' Specifica i criteri di interpolazione tra le sezioni. 
        vbsfile.writeline("Call attr.setEqualSpacing(False)") ' sezioni con spaziatura tra di loro. 
        vbsfile.writeline("Call attr.setSymmetry(" & "False" & ")")
        vbsfile.writeline("Call attr.setDistanceType(" & Chr(34) & "Parametric" & Chr(34) & ")") ' le proprieta' varino lungo l'elemento rispetto a delle distanze parametriche normalizzate

        I = 0
        For idSec As Integer = idFirstSection To idFirstSection + nsect - 1

            ' recupera la sezione
            Dim SezioneFase As CSezioneFase = CType(MdiParent, FormPrincipale).SezioneF3b(idSec)
            ' SezioneF3b, set on the line above, is only the default; each known phase replaces it
            ' with the section from its own array at the same index.
            Select Case Phase
                Case "Phase1"
                    SezioneFase = CType(MdiParent, FormPrincipale).SezioneF1(idSec)
                Case "Phase2a"
                    SezioneFase = CType(MdiParent, FormPrincipale).SezioneF2a(idSec)
                Case "Phase2b"
                    SezioneFase = CType(MdiParent, FormPrincipale).SezioneF2b(idSec)
                Case "Phase2c"
                    SezioneFase = CType(MdiParent, FormPrincipale).SezioneF2c(idSec)
                Case "Phase3"
                    SezioneFase = CType(MdiParent, FormPrincipale).SezioneF3b(idSec)
                Case "Cracked"
                    SezioneFase = CType(MdiParent, FormPrincipale).SezioneF3bCraked(idSec)
            End Select
            ' alfaw is in degrees; its tangent times hwt gives the horizontal shift of the web
            ' foot and bottom flange used below.
            Dim fa As Double = SezioneFase.alfaw * Math.PI / 180.0# ' in radianti

            ' With OptIsEcc0 the eccentricity is zero. With OptIsEccPMS_G it is zGAcls, and
            ' otherwise EccESTR_G, both converted to metres.
            If OptIsEcc0.Checked Then
                EccPos = "0"
            ElseIf OptIsEccPMS_G.Checked Then
                EccPos = Funzioni.ValW(SezioneFase.zGAcls * Scale)
            Else
                EccPos = Funzioni.ValW(SezioneFase.EccESTR_G * Scale)
            End If

            ' imposta la proprieta' della sezione
            vbsfile.writeline("")
            ' Areas scale by Scale squared and inertias by its fourth power, so 50000 mm² becomes
            ' 0.05 and 1E+10 mm^4 becomes 0.01. The argument order is Area, Jy, Jz, 0, Jx, Asy,
            ' Asz, 0, eccentricity, slot.
            vbsfile.writeline("call attr.setBeam(" & Funzioni.ValW(SezioneFase.Area * Scale ^ 2) & "," & Funzioni.ValW(SezioneFase.Jy * Scale ^ 4) & "," & Funzioni.ValW(SezioneFase.Jz * Scale ^ 4) & ",0," & Funzioni.ValW(SezioneFase.Jx * Scale ^ 4) & "," & Funzioni.ValW(SezioneFase.Asy * Scale ^ 2) & "," & Funzioni.ValW(SezioneFase.Asz * Scale ^ 2) & ",0," & EccPos & "," & I & ")")
            ' This is written after every setBeam, so the last distance type set before the
            ' alignment calls is Follow Path rather than the Parametric set in the header.
            vbsfile.writeline("attr.setDistanceType(" & Chr(34) & "Follow Path" & Chr(34) & ")")
            ' The first section uses constant interpolation and every later one uses linear. Both
            ' use the section's X position without scaling.
            If I = 0 Then
                vbsfile.writeline("Call attr.setInterpolation(" & Chr(34) & "Constant" & Chr(34) & ", " & Funzioni.ValW(SezioneFase.X) & "," & I & ")") ' imposta interpolazione costante
            Else
                vbsfile.writeline("Call attr.setInterpolation(" & Chr(34) & "Linear" & Chr(34) & ", " & Funzioni.ValW(SezioneFase.X) & "," & I & ")") ' imposta interpolazione lineare
            End If

            Dim y0 As Double
            Dim y1 As Double

            Dim z0 As Double
            Dim z1 As Double
            Dim z2 As Double
            Dim z3 As Double

            Dim y2 As Double
            Dim y3 As Double


            ' Definizione dei rettangoli appartenenti alla sezione
            If SezioneFase.NomeFase <> "Fase1" Then
                ' Slab rectangle, bcls wide and centred on z = 0, sitting on top of the haunch. A
                ' bcls of 3000 gives z from -1.5 to 1.5. Each y is measured from the bottom of the
                ' bottom flange and then shifted by zG, so the quads are placed relative to the
                ' section centroid.
                z0 = -SezioneFase.bcls / 2.0#
                y0 = SezioneFase.hmet + SezioneFase.hcop
                z1 = z0
                y1 = y0 + SezioneFase.tcls
                z2 = -z0
                y2 = y1
                z3 = -z1
                y3 = y0
                vbsfile.writeline("call attr.addSectionQuad(" & Funzioni.ValW((y0 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z0 * Scale) & "," & Funzioni.ValW((y1 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z1 * Scale) & "," & Funzioni.ValW((y2 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z2 * Scale) & "," & Funzioni.ValW((y3 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z3 * Scale) & ",2,2," & I & ")")
            End If

            ' Haunch trapezoid from the top flange width bsup at hmet up to width b1 at hmet +
            ' hcop, drawn only when IsCalcCoppella is set.
            If SezioneFase.IsCalcCoppella Then
                z0 = -SezioneFase.bsup / 2.0#
                y0 = SezioneFase.hmet
                z1 = -SezioneFase.b1 / 2.0#
                y1 = y0 + SezioneFase.hcop
                z2 = -z1
                y2 = y1
                z3 = -z0
                y3 = y0
                vbsfile.writeline("call attr.addSectionQuad(" & Funzioni.ValW((y0 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z0 * Scale) & "," & Funzioni.ValW((y1 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z1 * Scale) & "," & Funzioni.ValW((y2 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z2 * Scale) & "," & Funzioni.ValW((y3 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z3 * Scale) & ",2,2," & I & ")")
            End If

            ' Top flange rectangle, bsup wide, from the top of the web at tinf + hwt up through
            ' tsup.
            z0 = -SezioneFase.bsup / 2.0#
            y0 = SezioneFase.tinf + SezioneFase.hwt
            z1 = z0
            y1 = y0 + SezioneFase.tsup
            z2 = -z0
            y2 = y1
            z3 = -z1
            y3 = y0
            vbsfile.writeline("call attr.addSectionQuad(" & Funzioni.ValW((y0 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z0 * Scale) & "," & Funzioni.ValW((y1 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z1 * Scale) & "," & Funzioni.ValW((y2 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z2 * Scale) & "," & Funzioni.ValW((y3 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z3 * Scale) & ",2,2," & I & ")")

            ' The web is a trapezoid: its top edge is centred on z = 0 and its bottom edge is
            ' shifted by hwt·tan(alfaw). With alfaw at 0 it is a plain rectangle twt wide.
            z0 = -SezioneFase.twt / 2.0# + SezioneFase.hwt * Math.Tan(fa)
            y0 = SezioneFase.tinf
            z1 = -SezioneFase.twt / 2.0#
            y1 = y0 + SezioneFase.hwt
            z2 = SezioneFase.twt / 2.0#
            y2 = y1
            z3 = SezioneFase.twt / 2.0# + SezioneFase.hwt * Math.Tan(fa)
            y3 = y0
            vbsfile.writeline("call attr.addSectionQuad(" & Funzioni.ValW((y0 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z0 * Scale) & "," & Funzioni.ValW((y1 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z1 * Scale) & "," & Funzioni.ValW((y2 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z2 * Scale) & "," & Funzioni.ValW((y3 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z3 * Scale) & ",2,2," & I & ")")

            ' The bottom flange carries the same shift as the web foot, so it stays centred under
            ' the web. For example, hwt of 1000 and alfaw of 45 degrees move it by about 1.0 m.
            z0 = -SezioneFase.binf / 2.0# + SezioneFase.hwt * Math.Tan(fa)
            y0 = 0.0#
            z1 = z0
            y1 = SezioneFase.tinf
            z2 = SezioneFase.binf / 2.0# + SezioneFase.hwt * Math.Tan(fa)
            y2 = y1
            z3 = z2
            y3 = y0
            vbsfile.writeline("call attr.addSectionQuad(" & Funzioni.ValW((y0 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z0 * Scale) & "," & Funzioni.ValW((y1 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z1 * Scale) & "," & Funzioni.ValW((y2 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z2 * Scale) & "," & Funzioni.ValW((y3 - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(z3 * Scale) & ",2,2," & I & ")")


            ' aggiunge le fibre
            vbsfile.writeline("call attr.addFibre(" & Chr(34) & "Fib 0 Bottom flange" & Chr(34) & "," & Funzioni.ValW((0.0# - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(SezioneFase.hwt * Math.Tan(fa) * Scale) & "," & I & ")")
            ' Fibres are written as a y relative to zG and then a z. The bottom flange fibres use
            ' the shifted z, while the top flange and slab fibres lie on z = 0.
            vbsfile.writeline("call attr.addFibre(" & Chr(34) & "Fib 1 Bottom flange" & Chr(34) & "," & Funzioni.ValW((SezioneFase.tinf - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(SezioneFase.hwt * Math.Tan(fa) * Scale) & "," & I & ")")
            vbsfile.writeline("call attr.addFibre(" & Chr(34) & "Fib 3 Top flange" & Chr(34) & "," & Funzioni.ValW(((SezioneFase.tinf + SezioneFase.hwt) - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(0.0# * Scale) & "," & I & ")")
            vbsfile.writeline("call attr.addFibre(" & Chr(34) & "Fib 4 Top flange" & Chr(34) & "," & Funzioni.ValW((SezioneFase.hmet - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(0.0# * Scale) & "," & I & ")")
            ' The slab quad and slab fibres are tied to the section's own NomeFase, not to the
            ' Phase argument, so the test depends on how each phase array labels its sections.
            If SezioneFase.NomeFase <> "Fase1" Then
                vbsfile.writeline("call attr.addFibre(" & Chr(34) & "Fib 5 Slab" & Chr(34) & "," & Funzioni.ValW(((SezioneFase.hmet + SezioneFase.hcop) - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(0.0# * Scale) & "," & I & ")")
                vbsfile.writeline("call attr.addFibre(" & Chr(34) & "Fib 6 Slab" & Chr(34) & "," & Funzioni.ValW(((SezioneFase.hmet + SezioneFase.hcop + SezioneFase.tcls) - SezioneFase.zG) * Scale) & "," & Funzioni.ValW(0.0# * Scale) & "," & I & ")")
            End If


            SezioneFase = Nothing
            ' Advances the slot so the next section's setBeam, interpolation, quads and fibres all
            ' land on the next index.
            I = I + 1


        Next idSec


        vbsfile.writeline("")
        ' Alignment and units are written once per line, after all sections. Section 0 is the
        ' reference for the top-to-top and centre-to-centre alignment.
        vbsfile.writeline("Call attr.setVerticalAlignment(" & Chr(34) & "TopToTop" & Chr(34) & ")")
        vbsfile.writeline("Call attr.setHorizontalAlignment(" & Chr(34) & "CenterToCenter" & Chr(34) & ")")
        vbsfile.writeline("Call attr.setAlignmentSection(0)")
        ' The declared units N and m match the metre values produced by Scale, so every dimension
        ' above is read as metres.
        vbsfile.writeline("call attr.applyUnits(" & Chr(34) & "N,m,kg,s,C" & Chr(34) & ",False)")

    End Sub

End Class
