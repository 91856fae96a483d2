''' <summary>
''' Plain container for three doubles, N, M and zpl, each stored and returned unchanged with no
''' validation; a new instance holds 0 in all three until they are set.
''' </summary>
Public Class COutputMpl
    Private cN As Double
    Private cM As Double
    Private czpl As Double

    Property N() As Double
        Get
            Return cN
        End Get
        Set(ByVal Value As Double)
            cN = Value
        End Set
    End Property

    Property M() As Double
        Get
            Return cM
        End Get
        Set(ByVal Value As Double)
            cM = Value
        End Set
    End Property

    Property zpl() As Double
        Get
            Return czpl
        End Get
        Set(ByVal Value As Double)
            czpl = Value
        End Set
    End Property

End Class
