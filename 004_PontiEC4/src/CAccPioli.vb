''' <summary>
''' Holds a fixed set of numeric inputs as read-write properties and does no computation of its own.
''' The inputs are scalar doubles, an integer count, two integer ids, and two five-slot arrays
''' exposed through indexed properties. The long constructor fills every field except _LambdaV from
''' its arguments, copying the arrays slot by slot. The parameterless constructor leaves every field
''' at its declared default. Q0 and N0 are fixed constants that no setter or constructor can change.
''' </summary>
Public Class CAccPioli

#Region "Proprieta"
    Private _fu As Double
    Private _Gammav As Double
    Private _gammaFf As Double
    Private _gammaMFs As Double
    Private _ks As Double
    Private _DeltaTauC As Double
    Private _DeltaSigmaC As Double
    Private _LambdaV As Double
    Private _LambdaV1 As Double
    Private _LambdaV2 As Double
    Private _LambdaV3 As Double
    Private _LambdaV4 As Double
    Private _Nobs As Integer
    ''' <summary>
    ''' Fixed at five slots, indices 0 to 4; neither the constructor nor the indexed properties ever
    ''' resize it.
    ''' </summary>
    Private _Q(0 To 4) As Double
    ''' <summary>
    ''' Parallel to _Q with the same five slots, though nothing here ties its values to those of _Q.
    ''' </summary>
    Private _PercQ(0 To 4) As Double
    Private _Qmlv As Double
    Private _Qml As Double
    ''' <summary>
    ''' Both ids and tLd start at these defaults, so an object built with New() still has non-zero
    ''' values for them; the long constructor overwrites all three.
    ''' </summary>
    Private _IdCategoriaTraffico As Integer = 2
    Private _IdDistribuzioneTraffico As Integer = 2
    Private _tLd As Double = 100
