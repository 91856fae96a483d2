' Writes the verification report for one composite section into an open RTF stream, choosing the
' resource culture from a language code and then emitting the report's blocks in a fixed order:
' general properties, preclassification and interaction domain, ULS checks, SLS stresses and web
' breathing, shear connection, fatigue and stiffeners. Each block is switched on by flags in the
' report options object, and the blocks that concern the concrete slab, studs or bars also need
' SezF3b.bcls greater than zero. Load combinations are passed to the writers as integer indices
' grouped in fours, each group ordered Mmax, Mmin, Vmax, Vmin: 0–3 ULS, 4–7 SLS stress, 8–11 web
' breathing, 12–15 steel and stud fatigue and 16–19 bar fatigue. The module-level RepSettings is
' replaced on every call and supplies the heading fonts, so a call must finish before settings for
' another report are passed in.
Imports System.Globalization
Imports Lorvilor.Utils.RTF
Partial Module MainRtfReport
    ''' <summary>
    ''' Module-wide helper shared by every report routine; each heading and blank line in the report
    ''' goes through its writeLine and newLine methods.
    ''' </summary>
    Public RTFUtils As New RTFUtils
    ''' <summary>
    ''' Holds the font name, size, style and justification for each title level, read for every
    ''' heading; ReportRTFNew overwrites it at the start of each call.
    ''' </summary>
    Private RepSettings As New CReportSettings

#Region "Sub Routine Report"
    ''' <summary>
    ''' Drives the whole report: it reads the flags in OpzRep and calls the section writers in a
    ''' fixed order on the same RTFfile, so the order of the blocks below is the order of the
    ''' chapters in the output. SezF3b, the last phase, is the section the checks are written for,
    ''' and its Nome becomes the report title.
    ''' </summary>
    Public Sub ReportRTFNew(ByVal iDSez As Integer, ByVal SezF1 As CSezioneFase, ByVal SezF2a As CSezioneFase, ByVal SezF2b As CSezioneFase, ByVal SezF2c As CSezioneFase, ByVal SezF3a As CSezioneFase, ByVal SezF3b As CSezioneFase, ByVal SezF2aCracked As CSezioneFase, ByVal SezF2bCracked As CSezioneFase, ByVal SezF2cCracked As CSezioneFase, ByVal SezF3aCracked As CSezioneFase, ByVal SezF3bCracked As CSezioneFase, ByVal clsPerm As CCls, ByVal clsRit As CCls, ByVal AccCarp As CAcciaioCarpenteria, ByVal AccOrd As CAcciaioOrdinario, ByVal AccPioli As CAccPioli, ByVal Ltot As Double, ByVal RTFfile As System.IO.StreamWriter, ByVal OpzRep As COpzioniReport, ByVal PBar As ToolStripProgressBar, ByVal inpLanguage As Integer, ByVal RefAppPath As String, ByVal InpRepSettings As CReportSettings, Optional ByVal IsAddTensionStiffening As Boolean = False)

        ' counters
        Dim IDMain As Integer
        ' Loop index for the ULS group, where the combination index equals the flag position 0–3.
        Dim IDVerb As Integer
        ' Offset subtracted from IDMain so that each group of four combination indices maps back
        ' onto flag positions 0–3.
        Dim ID As Integer

        ' parameters SLE stress
        Dim IsVertStiffMax(3) As Boolean
        ' parameters stud fatigue
        Dim IsPioliFatica(3) As Boolean

        ' Reused for each localized heading string before it is written.
        Dim StrVerb As String

        ' These three flags decide which material blocks FatigueGeneralData prints.
        Dim IsStud As Boolean
        Dim IsCarp As Boolean
        Dim IsReinf As Boolean

        ' Later headings in this call read RepSettings, so it must be assigned before anything is
        ' written.
        RepSettings = InpRepSettings

        ' en-GB is the fallback: a language code other than 0, 1 or 2 leaves it in place and
        ' English resources are used.
        Dim MyCultInfo As CultureInfo = CultureInfo.GetCultureInfo("en-GB")

        Select Case inpLanguage
            Case 0
                MyCultInfo = CultureInfo.GetCultureInfo("it-IT")
            Case 1
                MyCultInfo = CultureInfo.GetCultureInfo("fr-FR")
            Case 2
                MyCultInfo = CultureInfo.GetCultureInfo("en-GB")
        End Select

