''' <summary>
''' Holds one set of result values as plain read-write properties: Doubles named with Sigma and Tau
''' prefixes, mostly in Uncracked/Cracked pairs, plus two String properties. It performs no
''' calculation or checking, so every value, including the tot, MAX/MIN and max/min entries, must be
''' set by the code that fills it.
''' </summary>
Public Class CSigmaOutput
    Public Property SigmaIdeale As Double
    Public Property CoefSicSigId As Double
    Public Property SigmaF1 As Double
    Public Property TauF1 As Double
    Public Property SigmaF2aUncracked As Double
    Public Property TauF2aUncracked As Double
    Public Property SigmaF2aCracked As Double
    Public Property TauF2aCracked As Double
    Public Property SigmaF2bUncracked As Double
    Public Property TauF2bUncracked As Double
    Public Property SigmaF2bCracked As Double
    Public Property TauF2bCracked As Double
    Public Property SigmaF2cUncracked As Double
    Public Property TauF2cUncracked As Double
    Public Property SigmaF2cCracked As Double
    Public Property TauF2cCracked As Double
    ''' <summary>
    ''' Nothing here derives SigmaF2tot and TauF2tot from the a, b and c properties above, so
    ''' changing one of those does not change these.
    ''' </summary>
    Public Property SigmaF2tot As Double
    Public Property TauF2tot As Double
    Public Property SigmaF3aUncracked As Double
    Public Property TauF3aUncracked As Double
    Public Property SigmaF3aCracked As Double
    Public Property TauF3aCracked As Double
    Public Property SigmaF3bUncracked As Double
    Public Property TauF3bUncracked As Double
    Public Property SigmaF3bCracked As Double
    Public Property TauF3bCracked As Double
    Public Property SigmaF3tot As Double
    Public Property TauF3tot As Double
    Public Property eta As Double
    Public Property NomeFibra As String
    ''' <summary>
    ''' zFibra is a String, unlike the numeric values, so any arithmetic on it needs a conversion
    ''' first.
    ''' </summary>
    Public Property zFibra As String
    ''' <summary>
    ''' Until assigned, any Double property reads as 0, which looks the same as a computed zero.
    ''' </summary>
    Public Property SigmaF3bUncrackedMAX As Double
    Public Property SigmaF3bUncrackedMIN As Double
    Public Property SigmaF3bCrackedMAX As Double
    Public Property SigmaF3bCrackedMIN As Double
    Public Property DeltaSigmaTau As Double
    Public Property SigmaTotNonCiclici As Double
    Public Property SigmaTotF3Cracked_max As Double
    Public Property SigmaTotF3Cracked_min As Double
    Public Property SigmaTotF3UnCracked_max As Double
    Public Property SigmaTotF3UnCracked_min As Double

End Class
