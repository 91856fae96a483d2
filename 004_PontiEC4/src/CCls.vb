''' <summary>
''' Holds a concrete's input data and derives, on each read, its design and mean strengths, elastic
''' modulus, creep coefficient, shrinkage strains and the steel-to-concrete modular ratios used to
''' homogenise a composite section. The derived values form chains of read-only properties. fck
''' feeds fcm, which feeds Ecm, alfa1 to alfa3 and the drying shrinkage. RH and the exposed area and
''' perimeter feed h0, which drives the creep and drying terms, while t0, ts and t set the ages. nE0
''' and nEtt0 either return the directly entered values or are computed, depending on
''' IsCoeffOmogInputDir. Nothing is cached, so any setter changes every dependent result at once.
''' </summary>
Public Class CCls
    Public Sub New(inp_fck As Double, inp_gammac As Double,
                   inp_RH As Double, inp_tipo As String,
                   inp_tipoInerti As String,
                   inp_t0 As Double, inp_ts As Double,
                   inp_t As Double, inp_Aesposta As Double,
                   inp_uesposto As Double, inp_Eacc As Double,
                   inp_psi As Double, inp_vacc As Double,
                   inp_AlfaTerm As Double,
                   inp_fcteff As Double,
                   inp_chkTopBottom As Boolean,
                   inp_wk As Double,
                   inp_IsCoeffOmogInputDir As Boolean,
                   inp_nE0dir As Double,
                   inp_nEttodir As Double, Optional ByVal inp_gammaQ As Double = 0.0#)
        fck = inp_fck
        gammac = inp_gammac
        RH = inp_RH
        tipo = inp_tipo
        tipoInerti = inp_tipoInerti
        t0 = inp_t0
        ts = inp_ts
        t = inp_t
        Aesposta = inp_Aesposta
        Uesposto = inp_uesposto
        Eacc = inp_Eacc
        psi = inp_psi
        vacc = inp_vacc
        AlfaTerm = inp_AlfaTerm
        fcteff = inp_fcteff
        chkTopBottom = inp_chkTopBottom
        ' Only the constructor ties the two flags together. Setting chkTopBottom later leaves
        ' chkMiddle unchanged.
        chkMiddle = Not inp_chkTopBottom
        wk = inp_wk
        IsCoeffOmogInputDir = inp_IsCoeffOmogInputDir
        nE0_inpdir = inp_nE0dir
        nEtt0_inpdir = inp_nEttodir
        GammaQ = inp_gammaQ
    End Sub
    Sub New()
    End Sub
    Private cfck As Double
    Public Property fck As Double
        Get
            fck = cfck
        End Get
        Set(value As Double)
            cfck = value
        End Set
    End Property
    Private cgammac As Double
    Public Property gammac As Double
        Get
            gammac = cgammac
        End Get
        Set(value As Double)
            cgammac = value
        End Set
    End Property
    Public ReadOnly Property alfacc As Double
        Get
            alfacc = 0.85 'EC2 3.1.6(1)
        End Get
    End Property
    Public ReadOnly Property fcd As Double
        Get
            ' With fck 30 and gammac 1.5, fcd = 0.85*30/1.5 = 17. A zero gammac gives 0 instead of
            ' dividing.
            If gammac <> 0 Then
                fcd = alfacc * fck / gammac
            Else
                fcd = 0
            End If

        End Get
    End Property
    Public ReadOnly Property fctm As Double
        Get
            ' Above fck 50 the formula switches to a logarithm of fcm. fck 30 gives 0.3*30^(2/3),
            ' about 2.90.
            If fck > 50 Then
                fctm = 2.12 * Math.Log(1.0# + fcm / 10.0#)
            Else
                fctm = 0.3 * fck ^ (2 / 3)
            End If
        End Get
    End Property
    Public Property fcteff As Double
    Private cRH As Double
    Public Property RH As Double
        Get
            RH = cRH
        End Get
        Set(value As Double)
            cRH = value
        End Set
    End Property
    Public ReadOnly Property fcm As Double
        Get
            fcm = fck + 8
        End Get
    End Property
    Public ReadOnly Property Ecm As Double
        Get
            ' fck 30 gives fcm 38 and about 22000*3.8^0.3, roughly 32840, before the aggregate
            ' factor coefcor is applied.
            Ecm = 22000.0# * (fcm / 10) ^ 0.3 * coefcor
        End Get
    End Property
    Public ReadOnly Property vcls As Double
        Get
            Return 0.2
        End Get
    End Property
    Private cEacc As Double
    Public Property Eacc As Double
        Get
            Eacc = cEacc
        End Get
        Set(value As Double)
            cEacc = value
        End Set
    End Property
    Private cvacc As Double
    Public Property vacc As Double
        Get
            vacc = cvacc
        End Get
        Set(value As Double)
            cvacc = value
        End Set
    End Property
    'Questo serve per implementare l'omogesizzazione con nE0 coeff fissato
    Public ReadOnly Property nE0 As Double
        Get
            ' With direct input the entered ratio is returned and Eacc is ignored. Otherwise the
            ' ratio is Eacc/Ecm, for example 210000/32840, about 6.4.
            If _IsCoeffOmogInputDir Then
                nE0 = _nE0_inpdir
            Else
                nE0 = Eacc / Ecm
            End If
        End Get
    End Property
    'Questo serve per implementare l'omogesizzazione con nG0 coeff fissato
    Public ReadOnly Property nG0 As Double
        Get
            ' Turns the elastic-modulus ratio into a shear-modulus ratio through
            ' (1+vcls)/(1+vacc), with vcls fixed at 0.2.
            nG0 = nE0 * (1 + vcls) / (1 + vacc)
        End Get
    End Property
    Public Property IsCoeffOmogInputDir As Boolean
    Public ReadOnly Property IsAutoCalcCoefOmog As Boolean
        Get
            Return Not IsCoeffOmogInputDir
        End Get
    End Property
    Public Property nE0_inpdir As Double
    Private cpsi As Double
    Public Property psi As Double
        Get
            psi = cpsi
        End Get
        Set(value As Double)
            cpsi = value
        End Set
    End Property
    'Questo serve per implementare l'omogesizzazione con nEt0 coeff fissato
    Public ReadOnly Property nEtt0 As Double
        Get
            If _IsCoeffOmogInputDir Then
                nEtt0 = _nEtt0_inpdir
            Else
                ' Raises nE0 by the creep product psi*fitt0, so t, t0, RH and the exposed geometry
                ' must already be set.
                nEtt0 = nE0 * (1.0# + psi * fitt0)
            End If
        End Get
    End Property
    'Questo serve per implementare l'omogesizzazione con nG0 coeff fissato
    Public ReadOnly Property nGtt0 As Double
        Get
            nGtt0 = nEtt0 * (1.0# + vcls) / (1 + vacc)
        End Get
    End Property
    Public Property nEtt0_inpdir As Double
    Private ctipo As String
    Public Property tipo As String
        Get
            tipo = ctipo
        End Get
        Set(value As String)
            ctipo = value
        End Set
    End Property
    Public ReadOnly Property alfa As Double
        'TAB.5.1a EC2-2
        Get
            ' A code other than R, N or S matches no case and leaves the result at 0. The same
            ' holds for alfads1 and alfads2.
            Select Case tipo
                Case Is = "R"
                    alfa = 1.0#
                Case Is = "N"
                    alfa = 0.0#
                Case Is = "S"
                    alfa = -1.0#
            End Select
        End Get
    End Property
    Public ReadOnly Property alfads1 As Double
        'TAB.5.1b EC2-2
        Get
            Select Case tipo
                Case Is = "R"
                    alfads1 = 6
                Case Is = "N"
                    alfads1 = 4
                Case Is = "S"
                    alfads1 = 3
            End Select
        End Get
    End Property
    Public ReadOnly Property alfads2 As Double
        'TAB.5.1c EC2-2
        Get
            Select Case tipo
                Case Is = "R"
                    alfads2 = 0.11
                Case Is = "N"
                    alfads2 = 0.12
                Case Is = "S"
                    alfads2 = 0.13
            End Select
        End Get
    End Property
    Private ctipoInerti As String
    Public Property tipoInerti As String
        Get
            tipoInerti = ctipoInerti
        End Get
        Set(value As String)
            ctipoInerti = value
        End Set
    End Property
    Public ReadOnly Property coefcor As Double
        Get
            ' Accepts the English or Italian name of each aggregate. Any other text falls to the
            ' 1.0 default.
            Select Case tipoInerti
                Case "Quartzite", "Quarziti"
                    Return 1.0#
                Case "Limestone", "Calcari"
                    Return 0.9
                Case "Sandstone", "Arenarie"
                    Return 0.7
                Case "Basalt", "Basalti"
                    Return 1.2
                Case Else
                    Return 1.0#
            End Select
        End Get
    End Property
    'Prima Parte - Deformazioni da ritiro
    Private ct0 As Double
    Public Property t0 As Double
        Get
            t0 = ct0
        End Get
        Set(value As Double)
            ct0 = value
        End Set
    End Property
    Private cts As Double
    Public Property ts As Double
        Get
            ts = cts
        End Get
        Set(value As Double)
            cts = value
        End Set
    End Property
    Private ct As Double
    Public Property t As Double
        Get
            t = ct
        End Get
        Set(value As Double)
            ct = value
        End Set
    End Property
    Private cAesposta As Double
    Public Property Aesposta As Double
        Get
            Aesposta = cAesposta
        End Get
        Set(value As Double)
            cAesposta = value
        End Set
    End Property
    Private cUesposto As Double
    Public Property Uesposto As Double
        Get
            Uesposto = cUesposto
        End Get
        Set(value As Double)
            cUesposto = value
        End Set
    End Property
    Public ReadOnly Property h0 As Double
        Get
            ' Notional size 2*A/u. A non-positive perimeter gives 0, which also makes betadstts 0
            ' and kh 1.
            If Uesposto > 0 Then
                h0 = 2 * Aesposta / Uesposto
            Else
                h0 = 0
            End If

        End Get
    End Property
    Public ReadOnly Property alfa1 As Double
        Get
            If fcm <= 35.0# Then
                alfa1 = 1.0#
            Else
                alfa1 = (35.0# / fcm) ^ 0.7
            End If
        End Get
    End Property
    Public ReadOnly Property alfa2 As Double
        Get
            If fcm <= 35.0# Then
                alfa2 = 1.0#
            Else
                alfa2 = (35.0# / fcm) ^ 0.2
            End If
        End Get
    End Property
    Public ReadOnly Property alfa3 As Double
        Get
            If fcm <= 35.0# Then
                alfa3 = 1.0#
            Else
                alfa3 = (35.0# / fcm) ^ 0.5
            End If
        End Get
    End Property
    Public ReadOnly Property fiRH As Double
        Get
            ' Humidity factor on creep. alfa1 and alfa2 are 1 up to fcm 35 and drop below 1 above
            ' it.
            fiRH = (1.0# + (1.0# - RH / 100) / (0.1 * h0 ^ (1 / 3)) * alfa1) * alfa2
        End Get
    End Property
    Public ReadOnly Property betafcm As Double
        Get
            betafcm = 16.8 / fcm ^ (1 / 2)
        End Get
    End Property
    Public ReadOnly Property t0mod As Double
        Get
            Dim Out As Double
            ' The exponent alfa adjusts t0 for the cement type. With N, alfa is 0 and t0mod equals
            ' t0. The result never drops below 0.5.
            Out = t0 * (9.0# / (2.0# + t0 ^ 1.2) + 1) ^ alfa
            If Out < 0.5 Then Out = 0.5
            Return Out
        End Get
    End Property
    Public ReadOnly Property betat0 As Double
        Get
            betat0 = 1.0# / (0.1 + t0mod ^ 0.2)
        End Get
    End Property
    Public ReadOnly Property fi0 As Double
        Get
            fi0 = fiRH * betafcm * betat0
        End Get
    End Property
    Public ReadOnly Property BH As Double
        Get
            ' The cap is 1500*alfa3. With fcm 38, alfa3 is about 0.96 and the cap about 1440.
            BH = 1.5 * (1.0# + (0.012 * RH) ^ 18) * h0 + 250 * alfa3
            If BH > 1500 * alfa3 Then
                BH = 1500 * alfa3
            End If
        End Get
    End Property
    Public ReadOnly Property betatt0 As Double
        Get
            ' Creep development from the loading age t0 to t. For t above t0 it starts at 0 and
            ' tends to 1 as t grows.
            betatt0 = ((t - t0) / (BH + t - t0)) ^ 0.3
        End Get
    End Property
    Public ReadOnly Property fitt0 As Double
        Get
            fitt0 = fi0 * betatt0
        End Get
    End Property
    Public ReadOnly Property Ecmtt0 As Double
        Get
            ' Effective long-term modulus. The creep product psi*fitt0 divides Ecm here in the
            ' same way it raises nEtt0.
            Ecmtt0 = Ecm / (1.0# + psi * fitt0)
        End Get
    End Property
    Public ReadOnly Property betaRH As Double
        Get
            ' Relative humidity factor with RH0 fixed at 100. RH 70 gives 1.55*(1-0.343), about
            ' 1.02.
            betaRH = 1.55 * (1.0# - (RH / RH0) ^ 3)
        End Get
    End Property
    Public ReadOnly Property fcm0 As Double
        Get
            Return 10.0#
        End Get
    End Property
    Public ReadOnly Property RH0 As Double
        Get
            Return 100.0#
        End Get
    End Property
    Public ReadOnly Property epssfcm28 As Double
        Get
            ' Basic drying shrinkage as a strain. With type N (4 and 0.12) and fcm 38 it is
            ' 0.85*660*e^(-0.456)*1e-6, about 356e-6.
            epssfcm28 = 0.85 * ((220.0# + 110.0# * alfads1) *
                        Math.Exp(-alfads2 * fcm / fcm0)) * 0.000001
        End Get
    End Property
    Public ReadOnly Property epscdo As Double
        Get
            epscdo = epssfcm28 * betaRH
        End Get
    End Property
    Public ReadOnly Property betadstts As Double
        Get
            If h0 > 0 Then
                ' Drying development from the end of curing ts to t. It is 0 when t equals ts.
                betadstts = (t - ts) / ((t - ts) + 0.04 * h0 ^ (3 / 2))
            Else
                betadstts = 0
            End If
        End Get
    End Property
    Public ReadOnly Property epscdt As Double
        Get
            epscdt = epscdo * betadstts * kh
        End Get
    End Property
    Public ReadOnly Property kh As Double
        Get
            ' Piecewise linear in h0: 1 below 100, 0.85 at 200, 0.75 at 300 and 0.7 from 500 on.
            ' For example, h0 150 gives 1 - 0.0015*50 = 0.925.
            If h0 < 100 Then kh = 1.0#
            If h0 >= 100 And h0 < 200 Then
                kh = 1.0# - ((1.0# - 0.85) / 100.0#) * (h0 - 100.0#)
            End If
            If h0 >= 200.0# And h0 < 300.0# Then
                kh = 0.85 - ((0.85 - 0.75) / 100.0#) * (h0 - 200.0#)
            End If
            If h0 >= 300.0# And h0 < 500.0# Then
                kh = 0.75 - ((0.75 - 0.7) / 200.0#) * (h0 - 300.0#)
            End If
            If h0 >= 500.0# Then
                kh = 0.7
            End If


        End Get
    End Property
    Public ReadOnly Property epscaoo As Double
        Get
            ' Final autogenous shrinkage. fck 30 gives 2.5*20*1e-6 = 50e-6, and betaast = 1 -
            ' e^(-0.2*sqrt(t)) scales it to age t.
            epscaoo = (2.5 * (fck - 10.0#)) * 0.000001
        End Get
    End Property
    Public ReadOnly Property betaast As Double
        Get
            betaast = 1.0# - Math.Exp(-0.2 * t ^ (1 / 2))
        End Get
    End Property
    Public ReadOnly Property epscat As Double
        Get
            epscat = epscaoo * betaast
        End Get
    End Property
    Public ReadOnly Property epstto As Double
        Get
            ' Total shrinkage at age t is the sum of the drying and autogenous parts. It reads
            ' neither IsCalcRitAuto nor epsttoInpDir; those two are only stored in this class.
            epstto = epscdt + epscat
        End Get
    End Property
    Private cAlfaTerm As Double
    Public Property AlfaTerm As Double
        Get
            AlfaTerm = cAlfaTerm
        End Get
        Set(value As Double)
            cAlfaTerm = value
        End Set
    End Property
    Private cIsCalcRitAuto As Boolean = True
    Public Property IsCalcRitAuto As Boolean
        Get
            IsCalcRitAuto = cIsCalcRitAuto
        End Get
        Set(value As Boolean)
            cIsCalcRitAuto = value
        End Set
    End Property
    Public ReadOnly Property IsInpDirRitiro
        Get
            Return Not IsCalcRitAuto
        End Get
    End Property
    Public Property epsttoInpDir As Double
    Public Property DeltaT As Double
    Public ReadOnly Property EpsTermica
        Get
            ' Free thermal strain, equal to the temperature difference times the expansion
            ' coefficient.
            Return DeltaT * AlfaTerm
        End Get
    End Property
    'Property per la valutazione delle caratteristiche meccaniche alla Top o Bottom
    Public Property chkTopBottom As Boolean = False
    Public Property chkMiddle As Boolean = True
    'Valore di apertura delle fessure limite (stato limite accettabile)
    Public Property wk As Double
    Public Property GammaQ As Double
End Class
