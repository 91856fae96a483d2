''' <summary>
''' Stores the inputs for a bolted-connection check: bolt class text, category index, the GammaM2,
''' GammaM3SLU, GammaM3SLE, ks and mu values, a steel table for the plates, Boolean options and
''' three D-prefixed values. Most members are plain stored properties. The read-only ones compute
''' their result on every read. Category is taken from IdCategory. AlfaV, ftb and fyb are taken from
''' Classe, and AlfaV also uses IsTaglioParteFilet. SteelGrade_Plates reads through to
''' SteelTablePlates. Nothing here checks that a value is in range, so callers must set Classe and
''' IdCategory before reading the derived values.
''' </summary>
Public Class CConnectMaterials


    Private _Classe As String
    Private _IdCategory As Integer

    Private _GammaM2 As Double
    Private _GammaM3SLU As Double
    Private _GammaM3SLE As Double
    Private _ks As Double
    Private _mu As Double


    ''' <summary>
    ''' Created with the object, so SteelGrade_Plates works without setup; assigning a new table
    ''' changes what SteelGrade_Plates returns.
    ''' </summary>
    Public SteelTablePlates As New CSteelTable

    ''' <summary>
    ''' Defaults to True, so AlfaV uses the class-dependent branch until a caller clears this flag.
    ''' </summary>
    Private _IsTaglioParteFilet As Boolean = True
    Private _IsAnom As Boolean = False

    ''' <summary>
    ''' The plate and section flags form two gross/net pairs that default to net; setting one flag
    ''' of a pair leaves the other unchanged, so both can be True at once.
    ''' </summary>
    Private _IsGrossPlate As Boolean = False
    Private _IsNetPlate As Boolean = True
    Private _IsGrossSection As Boolean = False
    Private _IsNetSection As Boolean = True

    Private _DtauBolt As Double
    Private _DSigmaPlate As Double
    Private _DSigmaSec As Double


    Public Property Classe As String
        Get
            Return _Classe
        End Get
        Set(value As String)
            _Classe = value
        End Set
    End Property

    ''' <summary>
    ''' Any index other than 0, 1 or 2, including a negative one, returns the fixed English text
    ''' rather than a resource string.
    ''' </summary>
    Public ReadOnly Property Category As String
        Get
            Select Case _IdCategory
                Case 0
                    Return My.Resources.FormBoltedConnectionsCategA
                Case 1
                    Return My.Resources.FormBoltedConnectionsCategB
                Case 2
                    Return My.Resources.FormBoltedConnectionsCategC
                Case Else
                    Return "Category not defined"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Accepts any integer without a check; only 0 to 2 map to a named category.
    ''' </summary>
    Public Property IdCategory As Integer
        Get
            Return _IdCategory
        End Get
        Set(value As Integer)
            _IdCategory = value
        End Set
    End Property

    Public Property GammaM2 As Double
        Get
            Return _GammaM2
        End Get
        Set(value As Double)
            _GammaM2 = value
        End Set
    End Property

    Public Property GammaM3SLU As Double
        Get
            Return _GammaM3SLU
        End Get
        Set(value As Double)
            _GammaM3SLU = value
        End Set
    End Property

    Public Property GammaM3SLE As Double
        Get
            Return _GammaM3SLE
        End Get
        Set(value As Double)
            _GammaM3SLE = value
        End Set
    End Property

    Public Property ks As Double
        Get
            Return _ks
        End Get
        Set(value As Double)
            _ks = value
        End Set
    End Property


    Public Property mu As Double
        Get
            Return _mu
        End Get
        Set(value As Double)
            _mu = value
        End Set
    End Property


    Public ReadOnly Property SteelGrade_Plates As String
        Get
            Return SteelTablePlates.SteelGrade
        End Get
    End Property


    Public Property IsTaglioParteFilet As Boolean
        Get
            Return _IsTaglioParteFilet
        End Get
        Set(value As Boolean)
            _IsTaglioParteFilet = value
        End Set
    End Property

    Public Property IsAnom As Boolean
        Get
            Return _IsAnom
        End Get
        Set(value As Boolean)
            _IsAnom = value
        End Set
    End Property

    ''' <summary>
    ''' Example: with the flag True, "10.9" gives 0.5 and "8.8" gives 0.6. With the flag False,
    ''' every class gives 0.6.
    ''' </summary>
    Public ReadOnly Property AlfaV As Double
        Get
            If _IsTaglioParteFilet = True Then
                ' Matching is exact string comparison, so "8.8 " or "8,8" matches no case and
                ' falls through, and the property returns 0.
                Select Case _Classe
                    Case "4.6", "5.6", "8.8"
                        Return 0.6
                    Case "6.8", "10.9", "4.8", "5.8"
                        Return 0.5
                End Select
            Else
                Return 0.6
            End If
        End Get
    End Property

    ''' <summary>
    ''' Example: "8.8" gives 800, which is the first number of the class times 100. An unlisted
    ''' class returns 0.
    ''' </summary>
    Public ReadOnly Property ftb As Double
        Get
            Select Case _Classe
                Case "4.6"
                    Return 400
                Case "5.6"
                    Return 500
                Case "6.8"
                    Return 600
                Case "8.8"
                    Return 800
                Case "10.9"
                    Return 1000
                Case "4.8"
                    Return 400
                Case "5.8"
                    Return 500
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Example: "8.8" gives 640, that is 800 × 0.8, and "4.6" gives 240, that is 400 × 0.6. An
    ''' unlisted class returns 0.
    ''' </summary>
    Public ReadOnly Property fyb As Double
        Get
            Select Case _Classe
                Case "4.6"
                    Return 240
                Case "5.6"
                    Return 300
                Case "6.8"
                    Return 480
                Case "8.8"
                    Return 640
                Case "10.9"
                    Return 900
                Case "4.8"
                    Return 320
                Case "5.8"
                    Return 400
            End Select
        End Get
    End Property


    Public Property IsGrossPlate As Boolean
        Get
            Return _IsGrossPlate
        End Get
        Set(value As Boolean)
            _IsGrossPlate = value
        End Set
    End Property

    Public Property IsNetPlate As Boolean
        Get
            Return _IsNetPlate
        End Get
        Set(value As Boolean)
            _IsNetPlate = value
        End Set
    End Property

    Public Property IsGrossSection As Boolean
        Get
            Return _IsGrossSection
        End Get
        Set(value As Boolean)
            _IsGrossSection = value
        End Set
    End Property

    Public Property IsNetSection As Boolean
        Get
            Return _IsNetSection
        End Get
        Set(value As Boolean)
            _IsNetSection = value
        End Set
    End Property

    Public Property DtauBolt As Double
        Get
            Return _DtauBolt
        End Get
        Set(value As Double)
            _DtauBolt = value
        End Set
    End Property

    Public Property DSigmaPlate As Double
        Get
            Return _DSigmaPlate
        End Get
        Set(value As Double)
            _DSigmaPlate = value
        End Set
    End Property

    Public Property DSigmaSec As Double
        Get
            Return _DSigmaSec
        End Get
        Set(value As Double)
            _DSigmaSec = value
        End Set
    End Property
End Class
