Partial Public Class FormEsportaSezioniLorvilor
    Inherits System.Windows.Forms.Form

    Private Sub Lorvilor19CreateGeometricLine(ByVal vbsfile As Object, ByVal Sezione As CSezioneFase, ByVal NomeConcio As String, Optional ByVal IsUncracked As Boolean = True)
        With Sezione
            ' Multiplies every exported length before the script applies kul, so a bsup of 400 is
            ' written as 0.4*kul.
            Dim kview As Double = 0.001
            Dim alfa_rad As Double = .alfaw * Math.PI / 180.0
            If IsUncracked Then
                'creo sezione non cracked
                vbsfile.writeline("kul=Database.getModelUnits.getLengthFactor()")
                vbsfile.writeline("set attr = database.createParametricSection(""" & NomeConcio & """)")
                vbsfile.writeline("Call attr.setType(""I (Unequal Flange)"")")
                ' Redim names(6) gives seven slots, 0 to 6, one for each of the seven dimensions
                ' set below.
                vbsfile.writeline("redim names(6)")
                vbsfile.writeline("redim values(6)")
                vbsfile.writeline("names(0) =""Bt""")
                vbsfile.writeline("values(0) =" & ValW(.bsup * kview) & "*kul")
                vbsfile.writeline("names(1) =""Bb""")
                vbsfile.writeline("values(1) =" & ValW(.binf * kview) & "*kul")
                vbsfile.writeline("names(2) =""D""")
                vbsfile.writeline("values(2) =" & ValW(.hmet * kview) & "*kul")
                vbsfile.writeline("names(3) =""tft""")
                vbsfile.writeline("values(3) =" & ValW(.tsup * kview) & "*kul")
                vbsfile.writeline("names(4) =""tfb""")
                vbsfile.writeline("values(4) =" & ValW(.tinf * kview) & "*kul")
                vbsfile.writeline("names(5) =""tw""")
                vbsfile.writeline("values(5) =" & ValW(.twr * kview) & "*kul")
                vbsfile.writeline("names(6) =""r""")
                vbsfile.writeline("values(6) =0")
                vbsfile.writeline("Call attr.setDimensions(names, values)")
                vbsfile.writeline("Erase names")
                vbsfile.writeline("Erase values")
                vbsfile.writeline("set attr = nothing")
            End If

            'Create GeometricLine and set attributes
            If IsUncracked Then
                vbsfile.writeline("set attr= database.createGeometricLine(""" & NomeConcio & """)")
            Else
                vbsfile.writeline("set attr= database.createGeometricLine(""" & NomeConcio & "_cracked" & """)")
            End If
            ' The generated script must already define elementType and AnalysisCategory, because
            ' this code writes them as bare variable names.
            vbsfile.writeline("Call attr.setValue(""elementType"", elementType)")
            vbsfile.writeline("Call attr.setBridgeDeckSection(""Girder with slab"", ""Composite"")")
            If IsUncracked Then
                vbsfile.writeline("Call attr.setSlabTreatment(""Uncracked - gross section"")")
            Else
                vbsfile.writeline("Call attr.setSlabTreatment(""Cracked in tension"")")
            End If
            vbsfile.writeline(" Call attr.setTorsionConstant(""Sum slab and girder"", ""None (use St Venant)""," & CStr(0) & ")")
            Dim IsHC As Boolean = .IsCalcCoppella 'se coppella e HC utilizzo tutta l'area dell'impalcato
            ' CStr on a Boolean yields True or False, which are valid VBScript literals.
            vbsfile.writeline("Call attr.setIncludeHaunchMaterial(" & CStr(IsHC) & ")")
            vbsfile.writeline("Call attr.setIncludeGirderStiffeners(False)")

            ' With OptIsEcc0 checked, no bridge deck eccentricity call is written and ez0 is zero.
            If Not OptIsEcc0.Checked Then
                If OptIsEccPMS_G.Checked Then
                    'imposta eccentricità come dalala luce
                    vbsfile.writeline("Call attr.setAllowBridgeDeckEccentricity(True)")
                    ' Writes the vertical alignment as the negated difference of the two fields,
                    ' so an EccESTR_G of 500 and a zGAcls of 200 become -0.3*kul.
                    vbsfile.writeline("Call attr.setVerticalAlignment(" & ValW(-(.EccESTR_G - .zGAcls) * kview) & "*kul)")
                Else
                    vbsfile.writeline("Call attr.setAllowBridgeDeckEccentricity(False)")
                End If
            End If
            ' The library and section names stay NomeConcio even for the cracked line, so both
            ' lines share the one parametric section.
            vbsfile.writeline("Call attr.setFromLibrary(""Utilities"",""""," & """" & NomeConcio & """" & ", 0, 0, 0)")
            vbsfile.writeline("Call attr.setValue(""ez0""," & ValW(If(OptIsEcc0.Checked, 0.0, .EccESTR_G) * kview) & "*kul, 0)")

            vbsfile.writeline("Call attr.setSectionName(""" & NomeConcio & """,0)")
            vbsfile.writeline("Call attr.setInterpolation(""Constant"", 0.0, 0)")

            ' The third argument is half the slab width minus bclsSX, so a bcls of 12000 and a
            ' bclsSX of 5000 give 1*kul.
            vbsfile.writeline("Call attr.addBridgeDeckSlabB(" & ValW(.bcls * kview) & "*kul," & ValW(.tcls * kview) & "*kul," & ValW((.bcls / 2 - .bclsSX) * kview) & "*kul," & ValW(.b1 * kview) & "*kul," & ValW(.hcop * kview) & "*kul," & CStr(-1) & "," & CStr(0) & "," & CStr(0) & ")")
            'armature
            vbsfile.writeline("Call attr.setBridgeDeckReinforcement(" & ValW(.Fisup * kview) & "*kul," & ValW(.Fiinf * kview) & "*kul," & ValW(.pbsup * kview) & "*kul," & ValW(.pbinf * kview) & "*kul," & ValW(.csup * kview) & "*kul," & ValW(.cinf * kview) & "*kul)")
            'veriche
            vbsfile.writeline("Call attr.setAnalysisCategory(AnalysisCategory)")
        End With
    End Sub

End Class