#Region "Properties"
        ' Propieta generali ###########################################################
        RTFUtils.writeLine(RTFfile, My.Resources.ResourceManager.GetString("RtfMainPropStr_41", MyCultInfo) + SezF3b.Nome, RepSettings.Title1_FontName, RepSettings.Title1_FontSize, RepSettings.Title1_FontStyle, RepSettings.Title1_Justify, True, True)
        ' A blank line follows every heading written in this routine, except the stiffener chapter
        ' heading.
        RTFUtils.newLine(RTFfile)

        If OpzRep.IsCarattGenerali = True Then
            ' Only SezF3b and SezF3bCracked are passed among the later phases; the other phase
            ' sections are not needed for the general properties.
            MainProperties(RTFfile, MyCultInfo, SezF1, SezF2a, SezF2b, SezF2c, SezF3b, SezF3bCracked, RefAppPath)
        End If

#Region "Preclassification and interaction domain"
        ' Both checks depend only on the final section SezF3b and its options, not on a load
        ' combination.
        If OpzRep.IsPreclassificazione Then PreClassification(RTFfile, MyCultInfo, SezF3b)
        If OpzRep.IsDominio Then InteractionDiagram(RTFfile, MyCultInfo, SezF3b)
#End Region
#Region "SLU verifications"
        ' The flag positions follow the combination indices passed to the ULS writers: 0 Mmax, 1
        ' Mmin, 2 Vmax, 3 Vmin.
        Dim IsVerbMax(3) As Boolean
        IsVerbMax(0) = OpzRep.IsVerificheSLU_Mmax
        IsVerbMax(1) = OpzRep.IsVerificheSLU_Mmin
        IsVerbMax(2) = OpzRep.IsVerificheSLU_Vmax
        IsVerbMax(3) = OpzRep.IsVerificheSLU_Vmin

        For IDVerb = 0 To 3
            If IsVerbMax(IDVerb) Then
                ' For each enabled combination the class and flexure check comes first, then the
                ' gross-section stresses, then the effective section if needed, then shear.
                SLUClassFlex(RTFfile, MyCultInfo, IDVerb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3aCracked, SezF3b)

                SLUGrossSectionStress(RTFfile, MyCultInfo, IDVerb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm)

                ' The effective-section part is written only when the section is not marked as
                ' unloaded in flexure for this combination and it is either class 4 or shear lag
                ' is active at ULS. Example: class 3 with IsShearLag_SLU true still prints it,
                ' while class 4 with IsSezScaricaFlex true does not.
                If SezF3b.VerComb(IDVerb).IsSezScaricaFlex = False And (SezF3b.VerComb(IDVerb).Classe = 4 Or SezF3b.IsShearLag_SLU = True) Then
                    StrVerb = My.Resources.ResourceManager.GetString("RtfEffectiveStress_00", MyCultInfo)
                    RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
                    RTFUtils.newLine(RTFfile)
                    ' EffectiveGeometry comes before SLUEffectiveSectionStress so that the
                    ' geometry appears in the report ahead of the stresses computed on it.
                    EffectiveGeometry(RTFfile, MyCultInfo, IDVerb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm)

                    SLUEffectiveSectionStress(RTFfile, MyCultInfo, IDVerb, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm)
                End If
                'Check shear (NOTE: it's done here because of the creep coefficient determination in ShearCalc)
                Call Shear(RefAppPath, RTFfile, MyCultInfo, IDVerb, SezF3b, SezF3bCracked)

            End If
        Next

