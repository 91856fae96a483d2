' Validation routines for segment geometry, steel plate thickness limits, concrete and steel
' material data and bolted connection layouts, plus a number-formatting helper and a stress
' threshold test. Each Check routine reports problems the same way: it appends one tab-indented
' line per failed rule to the ElencoErrori string passed ByRef and sets the passed ByRef flag to
' False. The flags are only ever set to False and never back to True, so the caller must set them
' to True first and can run several checks on the same flag and string to collect every error in
' one pass. IsAllSegmentsOnlySteel returns a Boolean of the same kind CheckAcciaio takes as
' IsOnlySteelSect, where True skips the reinforcing steel and stud checks.
Imports System.Math
Partial Module Service

#Region "Funzioni Generiche"

    Function Allinea(ByVal k, ByVal dv, ByVal n)
        ' Formats k with dv decimals and no digit grouping, so 1234.5 with dv = 2 becomes
        ' "1234.50" rather than "1,234.50".
        Dim k_dv As Object = FormatNumber(k, dv, , , TriState.False)
        Dim i As Object
        If Abs(k) > 1 Then
            ' Counts the integer digits of k from its base-10 logarithm; for k = 250, Log10 is
            ' about 2.40, Int gives 2 and i becomes 3.
            i = Int(Math.Log(Math.Abs(k)) / Math.Log(10)) + 1
        Else
            i = 1
        End If
        ' A minus sign takes one more character, so -250 gives i = 4.
        If k < 0 Then
            i = i + 1
        End If
        For j = 1 To (n - i - 1) - dv
        Next
        ' The result is the string formatted on the first line of the function.
        Allinea = k_dv
    End Function
    ''' <summary>
    ''' Returns True unless some segment has a nonzero value in its StringaElencobcls list; an empty
    ''' Concio list also gives True.
    ''' </summary>
    Public Function IsAllSegmentsOnlySteel(ByVal Concio As List(Of CSezioneFase)) As Boolean
        Dim IsOnlySteel As Boolean = True
        ' Check if there are any connecrete segments
        For i = 0 To Concio.Count - 1
            ' Split on an empty string gives one empty element, which is why the length test below
            ' guards the CDbl loop.
            Dim snum As Object = Split(Concio(i).StringaElencobcls, SepStr)

            ' An empty list is not examined. Any non-numeric entry in a non-empty list makes CDbl
            ' throw.
            If Len(Concio(i).StringaElencobcls) > 0 Then
                For j = 0 To UBound(snum)
                    ' One nonzero entry is enough: entries 0 and 300 give False, while entries 0
                    ' and 0 leave the result True.
                    If CDbl(snum(j)) <> 0 Then
                        IsOnlySteel = False
                    End If
                Next
            End If
        Next
        IsAllSegmentsOnlySteel = IsOnlySteel
    End Function
    Public Sub CheckGeometricData(ByVal Concio As List(Of CSezioneFase), ByVal StrngLuci As String, ByRef ControlliDiCoerenza As Boolean, ByRef ElencoErrori As String)
        ' Verifiche di coerenza preliminari
        Dim LuciLength As Double = 0.0

        ' Total span length is the sum of the StrngLuci entries, e.g. 30 and 40 give 70; it must
        ' be known before the loop because the abscissa check at the end of each segment compares
        ' against it.
        If Len(StrngLuci) > 0 Then
            Dim svett1 As Object = Split(StrngLuci, SepStr)
            For k = 0 To UBound(svett1)
                LuciLength = LuciLength + CDbl(svett1(k))
            Next
        End If

        ' Controllo delle sezioni
        For i = 0 To Concio.Count - 1
            With Concio(i)
                ' Both lists are split again for every segment; an empty StringaElencohmet or
                ' StringaElencobcls yields a single empty element, and converting it to Double on
                ' the next lines throws.
                Dim shmet As Object = Split(.StringaElencohmet, SepStr)
                Dim sbcls As Object = Split(.StringaElencobcls, SepStr)

                ' minA starts from the first entry and the loop below lowers it to the smallest
                ' value in the list; with a single entry the loop is skipped and that entry is the
                ' minimum.
                Dim minA As Double = shmet(0)
                If UBound(shmet) > 0 Then
                    For j = 0 To UBound(shmet)
                        If CDbl(shmet(j)) < minA Then
                            minA = shmet(j)
                        End If
                    Next
                End If
                ' minB is found the same way from the StringaElencobcls list, so the width test
                ' below is made against its smallest entry.
                Dim minB As Double = sbcls(0)
                If UBound(sbcls) > 0 Then
                    For j = 0 To UBound(sbcls)
                        If CDbl(sbcls(j)) < minB Then
                            minB = sbcls(j)
                        End If
                    Next
                End If

                Dim tinf As Double = .tinf
                Dim tsup As Double = .tsup
                Dim h1 As Double = .h1
                Dim h2 As Double = .h2

                If .b1 > minB Then ' la larghezza della piastra inferiore non può essere superiore a quella dell'anima
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg37 & vbLf
                End If

                ' The two flange thicknesses must be strictly less than minA: tsup = 40 and tinf =
                ' 60 against minA = 100 fail because 100 >= 100.
                If (tsup + tinf >= minA) Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg38 & vbLf
                End If

                ' When both h1 and h2 are set, h1 must be strictly below h2; equal values are
                ' rejected.
                If h1 > 0 And h2 > 0 Then ' caso di conci con irrigidimenti presenti
                    If h1 >= h2 Then
                        ControlliDiCoerenza = False
                        ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg39 & vbLf
                    End If
                End If

                ' h2 is accepted only together with a nonzero h1, so h1 = 0 and h2 = 150 is
                ' reported.
                If h1 = 0 And h2 > 0 Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg40 & vbLf
                End If
                ' Both heights must stay below minA minus the bottom flange thickness; with minA =
                ' 1200 and tinf = 50, h1 = 1150 already fails.
                If h1 >= minA - tinf Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg41 & vbLf
                End If
                If h2 >= minA - tinf Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg42 & vbLf
                End If
                If h1 > 0 Then ' caso di conci con irrigidimenti longitudinali presenti
                    ' The error fires only when all four products are zero, so any one side with
                    ' both a width and a thickness is enough; VB And evaluates every term here.
                    If .bsldx * .tbsldx = 0 And .hsldx * .thsldx = 0 And .bslsx * .tbslsx = 0 And .hslsx * .thslsx = 0 Then
                        ControlliDiCoerenza = False
                        ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg43 & vbLf
                    End If
                End If

                ' Stud diameter and height are required only when a stud count per metre is given;
                ' each missing value adds its own message.
                If .NPioliMetro > 0 Then
                    If .dPioli = 0 Then
                        ControlliDiCoerenza = False
                        ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg44 & vbLf
                    End If
                    If .hPioli = 0 Then
                        ControlliDiCoerenza = False
                        ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg45 & vbLf
                    End If
                End If
                ' Check Top Flange plate
                If .IsApplyAdvOptTopFlange Then
                    Dim bL As Double = .TopFlangeSX.b
                    Dim bR As Double = .TopFlangeDX.b
                    ' The left and right plate widths must add up to bsup within 0.1: with bsup =
                    ' 600, widths 300 and 299.95 pass, while 300 and 299.8 differ by 0.2 and fail.
                    If Math.Abs(.bsup - (bL + bR)) > 0.1 Then
                        ControlliDiCoerenza = False
                        ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg47 & vbLf
                    End If
                End If
                ' Check Bottom Flange plate
                If .IsApplyAdvOptBottomFlange Then
                    Dim bL As Double = .BottomFlangeSX.b
                    Dim bR As Double = .BottomFlangeDX.b
                    ' Same rule for the bottom flange, comparing binf with the sum of the two
                    ' bottom plate widths.
                    If Math.Abs(.binf - (bL + bR)) > 0.1 Then
                        ControlliDiCoerenza = False
                        ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg48 & vbLf
                    End If
                End If
                ' Opzione "Calcolo coeff. riduttivo Teorema Lagrange"
                If .IsLam1AutoCalc And Len(StrngLuci) = 0 Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg53 & vbLf
                End If

                If Len(StrngLuci) > 0 Then
                    Dim sXX As Object = Split(.StringaElencoAscisse, SepStr)
                    Dim sYY As Object = Split(.StringaElencoSezioni, SepStr)
                    If .IsLam1AutoCalc Then
                        ' sYY(j) is read with the same index as sXX(j), so the section list must
                        ' have at least as many entries as the abscissa list.
                        For j = 0 To UBound(sXX)
                            If CDbl(sXX(j)) > LuciLength Then
                                ControlliDiCoerenza = False
                                ' Message example: abscissa 72.5 against spans totalling 70
                                ' reports X=72.5 > Ltot=70, both rounded to 3 decimals.
                                ElencoErrori &= vbTab & .Nome & "_" & sYY(j) & ": X=" & Math.Round(CDbl(sXX(j)), 3) & "> Ltot=" & Math.Round(LuciLength, 3) & " " & My.Resources.Service_Msg54 & vbLf
                            End If
                        Next
                    End If
                End If
            End With
        Next
        ' An empty segment list skips the loop entirely, so this separate message is the only
        ' error it produces.
        If Concio.Count = 0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg49 & vbLf
        End If

    End Sub
    Public Sub CheckStructuralSteelThickness(ByVal Concio As List(Of CSezioneFase), ByVal AccCarp As CAcciaioCarpenteria, ByRef ControlliDiCoerenza As Boolean, ByRef ElencoErrori As String)
        ' Each limit is taken with Funzioni.Min over the last entry of tmax_fy and the last entry
        ' of tmax_fu for that component; empty tables make Count - 1 equal -1 and the indexing
        ' throws.
        Dim tMaxFlangeFyFu As Double = Funzioni.Min({AccCarp.SteelTableTopFlange.tmax_fy(AccCarp.SteelTableTopFlange.tmax_fy.Count - 1), AccCarp.SteelTableTopFlange.tmax_fu(AccCarp.SteelTableTopFlange.tmax_fu.Count - 1)})
        Dim tMaxWebFyFu As Double = Funzioni.Min({AccCarp.SteelTableWeb.tmax_fy(AccCarp.SteelTableWeb.tmax_fy.Count - 1), AccCarp.SteelTableWeb.tmax_fu(AccCarp.SteelTableWeb.tmax_fu.Count - 1)})
        Dim tMaxBottomFlangeFyFu As Double = Funzioni.Min({AccCarp.SteelTableBottomFlange.tmax_fy(AccCarp.SteelTableBottomFlange.tmax_fy.Count - 1), AccCarp.SteelTableBottomFlange.tmax_fu(AccCarp.SteelTableBottomFlange.tmax_fu.Count - 1)})
        For i = 0 To Concio.Count - 1
            With Concio(i)
                ' Top flange thickness is compared with the top flange limit, the web thickness
                ' twr with the web limit and tinf with the bottom flange limit; a thickness equal
                ' to the limit passes.
                If Concio(i).tsup > tMaxFlangeFyFu Then
                    ControlliDiCoerenza = False
                    ' The limit used is appended to the message in millimetres, e.g. "(80 mm)", so
                    ' the user sees the value that was exceeded.
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg50 & " (" & tMaxFlangeFyFu & " mm)" & vbLf
                End If
                If Concio(i).twr > tMaxWebFyFu Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg51 & " (" & tMaxWebFyFu & " mm)" & vbLf
                End If
                If Concio(i).tinf > tMaxBottomFlangeFyFu Then
                    ControlliDiCoerenza = False
                    ElencoErrori = ElencoErrori & vbTab & .Nome & My.Resources.Service_Msg52 & " (" & tMaxBottomFlangeFyFu & " mm)" & vbLf
                End If
            End With
        Next
    End Sub
    Public Sub CheckClsInput(ByVal ClsPermInput As CCls, ByVal ClsRitInput As CCls, ByVal ClsDefImpInput As CCls, ByRef ControlliDiCoerenza As Boolean, ByRef ElencoErrori As String)
        ' fck must be positive, while gammac, AlfaTerm and the other parameters here are rejected
        ' only when exactly zero, so negative values pass.
        If ClsPermInput.fck <= 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg13 & vbLf
        End If
        If ClsPermInput.gammac = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg14 & vbLf
        End If
        If Len(ClsPermInput.tipo) = 0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg15 & vbLf
        End If
        If Len(ClsPermInput.tipoInerti) = 0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg16 & vbLf
        End If
        ' vcls must lie in (0, 0.5]: 0.2 passes, 0 gives Msg17 and 0.6 gives Msg18; the two ranges
        ' do not overlap, so at most one of them fires.
        If ClsPermInput.vcls <= 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg17 & vbLf
        End If
        If ClsPermInput.vcls > 0.5 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg18 & vbLf
        End If
        If ClsPermInput.AlfaTerm = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg19 & vbLf
        End If
        ' Exposure, humidity and time parameters of all three inputs are needed only when neither
        ' the direct coefficient input nor the IsCalcRitAuto option is active.
        If ClsPermInput.IsCoeffOmogInputDir = False And ClsRitInput.IsCalcRitAuto = False Then
            If ClsPermInput.Aesposta = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg20 & vbLf
            End If
            If ClsPermInput.Uesposto = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg21 & vbLf
            End If
            If ClsPermInput.RH = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg22 & vbLf
            End If
            If ClsPermInput.ts = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg23 & vbLf
            End If
            If ClsPermInput.t = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg24 & vbLf
            End If
            If ClsPermInput.t0 = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg25 & vbLf
            End If
            If ClsPermInput.psi = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg26 & vbLf
            End If
            If ClsRitInput.t0 = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg28 & vbLf
            End If
            If ClsRitInput.psi = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg29 & vbLf
            End If
            If ClsDefImpInput.t0 = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg35 & vbLf
            End If
            If ClsDefImpInput.psi = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg36 & vbLf
            End If
        End If
        ' fcteff may be zero; only a negative value is reported.
        If ClsPermInput.fcteff < 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg27 & vbLf
        End If
        ' Without IsCalcRitAuto the directly entered epsttoInpDir must be nonzero, whether or not
        ' the coefficients are entered directly.
        If ClsRitInput.IsCalcRitAuto = False Then
            If ClsRitInput.epsttoInpDir = 0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg30 & vbLf
            End If
        End If
        ' With direct input every one of the four coefficients must be strictly positive, so zero
        ' and negative values are both reported.
        If ClsPermInput.IsCoeffOmogInputDir Then
            If ClsPermInput.nE0_inpdir <= 0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg31 & vbLf
            End If
            If ClsPermInput.nEtt0_inpdir <= 0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg32 & vbLf
            End If
            If ClsRitInput.nEtt0_inpdir <= 0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg33 & vbLf
            End If
            If ClsDefImpInput.nEtt0_inpdir <= 0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg34 & vbLf
            End If
        End If
    End Sub
    Public Sub CheckAcciaio(ByVal IsOnlySteelSect As Boolean, ByVal AccCarp As CAcciaioCarpenteria, ByVal AccOrd As CAcciaioOrdinario, ByVal AccPioli As CAccPioli, ByRef ControlliDiCoerenza As Boolean, ByRef ElencoErrori As String)
        ' Verifiche dei dati relativi all'acciaio
        If AccCarp.E = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg0 & vbLf
        End If
        If AccCarp.v = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg1 & vbLf
        End If
        ' v = 0 and v > 0.5 give different messages, so a valid value lies in (0, 0.5].
        If AccCarp.v > 0.5 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg2 & vbLf
        End If
        ' A single message covers all three grades; any empty grade string triggers it.
        If Len(AccCarp.SteelGrade_TopFlange) = 0 Or Len(AccCarp.SteelGrade_Web) = 0 Or Len(AccCarp.SteelGrade_BottomFlange) = 0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg3 & vbLf
        End If
        If AccCarp.gammaM0 = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg4 & vbLf
        End If
        If AccCarp.gammaM1 = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg5 & vbLf
        End If
        If AccCarp.gammaMser = 0.0 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg7 & vbLf
        End If
        ' etaPlafond must lie in [1.0, 1.2] inclusive: 1.0 and 1.2 pass, 0.95 and 1.25 fail.
        If AccCarp.etaPlafond < 1.0 Or AccCarp.etaPlafond > 1.2 Then
            ControlliDiCoerenza = False
            ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg55 & vbLf
        End If
        ' Reinforcing steel and stud data are checked only for sections that are not steel-only.
        If IsOnlySteelSect = False Then
            If AccOrd.fyk = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg8 & vbLf
            End If
            If AccOrd.gammas = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg9 & vbLf
            End If
            If AccPioli.fu = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg10 & vbLf
            End If
            If AccPioli.DeltaTauC = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg11 & vbLf
            End If
            If AccPioli.Gammav = 0.0 Then
                ControlliDiCoerenza = False
                ElencoErrori = ElencoErrori & vbTab & My.Resources.Service_Msg12 & vbLf
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses its own flag, IsCheckedDataBoltedConnections, with the same contract as the other
    ''' checks: set to False on any error and never reset, while messages go into the shared error
    ''' string with a dash prefix and the connection name.
    ''' </summary>
    Public Sub CheckDataBoltedConnections(ByVal Connect As List(Of CConnection), ByRef IsCheckedDataBoltedConnections As Boolean, ByRef ElencoErrori As String)
        ' Difetti di compilazione/coerenza che  causano errore generico con le versioni precedenti
        For i = 0 To Connect.Count - 1
            With Connect(i)
                ' Nbxfila
                '---------------------------------------------------------------------------
                Dim nxfila As Integer
                ' The four staggered layouts double the per-row spacing term in the width check
                ' below; every other layout uses 1.
                If .DistrType = CConnection.DistributionType.RectangularStaggered_1 _
                    Or .DistrType = CConnection.DistributionType.RectangularStaggered_2 _
                    Or .DistrType = CConnection.DistributionType.TrapezoidalStaggered_1 _
                    Or .DistrType = CConnection.DistributionType.TrapezoidalStaggered_2 Then
                    nxfila = 2
                Else
                    nxfila = 1
                End If
                Select Case .Component
                    Case CConnection.ComponentType.TopFlange
                        ' Needed width is (NbxfilaMax - 2) * nxfila * p2 + 2 * e2I + 2 * e2II;
                        ' with NbxfilaMax = 4, staggered, p2 = 80, e2I = 40 and e2II = 50 that is
                        ' 320 + 80 + 100 = 500, which must not exceed bsup - twt on either the
                        ' left or the right section.
                        If (.NbxfilaMax - 2) * nxfila * .p2 + .e2I * 2 + .e2II * 2 > .SezL.bsup - .SezL.twt Or (.NbxfilaMax - 2) * nxfila * .p2 + .e2I * 2 + .e2II * 2 > .SezR.bsup - .SezR.twt Then
                            IsCheckedDataBoltedConnections = False
                            ElencoErrori = ElencoErrori & vbTab & "- " & My.Resources.FormBoltedConnections_MsgErrore26 & .Nome & ": " & My.Resources.FormBoltedConnections_MsgErrore27 & vbLf
                        End If
                    Case CConnection.ComponentType.BottomFlange
                        ' Same width test for the bottom flange, using binf of both adjacent
                        ' sections.
                        If (.NbxfilaMax - 2) * nxfila * .p2 + .e2I * 2 + .e2II * 2 > .SezL.binf - .SezL.twt Or (.NbxfilaMax - 2) * nxfila * .p2 + .e2I * 2 + .e2II * 2 > .SezR.binf - .SezR.twt Then
                            IsCheckedDataBoltedConnections = False
                            ElencoErrori = ElencoErrori & vbTab & "- " & My.Resources.FormBoltedConnections_MsgErrore26 & .Nome & ": " & My.Resources.FormBoltedConnections_MsgErrore28 & vbLf
                        End If
                    Case CConnection.ComponentType.Web
                        ' The web plate height hpWeb must fit within hwt of both the left and the
                        ' right section.
                        If .hpWeb > .SezL.hwt Or .hpWeb > .SezR.hwt Then
                            IsCheckedDataBoltedConnections = False
                            ElencoErrori = ElencoErrori & vbTab & "- " & My.Resources.FormBoltedConnections_MsgErrore26 & .Nome & ": " & My.Resources.FormBoltedConnections_MsgErrore29 & vbLf
                        End If
                End Select
                Select Case .Component
                    Case CConnection.ComponentType.TopFlange
                        For j = 0 To .Nfile - 1
                            ' Rows are read up to Nfile - 1, so NbxFila must hold at least Nfile
                            ' entries.
                            If .NbxFila(j) > 2 Then
                                If .p2 = 0 Then
                                    IsCheckedDataBoltedConnections = False
                                    ElencoErrori = ElencoErrori & vbTab & "- " & My.Resources.FormBoltedConnections_MsgErrore26 & .Nome & ": " & My.Resources.FormBoltedConnections_MsgErrore40 & vbLf
                                    ' Exit For stops at the first row lacking p2, so each
                                    ' connection gets at most one such message per component.
                                    Exit For
                                End If
                            End If
                        Next
                    Case CConnection.ComponentType.BottomFlange
                        For j = 0 To .Nfile - 1
                            If .NbxFila(j) > 2 Then
                                If .p2 = 0 Then
                                    IsCheckedDataBoltedConnections = False
                                    ElencoErrori = ElencoErrori & vbTab & "- " & My.Resources.FormBoltedConnections_MsgErrore26 & .Nome & ": " & My.Resources.FormBoltedConnections_MsgErrore41 & vbLf
                                    Exit For
                                End If
                            End If
                        Next
                    Case CConnection.ComponentType.Web
                        For j = 0 To .Nfile - 1
                            ' The web needs p2 as soon as a row has two bolts, while the flanges
                            ' need it only above two.
                            If .NbxFila(j) > 1 Then
                                If .p2 = 0 Then
                                    IsCheckedDataBoltedConnections = False
                                    ElencoErrori = ElencoErrori & vbTab & "- " & My.Resources.FormBoltedConnections_MsgErrore26 & .Nome & ": " & My.Resources.FormBoltedConnections_MsgErrore42 & vbLf
                                    Exit For
                                End If
                            End If
                        Next
                End Select
            End With
        Next
    End Sub
    ''' <summary>
    ''' Compares stresses with the threshold fctff and returns True only when they are strictly
    ''' below it.
    ''' </summary>
    Public Function CheckCLSIsInCompression(ByVal SigTop As Double, ByVal SigBottom As Double, ByVal ChkTopBottom As Boolean, ByVal fctff As Double) As Boolean
        If ChkTopBottom Then
            ' In per-fibre mode both values must be below fctff: SigTop = -5, SigBottom = 3 and
            ' fctff = 2 give False because 3 is not below 2.
            If SigTop < fctff And SigBottom < fctff Then
                Return True
            Else
                Return False
            End If
        Else
            ' Otherwise only the mean is tested, so the same values give (-5 + 3) / 2 = -1 < 2 and
            ' return True.
            If (SigTop + SigBottom) / 2 < fctff Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

#End Region

End Module
