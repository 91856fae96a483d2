''' <summary>
''' Holds one girder section's geometry and design actions and derives from them, mostly through
''' read-only properties computed on demand, the section class, the reduced and effective web
''' cross-sections, stiffened-web critical stresses, shear resistance and shear–bending interaction
''' checks. Callers split the web with Def_PannelliAnima and load geometry and material values with
''' Inizializza. They then set actions, plastic results and panel stresses before reading results.
''' InizializzaClassiSottoFlange writes the derived tension state and class back into the four
''' flange objects. Several area and centroid properties keep their value in a field that treats
''' zero as "not yet computed", so ResetVariabiliCache must run whenever actions, zpl or panel
''' stresses change. Web properties branch on the panel count (1, 2 or 3) and on the signs of the
''' sub-panels' Sigmainf, stacking strip lengths upward from zCorr and combining them with
''' parallel-axis sums.
''' </summary>
Public Class CVerifiche
    Public WebPannel As CPannelliAnima
    Public SubPannel1 As CPannelliAnima
    Public SubPannel2 As CPannelliAnima
    Public SubPannel3 As CPannelliAnima
    Public TopFlangeSX As New CPannelliFlange
    Public TopFlangeDX As New CPannelliFlange
    Public BottomFlangeSX As New CPannelliFlange
    Public BottomFlangeDX As New CPannelliFlange
    'private 
    Private sZIsAlwaysTfCl1 As Boolean
    ''' <summary>
    ''' Total bottom and top flange widths; Inizializza sets each as the sum of the left and right
    ''' flange panel widths. VbfRd uses sZbinf for the flange shear contribution.
    ''' </summary>
    Private sZbinf As Double
    Private sZtinf As Double
    Private sZbsup As Double
    Private sZtsup As Double
    ''' <summary>
    ''' Web inclination in degrees. sZhwt and sZtwt are the web height times its cosine and the web
    ''' thickness divided by it, so at 60° a depth of 2000 gives sZhwt 1000 and a thickness of 12
    ''' gives sZtwt 24.
    ''' </summary>
    Private sZalfaw As Double
    Private sZhwr As Double
    Private sZtwr As Double
    Private sZhwt As Double
    Private sZtwt As Double
    ''' <summary>
    ''' Web ratio that ClasseW compares against its eps-scaled limits.
    ''' </summary>
    Private sZctrW As Double
    ''' <summary>
    ''' Heights compared with zpl: IsBfTesa tests against sZzabfmax and IsTfTesa against sZzatfmin.
    ''' ClasseW uses both to choose its case.
    ''' </summary>
    Private sZzabfmax As Double
    Private sZzatfmin As Double
    ''' <summary>
    ''' Material factors for the bottom flange, top flange and web. They multiply the class limits,
    ''' the shear buckling threshold, the 15ε stiffener strip widths and the 30ε flange width limit
    ''' in VbfRd.
    ''' </summary>
    Private sZEpsabf As Double
    Private sZEpsatf As Double
    Private sZEpsaw As Double
    ''' <summary>
    ''' Elastic modulus and Poisson ratio used by the stiffener, column and plate critical stresses.
    ''' </summary>
    Private sZEacc As Double
    Private sZvacc As Double
    ''' <summary>
    ''' Yield strengths for the bottom flange, top flange and web. The web value enters lambdaP,
    ''' lambdaC, lambdawsg and every shear resistance formula.
    ''' </summary>
    Private sZfyabf As Double
    Private sZfyatf As Double
    Private sZfyaw As Double
    ''' <summary>
    ''' Panel length between transverse stiffeners. It is the buckling length in the column stresses
    ''' and the a/hw ratio in Ktau and Ktausl.
    ''' </summary>
    Private sZa As Double
    Private sZIsWebStiffened As Boolean
    ''' <summary>
    ''' Longitudinal stiffener area, eccentricity, inertia and base width. Each rib property adds
    ''' these to the adjoining web strips.
    ''' </summary>
    Private sZAsl As Double
    Private sZesl As Double
    Private sZIsl As Double
    Private sZtbsl As Double
    ''' <summary>
    ''' Panel count of 1, 2 or 3, stored as a Double. Most web properties branch on it, and a value
    ''' outside 1–3 leaves those branches unmatched, so the properties return their default 0.
    ''' </summary>
    Public sZNPanel As Double
    ''' <summary>
    ''' sZeta multiplies the plastic shear resistance and sets the chiw plateau and the shear
    ''' buckling threshold. sZgammaM1 and sZgammaM0 divide the buckling and plastic resistances.
    ''' </summary>
    Private sZeta As Double
    Private sZgammaM1 As Double
    Private sZgammaM0 As Double
    ''' <summary>
    ''' When set, this switches chiw to the 1.37/(0.7+λ) curve once lambdawsg reaches 1.08.
    ''' </summary>
    Private sZIsRigidEndPost As Boolean
    Private sZIsBottomFlBox As Boolean
    Private sZRhoFlInfBox As Double

    ''' <summary>
    ''' Left and right flange widths copied from the flange objects. Each flange half is classified
    ''' from its own width less half the projected web thickness.
    ''' </summary>
    Private sZbsupSX As Double
    Private sZbsupDX As Double
    Private sZbinfSX As Double
    Private sZbinfDX As Double
    ''' <summary>
    ''' Declared without a type, so it holds the section id as an Object. It is passed on to
    ''' Service.ClonaCPannelliFlange.
    ''' </summary>
    Private sZIdSez
    Private MatGammaMf As Double

    ''' <summary>
    ''' Splits the web into panels. WebPannel is recreated on every call with the full width inphwr,
    ''' and sub-panels are created only when inph1 exceeds inptsup. The unprimed heights choose the
    ''' layout, while the "r" values set the widths. With inph2 below inptsup there are two
    ''' sub-panels, and with inph2 above inph1 there are three. Otherwise only WebPannel is
    ''' replaced, and sub-panels from an earlier call stay in place.
    ''' </summary>
    Public Sub Def_PannelliAnima(ByVal inph1 As Double, ByVal inph2 As Double, ByVal inptsup As Double, ByVal inph1r As Double, ByVal inph2r As Double, ByVal inptsupr As Double, ByVal inphwr As Double)
        WebPannel = New CPannelliAnima
        WebPannel.b = inphwr

        ' Two panels: inphwr 2000, inph1r 700 and inptsupr 40 give SubPannel1.b 660 and
        ' SubPannel2.b 1340, which together span the whole web.
        If inph1 > inptsup And inph2 < inptsup Then
            SubPannel1 = New CPannelliAnima
            SubPannel2 = New CPannelliAnima
            SubPannel1.b = inph1r - inptsupr
            SubPannel2.b = inphwr - (inph1r - inptsupr)
        End If

        ' Three panels: adding inph2r 1300 to the example above gives widths 660, 600 and 740,
        ' which again sum to 2000.
        If inph1 > inptsup And inph2 > inph1 Then
            SubPannel1 = New CPannelliAnima
            SubPannel2 = New CPannelliAnima
            SubPannel3 = New CPannelliAnima
            SubPannel1.b = inph1r - inptsupr
            SubPannel2.b = inph2r - inph1r
            SubPannel3.b = inphwr - (inph2r - inptsupr)
        End If
    End Sub
    ''' <summary>
    ''' Copies geometry, material and partial factors into the private sZ fields and derives the
    ''' projected web sizes and the total flange widths. Each flange argument supplies its b width
    ''' directly and is then handed to Service.ClonaCPannelliFlange. No cache is cleared here, so
    ''' ResetVariabiliCache must follow if results were read before.
    ''' </summary>
    Public Sub Inizializza(ByVal inp_IdSez As Integer, _
                           ByVal Inp_tsup As Double, _
                           ByVal Inp_tinf As Double, _
                           ByVal Inp_alfaw As Double, _
                           ByVal Inp_hwr As Double, _
                           ByVal Inp_twr As Double, _
                           ByVal Inp_ctrW As Double, _
                           ByVal Inp_zabfmax As Double, _
                           ByVal Inp_zatfmin As Double, _
                           ByVal Inp_Epsabf As Double, _
                           ByVal Inp_Epsatf As Double, _
                           ByVal Inp_Epsaw As Double, _
                           ByVal Inp_Eacc As Double, _
                           ByVal Inp_vacc As Double, _
                           ByVal Inp_fyabf As Double, _
                           ByVal Inp_fyatf As Double, _
                           ByVal Inp_fyaw As Double, _
                           ByVal Inp_a As Double, _
                           ByVal Inp_IsRigidEndPost As Boolean, _
                           ByVal Inp_Asl As Double, _
                           ByVal Inp_esl As Double, _
                           ByVal Inp_Isl As Double, _
                           ByVal Inp_NPanel As Integer, _
                           ByVal inp_tbsl As Double, _
                           ByVal inp_eta As Double, _
                           ByVal inp_gammaM1 As Double, _
                           ByVal inp_gammaM0 As Double, _
                           ByVal inp_IsAlwaysTfCl1 As Boolean, _
                           ByVal inp_TopFlangeSX As CPannelliFlange, _
                           ByVal inp_TopFlangeDX As CPannelliFlange, _
                           ByVal inp_BottomFlangeSX As CPannelliFlange, _
                           ByVal inp_BottomFlangeDX As CPannelliFlange)

        sZIdSez = inp_IdSez
        sZbsupSX = inp_TopFlangeSX.b
        sZbsupDX = inp_TopFlangeDX.b

        sZtsup = Inp_tsup

        sZbinfSX = inp_BottomFlangeSX.b
        sZbinfDX = inp_BottomFlangeDX.b

        sZtinf = Inp_tinf

        sZalfaw = Inp_alfaw
        sZhwr = Inp_hwr
        sZtwr = Inp_twr
        ' Degrees are converted to radians before the cosine. With alfaw 0, sZhwt equals sZhwr and
        ' sZtwt equals sZtwr.
        sZhwt = Inp_hwr * Math.Cos(Inp_alfaw * Math.PI / 180)
        sZtwt = Inp_twr / Math.Cos(Inp_alfaw * Math.PI / 180)
        ' Flange totals are left plus right, so two halves of 600 give 1200.
        sZbsup = sZbsupSX + sZbsupDX
        sZbinf = sZbinfSX + sZbinfDX
        sZctrW = Inp_ctrW
        sZzabfmax = Inp_zabfmax
        sZzatfmin = Inp_zatfmin
        sZEpsabf = Inp_Epsabf
        sZEpsatf = Inp_Epsatf
        sZEpsaw = Inp_Epsaw
        sZEacc = Inp_Eacc
        sZvacc = Inp_vacc

        sZfyatf = Inp_fyatf
        sZfyabf = Inp_fyabf
        sZfyaw = Inp_fyaw

        sZa = Inp_a
        sZIsRigidEndPost = Inp_IsRigidEndPost

        sZAsl = Inp_Asl
        sZesl = Inp_esl
        sZIsl = Inp_Isl
        sZtbsl = inp_tbsl

        ' The Integer count becomes a Double, so the comparisons with 1, 2 and 3 elsewhere stay
        ' exact.
        sZNPanel = Inp_NPanel

        sZeta = inp_eta
        sZgammaM1 = inp_gammaM1
        sZgammaM0 = inp_gammaM0
        sZIsAlwaysTfCl1 = inp_IsAlwaysTfCl1

        ' Each class-level flange object is handed, with its matching input and the section id, to
        ' Service.ClonaCPannelliFlange. Their IsInternal and betaSLU/betaSLE values are read later
        ' by the class and shear-lag checks.
        Service.ClonaCPannelliFlange(TopFlangeSX, inp_TopFlangeSX, sZIdSez)
        Service.ClonaCPannelliFlange(TopFlangeDX, inp_TopFlangeDX, sZIdSez)
        Service.ClonaCPannelliFlange(BottomFlangeSX, inp_BottomFlangeSX, sZIdSez)
        Service.ClonaCPannelliFlange(BottomFlangeDX, inp_BottomFlangeDX, sZIdSez)


    End Sub
    ''' <summary>
    ''' Writes the tension state and class of both flanges into the four flange objects. It reads
    ''' MEdtot and zpl through IsBfTesa and IsTfTesa, so those must be set before it is called.
    ''' </summary>
    Public Sub InizializzaClassiSottoFlange()

        ' IsBfTesa is a Double holding -1 or 0. Not turns -1 into 0 (False) and 0 into -1 (True),
        ' so a flange in tension gets IsCompressed False.
        BottomFlangeSX.IsCompressed = Not IsBfTesa
        BottomFlangeSX.Classe = ClasseBfSX
        BottomFlangeDX.IsCompressed = Not IsBfTesa
        BottomFlangeDX.Classe = ClasseBfDX
        TopFlangeSX.IsCompressed = Not IsTfTesa
        TopFlangeSX.Classe = ClasseTfSX
        TopFlangeDX.IsCompressed = Not IsTfTesa
        TopFlangeDX.Classe = ClasseTfDX
    End Sub

    Public Property IdSez As Integer
    Private cDescrizione As String
    Public Property Descrizione As String
        Get
            Return cDescrizione
        End Get
        Set(value As String)
            cDescrizione = value
        End Set
    End Property
    ''' <summary>
    ''' Load combination index. IsShearLag maps 0–3 to betaSLU and 4–15 to betaSLE.
    ''' </summary>
    Public Property IdComb As Integer
    'azioni di verifica
    Public ReadOnly Property IsSezScaricaFlex As Boolean
        Get
            ' Flexure counts as absent only when both the axial force and the moment are exactly
            ' zero. VbfRd and IsShearBendInteraction branch on this.
            If NEdtot = 0 And MEdtot = 0 Then
                IsSezScaricaFlex = True
            Else
                IsSezScaricaFlex = False
            End If
        End Get
    End Property
    Public ReadOnly Property IsSezScaricaShear As Boolean
        Get
            ' Shear counts as absent only when VEdtot is exactly zero.
            If VEdtot = 0 Then
                IsSezScaricaShear = True
            Else
                IsSezScaricaShear = False
            End If
        End Get
    End Property
    Private cNEdtot As Double
    Public Property NEdtot As Double
        Get
            Return cNEdtot
        End Get
        Set(value As Double)
            cNEdtot = value
        End Set
    End Property
    Private cMEdtot As Double
    Public Property MEdtot As Double
        Get
            Return cMEdtot
        End Get
        Set(value As Double)
            cMEdtot = value
        End Set
    End Property
    ''' <summary>
    ''' Equivalent moment that replaces MEdtot when Classe is above 2, in VbfRd and eta1sg.
    ''' </summary>
    Private cMEdtoteq As Double
    Public Property MEdtoteq As Double
        Get
            Return cMEdtoteq
        End Get
        Set(value As Double)
            cMEdtoteq = value
        End Set
    End Property
    Private cVEdtot As Double
    Public Property VEdtot As Double
        Get
            Return cVEdtot
        End Get
        Set(value As Double)
            cVEdtot = value
        End Set
    End Property
    Private cTEdtot As Double
    Public Property TEdtot As Double
        Get
            Return cTEdtot
        End Get
        Set(value As Double)
            cTEdtot = value
        End Set
    End Property

    'flessione globale
    Public Property Mpl As Double
    ''' <summary>
    ''' Mplf is the flange-only plastic moment. It is compared with the design moment in VbfRd and
    ''' divided by Mpl in the interaction checks.
    ''' </summary>
    Public Property Mplf As Double
    Public Property MplN0 As Double
    ''' <summary>
    ''' Plastic neutral axis heights. The backing field _zpl is read directly by alfa and ClasseW,
    ''' so a new zpl needs ResetVariabiliCache before alfa is read again.
    ''' </summary>
    Public Property zpl As Double
    Public Property zplf As Double
    Public Property zplN0 As Double

    ''' <summary>
    ''' Cache for alfa. A value of 0 means "not computed", so a true result of 0 is recomputed on
    ''' every read.
    ''' </summary>
    Private _alfa As Double = 0
    Public ReadOnly Property alfa As Double
        Get
            If _alfa = 0 Then
                ' For a positive moment, alfa is (zpl − tinf)/hwt: zpl 1540, sZtinf 40 and sZhwt
                ' 2000 give 0.75. Otherwise the complementary share is used, which is 0.25 for the
                ' same numbers.
                If cMEdtot > 0 Then            'in compressione elemento superiore
                    _alfa = (_zpl - sZtinf) / sZhwt
                Else
                    _alfa = (sZhwt + sZtinf - _zpl) / sZhwt
                End If
            End If
            Return _alfa
        End Get
    End Property
    ''' <summary>
    ''' Stress ratio set from outside. ClasseW reads its backing field _psi, and chkInteractVM
    ''' branches on its sign.
    ''' </summary>
    Public Property psi As Double
    ''' <summary>
    ''' Returns -1, which is True when converted, if the moment is negative and zpl is at or above
    ''' sZzabfmax; otherwise it returns 0. A zero MEdtot matches no branch and leaves the Double
    ''' default 0.
    ''' </summary>
    Public ReadOnly Property IsBfTesa As Double
        Get
            If cMEdtot < 0 And zpl >= sZzabfmax Then
                IsBfTesa = -1
            End If
            If cMEdtot < 0 And zpl < sZzabfmax Then
                IsBfTesa = 0
            End If
            If cMEdtot > 0 Then
                IsBfTesa = 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Counterpart for the top flange: -1 when the moment is positive and zpl is at or below
    ''' sZzatfmin, and 0 otherwise, including for a zero moment.
    ''' </summary>
    Public ReadOnly Property IsTfTesa As Double
        Get
            If cMEdtot > 0 And zpl <= sZzatfmin Then
                IsTfTesa = -1
            End If
            If cMEdtot > 0 And zpl > sZzatfmin Then
                IsTfTesa = 0
            End If
            If cMEdtot < 0 Then
                IsTfTesa = 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Classifies a flange part by its width-to-thickness ratio against eps-scaled limits. Internal
    ''' parts use 2b/t with limits 33, 38 and 42, outstands use b/t with limits 9, 10 and 14, and a
    ''' part not in compression is class 1. A NaN ratio, such as b and t both zero, matches no
    ''' branch, and the function ends returning Integer's default 0.
    ''' </summary>
    Private Function ClassificaFlangia(ByVal IsCompr As Boolean, ByVal b As Double, ByVal t As Double, ByVal eps As Double, ByVal IsInt As Boolean) As Integer
        If IsCompr = True Then
            If IsInt = True Then
                ' Internal example: b 200, t 20 and eps 1 give 2b/t = 20, which is within 33, so
                ' the part is class 1.
                Dim alphavar As Double = 2 * b / t
                If alphavar <= eps * 33 Then
                    Return 1
                ElseIf alphavar > eps * 33 And alphavar <= eps * 38 Then
                    Return 2
                ElseIf alphavar > eps * 38 And alphavar <= eps * 42 Then
                    Return 3
                ElseIf alphavar > eps * 42 Then
                    Return 4
                End If
            Else
                ' Outstand example: b 200, t 20 and eps 1 give b/t = 10, which is above 9 but
                ' within 10, so class 2. With eps 0.81 the limits become 7.29, 8.1 and 11.34, and
                ' the same part is class 3.
                Dim alphavar As Double = b / t
                If alphavar <= eps * 9 Then
                    Return 1
                ElseIf alphavar > eps * 9 And alphavar <= eps * 10 Then
                    Return 2
                ElseIf alphavar > eps * 10 And alphavar <= eps * 14 Then
                    Return 3
                ElseIf alphavar > eps * 14 Then
                    Return 4
                End If
            End If

        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' A top flange half is class 1 when sZIsAlwaysTfCl1 is set. Otherwise its half width less half
    ''' the projected web thickness is classified with the top flange thickness, as compressed
    ''' unless IsTfTesa reports tension.
    ''' </summary>
    Public ReadOnly Property ClasseTfSX As Integer
        Get
            If sZIsAlwaysTfCl1 = True Then
                Return 1
            Else
                ' For example, sZbsupSX 300 and sZtwt 20 give a classified width of 290.
                Return ClassificaFlangia(Not IsTfTesa, sZbsupSX - sZtwt / 2, sZtsup, sZEpsatf, TopFlangeSX.IsInternal)
            End If
        End Get
    End Property
    Public ReadOnly Property ClasseTfDX As Integer
        Get
            If sZIsAlwaysTfCl1 = True Then
                Return 1
            Else
                Return ClassificaFlangia(Not IsTfTesa, sZbsupDX - sZtwt / 2, sZtsup, sZEpsatf, TopFlangeDX.IsInternal)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Bottom flange halves have no class-1 override. They are classified like the top halves,
    ''' using the bottom flange thickness and sZEpsabf.
    ''' </summary>
    Public ReadOnly Property ClasseBfSX As Integer
        Get
            Return ClassificaFlangia(Not IsBfTesa, sZbinfSX - sZtwt / 2, sZtinf, sZEpsabf, BottomFlangeSX.IsInternal)
        End Get
    End Property
    Public ReadOnly Property ClasseBfDX As Integer
        Get
            Return ClassificaFlangia(Not IsBfTesa, sZbinfDX - sZtwt / 2, sZtinf, sZEpsabf, BottomFlangeDX.IsInternal)
        End Get
    End Property
    ''' <summary>
    ''' IIf evaluates both halves before choosing, then returns the larger class. The override
    ''' repeats the class-1 shortcut.
    ''' </summary>
    Public ReadOnly Property ClasseTf As Integer
        Get
            If sZIsAlwaysTfCl1 = True Then
                Return 1
            Else
                Return IIf(ClasseTfSX > ClasseTfDX, ClasseTfSX, ClasseTfDX)
            End If

        End Get
    End Property
    ''' <summary>
    ''' The combined bottom class is the larger of the two halves.
    ''' </summary>
    Public ReadOnly Property ClasseBf As Integer
        Get
            Return IIf(ClasseBfSX > ClasseBfDX, ClasseBfSX, ClasseBfDX)
        End Get
    End Property
    ''' <summary>
    ''' The web class starts at 4 and becomes 1 when zpl lies beyond the relevant flange limit for
    ''' the moment sign. For the four listed moment/zpl cases it is then graded with alfa, and with
    ''' psi if it is still not 1 or 2. It reads the backing fields _zpl and _psi and the cached
    ''' alfa.
    ''' </summary>
    Public ReadOnly Property ClasseW As Integer
        Get

            Dim CW As Integer = 4
            ' A zero or negative moment with zpl at or above sZzatfmin, or a zero or positive
            ' moment with zpl at or below sZzabfmax, gives class 1 directly.
            If cMEdtot <= 0 And _zpl >= sZzatfmin Then
                CW = 1
            End If
            If cMEdtot >= 0 And _zpl <= sZzabfmax Then
                CW = 1
            End If

            ' And binds tighter than Or, so this condition is four separate moment/zpl cases. A
            ' matching case can still change a class set above; for a zero moment, for example,
            ' both blocks can apply.
            If cMEdtot <= 0 And _zpl >= sZzabfmax And _zpl < sZzatfmin Or _
               cMEdtot >= 0 And _zpl > sZzabfmax And _zpl <= sZzatfmin Or _
               cMEdtot >= 0 And _zpl > sZzatfmin Or _
               cMEdtot <= 0 And _zpl < sZzabfmax Then
                ' Above alfa 0.5 the limits are 396ε/(13α−1) and 456ε/(13α−1): with ε 1 and α 0.6
                ' these are 58.2 and 67.1, so a ratio of 60 is class 2. At or below 0.5 the limits
                ' are 36ε/α and 41.5ε/α, which are 72 and 83 at α 0.5.
                If alfa > 0.5 Then
                    If sZctrW <= 396 * sZEpsaw / (13 * alfa - 1) Then CW = 1
                    If sZctrW > 396 * sZEpsaw / (13 * alfa - 1) And sZctrW <= 456 * sZEpsaw / (13 * alfa - 1) Then CW = 2
                Else
                    If sZctrW <= 36 * sZEpsaw / alfa Then CW = 1
                    If sZctrW > 36 * sZEpsaw / alfa And sZctrW <= 41.5 * sZEpsaw / alfa Then CW = 2
                End If

                ' Class 3 or 4 follows from psi. Above −1 the limit is 42ε/(0.67+0.33ψ), which is
                ' 62.7 at ψ 0. At or below −1 it is 62ε(1−ψ)√(−ψ), which is 124 at ψ −1.
                If Not CW = 1 And Not CW = 2 Then
                    If _psi > -1 Then
                        If sZctrW <= 42 * sZEpsaw / (0.67 + 0.33 * _psi) Then
                            CW = 3
                        Else
                            CW = 4
                        End If
                    Else
                        If sZctrW <= 62 * sZEpsaw * (1 - _psi) * (-_psi) ^ 0.5 Then
                            CW = 3
                        Else
                            CW = 4
                        End If
                    End If
                End If

            End If
            ClasseW = CW
        End Get
    End Property
    Private _Classe As Integer = 0
    ''' <summary>
    ''' Section class is the Max of the four flange halves and the web, kept in _Classe until
    ''' ResetVariabiliCache runs. It selects the class-dependent branches in VbfRd, eta1, eta1sg and
    ''' chkInteractVM.
    ''' </summary>
    Public ReadOnly Property Classe As Integer
        Get
            If _Classe = 0 Then _Classe = Max({ClasseTfSX, ClasseTfDX, ClasseBfSX, ClasseBfDX, ClasseW})
            Return _Classe
        End Get
    End Property

    'sezione ridotta area primo pannello sup
    Private _Acedgesup As Double = 0
    ''' <summary>
    ''' Area of the upper edge strip of the reduced web: the selected panel's bcsup times sZtwr,
    ''' cached while non-zero. The panel is chosen from the count and from the signs and order of
    ''' the sub-panels' Sigmainf. zAcedgesup, AcEffedgesup and zAcEffedgesup repeat the same
    ''' selection, so all four must change together.
    ''' </summary>
    Public ReadOnly Property Acedgesup As Double
        Get
            If _Acedgesup = 0 Then
                If sZNPanel = 1 Then
                    _Acedgesup = WebPannel.bcsup * sZtwr
                End If
                If sZNPanel = 2 Then
                    ' With two panels, SubPannel1's strip is used unless SubPannel1.Sigmainf
                    ' exceeds SubPannel2's and is non-negative; in that case SubPannel2 provides
                    ' it.
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        If SubPannel1.Sigmainf < 0 Then
                            _Acedgesup = SubPannel1.bcsup * sZtwr
                        Else
                            _Acedgesup = SubPannel2.bcsup * sZtwr
                        End If
                    Else
                        _Acedgesup = SubPannel1.bcsup * sZtwr
                    End If
                End If
                ' With three panels, the four sign combinations of SubPannel1 and SubPannel2
                ' Sigmainf are tested separately. When both are non-negative, the larger stress
                ' decides between SubPannel3 and SubPannel1.
                If sZNPanel = 3 Then
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                        _Acedgesup = SubPannel1.bcsup * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                        _Acedgesup = SubPannel2.bcsup * sZtwr
                    End If
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                        _Acedgesup = SubPannel1.bcsup * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                        If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                            _Acedgesup = SubPannel3.bcsup * sZtwr
                        Else
                            _Acedgesup = SubPannel1.bcsup * sZtwr
                        End If
                    End If
                End If
            End If
            Return _Acedgesup
        End Get
    End Property
    ''' <summary>
    ''' Own second moment of a web strip of height A/t. A 3000 and t 10 give a height of 300 and
    ''' 10·300³/12 = 22,500,000. The other Jc and JcEff properties use the same form.
    ''' </summary>
    Public ReadOnly Property Jcedgesup As Double
        Get
            Jcedgesup = 1 / 12 * (Acedgesup / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    ''' <summary>
    ''' Centroid height of the upper edge strip: the lengths of the panel parts below it are stacked
    ''' from zCorr, then half of the strip's own bcsup is added. It is not cached.
    ''' </summary>
    Public ReadOnly Property zAcedgesup As Double
        Get
            If sZNPanel = 1 Then
                zAcedgesup = WebPannel.bcinf + WebPannel.bcsup / 2 + zCorr
            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                    If SubPannel1.Sigmainf < 0 Then
                        ' For example, SubPannel2 parts of 500 and 300, SubPannel1.bcinf 200,
                        ' SubPannel1.bcsup 400 and zCorr 40 place the centroid at
                        ' 500+300+200+200+40 = 1240.
                        zAcedgesup = SubPannel2.bcinf + SubPannel2.bcsup + SubPannel1.bcinf + SubPannel1.bcsup / 2 + zCorr
                    Else
                        zAcedgesup = SubPannel2.bcinf + SubPannel2.bcsup / 2 + zCorr
                    End If
                Else
                    zAcedgesup = SubPannel2.bcinf + SubPannel2.bcsup + SubPannel1.bcinf + SubPannel1.bcsup / 2 + zCorr
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    zAcedgesup = SubPannel3.bcinf + SubPannel3.bcsup + SubPannel2.bcinf + SubPannel2.bcsup + SubPannel1.bcinf + SubPannel1.bcsup / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    zAcedgesup = SubPannel3.bcinf + SubPannel3.bcsup + SubPannel2.bcinf + SubPannel2.bcsup / 2 + zCorr
                End If
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    zAcedgesup = SubPannel2.bcinf + SubPannel2.bcsup + SubPannel1.bcinf + SubPannel1.bcsup / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        zAcedgesup = SubPannel3.bcinf + SubPannel3.bcsup / 2 + zCorr
                    Else
                        zAcedgesup = SubPannel1.bcinf + SubPannel1.bcsup / 2 + zCorr
                    End If
                End If
            End If
        End Get
    End Property

    'sezione ridotta area di tutte le alette intere 12
    Private _Ac12 As Double = 0
    ''' <summary>
    ''' Web strip around the first stiffener: SubPannel1's bcinf part plus SubPannel2's bcsup part,
    ''' times sZtwr. It exists only when SubPannel1.Sigmainf is negative and is 0 for one panel.
    ''' Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property Ac12 As Double
        Get
            If _Ac12 = 0 Then
                If sZNPanel = 1 Then
                    _Ac12 = 0
                End If
                If sZNPanel = 2 Or sZNPanel = 3 Then
                    If SubPannel1.Sigmainf < 0 Then
                        _Ac12 = SubPannel1.bcinf * sZtwr + SubPannel2.bcsup * sZtwr
                    Else
                        _Ac12 = 0
                    End If
                End If
            End If
            Return _Ac12
        End Get
    End Property
    Public ReadOnly Property Jc12 As Double
        Get
            Jc12 = 1 / 12 * (Ac12 / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the Ac12 strip. SubPannel2.bcinf lies below it, plus all of SubPannel3 when
    ''' there are three panels. The strip's centre sits half of SubPannel2.bcsup + SubPannel1.bcinf
    ''' higher.
    ''' </summary>
    Public ReadOnly Property zAc12 As Double
        Get
            If sZNPanel = 1 Then
                zAc12 = 0
            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf < 0 Then
                    zAc12 = SubPannel2.bcinf + (SubPannel2.bcsup + SubPannel1.bcinf) / 2 + zCorr
                Else
                    zAc12 = 0
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    zAc12 = SubPannel3.bcinf + SubPannel3.bcsup + SubPannel2.bcinf + (SubPannel2.bcsup + SubPannel1.bcinf) / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    zAc12 = 0
                End If
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    zAc12 = SubPannel2.bcinf + (SubPannel2.bcsup + SubPannel1.bcinf) / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    zAc12 = 0
                End If
            End If
        End Get
    End Property

    'ASL rib1 del pannello SP1 (della parte tesa)
    Public ReadOnly Property Aslrib1 As Double
        Get
            ' Area of the first stiffener together with its web strip, Ac12 + sZAsl, when
            ' SubPannel1.Sigmainf is negative; otherwise 0.
            If sZNPanel = 1 Then
                Aslrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    Aslrib1 = Ac12 + sZAsl
                Else
                    Aslrib1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Stiffener area with web strips limited on each side to 15εt or half the adjoining panel,
    ''' plus the base width. For example, ε 0.81, t 12, SubPannel1.b 400, SubPannel2.b 250 and
    ''' sZtbsl 20 give (145.8 + 125 + 20)·12 = 3489.6, plus sZAsl. Unlike Aslrib1, it does not
    ''' depend on the stress sign.
    ''' </summary>
    Public ReadOnly Property Aslrib1_15eps As Double
        Get
            If sZNPanel = 1 Then
                Aslrib1_15eps = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                Aslrib1_15eps = (Min({15 * sZEpsaw * sZtwr, SubPannel1.b / 2}) + Min({15 * sZEpsaw * sZtwr, SubPannel2.b / 2}) + sZtbsl) * sZtwr + sZAsl
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same 15ε construction around the second stiffener, between SubPannel2 and SubPannel3, used
    ''' for three panels.
    ''' </summary>
    Public ReadOnly Property Aslrib2_15eps As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                Aslrib2_15eps = 0
            End If
            If sZNPanel = 3 Then
                Aslrib2_15eps = (Min({15 * sZEpsaw * sZtwr, SubPannel2.b / 2}) + Min({15 * sZEpsaw * sZtwr, SubPannel3.b / 2}) + sZtbsl) * sZtwr + sZAsl
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shift of the combined centroid from the web strip towards the stiffener, sZAsl·sZesl over
    ''' the combined area: for example, 2000·100/5000 = 40. It is 0 when SubPannel1.Sigmainf is not
    ''' negative.
    ''' </summary>
    Public ReadOnly Property eslrib1 As Double
        Get
            If sZNPanel = 1 Then
                eslrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    eslrib1 = sZAsl * sZesl / Aslrib1
                Else
                    eslrib1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Centroid shift for the 15ε section. The area is tested for being positive before it is used
    ''' as a divisor.
    ''' </summary>
    Public ReadOnly Property eslrib1_15eps As Double
        Get
            If sZNPanel = 1 Then
                eslrib1_15eps = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If Aslrib1_15eps > 0 Then
                    eslrib1_15eps = sZAsl * sZesl / Aslrib1_15eps
                Else
                    eslrib1_15eps = 0
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property eslrib2_15eps As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                eslrib2_15eps = 0
            End If
            If sZNPanel = 3 Then
                If Aslrib2_15eps > 0 Then
                    eslrib2_15eps = sZAsl * sZesl / Aslrib2_15eps
                Else
                    eslrib2_15eps = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Inertia of the stiffener and its web strip about their common centroid by parallel axes:
    ''' sZIsl, plus sZAsl·(sZesl − e)², plus the strip's t³/12 times its width, plus Ac12·e². With e
    ''' 40, sZesl 100, sZAsl 2000 and Ac12 3000, the transfer terms are 7.2e6 and 4.8e6.
    ''' </summary>
    Public ReadOnly Property Islrib1 As Double
        Get
            If sZNPanel = 1 Then
                Islrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    Islrib1 = sZIsl _
                            + sZAsl * (sZesl - eslrib1) ^ 2 _
                            + 1 / 12 * sZtwr ^ 3 * (SubPannel1.bcinf + SubPannel2.bcsup) _
                            + Ac12 * eslrib1 ^ 2
                Else
                    Islrib1 = 0
                End If
            End If
        End Get
    End Property
    Private _IslribTot_15eps As Double = 0
    ''' <summary>
    ''' Total stiffener inertia over the 15ε widths: the first stiffener for two panels, both
    ''' stiffeners for three. Ktau and Ktausl read it. ResetVariabiliCache does not clear this
    ''' cache, so it keeps its first non-zero value for the object's life.
    ''' </summary>
    Public ReadOnly Property IslribTot_15eps As Double
        Get
            If _IslribTot_15eps = 0 Then
                If sZNPanel = 1 Then
                    _IslribTot_15eps = 0
                End If
                If sZNPanel = 2 Or sZNPanel = 3 Then
                    ' Strip width of the first stiffener: 15εt or half the panel on each side,
                    ' plus sZtbsl, as in Aslrib1_15eps.
                    Dim tmp15eps1 As Double = Min({15 * sZEpsaw * sZtwr, SubPannel1.b / 2}) + Min({15 * sZEpsaw * sZtwr, SubPannel2.b / 2}) + sZtbsl

                    _IslribTot_15eps = sZIsl _
                                    + sZAsl * (sZesl - eslrib1_15eps) ^ 2 _
                                    + 1 / 12 * sZtwr ^ 3 * tmp15eps1 _
                                    + sZtwr * tmp15eps1 * eslrib1_15eps ^ 2

                    ' The second stiffener adds its own term, built from the SubPannel2 and
                    ' SubPannel3 widths.
                    If sZNPanel = 3 Then
                        Dim tmp15eps2 As Double = Min({15 * sZEpsaw * sZtwr, SubPannel2.b / 2}) + Min({15 * sZEpsaw * sZtwr, SubPannel3.b / 2}) + sZtbsl

                        _IslribTot_15eps = _IslribTot_15eps + (sZIsl _
                                        + sZAsl * (sZesl - eslrib2_15eps) ^ 2 _
                                        + 1 / 12 * sZtwr ^ 3 * tmp15eps2 _
                                        + sZtwr * tmp15eps2 * eslrib2_15eps ^ 2)
                    End If
                End If
            End If
            Return _IslribTot_15eps
        End Get
    End Property

    'sezione ridotta area delle alette intere 23
    Private _Ac23 As Double = 0
    ''' <summary>
    ''' Web strip around the second stiffener, SubPannel2.bcinf plus SubPannel3.bcsup times sZtwr.
    ''' It exists for three panels when SubPannel2.Sigmainf is negative. Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property Ac23 As Double
        Get
            If _Ac23 = 0 Then
                If sZNPanel = 1 Or sZNPanel = 2 Then
                    _Ac23 = 0
                End If
                If sZNPanel = 3 Then
                    If SubPannel2.Sigmainf < 0 Then
                        _Ac23 = SubPannel2.bcinf * sZtwr + SubPannel3.bcsup * sZtwr
                    Else
                        _Ac23 = 0
                    End If
                End If
            End If
            Return _Ac23
        End Get
    End Property
    Public ReadOnly Property Jc23 As Double
        Get
            Jc23 = 1 / 12 * (Ac23 / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    ''' <summary>
    ''' Centroid of Ac23: SubPannel3.bcinf is stacked from zCorr, plus half the strip length.
    ''' </summary>
    Public ReadOnly Property zAc23 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                zAc23 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    zAc23 = SubPannel3.bcinf + (SubPannel2.bcinf + SubPannel3.bcsup) / 2 + zCorr
                Else
                    zAc23 = 0
                End If
            End If
        End Get
    End Property
    'ASL rib2 pannello SP2
    Public ReadOnly Property Aslrib2 As Double
        Get
            ' Second stiffener with its strip, Ac23 + sZAsl, under the same three-panel and sign
            ' condition as Ac23.
            If sZNPanel = 1 Or sZNPanel = 2 Then
                Aslrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    Aslrib2 = Ac23 + sZAsl
                Else
                    Aslrib2 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Centroid shift for the second stiffener, computed like eslrib1.
    ''' </summary>
    Public ReadOnly Property eslrib2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                eslrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    eslrib2 = sZAsl * sZesl / Aslrib2
                Else
                    eslrib2 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Inertia of the second stiffener with its strip, using the same parallel-axis sum as Islrib1.
    ''' </summary>
    Public ReadOnly Property Islrib2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                Islrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    Islrib2 = sZIsl _
                      + sZAsl * (sZesl - eslrib2) ^ 2 _
                      + 1 / 12 * sZtwr ^ 3 * (SubPannel2.bcinf + SubPannel3.bcsup) _
                      + Ac23 * eslrib2 ^ 2
                Else
                    Islrib2 = 0
                End If
            End If
        End Get
    End Property
    'ass lumped
    Public ReadOnly Property AslLumped As Double
        Get
            ' Lumped area is the sum of both rib areas; a rib that does not apply contributes 0.
            AslLumped = Aslrib1 + Aslrib2
        End Get
    End Property
    ''' <summary>
    ''' Area-weighted centroid shift of the two ribs. Areas 5000 and 4000 with shifts 40 and 50 give
    ''' 400000/9000 ≈ 44.4. It is 0 when the lumped area is not positive.
    ''' </summary>
    Public ReadOnly Property eslLumped As Double
        Get
            If sZNPanel = 1 Then
                eslLumped = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If AslLumped > 0 Then
                    eslLumped = (Aslrib1 * eslrib1 + Aslrib2 * eslrib2) / AslLumped
                Else
                    eslLumped = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Lumped inertia: each rib's own inertia plus its area times its squared distance from the
    ''' lumped centroid.
    ''' </summary>
    Public ReadOnly Property IslLumped As Double
        Get
            IslLumped = Islrib1 + Aslrib1 * (eslrib1 - eslLumped) ^ 2 + Islrib2 + Aslrib2 * (eslrib2 - eslLumped) ^ 2

        End Get
    End Property
    'sezione ridotta area ultimo pannello inf
    Private _Acedgeinf As Double = 0
    ''' <summary>
    ''' Area of the lower edge strip: the selected panel's bcinf part times sZtwr, chosen with sign
    ''' tests matching those of Acedgesup. Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property Acedgeinf As Double
        Get
            If _Acedgeinf = 0 Then
                If sZNPanel = 1 Then
                    _Acedgeinf = WebPannel.bcinf * sZtwr
                End If
                If sZNPanel = 2 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        _Acedgeinf = SubPannel2.bcinf * sZtwr
                    Else
                        If SubPannel1.Sigmainf < 0 Then
                            _Acedgeinf = SubPannel2.bcinf * sZtwr
                        Else
                            _Acedgeinf = SubPannel1.bcinf * sZtwr
                        End If
                    End If
                End If
                If sZNPanel = 3 Then
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                        _Acedgeinf = SubPannel3.bcinf * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                        _Acedgeinf = SubPannel3.bcinf * sZtwr
                    End If
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                        _Acedgeinf = SubPannel2.bcinf * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                        If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                            _Acedgeinf = SubPannel3.bcinf * sZtwr
                        Else
                            _Acedgeinf = SubPannel1.bcinf * sZtwr
                        End If
                    End If
                End If
            End If
            Return _Acedgeinf
        End Get
    End Property
    Public ReadOnly Property Jcedgeinf As Double
        Get
            Jcedgeinf = 1 / 12 * (Acedgeinf / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the lower edge strip, half of its bcinf above zCorr. The exception is the
    ''' two-panel case using SubPannel1's strip, where SubPannel2.bc lies below it.
    ''' </summary>
    Public ReadOnly Property zAcedgeinf As Double
        Get
            If sZNPanel = 1 Then
                zAcedgeinf = WebPannel.bcinf / 2 + zCorr
            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                    zAcedgeinf = SubPannel2.bcinf / 2 + zCorr
                Else
                    If SubPannel1.Sigmainf < 0 Then
                        zAcedgeinf = SubPannel2.bcinf / 2 + zCorr
                    Else
                        zAcedgeinf = SubPannel2.bc + SubPannel1.bcinf / 2 + zCorr
                    End If
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    zAcedgeinf = SubPannel3.bcinf / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    zAcedgeinf = SubPannel3.bcinf / 2 + zCorr
                End If
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    zAcedgeinf = SubPannel2.bcinf / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        zAcedgeinf = SubPannel3.bcinf / 2 + zCorr
                    Else
                        zAcedgeinf = SubPannel1.bcinf / 2 + zCorr
                    End If
                End If
            End If
        End Get
    End Property
    'Sezione efficace lembo superiore
    Private _AcEffedgesup As Double = 0
    ''' <summary>
    ''' Effective counterpart of Acedgesup, using bcsupeff with the same panel selection.
    ''' </summary>
    Public ReadOnly Property AcEffedgesup As Double
        Get
            If _AcEffedgesup = 0 Then
                If sZNPanel = 1 Then
                    _AcEffedgesup = WebPannel.bcsupeff * sZtwr
                End If
                If sZNPanel = 2 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        If SubPannel1.Sigmainf < 0 Then
                            _AcEffedgesup = SubPannel1.bcsupeff * sZtwr
                        Else
                            _AcEffedgesup = SubPannel2.bcsupeff * sZtwr
                        End If
                    Else
                        _AcEffedgesup = SubPannel1.bcsupeff * sZtwr
                    End If
                End If
                If sZNPanel = 3 Then
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                        _AcEffedgesup = SubPannel1.bcsupeff * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                        _AcEffedgesup = SubPannel2.bcsupeff * sZtwr
                    End If
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                        _AcEffedgesup = SubPannel1.bcsupeff * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                        If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                            _AcEffedgesup = SubPannel3.bcsupeff * sZtwr
                        Else
                            _AcEffedgesup = SubPannel1.bcsupeff * sZtwr
                        End If
                    End If
                End If
            End If
            Return _AcEffedgesup
        End Get
    End Property

    ''' <summary>
    ''' Own inertia of the effective upper strip, whose height is AcEffedgesup/sZtwr.
    ''' </summary>
    Public ReadOnly Property JcEffedgesup As Double
        Get
            JcEffedgesup = 1 / 12 * (AcEffedgesup / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    'Sezione efficace intere 12
    Private _AcEff12 As Double = 0
    ''' <summary>
    ''' Effective strip around the first stiffener, built from bcinfeff and bcsupeff under the same
    ''' conditions as Ac12. Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property AcEff12 As Double
        Get
            If _AcEff12 = 0 Then
                If sZNPanel = 1 Then
                    _AcEff12 = 0
                End If
                If sZNPanel = 2 Or sZNPanel = 3 Then
                    If SubPannel1.Sigmainf < 0 Then
                        _AcEff12 = SubPannel1.bcinfeff * sZtwr + SubPannel2.bcsupeff * sZtwr
                    Else
                        _AcEff12 = 0
                    End If
                End If
            End If
            Return _AcEff12
        End Get
    End Property
    Public ReadOnly Property JcEff12 As Double
        Get
            JcEff12 = 1 / 12 * (AcEff12 / sZtwr) ^ 3 * sZtwr
        End Get
    End Property

    'ASL rib1 pannello SP1 (della parte tesa)
    Public ReadOnly Property AslEffrib1 As Double
        Get
            ' Effective first-rib area, AcEff12 + sZAsl, used by betaAcC and eslEffrib1.
            If sZNPanel = 1 Then
                AslEffrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    AslEffrib1 = AcEff12 + sZAsl
                Else
                    AslEffrib1 = 0
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Effective first-stiffener strip scaled by rhoc for the ADep section; 0 for one panel.
    ''' </summary>
    Public ReadOnly Property AcEff12Dep As Double
        Get
            If sZNPanel = 1 Then
                AcEff12Dep = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                AcEff12Dep = AcEff12 * rhoc
            End If
        End Get
    End Property
    ''' <summary>
    ''' Effective second-stiffener strip scaled by rhoc, for three panels.
    ''' </summary>
    Public ReadOnly Property AcEff23Dep As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                AcEff23Dep = 0
            End If
            If sZNPanel = 3 Then
                AcEff23Dep = AcEff23 * rhoc
            End If
        End Get
    End Property
    ''' <summary>
    ''' Own inertia of the effective strip, scaled by rhoc in the same way.
    ''' </summary>
    Public ReadOnly Property JcEff12Dep As Double
        Get
            If sZNPanel = 1 Then
                JcEff12Dep = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                JcEff12Dep = JcEff12 * rhoc
            End If
        End Get
    End Property
    Public ReadOnly Property JcEff23Dep As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                JcEff23Dep = 0
            End If
            If sZNPanel = 3 Then
                JcEff23Dep = JcEff23 * rhoc
            End If
        End Get
    End Property
    Private _ADep As Double = 0
    ''' <summary>
    ''' Section with the stiffener strips reduced by rhoc while the edge strips stay unreduced.
    ''' Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property ADep As Double
        Get
            If _ADep = 0 Then
                _ADep = AcEffedgesup + AcEff12Dep + AcEff23Dep + AcEffedgeinf
            End If
            Return _ADep
        End Get
    End Property
    Private _zADep As Double = 0
    ''' <summary>
    ''' Centroid of the ADep areas, 0 when ADep is 0. It is cached, so new stresses need
    ''' ResetVariabiliCache first.
    ''' </summary>
    Public ReadOnly Property zADep As Double
        Get
            If _zADep = 0 Then
                If ADep <> 0 Then
                    _zADep = (AcEffedgesup * zAcEffedgesup + AcEff12Dep * zAcEff12 + AcEff23Dep * zAcEff23 + AcEffedgeinf * zAcEffedgeinf) / ADep
                Else
                    _zADep = 0
                End If

            End If
            Return _zADep
        End Get
    End Property
    Private _JDep As Double = 0
    ''' <summary>
    ''' Inertia of the ADep section about zADep: the own inertias plus area·distance² for the four
    ''' strips.
    ''' </summary>
    Public ReadOnly Property JDep As Double
        Get
            If _JDep = 0 Then
                _JDep = JcEffedgesup + JcEff12Dep + JcEff23Dep + JcEffedgeinf + AcEffedgesup * (zAcEffedgesup - zADep) ^ 2 + AcEff12Dep * (zAcEff12 - zADep) ^ 2 + AcEff23Dep * (zAcEff23 - zADep) ^ 2 + AcEffedgeinf * (zAcEffedgeinf - zADep) ^ 2
            End If
            Return _JDep
        End Get
    End Property
    ''' <summary>
    ''' Centroid shift for the effective first rib, sZAsl·sZesl/AslEffrib1.
    ''' </summary>
    Public ReadOnly Property eslEffrib1 As Double
        Get
            If sZNPanel = 1 Then
                eslEffrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    eslEffrib1 = sZAsl * sZesl / AslEffrib1
                Else
                    eslEffrib1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Effective first-rib inertia, with the same parallel-axis terms as Islrib1 but effective
    ''' strip widths.
    ''' </summary>
    Public ReadOnly Property IslEffrib1 As Double
        Get
            If sZNPanel = 1 Then
                IslEffrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    IslEffrib1 = sZIsl _
                               + sZAsl * (sZesl - eslEffrib1) ^ 2 _
                               + 1 / 12 * sZtwr ^ 3 * (SubPannel1.bcinfeff + SubPannel2.bcsupeff) _
                               + AcEff12 * eslEffrib1 ^ 2
                Else
                    IslEffrib1 = 0
                End If
            End If
        End Get
    End Property
    'Sezione efficace area delle alette rib 23
    Private _AcEff23 As Double = 0
    ''' <summary>
    ''' Effective strip around the second stiffener, built from SubPannel2.bcinfeff and
    ''' SubPannel3.bcsupeff. Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property AcEff23 As Double
        Get
            If _AcEff23 = 0 Then
                If sZNPanel = 1 Or sZNPanel = 2 Then
                    _AcEff23 = 0
                End If
                If sZNPanel = 3 Then
                    If SubPannel2.Sigmainf < 0 Then
                        _AcEff23 = SubPannel2.bcinfeff * sZtwr + SubPannel3.bcsupeff * sZtwr
                    Else
                        _AcEff23 = 0
                    End If
                End If
            End If
            Return _AcEff23
        End Get
    End Property
    Public ReadOnly Property JcEff23 As Double
        Get
            JcEff23 = 1 / 12 * (AcEff23 / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    'ASL rib2 pannello SP2 (della parte tesa)
    Public ReadOnly Property AslEffrib2 As Double
        Get
            ' Effective second-rib area, AcEff23 + sZAsl, under the same condition as Aslrib2.
            If sZNPanel = 1 Or sZNPanel = 2 Then
                AslEffrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    AslEffrib2 = AcEff23 + sZAsl
                Else
                    AslEffrib2 = 0
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property eslEffrib2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                eslEffrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    eslEffrib2 = sZAsl * sZesl / AslEffrib2
                Else
                    eslEffrib2 = 0
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property IslEffrib2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                IslEffrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    IslEffrib2 = sZIsl _
                         + sZAsl * (sZesl - eslEffrib2) ^ 2 _
                         + 1 / 12 * sZtwr ^ 3 * (SubPannel2.bcinfeff + SubPannel3.bcsupeff) _
                         + AcEff23 * eslEffrib2 ^ 2
                Else
                    IslEffrib2 = 0
                End If
            End If
        End Get
    End Property
    'ass lumped
    Public ReadOnly Property AslEffLumped As Double
        Get
            ' Sum of the effective rib areas.
            AslEffLumped = AslEffrib1 + AslEffrib2
        End Get
    End Property
    ''' <summary>
    ''' Distance used for the lumped stiffener. It is SubPannel2.b for two panels. For three panels
    ''' with both SubPannel1 and SubPannel2 Sigmainf negative, it is the stress·area weighted mean
    ''' of b2+b3 and b3. Other three-panel cases leave it 0.
    ''' </summary>
    Public ReadOnly Property b2lumped As Double
        Get
            If sZNPanel = 1 Then
                b2lumped = 0
            End If
            If sZNPanel = 2 Then
                b2lumped = SubPannel2.b
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    Dim tmp13 As Double = SubPannel1.Sigmainf * Aslrib1
                    Dim tmp23 As Double = SubPannel2.Sigmainf * Aslrib2
                    Dim b13 As Double = SubPannel2.b + SubPannel3.b
                    Dim b23 As Double = SubPannel3.b
                    ' For example, Sigmainf −100 with Aslrib1 5000 and −50 with Aslrib2 4000, plus
                    ' b2 600 and b3 740, give (−500000·1340 − 200000·740)/(−700000) ≈ 1168.6.
                    b2lumped = (tmp13 * b13 + tmp23 * b23) / (tmp13 + tmp23)
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Complement of b2lumped over the web depth: 2000 − 1168.6 = 831.4 in the example. When
    ''' b2lumped is 0 it equals sZhwr.
    ''' </summary>
    Public ReadOnly Property b1lumped As Double
        Get
            If sZNPanel = 1 Then
                b1lumped = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                b1lumped = sZhwr - b2lumped
            End If
        End Get
    End Property
    ''' <summary>
    ''' Area-weighted centroid shift of the effective ribs, 0 when their total area is not positive.
    ''' </summary>
    Public ReadOnly Property eslEffLumped As Double
        Get
            If sZNPanel = 1 Then
                eslEffLumped = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If AslEffLumped > 0 Then
                    eslEffLumped = (AslEffrib1 * eslEffrib1 + AslEffrib2 * eslEffrib2) / AslEffLumped
                Else
                    eslEffLumped = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Effective lumped inertia, composed the same way as IslLumped.
    ''' </summary>
    Public ReadOnly Property IslEffLumped As Double
        Get
            IslEffLumped = IslEffrib1 + AslEffrib1 * (eslEffrib1 - eslEffLumped) ^ 2 + IslEffrib2 + AslEffrib2 * (eslEffrib2 - eslEffLumped) ^ 2
        End Get
    End Property
    'Sezione efficace area ultimo pannello inferiore
    Private _AcEffedgeinf As Double = 0
    ''' <summary>
    ''' Effective lower edge strip from bcinfeff, with the same panel choice as Acedgeinf. Cached
    ''' while non-zero.
    ''' </summary>
    Public ReadOnly Property AcEffedgeinf As Double
        Get
            If _AcEffedgeinf = 0 Then
                If sZNPanel = 1 Then
                    _AcEffedgeinf = WebPannel.bcinfeff * sZtwr
                End If
                If sZNPanel = 2 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        _AcEffedgeinf = SubPannel2.bcinfeff * sZtwr
                    Else
                        If SubPannel1.Sigmainf < 0 Then
                            _AcEffedgeinf = SubPannel2.bcinfeff * sZtwr
                        Else
                            _AcEffedgeinf = SubPannel1.bcinfeff * sZtwr
                        End If
                    End If
                End If
                If sZNPanel = 3 Then
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                        _AcEffedgeinf = SubPannel3.bcinfeff * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                        _AcEffedgeinf = SubPannel3.bcinfeff * sZtwr
                    End If
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                        _AcEffedgeinf = SubPannel2.bcinfeff * sZtwr
                    End If
                    If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                        If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                            _AcEffedgeinf = SubPannel3.bcinfeff * sZtwr
                        Else
                            _AcEffedgeinf = SubPannel1.bcinfeff * sZtwr
                        End If
                    End If
                End If
            End If
            Return _AcEffedgeinf
        End Get
    End Property
    Public ReadOnly Property JcEffedgeinf As Double
        Get
            JcEffedgeinf = 1 / 12 * (AcEffedgeinf / sZtwr) ^ 3 * sZtwr
        End Get
    End Property
    'regole generali per il calcolo della sigmacr
    'netl caso di 3 panelli
    'SP1 tesa e sp2 tesa 
    'SubPanel1 è il pannello tra lembo sup e intermedio della sezione ridotta privata delle gobbe
    'subpanel 2 e subpanel3 sono il pannello inf e il pannello sup riassunti nella sezione lumped
    'pertanto
    'tmp1 rappresenta il momento risultate nel caso di condizione duale e devo quantificarlo tmp1=subpannel1.sigmainf*Aslrib1
    'tmp2 rappresenta il momento risultate subpanel2.sigmainf*Aslrib2
    'B13=subpanel2.b+subpanel3.b
    'B23=subpanel3.b
    'e rappresenta il braccio del momento lumped (misurato rispetto 'asse della sezione del subpannello 1)
    'bcr1cond=(tmp1*b13+tmp2*b23)/(tmp1+tmp2)
    'b2cr1cond=zg(lumped)-esl(lumped)
    '    
    '
    'SP1 tesa e sp2 compressa 
    '45° sotto,
    'sempre 3 panelli
    'sp1  b2=subpannel2.b(compresso)+subpannel3.b
    'tmpcr2=bcr2-bcr2eff+subpannel3.bcinfeff(nb. normalmente b3=sezione efficace)
    'bcr2eff=bcr1eff…con: bcr1eff=bcr1-|spannel1.sigmainf|*Aslrib1*Es/Acc
    'sp2  b2+b3=subpannel2.b(compresso)+subpannel3.b
    'tmpcr3=bcr3-bcr3eff(per intendersi tutta la sezione efficace)
    '    
    '
    '
    'SP1 compressa e sp2 tesa 45° sotto,
    'sempre 3 panelli
    'sp1 b2=subpannel1.b+subpannel2.b
    'tmpcr2=bcr2-bcr2eff+subpannel3.bcinfeff(nb. normalmente b3=sez effic)
    'bcr2eff=bcr1eff…con: bcr1eff=bcr1-|spannel2.sigmainf|*Aslrib1*Acc/Aslrib1
    'sp2  b2+b3=subpannel2.b(compresso)+subpannel3.b
    'tmpcr3=bcr3-bcr3eff(per intendersi tutta la sezione efficace)
    '
    'SP2 tesa e sp3 tesa: la trattazione non varia
    'SP2 tesa e sp3 compresso
    'trattare come pannello compresso,con la sigmacr2 tracciata in analisi di stabilità
    'SP2 4-5-6-7-8-9)non serve scrivere nulla la predisposizione generale uasata in calcolo per il caso di 2 pannelli vale per tutti i casi qui analizzati, compreso il caso degli SP3
    Private _zCorr As Double = 0
    ''' <summary>
    ''' Height from which the panel stacking starts; it is added to the strip centroid heights and
    ''' cached while non-zero.
    ''' </summary>
    Public ReadOnly Property zCorr As Double
        Get
            If _zCorr = 0 Then
                ' If the web's top stress is below its bottom stress, the offset is sZhwt −
                ' WebPannel.bc·cos(alfaw) + sZtinf, for example 2000 − 1200 + 40 = 840 at alfaw 0.
                ' Otherwise it is sZtinf.
                If WebPannel.Sigmasup < WebPannel.Sigmainf Then
                    _zCorr = sZhwt - WebPannel.bc * Math.Cos(sZalfaw * Math.PI / 180) + sZtinf
                Else
                    _zCorr = sZtinf
                End If
            End If
            Return _zCorr
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the effective upper strip. FiForo is added between the lower effective part and
    ''' the upper one, and in the multi-panel cases the full bc of the panels below is stacked
    ''' first.
    ''' </summary>
    Public ReadOnly Property zAcEffedgesup As Double
        Get
            If sZNPanel = 1 Then
                zAcEffedgesup = WebPannel.bcinfeff + WebPannel.FiForo + WebPannel.bcsupeff / 2 + zCorr
            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                    If SubPannel1.Sigmainf < 0 Then
                        zAcEffedgesup = SubPannel2.bc + SubPannel1.bcinfeff + SubPannel1.FiForo + SubPannel1.bcsupeff / 2 + zCorr
                    Else
                        zAcEffedgesup = SubPannel2.bcinfeff + SubPannel2.FiForo + SubPannel2.bcsupeff / 2 + zCorr
                    End If
                Else
                    zAcEffedgesup = SubPannel2.bc + SubPannel1.bcinfeff + SubPannel1.FiForo + SubPannel1.bcsupeff / 2 + zCorr
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    zAcEffedgesup = SubPannel3.bc + SubPannel2.bc + SubPannel1.bcinfeff + SubPannel1.FiForo + SubPannel1.bcsupeff / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    zAcEffedgesup = SubPannel3.bc + SubPannel2.bcinfeff + SubPannel2.FiForo + SubPannel2.bcsupeff / 2 + zCorr
                End If
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    zAcEffedgesup = SubPannel2.bc + SubPannel1.bcinfeff + SubPannel1.FiForo + SubPannel1.bcsupeff / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        zAcEffedgesup = SubPannel3.bcinfeff + SubPannel3.bcsupeff / 2 + zCorr
                    Else
                        zAcEffedgesup = SubPannel1.bcinfeff + SubPannel1.bcsupeff / 2 + zCorr
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the effective first-stiffener strip, built like zAc12 but with effective parts
    ''' and FiForo.
    ''' </summary>
    Public ReadOnly Property zAcEff12 As Double
        Get
            If sZNPanel = 1 Then
                zAcEff12 = 0
            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf < 0 Then
                    zAcEff12 = SubPannel2.bcinfeff + SubPannel2.FiForo + (SubPannel2.bcsupeff + SubPannel1.bcinfeff) / 2 + zCorr
                Else
                    zAcEff12 = 0
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    zAcEff12 = SubPannel3.bc + SubPannel2.bcinfeff + SubPannel2.FiForo + (SubPannel2.bcsupeff + SubPannel1.bcinfeff) / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    zAcEff12 = 0
                End If
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    zAcEff12 = SubPannel2.bcinfeff + SubPannel2.FiForo + (SubPannel2.bcsupeff + SubPannel1.bcinfeff) / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    zAcEff12 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the effective second-stiffener strip, above SubPannel3.bcinfeff and FiForo.
    ''' </summary>
    Public ReadOnly Property zAcEff23 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                zAcEff23 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    zAcEff23 = SubPannel3.bcinfeff + SubPannel3.FiForo + (SubPannel2.bcinfeff + SubPannel3.bcsupeff) / 2 + zCorr
                Else
                    zAcEff23 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the effective lower strip, half of its bcinfeff above zCorr. In the two-panel
    ''' case using SubPannel1's strip, SubPannel2.bc lies below it.
    ''' </summary>
    Public ReadOnly Property zAcEffedgeinf As Double
        Get
            If sZNPanel = 1 Then
                zAcEffedgeinf = WebPannel.bcinfeff / 2 + zCorr
            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                    zAcEffedgeinf = SubPannel2.bcinfeff / 2 + zCorr
                Else
                    If SubPannel1.Sigmainf < 0 Then
                        zAcEffedgeinf = SubPannel2.bcinfeff / 2 + zCorr
                    Else
                        zAcEffedgeinf = (SubPannel2.bc + SubPannel1.bcinfeff / 2) + zCorr
                    End If
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    zAcEffedgeinf = SubPannel3.bcinfeff / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    zAcEffedgeinf = SubPannel3.bcinfeff / 2 + zCorr
                End If
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    zAcEffedgeinf = SubPannel2.bcinfeff / 2 + zCorr
                End If
                If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    If SubPannel1.Sigmainf > SubPannel2.Sigmainf Then
                        zAcEffedgeinf = SubPannel3.bcinfeff / 2 + zCorr
                    Else
                        zAcEffedgeinf = SubPannel1.bcinfeff / 2 + zCorr
                    End If
                End If
            End If
        End Get
    End Property
    'Instabilità
    'parte di verifica di stabilità
    'derivante da eq. Winter semplificata
    Public ReadOnly Property acrib1 As Double
        Get
            ' Critical length of the first rib, 4.33·(Islrib1·b1²b2²/(b1+b2)/t³)^0.25. SigmacrSlP1
            ' switches formula when sZa reaches it. It is 0 unless SubPannel1.Sigmainf is
            ' negative.
            If sZNPanel = 1 Then
                acrib1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    acrib1 = 4.33 * ((Islrib1 * (SubPannel1.b ^ 2 * SubPannel2.b ^ 2) / (SubPannel1.b + SubPannel2.b)) / (sZtwr ^ 3)) ^ 0.25
                Else
                    acrib1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Critical length of the lumped stiffener, the same form with IslLumped, b1lumped and
    ''' b2lumped, and sZhwr in place of b1+b2. It applies to three panels with both Sigmainf
    ''' negative.
    ''' </summary>
    Public ReadOnly Property acribLumped As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                acribLumped = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    acribLumped = 4.33 * ((IslLumped * (b1lumped ^ 2 * b2lumped ^ 2) / (sZhwr)) / (sZtwr ^ 3)) ^ 0.25
                Else
                    acribLumped = 0
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Elastic critical stress of the first stiffener. When sZa is at or beyond acrib1, the
    ''' length-independent form 1.05·E/A·√(I·t³(b1+b2))/(b1·b2) is used. Shorter panels use a column
    ''' term π²EI/(A·a²) plus a plate-support term that grows with a².
    ''' </summary>
    Public ReadOnly Property SigmacrSlP1 As Double
        Get
            If sZNPanel = 1 Then
                SigmacrSlP1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    If sZa >= acrib1 Then
                        SigmacrSlP1 = 1.05 * sZEacc / Aslrib1 * Math.Sqrt(Islrib1 * sZtwr ^ 3 * (SubPannel1.b + SubPannel2.b)) / (SubPannel1.b * SubPannel2.b)
                    Else
                        SigmacrSlP1 = (Math.PI ^ 2 * sZEacc * Islrib1 / Aslrib1) / (sZa ^ 2) + (sZEacc * sZtwr ^ 3 * (SubPannel1.b + SubPannel2.b) * (sZa ^ 2)) / (39.47841760435743 * (1 - sZvacc ^ 2) * Aslrib1 * SubPannel1.b ^ 2 * SubPannel2.b ^ 2)
                    End If
                Else
                    SigmacrSlP1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Lumped critical stress. For two panels it is SigmacrSlP1. For three it uses the lumped rib
    ''' when both sub-panel Sigmainf are negative, otherwise the single rib whose panel has a
    ''' negative Sigmainf, and 0 when neither does.
    ''' </summary>
    Public ReadOnly Property SigmacrSlLumped As Double
        Get
            If sZNPanel = 1 Then
                SigmacrSlLumped = 0
            End If
            If sZNPanel = 2 Then
                SigmacrSlLumped = SigmacrSlP1
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    If sZa >= acribLumped Then
                        SigmacrSlLumped = 1.05 * sZEacc / AslLumped * Math.Sqrt(IslLumped * sZtwr ^ 3 * sZhwr) / (b2lumped * b1lumped)
                    Else
                        SigmacrSlLumped = (Math.PI ^ 2 * sZEacc * IslLumped / AslLumped) / (sZa ^ 2) + (sZEacc * sZtwr ^ 3 * sZhwr * (sZa ^ 2)) / (39.47841760435743 * (1 - sZvacc ^ 2) * AslLumped * b1lumped ^ 2 * b2lumped ^ 2)
                    End If
                Else
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                        SigmacrSlLumped = SigmacrSlP1
                    Else
                        If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                            SigmacrSlLumped = SigmacrSlP2
                        Else
                            SigmacrSlLumped = 0
                        End If
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Extrapolates the lumped stress to the plate edge with WebPannel.bc/(WebPannel.bc − d). d is
    ''' b1lumped or b2lumped, chosen by SubPannel1's stress gradient, and a zero denominator gives
    ''' 0. The single-rib sign cases reuse SigmacrpP1 or SigmacrpP2, and the both-non-negative case
    ''' stays 0.
    ''' </summary>
    Public ReadOnly Property SigmacrpPLumped As Double
        Get
            If sZNPanel = 1 Then
                SigmacrpPLumped = 0
            End If
            If sZNPanel = 2 Then
                SigmacrpPLumped = SigmacrpP1
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    If SubPannel1.Sigmasup < SubPannel1.Sigmainf Then
                        If WebPannel.bc - b1lumped <> 0 Then
                            SigmacrpPLumped = SigmacrSlLumped * WebPannel.bc / (WebPannel.bc - b1lumped)
                        Else
                            SigmacrpPLumped = 0
                        End If
                    Else
                        If WebPannel.bc - b2lumped <> 0 Then
                            SigmacrpPLumped = SigmacrSlLumped * WebPannel.bc / (WebPannel.bc - b2lumped)
                        Else
                            SigmacrpPLumped = 0
                        End If

                    End If
                Else
                    If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                        SigmacrpPLumped = SigmacrpP1
                    Else
                        If SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                            SigmacrpPLumped = SigmacrpP2
                        End If
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' First-rib stress extrapolated to the edge with WebPannel.bc/(WebPannel.bc − d). d is
    ''' SubPannel1.b when that panel's top stress is below its bottom stress, otherwise the width of
    ''' the panels below it. For example, σ 150, bc 1200 and d 300 give 200.
    ''' </summary>
    Public ReadOnly Property SigmacrpP1 As Double
        Get

            If sZNPanel = 1 Then
                SigmacrpP1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmasup < SubPannel1.Sigmainf Then
                    If WebPannel.bc - SubPannel1.b <> 0 Then
                        SigmacrpP1 = SigmacrSlP1 * WebPannel.bc / (WebPannel.bc - SubPannel1.b)
                    Else
                        SigmacrpP1 = 0
                    End If
                Else
                    If sZNPanel = 2 Then
                        If WebPannel.bc - SubPannel2.b <> 0 Then
                            SigmacrpP1 = SigmacrSlP1 * WebPannel.bc / (WebPannel.bc - SubPannel2.b)
                        Else
                            SigmacrpP1 = 0
                        End If
                    End If
                    If sZNPanel = 3 Then
                        If WebPannel.bc - (SubPannel2.b + SubPannel3.b) <> 0 Then
                            SigmacrpP1 = SigmacrSlP1 * WebPannel.bc / (WebPannel.bc - (SubPannel2.b + SubPannel3.b))
                        Else
                            SigmacrpP1 = 0
                        End If
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Critical length of the second rib, computed like acrib1 with SubPannel2 and SubPannel3.
    ''' </summary>
    Public ReadOnly Property acrib2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                acrib2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    acrib2 = 4.33 * ((Islrib2 * (SubPannel2.b ^ 2 * SubPannel3.b ^ 2) / (SubPannel2.b + SubPannel3.b)) / (sZtwr ^ 3)) ^ 0.25
                Else
                    acrib2 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Critical stress of the second rib, computed like SigmacrSlP1 with Aslrib2, Islrib2, b2 and
    ''' b3.
    ''' </summary>
    Public ReadOnly Property SigmacrSlP2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                SigmacrSlP2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    If sZa >= acrib2 Then
                        SigmacrSlP2 = 1.05 * sZEacc / Aslrib2 * Math.Sqrt(Islrib2 * sZtwr ^ 3 * (SubPannel2.b + SubPannel3.b)) / (SubPannel2.b * SubPannel3.b)
                    Else
                        SigmacrSlP2 = (Math.PI ^ 2 * sZEacc * Islrib2 / Aslrib2) / (sZa ^ 2) + (sZEacc * sZtwr ^ 3 * (SubPannel2.b + SubPannel3.b) * (sZa ^ 2)) / (39.47841760435743 * (1 - sZvacc ^ 2) * Aslrib2 * SubPannel2.b ^ 2 * SubPannel3.b ^ 2)
                    End If
                Else
                    SigmacrSlP2 = 0
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Second-rib stress extrapolated with WebPannel.bc over WebPannel.bc less either
    ''' SubPannel1.b+SubPannel2.b or SubPannel3.b, chosen by SubPannel2's stress gradient.
    ''' </summary>
    Public ReadOnly Property SigmacrpP2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                SigmacrpP2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmasup < SubPannel2.Sigmainf Then
                    If WebPannel.bc - (SubPannel1.b + SubPannel2.b) <> 0 Then
                        SigmacrpP2 = SigmacrSlP2 * WebPannel.bc / (WebPannel.bc - (SubPannel1.b + SubPannel2.b))
                    Else
                        SigmacrpP2 = 0
                    End If


                Else
                    If WebPannel.bc - SubPannel3.b <> 0 Then
                        SigmacrpP2 = SigmacrSlP2 * WebPannel.bc / (WebPannel.bc - SubPannel3.b)
                    Else
                        SigmacrpP2 = 0
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Column-like stress of the first rib, π²E·Islrib1/(Aslrib1·a²), without plate support.
    ''' </summary>
    Public ReadOnly Property SigmacrSlC1 As Double
        Get
            If sZNPanel = 1 Then
                SigmacrSlC1 = 0
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 Then
                    SigmacrSlC1 = (Math.PI ^ 2 * sZEacc * Islrib1 / Aslrib1) / (sZa ^ 2)
                Else
                    SigmacrSlC1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Column-like stress of the second rib, computed the same way.
    ''' </summary>
    Public ReadOnly Property SigmacrSlC2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                SigmacrSlC2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmainf < 0 Then
                    SigmacrSlC2 = (Math.PI ^ 2 * sZEacc * Islrib2 / Aslrib2) / (sZa ^ 2)
                Else
                    SigmacrSlC2 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' First-rib column stress extrapolated with WebPannel.bc/(WebPannel.bc − d). For two panels d
    ''' follows the web's stress gradient; for three panels it applies only when SubPannel1's top
    ''' stress is below its bottom stress. With two panels and equal web stresses neither branch
    ''' runs, so it stays 0.
    ''' </summary>
    Public ReadOnly Property SigmacrcC1 As Double
        Get
            If sZNPanel = 1 Then
                SigmacrcC1 = 0
            End If
            If sZNPanel = 2 Then
                If WebPannel.Sigmainf < WebPannel.Sigmasup Then
                    If WebPannel.bc - SubPannel2.b <> 0 Then
                        SigmacrcC1 = SigmacrSlC1 * WebPannel.bc / (WebPannel.bc - SubPannel2.b)
                    Else
                        SigmacrcC1 = 0
                    End If

                End If
                If WebPannel.Sigmasup < WebPannel.Sigmainf Then
                    If WebPannel.bc - SubPannel1.b <> 0 Then
                        SigmacrcC1 = SigmacrSlC1 * WebPannel.bc / (WebPannel.bc - SubPannel1.b)
                    Else
                        SigmacrcC1 = 0
                    End If
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmasup < SubPannel1.Sigmainf Then
                    If WebPannel.bc - SubPannel1.b <> 0 Then
                        SigmacrcC1 = SigmacrSlC1 * WebPannel.bc / (WebPannel.bc - SubPannel1.b)
                    Else
                        SigmacrcC1 = 0
                    End If
                Else
                    SigmacrcC1 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Second-rib column stress extrapolated by WebPannel.bc/(WebPannel.bc − SubPannel3.b) when
    ''' SubPannel2's top stress exceeds its bottom stress; otherwise 0.
    ''' </summary>
    Public ReadOnly Property SigmacrcC2 As Double
        Get
            If sZNPanel = 1 Or sZNPanel = 2 Then
                SigmacrcC2 = 0
            End If
            If sZNPanel = 3 Then
                If SubPannel2.Sigmasup > SubPannel2.Sigmainf Then
                    If WebPannel.bc - SubPannel3.b <> 0 Then
                        SigmacrcC2 = SigmacrSlC2 * WebPannel.bc / (WebPannel.bc - SubPannel3.b)
                    Else
                        SigmacrcC2 = 0
                    End If
                Else
                    SigmacrcC2 = 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Imperfection factor for column buckling. It is 0.21 when no rib column stress applies;
    ''' otherwise 0.49 + 0.09·e/i, with i = √(I/A) and e the larger of the two distances from the
    ''' rib centroid, floored at 0.21. For example, I/A 2500 (i 50) and e 60 give 0.598. With three
    ''' panels and both SigmacrcC1 and SigmacrcC2 non-zero, no branch runs and it stays 0.
    ''' </summary>
    Public ReadOnly Property alfae As Double
        Get
            If sZNPanel = 1 Then
                alfae = 0.21
            End If
            If sZNPanel = 2 Then
                If Not SigmacrcC1 = 0 Then
                    ' maxtmp is declared As Object, so the product below is late-bound.
                    Dim maxtmp As Object = Max({Math.Abs(eslrib1), Math.Abs(eslrib1 - sZesl)})

                    alfae = 0.49 + 0.09 / Math.Sqrt(Islrib1 / Aslrib1) * maxtmp

                    If alfae < 0.21 Then alfae = 0.21
                Else
                    alfae = 0.21
                End If
            End If

            If sZNPanel = 3 Then
                Dim maxtmp As Object
                If Not SigmacrcC1 = 0 And SigmacrcC2 = 0 Then
                    maxtmp = Max({Math.Abs(eslrib1), Math.Abs(eslrib1 - sZesl)})
                    alfae = 0.49 + 0.09 / Math.Sqrt(Islrib1 / Aslrib1) * maxtmp
                    If alfae < 0.21 Then alfae = 0.21
                ElseIf SigmacrcC1 = 0 And Not SigmacrcC2 = 0 Then
                    maxtmp = Max({Math.Abs(eslrib2), Math.Abs(eslrib2 - sZesl)})
                    alfae = 0.49 + 0.09 / Math.Sqrt(Islrib2 / Aslrib2) * maxtmp
                    If alfae < 0.21 Then alfae = 0.21
                ElseIf SigmacrcC1 = 0 And SigmacrcC2 = 0 Then
                    alfae = 0.21
                End If

            End If
        End Get
    End Property

    ''' <summary>
    ''' Plate-like critical stress. For one panel in tension, 1e300 drives lambdaP to about 0 and
    ''' rhoP to 1. Otherwise the web panel's own value is used, or, with stiffeners, the smallest
    ''' extrapolated rib stress that applies to the sign case.
    ''' </summary>
    Public ReadOnly Property SigmacrPlate As Double
        Get
            If sZNPanel = 1 Then
                If WebPannel.IsInTrazione = True Then
                    SigmacrPlate = 1.0E+300
                Else
                    SigmacrPlate = WebPannel.SigmacrPlate
                End If

            End If
            If sZNPanel = 2 Then
                If SubPannel1.Sigmainf < 0 Then
                    SigmacrPlate = Min({SigmacrpP1, SigmacrpPLumped})
                Else
                    SigmacrPlate = WebPannel.SigmacrPlate
                End If
            End If
            If sZNPanel = 3 Then
                If SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf < 0 Then
                    SigmacrPlate = Min({SigmacrpP1, SigmacrpP2, SigmacrpPLumped})
                ElseIf SubPannel1.Sigmainf < 0 And SubPannel2.Sigmainf >= 0 Then
                    SigmacrPlate = SigmacrpP1
                ElseIf SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf < 0 Then
                    SigmacrPlate = SigmacrpP2
                ElseIf SubPannel1.Sigmainf >= 0 And SubPannel2.Sigmainf >= 0 Then
                    SigmacrPlate = WebPannel.SigmacrPlate
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Column-like critical stress: the larger extrapolated rib column stress or, when both are 0,
    ''' the unstiffened strip value π²Et²/(12(1−ν²)a²).
    ''' </summary>
    Public ReadOnly Property SigmacrColumn As Double
        Get
            If SigmacrcC1 = 0 And SigmacrcC2 = 0 Then
                SigmacrColumn = (Math.PI ^ 2 * sZEacc * sZtwr ^ 2) / (12 * (1 - sZvacc ^ 2) * sZa ^ 2)
            Else
                SigmacrColumn = Max({SigmacrcC1, SigmacrcC2})
            End If
        End Get
    End Property
    ''' <summary>
    ''' Interpolates between column and plate behaviour with the weight csi·(2 − csi). σp 300 and σc
    ''' 200 give csi 0.5, a weight of 0.75, and 0.75·100 + 200 = 275.
    ''' </summary>
    Public ReadOnly Property SigmaCr As Double
        Get
            SigmaCr = (csi * (2 - csi)) * (SigmacrPlate - SigmacrColumn) + SigmacrColumn
        End Get
    End Property


    'CARATTERISTICHE SEZIONE RIDOTTA GLOBALE
    Private _Actot As Double = 0
    ''' <summary>
    ''' Total reduced web area from the four strips, cached while non-zero.
    ''' </summary>
    Public ReadOnly Property Actot As Double
        Get
            If _Actot = 0 Then
                _Actot = Acedgesup + Ac12 + Ac23 + Acedgeinf
            End If
            Return _Actot
        End Get
    End Property
    ''' <summary>
    ''' Centroid of the reduced web, 0 for zero area.
    ''' </summary>
    Public ReadOnly Property zActot As Double
        Get
            If Actot <> 0 Then
                zActot = (Acedgesup * zAcedgesup + Ac12 * zAc12 + Ac23 * zAc23 + Acedgeinf * zAcedgeinf) / Actot
            Else
                zActot = 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Inertia of the reduced web about zActot by parallel axes.
    ''' </summary>
    Public ReadOnly Property Jctot As Double
        Get
            Jctot = Jcedgesup _
              + Jc12 _
              + Jc23 _
              + Jcedgeinf _
              + Acedgesup * (zAcedgesup - zActot) ^ 2 _
              + Ac12 * (zAc12 - zActot) ^ 2 _
              + Ac23 * (zAc23 - zActot) ^ 2 _
              + Acedgeinf * (zAcedgeinf - zActot) ^ 2

        End Get
    End Property

    ''' <summary>
    ''' Gross stiffened area for betaAcP: both stiffener strips plus sZAsl for each strip that has
    ''' area. IIf returns an Object, so the sum is late-bound.
    ''' </summary>
    Public ReadOnly Property Ac As Double
        Get

            Ac = (Ac12 + Ac23) + IIf(Ac12 > 0, 1, 0) * sZAsl + IIf(Ac23 > 0, 1, 0) * sZAsl
        End Get
    End Property


    'CARATTERISTICHE SEZIONE EFFICACE GLOBALI
    Public ReadOnly Property AcEfftot As Double
        Get
            ' Effective web area, summed fresh on each read.
            AcEfftot = AcEffedgesup + AcEff12 + AcEff23 + AcEffedgeinf
        End Get
    End Property
    ''' <summary>
    ''' Effective centroid, 0 for zero area.
    ''' </summary>
    Public ReadOnly Property zAcEfftot As Double
        Get
            If AcEfftot <> 0 Then
                zAcEfftot = (AcEffedgesup * zAcEffedgesup + AcEff12 * zAcEff12 + AcEff23 * zAcEff23 + AcEffedgeinf * zAcEffedgeinf) / AcEfftot
            Else
                zAcEfftot = 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Effective inertia about zAcEfftot by parallel axes.
    ''' </summary>
    Public ReadOnly Property JcEfftot As Double
        Get
            JcEfftot = JcEffedgesup _
              + JcEff12 _
              + JcEff23 _
              + JcEffedgeinf _
              + AcEffedgesup * (zAcEffedgesup - zAcEfftot) ^ 2 _
              + AcEff12 * (zAcEff12 - zAcEfftot) ^ 2 _
              + AcEff23 * (zAcEff23 - zAcEfftot) ^ 2 _
              + AcEffedgeinf * (zAcEffedgeinf - zAcEfftot) ^ 2
        End Get
    End Property


    ''' <summary>
    ''' Effective counterpart of Ac. The stiffener areas are added when the gross strips Ac12 and
    ''' Ac23 are non-zero, not when the effective strips are.
    ''' </summary>
    Public ReadOnly Property AcEffloc As Double
        Get
            AcEffloc = (AcEff12 + AcEff23) + IIf(Ac12 > 0, 1, 0) * sZAsl + IIf(Ac23 > 0, 1, 0) * sZAsl
        End Get
    End Property
    ''' <summary>
    ''' Area ratio for plate slenderness: 1 for one panel or when both extrapolated rib stresses are
    ''' 0, otherwise AcEffloc/Ac.
    ''' </summary>
    Public ReadOnly Property betaAcP As Double
        Get
            'oppure SUB PANNELLO 1 senza somma del panneello lumped,(altrimenti 
            If sZNPanel = 1 Then
                betaAcP = 1
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                If SigmacrpP1 = 0 And SigmacrpP2 = 0 Then
                    betaAcP = 1
                Else
                    betaAcP = AcEffloc / Ac
                End If
            End If

        End Get
    End Property
    ''' <summary>
    ''' Area ratio for column slenderness from the governing rib: the first rib for two panels or
    ''' when SigmacrcC1 is non-zero, otherwise the second. It is 1 when the gross rib area is 0.
    ''' </summary>
    Public ReadOnly Property betaAcC As Double
        Get
            If sZNPanel = 1 Then
                betaAcC = 1
            End If
            If sZNPanel = 2 Then
                If Aslrib1 > 0 Then
                    betaAcC = AslEffrib1 / Aslrib1
                Else
                    betaAcC = 1
                End If

            End If
            If sZNPanel = 3 Then
                If Not SigmacrcC1 = 0 Then
                    If Aslrib1 > 0 Then
                        betaAcC = AslEffrib1 / Aslrib1
                    Else
                        betaAcC = 1
                    End If
                Else
                    If Aslrib2 > 0 Then
                        betaAcC = AslEffrib2 / Aslrib2
                    Else
                        betaAcC = 1
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Plate slenderness √(βA·fy/σcr,p). It is left at 0 when SigmacrPlate is 0.
    ''' </summary>
    Public ReadOnly Property lambdaP As Double
        Get
            If Not SigmacrPlate = 0 Then
                lambdaP = Math.Sqrt(betaAcP * sZfyaw / SigmacrPlate)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Column slenderness √(βA·fy/σcr,c). It is left at 0 when SigmacrColumn is 0.
    ''' </summary>
    Public ReadOnly Property lambdaC As Double
        Get
            If Not SigmacrColumn = 0 Then
                lambdaC = Math.Sqrt((betaAcC * sZfyaw) / SigmacrColumn)
            End If

        End Get
    End Property

    ''' <summary>
    ''' Plate reduction: 1 up to a slenderness of 0.673, then (λ − 0.055(3+ψ))/λ² with 3+ψ floored
    ''' at 0 and the result capped at 1. λ 1 and ψ 1 give 0.78.
    ''' </summary>
    Public ReadOnly Property rhoP As Double
        Get

            If lambdaP <= 0.673 Then
                rhoP = 1
            Else
                rhoP = (lambdaP - (0.055 * IIf((3 + WebPannel.psi) < 0, 0, 3 + WebPannel.psi))) / lambdaP ^ 2
                If rhoP > 1 Then rhoP = 1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Column reduction from the buckling curve with alfae. λ 1 and alfae 0.49 give Φ 1.196 and χ ≈
    ''' 0.540. At λ 0 the formula gives just over 1, which is capped.
    ''' </summary>
    Public ReadOnly Property chiC As Double
        Get
            Dim Phi As Double = 0.5 * (1 + alfae * (lambdaC - 0.2) + lambdaC ^ 2)
            chiC = 1 / (Phi + Math.Sqrt(Phi ^ 2 - lambdaC ^ 2))
            If chiC > 1 Then chiC = 1
        End Get
    End Property
    ''' <summary>
    ''' Interpolation weight σcr,p/σcr,c − 1, clamped to 0–1: 0 means column-like behaviour and 1
    ''' plate-like.
    ''' </summary>
    Public ReadOnly Property csi As Double
        Get
            csi = SigmacrPlate / SigmacrColumn - 1
            If csi < 0 Then csi = 0
            If csi > 1 Then csi = 1
        End Get
    End Property
    ''' <summary>
    ''' Final reduction blending rhoP and chiC with csi·(2 − csi). rhoP 0.78, chiC 0.54 and csi 0.5
    ''' give 0.24·0.75 + 0.54 = 0.72. It scales the stiffener strips in the Dep properties.
    ''' </summary>
    Public ReadOnly Property rhoc As Double
        Get
            rhoc = (rhoP - chiC) * csi * (2 - csi) + chiC
        End Get
    End Property


    'verifica di resistenza per l'interazione con il taglio (dal libro)
    'sezione ridotta associata al centroide plastico della sezione effegttiva
    Private _DeltaArea As Double = 0
    ''' <summary>
    ''' Area difference ADep − Actot, which is negative when the rhoc-reduced section is smaller.
    ''' Cached while non-zero.
    ''' </summary>
    Public ReadOnly Property DeltaArea As Double
        Get
            If _DeltaArea = 0 Then
                _DeltaArea = -(Actot - ADep)
            End If
            Return _DeltaArea
        End Get
    End Property
    Private _zDeltaArea As Double = 0
    ''' <summary>
    ''' Centroid of the removed area, (Actot·zActot − ADep·zADep)/(Actot − ADep). 20000 at 1000 and
    ''' 15000 at 1100 give 700. The guard reads the field _DeltaArea, so this returns 0 until
    ''' DeltaArea has been read.
    ''' </summary>
    Public ReadOnly Property zDeltaArea As Double
        Get
            If _zDeltaArea = 0 Then
                If _DeltaArea <> 0 Then
                    _zDeltaArea = (Actot * zActot - ADep * zADep) / (-DeltaArea)
                Else
                    _zDeltaArea = 0
                End If
            End If
            Return _zDeltaArea
        End Get
    End Property
    Private _JDeltaArea As Double = 0
    ''' <summary>
    ''' Inertia of the removed area about zDeltaArea: the reduced section's inertia minus the ADep
    ''' section's, both shifted to zDeltaArea, with the sign flipped.
    ''' </summary>
    Public ReadOnly Property JDeltaArea As Double
        Get
            If _JDeltaArea = 0 Then
                _JDeltaArea = -(Jctot + Actot * (zActot - zDeltaArea) ^ 2 - (JDep + ADep * (zADep - zDeltaArea) ^ 2))
            End If
            Return _JDeltaArea
        End Get
    End Property

    Private _ITConvergenzaTrovata As Integer
    ''' <summary>
    ''' Iteration index set from outside.
    ''' </summary>
    Public Property ITConvergenzaTrovata As Integer
        Get
            Return _ITConvergenzaTrovata
        End Get
        Set(value As Integer)
            _ITConvergenzaTrovata = value
        End Set
    End Property
    ''' <summary>
    ''' Default indexed property over 31 residuals, indices 0–30; other indices throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private _ErrPsi(30) As Double
    Default Public Property ErrPsi(i As Integer) As Double
        Get
            Return _ErrPsi(i)
        End Get
        Set(value As Double)
            _ErrPsi(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Zeroes the cached fields listed below so that the next reads recompute from the current
    ''' panels, zpl and actions; _IslribTot_15eps is not among them. Call it after changing
    ''' stresses, zpl, MEdtot or panel data and before reading results again.
    ''' </summary>
    Public Sub ResetVariabiliCache()
        _DeltaArea = 0
        _zDeltaArea = 0
        _zADep = 0
        _JDeltaArea = 0
        _ADep = 0
        _JDep = 0
        _zCorr = 0
        _alfa = 0

        _Actot = 0

        _Acedgesup = 0
        _Acedgeinf = 0
        _Ac12 = 0
        _Ac23 = 0

        _AcEffedgeinf = 0
        _AcEffedgesup = 0
        _AcEff12 = 0
        _AcEff23 = 0

        _Classe = 0

    End Sub

    'verifiche di resistenza
    'verifiche a taglio (Vb-EC3 Vbw-EC4)
    Public ReadOnly Property IsToEvalShearBuckling As Double
        Get
            ' Shear buckling is assessed when hw/t exceeds 31ε√kτ/η. η 1.2, ε 0.81 and kτ 5.34
            ' give 48.4, so a 2000/12 web (166.7) qualifies. The Double stores True as -1, and VRd
            ' tests it against 0.
            If sZhwr / sZtwr > 31 / sZeta * sZEpsaw * Math.Sqrt(Ktau) Then
                IsToEvalShearBuckling = True
            Else
                IsToEvalShearBuckling = False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shear buckling coefficient for one panel: 5.34 + 4(hw/a)² when a/hw ≥ 1, so a 3000 and hw
    ''' 2000 give 7.12; 4 + 5.34(hw/a)² below that. Ktausl adds 0 in this case.
    ''' </summary>
    Public ReadOnly Property Ktau As Double
        Get
            If sZNPanel = 1 Then
                If sZa / sZhwr >= 1 Then
                    Ktau = 5.34 + 4 * (sZhwr / sZa) ^ 2 + Ktausl
                Else
                    Ktau = 4 + 5.34 * (sZhwr / sZa) ^ 2 + Ktausl
                End If
            End If
            If sZNPanel = 2 Or sZNPanel = 3 Then
                ' Stiffened webs with a/hw ≥ 3 use the long-panel form plus Ktausl.
                If sZa / sZhwr >= 3 Then
                    Ktau = 5.34 + 4 * (sZhwr / sZa) ^ 2 + Ktausl
                Else
                    ' Shorter stiffened panels use 4.1 + (6.3 + 0.18·I/(t³hw))/(a/hw)² +
                    ' 2.2·(I/(t³hw))^(1/3), without Ktausl. I/(t³hw) 28.94 and a/hw 1.5 give about
                    ' 16.0.
                    Ktau = 4.1 + 1 / (sZa / sZhwr) ^ 2 * (6.3 + 0.18 * IslribTot_15eps / (sZtwr ^ 3) / sZhwr) + 2.2 * (IslribTot_15eps / (sZtwr ^ 3) / sZhwr) ^ (1 / 3)
                End If
            End If

        End Get
    End Property
    ''' <summary>
    ''' Stiffener term 9(hw/a)²·(I/(t³hw))^(3/4), since the cube raised to 0.25 is the 3/4 power.
    ''' </summary>
    Public ReadOnly Property Ktausl As Double
        Get
            If sZNPanel = 1 Then
                Ktausl = 0

            Else

                Ktausl = 9 * (sZhwr / sZa) ^ 2 * ((IslribTot_15eps / (sZtwr ^ 3) / sZhwr) ^ 3) ^ 0.25
                ' Floor of 2.1/t·(I/hw)^(1/3). For a/hw 3, I 1e8, t 12 and hw 2000, the main term
                ' 12.48 beats the floor of 6.45.
                If Ktausl < 2.1 / sZtwr * (IslribTot_15eps / sZhwr) ^ (1 / 3) Then Ktausl = 2.1 / sZtwr * (IslribTot_15eps / sZhwr) ^ (1 / 3)

            End If
        End Get
    End Property
    ''' <summary>
    ''' Buckling shear resistance: the web and flange contributions added, then capped at
    ''' η·fy·hw·t/(√3·γM1).
    ''' </summary>
    Public ReadOnly Property VbRd As Double
        Get
            VbRd = VbwRd + VbfRd
            If VbRd > sZeta * sZfyaw * sZhwr * sZtwr / Math.Sqrt(3) / sZgammaM1 Then
                VbRd = sZeta * sZfyaw * sZhwr * sZtwr / Math.Sqrt(3) / sZgammaM1
            End If
            VbRd = VbRd


        End Get
    End Property
    ''' <summary>
    ''' Web contribution: chiw times the plastic shear capacity, divided by γM1.
    ''' </summary>
    Public ReadOnly Property VbwRd As Double
        Get
            VbwRd = chiw * sZfyaw * sZhwr * sZtwr / Math.Sqrt(3) / sZgammaM1
        End Get
    End Property

    ''' <summary>
    ''' Elastic critical shear stress kτ·190000·(t/hw)². t 12 and hw 2000 give 6.84, and times kτ
    ''' 7.12 that is 48.7.
    ''' </summary>
    Public ReadOnly Property taucr As Double
        Get
            Dim tmp As Double = 190000 * (sZtwr / sZhwr) ^ 2
            taucr = Ktau * tmp
        End Get
    End Property
    ''' <summary>
    ''' Web slenderness 0.76√(fy/τcr), about 2.05 for fy 355 and τcr 48.7. With stiffeners, the
    ''' largest of this and the sub-panel lambdawsgi values governs.
    ''' </summary>
    Public ReadOnly Property lambdawsg As Double
        Get
            Dim tmp = 0.76 * Math.Sqrt(sZfyaw / taucr)
            If sZNPanel = 1 Then
                lambdawsg = tmp
            ElseIf sZNPanel = 2 Then
                lambdawsg = Max({tmp, SubPannel1.lambdawsgi, SubPannel2.lambdawsgi})
            ElseIf sZNPanel = 3 Then
                lambdawsg = Max({tmp, SubPannel1.lambdawsgi, SubPannel2.lambdawsgi, SubPannel3.lambdawsgi})
            End If
        End Get
    End Property
    ''' <summary>
    ''' Slenderness of the whole stiffened panel, without the sub-panel values.
    ''' </summary>
    Public ReadOnly Property lambdawsg_stiff As Double
        Get
            Dim tmp = 0.76 * Math.Sqrt(sZfyaw / taucr)
            lambdawsg_stiff = tmp

        End Get
    End Property
    ''' <summary>
    ''' Shear reduction: sZeta while λ &lt; 0.83/η, 0.83/λ up to 1.08, then 1.37/(0.7+λ) with a
    ''' rigid end post or 0.83/λ without. λ 2.05 gives 0.498 and 0.405 respectively.
    ''' </summary>
    Public ReadOnly Property chiw As Double
        Get
            If lambdawsg < 0.83 / sZeta Then
                chiw = sZeta
            End If
            If lambdawsg >= 0.83 / sZeta And lambdawsg < 1.08 Then
                chiw = 0.83 / lambdawsg
            End If
            If lambdawsg >= 1.08 Then
                If sZIsRigidEndPost = True Then
                    chiw = 1.37 / (0.7 + lambdawsg)
                Else
                    chiw = 0.83 / lambdawsg
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Distance c for the flange contribution, a·(0.25 + 1.6·binf·tf²·fyf/(t·hw²·fyw)), using the
    ''' full bottom flange width.
    ''' </summary>
    Public ReadOnly Property c As Double
        Get
            c = sZa * (0.25 + (1.6 * sZbinf * sZtinf ^ 2 * sZfyabf) / (sZtwr * sZhwr ^ 2 * sZfyaw))
        End Get
    End Property
    ''' <summary>
    ''' Bottom flange shear contribution bf·tf²·fyf/(c·γM1), reduced by 1 − (M/Mplf)² and 0 once |M|
    ''' reaches |Mplf|. Without flexure the full value applies.
    ''' </summary>
    Public ReadOnly Property VbfRd As Double
        Get
            Dim bf As Double
            ' Flange width limited to 30ε·tf + twt. ε 0.81, tf 40 and twt 12 give 984, so a 1200
            ' flange counts as 984.
            bf = IIf(sZbinf <= 30 * sZEpsabf * sZtinf + sZtwt, sZbinf, 30 * sZEpsabf * sZtinf + sZtwt)
            Dim tmp13sw As Double

            ' Classes 1–2 use MEdtot scaled by 1000; higher classes use MEdtoteq unscaled. The
            ' chosen value is compared against Mplf.
            If Classe <= 2 Then
                tmp13sw = MEdtot * 1000
            Else
                tmp13sw = MEdtoteq
            End If

            If Not IsSezScaricaFlex Then
                If Math.Abs(tmp13sw) < Math.Abs(Mplf) Then
                    VbfRd = bf * sZtinf ^ 2 * sZfyabf / c / sZgammaM1 * (1 - (tmp13sw / Mplf) ^ 2)
                Else
                    VbfRd = 0
                End If
            Else
                VbfRd = bf * sZtinf ^ 2 * sZfyabf / c / sZgammaM1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Plastic shear resistance η·fy·hw·t/(√3·γM0).
    ''' </summary>
    Public ReadOnly Property VplRd As Double
        Get
            VplRd = sZeta * sZfyaw * sZhwr * sZtwr / Math.Sqrt(3) / sZgammaM0

        End Get
    End Property
    ''' <summary>
    ''' Design shear resistance: the smaller of VbRd and VplRd when buckling must be assessed,
    ''' otherwise VplRd.
    ''' </summary>
    Public ReadOnly Property VRd As Double
        Get
            If Not IsToEvalShearBuckling = 0 Then
                VRd = Min({VbRd, VplRd})
            Else
                VRd = VplRd
            End If
        End Get
    End Property


    'lag shear
    Private _eta1iEff(8) As Double
    ''' <summary>
    ''' Per-point utilisations, nine entries (0–8) each for effective-section and resistance-based
    ''' values, set from outside. The Max properties and eta1 scan them.
    ''' </summary>
    Public Property eta1iEff(i As Integer) As Double
        Get
            Return _eta1iEff(i)
        End Get
        Set(value As Double)
            _eta1iEff(i) = value
        End Set
    End Property
    Private _eta1iLrd(8) As Double
    Public Property eta1iLrd(i As Integer) As Double
        Get
            Return _eta1iLrd(i)
        End Get
        Set(value As Double)
            _eta1iLrd(i) = value

        End Set
    End Property
    ''' <summary>
    ''' Scans from entry 0, so an all-negative array returns its largest entry rather than 0.
    ''' </summary>
    Public ReadOnly Property eta1iLrdMax As Double
        Get
            Dim max As Double = _eta1iLrd(0)

            For i As Integer = 0 To 8
                If _eta1iLrd(i) > max Then max = _eta1iLrd(i)
            Next
            Return max
        End Get
    End Property
    Public ReadOnly Property eta1iEffMax As Double
        Get
            Dim max As Double = _eta1iEff(0)

            For i As Integer = 0 To 8
                If _eta1iEff(i) > max Then max = _eta1iEff(i)
            Next
            Return max
        End Get
    End Property
    ''' <summary>
    ''' Bending utilisation: the largest effective-section entry when the class exceeds 3 or shear
    ''' lag applies, otherwise the largest resistance-based entry.
    ''' </summary>
    Public ReadOnly Property eta1 As Double
        Get


            If Classe > 3 Or IsShearLag Then

                eta1 = _eta1iEff(0)

                For i As Integer = 0 To 8
                    If _eta1iEff(i) > eta1 Then eta1 = _eta1iEff(i)
                Next

            Else
                eta1 = _eta1iLrd(0)

                For i As Integer = 0 To 8
                    If _eta1iLrd(i) > eta1 Then eta1 = _eta1iLrd(i)
                Next

            End If

        End Get
    End Property
    'associati a shear lag
    Private _SigId(8) As Double
    ''' <summary>
    ''' Per-point equivalent stresses and their safety coefficients, nine entries each, with and
    ''' without effective-section values, set from outside.
    ''' </summary>
    Public Property SigId(i As Integer) As Double
        Get
            Return _SigId(i)
        End Get
        Set(value As Double)
            _SigId(i) = value
        End Set
    End Property
    Private _CoefSicSigId(8) As Double
    Public Property CoefSicSigId(i As Integer) As Double
        Get
            Return _CoefSicSigId(i)
        End Get
        Set(value As Double)
            _CoefSicSigId(i) = value
        End Set
    End Property
    Private _SigIdEff(8) As Double
    Public Property SigIdEff(i As Integer) As Double
        Get
            Return _SigIdEff(i)
        End Get
        Set(value As Double)
            _SigIdEff(i) = value
        End Set
    End Property
    Private _CoefSicSigIdEff(8) As Double
    Public Property CoefSicSigIdEff(i As Integer) As Double
        Get
            Return _CoefSicSigIdEff(i)
        End Get
        Set(value As Double)
            _CoefSicSigIdEff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Largest safety coefficient, taken from the effective set when shear lag applies.
    ''' </summary>
    Public ReadOnly Property CoefSigIdMAX As Double
        Get
            If IsShearLag Then
                CoefSigIdMAX = _CoefSicSigIdEff(0)
                For i As Integer = 0 To 8
                    If _CoefSicSigIdEff(i) > CoefSigIdMAX Then CoefSigIdMAX = _CoefSicSigIdEff(i)
                Next
            Else
                CoefSigIdMAX = _CoefSicSigId(0)
                For i As Integer = 0 To 8
                    If _CoefSicSigId(i) > CoefSigIdMAX Then CoefSigIdMAX = _CoefSicSigId(i)
                Next
            End If
        End Get
    End Property
    'eta 1 che passo ai verificatori di stabilità (incrudimento del grado di sicurezza)
    Public ReadOnly Property eta1sg As Double  'eta1 per le verifiche di instabilità
        Get
            ' Classes 1–2 divide MEdtot by Mpl/1000; higher classes divide MEdtoteq by Mpl
            ' unscaled.
            If Classe <= 2 Then 'inglobate eventuali verifiche per tensioni ammissibili
                eta1sg = MEdtot / (Mpl / 1000) ' medtot è in kNm e mpl in Nmm
            Else
                eta1sg = MEdtoteq / Mpl
            End If

        End Get
    End Property
    ''' <summary>
    ''' Shear utilisation |V|/(VRd·cos α). V 3000, VRd 5000 and α 0 give 0.6.
    ''' </summary>
    Public ReadOnly Property eta3 As Double
        Get
            eta3 = Math.Abs(VEdtot) / (VRd * Math.Cos(sZalfaw * Math.PI / 180))
        End Get
    End Property
    ''' <summary>
    ''' Shear utilisation against the web contribution VbwRd alone, used in the interaction formula.
    ''' </summary>
    Public ReadOnly Property eta3sg As Double
        Get
            eta3sg = Math.Abs(VEdtot) / (VbwRd * Math.Cos(sZalfaw * Math.PI / 180))
        End Get
    End Property
    ''' <summary>
    ''' Interaction applies when the bending utilisation reaches Mplf/Mpl and the shear utilisation
    ''' reaches 0.5. It does not apply to a section without flexure.
    ''' </summary>
    Public ReadOnly Property IsShearBendInteraction As Boolean
        Get
            If Not IsSezScaricaFlex = True Then
                If eta1sg >= (Mplf / Mpl) And eta3 >= 0.5 Then
                    IsShearBendInteraction = True
                Else
                    IsShearBendInteraction = False
                End If
            Else
                IsShearBendInteraction = False
            End If
        End Get
    End Property
    ''' <summary>
    ''' M–V interaction η1 + (1 − Mplf/Mpl)(2η3 − 1)². Classes 1–2 use eta1sg and higher classes
    ''' eta1; for those higher classes a positive psi replaces the factor with 1. Without
    ''' interaction the property stays 0.
    ''' </summary>
    Public ReadOnly Property chkInteractVM As Double
        Get
            If IsShearBendInteraction = True Then
                If Classe <= 2 Then
                    chkInteractVM = eta1sg + (1 - (Mplf / Mpl)) * (2 * eta3sg - 1) ^ 2
                Else
                    If _psi > 0 Then
                        chkInteractVM = eta1 + (1) * (2 * eta3sg - 1) ^ 2
                    Else
                        chkInteractVM = eta1 + (1 - (Mplf / Mpl)) * (2 * eta3sg - 1) ^ 2
                    End If

                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Longitudinal shear values computed elsewhere and stored for reporting.
    ''' </summary>
    Private _vLEdTot4 As Double
    Public Property vLEdTot4 As Double
        Get
            Return _vLEdTot4
        End Get
        Set(value As Double)
            _vLEdTot4 = value
        End Set
    End Property
    Private _vLEdTot1 As Double
    Public Property vLEdTot1 As Double
        Get
            Return _vLEdTot1
        End Get
        Set(value As Double)
            _vLEdTot1 = value
        End Set
    End Property
    Private _vLEdTot3 As Double
    Public Property vLEdTot3 As Double
        Get
            Return _vLEdTot3
        End Get
        Set(value As Double)
            _vLEdTot3 = value
        End Set
    End Property
    Private _k As Double
    Public Property k As Double
        Get
            Return _k
        End Get
        Set(value As Double)
            _k = value
        End Set
    End Property
    ''' <summary>
    ''' Stud-related moments and forces stored by callers.
    ''' </summary>
    Private _MelRdPioli As Double
    Public Property MelRdPioli As Double
        Get
            Return _MelRdPioli
        End Get
        Set(value As Double)
            _MelRdPioli = value
        End Set
    End Property

    Private _MEdaPioli As Double
    Public Property MEdaPioli As Double
        Get
            Return _MEdaPioli
        End Get
        Set(value As Double)
            _MEdaPioli = value
        End Set
    End Property
    Private _MEdcPioli As Double
    Public Property MEdcPioli As Double
        Get
            Return _MEdcPioli
        End Get
        Set(value As Double)
            _MEdcPioli = value
        End Set
    End Property
    Private _MEdeqtotPioli As Double
    Public Property MEdeqtotPioli As Double
        Get
            Return _MEdeqtotPioli
        End Get
        Set(value As Double)
            _MEdeqtotPioli = value
        End Set
    End Property
    Private _NelB As Double
    Public Property NelB As Double
        Get
            Return _NelB
        End Get
        Set(value As Double)
            _NelB = value
        End Set
    End Property
    Private _NdiMEdPioli As Double
    Public Property NdiMEdPioli As Double
        Get
            Return _NdiMEdPioli
        End Get
        Set(value As Double)
            _NdiMEdPioli = value
        End Set
    End Property
    Private _NpioliZonaPlastica As Double
    Public Property NpioliZonaPlastica As Double
        Get
            Return _NpioliZonaPlastica
        End Get
        Set(value As Double)
            _NpioliZonaPlastica = value
        End Set
    End Property

    ''' <summary>
    ''' Label of the yielded fibre, stored as text.
    ''' </summary>
    Private _FibraSnervata As String
    Public Property FibraSnervata As String
        Get
            Return _FibraSnervata
        End Get
        Set(value As String)
            _FibraSnervata = value
        End Set
    End Property
    ''' <summary>
    ''' Stress ranges stored by callers for fatigue reporting.
    ''' </summary>
    Private _DeltaTau As Double
    Public Property DeltaTau As Double
        Get
            Return _DeltaTau
        End Get
        Set(value As Double)
            _DeltaTau = value
        End Set
    End Property
    Private _DeltaSigma As Double
    Public Property DeltaSigma As Double
        Get
            Return _DeltaSigma
        End Get
        Set(value As Double)
            _DeltaSigma = value
        End Set
    End Property
    Private _DTauE_pioli As Double
    Public Property DTauE_pioli As Double
        Get
            Return _DTauE_pioli
        End Get
        Set(value As Double)
            _DTauE_pioli = value
        End Set
    End Property
    Private _DSigmaE_pioli As Double
    Public Property DSigmaE_pioli As Double
        Get
            Return _DSigmaE_pioli
        End Get
        Set(value As Double)
            _DSigmaE_pioli = value
        End Set
    End Property


    'CARATTERISTICHE FATICA
    Private _CoefSicFatica1, _
            _CoefSicFatica2, _
            _CoefSicFatica3 As Double
    ''' <summary>
    ''' Fatigue safety coefficients. In a "Private a, b, c As Double" declaration VB gives all three
    ''' names the Double type.
    ''' </summary>
    Public Property CoefSicFatica1 As Double
        Get
            Return _CoefSicFatica1
        End Get
        Set(value As Double)
            _CoefSicFatica1 = value
        End Set
    End Property
    Public Property CoefSicFatica2 As Double
        Get
            Return _CoefSicFatica2
        End Get
        Set(value As Double)
            _CoefSicFatica2 = value
        End Set
    End Property
    Public Property CoefSicFatica3 As Double
        Get
            Return _CoefSicFatica3
        End Get
        Set(value As Double)
            _CoefSicFatica3 = value
        End Set
    End Property
    'pioli pp sup
    Private _DSigmaE_PPsup, _
            _CfSicFat_PPsup As Double


    ''' <summary>
    ''' The pairs below hold a stress range and a fatigue coefficient for each detail named in the
    ''' heading comments; they are plain storage.
    ''' </summary>
    Public Property DSigmaE_PPsup As Double
        Get
            Return _DSigmaE_PPsup
        End Get
        Set(value As Double)
            _DSigmaE_PPsup = value
        End Set
    End Property
    Public Property CfSicFat_PPsup As Double
        Get
            Return _CfSicFat_PPsup
        End Get
        Set(value As Double)
            _CfSicFat_PPsup = value
        End Set
    End Property

    'pioli pp inf
    Private _DSigmaE_PPinf, _
            _CfSicFat_PPinf As Double


    Public Property DSigmaE_PPinf As Double
        Get
            Return _DSigmaE_PPinf
        End Get
        Set(value As Double)
            _DSigmaE_PPinf = value
        End Set
    End Property
    Public Property CfSicFat_PPinf As Double
        Get
            Return _CfSicFat_PPinf
        End Get
        Set(value As Double)
            _CfSicFat_PPinf = value
        End Set
    End Property

    'WELDING of Pannello Web Sup 
    Private _DSigmaE_WPsup, _
            _CfSicFat_WPsup As Double

    Public Property DSigmaE_WPsup As Double
        Get
            Return _DSigmaE_WPsup
        End Get
        Set(value As Double)
            _DSigmaE_WPsup = value
        End Set
    End Property
    Public Property CfSicFat_WPsup As Double
        Get
            Return _CfSicFat_WPsup
        End Get
        Set(value As Double)
            _CfSicFat_WPsup = value
        End Set
    End Property

    'WELDING of WEB at end of sub-panel z1
    Private _DSigmaE_Wz1, _
            _CfSicFat_Wz1 As Double

    Public Property DSigmaE_Wz1 As Double
        Get
            Return _DSigmaE_Wz1
        End Get
        Set(value As Double)
            _DSigmaE_Wz1 = value
        End Set
    End Property
    Public Property CfSicFat_Wz1 As Double
        Get
            Return _CfSicFat_Wz1
        End Get
        Set(value As Double)
            _CfSicFat_Wz1 = value
        End Set
    End Property

    'WELDING of WEB at end of sub-panel z2
    Private _DSigmaE_Wz2, _
           _CfSicFat_Wz2 As Double

    Public Property DSigmaE_Wz2 As Double
        Get
            Return _DSigmaE_Wz2
        End Get
        Set(value As Double)
            _DSigmaE_Wz2 = value
        End Set
    End Property
    Public Property CfSicFat_Wz2 As Double
        Get
            Return _CfSicFat_Wz2
        End Get
        Set(value As Double)
            _CfSicFat_Wz2 = value
        End Set
    End Property

    'WELDING of Pannello Web Inf
    Private _DSigmaE_WPinf, _
            _CfSicFat_WPinf As Double


    Public Property DSigmaE_WPinf As Double
        Get
            Return _DSigmaE_WPinf
        End Get
        Set(value As Double)
            _DSigmaE_WPinf = value
        End Set
    End Property
    Public Property CfSicFat_WPinf As Double
        Get
            Return _CfSicFat_WPinf
        End Get
        Set(value As Double)
            _CfSicFat_WPinf = value
        End Set
    End Property

    'WELDING of Vertical Stiffener at Web
    Private _DSigmaE_VStiffW, _
            _CfSicFat_VStiffW As Double


    Public Property DSigmaE_VStiffW As Double
        Get
            Return _DSigmaE_VStiffW
        End Get
        Set(value As Double)
            _DSigmaE_VStiffW = value
        End Set
    End Property
    Public Property CfSicFat_VStiffW As Double
        Get
            Return _CfSicFat_VStiffW
        End Get
        Set(value As Double)
            _CfSicFat_VStiffW = value
        End Set
    End Property

    'WELDING of Vertical Stiffener at Top Panel 
    Private _DSigmaE_VStiffPsup, _
            _CfSicFat_VStiffPsup As Double


    Public Property DSigmaE_VStiffPsup As Double
        Get
            Return _DSigmaE_VStiffPsup
        End Get
        Set(value As Double)
            _DSigmaE_VStiffPsup = value
        End Set
    End Property
    Public Property CfSicFat_VStiffPsup As Double
        Get
            Return _CfSicFat_VStiffPsup
        End Get
        Set(value As Double)
            _CfSicFat_VStiffPsup = value
        End Set
    End Property

    'WELDING of Vertical Stiffener at Bottom Panel 
    Private _DSigmaE_VStiffPinf, _
            _CfSicFat_VStiffPinf As Double


    Public Property DSigmaE_VStiffPinf As Double
        Get
            Return _DSigmaE_VStiffPinf
        End Get
        Set(value As Double)
            _DSigmaE_VStiffPinf = value
        End Set
    End Property
    Public Property CfSicFat_VStiffPinf As Double
        Get
            Return _CfSicFat_VStiffPinf
        End Get
        Set(value As Double)
            _CfSicFat_VStiffPinf = value
        End Set
    End Property

    'WELDING of long. stiffener at Web 
    Private _DSigmaE_LStiff1W, _
            _CfSicFat_LStiff1W As Double


    Public Property DSigmaE_LStiff1W As Double
        Get
            Return _DSigmaE_LStiff1W
        End Get
        Set(value As Double)
            _DSigmaE_LStiff1W = value
        End Set
    End Property
    Public Property CfSicFat_LStiff1W As Double
        Get
            Return _CfSicFat_LStiff1W
        End Get
        Set(value As Double)
            _CfSicFat_LStiff1W = value
        End Set
    End Property

    'WELDING of long. stiffener at Web 
    Private _DSigmaE_LStiff2W, _
            _CfSicFat_LStiff2W As Double


    Public Property DSigmaE_LStiff2W As Double
        Get
            Return _DSigmaE_LStiff2W
        End Get
        Set(value As Double)
            _DSigmaE_LStiff2W = value
        End Set
    End Property
    Public Property CfSicFat_LStiff2W As Double
        Get
            Return _CfSicFat_LStiff2W
        End Get
        Set(value As Double)
            _CfSicFat_LStiff2W = value
        End Set
    End Property

    'PLATE AT TOP FLANGE
    Private _DSigmaE_Psup, _
            _CfSicFat_Psup As Double
    Public Property DSigmaE_Psup As Double
        Get
            Return _DSigmaE_Psup
        End Get
        Set(value As Double)
            _DSigmaE_Psup = value
        End Set
    End Property
    Public Property CfSicFat_Psup As Double
        Get
            Return _CfSicFat_Psup
        End Get
        Set(value As Double)
            _CfSicFat_Psup = value
        End Set
    End Property

    'PLATE AT BOTTOM FLANGE
    Private _DSigmaE_Pinf, _
            _CfSicFat_Pinf As Double
    Public Property DSigmaE_Pinf As Double
        Get
            Return _DSigmaE_Pinf
        End Get
        Set(value As Double)
            _DSigmaE_Pinf = value
        End Set
    End Property
    Public Property CfSicFat_Pinf As Double
        Get
            Return _CfSicFat_Pinf
        End Get
        Set(value As Double)
            _CfSicFat_Pinf = value
        End Set
    End Property


    ''' <summary>
    ''' Shear stress range and fatigue coefficient for the web.
    ''' </summary>
    Private _DTauE_Web, _
            _CfSicFat_Web As Double
    Public Property DTauE_Web As Double
        Get
            Return _DTauE_Web
        End Get
        Set(value As Double)
            _DTauE_Web = value
        End Set
    End Property
    Public Property CfSicFat_Web As Double
        Get
            Return _CfSicFat_Web
        End Get
        Set(value As Double)
            _CfSicFat_Web = value
        End Set
    End Property


    'Webbreating verifica fatica area efficace
    Private _DSigE_Arm, _
           _CfSicFat_Arm As Double
    ''' <summary>
    ''' Web breathing result flag and coefficient, stored from outside.
    ''' </summary>
    Private _WebBreathingCheck As Boolean
    Private _WebBreathingCoeff As Double
    Public Property DSigE_Arm As Double
        Get
            Return _DSigE_Arm
        End Get
        Set(value As Double)
            _DSigE_Arm = value
        End Set
    End Property
    Public Property CfSicFat_Arm As Double
        Get
            Return _CfSicFat_Arm
        End Get
        Set(value As Double)
            _CfSicFat_Arm = value
        End Set
    End Property


    Public Property WebBreathingCheck As Boolean
        Get
            Return _WebBreathingCheck
        End Get
        Set(value As Boolean)
            _WebBreathingCheck = value
        End Set
    End Property
    Public Property WebBreathingCoeff As Double
        Get
            Return _WebBreathingCoeff
        End Get
        Set(value As Double)
            _WebBreathingCoeff = value
        End Set
    End Property

    Private _AflinfEff As Double

    ''' <summary>
    ''' Effective flange areas and the removed-area data per flange, stored by callers.
    ''' </summary>
    Public Property AflinfEff As Double
        Get
            Return _AflinfEff
        End Get
        Set(value As Double)
            _AflinfEff = value

        End Set
    End Property
    Private _AflsupEff As Double
    Public Property AflsupEff As Double
        Get
            Return _AflsupEff
        End Get
        Set(value As Double)
            _AflsupEff = value
        End Set
    End Property
    Private _DeltaAreaBf As Double
    Public Property DeltaAreaBf As Double
        Get
            Return _DeltaAreaBf
        End Get
        Set(value As Double)
            _DeltaAreaBf = value
        End Set
    End Property
    Private _zDeltaAreaBf As Double
    Public Property zDeltaAreaBf As Double
        Get
            Return _zDeltaAreaBf
        End Get
        Set(value As Double)
            _zDeltaAreaBf = value
        End Set
    End Property
    Private _JDeltaAreaBf As Double = 0
    Public Property JDeltaAreaBf As Double
        Get
            Return _JDeltaAreaBf
        End Get
        Set(value As Double)
            _JDeltaAreaBf = value
        End Set
    End Property
    Private _DeltaAreaTf As Double
    Public Property DeltaAreaTf As Double
        Get
            Return _DeltaAreaTf
        End Get
        Set(value As Double)
            _DeltaAreaTf = value
        End Set
    End Property
    Private _zDeltaAreaTf As Double
    Public Property zDeltaAreaTf As Double
        Get
            Return _zDeltaAreaTf
        End Get
        Set(value As Double)
            _zDeltaAreaTf = value
        End Set
    End Property
    Private _JDeltaAreaTf As Double = 0
    Public Property JDeltaAreaTf As Double
        Get
            Return _JDeltaAreaTf
        End Get
        Set(value As Double)
            _JDeltaAreaTf = value
        End Set
    End Property

    ''' <summary>
    ''' Shear lag applies when any flange beta is below 1: betaSLU for combinations 0–3 and betaSLE
    ''' for 4–15. Any other IdComb falls through and returns False.
    ''' </summary>
    Public ReadOnly Property IsShearLag As Boolean
        Get
            Select Case IdComb
                Case 0, 1, 2, 3
                    If TopFlangeSX.betaSLU < 1 Or TopFlangeDX.betaSLU < 1 Or BottomFlangeSX.betaSLU < 1 Or BottomFlangeDX.betaSLU < 1 Then
                        Return True
                    Else
                        Return False
                    End If
                Case 4 To 15
                    If TopFlangeSX.betaSLE < 1 Or TopFlangeDX.betaSLE < 1 Or BottomFlangeSX.betaSLE < 1 Or BottomFlangeDX.betaSLE < 1 Then
                        Return True
                    Else
                        Return False
                    End If
            End Select

        End Get
    End Property

    ''' <summary>
    ''' Critical shear force from slenderness, (1/λ)²·fy·hw·t/(γM1√3); 0 when lambdawsg is not
    ''' positive.
    ''' </summary>
    Public ReadOnly Property Vcr As Double
        Get


            If lambdawsg > 0 Then
                Return (((1 / lambdawsg) ^ 2) * sZfyaw * sZhwr * sZtwr * (1) / (sZgammaM1 * Math.Sqrt(3)))
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Part of the shear above Vcr, |V| − Vcr, floored at 0. IIf returns an Object that is
    ''' converted to Double.
    ''' </summary>
    Public ReadOnly Property Nstten As Double
        Get
            Dim tmp As Double = Math.Abs(VEdtot) - Vcr
            Return IIf(tmp > 0, tmp, 0)
        End Get
    End Property
    ''' <summary>
    ''' Stiffener force, web force and deformation inputs, stored from outside.
    ''' </summary>
    Private _NstEd As Double
    Private _NEdweb As Double
    Private _w As Double
    Private _Sigvstmax As Double
    Private _deltam As Double
    Private _IvstminStrenght As Double

    Public Property NstEd As Double
        Get
            Return _NstEd
        End Get
        Set(value As Double)
            _NstEd = value
        End Set
    End Property



    Public Property NEdweb As Double
        Get
            Return _NEdweb
        End Get
        Set(value As Double)
            _NEdweb = value
        End Set
    End Property
    ''' <summary>
    ''' Ratio of column to plate critical stress, clamped to the range 0.5–1.
    ''' </summary>
    Public ReadOnly Property SigCrCPratio As Double
        Get
            If SigmacrColumn / SigmacrPlate < 0.5 Then
                Return 0.5
            ElseIf SigmacrColumn / SigmacrPlate > 1 Then
                Return 1
            Else
                Return SigmacrColumn / SigmacrPlate
            End If
        End Get
    End Property
    ''' <summary>
    ''' Stress on the transverse stiffener: ratio·NEdweb/hw·(2/a).
    ''' </summary>
    Public ReadOnly Property Sigma_m As Double
        Get
            Return SigCrCPratio * NEdweb / sZhwr * (2 / sZa)
        End Get
    End Property
    ''' <summary>
    ''' Added stiffener force σm·(hw/π)².
    ''' </summary>
    Public ReadOnly Property DeltaNstEd As Double
        Get
            Return Sigma_m * ((sZhwr / Math.PI) ^ 2)
        End Get
    End Property
    ''' <summary>
    ''' Total stiffener force: the stored NstEd plus the increment.
    ''' </summary>
    Public ReadOnly Property SNstEd As Double
        Get
            Return (NstEd + DeltaNstEd)
        End Get
    End Property

    Public Property w As Double
        Get
            Return _w
        End Get
        Set(value As Double)
            _w = value
        End Set
    End Property
    Public Property Sigvstmax As Double
        Get
            Return _Sigvstmax
        End Get
        Set(value As Double)
            _Sigvstmax = value


        End Set
    End Property
    Public Property deltam As Double
        Get
            Return _deltam
        End Get
        Set(value As Double)
            _deltam = value
        End Set
    End Property
    Public Property IvstminStrenght As Double
        Get
            Return _IvstminStrenght
        End Get
        Set(value As Double)
            _IvstminStrenght = value
        End Set
    End Property
    ''' <summary>
    ''' Deflection against hw/300: hw 2000 gives a limit of 6.67, so w 3.3 yields 0.495.
    ''' </summary>
    Public ReadOnly Property w_ur As Double
        Get
            Return (_w) / (sZhwr / 300)
        End Get
    End Property

    ''' <summary>
    ''' Stress value stored for the same stiffener check.
    ''' </summary>
    Private _Sig_ur As Double
    Public Property Sig_ur As Double
        Get
            Return _Sig_ur
        End Get
        Set(value As Double)
            _Sig_ur = value
        End Set
    End Property

    ''' <summary>
    ''' Yield value stored for the same stiffener check.
    ''' </summary>
    Private _fy_ur As Double
    Public Property fy_ur As Double
        Get
            Return _fy_ur
        End Get
        Set(value As Double)
            _fy_ur = value
        End Set
    End Property

    'proprietà grafiche per visualizzazione 
    Private _NEdtotGraph As Double
    ''' <summary>
    ''' Display-only values, kept apart from the design actions.
    ''' </summary>
    Public Property NEdtotGraph As Double
        Get
            Return _NEdtotGraph
        End Get
        Set(value As Double)
            _NEdtotGraph = value
        End Set
    End Property

    Private _MEdtotGraph As Double
    Public Property MEdtotGraph As Double
        Get
            Return _MEdtotGraph
        End Get
        Set(value As Double)
            _MEdtotGraph = value
        End Set
    End Property

End Class
