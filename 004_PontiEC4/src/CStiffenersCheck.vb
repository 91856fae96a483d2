' Computes buckling properties of a single stiffener (flat bar R, tee T or angle L) attached to a
' steel plate panel, which is either a web, a flange or a vertical stiffener across the web.
' Inizializza stores the plate dimensions, the shape flags, the panel data and the material data.
' Every result is a read-only property that is recomputed from those fields on each read. The
' properties build on one another: section constants (IT, IGy, IGz, IW) and the restraint
' stiffness cTeta give lcr and SigcrSl, which give ur. Area, first moment and centroid give IvstG,
' which gives Ncrst and the IvstminUr ratio.
Imports System.Math
Imports PontiEC4.Funzioni

Public Class CStiffenersCheck

    ''' <summary>
    ''' Dimensioni irrigidimento
    ''' </summary>
    Public b As Double
    Public tb As Double
    Public h As Double
    Public th As Double

    ''' <summary>
    ''' Gamma M1
    ''' </summary>
    ''' <remarks>
    ''' 01/08/2021
    ''' Aggiunto gammaM1 che viene utilizzato per il calcolo delle verifiche
    ''' che fanno riferimento alla formula (9.19) della 1993-1-5.
    ''' </remarks>
    Public gammaM1 As Double

    ''' <summary>
    ''' Altezze
    ''' </summary>
    ''' <remarks>
    ''' 29/06/2021
    ''' Creo due variabili h1 e h2 per indicare le due parti in cui è diviso il pannello
    ''' in caso di aggiunta di più di un irrigidimento verticale
    ''' </remarks>
    Public h1 As Double
    Public h2 As Double

    ''' <summary>
    ''' Tipo elemento
    ''' </summary>
    Public typeElement As CTypeElement

    ''' <summary>
    ''' Enum tipo elemento
    ''' </summary>
    Public Enum CTypeElement
        Web = 0
        InternalFlange = 1
        OutstandFlange = 2
        VerticStiff = 3
    End Enum


    ''' <summary>
    ''' Nuovo parametro relativo alla rigidezza rotazionale elastica
    ''' fornita da ogni piattabanda del pannello
    ''' </summary>
    ''' <remarks>
    ''' 08/08/2021
    '''</remarks>
    Public usercTeta As Double




    ''' <summary>
    ''' Tabella dell'acciaio tramite Web.config e Fy
    ''' </summary>
    Public SteelTable As CSteelTable


    ''' <summary>
    ''' Parametri irrigidimenti longitudinali 
    ''' </summary>
    Public Sub Inizializza(ByVal inp_b As Double, ByVal inp_tb As Double, ByVal inp_h As Double, ByVal inp_th As Double,
                           ByVal inp_IsR As Boolean, ByVal inp_IsL As Boolean, ByVal inp_IsT As Boolean,
                           ByVal inp_IsNoStiff As Boolean,
                           ByVal inp_a As Double, ByVal inp_tw As Double, ByVal inp_hw As Double, 'Nel caso di irrigidimento longitudinale hw = d
                           ByVal inp_h1 As Double, ByVal inp_h2 As Double,
                           ByVal inp_E As Double, ByVal inp_G As Double, ByVal inp_gammaM1 As Double, ByVal inp_SteelTable As CSteelTable,
                           ByVal inp_Type As CTypeElement,
                           Optional inp_cTeta As Double = 0, Optional inp_isDoubleSided As Boolean = False, Optional inp_Nstex As Double = 0)

        ' Nothing is derived here. Fields changed later, directly or through the public
        ' properties, change every computed result on the next read.
        Me.b = inp_b
        Me.tb = inp_tb
        Me.h = inp_h
        Me.th = inp_th

        ' The flags are stored as given. When more than one is True, each property's own If order
        ' decides the shape: IGy checks T first, while IW and type check R first.
        Me.IsR = inp_IsR
        Me.IsL = inp_IsL
        Me.IsT = inp_IsT
        Me.IsNoStiff = inp_IsNoStiff

        Me.a = inp_a
        Me.tw = inp_tw
        Me.h1 = inp_h1
        Me.h2 = inp_h2
        Me.hw = inp_hw

        Me.E = inp_E
        Me.G = inp_G
        Me.gammaM1 = inp_gammaM1

        Me.typeElement = inp_Type

        ' Only the OutstandFlange case of cTeta reads this value; the other element types compute
        ' their own stiffness.
        Me.usercTeta = inp_cTeta

        Me.IsDouble = inp_isDoubleSided

        Me.Nstex = inp_Nstex
        Me.SteelTable = inp_SteelTable

    End Sub

    Public Property IsDouble As Boolean

    ''' <summary>
    ''' Carico di compressione
    ''' </summary>
    Public Property Nstex As Double
    Public Property E As Double
    Public Property a As Double
    ''' <summary>
    ''' Altezza pannello 
    ''' </summary>
    Public Property hw As Double
    Public Property tw As Double
    Public Property G As Double
    Public ReadOnly Property fy As Double
        Get
            ' Yield strength comes from the thicker of the two stiffener plates, looked up through
            ' Service.calc_fy in the steel table.
            Return Service.calc_fy(Funzioni.Max(Me.tb, Me.th), SteelTable)
        End Get
    End Property

    ''' <summary>
    ''' Caratteristiche irrigidimento
    ''' </summary>

    Public ReadOnly Property IT As Double
        Get
            ' Uses the thin-plate torsion constant, the sum of length·t³/3 over each plate. A flat
            ' bar has only the b×tb plate.
            If IsT Or IsL Then
                Return 1 / 3 * (b * tb ^ 3 + h * th ^ 3)
            Else
                Return 1 / 3 * (b * tb ^ 3)
            End If
        End Get
    End Property

    Public ReadOnly Property IGy As Double
        Get
            If IsT Then
                ' For T only the two own-axis terms are added. L adds a parallel-axis term for the
                ' h plate, offset by h/2 − tb/2.
                Return 1 / 12 * b * tb ^ 3 + 1 / 12 * th * h ^ 3
            ElseIf IsL Then
                Return 1 / 12 * b * tb ^ 3 + 1 / 12 * th * h ^ 3 + th * h * (h / 2 - tb / 2) ^ 2
            ElseIf IsR Then
                Return 1 / 12 * b * tb ^ 3
            End If
        End Get
    End Property

    Public ReadOnly Property IGz As Double
        Get
            If IsT Or IsL Then
                ' Second moment about the attachment face. The b plate is taken about its edge
                ' (tb·b³/3), and the h plate is shifted by b + th/2.
                Return 1 / 3 * tb * b ^ 3 + 1 / 12 * h * th ^ 3 + h * th * (b + th / 2) ^ 2
            Else
                Return 1 / 3 * tb * b ^ 3
            End If
        End Get
    End Property

    Public ReadOnly Property IP As Double
        Get
            Return IGy + IGz
        End Get
    End Property

    ''' <summary>
    ''' A flat bar gets zero warping constant. With IW = 0, lcr is 0 whenever cTeta &gt; 0, so
    ''' SigcrSl falls to its second branch and reduces to G·IT/IP.
    ''' </summary>
    Public ReadOnly Property IW As Double
        Get
            If IsR Then
                Return 0
            ElseIf IsT Then
                Return 1 / 12 * h ^ 3 * th * (b + th / 2) ^ 2
            ElseIf IsL Then
                Return 1 / 3 * h ^ 3 * th * (b + th / 2) ^ 2
            End If
        End Get
    End Property
    Public ReadOnly Property bw As Double
        Get
            ' Effective width of web acting with the stiffener, tb + 30·ε·tw, with ε = √(235/fy).
            ' Here fy is looked up from the web thickness, not the stiffener's. Example: fy = 235
            ' gives ε = 1, so tb = 12 and tw = 10 give bw = 312. Without a steel table the width
            ' is 0.
            If Not IsNothing(SteelTable) Then
                Dim fy As Double = Service.calc_fy(_tw, SteelTable)
                Dim epsi As Object = Sqrt(235 / fy)
                bw = tb + 30 * epsi * tw
            Else
                bw = 0
            End If
        End Get
    End Property

    Dim _IslsxGz As Double = 0
    Public ReadOnly Property IvstGmin As Double
        Get
            ' Minimum required stiffener inertia, chosen by the panel aspect ratio. Example with
            ' tw = 10: hw = 1000 and a = 2000 give a ratio of 2 ≥ √2, so 0.75·1000·10³ = 750000.
            ' With a = 1000 the ratio is 1, so 1.5·(1000·10)³/1000² = 1.5e6.
            If hw > 0 Then
                If a / hw >= Sqrt(2) Then
                    Return 3 / 4 * hw * tw ^ 3
                Else
                    Return 3 / 2 * (hw * tw) ^ 3 / a ^ 2
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Avst As Double
        Get
            ' Area of a vertical stiffener: the effective web strip bw·tw plus the outstand
            ' plates, counted twice when the stiffener is on both sides of the web. Any other
            ' element type gets 0.
            Select Case typeElement
                Case CTypeElement.VerticStiff
                    If IsL Or IsT Then
                        Return bw * tw + (b * tb + h * th) * IIf(IsDouble, 2, 1)
                    ElseIf IsR Then
                        Return bw * tw + (b * tb) * IIf(IsDouble, 2, 1)
                    End If
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property Svst As Double
        Get
            ' First moment about the web mid-plane. The factor 0 for double-sided stiffeners
            ' reflects the symmetry, so e1 becomes 0 and the centroid stays on the web mid-plane.
            Select Case typeElement
                Case CTypeElement.VerticStiff
                    If IsL Or IsT Then
                        Return (b * tb * (b / 2 + tw / 2) + h * th * (th / 2 + b + tw / 2)) * IIf(IsDouble, 0, 1)
                    ElseIf IsR Then
                        Return (b * tb * (b / 2 + tw / 2)) * IIf(IsDouble, 0, 1)
                    End If
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property e1 As Double
        Get
            ' Centroid offset from the web mid-plane. A zero area returns 0 instead of dividing.
            If Avst > 0 Then
                Return Svst / Avst
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property emax As Double
        Get
            Select Case typeElement
                Case CTypeElement.VerticStiff
                    ' Distance from the centroid to the outermost fibre. Double-sided stiffeners
                    ' measure from the web mid-plane; one-sided ones subtract the centroid offset
                    ' e1.
                    If IsDouble Then
                        If IsR Then
                            Return tw / 2 + b
                        Else
                            Return tw / 2 + b + th
                        End If
                    Else
                        If IsR Then
                            Return tw / 2 + b - e1
                        Else
                            Return tw / 2 + b + th - e1
                        End If
                    End If
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property IvstG As Double
        Get
            Select Case typeElement
                ' Each part is taken about the web mid-plane with its own parallel-axis term,
                ' doubled for double-sided stiffeners. Avst·e1² is then subtracted to move the
                ' result to the centroid.
                Case CTypeElement.VerticStiff
                    If IsL Or IsT Then
                        Return (bw * tw ^ 3 / 12 + (h * th ^ 3 / 12 + h * th * (b + th / 2 + tw / 2) ^ 2 + tb * b ^ 3 / 12 + tb * b * (b / 2 + tw / 2) ^ 2) * IIf(IsDouble, 2, 1)) - Avst * e1 ^ 2
                    ElseIf IsR Then
                        Return (bw * tw ^ 3 / 12 + (tb * b ^ 3 / 12 + tb * b * (b / 2 + tw / 2) ^ 2) * IIf(IsDouble, 2, 1)) - Avst * e1 ^ 2
                    End If
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property IvstminUr As Double
        Get
            ' Ratio of required to provided inertia, so values above 1 mean IvstG is below
            ' IvstGmin. A non-positive IvstG yields 0.
            If IvstG > 0 Then
                Return IvstGmin / IvstG
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property cTeta As Double
        Get
            Dim temp_ksit As Double
            Dim temp_1, temp_2 As Double

            Select Case typeElement
                Case CTypeElement.Web
                    ' With two stiffeners the web splits into strips h1, h2−h1 and hw−h2. Each
                    ' adjacent pair gives E·tw³/4·(s1+s2)/(s1·s2), and the smaller value is kept.
                    ' Example: hw = 3000, h1 = 1000, h2 = 1500 give factors 0.003 and about
                    ' 0.00267, so the second pair governs.
                    If h1 > 0 And h2 > 0 Then
                        temp_1 = h1
                        temp_2 = h2 - h1
                        Dim c1 As Double
                        If temp_1 * temp_2 > 0 Then
                            c1 = ((E * tw ^ 3 / 4) * (temp_1 + temp_2)) / (temp_1 * temp_2)
                        Else
                            c1 = 0
                        End If

                        temp_1 = h2 - h1
                        temp_2 = hw - h2
                        Dim c2 As Double
                        If temp_1 * temp_2 > 0 Then
                            c2 = ((E * tw ^ 3 / 4) * (temp_1 + temp_2)) / (temp_1 * temp_2)
                        Else
                            c2 = 0
                        End If
                        Return Funzioni.Min(c1, c2)
                    End If
                    If h1 > 0 And h2 <= 0 Then
                        temp_1 = h1
                        temp_2 = hw - h1
                        If temp_1 * temp_2 > 0 Then
                            Return ((E * tw ^ 3 / 4) * (temp_1 + temp_2)) / (temp_1 * temp_2)
                        Else
                            Return 0
                        End If
                    End If
                    If h1 <= 0 And h2 <= 0 Then
                        Return 0
                    End If
                Case CTypeElement.InternalFlange
                    ' For an internal flange, h1 is used as the length in E·tw³/(3·h1).
                    temp_ksit = h1
                    If temp_ksit > 0 Then
                        Return ((E * tw ^ 3) / (3 * temp_ksit))
                    Else
                        Return 0
                    End If
                Case CTypeElement.OutstandFlange
                    Return Me.usercTeta
                Case CTypeElement.VerticStiff
                    ' A vertical stiffener is restrained by the web over the panel length a.
                    If a > 0 Then
                        Return (E * tw ^ 3) / (3 * a)
                    Else
                        Return 0
                    End If
            End Select
        End Get
    End Property

    Public ReadOnly Property lcr As Double
        Get
            ' When there is no rotational restraint, a huge length is returned, so SigcrSl always
            ' takes its first branch.
            If cTeta > 0 Then
                Return Math.PI * (E * IW / cTeta) ^ (1 / 4)
            Else
                Return 1.0E+50
            End If
        End Get
    End Property
    Public ReadOnly Property SigcrSl
        Get
            Dim l As Double
            ' A vertical stiffener buckles over the web height hw; a longitudinal one buckles over
            ' the panel length a.
            Select Case typeElement
                Case CTypeElement.VerticStiff
                    l = hw
                Case Else
                    l = a
            End Select
            If IP > 0 And l > 0 Then
                ' Below the critical length the full expression with the actual length is used. At
                ' or above it, the length-independent minimum 2·√(cTeta·E·IW) replaces the first
                ' two terms.
                If l < lcr Then
                    Return 1 / IP * ((E * IW) * (Math.PI / l) ^ 2 + cTeta * (l / Math.PI) ^ 2 + G * IT)
                Else
                    Return 1 / IP * (2 * Sqrt(cTeta * E * IW) + G * IT)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property ur As Double
        Get
            ' Flat bars use a closed form in IT/IP that does not depend on SigcrSl. Other shapes
            ' compare 6·fy with the critical stress.
            If IsR Then
                Return 5.3 * fy / E / (IT / IP)
            ElseIf SigcrSl > 0 Then
                Return 6 * fy / SigcrSl
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Tipologia Elemento
    ''' </summary>
    Public ReadOnly Property type As String
        Get
            Dim temp As String
            ' Builds labels such as "Vert. (T)". Every element type other than VerticStiff is
            ' labelled "Long".
            If IsR Then
                temp = "R"
            ElseIf IsL Then
                temp = "L"
            ElseIf IsT Then
                temp = "T"
            ElseIf IsV Then
                temp = "V"
            Else
                temp = "--"
            End If

            Dim temp_VL As String
            Select Case typeElement
                Case CTypeElement.VerticStiff
                    temp_VL = "Vert."
                Case Else
                    temp_VL = "Long"
            End Select

            Return temp_VL & " (" & temp & ")"
        End Get
    End Property
    Public Property IsR As Boolean
    Public Property IsT As Boolean
    Public Property IsV As Boolean
    Public Property IsL As Boolean
    Public Property IsNoStiff As Boolean

    ''' <remarks>
    ''' 01/08/2021
    ''' Aggiunto souble substituting DivideObject((Pi * hw) ^ 2 * E * Iyst, hw ^ 2)
    ''' con Math.Pow(Pi / hw, 2) * E * Iyst in quanto il dividendo e molto grande e provocava
    ''' overflow.
    ''' </remarks>
    Public ReadOnly Property Ncrst As Double
        Get
            ' Euler load over the web height, which requires hw > 0.
            Return Math.Pow(Math.PI / hw, 2) * E * IvstG
        End Get
    End Property

    ''' <summary>
    ''' Verifica irrigidimento a instabilità
    ''' </summary>
    ''' <remarks>
    ''' 09/08/2021
    ''' Resa W0 una variabile secondo la prescrizione della 1993-1-5 9.5 (1)
    ''' </remarks>
    Public ReadOnly Property W0 As Double
        Get
            ' Takes the smaller of hw/300 and a/300. Example: hw = 1500 and a = 3000 give 5.
            Return Funzioni.Min(hw / 300, a / 300)
        End Get
    End Property
    Public ReadOnly Property u As Double
        Get
            ' Floored at 1. Example: E = 210000, emax = 100, fy = 355, hw = 2000 and gammaM1 = 1.1
            ' give 2.0726e8 / 1.9364e8 ≈ 1.07, which is kept as it is.
            Dim dbl_temp As Double = Math.PI ^ 2 * E * emax / (fy * 300 * hw / gammaM1)
            Return IIf(dbl_temp < 1, 1, dbl_temp)
        End Get
    End Property

    Public Sub New()
    End Sub
End Class