#End Region
#Region "SLS verifications"
        Dim IsTensMax(3) As Boolean
        ' The SLS stress combinations are numbered 4–7, so subtracting 4 picks the matching flag.
        ' Example: IDMain 6 reads IsTensMax(2), the Vmax option.
        ID = 4
        IsTensMax(0) = OpzRep.IsTensioniSLS_Mmax
        IsTensMax(1) = OpzRep.IsTensioniSLS_Mmin
        IsTensMax(2) = OpzRep.IsTensioniSLS_Vmax
        IsTensMax(3) = OpzRep.IsTensioniSLS_Vmin
        For IDMain = 4 To 7
            If IsTensMax(IDMain - ID) Then
                ' IsAddTensionStiffening is forwarded only to the SLS stress writer; it defaults
                ' to False when the caller omits it.
                SLESectionStress(RTFfile, MyCultInfo, IDMain, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm, IsAddTensionStiffening)
            End If
        Next
        ' Web breathing uses combinations 8–11, so the offset becomes 8. Example: IDMain 11 reads
        ' IsVertStiffMax(3), the Vmin option.
        ID = 8
        IsVertStiffMax(0) = OpzRep.IsWebBreathingSLS_Mmax
        IsVertStiffMax(1) = OpzRep.IsWebBreathingSLS_Mmin
        IsVertStiffMax(2) = OpzRep.IsWebBreathingSLS_Vmax
        IsVertStiffMax(3) = OpzRep.IsWebBreathingSLS_Vmin
        For IDMain = 8 To 11
            If IsVertStiffMax(IDMain - ID) Then
                SLEWebBreathing(RTFfile, MyCultInfo, IDMain, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm)
            End If
        Next
#End Region

#End Region

        ' segments
        If SezF3b.bcls > 0 AndAlso (OpzRep.IsPioliCalcElastico_Mmax Or OpzRep.IsPioliCalcElastico_Mmin Or OpzRep.IsPioliCalcElastico_Vmax Or OpzRep.IsPioliCalcElastico_Vmin Or OpzRep.IsPioliRitVarTerm) Then
#Region "SHEAR CONNECTION"
            ' This block is reached only when the section has a concrete width bcls greater than
            ' zero and at least one elastic stud option or the deck-end option is set. The stud
            ' chapter heading and the general stud data are written before any of the individual
            ' checks.
            StrVerb = My.Resources.ResourceManager.GetString("RtfStuds_01", MyCultInfo)
            RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
            RTFUtils.newLine(RTFfile)
            MainDataStuds(RTFfile, MyCultInfo, SezF3b, AccPioli, clsPerm)

            If OpzRep.IsPioliCalcElastico_Mmax Or OpzRep.IsPioliCalcElastico_Mmin Or OpzRep.IsPioliCalcElastico_Vmax Or OpzRep.IsPioliCalcElastico_Vmin Then
                ' The elastic checks are written twice under two subheadings: first with
                ' combinations 0–3 and True as the last argument, then with 4–7 and False.
                StrVerb = My.Resources.ResourceManager.GetString("RtfStuds_19", MyCultInfo)
                RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
                RTFUtils.newLine(RTFfile)

                If OpzRep.IsPioliCalcElastico_Mmax Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 0, AccPioli, True)
                If OpzRep.IsPioliCalcElastico_Mmin Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 1, AccPioli, True)
                If OpzRep.IsPioliCalcElastico_Vmax Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 2, AccPioli, True)
                If OpzRep.IsPioliCalcElastico_Vmin Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 3, AccPioli, True)

                ' calcolo plastico
                If OpzRep.IsPioliCalcPlast AndAlso SezF3b.VerComb(1).Classe < 3 And SezF3b.LSelSpl > 0 Then
                    ' The plastic stud check is added only when its option is set, combination 1
                    ' (the Mmin flag position) is class 1 or 2 and LSelSpl is positive. It is
                    ' written between the two groups of elastic checks.
                    StudsPlasticCheck(RTFfile, MyCultInfo, RefAppPath, SezF3b)
                End If

                StrVerb = My.Resources.ResourceManager.GetString("RtfStuds_20", MyCultInfo)
                RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
                RTFUtils.newLine(RTFfile)
                ' The second group reuses the ULS flags to choose combinations 4–7, so no separate
                ' SLS stud options are read.
                If OpzRep.IsPioliCalcElastico_Mmax Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 4, AccPioli, False)
                If OpzRep.IsPioliCalcElastico_Mmin Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 5, AccPioli, False)
                If OpzRep.IsPioliCalcElastico_Vmax Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 6, AccPioli, False)
                If OpzRep.IsPioliCalcElastico_Vmin Then StudsElastiCheck(RTFfile, MyCultInfo, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, 7, AccPioli, False)
            End If
