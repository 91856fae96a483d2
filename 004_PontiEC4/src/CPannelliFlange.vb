' Works out the effective compressed area, its centroid and inertia for one flange panel, which
' may be plain or carry V-, L- or T-shaped longitudinal stiffeners, and also the shear-lag beta
' factors. Inputs arrive through the parameterised constructor and the read/write properties. Each
' derived quantity is a read-only property that computes itself from other properties on first
' read and caches the result in its private field. Data flows from sub-panel widths to slenderness
' and rho per sub-panel (Calc_Lambdap, Calc_rho), then to effective stiffener and sub-panel areas,
' then to the plate-type path (Ksigma, SigmacrPlate, Lambdap, rho) and the column-type path
' (SigmacrSl, Lambdac, chic). The two paths are blended by csi into rhoc, which feeds Aceff,
' ygAceff and Jceff. A separate chain from alfa0 and Le gives k for Calc_betaSLE and Calc_betaSLU,
' and resetVariabiliCache must run after inputs change before new values are read.
Imports System.Math

Public Class CPannelliFlange



    'PARAMETRI DI INPUT                                                                              

    Public SteelTable As CSteelTable

    Private _usercTeta As Double
    ''' <summary>
    ''' When true, stiffener areas and inertias join Altot, ygAltot and Jltot and the stiffener
    ''' terms of ygAceff and Jceff, and Aceff keeps the stiffeners inside its rhoc-reduced part;
    ''' when false, those terms are multiplied by 0.
    ''' </summary>
    Private _IsIncludeAreaStiff As Boolean
    ''' <summary>
    ''' Base panel width. For internal panels Ksigma, Sigmacr0E and the unstiffened Lambdap use
    ''' twice this value, and J, Al and S double the section, so internal results treat _b as a half
    ''' width.
    ''' </summary>
    Private _b As Double
    Private _t As Double
    Private _fy As Double
    ''' <summary>
    ''' Panel length, used in the aspect ratio inside Ksigma and as the column length in SigmacrSl;
    ''' when it is not positive both of those give 0.
    ''' </summary>
    Private _a As Double
    ''' <summary>
    ''' Modulus read only by SigmacrSl.
    ''' </summary>
    Private _Eacc As Double
    ''' <summary>
    ''' When false, every Calc_rho call returns 1, so no plate or sub-panel reduction happens
    ''' anywhere in the chain.
    ''' </summary>
    Private _IsCompressed As Boolean

    'PARAMETRI DI INPUT                                                                            

    'VARIABILI DI MODIFICA                                                                               
    Private _Classe As Integer
    ''' <summary>
    ''' Used as Ksigma only for stiffened outstand panels; stiffened internal panels compute their
    ''' own value, and unstiffened panels take 4 or 0.43.
    ''' </summary>
    Private _KsigmaInput As Double = Nothing
    'VARIABILI DI MODIFICA                                                                                   

    'VARIABILI INTERNE ASSOCIATE AL PROPRIO SCOPO                                                           
    Private _Ksigma As Double = Nothing
    ''' <summary>
    ''' This and the derived fields below are lazy caches: a value of 0 (Nothing for Double) means
    ''' not yet computed. A result that is genuinely 0 is therefore recomputed on every read.
    ''' </summary>
    Private _BetaAcP As Double = Nothing
    Private _SigmacrPlate As Double = Nothing
    Private _bsl1 As Double = Nothing
    Private _Asl1 As Double = Nothing
    Private _Ssl1 As Double = Nothing
    Private _yGsl1 As Double = Nothing
    Private _Jsl1 As Double = Nothing
    Private _SigmacrSl As Double = Nothing
    Private _bsl1eff As Double = Nothing
    Private _Asl1eff As Double = Nothing
    Private _Ssl1eff As Double = Nothing
    Private _yGsl1eff As Double = Nothing
    Private _i As Double = Nothing
    Private _e1 As Double = Nothing
    Private _e2 As Double = Nothing
    Private _e As Double = Nothing
    Private _alfae As Double = Nothing
    Private _Fi As Double = Nothing
    Private _chic As Double = Nothing
    Private _csi As Double = Nothing
    Private _rhoc As Double = Nothing
    Private _Aceff As Double = Nothing
    Private _ygAceff As Double
    Private _Jceff As Double = Nothing
    Private _SigmacrColumn As Double = Nothing
    Private _BetaAcC As Double = Nothing
    Private _Lambdac As Double = Nothing
    Private _rho As Double
    Private _IsNoStiffened As Boolean
    Private _IsVshaped As Boolean
    Private _IsLshaped As Boolean
    Private _IsTshaped As Boolean
    ''' <summary>
    ''' Number of stiffeners, held as a Double. It multiplies stiffener areas and inertias and sets
    ''' the Nstiff - 1 full bI gaps counted between stiffeners.
    ''' </summary>
    Private _Nstiff As Double
    ''' <summary>
    ''' Neither constructor sets this, so a panel is outstand (False) until IsInternal is assigned.
    ''' It selects between the doubled internal formulas and the outstand ones built on bVI and
    ''' bVII.
    ''' </summary>
    Private _IsInternal As Boolean
    Private _bI As Double
    Private _bII As Double
    Private _bIII As Double
    Private _bpIII As Double = Nothing
    Private _tslIII As Double
    Private _tpslIII As Double
    Private _bIV As Double
    Private _bV As Double = Nothing
    Private _bVI As Double
    Private _bVII As Double = Nothing
    Private _tslIV As Double
    Private _beffI As Double = Nothing
    Private _AeffI As Double = Nothing
    Private _beffII As Double = Nothing
    Private _AeffII As Double = Nothing
    Private _rhoIII As Double = Nothing
    Private _beffIII As Double = Nothing
    Private _AeffIII As Double = Nothing
    Private _rhoIV As Double = Nothing
    Private _beffIV As Double = Nothing
    Private _AeffIV As Double = Nothing
    Private _beffV As Double = Nothing
    Private _AeffV As Double = Nothing
    Private _beffVI As Double = Nothing
    Private _AeffVI As Double = Nothing
    Private _beffVII As Double = Nothing
    Private _AeffVII As Double = Nothing
    Private _Asl As Double = Nothing
    Private _Ssl As Double = Nothing
    Private _yGsl As Double = Nothing
    Private _Jsl As Double = Nothing
    Private _Altot As Double = Nothing
    Private _ygAltot As Double
    Private _Jltot As Double
    Private _J As Double = Nothing
    Private _Al As Double = Nothing
    Private _S As Double = Nothing
    Private _yG As Double = Nothing
    Private _bedge As Double = Nothing
    Private _bedgeeff As Double = Nothing
    Private _Ac As Double = Nothing
    Private _Aceffloc As Double = Nothing
    Private _AslTot As Double = Nothing
    Private _Asleff As Double = Nothing
    Private _Ssleff As Double = Nothing
    Private _yGsleff As Double = Nothing
    Private _Le As Double
    Private _k As Double = Nothing
    ''' <summary>
    ''' Selects which of the three candidate beta values Calc_betaSLE keeps.
    ''' </summary>
    Private _Posizione As CBeff.TipoPosizione

    ''' <summary>
    ''' These are filled only by Calc_betaSLE and Calc_betaSLU or by their setters.
    ''' resetVariabiliCache leaves them alone, so after b, Le or the stiffeners change, both subs
    ''' must be called again, in that order.
    ''' </summary>
    Private _betaSLE As Double
    Private _betaSLU As Double
    ''' <summary>
    ''' Text fields that are only stored and returned here.
    ''' </summary>
    Private _StringaBetaSLE As String
    Private _StringabetaSLU As String


    'VARIABILI INTERNE ASSOCIATE AL PROPRIO SCOPO                                                           

    Public Sub New()

        'BLANK CONSTRUCTOR

        _KsigmaInput = 0

        ' Zeroing marks each cached value as not yet computed; Double fields already start at 0,
        ' so this only restates the default.
        _Ksigma = 0
        _BetaAcP = 0
        _SigmacrPlate = 0
        _bsl1 = 0
        _Asl1 = 0
        _Ssl1 = 0
        _yGsl1 = 0
        _Jsl1 = 0
        _SigmacrSl = 0
        _bsl1eff = 0
        _Asl1eff = 0
        _Ssl1eff = 0
        _yGsl1eff = 0
        _i = 0
        _e1 = 0
        _e2 = 0
        _e = 0
        _alfae = 0
        _Fi = 0
        _chic = 0
        _csi = 0
        _rhoc = 0
        _Aceff = 0
        _Jceff = 0
        _SigmacrColumn = 0
        _BetaAcC = 0
        _Lambdac = 0
        _rho = 0


        _bpIII = 0

        _tpslIII = 0

        _bV = 0

        _bVII = 0

        _beffI = 0
        _AeffI = 0
        _beffII = 0
        _AeffII = 0
        _rhoIII = 0
        _beffIII = 0
        _AeffIII = 0
        _rhoIV = 0
        _beffIV = 0
        _AeffIV = 0
        _beffV = 0
        _AeffV = 0
        _beffVI = 0
        _AeffVI = 0
        _beffVII = 0
        _AeffVII = 0
        _Asl = 0
        _Ssl = 0
        _yGsl = 0
        _Jsl = 0
        _Altot = 0

        _J = 0
        _Al = 0
        _S = 0
        _yG = 0
        _bedge = 0
        _bedgeeff = 0
        _Ac = 0
        _Aceffloc = 0
        _AslTot = 0
        _Asleff = 0
        _Ssleff = 0
        _yGsleff = 0

        _k = 0

        ' Only this constructor creates SteelTable. epsFlange, epstslIII, epstslIV and Lambdac
        ' pass it to Service.calc_fy.
        SteelTable = New CSteelTable

    End Sub

    ''' <summary>
    ''' Stores the geometry, then runs Calc_betaSLE and Calc_betaSLU, which computes and caches k,
    ''' alfa0, AslTot, Asl and bpIII from these inputs alone. bI, bVI, a, Eacc, fy, IsInternal,
    ''' Classe and IsIncludeAreaStiff stay at 0 or False, and SteelTable stays Nothing. They have to
    ''' be assigned before reading the values that use them.
    ''' </summary>
    Public Sub New(ByVal inp_b As Double, _
                   ByVal inp_t As Double, _
                   ByVal inp_IsNoStiffened As Boolean, _
                   ByVal inp_IsVshaped As Boolean, _
                   ByVal inp_IsLshaped As Boolean, _
                   ByVal inp_IsTshaped As Boolean, _
                   ByVal inp_Nstiff As Double, _
                   ByVal inp_bII As Double, _
                   ByVal inp_bIII As Double, _
                   ByVal inp_bIV As Double, _
                   ByVal inp_tslIII As Double, _
                   ByVal inp_tslIV As Double, _
                   ByVal inp_Le As Double, _
                   ByVal inp_Posizione As CBeff.TipoPosizione)

        _KsigmaInput = 0

        _Ksigma = 0
        _BetaAcP = 0
        _SigmacrPlate = 0
        _bsl1 = 0
        _Asl1 = 0
        _Ssl1 = 0
        _yGsl1 = 0
        _Jsl1 = 0
        _SigmacrSl = 0
        _bsl1eff = 0
        _Asl1eff = 0
        _Ssl1eff = 0
        _yGsl1eff = 0
        _i = 0
        _e1 = 0
        _e2 = 0
        _e = 0
        _alfae = 0
        _Fi = 0
        _chic = 0
        _csi = 0
        _rhoc = 0
        _Aceff = 0
        _Jceff = 0
        _SigmacrColumn = 0
        _BetaAcC = 0
        _Lambdac = 0
        _rho = 0


        _bpIII = 0

        _tpslIII = 0

        _bV = 0

        _bVII = 0

        _beffI = 0
        _AeffI = 0
        _beffII = 0
        _AeffII = 0
        _rhoIII = 0
        _beffIII = 0
        _AeffIII = 0
        _rhoIV = 0
        _beffIV = 0
        _AeffIV = 0
        _beffV = 0
        _AeffV = 0
        _beffVI = 0
        _AeffVI = 0
        _beffVII = 0
        _AeffVII = 0
        _Asl = 0
        _Ssl = 0
        _yGsl = 0
        _Jsl = 0
        _Altot = 0

        _J = 0
        _Al = 0
        _S = 0
        _yG = 0
        _bedge = 0
        _bedgeeff = 0
        _Ac = 0
        _Aceffloc = 0
        _AslTot = 0
        _Asleff = 0
        _Ssleff = 0
        _yGsleff = 0

        _k = 0


        _b = inp_b
        _t = inp_t

        _IsNoStiffened = inp_IsNoStiffened
        _IsVshaped = inp_IsVshaped
        _IsLshaped = inp_IsLshaped
        _IsTshaped = inp_IsTshaped
        _Nstiff = inp_Nstiff
        _bII = inp_bII
        _bIII = inp_bIII
        _bIV = inp_bIV
        _tslIII = inp_tslIII
        _tslIV = inp_tslIV

        ' Set before Calc_betaSLE below, because k stays 0 while _Le is not positive, and that
        ' makes every beta equal 1.
        _Le = inp_Le

        ' Stored before the beta calls because Calc_betaSLE picks its result by this position.
        _Posizione = inp_Posizione

        ' Calc_betaSLU raises _betaSLE to the power k, so it must come after Calc_betaSLE.
        Calc_betaSLE()
        Calc_betaSLU()

    End Sub

    Public Property usercTeta() As Double
        Get
            usercTeta = _usercTeta
        End Get
        Set(ByVal value As Double)
            _usercTeta = value
        End Set
    End Property

    Public Property IsIncludeAreaStiff() As Double
        Get
            IsIncludeAreaStiff = _IsIncludeAreaStiff
        End Get
        Set(ByVal value As Double)
            _IsIncludeAreaStiff = value
        End Set
    End Property

    Public Property b() As Double
        'NOTE: b è sempre interasse

        Get
            b = _b
        End Get

        Set(ByVal value As Double)
            _b = value
        End Set

    End Property

    Public Property t() As Double
        Get
            t = _t
        End Get

        Set(ByVal value As Double)
            _t = value
        End Set
    End Property

    Public Property fy() As Double
        Get

            fy = _fy

        End Get

        Set(ByVal value As Double)
            _fy = value
        End Set
    End Property

    Public Property a() As Double
        Get
            a = _a
        End Get

        Set(ByVal value As Double)
            _a = value
        End Set
    End Property

    Public Property Eacc() As Double
        'SPIEGAZZIONE: è la trave di appartenenza del carico (es. trave di riva), non del pannello (longmaggiore/canaletto)

        Get
            Eacc = _Eacc
        End Get

        Set(ByVal Value As Double)
            _Eacc = Value
        End Set

    End Property

    ''' <summary>
    ''' Factor sqrt(235 / f), where f is what Service.calc_fy returns for the plate thickness _t and
    ''' SteelTable; f = 355 gives about 0.814. It is not cached and repeats the lookup on each read.
    ''' </summary>
    Public ReadOnly Property epsFlange() As Double
        Get
            epsFlange = Sqrt(235 / Service.calc_fy(_t, SteelTable))
        End Get
    End Property

    ''' <summary>
    ''' Same factor for the stiffener web thickness _tslIII.
    ''' </summary>
    Public ReadOnly Property epstslIII() As Double
        Get
            epstslIII = Sqrt(235 / Service.calc_fy(_tslIII, SteelTable))
        End Get
    End Property

    Public ReadOnly Property epstslIV() As Double
        Get

            Dim fyslIV As Double = 0
            ' A V-shaped stiffener is built from plates of thickness _tslIII only, so its part IV
            ' uses that thickness; L and T stiffeners use _tslIV.
            If _IsVshaped Then
                fyslIV = Service.calc_fy(_tslIII, SteelTable)
            Else
                fyslIV = Service.calc_fy(_tslIV, SteelTable)
            End If

            epstslIV = Sqrt(235 / fyslIV)

        End Get
    End Property

    Public Property IsCompressed() As Boolean
        Get
            IsCompressed = _IsCompressed
        End Get

        Set(ByVal Value As Boolean)
            _IsCompressed = Value
        End Set

    End Property

    ''' <summary>
    ''' Only the value 4 lets the whole-plate rho fall below 1. The sub-panel rho properties always
    ''' pass 4 and ignore this.
    ''' </summary>
    Public Property Classe() As Integer
        Get
            Classe = _Classe
        End Get

        Set(ByVal value As Integer)
            _Classe = value
        End Set
    End Property

    Public Property KsigmaInput() As Double
        Get
            KsigmaInput = _KsigmaInput
        End Get

        Set(ByVal value As Double)
            _KsigmaInput = value
        End Set
    End Property

    Public ReadOnly Property Ksigma() As Double
        Get

            ' Computed once. A result of 0, for example from missing width, thickness or length,
            ' is recomputed on each read.
            If _Ksigma = Nothing Then

                'EC4, EC3
                If _IsNoStiffened Then
                    If _IsInternal Then
                        _Ksigma = 4.0#
                    Else
                        _Ksigma = 0.43
                    End If


                ElseIf _IsInternal Then
                    'deve essere calcolato automaticamente perchè non può essere inputato

                    Dim tempbc As Double = IIf(IsInternal, 2 * _b, _b)
                    If tempbc > 0 And _t > 0 And _a > 0 Then

                        Dim templ As Double
                        ' templ is the bare-plate bending inertia bc * t^3 / (12 * (1 - 0.3^2)),
                        ' so temp_J compares the stiffened section inertia J, also built on the
                        ' doubled width, with it.
                        templ = tempbc * _t ^ 3 / 12 / (1 - 0.3 ^ 2)

                        Dim temp_J As Double = J / templ

                        ' Ratio of total stiffener area to plate area; AslTot is doubled to match
                        ' the doubled width tempbc.
                        Dim temp_y As Double = IIf(IsInternal, 2 * AslTot / (tempbc * _t), AslTot / (tempbc * _t))

                        ' The stress ratio is fixed at 1 (uniform compression), so (temp_Psi + 1)
                        ' is always 2.
                        Dim temp_Psi As Double = 1

                        Dim temp_Aa As Double
                        ' The aspect ratio a / bc is floored at 0.5.
                        temp_Aa = IIf(_a / tempbc > 0.5, _a / tempbc, 0.5)

                        ' Example: temp_Aa = 1, temp_J = 16 (fourth root 2) and temp_y = 0.5 take
                        ' the first formula, giving 2 * ((1 + 1)^2 + 16 - 1) / (1 * 2 * 1.5) =
                        ' 12.67. When temp_Aa exceeds the fourth root of temp_J, the second
                        ' formula, which does not depend on length, applies.
                        If temp_Aa <= temp_J ^ 0.25 Then

                            _Ksigma = 2 * ((1 + temp_Aa ^ 2) ^ 2 + temp_J - 1) / ((temp_Aa ^ 2) * (temp_Psi + 1) * (1 + temp_y))

                        Else

                            _Ksigma = 4.0# * (1 + temp_J ^ 0.5) / (temp_Psi + 1) / (1 + temp_y)

                        End If

                    Else

                        _Ksigma = 0.0#

                    End If

                Else

                    ' Stiffened outstand panels take the caller's KsigmaInput.
                    _Ksigma = _KsigmaInput

                End If

            End If


            Return _Ksigma

        End Get

    End Property

    Public ReadOnly Property Lambdap() As Double
        Get

            ' Not cached. Unstiffened plates use the width-to-thickness slenderness from
            ' Calc_Lambdap, with twice _b for internal panels.
            If _IsNoStiffened Then

                If _IsInternal Then

                    Lambdap = Calc_Lambdap(2 * _b, _t, _IsInternal, epsFlange)

                Else

                    Lambdap = Calc_Lambdap(_b, _t, _IsInternal, epsFlange)

                End If

            Else

                ' Stiffened plates use sqrt(BetaAcP * fy / SigmacrPlate), where fy is the property
                ' set by the caller, not a Service.calc_fy result. Reading this pulls in Ksigma
                ' and the whole sub-panel area chain.
                If SigmacrPlate > 0 Then

                    Lambdap = (BetaAcP * fy / SigmacrPlate) ^ 0.5

                Else

                    Lambdap = 0

                End If

            End If


        End Get
    End Property

    ''' <summary>
    ''' Ratio of locally effective to gross compressed area. Both Aceffloc and Ac exclude the edge
    ''' strips bedge, and the ratio scales fy in Lambdap for stiffened plates.
    ''' </summary>
    Public ReadOnly Property BetaAcP() As Double
        Get

            If _BetaAcP = Nothing Then

                _BetaAcP = Aceffloc / Ac

            End If

            Return _BetaAcP

        End Get

    End Property

    Public ReadOnly Property Sigmacr0E() As Double
        Get

            ' Reference stress 190000 * (t / width)^2, with width 2 * _b for internal panels; t =
            ' 20 and width 1000 give 190000 * 0.0004 = 76.
            If IsInternal Then

                Sigmacr0E = 190000 * (_t / (2 * _b)) ^ 2

            Else

                Sigmacr0E = 190000 * (_t / (_b)) ^ 2

            End If

        End Get
    End Property

    Public ReadOnly Property SigmacrPlate() As Double
        Get

            If (_SigmacrPlate = Nothing) Then

                ' Becomes 0 whenever Ksigma is 0, and that sends the stiffened Lambdap and csi to
                ' their 0 branches.
                _SigmacrPlate = Ksigma * Sigmacr0E

            End If

            Return _SigmacrPlate

        End Get
    End Property

    Public ReadOnly Property bsl1() As Double
        Get

            ' Plate width assigned to one stiffener in the column model: the gap bI, plus bII for
            ' V-shaped stiffeners.
            If (_bsl1 = Nothing) Then

                If _IsVshaped Then
                    _bsl1 = _bII + _bI
                Else
                    _bsl1 = _bI
                End If

            End If

            Return _bsl1
        End Get
    End Property

    Public ReadOnly Property Asl1() As Double
        Get

            If (_Asl1 = Nothing) Then

                ' Gross area of one stiffener together with its plate strip.
                _Asl1 = bsl1 * t + Asl

            End If

            Return _Asl1
        End Get
    End Property

    Public ReadOnly Property Ssl1() As Double
        Get

            If (_Ssl1 = Nothing) Then

                ' First moment measured from the plate face away from the stiffener. The strip
                ' centroid lies at t / 2 and the stiffener centroid at yGsl + t, because yGsl is
                ' measured from the face the stiffener stands on.
                _Ssl1 = Asl * (yGsl + _t) + bsl1 * _t ^ 2 / 2

            End If

            Return _Ssl1
        End Get
    End Property

    Public ReadOnly Property yGsl1() As Double
        Get

            If (_yGsl1 = Nothing) Then

                If Asl1 > 0 Then


                    ' Centroid of stiffener plus strip on the same axis; 0 when there is no area.
                    _yGsl1 = Ssl1 / Asl1

                Else
                    _yGsl1 = 0
                End If

            End If

            Return _yGsl1
        End Get
    End Property

    Public ReadOnly Property Jsl1() As Double
        Get

            If (_Jsl1 = Nothing) Then

                ' Parallel-axis sum about yGsl1: the strip's own inertia and its offset term, plus
                ' Jsl and the stiffener's offset from yGsl + t.
                _Jsl1 = bsl1 * _t ^ 3 / 12 + bsl1 * _t * (_t / 2 - yGsl1) ^ 2 + Jsl + Asl * (yGsl + _t - yGsl1) ^ 2

            End If

            Return _Jsl1
        End Get
    End Property

    Public ReadOnly Property SigmacrSl() As Double
        Get

            If (_SigmacrSl = Nothing) Then


                ' Euler stress pi^2 * Eacc * Jsl1 / (Asl1 * a^2) of the stiffener and strip as a
                ' column of length a. With Eacc = 210000, Jsl1 / Asl1 = 2500 and a = 4000 it is
                ' about 324, and it is 0 without area or length.
                If Asl1 > 0 And _a > 0 Then

                    _SigmacrSl = (Math.PI ^ 2 * _Eacc * Jsl1 / Asl1 / _a ^ 2)

                Else
                    _SigmacrSl = 0

                End If

            End If

            Return _SigmacrSl
        End Get
    End Property

    Public ReadOnly Property bsl1eff() As Double
        Get

            If (_bsl1eff = Nothing) Then

                ' Effective counterpart of bsl1, built from the reduced widths beffI and beffII.
                If _IsVshaped Then
                    _bsl1eff = beffII + beffI
                Else
                    _bsl1eff = beffI
                End If

            End If

            Return _bsl1eff
        End Get
    End Property

    Public ReadOnly Property Asl1eff() As Double
        Get

            If (_Asl1eff = Nothing) Then

                ' Effective area of strip and stiffener; BetaAcC divides it by Asl1.
                _Asl1eff = bsl1eff * _t + Asleff

            End If

            Return _Asl1eff
        End Get
    End Property

    Public ReadOnly Property Ssl1eff() As Double
        Get

            If (_Ssl1eff = Nothing) Then

                ' Same first moment as Ssl1 with effective widths and areas, keeping the same
                ' axis.
                _Ssl1eff = Asleff * (yGsleff + _t) + bsl1eff * _t ^ 2 / 2

            End If

            Return _Ssl1eff
        End Get
    End Property

    Public ReadOnly Property yGsl1eff() As Double
        Get

            If (_yGsl1eff = Nothing) Then

                If Asl1eff > 0 Then


                    ' Effective centroid; 0 when the effective area is 0.
                    _yGsl1eff = Ssl1eff / Asl1eff

                Else

                    _yGsl1eff = 0

                End If

            End If

            Return _yGsl1eff
        End Get
    End Property

    Public ReadOnly Property i() As Double
        Get

            If (_i = Nothing) Then

                ' Radius of gyration sqrt(Jsl1 / Asl1) of the column section, used in alfae.
                If Asl1 > 0 Then


                    _i = Sqrt(Jsl1 / Asl1)

                Else
                    _i = 0
                End If

            End If

            Return _i
        End Get
    End Property

    Public ReadOnly Property e1() As Double
        Get

            If (_e1 = Nothing) Then


                ' Distance from the column centroid yGsl1 to the stiffener's own centroid at yGsl
                ' + t.
                _e1 = yGsl + _t - yGsl1

            End If

            Return _e1
        End Get
    End Property

    Public ReadOnly Property e2() As Double
        Get

            If (_e2 = Nothing) Then

                ' Distance from the column centroid to the plate mid-plane t / 2.
                _e2 = yGsl1 - _t / 2

            End If

            Return _e2
        End Get
    End Property

    Public ReadOnly Property e() As Double
        Get

            If (_e = Nothing) Then

                ' The larger eccentricity drives alfae.
                _e = IIf(e1 > e2, e1, e2)

            End If

            Return _e
        End Get
    End Property

    Public ReadOnly Property alfae() As Double
        Get

            ' Computed only when e > 0; otherwise it stays 0 and is retried on each read. Example
            ' for an open stiffener with i = 50 and e = 25: 0.49 + 0.09 / 2 = 0.535, while
            ' V-shaped stiffeners start from 0.34.
            If (_alfae = Nothing) AndAlso (e > 0) Then

                If _IsVshaped Then
                    _alfae = 0.34 + 0.09 / (i / e)

                Else
                    _alfae = 0.49 + 0.09 / (i / e)

                End If

            End If

            Return _alfae
        End Get
    End Property

    Public ReadOnly Property Fi() As Double
        Get

            If (_Fi = Nothing) Then

                ' Buckling-curve term 0.5 * (1 + alfae * (Lambdac - 0.2) + Lambdac^2), used only
                ' by chic.
                _Fi = 0.5 * (1 + alfae * (Lambdac - 0.2) + (Lambdac) ^ 2)

            End If

            Return _Fi
        End Get
    End Property

    Public ReadOnly Property chic() As Double
        Get

            If (_chic = Nothing) Then


                ' Example: Lambdac = 1 and alfae = 0.535 give Fi = 1.214 and chic = 1 / (1.214 +
                ' sqrt(1.474 - 1)) ≈ 0.53. With Lambdac = 0, Fi drops below 0.5 and the result
                ' above 1 is capped.
                _chic = 1 / (Fi + Sqrt(Fi ^ 2 - (Lambdac) ^ 2))
                If _chic > 1 Then _chic = 1

            End If

            Return _chic
        End Get
    End Property

    Public ReadOnly Property csi() As Double
        Get

            If (_csi = Nothing) Then


                ' Weight between column-like and plate-like behaviour: SigmacrPlate /
                ' SigmacrColumn - 1 clamped to [0, 1]; for example, 600 / 400 - 1 = 0.5. It is 0
                ' when SigmacrColumn is 0.
                If SigmacrColumn > 0 Then

                    _csi = (SigmacrPlate / SigmacrColumn) - 1

                    If _csi < 0 Then _csi = 0
                    If _csi > 1 Then _csi = 1

                Else

                    _csi = 0

                End If

            End If

            Return _csi
        End Get

    End Property

    Public ReadOnly Property rhoc() As Double
        Get

            If (_rhoc = Nothing) Then

                ' Blends chic (at csi = 0) into rho (at csi = 1) with weight csi * (2 - csi).
                ' Example: csi = 0.5, rho = 0.8 and chic = 0.5 give 0.3 * 0.75 + 0.5 = 0.725.
                _rhoc = (rho - chic) * csi * (2 - csi) + chic

            End If

            Return _rhoc
        End Get

    End Property

    Public ReadOnly Property Aceff() As Double
        Get

            If (_Aceff = Nothing) Then


                ' An unstiffened plate is reduced by the whole-plate rho over the width b.
                If IsNoStiffened Then

                    _Aceff = rho * b * _t

                Else
                    ' Notmult = 0 keeps the stiffeners' effective area inside the rhoc-reduced
                    ' sum. Notmult = 1 removes it, so Aceff then holds plate area only.
                    Dim Notmult As Double = IIf(IsIncludeAreaStiff, 0, 1)

                    '4.5.4(6) Evaluate effective area (Ac,eff) of the compressed flange.	(see d-100)			 	
                    If _IsInternal Then

                        ' Aceffloc covers both halves of an internal panel; the two edge strips
                        ' are added unreduced, and the total is halved to match the half width.
                        _Aceff = ((Aceffloc - 2 * _Nstiff * Asleff * Notmult) * rhoc + 2 * bedgeeff * _t) / 2

                    Else

                        ' Outstand: a single unreduced edge strip is added.
                        _Aceff = (Aceffloc - _Nstiff * Asleff * Notmult) * rhoc + (bedgeeff * _t)

                    End If

                End If

            End If

            Return _Aceff
        End Get
    End Property

    Public ReadOnly Property ygAceff() As Double
        Get

            If (_ygAceff = Nothing) Then


                ' Centroid from the plate face away from the stiffeners. Plate parts sit at t / 2
                ' and stiffeners at yGsleff + t, all scaled by rhoc except the edge strips. The
                ' internal numerator covers both halves, hence the division by 2 * Aceff.
                If Not (IsNoStiffened) And (IsIncludeAreaStiff) Then

                    If _IsInternal Then

                        _ygAceff = (((Aceffloc - 2 * _Nstiff * Asleff) * rhoc + 2 * bedgeeff * _t) * _t / 2 + 2 * _Nstiff * Asleff * rhoc * (yGsleff + _t)) / (2 * Aceff)

                    Else

                        _ygAceff = (((Aceffloc - _Nstiff * Asleff) * rhoc + bedgeeff * _t) * _t / 2 + _Nstiff * Asleff * rhoc * (yGsleff + _t)) / Aceff
                    End If

                Else

                    ' With no stiffeners, or with their area excluded, the centroid is
                    ' mid-thickness.
                    _ygAceff = _t / 2

                End If

            End If

            Return _ygAceff
        End Get

    End Property

    Public ReadOnly Property Jceff() As Double
        Get

            If (_Jceff = Nothing) Then

                ' An unstiffened plate gives rho times the bare-plate inertia about its own
                ' mid-plane.
                If (IsNoStiffened) Then

                    _Jceff = rho * 1 / 12 * (b) * _t ^ 3

                Else

                    ' Mult = 0 drops the stiffener web (Jceff4) and flange (Jceff5) terms when
                    ' stiffener area is not included.
                    Dim Mult As Double = IIf(IsIncludeAreaStiff, 1, 0)

                    'Jceff
                    Dim Jceff2 As Double
                    Dim Jceff3, Jceff4 As Double
                    Dim Jceff5 As Double
                    Dim JceffInt As Double
                    Dim Jceff6, Jceff7, Jceff8 As Double

                    ' Each JceffN is an own-inertia plus parallel-axis term about ygAceff for one
                    ' kind of sub-panel, using that part's effective width and area.
                    Jceff2 = 1 / 12 * beffI * _t ^ 3 + AeffI * (_t / 2 - ygAceff) ^ 2
                    Jceff3 = 1 / 12 * beffII * _t ^ 3 + AeffII * (_t / 2 - ygAceff) ^ 2

                    Dim beta_prime_borserln_III As Double
                    ' Same web inclination angle used by bpIII and tpslIII.
                    beta_prime_borserln_III = Atan((_bII - _bIV) / 2 / _bIII)

                    'Jceff4 e Jceff5
                    If IsVshaped Then

                        'Attenzione a JceffIII, non è al limite corretta, è sufficiente però al nostro caso, andrebbe corretta successivamente

                        Jceff4 = (1 / 12 * tpslIII * bIII ^ 3 - 1 / 12 * tpslIII * ((bpIII - beffIII) / Cos(beta_prime_borserln_III)) ^ 3 + AeffIII * (bIII / 2 + _t - ygAceff) ^ 2) * Mult

                        '(C7.101.4bIV)
                        Jceff5 = (1 / 12 * beffIV * tslIII ^ 3 + AeffIV * (bIII + _t - ygAceff) ^ 2) * Mult

                    Else

                        ' Open stiffener web: the full web inertia minus the inertia of its lost
                        ' length bIII - beffIII, with the flange (part IV) centred at bIII + t.
                        Jceff4 = (1 / 12 * tslIII * bIII ^ 3 - 1 / 12 * tslIII * (bIII - beffIII) ^ 3 + AeffIII * (bIII / 2 + _t - ygAceff) ^ 2) * Mult
                        Jceff5 = (1 / 12 * beffIV * tslIV ^ 3 + AeffIV * (bIII + _t - ygAceff) ^ 2) * Mult

                    End If

                    'Jceff6, Jceff7 e Jceff8
                    Jceff6 = 1 / 12 * beffV * _t ^ 3 + AeffV * (_t / 2 - ygAceff) ^ 2
                    ' Parts VI and VII are plate strips, so they sit at t / 2 like parts I, II and
                    ' V.
                    Jceff7 = 1 / 12 * beffVI * _t ^ 3 + AeffVI * (_t / 2 - ygAceff) ^ 2
                    Jceff8 = 1 / 12 * beffVII * _t ^ 3 + AeffVII * (_t / 2 - ygAceff) ^ 2


                    'JceffInt
                    JceffInt = 1 / 12 * bedgeeff * _t ^ 3 + bedgeeff * _t * (_t / 2 - ygAceff) ^ 2

                    If IsInternal Then

                        'IsInternal=True###########################################################
                        If _IsVshaped Then

                            _Jceff = (_Nstiff * (Jceff3 + Jceff5 + 2 * Jceff4) + (_Nstiff - 1) * Jceff2 + Jceff2 / 2 + Jceff6 / 2) * rhoc + JceffInt

                        Else

                            _Jceff = (_Nstiff * (Jceff5 + Jceff4) + (_Nstiff - 1) * Jceff2 + Jceff2 / 2 + Jceff6 / 2) * rhoc + JceffInt

                        End If

                    Else

                        'IsInternal=False##########################################################
                        If _IsVshaped Then

                            _Jceff = (_Nstiff * (Jceff3 + Jceff5 + 2 * Jceff4) + (_Nstiff - 1) * Jceff2 + Jceff8 + Jceff7 / 2) * rhoc + JceffInt

                        Else

                            _Jceff = (_Nstiff * (Jceff5 + Jceff4) + (_Nstiff - 1) * Jceff2 + Jceff8 + Jceff7 / 2) * rhoc + JceffInt

                        End If


                    End If

                End If

            End If

            Return _Jceff
        End Get
    End Property

    Public ReadOnly Property SigmacrColumn() As Double
        Get

            If (_SigmacrColumn = Nothing) Then

                ' The column critical stress is taken from the single stiffener-plus-strip column
                ' SigmacrSl.
                _SigmacrColumn = SigmacrSl

            End If


            Return _SigmacrColumn
        End Get
    End Property

    Public ReadOnly Property BetaAcC() As Double
        Get

            If (_BetaAcC = Nothing) Then

                If Asl1 > 0 Then

                    ' Ratio of effective to gross area of stiffener plus strip, scaling fy in
                    ' Lambdac; 0 without area.
                    _BetaAcC = Asl1eff / Asl1

                Else

                    _BetaAcC = 0

                End If

            End If

            Return _BetaAcC

        End Get

    End Property

    Public ReadOnly Property Lambdac() As Double
        Get

            If (_Lambdac = Nothing) Then

                'Attenzione!!! Non c'è modo di individuare quale irrigidimento sia in crisi locale
                'Per il momento sfrutto questa caratteristica, nel caso di più irrigidimenti si utilizza il peggiore.

                If _IsNoStiffened Then

                    _Lambdac = 0

                Else

                    ' fy is taken from the thinnest of plate and stiffener plates; V-shaped
                    ' stiffeners have no separate tslIV. This local fy hides the fy property.
                    Dim t_min As Double
                    If IsVshaped Then
                        t_min = Funzioni.Min(_t, _tslIII)
                    Else
                        t_min = Funzioni.Min(_t, _tslIII, _tslIV)
                    End If

                    Dim fy As Double = Service.calc_fy(t_min, SteelTable)

                    If SigmacrColumn > 0 Then

                        ' Column slenderness sqrt(BetaAcC * fy / SigmacrColumn); 0 for unstiffened
                        ' plates or when SigmacrColumn is 0.
                        _Lambdac = (BetaAcC * fy / SigmacrColumn) ^ 0.5

                    Else

                        _Lambdac = 0

                    End If

                End If

            End If

            Return _Lambdac
        End Get
    End Property

    Public ReadOnly Property rho() As Double
        Get

            If (_rho = Nothing) Then

                ' Whole-plate reduction using the caller's Classe and _IsInternal. It reads
                ' Lambdap, which for stiffened plates depends on Ksigma, BetaAcP and the whole
                ' sub-panel chain.
                _rho = Calc_rho(_IsCompressed, Classe, _IsInternal, Lambdap)

            End If

            Return _rho
        End Get
    End Property

    ''' <summary>
    ''' This setter and the other input setters only store the value. Cached results stay as they
    ''' were until resetVariabiliCache is called.
    ''' </summary>
    Public Property IsNoStiffened() As Boolean
        Get
            IsNoStiffened = _IsNoStiffened
        End Get

        Set(ByVal Value As Boolean)
            _IsNoStiffened = Value
        End Set
    End Property

    Public Property IsVshaped() As Boolean
        Get
            IsVshaped = _IsVshaped
        End Get

        Set(ByVal Value As Boolean)
            _IsVshaped = Value
        End Set
    End Property

    Public Property IsLshaped() As Boolean
        Get
            IsLshaped = _IsLshaped
        End Get

        Set(ByVal Value As Boolean)
            _IsLshaped = Value
        End Set
    End Property

    Public Property IsTshaped() As Boolean
        Get
            IsTshaped = _IsTshaped
        End Get

        Set(ByVal Value As Boolean)
            _IsTshaped = Value
        End Set
    End Property

    Public Property Nstiff() As Double
        Get
            Nstiff = _Nstiff
        End Get

        Set(ByVal Value As Double)
            _Nstiff = Value
        End Set
    End Property

    Public Property IsInternal() As Boolean
        Get
            IsInternal = _IsInternal
        End Get

        Set(ByVal Value As Boolean)
            _IsInternal = Value
        End Set
    End Property

    Public ReadOnly Property IsOutstand() As Boolean
        Get
            Return Not _IsInternal
        End Get
    End Property

    Public Property bI() As Double
        Get
            bI = _bI
        End Get

        Set(ByVal Value As Double)
            _bI = Value
        End Set
    End Property

    Public Property bII() As Double
        Get
            bII = _bII
        End Get

        Set(ByVal Value As Double)
            _bII = Value
        End Set
    End Property

    Public Property bIII() As Double
        Get
            bIII = _bIII
        End Get

        Set(ByVal Value As Double)
            _bIII = Value
        End Set
    End Property

    ''' <summary>
    ''' Length of the inclined V-shaped web, bIII / cos(angle) with angle = atan((bII - bIV) / (2 *
    ''' bIII)). Example: bII = 300, bIV = 100 and bIII = 200 give angle ≈ 26.57 degrees and bpIII ≈
    ''' 223.6; 0 when bIII is not positive.
    ''' </summary>
    Public ReadOnly Property bpIII() As Double
        Get

            If _bpIII = Nothing Then

                If _bIII > 0 Then

                    Dim beta_prime_borserln_III As Double

                    'NB: SLIDE 96 corretto in beta_prime_borserln_III = Atan((_bII - _bIV) / 2 / _bIII), verificare questa ultima vesione

                    beta_prime_borserln_III = Atan((_bII - _bIV) / 2 / _bIII)

                    _bpIII = _bIII / Cos(beta_prime_borserln_III)

                Else

                    _bpIII = 0

                End If


            End If

            bpIII = _bpIII

        End Get
    End Property

    Public ReadOnly Property tpslIII() As Double
        Get

            If (_tpslIII = Nothing) Then


                Dim beta_prime_borserln_III As Double

                'NB: SLIDE 96 corretto in beta_prime_borserln_III = Atan((_bII - _bIV) / 2 / _bIII), verificare questa ultima vesione

                beta_prime_borserln_III = Atan((_bII - _bIV) / 2 / _bIII)

                ' Horizontal thickness of the inclined web at the same angle; in the example
                ' above, tslIII = 10 becomes about 11.18.
                _tpslIII = _tslIII / Cos(beta_prime_borserln_III)

            End If

            tpslIII = _tpslIII

        End Get
    End Property

    Public Property bIV() As Double
        Get
            bIV = _bIV
        End Get

        Set(ByVal Value As Double)
            _bIV = Value
        End Set
    End Property

    Public ReadOnly Property bV() As Double
        Get

            If _bV = Nothing Then

                ' Plate width left at the edge after the stiffeners and gaps. Example: b = 1000,
                ' Nstiff = 2, bII = 200 and bI = 300 give 1000 - 400 - 300 - 150 = 150 for
                ' V-shaped and 1000 - 300 - 150 = 550 for open stiffeners.
                If _IsVshaped Then

                    _bV = _b - _Nstiff * _bII - (_Nstiff - 1) * _bI - _bI / 2

                Else

                    _bV = _b - (_Nstiff - 1) * _bI - _bI / 2

                End If

            End If

            bV = _bV

        End Get
    End Property

    Public Property bVI() As Double
        Get
            bVI = _bVI
        End Get

        Set(ByVal Value As Double)
            _bVI = Value
        End Set
    End Property

    Public ReadOnly Property bVII() As Double
        Get
            ' Computed only for outstand panels; internal ones keep 0, so beffVII and AeffVII are
            ' 0 too. Example for an open stiffener with b = 1000, bVI = 200, Nstiff = 2 and bI =
            ' 300: 1000 - 200 - 300 = 500.
            If (_bVII = Nothing) And IsOutstand Then

                If _IsVshaped Then

                    _bVII = _b - _bVI - _Nstiff * _bII - (_Nstiff - 1) * _bI

                Else

                    _bVII = _b - _bVI - (_Nstiff - 1) * _bI

                End If

            End If

            Return _bVII
        End Get
    End Property

    Public Property tslIII() As Double
        Get
            tslIII = _tslIII
        End Get

        Set(ByVal Value As Double)
            _tslIII = Value
        End Set
    End Property

    Public Property tslIV() As Double
        Get
            tslIV = _tslIV
        End Get

        Set(ByVal Value As Double)
            _tslIV = Value
        End Set
    End Property

    Public ReadOnly Property lambdapI() As Double
        Get

            ' Not cached, so each read repeats Calc_Lambdap. Example: bI = 300, t = 10 and eps = 1
            ' give 30 / 56.8 = 0.528, below 0.673, so rhoI = 1.
            Dim temp_lambdap As Double
            temp_lambdap = Calc_Lambdap(_bI, _t, True, epsFlange)
            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoI() As Double
        Get

            Dim temp_rho As Double

            ' Class 4 is passed so the reduction depends only on _IsCompressed and slenderness,
            ' not on Classe.
            temp_rho = Calc_rho(_IsCompressed, 4, True, lambdapI)

            Return temp_rho

        End Get
    End Property

    Public ReadOnly Property beffI() As Double
        Get

            If _beffI = Nothing Then

                ' Reduced width of one gap between stiffeners; AeffI multiplies it by the plate
                ' thickness.
                _beffI = _bI * rhoI

            End If

            Return _beffI
        End Get
    End Property

    Public ReadOnly Property AeffI() As Double
        Get

            If _AeffI = Nothing Then

                _AeffI = beffI * _t

            End If

            Return _AeffI
        End Get
    End Property

    Public ReadOnly Property lambdapII() As Double
        Get

            Dim temp_lambdap As Double
            temp_lambdap = Calc_Lambdap(_bII, _t, True, epsFlange)
            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoII() As Double
        Get

            Dim temp_rho As Double
            temp_rho = Calc_rho(_IsCompressed, 4, True, lambdapII)
            Return temp_rho

        End Get
    End Property

    Public ReadOnly Property beffII() As Double
        Get

            If _beffII = Nothing Then

                ' Same reduction for the plate strip bII, which is used only when the stiffeners
                ' are V-shaped.
                _beffII = _bII * rhoII

            End If

            Return _beffII
        End Get
    End Property

    Public ReadOnly Property AeffII() As Double
        Get

            If _AeffII = Nothing Then

                _AeffII = beffII * _t

            End If

            Return _AeffII
        End Get
    End Property

    Public ReadOnly Property lambdapIII() As Double
        Get

            ' The web slenderness uses the inclined length bpIII, which equals bIII when bII
            ' equals bIV, with the web's own thickness and epsilon.
            Dim temp_lambdap As Double
            'IsInternal penso che sia in True perchè a quel punto lo irrigidimento viene considerato simmetrico dal punto di vista locale (ergo lo faccio pensare come internal)
            temp_lambdap = Calc_Lambdap(bpIII, _tslIII, True, epstslIII)
            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoIII() As Double
        Get


            If (_rhoIII = Nothing) Then

                Dim temp_rho As Double

                temp_rho = Calc_rho(_IsCompressed, 4, True, lambdapIII)

                _rhoIII = temp_rho

            End If

            rhoIII = _rhoIII

        End Get
    End Property

    Public ReadOnly Property beffIII() As Double
        Get


            If (_beffIII = Nothing) Then
                ' V-shaped webs reduce the inclined length bpIII; open stiffeners reduce bIII.
                If _IsVshaped Then

                    _beffIII = bpIII * rhoIII

                Else

                    _beffIII = _bIII * rhoIII

                End If

            End If

            beffIII = _beffIII

        End Get
    End Property

    Public ReadOnly Property AeffIII() As Double
        Get


            If (_AeffIII = Nothing) Then


                ' The web area uses the nominal thickness _tslIII, even for inclined V webs.
                _AeffIII = beffIII * _tslIII

            End If

            AeffIII = _AeffIII

        End Get
    End Property

    Public ReadOnly Property lambdapIV() As Double
        Get


            Dim temp_lambdap As Double


            ' Branches are tested V, L, then T. If none of these flags is set, temp_lambdap stays
            ' 0.
            If _IsVshaped Then

                'Se è vshaped è internal anche lo irrigidimento

                temp_lambdap = Calc_Lambdap(_bIV, _tslIII, True, epstslIV)

                '4.7.5.1(3)

            ElseIf _IsLshaped Then

                'Se è lshaped allora è out anche lo irrigidimento
                temp_lambdap = Calc_Lambdap(_bIV, _tslIV, False, epstslIV)


            ElseIf _IsTshaped Then

                'Se è tshaped allora è out anche lo irrigidimento
                temp_lambdap = Calc_Lambdap((_bIV / 2), _tslIV, False, epstslIV)

            End If


            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoIV() As Double
        Get


            If (_rhoIV = Nothing) Then

                Dim temp_rho As Double

                ' Without a shape flag temp_rho stays 0, so beffIV and AeffIV become 0 and are
                ' recomputed on each read.
                If _IsVshaped Then

                    'Se è vshaped allora è internal

                    temp_rho = Calc_rho(_IsCompressed, 4, True, lambdapIV)

                    '4.7.5.4(3)

                ElseIf _IsLshaped Or _IsTshaped Then

                    'Se è lshaped allora è out

                    temp_rho = Calc_rho(_IsCompressed, 4, False, lambdapIV)

                End If

                _rhoIV = temp_rho

            End If

            Return _rhoIV

        End Get
    End Property

    Public ReadOnly Property beffIV() As Double
        Get


            If (_beffIV = Nothing) Then


                ' Effective width of the stiffener flange part IV, reduced by rhoIV.
                _beffIV = _bIV * rhoIV

            End If

            Return _beffIV
        End Get
    End Property

    Public ReadOnly Property AeffIV() As Double
        Get


            If (_AeffIV = Nothing) Then
                ' V-shaped stiffeners use the web thickness _tslIII for part IV; without a shape
                ' flag _AeffIV stays 0.
                If _IsVshaped Then

                    'ATTENZIONE!!! le bande sono senza danno del piano medio -> si può usare lo spessore nominale

                    _AeffIV = beffIV * _tslIII

                ElseIf _IsLshaped Or _IsTshaped Then

                    _AeffIV = beffIV * _tslIV

                End If

            End If

            Return _AeffIV
        End Get
    End Property

    Public ReadOnly Property lambdapV() As Double
        Get

            Dim temp_lambdap As Double
            ' The edge strip bV is treated as an internal plate part.
            temp_lambdap = Calc_Lambdap(bV, _t, True, epsFlange)
            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoV() As Double
        Get

            Dim temp_rho As Double
            temp_rho = Calc_rho(_IsCompressed, 4, True, lambdapV)

            Return temp_rho

        End Get
    End Property

    Public ReadOnly Property beffV() As Double
        Get


            If (_beffV = Nothing) Then


                ' bV comes from the cached bV property, so it reflects b, bI and bII as they were
                ' when first read.
                _beffV = bV * rhoV

            End If

            Return _beffV
        End Get
    End Property

    Public ReadOnly Property AeffV() As Double
        Get


            If (_AeffV = Nothing) Then


                _AeffV = beffV * _t

            End If

            Return _AeffV
        End Get
    End Property

    Public ReadOnly Property lambdapVI() As Double
        Get

            Dim temp_lambdap As Double
            ' bVI is a direct input, treated as an internal plate part.
            temp_lambdap = Calc_Lambdap(_bVI, _t, True, epsFlange)
            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoVI() As Double
        Get

            Dim temp_rho As Double
            temp_rho = Calc_rho(_IsCompressed, 4, True, lambdapVI)
            Return temp_rho

        End Get
    End Property

    Public ReadOnly Property beffVI() As Double
        Get


            If (_beffVI = Nothing) Then


                ' Reduced width of part VI; bedgeeff later reads this field directly.
                _beffVI = _bVI * rhoVI

            End If

            Return _beffVI
        End Get
    End Property

    Public ReadOnly Property AeffVI() As Double
        Get


            If (_AeffVI = Nothing) Then


                _AeffVI = beffVI * _t

            End If

            Return _AeffVI
        End Get
    End Property

    Public ReadOnly Property lambdapVII() As Double
        Get


            Dim temp_lambdap As Double
            ' Part VII is the only plate part checked as an outstand.
            temp_lambdap = Calc_Lambdap(bVII, _t, False, epsFlange)
            Return temp_lambdap

        End Get
    End Property

    Public ReadOnly Property rhoVII() As Double
        Get


            Dim temp_rho As Double
            temp_rho = Calc_rho(_IsCompressed, 4, False, lambdapVII)
            Return temp_rho

        End Get
    End Property

    Public ReadOnly Property beffVII() As Double
        Get


            If (_beffVII = Nothing) Then


                ' Zero for internal panels because bVII is 0 there.
                _beffVII = bVII * rhoVII

            End If

            Return _beffVII
        End Get
    End Property

    Public ReadOnly Property AeffVII() As Double
        Get


            If (_AeffVII = Nothing) Then


                _AeffVII = beffVII * _t

            End If

            Return _AeffVII

        End Get
    End Property

    Public ReadOnly Property Asl() As Double
        Get


            ' Gross stiffener area without the plate; it stays 0 for unstiffened plates. Open
            ' example: bIII = 200, tslIII = 10, bIV = 100 and tslIV = 12 give 2000 + 1200 = 3200.
            If (_Asl = Nothing) And Not IsNoStiffened Then

                If _IsVshaped Then

                    _Asl = (_bIV + 2 * bpIII) * _tslIII

                Else

                    _Asl = _bIII * _tslIII + _bIV * _tslIV

                End If

            End If

            Return _Asl
        End Get
    End Property

    Public ReadOnly Property Ssl() As Double
        Get


            ' First moment about the plate face the stiffener stands on: the web centroid is at
            ' bIII / 2, and the flange at bIII + tslIV / 2 (open) or at bIII (V). Open example:
            ' 200000 + 1200 * 206 = 447200, so yGsl = 139.75.
            If (_Ssl = Nothing) And Not IsNoStiffened Then

                If _IsVshaped Then

                    _Ssl = _bIV * _tslIII * _bIII + 2 * bpIII * _tslIII * _bIII / 2

                Else

                    _Ssl = _tslIII * _bIII ^ 2 / 2 + _bIV * _tslIV * (_bIII + _tslIV / 2)

                End If

            End If

            Return _Ssl
        End Get
    End Property

    Public ReadOnly Property yGsl() As Double
        Get

            If (_yGsl = Nothing) Then

                ' Without stiffener area the centroid is 0.
                If Asl > 0 Then

                    _yGsl = Ssl / Asl

                Else
                    _yGsl = 0

                End If

            End If

            Return _yGsl

        End Get
    End Property

    Public ReadOnly Property Jsl() As Double
        Get


            ' Parallel-axis inertia about yGsl. For V-shaped stiffeners, 1/6 * tpslIII * bIII^3 is
            ' the own inertia of both webs together.
            If (_Jsl = Nothing) And Not IsNoStiffened Then

                If _IsVshaped Then

                    _Jsl = 1 / 12 * _bIV * _tslIII ^ 3 + _bIV * _tslIII * (_bIII - yGsl) ^ 2 + 1 / 6 * tpslIII * _bIII ^ 3 + 2 * _tslIII * bpIII * (_bIII / 2 - yGsl) ^ 2

                Else

                    _Jsl = 1 / 12 * _bIV * _tslIV ^ 3 + _bIV * _tslIV * (_bIII + _tslIV / 2 - yGsl) ^ 2 + 1 / 12 * _tslIII * _bIII ^ 3 + _tslIII * _bIII * (_bIII / 2 - yGsl) ^ 2

                End If

            End If

            Return _Jsl
        End Get
    End Property

    Public ReadOnly Property Altot() As Double
        Get


            If (_Altot = Nothing) Then

                ' Gross area with stiffeners added only when IsIncludeAreaStiff is set; b = 1000,
                ' t = 20, Nstiff = 2 and Asl = 3200 give 20000 + 6400 = 26400. Unlike Al, it is
                ' not doubled for internal panels.
                _Altot = _b * _t + _Nstiff * Asl * IIf(IsIncludeAreaStiff, 1, 0)

            End If

            Return _Altot

        End Get
    End Property

    Public ReadOnly Property ygAltot() As Double
        Get


            If (_ygAltot = Nothing) Then


                ' Area-weighted centroid of plate (t / 2) and stiffeners (yGsl + t); it falls back
                ' to mid-thickness when stiffeners are absent or excluded.
                If Not IsNoStiffened And IsIncludeAreaStiff Then

                    _ygAltot = (_b * _t * _t / 2 + _Nstiff * Asl * (yGsl + _t) * IIf(IsIncludeAreaStiff, 1, 0)) / Altot

                Else

                    _ygAltot = _t / 2

                End If

            End If

            Return _ygAltot

        End Get
    End Property

    Public ReadOnly Property Jltot() As Double
        Get


            If (_Jltot = Nothing) Then

                ' Inertia about ygAltot, with stiffener terms switched by IsIncludeAreaStiff.
                _Jltot = 1 / 12 * _b * _t ^ 3 + _b * _t * (ygAltot - _t / 2) ^ 2 + _Nstiff * Jsl * IIf(IsIncludeAreaStiff, 1, 0) + _Nstiff * Asl * IIf(IsIncludeAreaStiff, 1, 0) * (yGsl + _t - ygAltot) ^ 2

            End If

            Return _Jltot

        End Get
    End Property

    Public ReadOnly Property J() As Double
        Get

            If (_J = Nothing) Then

                ' Gross inertia about yG with stiffeners always included. Internal panels double
                ' it to cover both halves, and Ksigma compares it with templ built on 2 * _b.
                If _IsInternal Then

                    'Qui si ragionava con sezione chiusa.

                    _J = 2 * (_b * _t ^ 3 / 12 + _b * _t * (_t / 2 - yG) ^ 2 + _Nstiff * Jsl + _Nstiff * Asl * (yGsl + _t - yG) ^ 2)

                Else

                    _J = _b * _t ^ 3 / 12 + _b * _t * (_t / 2 - yG) ^ 2 + _Nstiff * Jsl + _Nstiff * Asl * (yGsl + _t - yG) ^ 2

                End If

            End If

            Return _J
        End Get
    End Property

    Public ReadOnly Property Al() As Double
        Get

            If (_Al = Nothing) Then

                If _IsInternal Then

                    ' Gross area with stiffeners always included, doubled for internal panels.
                    _Al = 2 * (_b * _t + _Nstiff * Asl)

                Else

                    _Al = _b * _t + _Nstiff * Asl

                End If

            End If
            Return _Al
        End Get
    End Property

    Public ReadOnly Property S() As Double
        Get

            If (_S = Nothing) Then

                If _IsInternal Then

                    ' First moment from the plate face away from the stiffeners, on the same
                    ' doubled basis as Al.
                    _S = 2 * (_b * _t ^ 2 / 2 + _Nstiff * Asl * (yGsl + _t))

                Else

                    _S = _b * _t ^ 2 / 2 + _Nstiff * Asl * (yGsl + _t)

                End If

            End If
            Return _S
        End Get

    End Property

    Public ReadOnly Property yG() As Double
        Get

            If (_yG = Nothing) Then

                ' For the open example (b = 1000, t = 20, Nstiff = 2, Asl = 3200, yGsl = 139.75),
                ' S = 200000 + 6400 * 159.75 = 1222400 and yG ≈ 46.3.
                If Al > 0 Then

                    _yG = S / Al

                Else

                    _yG = 0

                End If

            End If

            Return _yG

        End Get
    End Property

    Public ReadOnly Property bedge() As Double
        Get

            If (_bedge = Nothing) Then

                ' Half of bV (internal) or of bVI (outstand) is the edge strip. It is left out of
                ' Ac and added unreduced in Aceff and Jceff.
                If _IsInternal Then

                    _bedge = bV / 2

                Else

                    _bedge = _bVI / 2

                End If

            End If

            Return _bedge
        End Get
    End Property

    Public ReadOnly Property bedgeeff() As Double
        Get

            If (_bedgeeff = Nothing) Then

                ' The outstand branch reads the _beffVI field, so it depends on beffVI having been
                ' read first. Aceff, ygAceff and Jceff all read Aceffloc or AeffVI before this.
                If _IsInternal Then

                    _bedgeeff = beffV / 2

                Else

                    _bedgeeff = _beffVI / 2

                End If

            End If

            Return _bedgeeff
        End Get
    End Property

    Public ReadOnly Property Ac() As Double
        Get

            If (_Ac = Nothing) Then

                ' Gross area minus the edge strips. Outstand example: Al = 26400, bVI = 200 and t
                ' = 20 give 26400 - 100 * 20 = 24400.
                If _IsInternal Then

                    _Ac = Al - 2 * bedge * _t

                Else

                    _Ac = Al - bedge * _t

                End If

            End If

            Return _Ac
        End Get
    End Property

    Public ReadOnly Property Aceffloc() As Double
        Get

            If (_Aceffloc = Nothing) Then

                If _IsInternal Then

                    If _IsVshaped Then

                        _Aceffloc = (_Nstiff * (AeffII + Asleff) + (_Nstiff - 1) * AeffI + AeffI / 2 + AeffV / 2) * 2

                    Else

                        _Aceffloc = (_Nstiff * Asleff + (_Nstiff - 1) * AeffI + AeffI / 2 + AeffV / 2) * 2

                    End If

                Else

                    ' Outstand panels add the stiffeners, Nstiff - 1 gaps, all of part VII and
                    ' half of part VI.
                    If _IsVshaped Then

                        _Aceffloc = _Nstiff * (AeffII + Asleff) + (_Nstiff - 1) * AeffI + AeffVII + AeffVI / 2

                    Else

                        _Aceffloc = _Nstiff * Asleff + (_Nstiff - 1) * AeffI + AeffVII + AeffVI / 2


                    End If

                End If
            End If
            Return _Aceffloc
        End Get
    End Property

    Public ReadOnly Property AslTot() As Double
        Get

            If (_AslTot = Nothing) Then

                ' Total gross stiffener area, used in alfa0 and Ksigma.
                _AslTot = _Nstiff * Asl

            End If

            Return _AslTot
        End Get
    End Property

    Public ReadOnly Property Asleff() As Double
        Get

            If (_Asleff = Nothing) Then

                ' A V-shaped stiffener counts two webs (part III) and one part IV.
                If _IsVshaped Then

                    _Asleff = AeffIV + 2 * AeffIII

                Else

                    _Asleff = AeffIV + AeffIII

                End If

            End If
            Return _Asleff
        End Get
    End Property

    Public ReadOnly Property Ssleff() As Double
        Get

            If (_Ssleff = Nothing) Then


                If _IsVshaped Then

                    ' Subtracts from Ssl the first moments of the lost fractions (1 - rho) of part
                    ' IV and the web, keeping their original lever arms.
                    _Ssleff = Ssl - _bIV * (1 - rhoIV) * _tslIII * _bIII - 2 * bpIII * (1 - rhoIII) * _tslIII * _bIII / 2

                Else

                    _Ssleff = Ssl - (_bIV) * (1 - rhoIV) * (_tslIV) * (_bIII + _tslIV / 2) - _bIII * (1 - rhoIII) * _tslIII * _bIII / 2

                End If

            End If

            Return _Ssleff
        End Get
    End Property

    Public ReadOnly Property yGsleff() As Double
        Get

            If (_yGsleff = Nothing) Then

                If Asleff > 0 Then

                    ' Effective stiffener centroid; 0 when no effective area remains.
                    _yGsleff = Ssleff / Asleff

                Else
                    _yGsleff = 0
                End If

            End If

            Return _yGsleff
        End Get
    End Property

    Public ReadOnly Property alfa0() As Double 'ATTENZIONE QUI NON VA BENE NEANCHE QUELLO DEL SLU, qui dovrebbe servire quello del SLE (le sigmacom cambiano!)
        Get


            '6 Stress distribution in the stiffened plates	NOTE: This clause gives a way to calculate stress distribution in the stiffened plates
            'of the effective cross sections. Other methods may be used if they give comparable results.
            '6.4 Effective areas Assume this clause for stiffened stiff struts too.

            If _b > 0 And _t > 0 Then

                ' Example: AslTot = 6400, b = 1000 and t = 20 give sqrt(1 + 0.32) ≈ 1.149. Missing
                ' b or t gives 1.
                alfa0 = Sqrt(1 + AslTot / _b / _t)

            Else

                alfa0 = 1

            End If


        End Get
    End Property

    Public Property Le() As Double
        Get
            Le = _Le
        End Get

        Set(ByVal Value As Double)
            _Le = Value
        End Set
    End Property


    Public ReadOnly Property k() As Double
        Get

            ' alfa0 * b / Le; for example, 1.149 * 1000 / 20000 ≈ 0.057. It stays 0 and is retried
            ' when Le is not positive.
            If (_k = Nothing) AndAlso (_Le > 0) Then

                _k = alfa0 * _b / _Le

            End If

            Return _k
        End Get
    End Property

    Public Property Posizione() As CBeff.TipoPosizione
        'NOTE: qui ci va come pilota un tipo posizione BMEFF così da passargli EndSupport o IntSupport specifici solo a lui,
        '      evitando le differenze tra interno e esterno, che saranno poi stabilite in questa classe

        Get
            Return _Posizione
        End Get

        Set(ByVal value As CBeff.TipoPosizione)
            _Posizione = value
        End Set
    End Property


    Public Property betaSLE() As Double
        Get
            Return _betaSLE
        End Get

        Set(ByVal value As Double)
            _betaSLE = value
        End Set
    End Property

    Public Property betaSLU() As Double
        Get
            Return _betaSLU
        End Get

        Set(ByVal value As Double)
            _betaSLU = value
        End Set
    End Property


    Public Property StringaBetaSLE() As String
        Get
            Return _StringaBetaSLE
        End Get

        Set(ByVal value As String)
            _StringaBetaSLE = value
        End Set
    End Property

    Public Property StringabetaSLU() As String
        Get
            Return _StringabetaSLU
        End Get

        Set(ByVal value As String)
            _StringabetaSLU = value
        End Set
    End Property


    Public ReadOnly Property TypeDescription() As String
        Get

            ' Flags are tested in the order L, T, V, so if several are set the first one wins.
            If _IsLshaped Then

                TypeDescription = "L"

            ElseIf _IsTshaped Then

                TypeDescription = "T"

            ElseIf _IsVshaped Then

                TypeDescription = "V"

            Else

                TypeDescription = "No stif."

            End If

        End Get
    End Property


#Region "SubFunction"

    Public Sub Calc_betaSLE()

        'NOTE:
        'beta interno è beta ter in EC3
        'beta esterno è beta bis in EC3

        Dim temp_alfa, temp_betaIN, temp_betaOUT As Double

        ' k <= 0.02 gives no reduction, and the middle and high ranges use the formulas shown.
        ' Example for k = 0.1: temp_alfa = 1 / 1.064 ≈ 0.940 and temp_betaOUT = 1 / (1 + 0.576 +
        ' 0.016) ≈ 0.628.
        If k <= 0.02 Then

            temp_alfa = 1
            temp_betaOUT = 1

        ElseIf k > 0.02 And k <= 0.7 Then

            temp_alfa = 1 / (1 + 6.4 * (k ^ 2))
            temp_betaOUT = 1 / (1 + 6 * (k - 0.0004 / (k)) + 1.6 * k ^ 2)

        ElseIf k > 0.7 Then

            temp_alfa = 1 / (5.9 * k)
            temp_betaOUT = 1 / (8.6 * k)


        End If

        ' temp_betaIN is min(0.55 + 0.025 / k, 1) times temp_alfa; for k = 0.1 the factor is 0.8,
        ' giving about 0.752. For k = 0 the division gives +Infinity, the comparison fails and
        ' temp_betaIN equals temp_alfa = 1.
        temp_betaIN = IIf((0.55 + (0.025 / k)) * temp_alfa <= temp_alfa, (0.55 + (0.025 / k)) * temp_alfa, temp_alfa)


        ' EndSupport takes temp_betaIN, Riva and Corrente take temp_alfa, and IntSupport and
        ' Sbalzo take temp_betaOUT. Any other position leaves _betaSLE unchanged.
        Select Case _Posizione

            Case CBeff.TipoPosizione.EndSupport

                _betaSLE = temp_betaIN

            Case CBeff.TipoPosizione.Riva, CBeff.TipoPosizione.Corrente

                _betaSLE = temp_alfa

            Case CBeff.TipoPosizione.IntSupport, CBeff.TipoPosizione.Sbalzo

                _betaSLE = temp_betaOUT

        End Select


    End Sub

    Public Sub Calc_betaSLU()

        ' Reads the current _betaSLE, so Calc_betaSLE must run first. For _betaSLE = 0.940 and k =
        ' 0.1 it gives about 0.994, and with k = 0 it gives 1.
        _betaSLU = _betaSLE ^ k


    End Sub

#End Region

#Region "FunzioniSplit"
    ''' <summary>
    ''' Plate reduction factor. It is 1 unless the part is compressed and of class 4, and 0 when
    ''' lamp is not positive. The branch is chosen by the IsInt argument, not by the panel's own
    ''' _IsInternal. Thresholds are 0.673 for internal and 0.748 for outstand parts, and the result is
    ''' capped at 1.
    ''' </summary>
    Private Function Calc_rho(ByVal IsCOmpr As Boolean, ByVal clsse As Integer, ByVal IsInt As Boolean, ByVal lamp As Double) As Double

        If IsCOmpr And clsse = 4 Then

            If lamp > 0 Then

                'A16.1 (5) deal with full panels
                '(5) For a full panel continuously supported on four sides, the following expressions apply:
                If IsInt Then

                    'NOTE: questa è la vecchia definizione con CNR alla base, si è pensato di prendere quella trovata in EC4 check codice fonte vedi excel "Confronto normative.xlsx"

                    If lamp <= 0.673 Then

                        Calc_rho = 1

                    Else

                        ' Example: lamp = 1.0 gives (1 - 0.22) / 1 = 0.78. Just above 0.673 the
                        ' formula slightly exceeds 1, and the cap returns 1.
                        Dim temp_rhoIntPnl As Double = (lamp - 0.22) / lamp ^ 2

                        If temp_rhoIntPnl > 1 Then

                            Calc_rho = 1

                        Else

                            Calc_rho = temp_rhoIntPnl

                        End If

                    End If

                Else

                    If lamp <= 0.748 Then

                        Calc_rho = 1

                    Else

                        ' Example: lamp = 1.0 gives (1 - 0.188) / 1 = 0.812.
                        Dim temp_rhoOutPnl As Double = (lamp - 0.188) / (lamp ^ 2)

                        If temp_rhoOutPnl > 1 Then

                            Calc_rho = 1

                        Else

                            Calc_rho = temp_rhoOutPnl

                        End If

                    End If


                End If


            Else

                Calc_rho = 0

            End If

        Else

            Calc_rho = 1

        End If


    End Function
    ''' <summary>
    ''' Slenderness (b / t) / (28.4 * eps * sqrt(ksigma)), with ksigma 4 for internal and 0.43 for
    ''' outstand parts. Example: b = 1000, t = 20 and eps = 1 give 50 / 56.8 = 0.880 internal and 50
    ''' / 18.62 ≈ 2.685 outstand. When thickness or eps is not positive it returns the default 0,
    ''' which Calc_rho turns into 0 for compressed parts.
    ''' </summary>
    Private Function Calc_Lambdap(ByVal inp_b As Double, ByVal inp_t As Double, _
                                  ByVal IsInt As Boolean, ByVal inp_eps As Double) As Double

        If inp_t > 0 And inp_eps > 0 Then

            If IsInt Then

                Dim temp_Ksigma As Double = 4

                'ATTENZIONE A QUESTO #################################
                Calc_Lambdap = inp_b / inp_t / (28.4 * inp_eps * temp_Ksigma ^ 0.5)

            Else

                Dim temp_Ksigma As Double = 0.43

                Calc_Lambdap = inp_b / inp_t / (28.4 * inp_eps * temp_Ksigma ^ 0.5)

            End If

        End If

    End Function

#End Region

    ''' <summary>
    ''' Clears each lazily cached derived value so the next reads recompute from the current inputs;
    ''' call it after changing any input property. It does not touch _betaSLE and _betaSLU, so
    ''' Calc_betaSLE and then Calc_betaSLU must be rerun to refresh them.
    ''' </summary>
    Public Sub resetVariabiliCache()

        _Ac = Nothing
        _Aceff = Nothing
        _Aceffloc = Nothing
        _AeffI = Nothing
        _AeffII = Nothing
        _AeffIII = Nothing
        _AeffIV = Nothing
        _AeffV = Nothing
        _AeffVI = Nothing
        _AeffVII = Nothing
        _Al = Nothing
        _Asl = Nothing
        _Asl1 = Nothing
        _Asl1eff = Nothing
        _AslTot = Nothing
        _Asleff = Nothing
        _BetaAcC = Nothing
        _BetaAcP = Nothing
        _Fi = Nothing
        _J = Nothing
        _Jsl = Nothing
        _Jsl1 = Nothing
        _Ksigma = Nothing
        _Lambdac = Nothing
        _S = Nothing
        _SigmacrColumn = Nothing
        _SigmacrPlate = Nothing
        _SigmacrSl = Nothing
        _Ssl = Nothing
        _Ssl1 = Nothing
        _Ssl1eff = Nothing
        _Ssleff = Nothing
        _alfae = Nothing
        _bV = Nothing
        _bVII = Nothing
        _bedge = Nothing
        _bedgeeff = Nothing
        _beffI = Nothing
        _beffII = Nothing
        _beffIII = Nothing
        _beffIV = Nothing
        _beffV = Nothing
        _beffVI = Nothing
        _beffVII = Nothing
        _bpIII = Nothing
        _bsl1 = Nothing
        _bsl1eff = Nothing
        _chic = Nothing
        _csi = Nothing
        _e = Nothing
        _e1 = Nothing
        _e2 = Nothing
        _i = Nothing
        _k = Nothing
        _rho = Nothing
        _rhoIII = Nothing
        _rhoIV = Nothing
        _rhoc = Nothing
        _tpslIII = Nothing
        _yG = Nothing
        _yGsl = Nothing
        _yGsl1 = Nothing
        _yGsl1eff = Nothing
        _yGsleff = Nothing
        _Jceff = Nothing
        _ygAceff = Nothing
        _Altot = Nothing
        _ygAltot = Nothing
        _Jltot = Nothing


    End Sub


End Class
