''' <summary>
''' Models reinforcing steel for section checks. It stores the elastic modulus, characteristic
''' strength, safety factor, characteristic ultimate strain, hardening ratio and a group of extra
''' factors given at construction. From these it derives the design strength, yield strain and
''' design ultimate strain. The derived values are read-only and recomputed on every read, so
''' changing fyk, gammas or E at once changes fyd, Epssyd and what Sigs returns. Sigs turns a strain
''' into a stress with a bilinear law that is symmetric in tension and compression.
''' </summary>
Public Class CAcciaioOrdinario
    'Proprietà pubbliche
    Private cE As Double   'Modulo elastico istantaneo
    Public Property E As Double
        Get
            E = cE
        End Get
        Set(value As Double)
            cE = value
        End Set
    End Property
    Private cfyk As Double 'Resistenza caratteristica dell'acciaio
    Public Property fyk As Double
        Get
            fyk = cfyk
        End Get
        Set(value As Double)
            cfyk = value
        End Set
    End Property
    Private cgammas As Double 'Coeff di sicur  resistenza dell'acciaio
    Public Property gammas As Double
        Get
            gammas = cgammas
        End Get
        Set(value As Double)
            cgammas = value
        End Set
    End Property
    ''' <summary>
    ''' Returns 0 instead of dividing when gammas is not positive, so a steel built with the empty
    ''' constructor reports no design strength. Example: fyk 450 and gammas 1.15 give about 391.3.
    ''' </summary>
    Public ReadOnly Property fyd As Double 'Resistenza di progetto 
        Get
            If gammas > 0 Then
                fyd = fyk / gammas
            Else
                fyd = 0
            End If

        End Get
    End Property
    ''' <summary>
    ''' Strain at which the elastic branch reaches fyd. With fyd 391.3 and E 210000 it is about
    ''' 0.001863.
    ''' </summary>
    Public ReadOnly Property Epssyd As Double 'Deformazione ultima dell'acciaio
        Get
            Epssyd = fyd / E
        End Get
    End Property
    Private cEpsuk As Double 'Deformazione ultima caratteristica dell'acciaio
    Public Property Epsuk As Double
        Get
            Epsuk = cEpsuk
        End Get
        Set(value As Double)
            cEpsuk = value
        End Set
    End Property
    ''' <summary>
    ''' Fixed at nine tenths of Epsuk. Sigs scales its hardening branch to Epsuk, not to this value.
    ''' </summary>
    Public ReadOnly Property Epsud As Double 'Deformazione ultima di progetto dell'acciaio
        Get
            Epsud = 0.9 * Epsuk
        End Get
    End Property
    Private ckftfyk As Double
    Public Property kftfyk As Double
        Get
            kftfyk = ckftfyk
        End Get
        Set(value As Double)
            ckftfyk = value
        End Set
    End Property
    Private _gammaFf As Double
    Public Property gammaFf As Double
        Get
            Return _gammaFf
        End Get
        Set(value As Double)
            _gammaFf = value
        End Set
    End Property
    Private _gammaMf As Double
    Public Property gammaMf As Double
        Get
            Return _gammaMf
        End Get
        Set(value As Double)
            _gammaMf = value
        End Set
    End Property
    Private _Lambda2 As Double
    Public Property Lambda2 As Double
        Get
            Return _Lambda2
        End Get
        Set(value As Double)
            _Lambda2 = value
        End Set
    End Property
    Private _Lambda3 As Double
    Public Property Lambda3 As Double
        Get
            Return _Lambda3
        End Get
        Set(value As Double)
            _Lambda3 = value
        End Set
    End Property
    Private _Lambda4 As Double
    Public Property Lambda4 As Double
        Get
            Return _Lambda4
        End Get
        Set(value As Double)
            _Lambda4 = value
        End Set
    End Property
    Private _FiFat As Double
    Public Property FiFat As Double
        Get
            Return _FiFat
        End Get
        Set(value As Double)
            _FiFat = value
        End Set
    End Property
    Private _DeltaSigmaRsk As Double
    Public Property DeltaSigmaRsk As Double
        Get
            Return _DeltaSigmaRsk
        End Get
        Set(value As Double)
            _DeltaSigmaRsk = value
        End Set
    End Property
    ''' <summary>
    ''' The assignments do not depend on each other, because every derived value is computed only
    ''' when read.
    ''' </summary>
    Sub New(inp_E As Double, inp_fyk As Double,
            inp_gammas As Double, inp_Epsuk As Double,
            inp_kftfyk As Double, inp_gammaFf As Double,
            inp_gammaMF As Double, inp_Lambda2 As Double,
            inp_Lambda3 As Double, inp_Lambda4 As Double,
            inp_FiFat As Double, inp_DSigRsk As Double)
        E = inp_E
        fyk = inp_fyk
        gammas = inp_gammas
        Epsuk = inp_Epsuk
        kftfyk = inp_kftfyk
        gammaFf = inp_gammaFf
        gammaMf = inp_gammaMF
        Lambda2 = inp_Lambda2
        Lambda3 = inp_Lambda3
        Lambda4 = inp_Lambda4
        FiFat = inp_FiFat
        DeltaSigmaRsk = inp_DSigRsk
    End Sub
    Sub New()
    End Sub
    ''' <summary>
    ''' Between -Epssyd and +Epssyd the stress is x*E. Beyond that it rises linearly from fyd at
    ''' Epssyd to kftfyk*fyd at Epsuk, mirrored for compression. Example: fyd 391.3, Epssyd
    ''' 0.001863, kftfyk 1.15 and Epsuk 0.075 give a slope of about 802.6, so x = 0.01 maps to about
    ''' 397.8. No cap is applied past Epsuk.
    ''' </summary>
    Public Function Sigs(x As Double)
        If x > Epssyd Then
            Sigs = (kftfyk * fyd - fyd) / (Epsuk - Epssyd) * (x - Epssyd) + fyd
        End If
        ' The three tests split the real line without overlap. A strain exactly at plus or minus
        ' Epssyd takes the elastic branch.
        If x >= -Epssyd And x <= Epssyd Then
            Sigs = x * E
        End If
        If x < -Epssyd Then
            Sigs = -((kftfyk * fyd - fyd) / (Epsuk - Epssyd) * (Math.Abs(x) - Epssyd) + fyd)
        End If
    End Function
End Class