#End Region
            ' X and Ltot are scaled by 1000 before being compared with bcls. CondBeff1 holds near
            ' the start of the member: with X = 0.5 and bcls = 2000, 500 <= 2000 is true.
            Dim CondBeff1 As Boolean = (SezF3b.X * 1000) <= SezF3b.bcls
            Dim CondBeff2 As Boolean
            ' CondBeff2 tests the far end using Ltot and depends on the shared
            ' FormPrincipale.SezCarattBeff list being non-empty. Example: with Ltot = 30, X = 29
            ' and bcls = 2000, 29000 >= 28000 is true.
            If FormPrincipale.SezCarattBeff.Count > 0 Then CondBeff2 = (SezF3b.X * 1000) >= (Ltot * 1000 - SezF3b.bcls) Else CondBeff2 = False
            ' The deck-end stud check is written only for a section within bcls of either end.
            If OpzRep.IsPioliRitVarTerm = True And (CondBeff1 Or CondBeff2) Then StudsDeckEnds(RTFfile, MyCultInfo, SezF2b, SezF3a, AccPioli, True)

        End If

#Region "Fatigue"
        ' Each entry is true if any fatigue check is on for that combination. Steel fatigue counts
        ' even without a slab, while the stud and bar options count only when bcls is greater than
        ' zero.
        IsPioliFatica(0) = (OpzRep.IsPioliFatica_Mmax And SezF3b.bcls > 0) Or OpzRep.IsCarpenteriaFatica_Mmax Or (OpzRep.IsArmatureFatica_Mmax And SezF3b.bcls > 0)
        IsPioliFatica(1) = (OpzRep.IsPioliFatica_Mmin And SezF3b.bcls > 0) Or OpzRep.IsCarpenteriaFatica_Mmin Or (OpzRep.IsArmatureFatica_Mmin And SezF3b.bcls > 0)
        IsPioliFatica(2) = (OpzRep.IsPioliFatica_Vmax And SezF3b.bcls > 0) Or OpzRep.IsCarpenteriaFatica_Vmax Or (OpzRep.IsArmatureFatica_Vmax And SezF3b.bcls > 0)
        IsPioliFatica(3) = (OpzRep.IsPioliFatica_Vmin And SezF3b.bcls > 0) Or OpzRep.IsCarpenteriaFatica_Vmin Or (OpzRep.IsArmatureFatica_Vmin And SezF3b.bcls > 0)

        If IsPioliFatica(0) Or IsPioliFatica(1) Or IsPioliFatica(2) Or IsPioliFatica(3) Then
            ' A single fatigue chapter heading is written when any of the four combinations has a
            ' fatigue check enabled.
            StrVerb = My.Resources.ResourceManager.GetString("RtfFatigue_00", MyCultInfo)
            RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
            RTFUtils.newLine(RTFfile)
        End If

        Dim IsCarpVerbMax(3) As Boolean
        Dim IsPioliVerbMax(3) As Boolean
        Dim IsReinfVerbMax(3) As Boolean
        ' These per-material arrays apply the same bcls rule as above but keep the materials
        ' apart, so that the loops below can choose the label and the combination range.
        IsCarpVerbMax(0) = OpzRep.IsCarpenteriaFatica_Mmax
        IsCarpVerbMax(1) = OpzRep.IsCarpenteriaFatica_Mmin
        IsCarpVerbMax(2) = OpzRep.IsCarpenteriaFatica_Vmax
        IsCarpVerbMax(3) = OpzRep.IsCarpenteriaFatica_Vmin
        IsPioliVerbMax(0) = OpzRep.IsPioliFatica_Mmax And SezF3b.bcls > 0
        IsPioliVerbMax(1) = OpzRep.IsPioliFatica_Mmin And SezF3b.bcls > 0
        IsPioliVerbMax(2) = OpzRep.IsPioliFatica_Vmax And SezF3b.bcls > 0
        IsPioliVerbMax(3) = OpzRep.IsPioliFatica_Vmin And SezF3b.bcls > 0
        IsReinfVerbMax(0) = OpzRep.IsArmatureFatica_Mmax And SezF3b.bcls > 0
        IsReinfVerbMax(1) = OpzRep.IsArmatureFatica_Mmin And SezF3b.bcls > 0
        IsReinfVerbMax(2) = OpzRep.IsArmatureFatica_Vmax And SezF3b.bcls > 0
        IsReinfVerbMax(3) = OpzRep.IsArmatureFatica_Vmin And SezF3b.bcls > 0


        For IDMain = 12 To 15

            ' Combinations 12–15 produce one set of forces and stresses shared by the steel and
            ' stud fatigue checks.
            If IsCarpVerbMax(IDMain - 12) Or IsPioliVerbMax(IDMain - 12) Then
                Dim strSection As String = ""
                If IsCarpVerbMax(IDMain - 12) And IsPioliVerbMax(IDMain - 12) = False Then strSection = My.Resources.ResourceManager.GetString("RtfSectionStress_47", MyCultInfo)
                ' When both steel and stud fatigue are enabled this assignment replaces the
                ' steel-only label, so the stud label is printed.
                If IsPioliVerbMax(IDMain - 12) Then strSection = My.Resources.ResourceManager.GetString("RtfSectionStress_45", MyCultInfo)
                WriteForceMoments(RTFfile, MyCultInfo, IDMain, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3aCracked, SezF3b, True, strSection)
                SectionStress(RTFfile, MyCultInfo, IDMain, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm, True, True, True, strSection, True, False)
            End If
        Next
        For IDMain = 16 To 19
            If IsReinfVerbMax(IDMain - 16) Then
                ' The bar fatigue combinations 16–19 get their own force and stress tables with
                ' the reinforcement label.
                Dim strSection As String = My.Resources.ResourceManager.GetString("RtfSectionStress_46", MyCultInfo)
                WriteForceMoments(RTFfile, MyCultInfo, IDMain, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3aCracked, SezF3b, True, strSection)
                SectionStress(RTFfile, MyCultInfo, IDMain, SezF1, SezF2a, SezF2b, SezF2c, SezF3a, SezF3b, SezF2aCracked, SezF2bCracked, SezF2cCracked, SezF3aCracked, SezF3bCracked, clsPerm, True, True, True, strSection, True, False)
            End If
        Next

        ' IsCarp below also becomes true when IsStud is true, so the general fatigue data is
        ' written whenever any steel or stud fatigue check is on.
        IsStud = (OpzRep.IsPioliFatica_Mmax Or OpzRep.IsPioliFatica_Mmin Or OpzRep.IsPioliFatica_Vmax Or OpzRep.IsPioliFatica_Vmin) And SezF3b.bcls > 0

        ' carpenteria fatica
        IsCarp = (OpzRep.IsCarpenteriaFatica_Mmax Or OpzRep.IsCarpenteriaFatica_Mmin Or OpzRep.IsCarpenteriaFatica_Vmax Or OpzRep.IsCarpenteriaFatica_Vmin) Or IsStud
        ' Bar fatigue data is requested only for sections with a slab, mirroring IsReinfVerbMax.
        IsReinf = (OpzRep.IsArmatureFatica_Mmax Or OpzRep.IsArmatureFatica_Mmin Or OpzRep.IsArmatureFatica_Vmax Or OpzRep.IsArmatureFatica_Vmin) And SezF3b.bcls > 0

        ' The three flags are passed on so that FatigueGeneralData can choose which material
        ' properties to print.
        If IsCarp Or IsCarp Or IsReinf Then FatigueGeneralData(RTFfile, MyCultInfo, SezF3b, AccCarp, AccPioli, AccOrd, IsCarp, IsStud, IsReinf)

        If OpzRep.IsCarpenteriaFatica_Mmax Or OpzRep.IsCarpenteriaFatica_Mmin Or OpzRep.IsCarpenteriaFatica_Vmax Or OpzRep.IsCarpenteriaFatica_Vmin Then
            StrVerb = My.Resources.ResourceManager.GetString("RtfFatigue_10", MyCultInfo)
            RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
            RTFUtils.newLine(RTFfile)
        End If

        ' The steel detail checks use the fatigue combination indices 12–15 with the ordering
        ' Mmax, Mmin, Vmax, Vmin.
        If OpzRep.IsCarpenteriaFatica_Mmax Then FatigueSteelDetailCheck(RTFfile, MyCultInfo, 12, SezF3b, AccCarp, AccPioli)
        If OpzRep.IsCarpenteriaFatica_Mmin Then FatigueSteelDetailCheck(RTFfile, MyCultInfo, 13, SezF3b, AccCarp, AccPioli)
        If OpzRep.IsCarpenteriaFatica_Vmax Then FatigueSteelDetailCheck(RTFfile, MyCultInfo, 14, SezF3b, AccCarp, AccPioli)
        If OpzRep.IsCarpenteriaFatica_Vmin Then FatigueSteelDetailCheck(RTFfile, MyCultInfo, 15, SezF3b, AccCarp, AccPioli)

        ' Without a slab the whole stud and bar fatigue part is skipped, including its
        ' subheadings.
        If SezF3b.bcls > 0 Then
            ' pioli fatica
            If OpzRep.IsPioliFatica_Mmax Or OpzRep.IsPioliFatica_Mmin Or OpzRep.IsPioliFatica_Vmax Or OpzRep.IsPioliFatica_Vmin Then
                StrVerb = My.Resources.ResourceManager.GetString("RtfFatigue_32", MyCultInfo)
                RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
                RTFUtils.newLine(RTFfile)
            End If

            ' Stud fatigue receives the same combination indices 12–15 as the steel detail checks.
            If OpzRep.IsPioliFatica_Mmax Then FatigueStuds(RTFfile, MyCultInfo, 12, SezF3b, AccCarp, AccPioli)
            If OpzRep.IsPioliFatica_Mmin Then FatigueStuds(RTFfile, MyCultInfo, 13, SezF3b, AccCarp, AccPioli)
            If OpzRep.IsPioliFatica_Vmax Then FatigueStuds(RTFfile, MyCultInfo, 14, SezF3b, AccCarp, AccPioli)
            If OpzRep.IsPioliFatica_Vmin Then FatigueStuds(RTFfile, MyCultInfo, 15, SezF3b, AccCarp, AccPioli)

            ' armature fatica
            If OpzRep.IsArmatureFatica_Mmax Or OpzRep.IsArmatureFatica_Mmin Or OpzRep.IsArmatureFatica_Vmax Or OpzRep.IsArmatureFatica_Vmin Then
                StrVerb = My.Resources.ResourceManager.GetString("RtfBarsFatig01", MyCultInfo)
                RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title3_FontName, RepSettings.Title3_FontSize, RepSettings.Title3_FontStyle, RepSettings.Title3_Justify, True, True)
                RTFUtils.newLine(RTFfile)
            End If

            ' Bar fatigue uses combinations 16–19 and also receives SezF3bCracked.
            If OpzRep.IsArmatureFatica_Mmax Then FatigueBars(RTFfile, MyCultInfo, AccOrd, 16, SezF3b, SezF3bCracked)
            If OpzRep.IsArmatureFatica_Mmin Then FatigueBars(RTFfile, MyCultInfo, AccOrd, 17, SezF3b, SezF3bCracked)
            If OpzRep.IsArmatureFatica_Vmax Then FatigueBars(RTFfile, MyCultInfo, AccOrd, 18, SezF3b, SezF3bCracked)
            If OpzRep.IsArmatureFatica_Vmin Then FatigueBars(RTFfile, MyCultInfo, AccOrd, 19, SezF3b, SezF3bCracked)

        End If
