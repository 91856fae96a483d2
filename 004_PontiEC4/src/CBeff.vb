''' <summary>
''' Computes the effective width of a concrete flange above a web, for one cross-section of a beam
''' whose spans are given as a space-separated list of lengths. The section abscissa X and its kind
''' of position select a reference length L from those spans. Le scales L by a factor that depends
''' on the position, and be1 and be2 limit each side outstand to Le/8. beta1 and beta2 reduce the
''' outstands only at an end support. CalcBeff must be called after the inputs are set, because it
''' stores the result in beff, which is not refreshed on its own.
''' </summary>
Public Class CBeff
    Private SepStr As String = " "
    Public Enum TipoPosizione
        EndSupport = 0
        Riva = 1
        IntSupport = 2
        Corrente = 3
        Sbalzo = 4
    End Enum
    ''' <summary>
    ''' A single token in StringaLuci means a single span, and Le then uses L without any position
    ''' factor.
    ''' </summary>
    Public ReadOnly Property IsTraveSemplice As Boolean
        Get
            Dim vLuci As String()
            vLuci = Split(StringaLuci, SepStr)
            If UBound(vLuci) = 0 Then
                IsTraveSemplice = True
            Else
                IsTraveSemplice = False
            End If
        End Get
    End Property
    Public Property StringaLuci As String
    Public Property Posizione As TipoPosizione
    Public Property X As Double
    ''' <summary>
    ''' Recomputed on every read. X and the span lengths share one unit, and the result is
    ''' multiplied by 1000. If no branch matches X, L stays 0.
    ''' </summary>
    Public ReadOnly Property L As Double
        Get
            If Len(StringaLuci) > 0 Then
                'Determina le luci delle singole campate 
                Dim Luci As Object
                Luci = Split(StringaLuci, SepStr)
                Dim NumLuci As Integer
                NumLuci = UBound(Luci) + 1
                Dim vL(UBound(Luci)) As Double
                Dim LtotBase As Double
                LtotBase = 0
                For i = 0 To UBound(Luci)
                    vL(i) = Luci(i)
                    LtotBase = LtotBase + vL(i)
                Next
                'Determina le ascisse delle sezioni significative in corrispondenza degli appoggi
                Dim Asc(UBound(vL) + 1) As Double
                Asc(0) = 0
                For kk = 0 To UBound(vL)
                    Asc(kk + 1) = Asc(kk) + vL(kk)
                Next kk
                ' The last span containing X wins, so a section exactly on an inner support takes
                ' the span to its right.
                If Posizione = TipoPosizione.Riva Or Posizione = TipoPosizione.Corrente Or Posizione = TipoPosizione.EndSupport Then
                    'Verifica se si tratta di una sezione in campata
                    For kk = 0 To UBound(vL)
                        If X >= Asc(kk) And X <= Asc(kk + 1) Then
                            L = vL(kk) * 1000.0#
                        End If
                    Next kk
                ElseIf Posizione = TipoPosizione.IntSupport Then
                    'in questo caso è su un appoggio intermedio e quindi si verifica nell'intorno dell'appoggio
                    For kk = 0 To UBound(vL) - 1
                        ' The window runs from a quarter of the left span before support kk+1 to a
                        ' quarter of the right span after it. With "30 40 30" and X = 65, the
                        ' support at 70 matches (60 to 77.5) and L is (40+30)*1000 = 70000.
                        If X > Asc(kk + 1) - vL(kk) / 4.0# And
                            X < Asc(kk + 1) + vL(kk + 1) / 4 Then
                            L = (vL(kk) + vL(kk + 1)) * 1000.0#
                        End If
                    Next kk
                ElseIf Posizione = TipoPosizione.Sbalzo Then
                    'Si verifica se è uno sbalzo posto all'inizio della trave
                    If X >= 0 And X < vL(0) + vL(1) / 4.0# Then
                        L = vL(0) * 1000.0#
                    End If
                    'Si verifica se è uno sbalzo posto alla fine della trave
                    If X <= LtotBase And X >= LtotBase - vL(UBound(vL)) -
                                              vL(UBound(vL) - 1) / 4.0# Then
                        L = vL(UBound(vL)) * 1000.0#
                    End If
                End If
            Else
                L = 0
            End If
        End Get
    End Property
    Public Property b0 As Double
    Public Property bsx As Double
    Public Property bdx As Double
    ''' <summary>
    ''' Outstand on the left beyond half of b0. Example: bsx 3000 with b0 400 gives 2800, and b2
    ''' works the same way with bdx.
    ''' </summary>
    Public ReadOnly Property b1 As Double
        Get
            b1 = _bsx - _b0 / 2
        End Get
    End Property
    Public ReadOnly Property b2 As Double
        Get
            b2 = _bdx - _b0 / 2
        End Get
    End Property
    Public ReadOnly Property Le As Double
        Get
            If IsTraveSemplice Then
                Le = L
            Else
                ' The factors are 0.85 at an end support or end span, 0.7 in an inner span, 0.25
                ' over an inner support and 2 for a cantilever. For example, L 70000 over an inner
                ' support gives Le 17500.
                Select Case _Posizione
                    Case Is = TipoPosizione.EndSupport
                        Le = 0.85 * L
                    Case Is = TipoPosizione.Riva
                        Le = 0.85 * L
                    Case Is = TipoPosizione.Corrente
                        Le = 0.7 * L
                    Case Is = TipoPosizione.IntSupport
                        Le = 0.25 * L
                    Case Is = TipoPosizione.Sbalzo
                        Le = 2 * L
                End Select
            End If
        End Get
    End Property
    Public ReadOnly Property be1 As Double
        Get
            ' Takes the smaller of Le/8 and b1. With Le 17500, Le/8 = 2187.5 caps a b1 of 2800.
            If Le / 8 < b1 Then
                be1 = Le / 8
            Else
                be1 = b1
            End If
        End Get
    End Property
    Public ReadOnly Property be2 As Double
        Get
            If Le / 8 < b2 Then
                be2 = Le / 8
            Else
                be2 = b2
            End If
        End Get
    End Property
    Public ReadOnly Property beta1 As Double
        Get
            ' Only at an end support is the outstand reduced, by 0.55 + 0.025*Le/be1 capped at 1.
            ' A non-positive be1 gives 0, so that side adds nothing to beff.
            If be1 > 0 Then
                Select Case _Posizione
                    Case Is = TipoPosizione.EndSupport
                        Dim val As Double
                        val = 0.55 + 0.025 * Le / be1
                        If val > 1 Then
                            beta1 = 1
                        Else
                            beta1 = val
                        End If
                    Case Else
                        beta1 = 1
                End Select
            Else
                beta1 = 0
            End If

        End Get
    End Property
    Public ReadOnly Property beta2 As Double
        Get
            If be2 > 0 Then
                Select Case _Posizione
                    Case Is = TipoPosizione.EndSupport
                        Dim val As Double
                        val = 0.55 + 0.025 * Le / be2
                        If val > 1 Then
                            beta2 = 1
                        Else
                            beta2 = val
                        End If
                    Case Else
                        beta2 = 1
                End Select
            Else
                beta2 = 0
            End If

        End Get
    End Property
    Public Property beff As Double
    Public Sub CalcBeff()
        ' Example at an inner support where both betas are 1: 2187.5 + 400 + 2187.5 = 4775.
        _beff = beta1 * be1 + b0 + beta2 * be2
    End Sub
    Public Sub New(inp_X As Double, inp_Posizione As TipoPosizione, inp_b0 As Double, inp_bsx As Double, inp_bdx As Double, inp_StringaLuci As String)
        ' Writes the backing fields directly. Nothing is derived until the properties are read or
        ' CalcBeff runs.
        _X = inp_X
        _Posizione = inp_Posizione
        _b0 = inp_b0
        _bsx = inp_bsx
        _bdx = inp_bdx
        _StringaLuci = inp_StringaLuci
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sum of all span lengths in their input unit, without the factor of 1000 that L applies.
    ''' Returns 0 for an empty string.
    ''' </summary>
    ReadOnly Property Ltot As Double
        Get
            If Len(StringaLuci) > 0 Then
                'Determina le luci delle singole campate 
                Dim Luci As Object
                Luci = Split(StringaLuci, SepStr)
                Dim LtotBase As Double
                LtotBase = 0
                For i = 0 To UBound(Luci)
                    LtotBase = LtotBase + CDbl(Luci(i))
                Next
                Return LtotBase
            Else
                Return 0.0#
            End If
        End Get
    End Property
End Class
