''' <summary>
''' Holds the report choices for one named section: 38 Boolean option flags, a flag for the
''' section's grid row, and a running total in DurataWordOutput. Every option setter that receives
''' True adds that option's fixed weight to the total. Direct assignment, CheckAll and
''' SplitStringaDaFileInput all go through those setters, so all three feed the total.
''' StringaSalvataggio writes the flags as one semicolon-separated line of 39 positional fields, and
''' SplitStringaDaFileInput reads back that same layout. The two must keep identical field
''' positions, and from position 29 onward those positions no longer follow the declaration order.
''' </summary>
Public Class COpzioniReport
    ' parameters
    Private _NomeSezione As String

    ' --------------------------------------------------------------------------
    ' Options to setCheck "TRUE" [Each option set to true adds its share to the output duration counter (_DurataWordOutput).]
    Private _IsCarattGenerali As Boolean
    ''' <summary>
    ''' All option fields start False, so a new object reports IsAnyOptionTrue as False and a total
    ''' of 0 until some setter receives True.
    ''' </summary>
    Private _IsDominio As Boolean
    Private _IsPreclassificazione As Boolean
    Private _IsVerificheSLU_Mmax As Boolean
    Private _IsVerificheSLU_Mmin As Boolean
    Private _IsVerificheSLU_Vmax As Boolean
    Private _IsVerificheSLU_Vmin As Boolean
    Private _IsPioliCalcElastico_Mmax As Boolean
    Private _IsPioliCalcElastico_Mmin As Boolean
    Private _IsPioliCalcElastico_Vmax As Boolean
    Private _IsPioliCalcElastico_Vmin As Boolean
    Private _IsPioliCalcPlast As Boolean
    Private _IsPioliRitVarTerm As Boolean
    Private _IsTensioniSLS_Mmax As Boolean
    Private _IsTensioniSLS_Mmin As Boolean
    Private _IsTensioniSLS_Vmax As Boolean
    Private _IsTensioniSLS_Vmin As Boolean
    Private _IsPioliFatica_Mmax As Boolean
    Private _IsPioliFatica_Mmin As Boolean
    Private _IsPioliFatica_Vmax As Boolean
    Private _IsPioliFatica_Vmin As Boolean
    Private _IsCarpenteriaFatica_Mmax As Boolean
    Private _IsCarpenteriaFatica_Mmin As Boolean
    Private _IsCarpenteriaFatica_Vmax As Boolean
    Private _IsCarpenteriaFatica_Vmin As Boolean
    Private _IsArmatureFatica_Mmax As Boolean
    Private _IsArmatureFatica_Mmin As Boolean
    Private _IsArmatureFatica_Vmax As Boolean
    Private _IsArmatureFatica_Vmin As Boolean
    Private _IsLongStiff As Boolean
    Private _IsVertStiff_Mmax As Boolean
    Private _IsVertStiff_Mmin As Boolean
    Private _IsVertStiff_Vmax As Boolean
    Private _IsVertStiff_Vmin As Boolean
    Private _IsWebBreathingSLS_Mmax As Boolean
    Private _IsWebBreathingSLS_Mmin As Boolean
    Private _IsWebBreathingSLS_Vmax As Boolean
    Private _IsWebBreathingSLS_Vmin As Boolean

    ' --------------------------------------------------------------------------
    ' other parameters in general
    Private _DurataWordOutput As Int32 = 0 'Durata Tempo output della sezione
    ''' <summary>
    ''' Starts True and is not a report option: IsAnyOptionTrue and CheckAll do not touch it,
    ''' and it adds nothing to the counter. It is still saved and restored, as field 29.
    ''' </summary>
    Private _IsRowInDGWVisible As Boolean = True


#Region "Get & Set"
    ''' <summary>
    ''' The section name is neither written by StringaSalvataggio nor read by
    ''' SplitStringaDaFileInput, and setting it never changes the total.
    ''' </summary>
    Public Property NomeSezione() As String
        Get
            Return _NomeSezione
        End Get
        Set(ByVal value As String)
            _NomeSezione = value
        End Set
    End Property


    ' ---------------
    Public Property IsCarattGenerali() As Boolean
        Get
            Return _IsCarattGenerali
        End Get
        Set(ByVal value As Boolean)
            ' The field is stored before the weight is considered. Assigning False stores False
            ' but subtracts nothing, so the total can only grow.
            _IsCarattGenerali = value
            ' Weight 7. The setter does not look at the previous value, so assigning True twice
            ' adds 14 even though the option is on only once.
            If value Then _DurataWordOutput += 7
        End Set
    End Property
    Public Property IsDominio() As Boolean
        Get
            Return _IsDominio
        End Get
        Set(ByVal value As Boolean)
            _IsDominio = value
            ' Weight 5. For example, assigning True, then False, then True leaves 10 in the total
            ' while only this option's 5 is switched on.
            If value Then _DurataWordOutput += 5
        End Set
    End Property
    Public Property IsPreclassificazione() As Boolean
        Get
            Return _IsPreclassificazione
        End Get
        Set(ByVal value As Boolean)
            _IsPreclassificazione = value
            ' Weight 3, the same as each of the four SLS tension options.
            If value Then _DurataWordOutput += 3
        End Set
    End Property
    Public Property IsVerificheSLU_Mmax() As Boolean
        Get
            Return _IsVerificheSLU_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsVerificheSLU_Mmax = value
            ' Each of the four SLU check options weighs 19. Together they add 76 of the 140 that
            ' CheckAll(True) adds to a fresh object.
            If value Then _DurataWordOutput += 19
        End Set
    End Property
    Public Property IsVerificheSLU_Mmin() As Boolean
        Get
            Return _IsVerificheSLU_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsVerificheSLU_Mmin = value
            If value Then _DurataWordOutput += 19
        End Set
    End Property
    Public Property IsVerificheSLU_Vmax() As Boolean
        Get
            Return _IsVerificheSLU_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsVerificheSLU_Vmax = value
            If value Then _DurataWordOutput += 19
        End Set
    End Property
    Public Property IsVerificheSLU_Vmin() As Boolean
        Get
            Return _IsVerificheSLU_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsVerificheSLU_Vmin = value
            If value Then _DurataWordOutput += 19
        End Set
    End Property
    Public Property IsPioliCalcElastico_Mmax() As Boolean
        Get
            Return _IsPioliCalcElastico_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsPioliCalcElastico_Mmax = value
            ' The four elastic stud options, the plastic one and the thermal one each weigh 2, for
            ' 12 in all.
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsPioliCalcElastico_Mmin() As Boolean
        Get
            Return _IsPioliCalcElastico_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsPioliCalcElastico_Mmin = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsPioliCalcElastico_Vmax() As Boolean
        Get
            Return _IsPioliCalcElastico_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsPioliCalcElastico_Vmax = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsPioliCalcElastico_Vmin() As Boolean
        Get
            Return _IsPioliCalcElastico_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsPioliCalcElastico_Vmin = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsPioliCalcPlast() As Boolean
        Get
            Return _IsPioliCalcPlast
        End Get
        Set(ByVal value As Boolean)
            _IsPioliCalcPlast = value
            ' Weight 2. Like every option setter, this one is also reached from CheckAll and from
            ' SplitStringaDaFileInput index 11.
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsPioliRitVarTerm() As Boolean
        Get
            Return _IsPioliRitVarTerm
        End Get
        Set(ByVal value As Boolean)
            _IsPioliRitVarTerm = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsTensioniSLS_Mmax() As Boolean
        Get
            Return _IsTensioniSLS_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsTensioniSLS_Mmax = value
            ' Each SLS tension option weighs 3, so the four together add 12.
            If value Then _DurataWordOutput += 3
        End Set
    End Property
    Public Property IsTensioniSLS_Mmin() As Boolean
        Get
            Return _IsTensioniSLS_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsTensioniSLS_Mmin = value
            If value Then _DurataWordOutput += 3
        End Set
    End Property
    Public Property IsTensioniSLS_Vmax() As Boolean
        Get
            Return _IsTensioniSLS_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsTensioniSLS_Vmax = value
            If value Then _DurataWordOutput += 3
        End Set
    End Property
    Public Property IsTensioniSLS_Vmin() As Boolean
        Get
            Return _IsTensioniSLS_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsTensioniSLS_Vmin = value
            If value Then _DurataWordOutput += 3
        End Set
    End Property
    Public Property IsPioliFatica_Mmax() As Boolean
        Get
            Return _IsPioliFatica_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsPioliFatica_Mmax = value
            ' All twelve fatigue options (studs, steelwork, reinforcement) weigh 1 each, so
            ' together they add 12.
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsPioliFatica_Mmin() As Boolean
        Get
            Return _IsPioliFatica_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsPioliFatica_Mmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsPioliFatica_Vmax() As Boolean
        Get
            Return _IsPioliFatica_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsPioliFatica_Vmax = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsPioliFatica_Vmin() As Boolean
        Get
            Return _IsPioliFatica_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsPioliFatica_Vmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsCarpenteriaFatica_Mmax() As Boolean
        Get
            Return _IsCarpenteriaFatica_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsCarpenteriaFatica_Mmax = value
            ' Weight 1. This is field 21 in the saved line, so it is restored from vetDati(21).
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsCarpenteriaFatica_Mmin() As Boolean
        Get
            Return _IsCarpenteriaFatica_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsCarpenteriaFatica_Mmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsCarpenteriaFatica_Vmax() As Boolean
        Get
            Return _IsCarpenteriaFatica_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsCarpenteriaFatica_Vmax = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsCarpenteriaFatica_Vmin() As Boolean
        Get
            Return _IsCarpenteriaFatica_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsCarpenteriaFatica_Vmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsArmatureFatica_Mmax() As Boolean
        Get
            Return _IsArmatureFatica_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsArmatureFatica_Mmax = value
            ' Weight 1. This is field 25 in the saved line, the first of the four reinforcement
            ' fatigue fields.
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsArmatureFatica_Mmin() As Boolean
        Get
            Return _IsArmatureFatica_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsArmatureFatica_Mmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsArmatureFatica_Vmax() As Boolean
        Get
            Return _IsArmatureFatica_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsArmatureFatica_Vmax = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsArmatureFatica_Vmin() As Boolean
        Get
            Return _IsArmatureFatica_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsArmatureFatica_Vmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property


    'LONG STIFFENER
    Public Property IsLongStiff() As Boolean
        Get
            Return _IsLongStiff
        End Get
        Set(ByVal value As Boolean)
            _IsLongStiff = value
            ' Weight 1. It is declared before the vertical stiffener options but saved after them,
            ' as field 34.
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsVertStiff_Mmax() As Boolean
        Get
            Return _IsVertStiff_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsVertStiff_Mmax = value
            ' Each vertical stiffener option weighs 1. They are saved as fields 30 to 33.
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsVertStiff_Mmin() As Boolean
        Get
            Return _IsVertStiff_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsVertStiff_Mmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsVertStiff_Vmax() As Boolean
        Get
            Return _IsVertStiff_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsVertStiff_Vmax = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    Public Property IsVertStiff_Vmin() As Boolean
        Get
            Return _IsVertStiff_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsVertStiff_Vmin = value
            If value Then _DurataWordOutput += 1
        End Set
    End Property
    'WEB BREATHING
    Public Property IsWebBreathingSLS_Mmax() As Boolean
        Get
            Return _IsWebBreathingSLS_Mmax
        End Get
        Set(ByVal value As Boolean)
            _IsWebBreathingSLS_Mmax = value
            ' Each web breathing option weighs 2, so the four together add 8. They occupy the last
            ' four saved fields, 35 to 38.
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsWebBreathingSLS_Mmin() As Boolean
        Get
            Return _IsWebBreathingSLS_Mmin
        End Get
        Set(ByVal value As Boolean)
            _IsWebBreathingSLS_Mmin = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsWebBreathingSLS_Vmax() As Boolean
        Get
            Return _IsWebBreathingSLS_Vmax
        End Get
        Set(ByVal value As Boolean)
            _IsWebBreathingSLS_Vmax = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property
    Public Property IsWebBreathingSLS_Vmin() As Boolean
        Get
            Return _IsWebBreathingSLS_Vmin
        End Get
        Set(ByVal value As Boolean)
            _IsWebBreathingSLS_Vmin = value
            If value Then _DurataWordOutput += 2
        End Set
    End Property

    ''' <summary>
    ''' Returns True when at least one option is True. Returns False only when all
    ''' 38 options are False. IsRowInDGWVisible is not part of this test.
    ''' </summary>
    Public ReadOnly Property IsAnyOptionTrue() As Boolean
        Get
            ' Plain And is used rather than AndAlso, so all 38 fields are read on every call. The
            ' outcome is the same as an Or over the flags.
            If Not _IsCarattGenerali And Not _IsDominio And Not _IsPreclassificazione And Not _IsVerificheSLU_Mmax And Not _IsVerificheSLU_Mmin And Not _IsVerificheSLU_Vmax And Not _IsVerificheSLU_Vmin And Not _IsPioliCalcElastico_Mmax And Not _IsPioliCalcElastico_Mmin And Not _IsPioliCalcElastico_Vmax And Not _IsPioliCalcElastico_Vmin And Not _IsPioliCalcPlast And Not _IsPioliRitVarTerm And Not _IsTensioniSLS_Mmax And Not _IsTensioniSLS_Mmin And Not _IsTensioniSLS_Vmax And Not _IsTensioniSLS_Vmin And Not _IsPioliFatica_Mmax And Not _IsPioliFatica_Mmin And Not _IsPioliFatica_Vmax And Not _IsPioliFatica_Vmin And Not _IsCarpenteriaFatica_Mmax And Not _IsCarpenteriaFatica_Mmin And Not _IsCarpenteriaFatica_Vmax And Not _IsCarpenteriaFatica_Vmin And Not _IsArmatureFatica_Mmax And Not _IsArmatureFatica_Mmin And Not _IsArmatureFatica_Vmax And Not _IsArmatureFatica_Vmin And Not _IsLongStiff And Not _IsVertStiff_Mmax And Not _IsVertStiff_Mmin And Not _IsVertStiff_Vmax And Not _IsVertStiff_Vmin And Not _IsWebBreathingSLS_Mmax And Not _IsWebBreathingSLS_Mmin And Not _IsWebBreathingSLS_Vmax And Not _IsWebBreathingSLS_Vmin Then
                Return False
            Else
                Return True
            End If

        End Get
    End Property


    ''' <summary>
    ''' Returns the accumulated total as is; it is not recomputed from the current flags. After
    ''' toggles or repeated loads it can exceed the sum of the weights of the options now on. No
    ''' member of the class ever lowers it.
    ''' </summary>
    Public ReadOnly Property DurataWordOutput() As Int32
        Get
            Return _DurataWordOutput
        End Get
    End Property


    ''' <summary>
    ''' SplitStringaDaFileInput restores this flag from field 29, so a saved False survives a save
    ''' and load round trip.
    ''' </summary>
    Public Property IsRowInDGWVisible() As Boolean
        Get
            Return _IsRowInDGWVisible
        End Get
        Set(ByVal value As Boolean)
            _IsRowInDGWVisible = value
        End Set
    End Property


    ''' <summary>
    ''' Each flag is assigned through its property, not its field, so CheckAll(True) adds every
    ''' weight: 140 on a fresh object and another 140 on each repeat. CheckAll(False) clears all 38
    ''' options but leaves the total where it was.
    ''' </summary>
    Public Sub CheckAll(ByVal value As Boolean)
        Me.IsCarattGenerali = value
        Me.IsDominio = value
        Me.IsPreclassificazione = value
        Me.IsVerificheSLU_Mmax = value
        Me.IsVerificheSLU_Mmin = value
        Me.IsVerificheSLU_Vmax = value
        Me.IsVerificheSLU_Vmin = value
        Me.IsPioliCalcElastico_Mmax = value
        Me.IsPioliCalcElastico_Mmin = value
        Me.IsPioliCalcElastico_Vmax = value
        Me.IsPioliCalcElastico_Vmin = value
        Me.IsPioliCalcPlast = value
        Me.IsPioliRitVarTerm = value
        Me.IsTensioniSLS_Mmax = value
        Me.IsTensioniSLS_Mmin = value
        Me.IsTensioniSLS_Vmax = value
        Me.IsTensioniSLS_Vmin = value
        Me.IsPioliFatica_Mmax = value
        Me.IsPioliFatica_Mmin = value
        Me.IsPioliFatica_Vmax = value
        Me.IsPioliFatica_Vmin = value
        Me.IsCarpenteriaFatica_Mmax = value
        Me.IsCarpenteriaFatica_Mmin = value
        Me.IsCarpenteriaFatica_Vmax = value
        Me.IsCarpenteriaFatica_Vmin = value
        Me.IsArmatureFatica_Mmax = value
        Me.IsArmatureFatica_Mmin = value
        Me.IsArmatureFatica_Vmax = value
        Me.IsArmatureFatica_Vmin = value
        ' Set here in declaration order. Only the saved layout moves this option to field 34.
        Me.IsLongStiff = value
        Me.IsVertStiff_Mmax = value
        Me.IsVertStiff_Mmin = value
        Me.IsVertStiff_Vmax = value
        Me.IsVertStiff_Vmin = value
        Me.IsWebBreathingSLS_Mmax = value
        Me.IsWebBreathingSLS_Mmin = value
        Me.IsWebBreathingSLS_Vmax = value
        ' After this call, IsAnyOptionTrue equals value, because every flag it tests has just been
        ' set.
        Me.IsWebBreathingSLS_Vmin = value
    End Sub


#End Region


    ''' <summary>
    ''' La stringa di salvataggio deve essere unica sempre e non ci deve mai essere la necessità di salvare o leggere un punto dalla stringa.
    ''' </summary>
    Public ReadOnly Property StringaSalvataggio() As String

        Get
            ' Concatenating a Boolean with a String gives "True" or "False", so each field is one
            ' of those two words.
            Dim st As String

            ' Fields 0 to 28 follow declaration order, 29 is IsRowInDGWVisible, 30 to 33 are the
            ' vertical stiffeners, 34 is IsLongStiff, and 35 to 38 are web breathing. A fresh
            ' object therefore saves as 29 "False" fields, one "True", then 9 "False". Moving or
            ' inserting a field here shifts every later index read by SplitStringaDaFileInput.
            st = _IsCarattGenerali & ";" & _IsDominio & ";" & _IsPreclassificazione & ";" & _
                 _IsVerificheSLU_Mmax & ";" & _IsVerificheSLU_Mmin & ";" & _IsVerificheSLU_Vmax & ";" & _IsVerificheSLU_Vmin & ";" & _
                 _IsPioliCalcElastico_Mmax & ";" & _IsPioliCalcElastico_Mmin & ";" & _IsPioliCalcElastico_Vmax & ";" & _IsPioliCalcElastico_Vmin & ";" & _
                 _IsPioliCalcPlast & ";" & _IsPioliRitVarTerm & ";" & _
                 _IsTensioniSLS_Mmax & ";" & _IsTensioniSLS_Mmin & ";" & _IsTensioniSLS_Vmax & ";" & _IsTensioniSLS_Vmin & ";" & _
                 _IsPioliFatica_Mmax & ";" & _IsPioliFatica_Mmin & ";" & _IsPioliFatica_Vmax & ";" & _IsPioliFatica_Vmin & ";" & _
                 _IsCarpenteriaFatica_Mmax & ";" & _IsCarpenteriaFatica_Mmin & ";" & _IsCarpenteriaFatica_Vmax & ";" & _IsCarpenteriaFatica_Vmin & ";" & _
                 _IsArmatureFatica_Mmax & ";" & _IsArmatureFatica_Mmin & ";" & _IsArmatureFatica_Vmax & ";" & _IsArmatureFatica_Vmin & ";" & _
                 _IsRowInDGWVisible & ";" & _
                _IsVertStiff_Mmax & ";" & _IsVertStiff_Mmin & ";" & _IsVertStiff_Vmax & ";" & _IsVertStiff_Vmin & ";" & _IsLongStiff & ";" & _IsWebBreathingSLS_Mmax & ";" & _
                _IsWebBreathingSLS_Mmin & ";" & _IsWebBreathingSLS_Vmax & ";" & _IsWebBreathingSLS_Vmin


            ' There is no trailing semicolon, so splitting this line on ";" gives exactly 39
            ' elements, with UBound 38.
            Return st
        End Get

    End Property

    ''' <summary>
    ''' Applies each field of a line in the StringaSalvataggio layout through its property setter.
    ''' Every field that converts to True adds its weight on top of the current total, and loading
    ''' the same line twice adds those weights twice. Fields that are absent or empty leave their
    ''' option unchanged, so loading is not a reset; anything beyond index 38 is ignored.
    ''' </summary>
    Public Sub SplitStringaDaFileInput(ByVal StringaDaFileInput As String)

        ' Declared without a type, so the array is held as Object. Each vetDati(i) is then
        ' converted to Boolean at run time when it is assigned to a property.
        Dim vetDati
        ' A line with n semicolons splits into n + 1 elements. An empty input yields no non-empty
        ' element, so it changes nothing.
        vetDati = Split(StringaDaFileInput, ";")

        ' The UBound test stops short lines from reading past the end; a line of 10 fields applies
        ' indices 0 to 9 and leaves the rest as they were. The Len test skips empty fields, such
        ' as the one between ";;". Text that cannot be converted to Boolean throws, and the fields
        ' already applied stay applied.
        If UBound(vetDati) >= 0 AndAlso Len(vetDati(0)) > 0 Then IsCarattGenerali = vetDati(0)
        If UBound(vetDati) >= 1 AndAlso Len(vetDati(1)) > 0 Then IsDominio = vetDati(1)
        If UBound(vetDati) >= 2 AndAlso Len(vetDati(2)) > 0 Then IsPreclassificazione = vetDati(2)
        If UBound(vetDati) >= 3 AndAlso Len(vetDati(3)) > 0 Then IsVerificheSLU_Mmax = vetDati(3)
        If UBound(vetDati) >= 4 AndAlso Len(vetDati(4)) > 0 Then IsVerificheSLU_Mmin = vetDati(4)
        If UBound(vetDati) >= 5 AndAlso Len(vetDati(5)) > 0 Then IsVerificheSLU_Vmax = vetDati(5)
        If UBound(vetDati) >= 6 AndAlso Len(vetDati(6)) > 0 Then IsVerificheSLU_Vmin = vetDati(6)
        If UBound(vetDati) >= 7 AndAlso Len(vetDati(7)) > 0 Then IsPioliCalcElastico_Mmax = vetDati(7)
        If UBound(vetDati) >= 8 AndAlso Len(vetDati(8)) > 0 Then IsPioliCalcElastico_Mmin = vetDati(8)
        If UBound(vetDati) >= 9 AndAlso Len(vetDati(9)) > 0 Then IsPioliCalcElastico_Vmax = vetDati(9)
        If UBound(vetDati) >= 10 AndAlso Len(vetDati(10)) > 0 Then IsPioliCalcElastico_Vmin = vetDati(10)
        If UBound(vetDati) >= 11 AndAlso Len(vetDati(11)) > 0 Then IsPioliCalcPlast = vetDati(11)
        If UBound(vetDati) >= 12 AndAlso Len(vetDati(12)) > 0 Then IsPioliRitVarTerm = vetDati(12)
        If UBound(vetDati) >= 13 AndAlso Len(vetDati(13)) > 0 Then IsTensioniSLS_Mmax = vetDati(13)
        If UBound(vetDati) >= 14 AndAlso Len(vetDati(14)) > 0 Then IsTensioniSLS_Mmin = vetDati(14)
        If UBound(vetDati) >= 15 AndAlso Len(vetDati(15)) > 0 Then IsTensioniSLS_Vmax = vetDati(15)
        If UBound(vetDati) >= 16 AndAlso Len(vetDati(16)) > 0 Then IsTensioniSLS_Vmin = vetDati(16)
        If UBound(vetDati) >= 17 AndAlso Len(vetDati(17)) > 0 Then IsPioliFatica_Mmax = vetDati(17)
        If UBound(vetDati) >= 18 AndAlso Len(vetDati(18)) > 0 Then IsPioliFatica_Mmin = vetDati(18)
        If UBound(vetDati) >= 19 AndAlso Len(vetDati(19)) > 0 Then IsPioliFatica_Vmax = vetDati(19)
        If UBound(vetDati) >= 20 AndAlso Len(vetDati(20)) > 0 Then IsPioliFatica_Vmin = vetDati(20)
        If UBound(vetDati) >= 21 AndAlso Len(vetDati(21)) > 0 Then IsCarpenteriaFatica_Mmax = vetDati(21)
        If UBound(vetDati) >= 22 AndAlso Len(vetDati(22)) > 0 Then IsCarpenteriaFatica_Mmin = vetDati(22)
        If UBound(vetDati) >= 23 AndAlso Len(vetDati(23)) > 0 Then IsCarpenteriaFatica_Vmax = vetDati(23)
        If UBound(vetDati) >= 24 AndAlso Len(vetDati(24)) > 0 Then IsCarpenteriaFatica_Vmin = vetDati(24)
        If UBound(vetDati) >= 25 AndAlso Len(vetDati(25)) > 0 Then IsArmatureFatica_Mmax = vetDati(25)
        If UBound(vetDati) >= 26 AndAlso Len(vetDati(26)) > 0 Then IsArmatureFatica_Mmin = vetDati(26)
        If UBound(vetDati) >= 27 AndAlso Len(vetDati(27)) > 0 Then IsArmatureFatica_Vmax = vetDati(27)
        If UBound(vetDati) >= 28 AndAlso Len(vetDati(28)) > 0 Then IsArmatureFatica_Vmin = vetDati(28)
        ' Index 29 is the grid row flag, not an option, so restoring it adds nothing to the total.
        If UBound(vetDati) >= 29 AndAlso Len(vetDati(29)) > 0 Then IsRowInDGWVisible = vetDati(29)
        ' From here the indices follow the saved layout rather than declaration order: vertical
        ' stiffeners at 30 to 33, IsLongStiff at 34.
        If UBound(vetDati) >= 30 AndAlso Len(vetDati(30)) > 0 Then IsVertStiff_Mmax = vetDati(30)
        If UBound(vetDati) >= 31 AndAlso Len(vetDati(31)) > 0 Then IsVertStiff_Mmin = vetDati(31)
        If UBound(vetDati) >= 32 AndAlso Len(vetDati(32)) > 0 Then IsVertStiff_Vmax = vetDati(32)
        If UBound(vetDati) >= 33 AndAlso Len(vetDati(33)) > 0 Then IsVertStiff_Vmin = vetDati(33)
        ' Index 34 matches IsLongStiff's position after the vertical stiffeners in
        ' StringaSalvataggio.
        If UBound(vetDati) >= 34 AndAlso Len(vetDati(34)) > 0 Then IsLongStiff = vetDati(34)
        If UBound(vetDati) >= 35 AndAlso Len(vetDati(35)) > 0 Then IsWebBreathingSLS_Mmax = vetDati(35)
        If UBound(vetDati) >= 36 AndAlso Len(vetDati(36)) > 0 Then IsWebBreathingSLS_Mmin = vetDati(36)
        If UBound(vetDati) >= 37 AndAlso Len(vetDati(37)) > 0 Then IsWebBreathingSLS_Vmax = vetDati(37)
        ' Index 38 is the last field read, matching the 39 fields written. Any line with enough
        ' fields is applied by position alone; nothing checks that it came from
        ' StringaSalvataggio.
        If UBound(vetDati) >= 38 AndAlso Len(vetDati(38)) > 0 Then IsWebBreathingSLS_Vmin = vetDati(38)
    End Sub


    '--------------------------------------------------------------------------------
End Class