#End Region

#Region "Stiffeners"
        ' Unlike the other headings, no blank line is written here; each stiffener block below
        ' writes its own newLine first.
        If OpzRep.IsLongStiff Or OpzRep.IsVertStiff_Mmax Or OpzRep.IsVertStiff_Mmin Or OpzRep.IsVertStiff_Vmax Or OpzRep.IsVertStiff_Vmin Then
            StrVerb = My.Resources.ResourceManager.GetString("RtfStiffeners_0", MyCultInfo)
            RTFUtils.writeLine(RTFfile, StrVerb, RepSettings.Title2_FontName, RepSettings.Title2_FontSize, RepSettings.Title2_FontStyle, RepSettings.Title2_Justify, True, True)
        End If

        If OpzRep.IsLongStiff Then
            With SezF3b
                ' The longitudinal stiffener block is written only when at least one of the six
                ' web or flange stiffener sides is flagged for checking.
                If .IsWebStiffSXtoCheck Or .IsWebStiffDXtoCheck Or .IsFlangeStiffTopSXtoCheck Or .IsFlangeStiffTopDXtoCheck Or .IsFlangeStiffBotSXtoCheck Or .IsFlangeStiffBotDXtoCheck Then
                    RTFUtils.newLine(RTFfile)
                    WriteLTBStiff(RTFfile, MyCultInfo, RefAppPath, SezF3b, True)
                End If
            End With
        End If

        If OpzRep.IsVertStiff_Mmax Or OpzRep.IsVertStiff_Mmin Or OpzRep.IsVertStiff_Vmax Or OpzRep.IsVertStiff_Vmin Then
            RTFUtils.newLine(RTFfile)
            ' The same LTB writer is called with False for the vertical stiffeners, and the
            ' minimum inertia check follows it, once for all combinations.
            WriteLTBStiff(RTFfile, MyCultInfo, RefAppPath, SezF3b, False)
            RTFUtils.newLine(RTFfile)
            WriteIstminVStiff(RTFfile, MyCultInfo, RefAppPath, SezF3b)
        End If

        ' The strength check is then written separately for each enabled combination, using
        ' indices 0–3 for Mmax, Mmin, Vmax and Vmin.
        If OpzRep.IsVertStiff_Mmax Then WriteVStiffStrenght(RTFfile, MyCultInfo, RefAppPath, SezF3b, 0)
        If OpzRep.IsVertStiff_Mmin Then WriteVStiffStrenght(RTFfile, MyCultInfo, RefAppPath, SezF3b, 1)
        If OpzRep.IsVertStiff_Vmax Then WriteVStiffStrenght(RTFfile, MyCultInfo, RefAppPath, SezF3b, 2)
        If OpzRep.IsVertStiff_Vmin Then WriteVStiffStrenght(RTFfile, MyCultInfo, RefAppPath, SezF3b, 3)

#End Region
    End Sub
#End Region

End Module
