' Holds the material data for a structural steel: elastic modulus, Poisson's ratio, partial safety
' factors, three lambda values, an eta plafond value and one steel table each for the top flange,
' web and bottom flange. Values are set through the full constructor or the public properties and
' fields, with no validation. The shear modulus and the three steel grades are not stored but are
' worked out on every read.
Imports System.Math


''' <summary>
''' Binary serialization writes every field, including the three steel tables, so CSteelTable must
''' also be serializable.
''' </summary>
<System.Serializable()> _
Public Class CAcciaioCarpenteria

    'proprietà
    Private cE, cv, _etaPlafond As Double
    Private cgammaM0, cgammaM1, cgammaMser As Double
    Private _gammaFf, _gammaMf As Double
    Private _IdGammaMf As Integer
    Private _Lambda2, _Lambda3, _Lambda4 As Double

    ''' <summary>
    ''' Field initializers run before either constructor body, so every instance starts with its own
    ''' new tables; the full constructor then replaces them with the tables it is given.
    ''' </summary>
    Public SteelTableTopFlange As New CSteelTable
    Public SteelTableWeb As New CSteelTable
    Public SteelTableBottomFlange As New CSteelTable

    'costruttore

    Sub New(ByVal inp_E As Double, ByVal inp_v As Double, ByVal inp_gammaM0 As Double,
            ByVal inp_gammaM1 As Double, ByVal inp_gammaMser As Double, ByVal inp_gammaFf As Double,
            ByVal inp_gammaMF As Double, ByVal inp_IdGammaMf As Integer, ByVal inpLambda2 As Double, ByVal inpLambda3 As Double, ByVal inpLambda4 As Double, ByVal inpSteelTable_TopFlange As CSteelTable, ByVal inpSteelTable_web As CSteelTable, ByVal inpSteelTable_BottomFlange As CSteelTable, ByVal inpPlafond As Double)

        ' These go through the property setters, which only store the value, so the effect is the
        ' same as writing the backing fields directly.
        E = inp_E
        v = inp_v
        gammaM0 = inp_gammaM0
        gammaM1 = inp_gammaM1
        gammaMser = inp_gammaMser
        gammaFf = inp_gammaFf
        gammaMf = inp_gammaMF
        IdGammaMf = inp_IdGammaMf

        _Lambda2 = inpLambda2
        _Lambda3 = inpLambda3
        _Lambda4 = inpLambda4

        SteelTableTopFlange = inpSteelTable_TopFlange
        SteelTableWeb = inpSteelTable_web
        SteelTableBottomFlange = inpSteelTable_BottomFlange

        _etaPlafond = inpPlafond

    End Sub

    ''' <summary>
    ''' All numbers stay at zero here, so G reads 0 (0 / (2 * 1)) until E and v are set.
    ''' </summary>
    Sub New()

    End Sub

    Public Property E() As Double
        Get
            Return cE
        End Get
        Set(ByVal NewValue As Double)
            cE = NewValue
        End Set
    End Property

    Public Property v() As Double
        Get
            Return cv
        End Get
        Set(ByVal NewValue As Double)
            cv = NewValue
        End Set
    End Property

    ''' <summary>
    ''' This is recomputed from the current E and v on each read, so later changes to either are
    ''' reflected at once. For example, E = 210000 and v = 0.3 give 210000 / 2.6 ≈ 80769.2, while v
    ''' = -1 makes the divisor zero.
    ''' </summary>
    Public ReadOnly Property G() As Double
        Get
            Return cE / (2 * (1 + cv))
        End Get
    End Property

    Public Property etaPlafond() As Double
        Get
            Return _etaPlafond
        End Get
        Set(ByVal NewValue As Double)
            _etaPlafond = NewValue
        End Set
    End Property

    Public Property gammaM0() As Double
        Get
            Return cgammaM0
        End Get
        Set(ByVal NewValue As Double)
            cgammaM0 = NewValue
        End Set
    End Property

    Public Property gammaM1() As Double
        Get
            Return cgammaM1
        End Get
        Set(ByVal NewValue As Double)
            cgammaM1 = NewValue
        End Set
    End Property

    Public Property gammaMser() As Double
        Get
            Return cgammaMser
        End Get
        Set(ByVal NewValue As Double)
            cgammaMser = NewValue
        End Set
    End Property

    Public Property gammaFf() As Double
        Get
            Return _gammaFf
        End Get
        Set(ByVal NewValue As Double)
            _gammaFf = NewValue
        End Set
    End Property

    Public Property gammaMf() As Double
        Get
            Return _gammaMf
        End Get
        Set(ByVal NewValue As Double)
            _gammaMf = NewValue
        End Set
    End Property

    Public Property IdGammaMf() As Integer
        Get
            Return _IdGammaMf
        End Get
        Set(ByVal NewValue As Integer)
            _IdGammaMf = NewValue
        End Set
    End Property

    Public Property Lambda2() As Double
        Get
            Return _Lambda2
        End Get
        Set(ByVal NewValue As Double)
            _Lambda2 = NewValue
        End Set
    End Property

    Public Property Lambda3() As Double
        Get
            Return _Lambda3
        End Get
        Set(ByVal NewValue As Double)
            _Lambda3 = NewValue
        End Set
    End Property

    Public Property Lambda4() As Double
        Get
            Return _Lambda4
        End Get
        Set(ByVal NewValue As Double)
            _Lambda4 = NewValue
        End Set
    End Property

    ''' <summary>
    ''' This reads the grade from whatever table the public field holds at that moment, so replacing
    ''' the field changes the result.
    ''' </summary>
    Public ReadOnly Property SteelGrade_TopFlange() As String
        Get
            Return SteelTableTopFlange.SteelGrade
        End Get
    End Property

    Public ReadOnly Property SteelGrade_Web() As String
        Get
            Return SteelTableWeb.SteelGrade
        End Get
    End Property

    Public ReadOnly Property SteelGrade_BottomFlange() As String
        Get
            Return SteelTableBottomFlange.SteelGrade
        End Get
    End Property

End Class
