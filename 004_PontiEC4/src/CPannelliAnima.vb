''' <summary>
''' Stores a panel's sizes a, b and t, two edge stresses, a shear TauEd and a strength fy, and
''' derives buckling values from them. Only the stored fields are settable; every read-only property
''' is recomputed on each read. The chain runs from psi to Ksigma, then with Sigmacr0E to Lambdap,
''' then with psi to rho, and from rho to the effective widths. Shear runs separately through Ktau
''' to taucr and lambdawsgi. Fields must be set, usually through Inizializza, before any derived
''' value is read.
''' </summary>
Public Class CPannelliAnima

#Region "Proprieta"
    Private _a As Double
    Private _b As Double
    Private _t As Double
    Private _fy As Double
    Private _Sigmasup As Double
    Private _Sigmainf As Double
    Private _TauEd As Double
    Private _WebBreathingCheck As Boolean
    Private _WebBreathingCoeff As Double
#End Region

    ''' <summary>
    ''' Sets the seven inputs through their setters; WebBreathingCheck and WebBreathingCoeff keep
    ''' whatever they held before.
    ''' </summary>
    Sub Inizializza(ByVal inpa As Double, ByVal inpb As Double, ByVal inpt As Double, ByVal inpSigSup As Double, ByVal inpSigInf As Double, ByVal inpfy As Double, ByVal inpTauEd As Double)
        a = inpa
        b = inpb
        t = inpt
        Sigmasup = inpSigSup
        Sigmainf = inpSigInf
        fy = inpfy
        TauEd = inpTauEd
    End Sub

    Property a() As Double
        Get
            Return _a
        End Get
        Set(ByVal Value As Double)
            _a = Value
        End Set
    End Property

    Property b() As Double
        Get
            Return _b
        End Get
        Set(ByVal Value As Double)
            _b = Value
        End Set
    End Property

    Property t() As Double
        Get
            Return _t
        End Get
        Set(ByVal Value As Double)
            _t = Value
        End Set
    End Property

    Property fy() As Double
        Get
            Return _fy
        End Get
        Set(ByVal Value As Double)
            _fy = Value
        End Set
    End Property

    ''' <summary>
    ''' Scales (t/b)^2 by a fixed factor, e.g. t = 10 and b = 1000 give 190000 * 0.0001 = 19; a b of
    ''' zero or less returns 0 instead of dividing.
    ''' </summary>
    ReadOnly Property Sigmacr0E() As Double
        Get
            If _b > 0 Then
                Return 190000 * ((_t / _b) ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property

    Property Sigmasup() As Double
        Get
            Return _Sigmasup
        End Get
        Set(ByVal Value As Double)
            _Sigmasup = Value
        End Set
    End Property

    Property Sigmainf() As Double
        Get
            Return _Sigmainf
        End Get
        Set(ByVal Value As Double)
            _Sigmainf = Value
        End Set
    End Property

    ''' <summary>
    ''' Gives the magnitude of the lower stress when at least one stress is negative or zero, e.g.
    ''' -100 and 50 give 100, and gives 0 when both are positive.
    ''' </summary>
    ReadOnly Property SigmaEd() As Double
        Get
            If _Sigmasup * _Sigmainf <= 0 Then
                Return IIf(_Sigmasup < _Sigmainf, Math.Abs(_Sigmasup), Math.Abs(_Sigmainf))
            ElseIf _Sigmasup < 0 And _Sigmainf < 0 Then
                Return IIf(_Sigmasup < _Sigmainf, Math.Abs(_Sigmasup), Math.Abs(_Sigmainf))
            ElseIf _Sigmasup > 0 And _Sigmainf > 0 Then
                Return 0
            End If
        End Get
    End Property

    Property TauEd() As Double
        Get
            Return _TauEd
        End Get
        Set(ByVal Value As Double)
            _TauEd = Value
        End Set
    End Property

    Property WebBreathingCheck() As Boolean
        Get
            Return _WebBreathingCheck
        End Get
        Set(ByVal Value As Boolean)
            _WebBreathingCheck = Value
        End Set
    End Property

    Property WebBreathingCoeff() As Double
        Get
            Return _WebBreathingCoeff
        End Get
        Set(ByVal Value As Double)
            _WebBreathingCoeff = Value
        End Set
    End Property

    ''' <summary>
    ''' True when neither stress is negative, including when both are zero; the width properties
    ''' then return 0 and rho returns 1.
    ''' </summary>
    ReadOnly Property IsInTrazione() As Boolean
        Get
            If Funzioni.Min(New Double() {_Sigmasup, _Sigmainf}) >= 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Ratio of the larger to the smaller edge stress, e.g. -100 and 50 give 50 / -100 = -0.5; two
    ''' positive stresses give a value above 1.
    ''' </summary>
    ReadOnly Property psi() As Double
        Get
            Dim Sigmas(0 To 1) As Double
            Dim MaxSigma As Double
            Dim MinSigma As Double

            Sigmas(0) = _Sigmasup
            Sigmas(1) = _Sigmainf

            MaxSigma = Funzioni.Max(Sigmas)
            MinSigma = Funzioni.Min(Sigmas)

            If MinSigma <> 0 Then
                Return MaxSigma / MinSigma
            Else
                ' Avoids dividing by a zero smaller stress; the huge value sends Ksigma into its
                ' ipsi > 1 branch.
                Return 1.0E+50
            End If

        End Get
    End Property

    ReadOnly Property Ksigma() As Double
        Get
            Dim ipsi As Double

            ipsi = psi

            ' Ranges are tried in order. For example, psi = -0.5 falls in the third range: 7.81 +
            ' 3.145 + 2.445 = 13.4.
            If ipsi = 1 Then Return 4
            If ipsi < 1 And ipsi > 0 Then Return 8.2 / (1.05 + ipsi)
            If ipsi <= 0 And ipsi > -1 Then Return 7.81 - 6.29 * ipsi + 9.78 * ipsi ^ 2
            If ipsi <= -1 And ipsi >= -3 Then Return 5.98 * (1 - ipsi) ^ 2
            If ipsi < -3 Then Return 95.68
            If ipsi > 1 Then Return 1.0E+50

        End Get
    End Property

    ReadOnly Property SigmacrPlate() As Double
        Get
            Return Ksigma * Sigmacr0E
        End Get
    End Property

    ''' <summary>
    ''' Square root of fy over SigmacrPlate, e.g. fy = 355 and 19 * 13.4 = 254.6 give 1.181; the
    ''' result is 0 when that product is zero.
    ''' </summary>
    ReadOnly Property Lambdap() As Double
        Get
            If Sigmacr0E * Ksigma <> 0 Then
                Return (fy / (Sigmacr0E * Ksigma)) ^ 0.5
            Else
                Return 0
            End If
        End Get
    End Property

    ReadOnly Property bc() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                ' Past the tension check, a positive psi means both stresses are negative, so all
                ' of b counts; otherwise b / (1 - psi) is returned, e.g. psi = -0.5 and b = 1000
                ' give 666.7.
                If Me.psi > 0 Then
                    Return _b
                Else
                    Return _b / (1 - Me.psi)
                End If
            End If
        End Get
    End Property

    ReadOnly Property bcsup() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                ' The edge with the lower stress gets 2/(5 - psi) of bc, or 0.4 when psi <= 0, and
                ' bcinf mirrors this, so bcsup + bcinf = bc; psi = 0.5 splits bc as 2/4.5 and
                ' 2.5/4.5.
                If _Sigmasup < _Sigmainf Then
                    If Me.psi > 0 Then
                        Return 2 / (5 - Me.psi) * Me.bc
                    Else
                        Return 0.4 * Me.bc
                    End If
                Else
                    If Me.psi > 0 Then
                        Return (3 - Me.psi) / (5 - Me.psi) * Me.bc
                    Else
                        Return 0.6 * Me.bc
                    End If
                End If
            End If
        End Get
    End Property

    ReadOnly Property bcinf() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                If _Sigmasup < _Sigmainf Then
                    If Me.psi > 0 Then
                        Return (3 - Me.psi) / (5 - Me.psi) * Me.bc
                    Else
                        Return 0.6 * Me.bc
                    End If
                Else
                    If Me.psi > 0 Then
                        Return 2 / (5 - Me.psi) * Me.bc
                    Else
                        Return 0.4 * Me.bc
                    End If
                End If
            End If
        End Get
    End Property

    ReadOnly Property rho() As Double
        Get
            If Me.IsInTrazione Then
                Return 1.0#
            Else
                ' No reduction is applied up to 0.673. Above it, the formula uses max(3 + psi, 0)
                ' and caps the result at 1, e.g. Lambdap = 1.181 and psi = -0.5 give (1.181 -
                ' 0.1375) / 1.395 = 0.748.
                If Me.Lambdap <= 0.673 Then
                    Return 1.0#
                Else
                    rho = (Me.Lambdap - 0.055 * IIf(3 + Me.psi < 0, 0, 3 + Me.psi)) / (Me.Lambdap ^ 2)
                    If rho > 1 Then
                        rho = 1
                    End If
                    Return rho
                End If
            End If
        End Get
    End Property

    ReadOnly Property bceff() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                Return Me.rho * Me.bc
            End If
        End Get
    End Property

    ReadOnly Property bcsupeff() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                Return Me.rho * Me.bcsup
            End If
        End Get
    End Property

    ReadOnly Property bcinfeff() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                Return Me.rho * Me.bcinf
            End If
        End Get
    End Property

    ''' <summary>
    ''' The width lost from bc by rho, e.g. 666.7 - 0.748 * 666.7 = 167.9; it is 0 when rho is 1.
    ''' </summary>
    ReadOnly Property FiForo() As Double
        Get
            If Me.IsInTrazione Then
                Return 0
            Else
                Return Me.bc - Me.bceff
            End If
        End Get
    End Property

    ''' <summary>
    ''' The formula is chosen by a/b, e.g. a = 2000 and b = 1000 give 5.34 + 4 * 0.25 = 6.34.
    ''' </summary>
    ReadOnly Property Ktau() As Double
        Get
            If _a / _b >= 1 Then
                Return 5.34 + 4 * ((_b / _a) ^ 2)
            Else
                Return 4 + 5.34 * ((_b / _a) ^ 2)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same (t/b)^2 scaling as Sigmacr0E, times Ktau, e.g. 19 * 6.34 = 120.5.
    ''' </summary>
    ReadOnly Property taucr() As Double
        Get
            Dim tauCr0E As Double
            tauCr0E = 190000 * ((_t / _b) ^ 2)
            Return Ktau * tauCr0E
        End Get
    End Property

    ''' <summary>
    ''' For example, fy = 355, t = 10, b = 1000 and Ktau = 6.34 give epsilon = 0.814 and 1000 /
    ''' (37.4 * 10 * 0.814 * 2.518) = 1.305.
    ''' </summary>
    ReadOnly Property lambdawsgi() As Double
        Get
            Dim epsilon As Double
            epsilon = Math.Sqrt(235 / _fy)
            Return _b / (37.4 * _t * epsilon * Math.Sqrt(Ktau))
        End Get
    End Property

End Class
