''' <summary>
''' One bolted splice of a single girder part, chosen by Component, between sections SezL and SezR.
''' Every result is computed on demand from the current fields and nothing is cached, so changing
''' any geometry value or section changes all results at once. Properties ending in SX read SezL and
''' those ending in DX read SezR.
''' </summary>
Public Class CConnection
    Implements System.ICloneable

    ''' <summary>
    ''' SezL is the section every SX property reads. The first constructor swaps this instance for
    ''' the caller's object, so the caller and this connection then hold the same section. Any later
    ''' edit to that section's stresses or geometry shows in the SX results on the next read.
    ''' </summary>
    Public SezL As New CSezioneFase
    ''' <summary>
    ''' SezR plays the same role for every DX property. Several cover-plate results (NpyRd, NpnetRd,
    ''' MpnetRd, VpyRd) also take their gammaM0 from SezR, so changing that section's safety factors
    ''' also changes the plate checks on both sides.
    ''' </summary>
    Public SezR As New CSezioneFase

    ''' <summary>
    ''' Materials supplies the bolt strength ftb, GammaM2 and the two GammaM3 factors, the plate
    ''' steel table, and the option flags read by AV, cuNSX, DeltaSigFat and the plate fatigue
    ''' checks. Both constructors replace it with the passed object, which is then shared with the
    ''' caller.
    ''' </summary>
    Public Materials As New CConnectMaterials

    ''' <summary>
    ''' Every Select Case on the component in this class lists all three values. Flange members read
    ''' the tsup/bsup or tinf/binf fields of the section, and Web reads hwr, twr and the web
    ''' strengths.
    ''' </summary>
    Public Enum ComponentType
        TopFlange = 0
        Web = 1
        BottomFlange = 2
    End Enum

    ''' <summary>
    ''' Only the flange branches handle all six layouts. The web code handles RectangularAligned and
    ''' RectangularStaggered_1 only, so any other value leaves web counts, heights and inertias at 0
    ''' and the web spacing check False.
    ''' </summary>
    Public Enum DistributionType
        RectangularAligned = 0
        RectangularStaggered_1 = 1
        RectangularStaggered_2 = 2
        TrapezoidalAligned = 3
        TrapezoidalStaggered_1 = 4
        TrapezoidalStaggered_2 = 5
    End Enum

    ''' <summary>
    ''' Binds both sections and takes the names from their Nome.
    ''' </summary>
    Sub New(ByRef inp_Mat As CConnectMaterials, ByRef inp_SzL As CSezioneFase, ByRef inp_SzR As CSezioneFase, ByVal inp_Component As CConnection.ComponentType, Optional ByVal inp_BoltDistrType As CConnection.DistributionType = DistributionType.RectangularAligned)
        MyBase.New()
        ' None of the ByRef parameters is assigned in the body, so the caller's variables keep
        ' their objects. Only the references are stored, and the objects are shared.
        Materials = inp_Mat
        SezL = inp_SzL
        SezR = inp_SzR
        ' The names are copied once here. Renaming a section afterwards does not change Nome
        ' unless NameSzL or NameSzR is set as well.
        _NameSzL = inp_SzL.Nome
        _NameSzR = inp_SzR.Nome
        ' The component and layout are stored without checking that the pair is one the web code
        ' handles.
        _Component = inp_Component
        _DistrType = inp_BoltDistrType
    End Sub

    ''' <summary>
    ''' Stores names only. SezL and SezR stay the blank instances from the field initialisers until
    ''' assigned, and all section-based results read those.
    ''' </summary>
    Sub New(ByRef inp_Mat As CConnectMaterials, ByRef inp_NameSzL As String, ByRef inp_NameSzR As String, ByVal inp_Component As CConnection.ComponentType, Optional ByVal inp_BoltDistrType As CConnection.DistributionType = DistributionType.RectangularAligned)
        MyBase.New()
        Materials = inp_Mat
        ' Nome reads only these two strings, so it works with this constructor even though no real
        ' section has been bound yet.
        _NameSzL = inp_NameSzL
        _NameSzR = inp_NameSzR
        _Component = inp_Component
        _DistrType = inp_BoltDistrType
    End Sub

    Private _Component As ComponentType
    ''' <summary>
    ''' Changing Component also changes how NbxFila reads the same StrArrayNbxFila string. For
    ''' example, a web ignores RectangularStaggered_2, so the row counts can drop to 0 without the
    ''' string changing.
    ''' </summary>
    Public Property Component() As ComponentType
        Get
            Return _Component
        End Get
        Set(ByVal Value As ComponentType)
            _Component = Value
        End Set
    End Property

    ''' <summary>
    ''' Raw text for the row counts. Nothing is parsed or checked on assignment, so a bad entry
    ''' shows up only when NbxFila, or something that calls it such as Nbolts, reads that position.
    ''' </summary>
    Private _StrArrayNbxFila As String
    Public Property StrArrayNbxFila() As String
        Get
            Return _StrArrayNbxFila
        End Get
        Set(ByVal Value As String)
            _StrArrayNbxFila = Value
        End Set
    End Property

    ''' <summary>
    ''' Bolts per row come from StrArrayNbxFila, a comma-separated list read by position. Each entry
    ''' is converted to Integer when it is read, so a non-numeric entry throws. An empty or Nothing
    ''' string gives 0 for every row, which makes Nbolts 0.
    ''' </summary>
    Default Public ReadOnly Property NbxFila(ByVal i As Integer) As Integer
        Get
            ' res starts at the Integer default 0. Every path below that assigns nothing returns
            ' that 0.
            Dim res As Integer
            ' Len of Nothing is 0 in Visual Basic, so a Nothing string and an empty string both
            ' skip the parse and return 0.
            If Len(_StrArrayNbxFila) > 0 Then
                Dim arrayNbxFila As Object
                ' The array is typed Object, so the indexing below is late-bound and each String
                ' element is converted to Integer when assigned to res. The string is split again
                ' on every call, and loops such as Nbolts call this once per row.
                arrayNbxFila = Split(_StrArrayNbxFila, ",")

                Select Case Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange

                        Select Case DistrType
                            ' In these layouts only the first value is read, so every row has the
                            ' same count.
                            Case DistributionType.RectangularAligned, DistributionType.RectangularStaggered_2
                                ' Any row index returns the first value, so with "6" every row,
                                ' including rows past Nfile-1, has 6 bolts. Any further
                                ' comma-separated values are ignored.
                                res = arrayNbxFila(0)
                            ' The first staggered layout alternates two counts. "5,4" gives rows
                            ' 0,1,2,3 = 5,4,5,4. The string must hold at least two values once row
                            ' 1 or a later row is asked for.
                            Case DistributionType.RectangularStaggered_1
                                ' Rows 0 and 1 read their own entries directly. Later rows reuse
                                ' them by parity.
                                If i < 2 Then
                                    res = arrayNbxFila(i)
                                ElseIf i >= 2 Then
                                    If i Mod 2 = 0 Then
                                        res = arrayNbxFila(0)
                                    Else
                                        res = arrayNbxFila(1)
                                    End If
                                End If
                            ' Trapezoidal layouts read one value per row, so the string needs
                            ' Nfile values. A row past Nfile-1 repeats the last value. For
                            ' example, "3,4,5" with Nfile 3 gives 3,4,5 for rows 0 to 2 and 5 for
                            ' row 3.
                            Case DistributionType.TrapezoidalAligned, DistributionType.TrapezoidalStaggered_1, DistributionType.TrapezoidalStaggered_2
                                ' Row i reads position i as long as it lies inside the first Nfile
                                ' rows.
                                If i <= _Nfile - 1 Then
                                    res = arrayNbxFila(i)
                                Else
                                    res = arrayNbxFila(_Nfile - 1)
                                End If
                        End Select

                    ' A web reads only the rectangular aligned and first staggered layouts. Any
                    ' other DistrType leaves every row at 0.
                    Case ComponentType.Web

                        ' The web has its own layout switch, separate from the flange one.
                        ' RectangularStaggered_2 and the trapezoidal layouts are absent here, so
                        ' they fall through with res still 0.
                        Select Case DistrType
                            Case DistributionType.RectangularAligned
                                ' As for flanges, the first value serves every row of an aligned
                                ' web.
                                res = arrayNbxFila(0)
                            Case DistributionType.RectangularStaggered_1
                                If i < 2 Then
                                    res = arrayNbxFila(i)
                                ElseIf i >= 2 Then
                                    If i Mod 2 = 0 Then
                                        res = arrayNbxFila(0)
                                    Else
                                        res = arrayNbxFila(1)
                                    End If
                                End If
                        End Select


                End Select
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Row count of the bolt group. Every per-row loop runs from 0 to Nfile-1, so 0 makes those
    ''' loops empty and Nbolts 0. The trapezoidal read also uses it as the row past which the last
    ''' value repeats.
    ''' </summary>
    Private _Nfile As Integer
    Public Property Nfile() As Integer
        Get
            Return _Nfile
        End Get
        Set(ByVal Value As Integer)
            _Nfile = Value
        End Set
    End Property

    ''' <summary>
    ''' End distance used directly for flanges and as one of the two web end distances. It is also
    ''' the offset from the gap to row Nfile-1 in xgbWeb and xbMaxWeb.
    ''' </summary>
    Private _e1I As Double
    Public Property e1I() As Double
        Get
            Return _e1I
        End Get
        Set(ByVal Value As Double)
            _e1I = Value
        End Set
    End Property

    ''' <summary>
    ''' Second end distance. Only the web reads it, through e1 and e1max. Flanges ignore it.
    ''' </summary>
    Private _e1II As Double
    Public Property e1II() As Double
        Get
            Return _e1II
        End Get
        Set(ByVal Value As Double)
            _e1II = Value
        End Set
    End Property

    ''' <summary>
    ''' Pitch between rows: row i sits at x = p1*i in xgbWeb and Jp. It also enters L, the p1
    ''' limits, the internal longitudinal alpha and kbInternoTrasv.
    ''' </summary>
    Private _p1 As Double
    Public Property p1() As Double
        Get
            Return _p1
        End Get
        Set(ByVal Value As Double)
            _p1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Edge distance used for the web plate height hpWeb, the hole positions in JcWeb and
    ''' JnetSX/DX, the flange edge pair e2/e2max, Alp, and the joined-part transverse alpha.
    ''' </summary>
    Private _e2I As Double
    Public Property e2I() As Double
        Get
            Return _e2I
        End Get
        Set(ByVal Value As Double)
            _e2I = Value
        End Set
    End Property

    ''' <summary>
    ''' Second side edge, read only for flanges, through e2, e2max and the flange widths in Alp.
    ''' </summary>
    Private _e2II As Double
    Public Property e2II() As Double
        Get
            Return _e2II
        End Get
        Set(ByVal Value As Double)
            _e2II = Value
        End Set
    End Property

    ''' <summary>
    ''' Spacing of bolts within a row. It sets the y positions in Jp, the plate height, the lever
    ''' arm in H2b, the internal k factors and the plate widths in Alp.
    ''' </summary>
    Private _p2 As Double
    Public Property p2() As Double
        Get
            Return _p2
        End Get
        Set(ByVal Value As Double)
            _p2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Gap value read only by xgbWeb and xbMaxWeb, always as w/2.
    ''' </summary>
    Private _w As Double
    Public Property w() As Double
        Get
            Return _w
        End Get
        Set(ByVal Value As Double)
            _w = Value
        End Set
    End Property

    ''' <summary>
    ''' Diameter in the bolt area formulas Anom and Ares, in Betap, and as the bearing width in
    ''' every FbRd case.
    ''' </summary>
    Private _d As Double
    Public Property d() As Double
        Get
            Return _d
        End Get
        Set(ByVal Value As Double)
            _d = Value
        End Set
    End Property

    ''' <summary>
    ''' Hole size used for all spacing limits, net-area deductions, hole terms in the inertias, and
    ''' as the divisor in the alpha and k factors. Those factors test d0 &gt; 0 first, so d0 0 makes
    ''' them 0.
    ''' </summary>
    Private _d0 As Double
    Public Property d0() As Double
        Get
            Return _d0
        End Get
        Set(ByVal Value As Double)
            _d0 = Value
        End Set
    End Property

    ''' <summary>
    ''' Packing thickness on the left side, read only when FvRdSX passes it to Betap.
    ''' </summary>
    Private _timbSX As Double
    Public Property timbSX() As Double
        Get
            Return _timbSX
        End Get
        Set(ByVal Value As Double)
            _timbSX = Value
        End Set
    End Property

    ''' <summary>
    ''' Packing thickness on the right side, read only when FvRdDX passes it to Betap.
    ''' </summary>
    Private _timbDX As Double
    Public Property timbDX() As Double
        Get
            Return _timbDX
        End Get
        Set(ByVal Value As Double)
            _timbDX = Value
        End Set
    End Property

    ''' <summary>
    ''' Cover plate thickness. It drives the steel table lookups in ftp and fyp, tmin, the plate
    ''' areas Alp and Anp, the plate inertia JcWeb, and the cover plate bearing resistances.
    ''' </summary>
    Private _tc As Double
    Public Property tc() As Double
        Get
            Return _tc
        End Get
        Set(ByVal Value As Double)
            _tc = Value
        End Set
    End Property

    ''' <summary>
    ''' Shown as "left name - right name".
    ''' </summary>
    Public ReadOnly Property Nome() As String
        Get
            Dim res As String
            ' The string is rebuilt on each read from the stored names, not from SezL.Nome or
            ' SezR.Nome.
            res = _NameSzL + " - " + _NameSzR
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Left name, read only by Nome.
    ''' </summary>
    Private _NameSzL As String
    Public Property NameSzL() As String
        Get
            Return _NameSzL
        End Get
        Set(ByVal Value As String)
            _NameSzL = Value
        End Set
    End Property
    ''' <summary>
    ''' Right name, read only by Nome.
    ''' </summary>
    Private _NameSzR As String
    Public Property NameSzR() As String
        Get
            Return _NameSzR
        End Get
        Set(ByVal Value As String)
            _NameSzR = Value
        End Set
    End Property

    ''' <summary>
    ''' Area of a circle of diameter d. It scales with d², so doubling d quadruples it. With d 0 it
    ''' is 0, which makes AV and FvRd 0, and the shear utilisation guards then return 0.
    ''' </summary>
    Public ReadOnly Property Anom() As Double
        Get
            Dim res As Double
            res = (Math.PI * _d ^ 2) / 4
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Reduced area 0.8 × nominal. Example: d 20 gives 314.2 and 251.3 mm².
    ''' </summary>
    Public ReadOnly Property Ares() As Double
        Get
            Dim res As Double
            res = (0.8 * Math.PI * _d ^ 2) / 4
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Shear area per plane: the reduced area when IsTaglioParteFilet is set, otherwise the shank
    ''' area.
    ''' </summary>
    Public ReadOnly Property AV() As Double
        Get
            Dim res As Double
            ' The flag is read on every call, so switching it changes FvRd, the bolt fatigue
            ' resistance and every utilisation built on them at once.
            If Me.Materials.IsTaglioParteFilet Then
                res = Ares()
            Else
                res = Anom()
            End If
            Return res
        End Get
    End Property

