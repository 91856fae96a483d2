''' <summary>
''' Pairs a position X with a value h as two freely settable Double properties, with no validation
''' or derived values.
''' </summary>
Public Class CHeight


    Private _X As Double
    Private _h As Double

    Public Property X As Double
        Get
            Return _X
        End Get
        Set(value As Double)
            _X = value
        End Set
    End Property


    Public Property h As Double
        Get
            Return _h
        End Get
        Set(value As Double)
            _h = value
        End Set
    End Property

End Class
