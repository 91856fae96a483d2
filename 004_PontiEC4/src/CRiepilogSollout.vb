''' <summary>
''' Holds the values of one result row: N, M, V and T, a row label, and the DMcracked and
''' DMuncracked values. Each property simply reads or writes its own private field with no checks or
''' conversion, so the numbers default to 0 and the label to Nothing until set.
''' </summary>
Public Class CRiepilogSollOut

    Private cN As Double
    Private cM As Double
    Private cV As Double
    Private cT As Double
    Private cLabelRiga As String
    Private cDMcracked As Double
    Private cDMuncracked As Double

    Public Property N() As Double

        Get
            ' Assigning to the property name sets the getter's return value; the other getters
            ' here work the same way.
            N = cN
        End Get
        Set(ByVal Value As Double)
            cN = Value
        End Set
    End Property
    Public Property M() As Double

        Get
            M = cM
        End Get
        Set(ByVal Value As Double)
            cM = Value
        End Set
    End Property
    Public Property V() As Double

        Get
            V = cV
        End Get
        Set(ByVal Value As Double)
            cV = Value
        End Set
    End Property
    Public Property T() As Double

        Get
            T = cT
        End Get
        Set(ByVal Value As Double)
            cT = Value
        End Set
    End Property

    Public Property LabelRiga() As String
        Get
            LabelRiga = cLabelRiga
        End Get
        Set(ByVal Value As String)
            cLabelRiga = Value
        End Set
    End Property

    Public Property DMcracked() As Double
        Get
            DMcracked = cDMcracked
        End Get
        Set(ByVal Value As Double)
            cDMcracked = Value
        End Set
    End Property

    Public Property DMuncracked() As Double
        Get
            DMuncracked = cDMuncracked
        End Get
        Set(ByVal Value As Double)
            cDMuncracked = Value
        End Set
    End Property

End Class