#Region "Tensioni di Snervamento e Rottura delle lamiere"

    ''' <summary>
    ''' Cover plate strengths are looked up by thickness tc, so changing tc can change fu and fy.
    ''' </summary>
    Public ReadOnly Property ftp() As Double
        Get
            Dim res As Double
            ' Both plate strengths come from the same Service lookup keyed by tc. ftp feeds the
            ' ftb/ftp ratio in the plate alphas, the plate bearing cases and NpuRd; if it is 0,
            ' the plate alpha guards leave the alphas at 0.
            res = Service.calc_fu(_tc, Me.Materials.SteelTablePlates)
            Return res
        End Get
    End Property

    Public ReadOnly Property fyp() As Double
        Get
            Dim res As Double
            ' fyp feeds the plate yield resistances NpyRd, NpnetRd, MpnetRd and VpyRd, and the
            ' shear-reduced value fypRed.
            res = Service.calc_fy(_tc, Me.Materials.SteelTablePlates)
            Return res
        End Get
    End Property


#End Region

#Region "Tensioni di Snervamento in seguito a Carpenteria"
    ''' <summary>
    ''' Yield reduction for plate shear. Below a utilisation of 0.5 the full value holds; above it,
    ''' (1 - (2ρ - 1)²)·fyp. ρ 0.75 gives 0.75·fyp and ρ 1 gives 0. The two branches meet at 0.5.
    ''' </summary>
    Public ReadOnly Property fypRedSX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' i is a combination index passed straight to cuVcSX, which divides that combination's
            ' left shear by the plate resistance VpyRd. For flanges cuVcSX is 0, so the full fyp
            ' is returned.
            If cuVcSX(i) < 0.5 Then
                res = fyp
            Else
                ' Past ρ 1 the factor turns negative: ρ 1.2 gives (1 - 1.96)·fyp = -0.96·fyp.
                ' cuNcSX and cuMcSX test fypRed > 0 before dividing by it.
                res = (1 - (2 * cuVcSX(i) - 1) ^ 2) * fyp
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property fypRedDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Same rule driven by the right section's shear. The plate resistance VpyRd is shared
            ' by both sides.
            If cuVcDX(i) < 0.5 Then
                res = fyp
            Else
                res = (1 - (2 * cuVcDX(i) - 1) ^ 2) * fyp
            End If
            Return res
        End Get
    End Property
#End Region

#Region "tensioni Ammissibili Nette"
    'tensioni snervamento ridotta per instabilità e taglio Lato Sinistro
    Public ReadOnly Property fyRedSX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            ' Same reduction applied to the girder web yield SezL.fydaw, driven by the shear
            ' utilisation of net row idSez.
            Dim res As Double
            ' cuVSX divides the combination's left shear by the net shear resistance of row idSez.
            ' A row with more holes has a lower resistance, a higher ρ and so a lower yield here.
            If cuVSX(idComb, idSez) < 0.5 Then
                res = SezL.fydaw
            Else
                res = (1 - (2 * cuVSX(idComb, idSez) - 1) ^ 2) * SezL.fydaw
            End If
            Return res
        End Get
    End Property

    'tensioni snervamento ridotta per instabilità e taglio lato Sinistro
    Public ReadOnly Property fyRedSXMin(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            ' cuVSXMax comes from the row with most holes, so this is the lowest reduced yield for
            ' the combination.
            If cuVSXMax(idComb) < 0.5 Then
                res = SezL.fydaw
            Else
                res = (1 - (2 * cuVSXMax(idComb) - 1) ^ 2) * SezL.fydaw
            End If
            Return res
        End Get
    End Property

    'tensioni snervamento ridotta per instabilità e taglio per il Lato DX
    Public ReadOnly Property fyRedDX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            ' Right-side version, driven by cuVDX and SezR.fydaw.
            If cuVDX(idComb, idSez) < 0.5 Then
                res = SezR.fydaw
            Else
                res = (1 - (2 * cuVDX(idComb, idSez) - 1) ^ 2) * SezR.fydaw
            End If
            Return res
        End Get
    End Property

    'tensioni snervamento ridotta per instabilità e taglio per il Lato DX
    Public ReadOnly Property fyRedDXMin(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            ' cuVDXMax uses the fullest row on the right, so this is the lowest reduced right-side
            ' yield for the combination.
            If cuVDXMax(idComb) < 0.5 Then
                res = SezR.fydaw
            Else
                res = (1 - (2 * cuVDXMax(idComb) - 1) ^ 2) * SezR.fydaw
            End If
            Return res
        End Get
    End Property

#End Region

#Region "tensioni ultime per attacco flange e anima lato sx"
    Public ReadOnly Property ftaSX() As Double
        Get
            Dim res As Double
            ' The ultimate strength of the joined part on the left, chosen by component. It sets
            ' the ftb/fu ratio in the joined-part alphas and the bearing resistance of that part.
            Select Case _Component
                Case ComponentType.TopFlange
                    res = SezL.fuatf

                Case ComponentType.BottomFlange
                    res = SezL.fuabf

                Case ComponentType.Web
                    res = SezL.fuaw
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property ftaDX() As Double
        Get
            Dim res As Double
            ' Same choice made on SezR. It is used only by the DX joined-part alphas and bearing
            ' cases.
            Select Case _Component
                Case ComponentType.TopFlange
                    res = SezR.fuatf

                Case ComponentType.BottomFlange
                    res = SezR.fuabf

                Case ComponentType.Web
                    res = SezR.fuaw
            End Select
            Return res
        End Get
    End Property
#End Region

#Region "distanze"
    ''' <summary>
    ''' Diagonal between staggered bolts of adjacent rows. Flanges: sqrt(p2² + (p1/2)²), so p1 80
    ''' and p2 60 give 72.1. Web: sqrt(p1² + (p2/2)²). Aligned layouts return 0 and skip the check.
    ''' </summary>
    Public ReadOnly Property L() As Double
        Get
            ' For a web with a layout other than the two listed, no case matches and the result
            ' stays 0.
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Select Case DistrType
                        Case DistributionType.RectangularAligned, DistributionType.TrapezoidalAligned
                            res = 0
                        Case DistributionType.RectangularStaggered_1, DistributionType.RectangularStaggered_2, _
                                DistributionType.TrapezoidalStaggered_1, DistributionType.TrapezoidalStaggered_2
                            res = (_p2 ^ 2 + (_p1 / 2) ^ 2) ^ 0.5
                    End Select

                Case ComponentType.Web
                    Select Case DistrType
                        Case DistributionType.RectangularAligned
                            res = 0
                        Case DistributionType.RectangularStaggered_1
                            ' Web diagonal example: p1 80 and p2 60 give sqrt(6400 + 900) = 85.4.
                            res = (_p1 ^ 2 + (_p2 / 2) ^ 2) ^ 0.5
                    End Select

            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Flanges have one end distance, e1I. The web has two: the smaller is checked against the
    ''' lower limit and the larger, in e1max, against the upper limit.
    ''' </summary>
    Public ReadOnly Property e1() As Double
        Get
            ' Example for a web: e1I 40 and e1II 50 give 40, checked against 1.2·d0. e1 also feeds
            ' the edge alphas and kbBordoTrasv.
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = _e1I
                Case ComponentType.Web
                    res = Funzioni.Min(_e1I, _e1II)
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property e1max() As Double
        Get
            Dim res As Double
            ' With the web example above this gives 50, checked against 4·tmin + 40.
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = _e1I
                Case ComponentType.Web
                    res = Funzioni.Max(_e1I, _e1II)
            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' The opposite of e1: flanges have two side edges and the web one.
    ''' </summary>
    Public ReadOnly Property e2() As Double
        Get
            ' For flanges, e2I 40 and e2II 50 give 40. The result feeds the lower edge check,
            ' kbBordoLong and the plate transverse edge alpha.
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = Funzioni.Min(_e2I, _e2II)
                Case ComponentType.Web
                    res = _e2I
            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' With the flange example above this gives 50, the value compared with e2LimMax.
    ''' </summary>
    Public ReadOnly Property e2max() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = Funzioni.Max(_e2I, _e2II)
                Case ComponentType.Web
                    res = _e2I
            End Select
            Return res
        End Get
    End Property
#End Region

#Region "spessori parte attaccata e attacchi"
    ''' <summary>
    ''' Thickness of the joined part on the left: the flange plate for a flange, the web for Web. It
    ''' enters tmin, the joined-part bearing resistances and the web net inertia.
    ''' </summary>
    Public ReadOnly Property taSX() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange
                    res = SezL.tsup

                Case ComponentType.BottomFlange
                    res = SezL.tinf

                Case ComponentType.Web
                    res = SezL.twr
            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Right-side joined-part thickness. It enters tmin, the DX bearing cases and JnetDX.
    ''' </summary>
    Public ReadOnly Property taDX() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange
                    res = SezR.tsup

                Case ComponentType.BottomFlange
                    res = SezR.tinf

                Case ComponentType.Web
                    res = SezR.twr
            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Thinnest of the cover plate and the two joined parts. It sets the upper spacing limits.
    ''' </summary>
    Public ReadOnly Property tmin() As Double
        Get
            Dim res As Double
            ' Example: tc 15 with joined parts of 20 and 25 gives 15. That makes e1LimMax and
            ' e2LimMax 100, and the pitch maxima min(210, 200) = 200.
            res = Funzioni.Min(_tc, taSX, taDX)
            Return res
        End Get
    End Property
#End Region

#Region "Verifiche spessori attacchi e distanze"
    ''' <summary>
    ''' Lower limit for the staggered diagonal L. Example: d0 22 gives 52.8.
    ''' </summary>
    Public ReadOnly Property LLimMin() As Double
        Get
            Dim res As Double
            res = 2.4 * _d0
            Return res
        End Get
    End Property

    Public ReadOnly Property e1LimMin() As Double
        Get
            Dim res As Double
            ' 1.2·d0, so d0 22 gives 26.4. e1 must reach this.
            res = 1.2 * _d0
            Return res
        End Get
    End Property

    ''' <summary>
    ''' 4·t + 40, so tmin 12 gives 88.
    ''' </summary>
    Public ReadOnly Property e1LimMax() As Double
        Get
            Dim res As Double
            res = 4 * tmin + 40
            Return res
        End Get
    End Property

    Public ReadOnly Property e2LimMin() As Double
        Get
            Dim res As Double
            ' Same 1.2·d0 rule as for the end distance, so d0 22 gives 26.4 for e2.
            res = 1.2 * _d0
            Return res
        End Get
    End Property

    Public ReadOnly Property e2LimMax() As Double
        Get
            Dim res As Double
            ' The same 4·tmin + 40 formula as e1LimMax, so both upper edge checks share one limit.
            res = 4 * tmin + 40
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Flanges use 2.2·d0. A web uses 2.4·d0 aligned and 1.2·d0 staggered, with the diagonal L
    ''' carrying the 2.4·d0 check. Other web layouts give 0, so any p1 passes.
    ''' </summary>
    Public ReadOnly Property p1LimMin() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    ' d0 22 gives 48.4 for every flange layout. Staggering does not lower the
                    ' flange pitch limit along p1.
                    res = 2.2 * _d0
                Case ComponentType.Web
                    Select Case DistrType
                        Case DistributionType.RectangularAligned
                            ' d0 22 gives 52.8 for the aligned web.
                            res = 2.4 * _d0
                        Case DistributionType.RectangularStaggered_1
                            res = 1.2 * _d0
                    End Select

            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Staggered flange layouts drop to 1.2·d0, with L covering the diagonal.
    ''' </summary>
    Public ReadOnly Property p2LimMin() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Select Case DistrType
                        Case DistributionType.RectangularAligned, DistributionType.TrapezoidalAligned
                            ' Aligned flanges keep 2.4·d0 across the row, so d0 22 gives 52.8.
                            res = 2.4 * _d0
                        Case DistributionType.RectangularStaggered_1, DistributionType.RectangularStaggered_2, _
                                DistributionType.TrapezoidalStaggered_1, DistributionType.TrapezoidalStaggered_2
                            res = 1.2 * _d0
                    End Select
                Case ComponentType.Web
                    ' The web p2 minimum is 2.4·d0 whatever the layout, because staggered webs
                    ' offset bolts along p2 and cut p1 instead.
                    res = 2.4 * _d0

            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' min(14·tmin, 200): tmin 12 gives 168 and tmin 16 gives 200.
    ''' </summary>
    Public ReadOnly Property p1LimMax() As Double
        Get
            Dim res As Double
            ' The same cap is used for p2 below.
            res = Funzioni.Min(14 * tmin, 200)
            Return res
        End Get
    End Property
    Public ReadOnly Property p2LimMax() As Double
        Get
            Dim res As Double
            ' Same cap as p1LimMax.
            res = Funzioni.Min(14 * tmin, 200)
            Return res
        End Get
    End Property

    Public ReadOnly Property IsCheckDimLime1() As Boolean
        Get
            Dim res As Boolean
            ' The lower limit is checked with the smaller distance and the upper limit with the
            ' larger. Example: a web with e1I 40 and e1II 50, d0 22 and tmin 12: 40 ≥ 26.4 and 50
            ' ≤ 88, so True. And evaluates both sides.
            If (e1 >= e1LimMin And e1max <= e1LimMax) Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsCheckDimLime2() As Boolean
        Get
            Dim res As Boolean
            ' Flange example: e2I 40 and e2II 50 with d0 22 and tmin 12 pass both bounds, 40 ≥
            ' 26.4 and 50 ≤ 88.
            If (e2 >= e2LimMin And e2max <= e2LimMax) Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property IsCheckDimLimp1() As Boolean
        Get
            Dim res As Boolean
            ' p1 = 0 passes, standing for a single row with no pitch.
            If ((_p1 >= p1LimMin And _p1 <= p1LimMax) Or _p1 = 0) Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsCheckDimLimp2() As Boolean
        Get
            Dim res As Boolean
            ' p2 = 0 passes, standing for one bolt per row.
            If ((_p2 >= p2LimMin And _p2 <= p2LimMax) Or _p2 = 0) Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsCheckDimLimL() As Boolean
        Get
            Dim res As Boolean
            ' A web whose layout is neither of the two listed matches no case, so the result is
            ' False and IsCheckDimLim fails.
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Select Case DistrType
                        Case DistributionType.RectangularAligned, DistributionType.TrapezoidalAligned
                            res = True
                        Case DistributionType.RectangularStaggered_1, DistributionType.RectangularStaggered_2, _
                                DistributionType.TrapezoidalStaggered_1, DistributionType.TrapezoidalStaggered_2
                            ' Example: p1 80 and p2 60 give L 72.1, against 52.8 for d0 22, so the
                            ' staggered diagonal passes.
                            If L >= LLimMin Then
                                res = True
                            Else
                                res = False
                            End If
                    End Select

                Case ComponentType.Web
                    Select Case Me.DistrType
                        Case DistributionType.RectangularAligned
                            res = True
                        Case DistributionType.RectangularStaggered_1
                            If L >= LLimMin Then
                                res = True
                            Else
                                res = False
                            End If
                    End Select

            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' All five geometric checks must pass. The L check is always True for aligned layouts.
    ''' </summary>
    Public ReadOnly Property IsCheckDimLim() As Boolean
        Get
            Dim res As Boolean
            If (IsCheckDimLime1 And IsCheckDimLime2 And IsCheckDimLimp1 And _
                IsCheckDimLimp2 And IsCheckDimLimL) Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property
#End Region

#Region "Caratteristiche geometriche"
    ''' <summary>
    ''' Total bolts on one side of the splice, summed row by row. The per-bolt forces below divide
    ''' by this and fall back to 0 when it is 0.
    ''' </summary>
    Public ReadOnly Property Nbolts() As Integer
        Get
            ' Each row count comes from a fresh NbxFila call, so the total follows any change to
            ' the string, the layout or the component.
            Dim res As Integer
            res = 0
            Dim i As Integer
            ' Example: a trapezoidal "3,4,5" with Nfile 3 gives 3 + 4 + 5 = 12.
            For i = 0 To _Nfile - 1
                res = res + Me.NbxFila(i)
            Next
            Return res
        End Get
    End Property