#End Region

    Property fu() As Double
        Get
            Return _fu
        End Get
        Set(ByVal Value As Double)
            _fu = Value
        End Set
    End Property

    Property Gammav() As Double
        Get
            Return _Gammav
        End Get
        Set(ByVal Value As Double)
            _Gammav = Value
        End Set
    End Property

    Property gammaFf() As Double
        Get
            Return _gammaFf
        End Get
        Set(ByVal Value As Double)
            _gammaFf = Value
        End Set
    End Property

    Property gammaMFs() As Double
        Get
            Return _gammaMFs
        End Get
        Set(ByVal Value As Double)
            _gammaMFs = Value
        End Set
    End Property

    Property ks() As Double
        Get
            Return _ks
        End Get
        Set(ByVal Value As Double)
            _ks = Value
        End Set
    End Property

    Property DeltaTauC() As Double
        Get
            Return _DeltaTauC
        End Get
        Set(ByVal Value As Double)
            _DeltaTauC = Value
        End Set
    End Property

    Property DeltaSigmaC() As Double
        Get
            Return _DeltaSigmaC
        End Get
        Set(ByVal Value As Double)
            _DeltaSigmaC = Value
        End Set
    End Property

    ''' <summary>
    ''' LambdaV has no constructor argument, unlike LambdaV1 to LambdaV4, so it stays at 0 unless
    ''' this setter is called.
    ''' </summary>
    Property LambdaV() As Double
        Get
            Return _LambdaV
        End Get
        Set(ByVal Value As Double)
            _LambdaV = Value
        End Set
    End Property

    Property LambdaV1() As Double
        Get
            Return _LambdaV1
        End Get
        Set(ByVal Value As Double)
            _LambdaV1 = Value
        End Set
    End Property

    Property LambdaV2() As Double
        Get
            Return _LambdaV2
        End Get
        Set(ByVal Value As Double)
            _LambdaV2 = Value
        End Set
    End Property

    Property LambdaV3() As Double
        Get
            Return _LambdaV3
        End Get
        Set(ByVal Value As Double)
            _LambdaV3 = Value
        End Set
    End Property

    Property LambdaV4() As Double
        Get
            Return _LambdaV4
        End Get
        Set(ByVal Value As Double)
            _LambdaV4 = Value
        End Set
    End Property

    Property Nobs() As Integer
        Get
            Return _Nobs
        End Get
        Set(ByVal Value As Integer)
            _Nobs = Value
        End Set
    End Property

    ''' <summary>
    ''' Default property, so obj(i) reads Qvk(i). i must lie in 0 to 4.
    ''' </summary>
    Default Property Qvk(ByVal i As Integer) As Double
        Get
            ' An index outside 0 to 4 throws IndexOutOfRangeException, both on read and on write.
            Return _Q(i)
        End Get
        Set(ByVal Value As Double)
            _Q(i) = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same 0 to 4 index range as Qvk.
    ''' </summary>
    Property PercQ(ByVal i As Integer) As Double
        Get
            Return _PercQ(i)
        End Get
        Set(ByVal Value As Double)
            _PercQ(i) = Value
        End Set
    End Property

    Property Qmlv() As Double
        Get
            Return _Qmlv
        End Get
        Set(ByVal Value As Double)
            _Qmlv = Value
        End Set
    End Property

    Property Qml() As Double
        Get
            Return _Qml
        End Get
        Set(ByVal Value As Double)
            _Qml = Value
        End Set
    End Property

    ''' <summary>
    ''' Returned as a literal on every read, so it is the same for every instance and cannot be set.
    ''' </summary>
    Public ReadOnly Property Q0() As Double
        Get
            Return 480000
        End Get
    End Property

    ''' <summary>
    ''' A constant like Q0, independent of Nobs and of every other field.
    ''' </summary>
    Public ReadOnly Property N0() As Double
        Get
            Return 500000
        End Get
    End Property

    Property IdCategoriaTraffico() As Integer
        Get
            Return _IdCategoriaTraffico
        End Get
        Set(ByVal Value As Integer)
            _IdCategoriaTraffico = Value
        End Set
    End Property

    Property IdDistribuzioneTraffico() As Integer
        Get
            Return _IdDistribuzioneTraffico
        End Get
        Set(ByVal Value As Integer)
            _IdDistribuzioneTraffico = Value
        End Set
    End Property

    Property tLd() As Double
        Get
            Return _tLd
        End Get
        Set(ByVal Value As Double)
            _tLd = Value
        End Set
    End Property

    ''' <summary>
    ''' Each argument is stored as given, with no range or consistency checks. inpQ and inpPercQ
    ''' must each have at least five elements, or the copy below throws IndexOutOfRangeException; a
    ''' Nothing array throws NullReferenceException.
    ''' </summary>
    Sub New(ByVal inpfu As Double, ByVal inpGammav As Double, ByVal inpks As Double, ByVal inpDeltaTauC As Double, _
                          ByVal inpDeltaSigmaC As Double, ByVal inpgammaFf As Double, ByVal inpgammaMFs As Double, _
                          ByVal inpLambdaV1 As Double, ByVal inpLambdaV2 As Double, ByVal inpLambdaV3 As Double, ByVal inpLambdaV4 As Double, _
                          ByVal inpNobs As Integer, ByVal inpQml As Double, ByVal inpQmlv As Double, _
                          ByVal inpQ() As Double, ByVal inpPercQ() As Double, ByVal InpCategoriaTraffico As Integer, ByVal InpDistribuzioneTraffico As Integer, ByVal inpLTd As Double)
        Me._fu = inpfu
        Me._Gammav = inpGammav
        Me._ks = inpks
        Me._DeltaTauC = inpDeltaTauC
        Me._DeltaSigmaC = inpDeltaSigmaC
        Me._gammaFf = inpgammaFf
        Me._gammaMFs = inpgammaMFs
        Me._LambdaV1 = inpLambdaV1
        Me._LambdaV2 = inpLambdaV2
        Me._LambdaV3 = inpLambdaV3
        Me._LambdaV4 = inpLambdaV4
        Me._Nobs = inpNobs
        Me._Qml = inpQml
        Me._Qmlv = inpQmlv
        ' Copies element values rather than keeping the caller's array, so later changes to inpQ
        ' do not reach this object; elements past index 4 are ignored.
        Me._Q(0) = inpQ(0)
        Me._Q(1) = inpQ(1)
        Me._Q(2) = inpQ(2)
        Me._Q(3) = inpQ(3)
        Me._Q(4) = inpQ(4)

        Me._PercQ(0) = inpPercQ(0)
        Me._PercQ(1) = inpPercQ(1)
        Me._PercQ(2) = inpPercQ(2)
        Me._PercQ(3) = inpPercQ(3)
        Me._PercQ(4) = inpPercQ(4)

        ' These three replace the field defaults, so passing 0 here yields 0, not 2 or 100.
        Me._IdCategoriaTraffico = InpCategoriaTraffico
        Me._IdDistribuzioneTraffico = InpDistribuzioneTraffico
        Me._tLd = inpLTd
    End Sub

    ''' <summary>
    ''' Leaves all doubles and Nobs at 0, both ids at 2, tLd at 100, and both arrays holding five
    ''' zeros.
    ''' </summary>
    Sub New()
    End Sub

End Class