#Region "Verifica a Taglio Eccentrico nell'anima"

    ''' <summary>
    ''' Distance along p1 from the middle of the gap w to the centroid of the web bolt group. Row i
    ''' sits at x = p1*i, and the formula puts row Nfile-1 at w/2 + e1I from the gap middle.
    ''' Example: 3 rows of 4 bolts, p1 80, e1I 40, w 10 give mean x 80 and a result of 5 + 40 + 160
    ''' - 80 = 125. Rows with more bolts pull the centroid toward themselves.
    ''' </summary>
    Public ReadOnly Property xgbWeb() As Double
        Get
            Dim res As Double
            ' Flanges return 0.
            If _Component = ComponentType.Web Then
                Dim xvett(), sum As Double
                ' The array gets Nbolts slots. The loop below visits the same rows and counts that
                ' Nbolts summed, so it fills exactly that many entries.
                ReDim xvett(Nbolts - 1)
                Dim i As Integer
                Dim k As Integer
                k = 0
                For i = 0 To _Nfile - 1
                    For j As Integer = 0 To NbxFila(i) - 1
                        ' Every bolt of row i gets the same x, so the mean below is weighted by
                        ' bolt count: a row of 4 counts four times a row of 1.
                        xvett(k) = _p1 * i
                        k = k + 1
                    Next
                Next
                sum = 0
                For i = 0 To Nbolts - 1
                    sum = sum + xvett(i)
                Next
                res = _w / 2 + _e1I + (_Nfile - 1) * _p1 - sum / Nbolts
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Lever arm for the vertical component of the moment force: the larger of the distances from
    ''' the centroid to the two outer rows. With the numbers above both distances are 80.
    ''' </summary>
    Public ReadOnly Property xbMaxWeb() As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                ' The left distance simplifies to the mean bolt x, measured from row 0, and the
                ' right one to (Nfile-1)·p1 minus that mean. Example: rows 4,4,2 with p1 80 give a
                ' mean of 640/10 = 64, so the distances are 64 and 96 and the result is 96.
                If (_Nfile - 1) * _p1 + _e1I + _w / 2 - xgbWeb > xgbWeb - _w / 2 - _e1I Then
                    res = (_Nfile - 1) * _p1 + _e1I + _w / 2 - xgbWeb
                Else
                    res = xgbWeb - _w / 2 - _e1I
                End If
            Else
                res = 0
            End If
            Return res

        End Get
    End Property

    ''' <summary>
    ''' Polar second moment of the web bolt group, the sum over bolts of dx² + dy² from the group
    ''' centroid, per unit bolt area. Example: 2 rows of 2 bolts with p1 80 and p2 100 give 4 × (40²
    ''' + 50²) = 16400 mm².
    ''' </summary>
    Public ReadOnly Property Jp() As Double
        Get
            Dim res As Double
            ' Nothing is stored between calls, so V2b, H2b and their fatigue ranges rebuild the
            ' coordinates each time they read Jp.
            If _Component = ComponentType.Web Then
                Dim i As Integer
                Dim k As Integer
                Dim j As Integer
                Dim xvett(), yvett(), sumx, sumy, xgb, ygb As Double
                ' Both arrays get Nbolts slots. They are filled in the same row and bolt order, so
                ' element k of x and element k of y describe the same bolt.
                ReDim xvett(Nbolts - 1)
                ReDim yvett(Nbolts - 1)
                k = 0
                For i = 0 To _Nfile - 1
                    For j = 0 To NbxFila(i) - 1
                        ' x coordinates are built exactly as in xgbWeb, row i at p1·i.
                        xvett(k) = _p1 * i
                        k = k + 1
                    Next
                Next
                ' y coordinates are built only for the rectangular aligned and first staggered
                ' layouts. Other layouts keep every y at 0.
                Select Case DistrType
                    Case DistributionType.RectangularAligned
                        k = 0
                        For i = 0 To _Nfile - 1
                            For j = 0 To NbxFila(i) - 1
                                ' Aligned rows all start at y 0, so the bolts line up across rows.
                                yvett(k) = _p2 * j
                                k = k + 1
                            Next
                        Next
                    Case DistributionType.RectangularStaggered_1
                        k = 0
                        For i = 0 To _Nfile - 1
                            Dim p1 As Double = 0
                            Dim p2 As Double = 0
                            ' Rows 0 and 1 decide which row is shorter. The shorter one is shifted
                            ' by p2/2 so its bolts fall between those of the longer row. Even rows
                            ' follow row 0 and odd rows follow row 1.
                            If NbxFila(0) > NbxFila(1) Then
                                p1 = 0
                                p2 = _p2 / 2
                            Else
                                p1 = _p2 / 2
                                p2 = 0
                            End If
                            For j = 0 To NbxFila(i) - 1
                                ' Example: rows "5,4" with p2 80. Row 0 is longer, so even rows
                                ' sit at 0, 80 … 320 and odd rows at 40 … 280, between them.
                                yvett(k) = _p2 * j + IIf(i Mod 2 = 0, p1, p2)
                                k = k + 1
                            Next
                        Next
                End Select
                xgb = 0
                ygb = 0
                sumx = 0
                sumy = 0
                For i = 0 To Nbolts - 1
                    sumy = sumy + yvett(i)
                    sumx = sumx + xvett(i)
                Next
                ' ygb holds the mean x and xgb the mean y. In the sum below each is subtracted
                ' from its matching coordinate.
                ygb = sumx / Nbolts
                xgb = sumy / Nbolts

                res = 0
                For i = 0 To Nbolts - 1
                    res = res + (xvett(i) - ygb) ^ 2 + (yvett(i) - xgb) ^ 2
                Next
            Else
                res = 0
            End If

            Return res

        End Get
    End Property

    ''' <summary>
    ''' Height of the web cover plate: the longest row's span plus e2I at both ends. Example: e2I 50
    ''' with 5 bolts at p2 80 gives 100 + 320 = 420.
    ''' </summary>
    Public ReadOnly Property hpWeb() As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                Select Case DistrType
                    Case DistributionType.RectangularAligned
                        ' The aligned height comes from row 0, since every aligned web row has the
                        ' same count.
                        res = 2 * _e2I + (NbxFila(0) - 1) * _p2
                    Case DistributionType.RectangularStaggered_1
                        ' The longer of the first two rows sets the height. The shorter row is
                        ' shifted by p2/2 and stays inside that span.
                        If NbxFila(0) > NbxFila(1) Then
                            res = 2 * _e2I + (NbxFila(0) - 1) * _p2
                        Else
                            res = 2 * _e2I + (NbxFila(1) - 1) * _p2
                        End If
                End Select
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Bolt count of the fullest row. It sets the minimum net area, the plate gross width Alp, and
    ''' whether a row has internal bolts for bearing. Flange trapezoidal layouts read the last row.
    ''' Staggered layouts take the larger of the two alternating rows.
    ''' </summary>
    Public ReadOnly Property NbxfilaMax() As Integer
        Get
            Dim res As Integer

            Select Case Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Select Case DistrType
                        Case DistributionType.RectangularAligned, DistributionType.RectangularStaggered_2
                            ' The first value serves every row in these layouts, so it is also the
                            ' largest.
                            res = NbxFila(0)
                        Case DistributionType.RectangularStaggered_1
                            If _Nfile > 1 Then
                                ' IIf returns Object, and the assignment converts it back to
                                ' Integer. "5,4" gives 5.
                                res = IIf(NbxFila(0) > NbxFila(1), NbxFila(0), NbxFila(1))
                            Else
                                res = NbxFila(0)
                            End If
                        Case DistributionType.TrapezoidalAligned, DistributionType.TrapezoidalStaggered_2
                            ' Only row Nfile-1 is read. With "3,4,5" the result is 5; if the
                            ' largest value is not last in the string, the last value is still
                            ' returned.
                            res = NbxFila(_Nfile - 1)
                        Case DistributionType.TrapezoidalStaggered_1
                            If _Nfile > 1 Then
                                ' Compares the last two rows, the two alternating counts at the
                                ' wide end of the staggered trapezoid.
                                res = IIf(NbxFila(_Nfile - 1) > NbxFila(_Nfile - 2), NbxFila(_Nfile - 1), NbxFila(_Nfile - 2))

                            Else
                                res = NbxFila(0)
                            End If
                    End Select

                Case ComponentType.Web
                    ' For any web layout the first two rows are compared, which covers the
                    ' alternation of the staggered web.
                    If _Nfile > 1 Then
                        res = IIf(NbxFila(0) > NbxFila(1), NbxFila(0), NbxFila(1))
                    Else
                        res = NbxFila(0)
                    End If

            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Flanges always return 0, so their transverse bearing totals are 0. For a web this is the
    ''' shorter of the two alternating rows, and it counts the bolts loaded side by side in the
    ''' transverse checks.
    ''' </summary>
    Public ReadOnly Property NbxfilaMin() As Integer
        Get
            Dim res As Integer

            Select Case Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web
                    If _Nfile > 1 Then
                        ' "5,4" gives 4. This count multiplies the transverse per-bolt force in
                        ' cuFbPiattoSXTrasv and the other transverse bearing checks.
                        res = IIf(NbxFila(0) < NbxFila(1), NbxFila(0), NbxFila(1))
                    Else
                        res = NbxFila(0)
                    End If
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property ygpWeb() As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                ' Half the plate height, the centroid of the symmetric plate. MpnetRd and the
                ' fatigue modulus divide by it.
                res = hpWeb() / 2
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Second moment of the two web cover plates, each of height hpWeb and thickness tc, less the
    ''' holes of the fullest row. Each hole counts as an area tc*d0 at its distance from mid-height,
    ''' and its own inertia is left out. Since ygpWeb is hpWeb/2, the parallel-axis term of the
    ''' gross plate is 0.
    ''' </summary>
    Public ReadOnly Property JcWeb() As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                Dim i As Integer
                Dim vett(), sumdy, yA0 As Double
                ' Holes are placed at e2I + p2·i from the plate edge, for the fullest row only.
                ReDim vett(NbxfilaMax - 1)
                For i = 0 To NbxfilaMax - 1
                    vett(i) = _p2 * i + _e2I
                Next
                sumdy = 0
                For i = 0 To NbxfilaMax - 1
                    ' Example: hpWeb 420, e2I 50, p2 80 and 5 bolts put holes at 50 … 370, at
                    ' -160, -80, 0, 80 and 160 from 210. The squares sum to 64000, times tc·d0.
                    sumdy = sumdy + _tc * _d0 * (vett(i) - ygpWeb) ^ 2
                Next
                ' Continuing the example with tc 15 and d0 22: gross 15·420³/12 = 92,610,000,
                ' holes 64000·15·22 = 21,120,000, so for two plates JcWeb = 2·71,490,000 =
                ' 142,980,000 mm⁴.
                yA0 = _tc * (hpWeb ^ 3) / 12 + hpWeb * _tc * (hpWeb / 2 - ygpWeb) ^ 2
                res = 2 * (yA0 - sumdy)
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property ygNetWebSX() As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                ' Half the left web height, the centroid of the full web. It is 0 for flanges.
                res = SezL.hwr / 2
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Net second moment of the girder web at row i: a full web of height hwr and thickness taSX,
    ''' less the holes of that row. Holes are placed as in the cover plate, shifted by (hwr -
    ''' hpWeb)/2 so the plate sits centred on the web height. The aligned layout ignores i.
    ''' </summary>
    Public ReadOnly Property JnetSX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                Select Case DistrType
                    Case DistributionType.RectangularAligned
                        Dim j As Integer
                        Dim Jbolts, yA0, vett() As Double
                        ' The aligned case sizes the holes from row 0 whatever i is, since all
                        ' aligned rows are equal.
                        ReDim vett(NbxFila(0) - 1)
                        For j = 0 To NbxFila(0) - 1
                            ' The offset centres the plate on the web: hwr 1000 and hpWeb 420 add
                            ' 290, so the first hole sits at 50 + 290 = 340.
                            vett(j) = _p2 * j + _e2I + (SezL.hwr - hpWeb) / 2
                        Next
                        Jbolts = 0
                        For j = 0 To NbxFila(0) - 1
                            ' Hole terms use the girder web thickness taSX, not the plate
                            ' thickness tc.
                            Jbolts = Jbolts + taSX * _d0 * (vett(j) - ygNetWebSX) ^ 2
                        Next
                        ' The parallel-axis term is 0 because ygNetWebSX is hwr/2. The gross part
                        ' is taSX·hwr³/12.
                        yA0 = taSX * (SezL.hwr ^ 3) / 12 + taSX * SezL.hwr * (SezL.hwr / 2 - ygNetWebSX) ^ 2
                        res = yA0 - Jbolts
                    Case DistributionType.RectangularStaggered_1
                        Dim j As Integer
                        Dim vett(), Jbolts, yA0 As Double
                        ' Only row i's holes are taken off, so even and odd rows can give
                        ' different net inertias.
                        ReDim vett(NbxFila(i) - 1)
                        ' Same half-pitch rule as in Jp: the shorter row of the first two is the
                        ' one shifted by p2/2.
                        If NbxFila(0) > NbxFila(1) Then
                            If i Mod 2 = 0 Then
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _e2I + (SezL.hwr - hpWeb) / 2
                                Next
                            Else
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _p2 / 2 + _e2I + (SezL.hwr - hpWeb) / 2
                                Next
                            End If
                        Else
                            If i Mod 2 = 0 Then
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _p2 / 2 + _e2I + (SezL.hwr - hpWeb) / 2
                                Next
                            Else
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _e2I + (SezL.hwr - hpWeb) / 2
                                Next
                            End If
                        End If
                        Jbolts = 0
                        For j = 0 To NbxFila(i) - 1
                            Jbolts = Jbolts + taSX * _d0 * (vett(j) - ygNetWebSX) ^ 2
                        Next
                        yA0 = taSX * (SezL.hwr ^ 3) / 12 + taSX * SezL.hwr * (SezL.hwr / 2 - ygNetWebSX) ^ 2
                        res = yA0 - Jbolts

                End Select
            Else
                res = 0
            End If
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Lowest net inertia over all rows. The scan starts from row 0, so row 0 is always evaluated
    ''' even when Nfile is 0.
    ''' </summary>
    Public ReadOnly Property JnetSXMin() As Double
        Get
            Dim res As Double
            Dim Omin As Double
            Dim i As Integer
            ' The scan starts from row 0. With Nfile 1 the loop body never runs and row 0's value
            ' is returned.
            Omin = JnetSX(0)
            For i = 1 To _Nfile - 1
                If Me.JnetSX(i) < Omin Then
                    Omin = JnetSX(i)
                End If
            Next

            res = Omin
            Return res
        End Get
    End Property
    ''' <summary>
    ''' Elastic modulus about mid-height, Jnet/(hwr/2). The hwr test keeps a zero web height from
    ''' being used as a divisor.
    ''' </summary>
    Public ReadOnly Property WnetSX(ByVal IdSez As Integer) As Double
        Get
            Dim res As Double
            If SezL.hwr > 0 Then
                ' The divisor is hwr/2. Example: a net inertia of 1.0e9 mm⁴ with hwr 1000 gives
                ' 2.0e6 mm³.
                res = JnetSX(IdSez) / ygNetWebSX
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property WnetSXMin() As Double
        Get
            Dim res As Double
            If SezL.hwr > 0 Then
                ' Uses the lowest net inertia over all rows, so this is the smallest left modulus.
                res = JnetSXMin() / ygNetWebSX
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property ygNetWebDX() As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                ' Half the right web height. It is 0 for flanges.
                res = SezR.hwr / 2
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Mirrors JnetSX with SezR and taDX. hpWeb is shared by both sides, so the plate offset
    ''' differs only through each side's hwr.
    ''' </summary>
    Public ReadOnly Property JnetDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            If _Component = ComponentType.Web Then
                Select Case DistrType
                    Case DistributionType.RectangularAligned
                        Dim j As Integer
                        Dim Jbolts, yA0, vett() As Double
                        ReDim vett(NbxFila(0) - 1)
                        For j = 0 To NbxFila(0) - 1
                            vett(j) = _p2 * j + _e2I + (SezR.hwr - hpWeb) / 2
                        Next
                        Jbolts = 0
                        For j = 0 To NbxFila(0) - 1
                            Jbolts = Jbolts + taDX * _d0 * (vett(j) - ygNetWebDX) ^ 2
                        Next
                        yA0 = taDX * (SezR.hwr ^ 3) / 12 + taDX * SezR.hwr * (SezR.hwr / 2 - ygNetWebDX) ^ 2
                        res = yA0 - Jbolts
                    Case DistributionType.RectangularStaggered_1
                        Dim j As Integer
                        Dim vett(), Jbolts, yA0 As Double
                        ReDim vett(NbxFila(i) - 1)
                        If NbxFila(0) > NbxFila(1) Then
                            If i Mod 2 = 0 Then
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _e2I + (SezR.hwr - hpWeb) / 2
                                Next
                            Else
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _p2 / 2 + _e2I + (SezR.hwr - hpWeb) / 2
                                Next
                            End If
                        Else
                            If i Mod 2 = 0 Then
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _p2 / 2 + _e2I + (SezR.hwr - hpWeb) / 2
                                Next
                            Else
                                For j = 0 To NbxFila(i) - 1
                                    vett(j) = _p2 * j + _e2I + (SezR.hwr - hpWeb) / 2
                                Next
                            End If
                        End If
                        Jbolts = 0
                        For j = 0 To NbxFila(i) - 1
                            Jbolts = Jbolts + taDX * _d0 * (vett(j) - ygNetWebDX) ^ 2
                        Next
                        yA0 = taDX * (SezR.hwr ^ 3) / 12 + taDX * SezR.hwr * (SezR.hwr / 2 - ygNetWebDX) ^ 2
                        res = yA0 - Jbolts
                End Select
            Else
                res = 0
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property JnetDXMin() As Double
        Get
            Dim res As Double
            Dim Omin As Double
            Dim i As Integer
            ' Same scan as JnetSXMin, on the right side.
            Omin = JnetDX(0)
            For i = 1 To _Nfile - 1
                If Me.JnetDX(i) < Omin Then
                    Omin = JnetDX(i)
                End If
            Next

            res = Omin
            Return res
        End Get
    End Property
    Public ReadOnly Property WnetDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            If SezR.hwr > 0 Then
                ' Right modulus of row i, Jnet/(hwr/2).
                res = JnetDX(i) / ygNetWebDX
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Smallest right modulus, from JnetDXMin.
    ''' </summary>
    Public ReadOnly Property WnetDXMin() As Double
        Get
            Dim res As Double
            If SezR.hwr > 0 Then
                res = JnetDXMin() / ygNetWebDX
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Net area at row IdSez: gross width less that row's holes, times thickness. Example: width
    ''' 400, 4 holes of 22, t 20 give (400 - 88) × 20 = 6240 mm².
    ''' </summary>
    Public ReadOnly Property AnetSX(ByVal IdSez As Integer) As Double
        Get
            ' Every component has a case, so a value is always returned. The web net area deducts
            ' holes from the full hwr.
            Select Case _Component
                Case ComponentType.TopFlange
                    ' The holes deducted are those of row IdSez, so trapezoidal rows give
                    ' different net areas.
                    Return (SezL.bsup - NbxFila(IdSez) * _d0) * SezL.tsup
                Case ComponentType.Web
                    Return (SezL.hwr - NbxFila(IdSez) * _d0) * SezL.twr
                Case ComponentType.BottomFlange
                    Return (SezL.binf - NbxFila(IdSez) * _d0) * SezL.tinf
            End Select
        End Get
    End Property

    Public ReadOnly Property AnetDX(ByVal IdSez As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    Return (SezR.bsup - NbxFila(IdSez) * _d0) * SezR.tsup
                Case ComponentType.Web
                    Return (SezR.hwr - NbxFila(IdSez) * _d0) * SezR.twr
                Case ComponentType.BottomFlange
                    Return (SezR.binf - NbxFila(IdSez) * _d0) * SezR.tinf
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Uses the fullest row, so this is the smallest net area over all rows.
    ''' </summary>
    Public ReadOnly Property AnetSXMin() As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    ' NbxfilaMax holes are deducted, for example 6 holes of 22 from 400 × 20 gives
                    ' 5360 mm².
                    Return (SezL.bsup - NbxfilaMax * _d0) * SezL.tsup
                Case ComponentType.Web
                    Return (SezL.hwr - NbxfilaMax * _d0) * SezL.twr
                Case ComponentType.BottomFlange
                    Return (SezL.binf - NbxfilaMax * _d0) * SezL.tinf
            End Select
        End Get
    End Property
    Public ReadOnly Property AnetDXMin() As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    ' Right counterpart of AnetSXMin: the fullest row's holes deducted from SezR's
                    ' part.
                    Return (SezR.bsup - NbxfilaMax * _d0) * SezR.tsup
                Case ComponentType.Web
                    Return (SezR.hwr - NbxfilaMax * _d0) * SezR.twr
                Case ComponentType.BottomFlange
                    Return (SezR.binf - NbxfilaMax * _d0) * SezR.tinf
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Axial force in the part: the mean of two section stress points times the gross area. The
    ''' points are 3 and 4 for the top flange, 1 and 3 for the web, and 0 and 1 for the bottom
    ''' flange. The sign is kept, and the checks below treat a negative value on the gross section
    ''' only.
    ''' </summary>
    Public ReadOnly Property NEdSX(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    ' i is a combination index into SezL.Comb. The two stress points are averaged
                    ' before multiplying by the part's gross area.
                    Return ((SezL.Comb(i).SigmaTotF3(3) + _
                             SezL.Comb(i).SigmaTotF3(4)) / 2) * _
                            (SezL.bsup * SezL.tsup)
                Case ComponentType.Web
                    Return ((SezL.Comb(i).SigmaTotF3(1) + _
                             SezL.Comb(i).SigmaTotF3(3)) / 2) * _
                            (SezL.hwr * SezL.twr)
                Case ComponentType.BottomFlange
                    Return ((SezL.Comb(i).SigmaTotF3(0) + _
                             SezL.Comb(i).SigmaTotF3(1)) / 2) * _
                            (SezL.binf * SezL.tinf)
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Same mean-stress-times-area rule, applied to the maximum fatigue stresses of the
    ''' combination.
    ''' </summary>
    Public ReadOnly Property Fat_NEdSXmax(ByVal idComb As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    ' Fat_NEdSXmax minus Fat_NEdSXmin gives the axial range used in the flange
                    ' bolt fatigue force and in the fatigue stress ranges.
                    Return ((SezL.Comb(idComb).SigmaTotF3_max(3) + _
                             SezL.Comb(idComb).SigmaTotF3_max(4)) / 2) * _
                            (SezL.bsup * SezL.tsup)
                Case ComponentType.Web
                    Return ((SezL.Comb(idComb).SigmaTotF3_max(1) + _
                             SezL.Comb(idComb).SigmaTotF3_max(3)) / 2) * _
                            (SezL.hwr * SezL.twr)
                Case ComponentType.BottomFlange
                    Return ((SezL.Comb(idComb).SigmaTotF3_max(0) + _
                             SezL.Comb(idComb).SigmaTotF3_max(1)) / 2) * _
                            (SezL.binf * SezL.tinf)
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Same rule on the minimum fatigue stresses. Max minus min gives the axial force range.
    ''' </summary>
    Public ReadOnly Property Fat_NEdSXmin(ByVal idComb As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    Return ((SezL.Comb(idComb).SigmaTotF3_min(3) + _
                             SezL.Comb(idComb).SigmaTotF3_min(4)) / 2) * _
                            (SezL.bsup * SezL.tsup)
                Case ComponentType.Web
                    Return ((SezL.Comb(idComb).SigmaTotF3_min(1) + _
                             SezL.Comb(idComb).SigmaTotF3_min(3)) / 2) * _
                            (SezL.hwr * SezL.twr)
                Case ComponentType.BottomFlange
                    Return ((SezL.Comb(idComb).SigmaTotF3_min(0) + _
                             SezL.Comb(idComb).SigmaTotF3_min(1)) / 2) * _
                            (SezL.binf * SezL.tinf)
            End Select
        End Get
    End Property


    Public ReadOnly Property NEdDX(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    ' Right-side axial force from SezR.Comb(i), with the same point pairs as
                    ' NEdSX.
                    Return ((SezR.Comb(i).SigmaTotF3(3) + SezR.Comb(i).SigmaTotF3(4)) / 2) * _
                            (SezR.bsup * SezR.tsup)
                Case ComponentType.Web
                    Return ((SezR.Comb(i).SigmaTotF3(1) + _
                             SezR.Comb(i).SigmaTotF3(3)) / 2) * _
                            (SezR.hwr * SezR.twr)
                Case ComponentType.BottomFlange
                    Return ((SezR.Comb(i).SigmaTotF3(0) + SezR.Comb(i).SigmaTotF3(1)) / 2) * _
                        (SezR.binf * SezR.tinf)
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Right-side maximum fatigue force, paired with Fat_NEdDXmin for the right range.
    ''' </summary>
    Public ReadOnly Property Fat_NEdDXmax(ByVal idComb As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    Return ((SezR.Comb(idComb).SigmaTotF3_max(3) + SezR.Comb(idComb).SigmaTotF3_max(4)) / 2) * _
                            (SezR.bsup * SezR.tsup)
                Case ComponentType.Web
                    Return ((SezR.Comb(idComb).SigmaTotF3_max(1) + _
                             SezR.Comb(idComb).SigmaTotF3_max(3)) / 2) * _
                            (SezR.hwr * SezR.twr)
                Case ComponentType.BottomFlange
                    Return ((SezR.Comb(idComb).SigmaTotF3_max(0) + SezR.Comb(idComb).SigmaTotF3_max(1)) / 2) * _
                        (SezR.binf * SezR.tinf)
            End Select
        End Get
    End Property

    Public ReadOnly Property Fat_NEdDXmin(ByVal idComb As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange
                    Return ((SezR.Comb(idComb).SigmaTotF3_min(3) + SezR.Comb(idComb).SigmaTotF3_min(4)) / 2) * _
                            (SezR.bsup * SezR.tsup)
                Case ComponentType.Web
                    Return ((SezR.Comb(idComb).SigmaTotF3_min(1) + _
                             SezR.Comb(idComb).SigmaTotF3_min(3)) / 2) * _
                            (SezR.hwr * SezR.twr)
                Case ComponentType.BottomFlange
                    Return ((SezR.Comb(idComb).SigmaTotF3_min(0) + SezR.Comb(idComb).SigmaTotF3_min(1)) / 2) * _
                        (SezR.binf * SezR.tinf)
            End Select
        End Get
    End Property


    ''' <summary>
    ''' Web moment: half the difference of the stresses at points 3 and 1, times the elastic modulus
    ''' twt·hwt²/6. Example: σ3 = 120 and σ1 = -80 give 100 × the modulus. This uses hwt and twt,
    ''' while the axial force uses hwr and twr.
    ''' </summary>
    Public ReadOnly Property MEdSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' Only the web carries a moment here. Flanges return 0, so cuMSX and the MbWeb
                ' terms vanish for them.
                Return ((SezL.Comb(i).SigmaTotF3(3) - _
                         SezL.Comb(i).SigmaTotF3(1)) / 2) * (1 / 6 * SezL.twt * SezL.hwt ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The same formula on the maximum fatigue stresses. Fat_MEdSXmax minus Fat_MEdSXmin gives the
    ''' moment range on the left.
    ''' </summary>
    Public ReadOnly Property Fat_MEdSXmax(ByVal idComb As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return ((SezL.Comb(idComb).SigmaTotF3_max(3) - _
                         SezL.Comb(idComb).SigmaTotF3_max(1)) / 2) * (1 / 6 * SezL.twt * SezL.hwt ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Fat_MEdSXmin(ByVal idComb As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return ((SezL.Comb(idComb).SigmaTotF3_min(3) - _
                         SezL.Comb(idComb).SigmaTotF3_min(1)) / 2) * (1 / 6 * SezL.twt * SezL.hwt ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Right-side moment from SezR.Comb(i), built like MEdSX.
    ''' </summary>
    Public ReadOnly Property MEdDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return ((SezR.Comb(i).SigmaTotF3(3) - _
                             SezR.Comb(i).SigmaTotF3(1)) / 2) * (1 / 6 * SezR.twt * SezR.hwt ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Fat_MEdDXmax(ByVal idComb As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return ((SezR.Comb(idComb).SigmaTotF3_max(3) - _
                             SezR.Comb(idComb).SigmaTotF3_max(1)) / 2) * (1 / 6 * SezR.twt * SezR.hwt ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Fat_MEdDXmin(ByVal idComb As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return ((SezR.Comb(idComb).SigmaTotF3_min(3) - _
                             SezR.Comb(idComb).SigmaTotF3_min(1)) / 2) * (1 / 6 * SezR.twt * SezR.hwt ^ 2)
            Else
                Return 0
            End If
        End Get
    End Property


    Public ReadOnly Property absVEdSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' The shear is read from VerComb, not Comb as for N and M, and its sign is
                ' dropped.
                Return Math.Abs(SezL.VerComb(i).VEdtot)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property absVEdDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return Math.Abs(SezR.VerComb(i).VEdtot)
            Else
                Return 0
            End If
        End Get
    End Property
    '-----------------------------------------------------------------------
    'Verifiche Anima
    '-----------------------------------------------------------------------

    'Tagli agenti sul bullone dovuti alla forza concentrata
    Public ReadOnly Property V1bSX(ByVal i As Integer) As Double
        Get
            ' Shear is shared equally by all bolts. When Nbolts is 0 the getter ends without a
            ' Return, so it yields 0.
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    Return absVEdSX(i) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_V1bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    ' The fatigue shear range |Vmax - Vmin| is shared equally by all bolts in the
                    ' same way.
                    Return Math.Abs(SezL.Comb(i).V_max - SezL.Comb(i).V_min) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property V1bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    ' Right-side shear shared by all bolts, as in V1bSX.
                    Return absVEdDX(i) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_V1bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    Return Math.Abs(SezR.Comb(i).V_max - SezR.Comb(i).V_min) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Moment on the bolt group: |M| plus |V| times the lever arm xgbWeb from the gap middle to the
    ''' centroid. Both terms are absolute values, so they always add.
    ''' </summary>
    Public ReadOnly Property MbWebSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' Example: |M| 100e6 N·mm, |V| 200e3 N and xgbWeb 125 give 100e6 + 25e6 = 125e6
                ' N·mm.
                Return (System.Math.Abs(MEdSX(i)) + absVEdSX(i) * xgbWeb)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property MbWebDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return (System.Math.Abs(MEdDX(i)) + absVEdDX(i) * xgbWeb)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Example: Mb 125e6 N·mm, Jp 16400 mm² and xbMaxWeb 40 give 125e6·40/16400 ≈ 304,878 N on the
    ''' outermost bolt.
    ''' </summary>
    Public ReadOnly Property V2bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    ' Vertical component of the moment force on the outermost bolt, Mb·xbMax/Jp.
                    ' When Jp is 0 the getter ends without a Return and gives 0.
                    Return MbWebSX(i) / Jp * xbMaxWeb
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_V2bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    ' At each fatigue extreme the eccentric shear is added in the direction of
                    ' that extreme's moment. Math.Sign(0) is 0, so a zero moment drops the shear
                    ' term for that extreme.
                    Return Math.Abs((Fat_MEdSXmax(i) + Math.Sign(Fat_MEdSXmax(i)) * Math.Abs(SezL.Comb(i).V_max) * xgbWeb) _
                                            - (Fat_MEdSXmin(i) + Math.Sign(Fat_MEdSXmin(i)) * Math.Abs(SezL.Comb(i).V_min) * xgbWeb)) / Jp * xbMaxWeb
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property V2bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    ' Right-side vertical moment component on the outermost bolt, Mb·xbMax/Jp.
                    Return MbWebDX(i) / Jp * xbMaxWeb
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_V2bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    Return Math.Abs((Fat_MEdDXmax(i) + Math.Sign(Fat_MEdDXmax(i)) * Math.Abs(SezR.Comb(i).V_max) * xgbWeb) _
                                            - (Fat_MEdDXmin(i) + Math.Sign(Fat_MEdDXmin(i)) * Math.Abs(SezR.Comb(i).V_min) * xgbWeb)) / Jp * xbMaxWeb
                End If
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property VbSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' Both shares act in the same vertical direction, so they are added directly
                ' before being combined with the horizontal total.
                Return V1bSX(i) + V2bSX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_VbSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' The fatigue ranges of the two vertical shares are added in the same way.
                Return Delta_Fat_V1bSX(i) + Delta_Fat_V2bSX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property VbDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' Right-side vertical total, V1bDX + V2bDX.
                Return V1bDX(i) + V2bDX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_VbDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return Delta_Fat_V1bDX(i) + Delta_Fat_V2bDX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    'Momento agente sul bullone dovuto alla forza concentrata
    Public ReadOnly Property H1bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    ' Axial force is shared equally by all bolts.
                    Return Math.Abs(NEdSX(i)) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_H1bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    ' The axial fatigue range Fat_NEdSXmax minus Fat_NEdSXmin, shared equally by
                    ' all bolts.
                    Return Math.Abs(Fat_NEdSXmax(i) - Fat_NEdSXmin(i)) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property H1bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    ' Right-side axial force per bolt, |NEdDX|/Nbolts.
                    Return Math.Abs(NEdDX(i)) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_H1bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Nbolts > 0 Then
                    Return Math.Abs(Fat_NEdDXmax(i) - Fat_NEdDXmin(i)) / Nbolts
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property H2bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    ' Horizontal component of the moment force on the outermost bolt. The lever
                    ' arm is half the height of the fullest row, (NbxfilaMax-1)·p2/2: 5 bolts at
                    ' p2 80 give 160.
                    Return MbWebSX(i) / Jp * ((NbxfilaMax - 1) * _p2 / 2)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_H2bSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    ' The same moment range as Delta_Fat_V2bSX, with the half-row-height arm
                    ' (NbxfilaMax-1)·p2/2 in place of xbMaxWeb.
                    Return Math.Abs((Fat_MEdSXmax(i) + Math.Sign(Fat_MEdSXmax(i)) * Math.Abs(SezL.Comb(i).V_max) * xgbWeb) _
                                            - (Fat_MEdSXmin(i) + Math.Sign(Fat_MEdSXmin(i)) * Math.Abs(SezL.Comb(i).V_min) * xgbWeb)) / Jp * ((NbxfilaMax - 1) * _p2 / 2)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property H2bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    ' Right-side horizontal moment component, with the same arm as H2bSX.
                    Return MbWebDX(i) / Jp * ((NbxfilaMax - 1) * _p2 / 2)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_H2bDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                If Jp > 0 Then
                    Return Math.Abs((Fat_MEdDXmax(i) + Math.Sign(Fat_MEdDXmax(i)) * Math.Abs(SezR.Comb(i).V_max) * xgbWeb) _
                                            - (Fat_MEdDXmin(i) + Math.Sign(Fat_MEdDXmin(i)) * Math.Abs(SezR.Comb(i).V_min) * xgbWeb)) / Jp * ((NbxfilaMax - 1) * _p2 / 2)
                End If
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property HbSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' Horizontal total on the outermost bolt. It is combined with VbSX in FvEdSX and
                ' halved for each plate in FbEdPiattoSXLong.
                Return H1bSX(i) + H2bSX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_HbSX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return Delta_Fat_H1bSX(i) + Delta_Fat_H2bSX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property HbDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                ' Right-side horizontal total, H1bDX + H2bDX.
                Return H1bDX(i) + H2bDX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_HbDX(ByVal i As Integer) As Double
        Get
            If _Component = ComponentType.Web Then
                Return Delta_Fat_H1bDX(i) + Delta_Fat_H2bDX(i)
            Else
                Return 0
            End If
        End Get
    End Property

    '------------------------------------------------------------------------
    'Flange
    '------------------------------------------------------------------------
    Public ReadOnly Property NEdFlSXLine(ByVal IdComb As Integer, ByVal IdSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange

                    ' Only element IdSez of sumBulloni is filled, with the number of bolts in rows
                    ' 0 to IdSez-1. IdSez must lie in 0 to Nfile-1.
                    Dim sumBulloni(_Nfile - 1), k As Integer
                    sumBulloni(0) = 0
                    If IdSez > 0 Then
                        For k = 0 To IdSez - 1
                            ' Counts the bolts in the rows before IdSez. With "4" and IdSez 2 this
                            ' is 8.
                            sumBulloni(IdSez) += NbxFila(k)
                        Next
                    End If

                    If Nbolts > 0 Then
                        ' Row IdSez carries the part of N not yet passed on by the rows before it.
                        ' Example: 3 rows of 4 with IdSez 2 have 8 of 12 bolts before, leaving
                        ' |N|/3. Row 0 carries all of |N|.
                        res = Math.Abs(NEdSX(IdComb)) - Math.Abs(NEdSX(IdComb)) * sumBulloni(IdSez) / Nbolts

                    End If


                Case ComponentType.Web
                    res = 0
            End Select

            Return res
        End Get
    End Property

    Public ReadOnly Property Fat_NEdFlSXLineMax(ByVal IdComb As Integer, ByVal IdSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Dim sumBulloni(_Nfile - 1), k As Integer
                    sumBulloni(0) = 0
                    If IdSez > 0 Then
                        For k = 0 To IdSez - 1
                            sumBulloni(IdSez) += NbxFila(k)
                        Next
                    End If
                    If Nbolts > 0 Then
                        ' The signed force is used here, not its absolute value, so max minus min
                        ' keeps the true range.
                        res = Fat_NEdSXmax(IdComb) * (1 - sumBulloni(IdSez) / Nbolts)
                    End If
                Case ComponentType.Web
                    res = 0
            End Select
            Return res
        End Get
    End Property
    Public ReadOnly Property Fat_NEdFlSXLineMin(ByVal IdComb As Integer, ByVal IdSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Dim sumBulloni(_Nfile - 1), k As Integer
                    sumBulloni(0) = 0
                    If IdSez > 0 Then
                        For k = 0 To IdSez - 1
                            sumBulloni(IdSez) += NbxFila(k)
                        Next
                    End If
                    If Nbolts > 0 Then
                        ' The signed minimum force scaled by the same remaining-bolt fraction, so
                        ' its difference from the max line force is the row's force range.
                        res = Fat_NEdSXmin(IdComb) * (1 - sumBulloni(IdSez) / Nbolts)
                    End If
                Case ComponentType.Web
                    res = 0
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property NEdFlDXLine(ByVal i As Integer, ByVal j As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Dim sumBulloni(_Nfile - 1), k As Integer
                    sumBulloni(0) = 0
                    If j > 0 Then
                        For k = 0 To j - 1
                            sumBulloni(j) += NbxFila(k)
                        Next
                    End If

                    If Nbolts > 0 Then
                        ' i is the combination and j the row. The result is the right-side force
                        ' left at row j after the bolts of rows 0 to j-1.
                        res = Math.Abs(NEdDX(i)) - Math.Abs(NEdDX(i)) * sumBulloni(j) / Nbolts

                    End If

                Case ComponentType.Web
                    res = 0
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property Fat_NEdFlDXLineMax(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Dim sumBulloni(_Nfile - 1), k As Integer
                    sumBulloni(0) = 0
                    If idSez > 0 Then
                        For k = 0 To idSez - 1
                            sumBulloni(idSez) += NbxFila(k)
                        Next
                    End If
                    If Nbolts > 0 Then
                        ' Right-side maximum line force, the signed Fat_NEdDXmax times the share
                        ' of bolts from row idSez onwards.
                        res = Fat_NEdDXmax(idComb) * (1 - sumBulloni(idSez) / Nbolts)
                    End If
                Case ComponentType.Web
                    res = 0
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property Fat_NEdFlDXLineMin(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Dim sumBulloni(_Nfile - 1), k As Integer
                    sumBulloni(0) = 0
                    If idSez > 0 Then
                        For k = 0 To idSez - 1
                            sumBulloni(idSez) += NbxFila(k)
                        Next
                    End If
                    If Nbolts > 0 Then
                        res = Fat_NEdDXmin(idComb) * (1 - sumBulloni(idSez) / Nbolts)
                    End If
                Case ComponentType.Web
                    res = 0
            End Select
            Return res
        End Get
    End Property
#End Region

#Region "Metodologia B"

#Region "Verifica a tranciamento delle Connessioni"

    Public ReadOnly Property FvEdSX(ByVal i As Integer) As Double
        Get
            Select Case _Component

                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Nbolts > 0 Then
                        ' Flange bolt: axial force spread over all bolts and two shear planes.
                        ' Example: 1,200,000 N on 12 bolts gives 50,000 N per plane.
                        Return System.Math.Abs(NEdSX(i)) / 2 / Nbolts
                    Else
                        Return 0
                    End If
                Case ComponentType.Web
                    ' Web bolt: resultant of V and H on the outermost bolt, halved for the two
                    ' shear planes.
                    Return (System.Math.Pow((Me.VbSX(i)) ^ 2 + (Me.HbSX(i) ^ 2), 0.5)) / 2

            End Select

        End Get
    End Property

    Public ReadOnly Property Delta_Fat_FvEdSX(ByVal i As Integer) As Double
        Get
            ' Fatigue force ranges are scaled by the section's LambdaCarpMom.
            Dim Lambda_CarpMom As Double = SezL.LambdaCarpMom
            Select Case _Component

                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Nbolts > 0 Then
                        ' Example: a force range of 600,000 N on 12 bolts with λ 1.1 gives
                        ' 1.1·600,000/2/12 = 27,500 N per shear plane.
                        Return Lambda_CarpMom * System.Math.Abs(Fat_NEdSXmax(i) - Fat_NEdSXmin(i)) / 2 / Nbolts
                    Else
                        Return 0
                    End If
                Case ComponentType.Web
                    ' Web: λ times half the resultant of the vertical and horizontal fatigue
                    ' ranges on the outermost bolt.
                    Return Lambda_CarpMom * (System.Math.Pow((Me.Delta_Fat_VbSX(i)) ^ 2 + (Me.Delta_Fat_HbSX(i) ^ 2), 0.5)) / 2

            End Select

        End Get
    End Property
    Public ReadOnly Property FvEdDX(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Nbolts > 0 Then
                        ' Right-side flange bolt force per shear plane, |NEdDX|/2/Nbolts.
                        Return System.Math.Abs(NEdDX(i)) / 2 / Nbolts
                    Else
                        Return 0
                    End If
                Case ComponentType.Web
                    Return (System.Math.Pow((Me.VbDX(i) ^ 2 + Me.HbDX(i) ^ 2), 0.5)) / 2
            End Select
        End Get
    End Property

    Public ReadOnly Property Delta_Fat_FvEdDX(ByVal i As Integer) As Double
        Get
            Dim Lambda_CarpMom As Double = SezR.LambdaCarpMom
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Nbolts > 0 Then
                        ' Right-side flange fatigue force per plane, scaled by SezR.LambdaCarpMom.
                        Return Lambda_CarpMom * System.Math.Abs(Fat_NEdDXmax(i) - Fat_NEdDXmin(i)) / 2 / Nbolts
                    Else
                        Return 0
                    End If
                Case ComponentType.Web
                    Return Lambda_CarpMom * (System.Math.Pow((Me.Delta_Fat_VbDX(i) ^ 2 + Me.Delta_Fat_HbDX(i) ^ 2), 0.5)) / 2
            End Select
        End Get
    End Property

    Public ReadOnly Property FvRdSX() As Double
        Get
            Dim res As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Betap lowers the resistance for packing of thickness timbSX on this side.
                res = Betap(_d, _timbSX) * Materials.AlfaV * Materials.ftb * AV() / Materials.GammaM2
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property FvRdDX() As Double
        Get
            Dim res As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Right-side resistance, with Betap taken from timbDX. Example: Betap 1, AlfaV
                ' 0.6, ftb 1000, AV 251.3 and GammaM2 1.25 give about 120,637 N.
                res = Betap(_d, _timbDX) * Materials.AlfaV * Materials.ftb * AV() / Materials.GammaM2
            End If
            Return res
        End Get
    End Property
    ''' <summary>
    ''' The side with thicker packing governs.
    ''' </summary>
    Public ReadOnly Property FvRd() As Double
        Get
            Dim res As Double
            res = Funzioni.Min(FvRdSX, FvRdDX)
            Return res
        End Get
    End Property

    Public ReadOnly Property cuFvSX(ByVal i As Integer) As Double
        Get
            If FvRdSX > 0 Then
                ' A zero resistance, from d 0, AlfaV 0 or GammaM2 0, gives utilisation 0 rather
                ' than a division.
                Return Me.FvEdSX(i) / FvRdSX
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property cuFvDX(ByVal i As Integer) As Double
        Get
            If FvRdDX > 0 Then
                Return Me.FvEdDX(i) / FvRdDX
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property cuFvMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse of the two sides for combination i. Each side is divided by its own
            ' packing-reduced resistance.
            res = Funzioni.Max(Me.cuFvSX(i), Me.cuFvDX(i))
            Return res
        End Get
    End Property

#End Region

#Region "Verifica a rifollamento delle Connessioni"

    Public ReadOnly Property FbEdPiattoSXLong(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    ' Flange cover plate: each plate takes the force of one shear plane.
                    Return FvEdSX(i)
                Case ComponentType.Web
                    ' Web cover plate: half of the horizontal total on the outermost bolt, one
                    ' half per plate.
                    Return HbSX(i) / 2

            End Select

        End Get
    End Property

    Public ReadOnly Property FbEdPiattoDXLong(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Return FvEdDX(i)
                Case ComponentType.Web
                    Return HbDX(i) / 2

            End Select

        End Get
    End Property

    Public ReadOnly Property FbEdProfiloSXLong(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    ' The joined flange lies between both shear planes and so bears twice the
                    ' per-plane force.
                    Return 2 * FvEdSX(i)
                Case ComponentType.Web
                    ' The joined web bears the whole horizontal total.
                    Return HbSX(i)

            End Select

        End Get
    End Property

    Public ReadOnly Property FbEdProfiloDXLong(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Return 2 * FvEdDX(i)
                Case ComponentType.Web
                    Return HbDX(i)

            End Select

        End Get
    End Property
    Public ReadOnly Property FbEdPiattoSXTrasv(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    ' Flanges have no transverse bearing force, so every transverse bearing
                    ' utilisation below is 0 for them.
                    Return 0
                Case ComponentType.Web
                    ' Web cover plate: half the vertical total per plate.
                    Return VbSX(i) / 2

            End Select

        End Get
    End Property

    Public ReadOnly Property FbEdPiattoDXTrasv(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Return 0
                Case ComponentType.Web
                    Return VbDX(i) / 2

            End Select

        End Get
    End Property

    Public ReadOnly Property FbEdProfiloSXTrasv(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Return 0
                Case ComponentType.Web
                    ' The joined web bears the whole vertical total.
                    Return VbSX(i)

            End Select

        End Get
    End Property

    Public ReadOnly Property FbEdProfiloDXTrasv(ByVal i As Integer) As Double
        Get
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Return 0
                Case ComponentType.Web
                    Return VbDX(i)

            End Select

        End Get
    End Property

    ''' <summary>
    ''' Edge factor in the load direction: min(e1/3d0, fub/fu, 1). Example: e1 40 and d0 22 give
    ''' 0.606 when the strength ratio is not lower.
    ''' </summary>
    Public ReadOnly Property AlfabPiattoBordoLong() As Double
        Get
            Dim ress As Double
            If _d0 > 0 And ftp > 0 Then
                ress = Funzioni.Min(e1 / (3 * _d0), Materials.ftb / ftp, 1)
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloSXBordoLong() As Double
        Get
            Dim ress As Double
            If _d0 > 0 And ftaSX > 0 Then
                ' Same form as the plate alpha, with the left joined part's strength in the ratio.
                ress = Funzioni.Min(e1 / (3 * _d0), Materials.ftb / ftaSX, 1)
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloDXBordoLong() As Double
        Get
            Dim ress As Double
            If _d0 > 0 And ftaDX > 0 Then
                ress = Funzioni.Min(e1 / (3 * _d0), Materials.ftb / ftaDX, 1)
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabPiattoBordoTrasv() As Double
        Get
            Dim ress As Double
            If _d0 > 0 And ftp > 0 Then
                ' The transverse plate alpha uses e2, the smaller side edge for flanges and e2I
                ' for a web. Example: e2 40 and d0 22 give 0.606.
                ress = Funzioni.Min(e2 / (3 * _d0), Materials.ftb / ftp, 1)
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloSXBordoTrasv() As Double
        Get
            Dim ress As Double
            If _d0 > 0 And ftaSX > 0 Then
                ' The joined-part transverse factor takes e2I directly.
                ress = Funzioni.Min(e2I / (3 * _d0), Materials.ftb / ftaSX, 1)
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloDXBordoTrasv() As Double
        Get
            Dim ress As Double
            If _d0 > 0 And ftaDX > 0 Then
                ress = Funzioni.Min(e2I / (3 * _d0), Materials.ftb / ftaDX, 1)
            End If
            Return ress
        End Get
    End Property

    ''' <summary>
    ''' An internal bolt in the load direction exists only with more than two rows. Factor: p1/(3d0)
    ''' - 0.25, so p1 80 and d0 22 give 0.962.
    ''' </summary>
    Public ReadOnly Property AlfabPiattoInternoLong() As Double
        Get
            Dim ress As Double
            If _Nfile > 2 Then
                If _d0 > 0 And ftp > 0 Then
                    ' With Nfile 2 or fewer every bolt is an end bolt, so the internal alpha is 0.
                    ress = Funzioni.Min(p1 / (3 * _d0) - 0.25, Materials.ftb / ftp, 1)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloSXInternoLong() As Double
        Get
            Dim ress As Double
            If _Nfile > 2 Then
                If _d0 > 0 And ftaSX > 0 Then
                    ress = Funzioni.Min(p1 / (3 * _d0) - 0.25, Materials.ftb / ftaSX, 1)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloDXInternoLong() As Double
        Get
            Dim ress As Double
            If _Nfile > 2 Then
                If _d0 > 0 And ftaDX > 0 Then
                    ress = Funzioni.Min(p1 / (3 * _d0) - 0.25, Materials.ftb / ftaDX, 1)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    ''' <summary>
    ''' nn is the number of bolts per row next to a side edge: 4 in a flange, whose width has two
    ''' e2I and two e2II edges, and 2 in a web. An internal factor applies only when the fullest row
    ''' has more bolts than nn.
    ''' </summary>
    Public ReadOnly Property AlfabPiattoInternoTrasv() As Double
        Get
            Dim ress As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If NbxfilaMax > nn Then
                If _d0 > 0 And ftp > 0 Then
                    ' Example: p2 60 and d0 22 give 60/66 - 0.25 = 0.659, before the strength
                    ' ratio and 1.
                    ress = Funzioni.Min(p2 / (3 * _d0) - 0.25, Materials.ftb / ftp, 1)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloSXInternoTrasv() As Double
        Get
            Dim ress As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If NbxfilaMax > nn Then
                If _d0 > 0 And ftaSX > 0 Then
                    ' Same internal transverse factor, using the left joined part's strength.
                    ress = Funzioni.Min(p2 / (3 * _d0) - 0.25, Materials.ftb / ftaSX, 1)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property AlfabProfiloDXInternoTrasv() As Double
        Get
            Dim ress As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If NbxfilaMax > nn Then
                If _d0 > 0 And ftaDX > 0 Then
                    ress = Funzioni.Min(p2 / (3 * _d0) - 0.25, Materials.ftb / ftaDX, 1)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    ''' <summary>
    ''' Edge k: min(2.8·e2/d0 - 1.7, 2.5). Example: e2 40 and d0 22 give 3.39, capped at 2.5; e2 30
    ''' gives 2.12. There is no lower bound, so the value is negative for e2 below about 0.607·d0.
    ''' </summary>
    Public ReadOnly Property kbBordoLong() As Double
        Get
            Dim ress As Double
            If _d0 > 0 Then
                ress = Funzioni.Min((2.8 * e2 / _d0 - 1.7), 2.5)
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property kbBordoTrasv() As Double
        Get
            Dim ress As Double
            If _d0 > 0 Then
                ' This uses e1 across the load. Example: e1 40 and d0 22 give 3.39, capped at 2.5;
                ' e1 25 gives 1.48.
                ress = Funzioni.Min((2.8 * e1 / _d0 - 1.7), 2.5)
            End If
            Return ress
        End Get
    End Property

    ''' <summary>
    ''' Internal k: 1.4·p2/d0 - 1.7. Example: p2 60 and d0 22 give 2.12.
    ''' </summary>
    Public ReadOnly Property kbPiattoInternoLong() As Double
        Get
            Dim ress As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If NbxfilaMax > nn Then
                If _d0 > 0 Then
                    ress = Funzioni.Min((1.4 * p2 / _d0 - 1.7), 2.5)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    Public ReadOnly Property kbProfiloInternoLong() As Double
        Get
            Dim ress As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If NbxfilaMax > nn Then
                If _d0 > 0 Then
                    ' The same formula as the plate internal k. Only the alphas differ between
                    ' plate and joined part.
                    ress = Funzioni.Min((1.4 * p2 / _d0 - 1.7), 2.5)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    ''' <summary>
    ''' Internal k for transverse load uses p1 and needs more than two rows.
    ''' </summary>
    Public ReadOnly Property kbInternoTrasv() As Double
        Get
            Dim ress As Double
            If _Nfile > 2 Then
                If _d0 > 0 Then
                    ' Example: p1 80 and d0 22 give 3.39, capped at 2.5; p1 50 gives 1.48.
                    ress = Funzioni.Min((1.4 * p1 / _d0 - 1.7), 2.5)
                End If
            Else
                ress = 0
            End If
            Return ress
        End Get
    End Property

    'Caso 1
    Public ReadOnly Property FbRdPiattoLongAlfaBkB() As Double
        Get
            ' Each case pairs an alpha with a k: BkB edge/edge, IkI internal/internal, BkI edge
            ' alpha with internal k, IkB internal alpha with edge k. Resistance is α·k·fu·d·t/γM2,
            ' using the cover plate fu and tc.
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Example: α 0.606, k 2.5, ftp 510, d 20, tc 15 and GammaM2 1.25 give
                ' 0.606·2.5·510·20·15/1.25 ≈ 185,436 N.
                ress = Me.AlfabPiattoBordoLong * Me.kbBordoLong * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 2
    Public ReadOnly Property FbRdPiattoLongAlfaIkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' This is 0 whenever the internal alpha or the internal k is 0, that is with two
                ' rows or fewer or with no more than nn bolts per row.
                ress = Me.AlfabPiattoInternoLong * Me.kbPiattoInternoLong * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 3
    Public ReadOnly Property FbRdPiattoLongAlfaBkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' End-row bolt that is internal across the row: edge alpha with internal k.
                ress = Me.AlfabPiattoBordoLong * Me.kbPiattoInternoLong * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 4
    Public ReadOnly Property FbRdPiattoLongAlfaIkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Internal-row bolt at a side edge: internal alpha with edge k.
                ress = Me.AlfabPiattoInternoLong * Me.kbBordoLong * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 1
    Public ReadOnly Property FbRdProfiloSXLongAlfaBkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Joined-part cases use fu and thickness of the part on that side.
                ress = Me.AlfabProfiloSXBordoLong * Me.kbBordoLong * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 2
    Public ReadOnly Property FbRdProfiloSXLongAlfaIkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Zero when the joined-part internal alpha is 0, with two rows or fewer, or when
                ' the internal k is 0.
                ress = Me.AlfabProfiloSXInternoLong * Me.kbProfiloInternoLong * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 3
    Public ReadOnly Property FbRdProfiloSXLongAlfaBkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloSXBordoLong * Me.kbProfiloInternoLong * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 4
    Public ReadOnly Property FbRdProfiloSXLongAlfaIkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloSXInternoLong * Me.kbBordoLong * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 1
    Public ReadOnly Property FbRdProfiloDXLongAlfaBkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Right-side joined part, edge/edge, using ftaDX and taDX.
                ress = Me.AlfabProfiloDXBordoLong * Me.kbBordoLong * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 2
    Public ReadOnly Property FbRdProfiloDXLongAlfaIkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloDXInternoLong * Me.kbProfiloInternoLong * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 3
    Public ReadOnly Property FbRdProfiloDXLongAlfaBkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloDXBordoLong * Me.kbProfiloInternoLong * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 4
    Public ReadOnly Property FbRdProfiloDXLongAlfaIkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloDXInternoLong * Me.kbBordoLong * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 1
    Public ReadOnly Property FbRdPiattoTrasvAlfaBkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Transverse plate case, edge/edge, with the transverse alpha and the k built on
                ' e1.
                ress = Me.AlfabPiattoBordoTrasv * Me.kbBordoTrasv * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 2
    Public ReadOnly Property FbRdPiattoTrasvAlfaIkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Zero unless the fullest row exceeds nn and there are more than two rows, since
                ' both internal factors must be nonzero.
                ress = Me.AlfabPiattoInternoTrasv * Me.kbInternoTrasv * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 3
    Public ReadOnly Property FbRdPiattoTrasvAlfaBkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabPiattoBordoTrasv * Me.kbInternoTrasv * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 4
    Public ReadOnly Property FbRdPiattoTrasvAlfaIkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabPiattoInternoTrasv * Me.kbBordoTrasv * ftp * _d * _tc / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property


    'Caso 1
    Public ReadOnly Property FbRdProfiloSXTrasvAlfaBkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Left joined part, transverse, edge/edge.
                ress = Me.AlfabProfiloSXBordoTrasv * Me.kbBordoTrasv * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 2
    Public ReadOnly Property FbRdProfiloSXTrasvAlfaIkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloSXInternoTrasv * Me.kbInternoTrasv * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 3
    Public ReadOnly Property FbRdProfiloSXTrasvAlfaBkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloSXBordoTrasv * Me.kbInternoTrasv * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 4
    Public ReadOnly Property FbRdProfiloSXTrasvAlfaIkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloSXInternoTrasv * Me.kbBordoTrasv * ftaSX * _d * taSX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property

    'Caso 1
    Public ReadOnly Property FbRdProfiloDXTrasvAlfaBkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ' Right joined part, transverse, edge/edge.
                ress = Me.AlfabProfiloDXBordoTrasv * Me.kbBordoTrasv * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 2
    Public ReadOnly Property FbRdProfiloDXTrasvAlfaIkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloDXInternoTrasv * Me.kbInternoTrasv * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 3
    Public ReadOnly Property FbRdProfiloDXTrasvAlfaBkI() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloDXBordoTrasv * Me.kbInternoTrasv * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property
    'Caso 4
    Public ReadOnly Property FbRdProfiloDXTrasvAlfaIkB() As Double
        Get
            Dim ress As Double
            If Me.Materials.GammaM2 > 0 Then
                ress = Me.AlfabProfiloDXInternoTrasv * Me.kbBordoTrasv * ftaDX * _d * taDX / Me.Materials.GammaM2
            End If
            Return ress
        End Get
    End Property


    ''' <summary>
    ''' Weakest bolt position present in the layout. With up to 2 rows there is no internal alpha;
    ''' when the fullest row has no more than nn bolts there is no internal k.
    ''' </summary>
    Public ReadOnly Property FbRdPiattoLong() As Double
        Get
            Dim res As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If _Nfile <= 2 Then
                If NbxfilaMax <= nn Then
                    ' Two rows or fewer and no more than nn bolts per row: every bolt is
                    ' edge/edge, so only BkB applies.
                    res = Me.FbRdPiattoLongAlfaBkB
                Else
                    ' More than nn bolts per row adds bolts with internal k in the end rows.
                    res = Funzioni.Min(Me.FbRdPiattoLongAlfaBkB, Me.FbRdPiattoLongAlfaBkI)
                End If
            Else
                If NbxfilaMax <= nn Then
                    ' More than two rows with narrow rows adds middle-row bolts with edge k.
                    res = Funzioni.Min(Me.FbRdPiattoLongAlfaBkB, Me.FbRdPiattoLongAlfaIkB)
                Else
                    res = Funzioni.Min(Me.FbRdPiattoLongAlfaBkB, Me.FbRdPiattoLongAlfaIkB, Me.FbRdPiattoLongAlfaBkI,
                                  Me.FbRdPiattoLongAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property FbRdProfiloSXLong() As Double
        Get
            Dim res As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If _Nfile <= 2 Then
                If NbxfilaMax <= nn Then
                    ' Left joined part, using the same selection as FbRdPiattoLong.
                    res = Me.FbRdProfiloSXLongAlfaBkB
                Else
                    res = Funzioni.Min(Me.FbRdProfiloSXLongAlfaBkB, Me.FbRdProfiloSXLongAlfaBkI)
                End If
            Else
                If NbxfilaMax <= nn Then
                    res = Funzioni.Min(Me.FbRdProfiloSXLongAlfaBkB, Me.FbRdProfiloSXLongAlfaIkB)
                Else
                    res = Funzioni.Min(Me.FbRdProfiloSXLongAlfaBkB, Me.FbRdProfiloSXLongAlfaIkB, Me.FbRdProfiloSXLongAlfaBkI,
                                  Me.FbRdProfiloSXLongAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property FbRdProfiloDXLong() As Double
        Get
            Dim res As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If _Nfile <= 2 Then
                If NbxfilaMax <= nn Then
                    ' Right joined part, using the same selection as FbRdPiattoLong.
                    res = Me.FbRdProfiloDXLongAlfaBkB
                Else
                    res = Funzioni.Min(Me.FbRdProfiloDXLongAlfaBkB, Me.FbRdProfiloDXLongAlfaBkI)
                End If
            Else
                If NbxfilaMax <= nn Then
                    res = Funzioni.Min(Me.FbRdProfiloDXLongAlfaBkB, Me.FbRdProfiloDXLongAlfaIkB)
                Else
                    res = Funzioni.Min(Me.FbRdProfiloDXLongAlfaBkB, Me.FbRdProfiloDXLongAlfaIkB, Me.FbRdProfiloDXLongAlfaBkI,
                                  Me.FbRdProfiloDXLongAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Transverse cases use 2 as the limit for both parts and swap roles. Nfile picks the internal
    ''' k (p1) and NbxfilaMax picks the internal alpha.
    ''' </summary>
    Public ReadOnly Property FbRdPiattoTrasv() As Double
        Get
            Dim res As Double
            If _Nfile <= 2 Then
                If NbxfilaMax <= 2 Then
                    ' With at most two rows and at most two bolts per row, only the edge/edge case
                    ' exists.
                    res = Me.FbRdPiattoTrasvAlfaBkB
                Else
                    res = Funzioni.Min(Me.FbRdPiattoTrasvAlfaBkB, Me.FbRdPiattoTrasvAlfaIkB)
                End If
            Else
                If NbxfilaMax <= 2 Then
                    res = Funzioni.Min(Me.FbRdPiattoTrasvAlfaBkB, Me.FbRdPiattoTrasvAlfaBkI)
                Else
                    res = Funzioni.Min(Me.FbRdPiattoTrasvAlfaBkB, Me.FbRdPiattoTrasvAlfaIkB, Me.FbRdPiattoTrasvAlfaBkI,
                                  Me.FbRdPiattoTrasvAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property FbRdProfiloSXTrasv() As Double
        Get
            Dim res As Double
            If _Nfile <= 2 Then
                If NbxfilaMax <= 2 Then
                    ' Left joined part, transverse, using the same selection as FbRdPiattoTrasv.
                    res = Me.FbRdProfiloSXTrasvAlfaBkB
                Else
                    res = Funzioni.Min(Me.FbRdProfiloSXTrasvAlfaBkB, Me.FbRdProfiloSXTrasvAlfaIkB)
                End If
            Else
                If NbxfilaMax <= 2 Then
                    res = Funzioni.Min(Me.FbRdProfiloSXTrasvAlfaBkB, Me.FbRdProfiloSXTrasvAlfaBkI)
                Else
                    res = Funzioni.Min(Me.FbRdProfiloSXTrasvAlfaBkB, Me.FbRdProfiloSXTrasvAlfaIkB, Me.FbRdProfiloSXTrasvAlfaBkI,
                                  Me.FbRdProfiloSXTrasvAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property FbRdProfiloDXTrasv() As Double
        Get
            Dim res As Double
            If _Nfile <= 2 Then
                If NbxfilaMax <= 2 Then
                    res = Me.FbRdProfiloDXTrasvAlfaBkB
                Else
                    res = Funzioni.Min(Me.FbRdProfiloDXTrasvAlfaBkB, Me.FbRdProfiloDXTrasvAlfaIkB)
                End If
            Else
                If NbxfilaMax <= 2 Then
                    res = Funzioni.Min(Me.FbRdProfiloDXTrasvAlfaBkB, Me.FbRdProfiloDXTrasvAlfaBkI)
                Else
                    res = Funzioni.Min(Me.FbRdProfiloDXTrasvAlfaBkB, Me.FbRdProfiloDXTrasvAlfaIkB, Me.FbRdProfiloDXTrasvAlfaBkI,
                                  Me.FbRdProfiloDXTrasvAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property


    ''' <summary>
    ''' Sum of the resistances of every bolt. End rows 0 and Nfile-1 take edge alpha and middle rows
    ''' internal alpha. In each row the first 4 bolts take edge k and the rest internal k. Example
    ''' with rows 6,6,6: 2·(4·BkB + 2·BkI) + 4·IkB + 2·IkI.
    ''' </summary>
    Public ReadOnly Property FbRdPiattoLongTot() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0

                    If _Nfile <= 2 Then
                        For i = 0 To _Nfile - 1
                            If Me.NbxFila(i) <= 4 Then
                                ' Example: flange rows "4" with Nfile 2 give 8·BkB.
                                res = res + Me.NbxFila(i) * Me.FbRdPiattoLongAlfaBkB
                            Else
                                res = res + 4 * Me.FbRdPiattoLongAlfaBkB + (Me.NbxFila(i) - 4) * Me.FbRdPiattoLongAlfaBkI
                            End If
                        Next

                    Else
                        If Me.NbxFila(0) <= 4 Then
                            res = res + Me.NbxFila(0) * Me.FbRdPiattoLongAlfaBkB
                        Else
                            res = res + 4 * Me.FbRdPiattoLongAlfaBkB + (Me.NbxFila(0) - 4) * Me.FbRdPiattoLongAlfaBkI
                        End If

                        If Me.NbxFila(_Nfile - 1) <= 4 Then
                            res = res + Me.NbxFila(_Nfile - 1) * Me.FbRdPiattoLongAlfaBkB
                        Else
                            res = res + 4 * Me.FbRdPiattoLongAlfaBkB + (Me.NbxFila(_Nfile - 1) - 4) * Me.FbRdPiattoLongAlfaBkI
                        End If

                        For i = 1 To _Nfile - 2
                            If Me.NbxFila(i) <= 4 Then
                                res = res + Me.NbxFila(i) * Me.FbRdPiattoLongAlfaIkB
                            Else
                                res = res + 4 * Me.FbRdPiattoLongAlfaIkB + (Me.NbxFila(i) - 4) * Me.FbRdPiattoLongAlfaIkI
                            End If
                        Next
                    End If

                ' Web sums one bolt per row with edge k. The check compares this with Nfile times
                ' the per-bolt force.
                Case ComponentType.Web
                    If _Nfile <= 2 Then
                        ' One or two web rows are both end rows, so Nfile·BkB. Nfile 0 gives 0,
                        ' and the group check then falls back to utilisation 0.
                        res = _Nfile * Me.FbRdPiattoLongAlfaBkB
                    Else
                        ' Example: a web with 4 rows gives 2·BkB + 2·IkB.
                        res = 2 * Me.FbRdPiattoLongAlfaBkB + (_Nfile - 2) * Me.FbRdPiattoLongAlfaIkB
                    End If
            End Select


            Return res
        End Get
    End Property
    Public ReadOnly Property FbRdProfiloSXLongTot() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                    If _Nfile <= 2 Then
                        For i = 0 To _Nfile - 1
                            If Me.NbxFila(i) <= 4 Then
                                res = res + Me.NbxFila(i) * Me.FbRdProfiloSXLongAlfaBkB
                            Else
                                res = res + 4 * Me.FbRdProfiloSXLongAlfaBkB + (Me.NbxFila(i) - 4) * Me.FbRdProfiloSXLongAlfaBkI
                            End If
                        Next

                    Else
                        If Me.NbxFila(0) <= 4 Then
                            res = res + Me.NbxFila(0) * Me.FbRdProfiloSXLongAlfaBkB
                        Else
                            res = res + 4 * Me.FbRdProfiloSXLongAlfaBkB + (Me.NbxFila(0) - 4) * Me.FbRdProfiloSXLongAlfaBkI
                        End If

                        If Me.NbxFila(_Nfile - 1) <= 4 Then
                            res = res + Me.NbxFila(_Nfile - 1) * Me.FbRdProfiloSXLongAlfaBkB
                        Else
                            res = res + 4 * Me.FbRdProfiloSXLongAlfaBkB + (Me.NbxFila(_Nfile - 1) - 4) * Me.FbRdProfiloSXLongAlfaBkI
                        End If

                        For i = 1 To _Nfile - 2
                            If Me.NbxFila(i) <= 4 Then
                                res = res + Me.NbxFila(i) * Me.FbRdProfiloSXLongAlfaIkB
                            Else
                                res = res + 4 * Me.FbRdProfiloSXLongAlfaIkB + (Me.NbxFila(i) - 4) * Me.FbRdProfiloSXLongAlfaIkI
                            End If
                        Next
                    End If
                Case ComponentType.Web
                    If _Nfile <= 2 Then
                        ' Left joined web: one bolt per row, with end rows taking the edge alpha.
                        res = _Nfile * Me.FbRdProfiloSXLongAlfaBkB
                    Else
                        res = 2 * Me.FbRdProfiloSXLongAlfaBkB + (_Nfile - 2) * Me.FbRdProfiloSXLongAlfaIkB
                    End If
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property FbRdProfiloDXLongTot() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                    If _Nfile <= 2 Then
                        For i = 0 To _Nfile - 1
                            If Me.NbxFila(i) <= 4 Then
                                res = res + Me.NbxFila(i) * Me.FbRdProfiloDXLongAlfaBkB
                            Else
                                res = res + 4 * Me.FbRdProfiloDXLongAlfaBkB + (Me.NbxFila(i) - 4) * Me.FbRdProfiloDXLongAlfaBkI
                            End If
                        Next

                    Else
                        If Me.NbxFila(0) <= 4 Then
                            res = res + Me.NbxFila(0) * Me.FbRdProfiloDXLongAlfaBkB
                        Else
                            res = res + 4 * Me.FbRdProfiloDXLongAlfaBkB + (Me.NbxFila(0) - 4) * Me.FbRdProfiloDXLongAlfaBkI
                        End If

                        If Me.NbxFila(_Nfile - 1) <= 4 Then
                            res = res + Me.NbxFila(_Nfile - 1) * Me.FbRdProfiloDXLongAlfaBkB
                        Else
                            res = res + 4 * Me.FbRdProfiloDXLongAlfaBkB + (Me.NbxFila(_Nfile - 1) - 4) * Me.FbRdProfiloDXLongAlfaBkI
                        End If

                        For i = 1 To _Nfile - 2
                            If Me.NbxFila(i) <= 4 Then
                                res = res + Me.NbxFila(i) * Me.FbRdProfiloDXLongAlfaIkB
                            Else
                                res = res + 4 * Me.FbRdProfiloDXLongAlfaIkB + (Me.NbxFila(i) - 4) * Me.FbRdProfiloDXLongAlfaIkI
                            End If
                        Next
                    End If
                Case ComponentType.Web
                    If _Nfile <= 2 Then
                        res = _Nfile * Me.FbRdProfiloDXLongAlfaBkB
                    Else
                        res = 2 * Me.FbRdProfiloDXLongAlfaBkB + (_Nfile - 2) * Me.FbRdProfiloDXLongAlfaIkB
                    End If
            End Select
            Return res
        End Get
    End Property

    ''' <summary>
    ''' Sum across the shorter row: 2 edge bolts and the rest internal. It is 0 for flanges, where
    ''' NbxfilaMin is 0.
    ''' </summary>
    Public ReadOnly Property FbRdPiattoTrasvTot() As Double
        Get
            Dim res As Double
            If NbxfilaMin <= 2 Then
                ' Example: a web with NbxfilaMin 4 gives 2·BkB + 2·IkB. Flanges give 0·BkB = 0.
                res = NbxfilaMin * Me.FbRdPiattoTrasvAlfaBkB
            Else
                res = 2 * Me.FbRdPiattoTrasvAlfaBkB + (NbxfilaMin - 2) * Me.FbRdPiattoTrasvAlfaIkB
            End If

            Return res
        End Get
    End Property


    Public ReadOnly Property FbRdProfiloSXTrasvTot() As Double
        Get
            Dim res As Double
            If NbxfilaMin <= 2 Then
                res = NbxfilaMin * Me.FbRdProfiloSXTrasvAlfaBkB
            Else
                res = 2 * Me.FbRdProfiloSXTrasvAlfaBkB + (NbxfilaMin - 2) * Me.FbRdProfiloSXTrasvAlfaIkB
            End If


            Return res
        End Get
    End Property


    Public ReadOnly Property FbRdProfiloDXTrasvTot() As Double
        Get
            Dim res As Double
            If NbxfilaMin <= 2 Then
                res = NbxfilaMin * Me.FbRdProfiloDXTrasvAlfaBkB
            Else
                res = 2 * Me.FbRdProfiloDXTrasvAlfaBkB + (NbxfilaMin - 2) * Me.FbRdProfiloDXTrasvAlfaIkB
            End If

            Return res
        End Get
    End Property


    ''' <summary>
    ''' Strongest bolt position. It is used only in the test that picks between the group sum and
    ''' the weakest bolt.
    ''' </summary>
    Public ReadOnly Property FbRdPiattoLongMax() As Double
        Get
            Dim res As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If _Nfile <= 2 Then
                If NbxfilaMax <= nn Then
                    ' The same case selection as FbRdPiattoLong, taking the maximum instead of the
                    ' minimum.
                    res = Me.FbRdPiattoLongAlfaBkB
                Else
                    res = Funzioni.Max(Me.FbRdPiattoLongAlfaBkB, Me.FbRdPiattoLongAlfaBkI)
                End If
            Else
                If NbxfilaMax <= nn Then
                    res = Funzioni.Max(Me.FbRdPiattoLongAlfaBkB, Me.FbRdPiattoLongAlfaIkB)
                Else
                    res = Funzioni.Max(Me.FbRdPiattoLongAlfaBkB, Me.FbRdPiattoLongAlfaIkB, Me.FbRdPiattoLongAlfaBkI,
                                  Me.FbRdPiattoLongAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property FbRdProfiloSXLongMax() As Double
        Get
            Dim res As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If _Nfile <= 2 Then
                If NbxfilaMax <= nn Then
                    ' Left joined part, the strongest bolt position, for
                    ' IsVerPlastRifProfiloSXLong.
                    res = Me.FbRdProfiloSXLongAlfaBkB
                Else
                    res = Funzioni.Max(Me.FbRdProfiloSXLongAlfaBkB, Me.FbRdProfiloSXLongAlfaBkI)
                End If
            Else
                If NbxfilaMax <= nn Then
                    res = Funzioni.Max(Me.FbRdProfiloSXLongAlfaBkB, Me.FbRdProfiloSXLongAlfaIkB)
                Else
                    res = Funzioni.Max(Me.FbRdProfiloSXLongAlfaBkB, Me.FbRdProfiloSXLongAlfaIkB, Me.FbRdProfiloSXLongAlfaBkI,
                                  Me.FbRdProfiloSXLongAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property FbRdProfiloDXLongMax() As Double
        Get
            Dim res As Double
            Dim nn As Integer
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    nn = 4
                Case ComponentType.Web
                    nn = 2
            End Select
            If _Nfile <= 2 Then
                If NbxfilaMax <= nn Then
                    res = Me.FbRdProfiloDXLongAlfaBkB
                Else
                    res = Funzioni.Max(Me.FbRdProfiloDXLongAlfaBkB, Me.FbRdProfiloDXLongAlfaBkI)
                End If
            Else
                If NbxfilaMax <= nn Then
                    res = Funzioni.Max(Me.FbRdProfiloDXLongAlfaBkB, Me.FbRdProfiloDXLongAlfaIkB)
                Else
                    res = Funzioni.Max(Me.FbRdProfiloDXLongAlfaBkB, Me.FbRdProfiloDXLongAlfaIkB, Me.FbRdProfiloDXLongAlfaBkI,
                                  Me.FbRdProfiloDXLongAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property FbRdPiattoTrasvMax() As Double
        Get
            Dim res As Double

            If _Nfile <= 2 Then
                If NbxfilaMax <= 2 Then
                    ' Plate, transverse, the strongest position, compared with FvRd in
                    ' IsVerPlastRifPiattoTrasv.
                    res = Me.FbRdPiattoTrasvAlfaBkB
                Else
                    res = Funzioni.Max(Me.FbRdPiattoTrasvAlfaBkB, Me.FbRdPiattoTrasvAlfaIkB)
                End If
            Else
                If NbxfilaMax <= 2 Then
                    res = Funzioni.Max(Me.FbRdPiattoTrasvAlfaBkB, Me.FbRdPiattoTrasvAlfaBkI)
                Else
                    res = Funzioni.Max(Me.FbRdPiattoTrasvAlfaBkB, Me.FbRdPiattoTrasvAlfaIkB, Me.FbRdPiattoTrasvAlfaBkI,
                                  Me.FbRdPiattoTrasvAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property FbRdProfiloSXTrasvMax() As Double
        Get
            Dim res As Double

            If _Nfile <= 2 Then
                If NbxfilaMax <= 2 Then
                    res = Me.FbRdProfiloSXTrasvAlfaBkB
                Else
                    res = Funzioni.Max(Me.FbRdProfiloSXTrasvAlfaBkB, Me.FbRdProfiloSXTrasvAlfaIkB)
                End If
            Else
                If NbxfilaMax <= 2 Then
                    res = Funzioni.Max(Me.FbRdProfiloSXTrasvAlfaBkB, Me.FbRdProfiloSXTrasvAlfaBkI)
                Else
                    res = Funzioni.Max(Me.FbRdProfiloSXTrasvAlfaBkB, Me.FbRdProfiloSXTrasvAlfaIkB, Me.FbRdProfiloSXTrasvAlfaBkI,
                                  Me.FbRdProfiloSXTrasvAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property FbRdProfiloDXTrasvMax() As Double
        Get
            Dim res As Double

            If _Nfile <= 2 Then
                If NbxfilaMax <= 2 Then
                    res = Me.FbRdProfiloDXTrasvAlfaBkB
                Else
                    res = Funzioni.Max(Me.FbRdProfiloDXTrasvAlfaBkB, Me.FbRdProfiloDXTrasvAlfaIkB)
                End If
            Else
                If NbxfilaMax <= 2 Then
                    res = Funzioni.Max(Me.FbRdProfiloDXTrasvAlfaBkB, Me.FbRdProfiloDXTrasvAlfaBkI)
                Else
                    res = Funzioni.Max(Me.FbRdProfiloDXTrasvAlfaBkB, Me.FbRdProfiloDXTrasvAlfaIkB, Me.FbRdProfiloDXTrasvAlfaBkI,
                                  Me.FbRdProfiloDXTrasvAlfaIkI)
                End If
            End If
            Return res
        End Get
    End Property
    ''' <summary>
    ''' When shear resistance is at least the largest bearing resistance, bearing is checked on the
    ''' sum over the group. Otherwise one bolt's force is checked against the weakest position.
    ''' </summary>
    Public ReadOnly Property IsVerPlastRifPiattoLong() As Boolean
        Get
            Dim res As Boolean
            If Me.FvRd >= Me.FbRdPiattoLongMax Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsVerPlastRifPiattoTrasv() As Boolean
        Get
            Dim res As Boolean
            ' Transverse plate test, against the smaller shear resistance of the two sides.
            If Me.FvRd >= Me.FbRdPiattoTrasvMax Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsVerPlastRifProfiloSXLong() As Boolean
        Get
            Dim res As Boolean
            ' The joined part bears on both shear planes, so it is compared with twice FvRdSX.
            If 2 * Me.FvRdSX >= Me.FbRdProfiloSXLongMax Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsVerPlastRifProfiloDXLong() As Boolean
        Get
            Dim res As Boolean
            ' Right joined part, against twice FvRdDX.
            If 2 * Me.FvRdDX >= Me.FbRdProfiloDXLongMax Then
                res = True
            Else
                res = False
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsVerPlastRifProfiloSXTrasv() As Boolean
        Get
            Dim res As Boolean

            ' Flanges have no transverse check, so the result stays False.
            If _Component = ComponentType.Web Then
                ' Web only: twice the left shear resistance against the strongest transverse
                ' position of the joined part.
                If 2 * Me.FvRdSX >= Me.FbRdProfiloSXTrasvMax Then
                    res = True
                Else
                    res = False
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property IsVerPlastRifProfiloDXTrasv() As Boolean
        Get
            Dim res As Boolean

            If _Component = ComponentType.Web Then
                If 2 * Me.FvRdDX >= Me.FbRdProfiloDXTrasvMax Then
                    res = True
                Else
                    res = False
                End If
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property cuFbPiattoSXLong(ByVal i As Integer) As Double
        Get
            Dim res As Double

            ' The flag from IsVerPlastRifPiattoLong picks the group check or the single-bolt
            ' check.
            If Me.IsVerPlastRifPiattoLong Then
                If Me.FbRdPiattoLongTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            ' Each of the two cover plates takes half of N, checked against the
                            ' sum over all bolts.
                            res = System.Math.Abs(Me.NEdSX(i)) / 2 _
                            / Me.FbRdPiattoLongTot
                        Case ComponentType.Web
                            ' Nfile per-bolt forces along one line, checked against one bolt per
                            ' row.
                            res = Me._Nfile * Me.FbEdPiattoSXLong(i) / Me.FbRdPiattoLongTot

                    End Select

                Else
                    res = 0
                End If
            Else
                If Me.FbRdPiattoLong > 0 Then
                    ' Single-bolt path: the force of one bolt against the weakest position
                    ' present.
                    res = Me.FbEdPiattoSXLong(i) / Me.FbRdPiattoLong
                Else
                    res = 0
                End If
            End If

            Return res
        End Get
    End Property

    Public ReadOnly Property cuFbPiattoDXLong(ByVal i As Integer) As Double
        Get

            Dim res As Double

            If Me.IsVerPlastRifPiattoLong Then

                If Me.FbRdPiattoLongTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            res = System.Math.Abs(Me.NEdDX(i)) / 2 _
                            / Me.FbRdPiattoLongTot
                        Case ComponentType.Web
                            ' Web, right side: Nfile times the per-bolt force against one bolt per
                            ' row.
                            res = Me._Nfile * Me.FbEdPiattoDXLong(i) / Me.FbRdPiattoLongTot

                    End Select


                Else
                    res = 0
                End If
            Else
                If Me.FbRdPiattoLong > 0 Then
                    res = Me.FbEdPiattoDXLong(i) / Me.FbRdPiattoLong
                Else
                    res = 0
                End If
            End If

            Return res
        End Get
    End Property
    Public ReadOnly Property cuFbProfiloSXLong(ByVal i As Integer) As Double
        Get
            Dim res As Double

            If Me.IsVerPlastRifProfiloSXLong Then
                If Me.FbRdProfiloSXLongTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            ' The joined part carries the full N, with no halving.
                            res = System.Math.Abs(Me.NEdSX(i)) _
                            / Me.FbRdProfiloSXLongTot
                        Case ComponentType.Web

                            ' Web: Nfile times the per-bolt force on the joined web against one
                            ' bolt per row.
                            res = Me._Nfile * Me.FbEdProfiloSXLong(i) / Me.FbRdProfiloSXLongTot


                    End Select

                Else
                    res = 0
                End If
            Else

                If Me.FbRdProfiloSXLong > 0 Then
                    ' Single-bolt path on the left joined part.
                    res = Me.FbEdProfiloSXLong(i) / Me.FbRdProfiloSXLong
                Else
                    res = 0
                End If
            End If

            Return res
        End Get
    End Property

    Public ReadOnly Property cuFbProfiloDXLong(ByVal i As Integer) As Double
        Get

            Dim res As Double

            If Me.IsVerPlastRifProfiloDXLong Then
                If Me.FbRdProfiloDXLongTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            res = System.Math.Abs(Me.NEdDX(i)) _
                            / Me.FbRdProfiloDXLongTot
                        Case ComponentType.Web

                            ' Right joined web, group path: Nfile times the per-bolt force against
                            ' the right joined-part total.
                            res = Me._Nfile * Me.FbEdProfiloDXLong(i) / Me.FbRdProfiloDXLongTot


                    End Select

                Else
                    res = 0
                End If
            Else
                If Me.FbRdProfiloDXLong > 0 Then
                    res = Me.FbEdProfiloDXLong(i) / Me.FbRdProfiloDXLong
                Else
                    res = 0
                End If
            End If

            Return res
        End Get
    End Property

    Public ReadOnly Property cuFbPiattoSXTrasv(ByVal i As Integer) As Double
        Get
            'verifica di rifollamento nel punto di mezzeria degli attacchi
            Dim res As Double


            If Me.IsVerPlastRifPiattoTrasv Then
                If Me.FbRdPiattoTrasvTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            res = 0
                        Case ComponentType.Web
                            ' The shorter row's bolts times the per-bolt force, checked against
                            ' the sum across that row.
                            res = Me.NbxfilaMin * Me.FbEdPiattoSXTrasv(i) / Me.FbRdPiattoTrasvTot()

                    End Select

                Else
                    res = 0
                End If
            Else
                If Me.FbRdPiattoTrasv > 0 Then
                    ' Single-bolt path. For flanges the force is 0, so this gives 0.
                    res = Me.FbEdPiattoSXTrasv(i) / Me.FbRdPiattoTrasv
                Else
                    res = 0
                End If

            End If

            Return res
        End Get
    End Property

    Public ReadOnly Property cuFbPiattoDXTrasv(ByVal i As Integer) As Double
        Get
            'verifica di rifollamento nel punto di mezzeria degli attacchi
            Dim res As Double
            If Me.IsVerPlastRifPiattoTrasv Then
                If Me.FbRdPiattoTrasvTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            res = 0
                        Case ComponentType.Web
                            ' Right-side plate, transverse group: NbxfilaMin bolts against the
                            ' transverse total.
                            res = Me.NbxfilaMin * Me.FbEdPiattoDXTrasv(i) / Me.FbRdPiattoTrasvTot

                    End Select

                Else
                    res = 0
                End If
            Else
                If Me.FbRdPiattoTrasv > 0 Then
                    res = Me.FbEdPiattoDXTrasv(i) / Me.FbRdPiattoTrasv
                Else
                    res = 0
                End If

            End If

            Return res
        End Get
    End Property

    Public ReadOnly Property cuFbProfiloSXTrasv(ByVal i As Integer) As Double
        Get
            'verifica di rifollamento nel punto di mezzeria degli attacchi
            Dim res As Double

            If Me.IsVerPlastRifProfiloSXTrasv Then
                If Me.FbRdProfiloSXTrasvTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            res = 0
                        Case ComponentType.Web
                            ' Left joined web, transverse group: NbxfilaMin times the per-bolt
                            ' force against the joined-part total.
                            res = Me.NbxfilaMin * Me.FbEdProfiloSXTrasv(i) / Me.FbRdProfiloSXTrasvTot
                    End Select
                Else
                    res = 0
                End If
            Else
                If Me.FbRdProfiloSXTrasv > 0 Then
                    res = Me.FbEdProfiloSXTrasv(i) / Me.FbRdProfiloSXTrasv
                Else
                    res = 0
                End If
            End If

            Return res
        End Get

    End Property

    Public ReadOnly Property cuFbProfiloDXTrasv(ByVal i As Integer) As Double
        Get
            'verifica di rifollamento nel punto di mezzeria degli attacchi
            Dim res As Double


            If Me.IsVerPlastRifProfiloDXTrasv Then
                If Me.FbRdProfiloDXTrasvTot > 0 Then
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            res = 0
                        Case ComponentType.Web
                            ' Right joined web, transverse group.
                            res = Me.NbxfilaMin * Me.FbEdProfiloDXTrasv(i) / Me.FbRdProfiloDXTrasvTot
                    End Select

                Else
                    res = 0
                End If
            Else
                If Me.FbRdProfiloDXTrasv > 0 Then


                    res = Me.FbEdProfiloDXTrasv(i) / Me.FbRdProfiloDXTrasv

                Else
                    res = 0
                End If
            End If

            Return res
        End Get

    End Property

    ''' <summary>
    ''' Worst bearing utilisation over both cover plates, both joined parts and both directions.
    ''' </summary>
    Public ReadOnly Property cuFbMax(ByVal i As Integer) As Double
        Get
            'Verifica su tutte le sezioni

            Dim res As Double
            ' All eight utilisations for combination i. For flanges the four transverse ones are
            ' 0, so only the longitudinal ones count.
            res = Funzioni.Max(Me.cuFbPiattoDXLong(i), Me.cuFbPiattoDXTrasv(i), Me.cuFbPiattoSXLong(i), _
                               Me.cuFbPiattoSXTrasv(i), Me.cuFbProfiloDXLong(i), _
                     Me.cuFbProfiloDXTrasv(i), Me.cuFbProfiloSXLong(i), Me.cuFbProfiloSXTrasv(i))

            Return res
        End Get
    End Property


#End Region

#End Region

#Region "Metodologia C"

#Region "Verifica Bulloni ad Attrito"

    ''' <summary>
    ''' Preload 0.7·fub·As. Example: fub 1000 and d 20 give 175,929 N.
    ''' </summary>
    Public ReadOnly Property FpCd() As Double
        Get
            Return 0.7 * Materials.ftb * Ares()

        End Get
    End Property

    Public ReadOnly Property FsRdSLE() As Double
        Get
            Dim res As Double
            If Materials.GammaM3SLE > 0 Then
                ' FvEd is already per shear plane, so FsRd has no factor for the number of
                ' friction surfaces. The SLE and SLU versions differ only in gamma.
                res = Materials.ks * Materials.mu * FpCd / Materials.GammaM3SLE
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property FsRdSLU() As Double
        Get
            Dim res As Double
            If Materials.GammaM3SLU > 0 Then
                ' Same friction formula with the ultimate-state factor.
                res = Materials.ks * Materials.mu * FpCd / Materials.GammaM3SLU
            End If
            Return res
        End Get
    End Property


    Public ReadOnly Property cuFsSxSLE(ByVal i As Integer) As Double
        Get
            If FsRdSLE > 0 Then
                ' The left per-plane bolt force against one friction surface's resistance.
                Return Me.FvEdSX(i) / Me.FsRdSLE
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property cuFsDxSLE(ByVal i As Integer) As Double
        Get
            If FsRdSLE > 0 Then
                Return Me.FvEdDX(i) / Me.FsRdSLE
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property cuFsSxSLU(ByVal i As Integer) As Double
        Get
            If Me.FsRdSLU > 0 Then
                Return Me.FvEdSX(i) / Me.FsRdSLU
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property cuFsDxSLU(ByVal i As Integer) As Double
        Get
            If Me.FsRdSLU > 0 Then
                ' Right per-plane force against the ultimate-state friction resistance.
                Return Me.FvEdDX(i) / Me.FsRdSLU
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property cuFsSLEMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse side for the serviceability friction check.
            res = Funzioni.Max(Me.cuFsSxSLE(i), Me.cuFsDxSLE(i))
            Return res
        End Get
    End Property

    Public ReadOnly Property cuFsSLUMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse side for the ultimate friction check.
            res = Funzioni.Max(Me.cuFsSxSLU(i), Me.cuFsDxSLU(i))
            Return res
        End Get
    End Property

#End Region

#Region "  Interazione Tra N e M "

    'Controllo di resistenza
    Public ReadOnly Property NnetRdSX(ByVal i As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            ' A zero or negative gammaM0 leaves the resistance 0, and the utilisation guards then
            ' return 0.
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Example: net area 6240 mm², fyatf 355 and gammaM0 1.05 give about
                        ' 2,109,714 N.
                        res = AnetSX(i) * SezL.fyatf / SezL.AccCarp.gammaM0
                    Case ComponentType.Web
                        res = AnetSX(i) * SezL.fyaw / SezL.AccCarp.gammaM0
                    Case ComponentType.BottomFlange
                        res = AnetSX(i) * SezL.fyabf / SezL.AccCarp.gammaM0
                End Select
            End If
            Return res
        End Get
    End Property
    'Controllo di Instabilità
    Public ReadOnly Property NnetRdSXMin() As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Uses AnetSXMin, the fullest row's net area, so this is the lowest left
                        ' net yield resistance.
                        res = AnetSXMin() * SezL.fyatf / SezL.AccCarp.gammaM0
                    Case ComponentType.Web
                        res = AnetSXMin() * SezL.fyaw / SezL.AccCarp.gammaM0
                    Case ComponentType.BottomFlange
                        res = AnetSXMin() * SezL.fyabf / SezL.AccCarp.gammaM0
                End Select
            End If
            Return res
        End Get
    End Property


    'Controllo di resistenza
    Public ReadOnly Property NnetRdDX(ByVal i As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Right-side net yield resistance of row i, from AnetDX and SezR's part
                        ' yield.
                        res = AnetDX(i) * SezR.fyatf / SezR.AccCarp.gammaM0
                    Case ComponentType.Web
                        res = AnetDX(i) * SezR.fyaw / SezR.AccCarp.gammaM0
                    Case ComponentType.BottomFlange
                        res = AnetDX(i) * SezR.fyabf / SezR.AccCarp.gammaM0
                End Select
            End If
            Return res
        End Get
    End Property

    'Controllo di Instabilità
    Public ReadOnly Property NnetRdDXMin() As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        res = AnetDXMin() * SezR.fyatf / SezR.AccCarp.gammaM0
                    ' Lowest right-side net yield resistance, from AnetDXMin.
                    Case ComponentType.Web
                        res = AnetDXMin() * SezR.fyaw / SezR.AccCarp.gammaM0
                    Case ComponentType.BottomFlange
                        res = AnetDXMin() * SezR.fyabf / SezR.AccCarp.gammaM0
                End Select
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property AlSX() As Double
        Get
            Dim res As Double
            ' Returns the section's stored gross area for the part named by the component.
            Select Case _Component
                Case ComponentType.TopFlange
                    res = SezL.Aflsup
                Case ComponentType.Web
                    res = SezL.Aw
                Case ComponentType.BottomFlange
                    res = SezL.Aflinf
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property AlDX() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange
                    res = SezR.Aflsup
                Case ComponentType.Web
                    res = SezR.Aw
                Case ComponentType.BottomFlange
                    res = SezR.Aflinf
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property NyRdSX() As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Gross yield resistance of the left part. Compressed flanges are checked
                        ' against this alone.
                        res = SezL.Aflsup * SezL.fyatf / SezL.AccCarp.gammaM0
                    Case ComponentType.Web
                        res = SezL.Aw * SezL.fyaw / SezL.AccCarp.gammaM0
                    Case ComponentType.BottomFlange
                        res = SezL.Aflinf * SezL.fyabf / SezL.AccCarp.gammaM0
                End Select
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property NyRdDX() As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        res = SezR.Aflsup * SezR.fyatf / SezR.AccCarp.gammaM0
                    Case ComponentType.Web
                        res = SezR.Aw * SezR.fyaw / SezR.AccCarp.gammaM0
                    Case ComponentType.BottomFlange
                        res = SezR.Aflinf * SezR.fyabf / SezR.AccCarp.gammaM0
                End Select
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property NuRdSX(ByVal i As Integer) As Double
        Get
            'Caso Crisi per Frattura
            Dim res As Double
            If Materials.GammaM2 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Net fracture resistance 0.9·Anet·fu/γM2.
                        res = 0.9 * AnetSX(i) * SezL.fuatf / Materials.GammaM2
                    Case ComponentType.Web
                        res = 0.9 * AnetSX(i) * SezL.fuaw / Materials.GammaM2
                    Case ComponentType.BottomFlange
                        res = 0.9 * AnetSX(i) * SezL.fuabf / Materials.GammaM2
                End Select
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property NuRdSXMin() As Double
        Get
            'Caso Crisi per Frattura
            Dim res As Double
            If Materials.GammaM2 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Uses AnetSXMin, so this is the lowest left fracture resistance.
                        res = 0.9 * AnetSXMin() * SezL.fuatf / Materials.GammaM2
                    Case ComponentType.Web
                        res = 0.9 * AnetSXMin() * SezL.fuaw / Materials.GammaM2
                    Case ComponentType.BottomFlange
                        res = 0.9 * AnetSXMin() * SezL.fuabf / Materials.GammaM2
                End Select
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property NuRdDX(ByVal i As Integer) As Double
        Get
            'Caso Crisi per Frattura
            Dim res As Double
            If Materials.GammaM2 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Right-side net fracture resistance of row i.
                        res = 0.9 * AnetDX(i) * SezR.fuatf / Materials.GammaM2
                    Case ComponentType.Web
                        res = 0.9 * AnetDX(i) * SezR.fuaw / Materials.GammaM2
                    Case ComponentType.BottomFlange
                        res = 0.9 * AnetDX(i) * SezR.fuabf / Materials.GammaM2
                End Select
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property NuRdDXMin() As Double
        Get
            'Caso Crisi per Frattura
            Dim res As Double
            If Materials.GammaM2 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange
                        ' Lowest right-side fracture resistance, from AnetDXMin.
                        res = 0.9 * AnetDXMin() * SezR.fuatf / Materials.GammaM2
                    Case ComponentType.Web
                        res = 0.9 * AnetDXMin() * SezR.fuaw / Materials.GammaM2
                    Case ComponentType.BottomFlange
                        res = 0.9 * AnetDXMin() * SezR.fuabf / Materials.GammaM2
                End Select
            End If
            Return res
        End Get
    End Property

    'Sul momento
    Public ReadOnly Property MnetRdSX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' Net modulus of row idSez times the shear-reduced yield. The gammaM0 test
                        ' only decides whether a value is computed; the product has no gammaM0
                        ' factor.
                        res = WnetSX(idSez) * fyRedSX(idComb, idSez)
                End Select
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property MnetRdSXMin(ByVal idComb As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' Smallest left modulus times the lowest reduced yield for the
                        ' combination.
                        res = WnetSXMin() * fyRedSXMin(idComb)
                End Select
            End If
            Return res
        End Get
    End Property


    'Sul momento
    Public ReadOnly Property MnetRdDX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        res = WnetDX(idSez) * fyRedDX(idComb, idSez)
                End Select
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property MnetRdDXMin(ByVal idComb As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' Right-side minimum, from WnetDXMin and fyRedDXMin.
                        res = WnetDXMin() * fyRedDXMin(idComb)
                End Select
            End If
            Return res
        End Get
    End Property
#End Region


    '-------------------------------------------------------------
    ' Caso flange a trazione
    '-------------------------------------------------------------


    Public ReadOnly Property cuNSX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    ' A negative force is checked only against gross yield.
                    If Me.NEdSX(idComb) < 0 Then
                        If NyRdSX() > 0 Then
                            ' The sign is flipped so that compression gives a positive
                            ' utilisation.
                            res = -Me.NEdSX(idComb) / NyRdSX()
                        Else
                            res = 0
                        End If
                    Else
                        ' IdCategory below 2 checks gross yield and net fracture. From 2 up, net
                        ' yield is added. The net checks use the force left on row idSez.
                        If Materials.IdCategory < 2 Then
                            If NyRdSX() > 0 And NuRdSX(idSez) > 0 Then
                                ' Example: NEd 1.2e6 N with a gross resistance of 2.5e6 N gives
                                ' 0.48; a line force of 0.4e6 N against 2.29e6 N gives 0.175; the
                                ' result is 0.48.
                                res = Funzioni.Max(Me.NEdSX(idComb) / NyRdSX(), NEdFlSXLine(idComb, idSez) / NuRdSX(idSez))
                            End If
                        Else
                            If NyRdSX() > 0 And NuRdSX(idSez) > 0 And NnetRdSX(idSez) > 0 Then
                                res = Funzioni.Max(Me.NEdSX(idComb) / NyRdSX(), NEdFlSXLine(idComb, idSez) / NuRdSX(idSez), _
                                                    NEdFlSXLine(idComb, idSez) / NnetRdSX(idSez))
                            End If
                        End If
                    End If
                Case ComponentType.Web
                    If (NnetRdSX(idSez) > 0) And (fyRedSX(idComb, idSez) > 0) Then
                        ' Web: net yield with the yield strength reduced for shear. Dividing by
                        ' fyRed raises the utilisation: at cuV 0.75, fyRed is 0.75·fydaw, so the
                        ' result is multiplied by 1.333.
                        res = Math.Abs(NEdSX(idComb)) / NnetRdSX(idSez) * (SezL.fydaw / fyRedSX(idComb, idSez))
                    Else
                        res = 0
                    End If

            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuNSXMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Me.NEdSX(idComb) < 0 Then

                        If NyRdSX() > 0 Then
                            res = -Me.NEdSX(idComb) / NyRdSX()
                        Else
                            res = 0
                        End If
                    Else

                        If Materials.IdCategory < 2 Then
                            If NyRdSX() > 0 And NuRdSXMin() > 0 Then
                                ' Takes the whole force on the weakest net section, not the row
                                ' force.
                                res = Funzioni.Max(Me.NEdSX(idComb) / NyRdSX(), NEdSX(idComb) / NuRdSXMin())
                            End If

                        Else
                            If NyRdSX() > 0 And NuRdSXMin() > 0 And NnetRdSXMin() > 0 Then
                                res = Funzioni.Max(Me.NEdSX(idComb) / NyRdSX(), NEdSX(idComb) / NuRdSXMin(), _
                                                NEdSX(idComb) / NnetRdSXMin())
                            End If

                        End If
                    End If
                Case ComponentType.Web
                    ' The web has no separate minimum-section axial check here. Its worst case
                    ' comes from cuNMSXMax.
                    res = 0


            End Select


            Return res
        End Get
    End Property

    Public ReadOnly Property cuNDX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange

                    If Me.NEdDX(idComb) < 0 Then
                        If NyRdDX() > 0 Then
                            ' Compressed right flange: the sign is flipped and the force is
                            ' checked against gross yield only.
                            res = -Me.NEdDX(idComb) / NyRdDX()
                        Else
                            res = 0
                        End If
                    Else
                        If Materials.IdCategory < 2 Then
                            If NyRdDX() > 0 And NuRdDX(idSez) > 0 Then
                                ' Right tension check below category 2: gross yield on the whole
                                ' force, fracture on the line force of row idSez.
                                res = Funzioni.Max(Me.NEdDX(idComb) / NyRdDX(), NEdFlDXLine(idComb, idSez) / NuRdDX(idSez))

                            End If

                        Else
                            If NyRdDX() > 0 And NuRdDX(idSez) > 0 And NnetRdDX(idSez) > 0 Then
                                res = Funzioni.Max(Me.NEdDX(idComb) / NyRdDX(), NEdFlDXLine(idComb, idSez) / NuRdDX(idSez), _
                                                NEdFlDXLine(idComb, idSez) / NnetRdDX(idSez))

                            End If

                        End If

                    End If
                Case ComponentType.Web

                    If (NnetRdDX(idSez) > 0) And (fyRedDX(idComb, idSez) > 0) Then
                        ' Right web: net yield of row idSez, amplified by SezR.fydaw/fyRedDX.
                        res = Math.Abs(NEdDX(idComb)) / NnetRdDX(idSez) * (SezR.fydaw / fyRedDX(idComb, idSez))
                    Else
                        res = 0
                    End If
            End Select

            Return res
        End Get
    End Property


    Public ReadOnly Property cuNDXMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Me.NEdDX(idComb) < 0 Then
                        If NyRdDX() > 0 Then
                            res = -Me.NEdDX(idComb) / NyRdDX()
                        Else
                            res = 0
                        End If
                    Else
                        If Materials.IdCategory < 2 Then
                            If NyRdDX() > 0 And NuRdDXMin() > 0 Then
                                ' Whole right force on the weakest net section, as in cuNSXMax.
                                res = Funzioni.Max(Me.NEdDX(idComb) / NyRdDX(), NEdDX(idComb) / NuRdDXMin())
                            End If

                        Else
                            If NyRdDX() > 0 And NuRdDXMin() > 0 And NnetRdDXMin() > 0 Then
                                res = Funzioni.Max(Me.NEdDX(idComb) / NyRdDX(), NEdDX(idComb) / NuRdDXMin(), _
                                                NEdDX(idComb) / NnetRdDXMin())
                            End If

                        End If

                    End If


                Case ComponentType.Web

                    res = 0
            End Select

            Return res
        End Get
    End Property

    ' Sul momento
    Public ReadOnly Property cuMSX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange

                    res = 0
                Case ComponentType.Web

                    If (MnetRdSX(idComb, idSez) > 0) And (fyRedSX(idComb, idSez) > 0) Then
                        ' The moment utilisation uses the same fydaw/fyRed amplification as the
                        ' axial one. Since MnetRd already contains fyRed, the reduction counts
                        ' twice.
                        res = Math.Abs(MEdSX(idComb)) / MnetRdSX(idComb, idSez) * (SezL.fydaw / fyRedSX(idComb, idSez))
                    Else
                        res = 0
                    End If
            End Select
            Return res

        End Get
    End Property

    ' Sul momento

    Public ReadOnly Property cuMDX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange

                    res = 0
                Case ComponentType.Web

                    If (MnetRdDX(idComb, idSez) > 0) And (fyRedDX(idComb, idSez) > 0) Then
                        res = Math.Abs(MEdDX(idComb)) / MnetRdDX(idComb, idSez) * (SezR.fydaw / fyRedDX(idComb, idSez))
                    Else
                        res = 0
                    End If
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuNMSX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web
                    ' Linear sum of the axial and moment utilisations of the same row.
                    res = cuNSX(idComb, idSez) + cuMSX(idComb, idSez)
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuNMSXMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Dim inter As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    ' Worst row for the linear sum of the N and M utilisations.
                    inter = cuNSX(idComb, 0) + cuMSX(idComb, 0)
                    For i = 1 To _Nfile - 1
                        If cuNSX(idComb, i) + cuMSX(idComb, i) > inter Then
                            inter = cuNSX(idComb, i) + cuMSX(idComb, i)
                        End If
                    Next
                    res = inter
            End Select
            Return res
        End Get
    End Property
    Public ReadOnly Property cuNMDX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web
                    res = cuNDX(idComb, idSez) + cuMDX(idComb, idSez)
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuNMDXMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Dim inter As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    ' Right-side scan of the same row sums.
                    inter = cuNDX(idComb, 0) + cuMDX(idComb, 0)
                    For i = 1 To _Nfile - 1
                        If cuNDX(idComb, i) + cuMDX(idComb, i) > inter Then
                            inter = cuNDX(idComb, i) + cuMDX(idComb, i)
                        End If
                    Next
                    res = inter
            End Select
            Return res
        End Get
    End Property
    Public ReadOnly Property cuNMmax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Dim inter As Double

            ' Rectangular layouts use the minimum-area section properties. Trapezoidal rows
            ' differ, so those layouts scan row by row.
            Select Case _DistrType
                Case DistributionType.RectangularAligned, DistributionType.RectangularStaggered_1, DistributionType.RectangularStaggered_2
                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            ' Flanges: the worse of the two minimum-section checks.
                            res = Funzioni.Max(cuNSXMax(idComb), cuNDXMax(idComb))
                        Case ComponentType.Web
                            ' Web: the worse of the two row scans of the N + M sum.
                            res = Funzioni.Max(cuNMSXMax(idComb), cuNMDXMax(idComb))
                    End Select

                Case DistributionType.TrapezoidalAligned, DistributionType.TrapezoidalStaggered_1, DistributionType.TrapezoidalStaggered_2

                    Select Case _Component
                        Case ComponentType.TopFlange, ComponentType.BottomFlange
                            ' Trapezoidal flanges start at row 0 and keep the larger side value of
                            ' each row.
                            inter = Funzioni.Max(cuNSX(idComb, 0), cuNDX(idComb, 0))
                            If _Nfile > 1 Then
                                For i = 1 To _Nfile - 1
                                    Dim vett() As Double = {cuNSX(idComb, i), cuNDX(idComb, i)}
                                    If Funzioni.Max(vett) > inter Then
                                        inter = Funzioni.Max(vett)
                                    End If
                                Next
                            End If
                            res = inter
                        Case ComponentType.Web
                            ' Trapezoidal web: the same scan on the N + M sums.
                            inter = Funzioni.Max(cuNMSX(idComb, 0), cuNMDX(idComb, 0))
                            If _Nfile > 1 Then
                                For i = 1 To _Nfile - 1
                                    Dim vett() As Double = {cuNMSX(idComb, i), cuNMDX(idComb, i)}
                                    If Funzioni.Max(vett) > inter Then
                                        inter = Funzioni.Max(vett)
                                    End If
                                Next
                            End If
                            res = inter

                    End Select
            End Select

            Return res
        End Get
    End Property

#End Region

#Region "Blocco lamiera Flangia - Anima"

    ''' <summary>
    ''' Gross area of the two cover plates: width × 2·tc. An aligned flange width is (n-2)·p2 +
    ''' 2·e2I + 2·e2II. Example: n 6, p2 60, e2I 40, e2II 50 give 420, and with tc 15 the area is
    ''' 12600. Staggered layouts count 2·p2 per gap. A web uses hpWeb.
    ''' </summary>
    Public ReadOnly Property Alp() As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    Select Case DistrType
                        Case DistributionType.RectangularAligned, DistributionType.TrapezoidalAligned
                            res = ((NbxfilaMax - 2) * _p2 + _e2I * 2 + _e2II * 2) * 2 * _tc
                        Case DistributionType.RectangularStaggered_1, DistributionType.TrapezoidalStaggered_1
                            ' Example: n 6, p2 60, e2I 40, e2II 50 and tc 15 give (4·120 + 180)·30
                            ' = 19800.
                            res = ((NbxfilaMax - 2) * 2 * _p2 + _e2I * 2 + _e2II * 2) * 2 * _tc
                        Case DistributionType.RectangularStaggered_2, DistributionType.TrapezoidalStaggered_2
                            ' Example: n 6, p2 60, e2I 40, e2II 50 and tc 15 give (5·120 + 180)·30
                            ' = 23400.
                            res = ((NbxfilaMax - 1) * 2 * _p2 + _e2I * 2 + _e2II * 2) * 2 * _tc

                    End Select
                Case ComponentType.Web

                    Select Case DistrType
                        Case DistributionType.RectangularAligned, DistributionType.RectangularStaggered_1
                            ' Web example: 5 bolts, p2 80, e2I 50 and tc 15 give (320 + 100)·30 =
                            ' 12600, which equals hpWeb·2·tc.
                            res = ((NbxfilaMax - 1) * _p2 + _e2I * 2) * 2 * _tc

                    End Select

            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property Anp() As Double
        Get
            Dim res As Double
            ' Holes of the fullest row through both plates. With the example above, 12600 -
            ' 6·22·30 = 8640.
            res = Alp - NbxfilaMax * _d0 * 2 * _tc
            Return res
        End Get
    End Property


    Public ReadOnly Property NpyRd() As Double
        Get
            Dim res As Double
            ' Cover plate yield uses the gammaM0 of the right section.
            If SezR.AccCarp.gammaM0 > 0 Then
                res = Alp * fyp / SezR.AccCarp.gammaM0
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property NpnetRd() As Double
        Get
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0 Then
                ' Net plate yield resistance, Anp·fyp/gammaM0, with gammaM0 from SezR.
                res = Anp() * fyp / SezR.AccCarp.gammaM0
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property NpuRd() As Double
        Get
            Dim res As Double
            If Materials.GammaM2 > 0 Then
                ' Example: Anp 8640, ftp 510 and GammaM2 1.25 give 0.9·8640·510/1.25 = 3,172,608
                ' N.
                res = 0.9 * Anp() * ftp / Materials.GammaM2
            Else
                res = 0
            End If
            Return res
        End Get
    End Property


    Public ReadOnly Property MpnetRd() As Double
        Get
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web

                        ' Larger distance from the centroid to a plate edge. ygpWeb is hpWeb/2, so
                        ' both distances are equal.
                        If ygpWeb() > hpWeb - ygpWeb() Then
                            ' Example: JcWeb 142,980,000 mm⁴ over 210 gives about 680,857 mm³,
                            ' times fyp/gammaM0.
                            res = JcWeb() / ygpWeb() * fyp / SezR.AccCarp.gammaM0
                        Else
                            res = JcWeb() / (hpWeb - ygpWeb()) * fyp / SezR.AccCarp.gammaM0
                        End If

                End Select
            End If
            Return res
        End Get
    End Property
    Public ReadOnly Property cuNcSX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Me.NEdSX(i) < 0 Then
                        If NpyRd() > 0 Then
                            ' A compressed flange force is checked against the gross plate yield
                            ' only.
                            res = -Me.NEdSX(i) / NpyRd()
                        Else
                            res = 0
                        End If
                    Else
                        If Materials.IdCategory < 2 Then
                            If NpyRd() > 0 And NpuRd() > 0 Then
                                ' The whole left force against the gross plate yield and the net
                                ' plate fracture.
                                res = Funzioni.Max(Me.NEdSX(i) / NpyRd(), NEdSX(i) / NpuRd())
                            End If

                        Else
                            ' Caso Imbottiture
                            If NpyRd() > 0 And NpuRd() > 0 And NpnetRd > 0 Then
                                res = Funzioni.Max(Me.NEdSX(i) / NpyRd(), NEdSX(i) / NpuRd(), NEdSX(i) / NpnetRd())
                            End If

                        End If
                    End If
                Case ComponentType.Web

                    If (NpnetRd() > 0) And (fypRedSX(i) > 0) Then
                        ' Same amplification as the girder web: fyp over the shear-reduced fyp.
                        res = Math.Abs(NEdSX(i)) / NpnetRd() * (fyp / fypRedSX(i))
                    Else
                        res = 0
                    End If
            End Select

            Return res
        End Get
    End Property

    Public ReadOnly Property cuNcDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    If Me.NEdDX(i) < 0 Then
                        If NpyRd() > 0 Then
                            res = -Me.NEdDX(i) / NpyRd()
                        Else
                            res = 0
                        End If
                    Else
                        If Materials.IdCategory < 2 Then
                            If NpyRd() > 0 And NpuRd() > 0 Then
                                ' The whole right force against the gross plate yield and the net
                                ' plate fracture.
                                res = Funzioni.Max(Me.NEdDX(i) / NpyRd(), NEdDX(i) / NpuRd())

                            End If

                        Else
                            If NpyRd() > 0 And NpuRd() > 0 And NpnetRd > 0 Then
                                res = Funzioni.Max(Me.NEdDX(i) / NpyRd(), NEdDX(i) / NpuRd(), NEdDX(i) / NpnetRd())

                            End If

                        End If
                    End If
                Case ComponentType.Web

                    If (NpnetRd > 0) And fypRedDX(i) > 0 Then
                        ' Right web plate: net plate yield amplified by fyp/fypRedDX.
                        res = Math.Abs(NEdDX(i)) / NpnetRd() * (fyp / fypRedDX(i))
                    Else
                        res = 0
                    End If
            End Select

            Return res
        End Get
    End Property


    Public ReadOnly Property cuMcSX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    If (MpnetRd() > 0) And (fypRedSX(i) > 0) Then
                        ' The web plate moment is checked against the net plate modulus with the
                        ' same shear amplification.
                        res = Math.Abs(MEdSX(i)) / MpnetRd() * (fyp / fypRedSX(i))
                    Else
                        res = 0
                    End If
            End Select

            Return res
        End Get
    End Property

    Public ReadOnly Property cuMcDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    If (MpnetRd() > 0) And (fypRedDX(i) > 0) Then
                        ' Right web plate moment, with the same fyp/fypRedDX amplification.
                        res = Math.Abs(MEdDX(i)) / MpnetRd() * (fyp / fypRedDX(i))
                    Else
                        res = 0
                    End If
            End Select

            Return res
        End Get
    End Property


    Public ReadOnly Property cuNMcSX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web
                    ' Linear sum of the plate axial and moment utilisations on the left.
                    res = cuNcSX(i) + cuMcSX(i)
            End Select
            Return res

        End Get
    End Property

    Public ReadOnly Property cuNMcDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web
                    ' Linear sum of the plate axial and moment utilisations on the right.
                    res = cuNcDX(i) + cuMcDX(i)
            End Select
            Return res

        End Get
    End Property

    Public ReadOnly Property cuNcMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse side of the plate axial check.
            res = Funzioni.Max(Me.cuNcSX(i), Me.cuNcDX(i))
            Return res
        End Get
    End Property

    Public ReadOnly Property cuMcMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse side of the plate moment check.
            res = Funzioni.Max(Me.cuMcSX(i), Me.cuMcDX(i))
            Return res
        End Get
    End Property

    Public ReadOnly Property cuNMcMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse side of the plate N + M sum.
            res = Funzioni.Max(Me.cuNMcSX(i), Me.cuNMcDX(i))
            Return res
        End Get
    End Property

#End Region

#Region "Taglio Puro sulla lamiera"

    ''' <summary>
    ''' Plate shear is computed only for the web. Flange cases leave 0, so cuVc is 0 and fypRed
    ''' stays at full fyp.
    ''' </summary>
    Public ReadOnly Property VpyRd() As Double
        Get
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0 Then

                Select Case _Component
                    Case ComponentType.TopFlange
                    Case ComponentType.BottomFlange
                    Case ComponentType.Web

                        ' Example: Anp 9300 (12600 less 5 holes of 22 through 30), fyp 355 and
                        ' gammaM0 1.05 give about 1.815e6 N.
                        res = Anp() * fyp / SezR.AccCarp.gammaM0 / System.Math.Sqrt(3)
                End Select
            Else
                res = 0
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property cuVcSX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.Web
                    If VpyRd() > 0 Then
                        ' The left shear of combination i against the shared plate shear
                        ' resistance. It drives fypRedSX.
                        res = absVEdSX(i) / VpyRd()
                    Else
                        res = 0
                    End If
                Case ComponentType.TopFlange
                Case ComponentType.BottomFlange
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuVcDX(ByVal i As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.Web
                    If VpyRd() > 0 Then
                        ' The right shear against the same plate resistance. It drives fypRedDX.
                        res = absVEdDX(i) / VpyRd()
                    Else
                        res = 0
                    End If
                Case ComponentType.TopFlange
                Case ComponentType.BottomFlange
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuVcMax(ByVal i As Integer) As Double
        Get
            Dim res As Double
            ' Worse side of the plate shear utilisation.
            res = Funzioni.Max(Me.cuVcSX(i), Me.cuVcDX(i))
            Return res
        End Get
    End Property

#End Region

#Region "Taglio puro componente"

    Public ReadOnly Property VyRdSX(ByVal i As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' The formula has no gammaM0; the gammaM0 test only decides whether a
                        ' value is returned.
                        res = AnetSX(i) * SezL.fydaw / System.Math.Sqrt(3)
                End Select
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property VyRdSXMin() As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezL.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' Uses AnetSXMin, so this is the lowest left net shear resistance.
                        res = AnetSXMin() * SezL.fydaw / System.Math.Sqrt(3)
                End Select
            End If
            Return res
        End Get
    End Property


    Public ReadOnly Property VyRdDX(ByVal i As Integer) As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' Right net shear resistance of row i, without gammaM0.
                        res = AnetDX(i) * SezR.fydaw / System.Math.Sqrt(3)
                End Select
            End If
            Return res
        End Get
    End Property

    Public ReadOnly Property VyRdDXMin() As Double
        Get
            'Caso Crisi per Carpenteria
            Dim res As Double
            If SezR.AccCarp.gammaM0 > 0.0 Then
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = 0
                    Case ComponentType.Web
                        ' Lowest right net shear resistance, from AnetDXMin.
                        res = AnetDXMin() * SezR.fydaw / System.Math.Sqrt(3)
                End Select
            End If
            Return res
        End Get
    End Property


    Public ReadOnly Property cuVSX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    If VyRdSX(idSez) > 0 Then
                        ' Combination shear against the net shear resistance of row idSez. It
                        ' feeds fyRedSX and so the web N and M checks.
                        res = absVEdSX(idComb) / VyRdSX(idSez)
                    Else
                        res = 0
                    End If
            End Select
            Return res
        End Get
    End Property


    Public ReadOnly Property cuVSXMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    If VyRdSXMin() > 0 Then
                        ' The same shear against the lowest net resistance, so this is the largest
                        ' left ρ for the combination.
                        res = absVEdSX(idComb) / VyRdSXMin()
                    Else
                        res = 0
                    End If
            End Select
            Return res
        End Get
    End Property

    Public ReadOnly Property cuVDX(ByVal idComb As Integer, ByVal idSez As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    If VyRdDX(idSez) > 0 Then
                        ' Right-side shear against the net shear resistance of row idSez.
                        res = absVEdDX(idComb) / VyRdDX(idSez)
                    Else
                        res = 0
                    End If
            End Select
            Return res
        End Get

    End Property

    Public ReadOnly Property cuVDXMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Select Case _Component
                Case ComponentType.TopFlange, ComponentType.BottomFlange
                    res = 0
                Case ComponentType.Web

                    If VyRdDXMin() > 0 Then
                        ' Right-side shear against the lowest net resistance, the largest right ρ.
                        res = absVEdDX(idComb) / VyRdDXMin()
                    Else
                        res = 0
                    End If
            End Select
            Return res
        End Get

    End Property

    Public ReadOnly Property cuVMax(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            ' Worst shear utilisation over every row on both sides.
            res = Funzioni.Max(cuVSX(idComb, 0), cuVDX(idComb, 0))
            If _Nfile > 1 Then
                For j = 1 To _Nfile - 1

                    ' Both sides of row j are gathered so Funzioni.Max can pick the larger.
                    Dim vett() As Double = {cuVSX(idComb, j), cuVDX(idComb, j)}
                    If Funzioni.Max(vett) > res Then
                        res = Funzioni.Max(vett)
                    End If
                Next
            End If
            Return res
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Packing factor 9d/(8d + 3·tp), capped at 1. Example: d 20 and tp 10 give 0.947; tp 0 gives
    ''' 1.125, capped to 1. A zero denominator leaves 0.
    ''' </summary>
    Public Function Betap(ByVal db As Double, ByVal timb As Double) As Double
        Dim res As Double
        If 8 * db + 3 * timb <> 0 Then
            res = (9 * db) / (8 * db + 3 * timb)
        End If

        ' Values above 1, as when timb is 0, are capped at 1. The no-divisor case leaves res 0,
        ' and Min returns 0.
        Return Funzioni.Min(res, 1)
    End Function

    ''' <summary>
    ''' MemberwiseClone copies value fields but shares SezL, SezR and Materials with the original. A
    ''' change to those objects shows in both.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        'Copia superficiale
        Return Me.MemberwiseClone()
    End Function

    Private _DistrType As DistributionType
    Public Property DistrType() As DistributionType
        Get
            Return _DistrType
        End Get
        Set(ByVal Value As DistributionType)
            ' Changing the layout changes how NbxFila reads the same string, so Nbolts, the
            ' spacing limits, the inertias and Alp all follow.
            _DistrType = Value
        End Set
    End Property


#Region "DeltaSigmaFat lato SX  con effetto Catena linee due file affiancate ammissibili"

    ''' <summary>
    ''' Gross-section option: outer fibre range × λ. Net option: flanges take the largest row stress
    ''' range; the web takes extreme fibre stresses on the weakest net section.
    ''' </summary>
    Public ReadOnly Property DeltaSigFatSX(ByVal idComb As Integer) As Double
        Get
            Dim DeltaSigmaEd, DeltaSigmaEdUnif, res, Ter1, Ter2 As Double
            DeltaSigmaEd = 0
            Select Case _Component
                Case ComponentType.TopFlange
                    DeltaSigmaEd = SezL.Comb(idComb).DeltaSigmaTotF3(4)
                    If SezL.Comb(idComb).DeltaSigmaTotF3(4) * SezL.Comb(idComb).DeltaSigmaTotF3(3) <> 0 Then
                        ' Ratio of the outer fibre range to the mean of the two fibre ranges.
                        ' Example: 60 and 50 give 60/55 = 1.09. It scales the row range, which is
                        ' based on mean stress, up to the outer fibre.
                        DeltaSigmaEdUnif = DeltaSigmaEd / ((SezL.Comb(idComb).DeltaSigmaTotF3(4) + SezL.Comb(idComb).DeltaSigmaTotF3(3)) / 2)
                    End If
                Case ComponentType.Web
                    ' Web: the larger absolute range of points 1 and 3. DeltaSigmaEdUnif is not
                    ' set for the web and is not used by it.
                    DeltaSigmaEd = Funzioni.Max(Math.Abs(SezL.Comb(idComb).DeltaSigmaTotF3(1)), Math.Abs(SezL.Comb(idComb).DeltaSigmaTotF3(3)))
                Case ComponentType.BottomFlange
                    DeltaSigmaEd = SezL.Comb(idComb).DeltaSigmaTotF3(0)
                    If SezL.Comb(idComb).DeltaSigmaTotF3(0) * SezL.Comb(idComb).DeltaSigmaTotF3(1) <> 0 Then
                        DeltaSigmaEdUnif = DeltaSigmaEd / ((SezL.Comb(idComb).DeltaSigmaTotF3(0) + SezL.Comb(idComb).DeltaSigmaTotF3(1)) / 2)
                    End If
            End Select
            ' Every left-side fatigue stress range is multiplied by this section factor.
            Dim Lambda_CarpMom As Double = SezL.LambdaCarpMom

            If Materials.IsGrossSection Then
                ' Gross-section option: the outer fibre range of the part, scaled by λ.
                res = DeltaSigmaEd * Lambda_CarpMom
            Else
                Dim DeltaSigLinea As Double = 0
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        Dim k As Integer
                        'Cerco lo sforzo differenziale max fra tutte le linee di bulloni
                        For k = 0 To _Nfile - 1
                            ' Largest force range per net area over all rows.
                            If Math.Abs(Fat_NEdFlSXLineMax(idComb, k) - Fat_NEdFlSXLineMin(idComb, k)) / AnetSX(k) > DeltaSigLinea Then
                                DeltaSigLinea = Math.Abs(Fat_NEdFlSXLineMax(idComb, k) - Fat_NEdFlSXLineMin(idComb, k)) / AnetSX(k)
                            End If
                        Next
                        ' If either fibre range is 0, DeltaSigmaEdUnif stays 0 and this net flange
                        ' result is 0.
                        res = DeltaSigLinea * DeltaSigmaEdUnif * Lambda_CarpMom
                    Case ComponentType.Web
                        ' Ter1 and Ter2 are the two extreme fibre stresses at the maximum state;
                        ' Ter5 and Ter6 are the same at the minimum state. The range is taken
                        ' fibre by fibre and the larger is kept.
                        Ter1 = Fat_NEdSXmax(idComb) / AnetSXMin() + Fat_MEdSXmax(idComb) / WnetSXMin()
                        Ter2 = Fat_NEdSXmax(idComb) / AnetSXMin() - Fat_MEdSXmax(idComb) / WnetSXMin()

                        Dim Ter5 As Double = Fat_NEdSXmin(idComb) / AnetSXMin() + Fat_MEdSXmin(idComb) / WnetSXMin()
                        Dim Ter6 As Double = Fat_NEdSXmin(idComb) / AnetSXMin() - Fat_MEdSXmin(idComb) / WnetSXMin()

                        Dim deltasigExtDx3 As Double = Math.Abs(Ter1 - Ter5)
                        Dim deltasigExtSx3 As Double = Math.Abs(Ter2 - Ter6)
                        ' The larger of the two fibre ranges, scaled by λ.
                        res = Funzioni.Max(deltasigExtDx3, deltasigExtSx3) * Lambda_CarpMom

                End Select
            End If
            Return res
        End Get
    End Property

#End Region

#Region "DeltaSigmaFat lato DX con effetto Catena linee due file affiancate ammissibili"

    Public ReadOnly Property DeltaSigFatDX(ByVal idComb As Integer) As Double
        Get
            Dim DeltaSigmaEd, DeltaSigmaEdUnif, res, Ter1, Ter2 As Double
            DeltaSigmaEd = 0
            Select Case _Component
                Case ComponentType.TopFlange
                    DeltaSigmaEd = SezR.Comb(idComb).DeltaSigmaTotF3(4)
                    If SezR.Comb(idComb).DeltaSigmaTotF3(4) * SezR.Comb(idComb).DeltaSigmaTotF3(3) <> 0 Then
                        DeltaSigmaEdUnif = DeltaSigmaEd / ((SezR.Comb(idComb).DeltaSigmaTotF3(4) + SezR.Comb(idComb).DeltaSigmaTotF3(3)) / 2)
                    End If
                Case ComponentType.Web
                    DeltaSigmaEd = Funzioni.Max(Math.Abs(SezR.Comb(idComb).DeltaSigmaTotF3(1)), Math.Abs(SezR.Comb(idComb).DeltaSigmaTotF3(3)))
                Case ComponentType.BottomFlange
                    DeltaSigmaEd = SezR.Comb(idComb).DeltaSigmaTotF3(0)
                    If SezR.Comb(idComb).DeltaSigmaTotF3(0) * SezR.Comb(idComb).DeltaSigmaTotF3(1) <> 0 Then
                        DeltaSigmaEdUnif = DeltaSigmaEd / ((SezR.Comb(idComb).DeltaSigmaTotF3(0) + SezR.Comb(idComb).DeltaSigmaTotF3(1)) / 2)
                    End If
            End Select
            ' Right-side fatigue ranges are scaled by SezR's factor.
            Dim Lambda_CarpMom As Double = SezR.LambdaCarpMom

            If Materials.IsGrossSection Then
                res = DeltaSigmaEd * Lambda_CarpMom
            Else
                Dim DeltaSigLinea As Double = 0
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        Dim k As Integer
                        'Cerco lo sforzo differenziale max fra tutte le linee di bulloni
                        For k = 0 To _Nfile - 1
                            If Math.Abs(Fat_NEdFlDXLineMax(idComb, k) - Fat_NEdFlDXLineMin(idComb, k)) / AnetDX(k) > DeltaSigLinea Then
                                DeltaSigLinea = Math.Abs(Fat_NEdFlDXLineMax(idComb, k) - Fat_NEdFlDXLineMin(idComb, k)) / AnetDX(k)
                            End If
                        Next
                        ' Right-side net flange range: the largest row stress range, times the
                        ' fibre ratio and λ.
                        res = DeltaSigLinea * DeltaSigmaEdUnif * Lambda_CarpMom
                    Case ComponentType.Web
                        Ter1 = Fat_NEdDXmax(idComb) / AnetDXMin() + Fat_MEdDXmax(idComb) / WnetDXMin()
                        Ter2 = Fat_NEdDXmax(idComb) / AnetDXMin() - Fat_MEdDXmax(idComb) / WnetDXMin()

                        Dim Ter5 As Double = Fat_NEdDXmin(idComb) / AnetDXMin() + Fat_MEdDXmin(idComb) / WnetDXMin()
                        Dim Ter6 As Double = Fat_NEdDXmin(idComb) / AnetDXMin() - Fat_MEdDXmin(idComb) / WnetDXMin()

                        Dim deltasigExtDx3 As Double = Math.Abs(Ter1 - Ter5)
                        Dim deltasigExtSx3 As Double = Math.Abs(Ter2 - Ter6)
                        ' The larger right-side fibre range, scaled by λ.
                        res = Funzioni.Max(deltasigExtDx3, deltasigExtSx3) * Lambda_CarpMom

                End Select
            End If
            Return res
        End Get
    End Property

#End Region

#Region "Verifica Fat_Formula Formale lato SX sezione netta"

    Public ReadOnly Property CuFatSX(ByVal idComb As Integer) As Double
        Get
            ' Utilisation Δσ·γFf/(Δσc/γMf). Example: Δσ 40, γFf 1, Δσc 80 and γMf 1.35 give 0.675.
            Return DeltaSigFatSX(idComb) * SezL.AccCarp.gammaFf / (Materials.DSigmaSec() / SezL.AccCarp.gammaMf)

        End Get
    End Property

    Public ReadOnly Property CuFatDX(ByVal idComb As Integer) As Double
        Get
            ' Right-side bolted-detail fatigue utilisation, with SezR's gammaFf and gammaMf.
            Return DeltaSigFatDX(idComb) * SezR.AccCarp.gammaFf / (Materials.DSigmaSec() / SezR.AccCarp.gammaMf)
        End Get
    End Property

    Public ReadOnly Property CuFat(ByVal idComb As Integer) As Double
        Get
            ' The worse side governs.
            Return Funzioni.Max(CuFatSX(idComb), CuFatDX(idComb))
        End Get
    End Property

#End Region

#Region "DeltaSigmaFat lato SX criterio Achtergarden per connessioni non bullonate"
    Public ReadOnly Property DeltaSigFatSXplates(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Dim Lambda_CarpMom = SezL.LambdaCarpMom
            ' This option flag picks gross or net plate properties for the plate fatigue range.
            If Materials.IsGrossPlate Then
                'Sezione lorda -------------------------------------------
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        ' IsGrossPlate picks the gross area Alp or the net area Anp for the cover
                        ' plates.
                        res = Math.Abs(Fat_NEdSXmax(idComb) - Fat_NEdSXmin(idComb)) / Alp() * Lambda_CarpMom
                    Case ComponentType.Web
                        'L'inerzia viene calcolata come l'inerzia delle lamiere accoppiate con spessore NON ridotto!!!!!
                        Dim Jb = 2 * (_tc * hpWeb ^ 3 / 12 + hpWeb * _tc * (hpWeb / 2 - ygpWeb) ^ 2)
                        Dim Ter1 As Double = Fat_NEdSXmax(idComb) / Alp() + Fat_MEdSXmax(idComb) / (Jb / (hpWeb / 2))
                        Dim Ter2 As Double = Fat_NEdSXmax(idComb) / Alp() - Fat_MEdSXmax(idComb) / (Jb / (hpWeb / 2))

                        Dim Ter5 As Double = Fat_NEdSXmin(idComb) / Alp() + Fat_MEdSXmin(idComb) / (Jb / (hpWeb / 2))
                        Dim Ter6 As Double = Fat_NEdSXmin(idComb) / Alp() - Fat_MEdSXmin(idComb) / (Jb / (hpWeb / 2))

                        Dim deltasigExtDx3 As Double = Math.Abs(Ter1 - Ter5)
                        Dim deltasigExtSx3 As Double = Math.Abs(Ter2 - Ter6)
                        res = Funzioni.Max(deltasigExtDx3, deltasigExtSx3) * Lambda_CarpMom
                End Select
            Else
                'Sezione netta -------------------------------------------
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        res = Math.Abs(Fat_NEdSXmax(idComb) - Fat_NEdSXmin(idComb)) / Anp() * Lambda_CarpMom
                    Case ComponentType.Web
                        ' Net option: modulus of the holed plate pair, JcWeb/(hpWeb/2).
                        Dim Ter1 As Double = Fat_NEdSXmax(idComb) / Anp() + Fat_MEdSXmax(idComb) / (JcWeb() / (hpWeb / 2))
                        Dim Ter2 As Double = Fat_NEdSXmax(idComb) / Anp() - Fat_MEdSXmax(idComb) / (JcWeb() / (hpWeb / 2))

                        Dim Ter5 As Double = Fat_NEdSXmin(idComb) / Anp() + Fat_MEdSXmin(idComb) / (JcWeb() / (hpWeb / 2))
                        Dim Ter6 As Double = Fat_NEdSXmin(idComb) / Anp() - Fat_MEdSXmin(idComb) / (JcWeb() / (hpWeb / 2))

                        Dim deltasigExtDx3 As Double = Math.Abs(Ter1 - Ter5)
                        Dim deltasigExtSx3 As Double = Math.Abs(Ter2 - Ter6)
                        res = Funzioni.Max(deltasigExtDx3, deltasigExtSx3) * Lambda_CarpMom
                End Select
            End If


            Return res
        End Get
    End Property
#End Region

#Region "DeltaSigmaFat lato DX criterio Achtergarden per connessioni non bullonate"
    Public ReadOnly Property DeltaSigFatDXplates(ByVal idComb As Integer) As Double
        Get
            Dim res As Double
            Dim Lambda_CarpMom = SezR.LambdaCarpMom
            If Materials.IsGrossPlate Then
                'Sezione lorda -------------------------------------------
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        ' Right-side flange plates, gross option: force range over Alp, times λ.
                        res = Math.Abs(Fat_NEdDXmax(idComb) - Fat_NEdDXmin(idComb)) / Alp() * Lambda_CarpMom
                    Case ComponentType.Web
                        'L'inerzia viene calcolata come l'inerzia delle lamiere accoppiate con spessore NON ridotto!!!!!
                        Dim Jb = 2 * (_tc * hpWeb ^ 3 / 12 + hpWeb * _tc * (hpWeb / 2 - ygpWeb) ^ 2)
                        Dim Ter1 As Double = Fat_NEdDXmax(idComb) / Alp() + Fat_MEdDXmax(idComb) / (Jb / (hpWeb / 2))
                        Dim Ter2 As Double = Fat_NEdDXmax(idComb) / Alp() - Fat_MEdDXmax(idComb) / (Jb / (hpWeb / 2))

                        Dim Ter5 As Double = Fat_NEdDXmin(idComb) / Alp() + Fat_MEdDXmin(idComb) / (Jb / (hpWeb / 2))
                        Dim Ter6 As Double = Fat_NEdDXmin(idComb) / Alp() - Fat_MEdDXmin(idComb) / (Jb / (hpWeb / 2))

                        Dim deltasigExtDx3 As Double = Math.Abs(Ter1 - Ter5)
                        Dim deltasigExtSx3 As Double = Math.Abs(Ter2 - Ter6)
                        res = Funzioni.Max(deltasigExtDx3, deltasigExtSx3) * Lambda_CarpMom
                End Select
            Else
                'Sezione netta -------------------------------------------
                Select Case _Component
                    Case ComponentType.TopFlange, ComponentType.BottomFlange
                        ' Right-side flange plates, net option: force range over Anp, times λ.
                        res = Math.Abs(Fat_NEdDXmax(idComb) - Fat_NEdDXmin(idComb)) / Anp() * Lambda_CarpMom
                    Case ComponentType.Web
                        ' Right web plates, net option: modulus of the holed plate pair,
                        ' JcWeb/(hpWeb/2).
                        Dim Ter1 As Double = Fat_NEdDXmax(idComb) / Anp() + Fat_MEdDXmax(idComb) / (JcWeb() / (hpWeb / 2))
                        Dim Ter2 As Double = Fat_NEdDXmax(idComb) / Anp() - Fat_MEdDXmax(idComb) / (JcWeb() / (hpWeb / 2))

                        Dim Ter5 As Double = Fat_NEdDXmin(idComb) / Anp() + Fat_MEdDXmin(idComb) / (JcWeb() / (hpWeb / 2))
                        Dim Ter6 As Double = Fat_NEdDXmin(idComb) / Anp() - Fat_MEdDXmin(idComb) / (JcWeb() / (hpWeb / 2))

                        Dim deltasigExtDx3 As Double = Math.Abs(Ter1 - Ter5)
                        Dim deltasigExtSx3 As Double = Math.Abs(Ter2 - Ter6)
                        res = Funzioni.Max(deltasigExtDx3, deltasigExtSx3) * Lambda_CarpMom
                End Select
            End If


            Return res
        End Get
    End Property
#End Region

#Region "Verifica Fat SX a Fatica"

    Public ReadOnly Property CuFatSXplates(ByVal idComb As Integer) As Double
        Get
            ' Same utilisation form, using the plate detail category DSigmaPlate.
            Return DeltaSigFatSXplates(idComb) * SezL.AccCarp.gammaFf / (Materials.DSigmaPlate() / SezL.AccCarp.gammaMf)
        End Get
    End Property
#End Region

#Region "Verifica Fat DX a Fatica"

    Public ReadOnly Property CuFatDXplates(ByVal idComb As Integer) As Double
        Get
            ' Right side, with SezR's gammaFf and gammaMf and the plate detail category.
            Return DeltaSigFatDXplates(idComb) * SezR.AccCarp.gammaFf / (Materials.DSigmaPlate() / SezR.AccCarp.gammaMf)
        End Get
    End Property

    Public ReadOnly Property CuFatplates(ByVal idComb As Integer) As Double
        Get
            ' The worse side of the plate fatigue check.
            Return Funzioni.Max(CuFatSXplates(idComb), CuFatDXplates(idComb))
        End Get
    End Property
#End Region


#Region "Verifica Fat SX a Fatica Calcolo Formale e semiprobabilistico - Connessioni bullonate"
    Public ReadOnly Property CuFatSXbolts(ByVal idComb As Integer) As Double
        Get
            ' Bolt fatigue: force range·γFf over the resistance force Δτc·AV/γMf.
            Return Delta_Fat_FvEdSX(idComb) * SezL.AccCarp.gammaFf / (Materials.DtauBolt() * AV() / SezL.AccCarp.gammaMf)
        End Get
    End Property
#End Region

#Region "Verifica Fat DX a Fatica Calcolo Formale e semiprobabilistico - Connessioni bullonate"

    Public ReadOnly Property CuFatDXbolts(ByVal idComb As Integer) As Double
        Get
            ' Right side: the bolt fatigue force range against Δτc·AV/γMf, with SezR's factors.
            Return Delta_Fat_FvEdDX(idComb) * SezR.AccCarp.gammaFf / (Materials.DtauBolt() * AV() / SezR.AccCarp.gammaMf)
        End Get
    End Property

    ''' <summary>
    ''' The side with the higher bolt fatigue utilisation governs.
    ''' </summary>
    Public ReadOnly Property CuFatboltes(ByVal idComb As Integer) As Double
        Get
            Return Funzioni.Max(CuFatSXbolts(idComb), CuFatDXbolts(idComb))
        End Get
    End Property


#End Region

End Class
