''' <summary>
''' Holds, for one section, the internal actions N, M, V, T and DeltaM and the stresses derived from
''' them, so that calculation code can fill the object and later code can read it back. Every stress
''' quantity is a nine-slot Double array, indexed 0 to 8, exposed through a parameterised property
''' that reads or writes that slot directly with no range check, so an index outside 0 to 8 raises
''' IndexOutOfRangeException. Values come in parallel families: plain, total, effective, F2 and F3
''' variants, max/min envelope pairs with their Delta ranges and non-cyclic parts, plus McEd moments
''' and tension-stiffening flags. Apart from TauMediaWeb, every member only stores and returns its
''' own field, so any relation between families holds only if the calling code writes them
''' consistently, and TauMediaWeb needs TauTotF3 slots 1 to 3 to be written first.
''' </summary>
Public Class CSollecitazioni
    ''' <summary>
    ''' Starts as Nothing, like _NomeSezione, until a caller assigns it; readers of Descrizione must
    ''' allow for that.
    ''' </summary>
    Private cDescrizione As String
    ''' <summary>
    ''' The current-state actions cN, cM, cV and cT are independent of the envelope pairs
    ''' _N_max/_N_min and the rest, so setting N does not change N_max or N_min, nor the other way
    ''' round.
    ''' </summary>
    Private cN As Double
    Private cM As Double
    Private cV As Double
    Private cT As Double
    ''' <summary>
    ''' Stored exactly as assigned; it is not derived here from cM or from the _M_max/_M_min pair.
    ''' </summary>
    Private _DeltaM As Double

    ''' <summary>
    ''' A VB bound of 8 gives nine slots, 0 through 8, and every array in the class uses that same
    ''' bound, so a single loop from 0 to 8 can walk all families with one index. All slots start at
    ''' 0 until written.
    ''' </summary>
    Private cSigmaTot(8) As Double
    ''' <summary>
    ''' Holds whatever the caller stores; the class never adds the shear and torsion parts itself,
    ''' so the sum must be formed before writing here.
    ''' </summary>
    Private _TauTot(8) As Double
    Private _TauTotEff(8) As Double

    Private cAeff As Double     'Area efficace nell'analisi della fatica per la parete della sezione
    Private czGeff As Double    'Baricentro area efficace nell'analisi della fatica per la parete della sezione
    ''' <summary>
    ''' Kept on its own; it is not recomputed when czGeff, _zANel or _zANelEff change, so a caller
    ''' that alters one of those must rewrite this too.
    ''' </summary>
    Private cDeltazG As Double  'Distanza tra l'asse del parapassante ed il baricentro efficace.
    Private cJyeff As Double    'Momento di inerzia area efficace nell'analisi della fatica per la parete della sezione rispetto all'asse y
    ''' <summary>
    ''' Unlike cAeff, czGeff and cJyeff, which are single values per object, this modulus and
    ''' _SsyEff are stored per index, so each of the nine slots can carry its own value.
    ''' </summary>
    Private cWyeff(8) As Double  'Modulo di resistenza area efficace nell'analisi dell'INVILUPPO della fatica per la parete della sezione rispetto all'asse y
    Private _SsyEff(8) As Double 'Momento statico area efficace nell'analisi dell'INVILUPPO della fatica per la parete della sezione rispetto all'asse y
    Private cSigmaEff(8) As Double
    Private cSigmaEffTot(8) As Double

    ''' <summary>
    ''' The F2 family has only current-state arrays, while the F3 family also has _max/_min
    ''' envelopes and Delta ranges further down; code that needs an F2 envelope has nowhere in this
    ''' class to put it.
    ''' </summary>
    Private cSigmaTotF2(8) As Double   'Sigma totale calcolato nella verifica a fatica delle Saldature Strutturali verticali
    Private cSigmaTotF3(8) As Double   'Sigma totale calcolato nella verifica a fatica dei Dettagli Strutturali verticali
    Private _TauTotF2(8) As Double 'Tau calcolato nella verifica a fatica delle Saldature Strutturali verticali
    Private _TauTotF3(8) As Double 'Tau calcolato nella verifica a fatica dei Dettagli Strutturali verticali
    Private _TauTotEffF2(8) As Double 'Tau Efficace calcolato nella verifica a fatica delle Saldature Strutturali verticali
    Private _TauTotEffF3(8) As Double 'Tau Efficace calcolato nella verifica a fatica dei Dettagli Strutturali verticali
    Private cSigmaEffTotF2(8) As Double 'Sigma Efficace calcolato nella verifica a fatica delle Saldature Strutturali verticali
    Private cSigmaEffTotF3(8) As Double 'Sigma Efficace calcolato nella verifica a fatica dei Dettagli Strutturali verticali

    ''' <summary>
    ''' Nothing until set; no member of the class reads it.
    ''' </summary>
    Private _NomeSezione As String
    ''' <summary>
    ''' The two factors _GammaPsiRit and _GammaPsiTerm are only stored; no member of this class
    ''' multiplies any stress or action by them.
    ''' </summary>
    Private _GammaPsiRit As Double
    Private _GammaPsiTerm As Double
    ''' <summary>
    ''' _zANel and _zANelEff are two separate stored values; neither is derived from the other or
    ''' from the effective-area fields.
    ''' </summary>
    Private _zANel As Double
    Private _zANelEff As Double
    ''' <summary>
    ''' The three scalars _vLEd4, _vLEd1 and _vLEd3 are stored independently of each other and of
    ''' the envelope fields; nothing in the class links them.
    ''' </summary>
    Private _vLEd4 As Double
    Private _vLEd1 As Double
    Private _vLEd3 As Double

    '################################################################################################################################
    '###  VERSIONE EC 4 -5
    '################################################################################################################################
    ' I valori di M, N, Sigma, Tau ... sono quelli che compaiono in TABELLARE
    Private _N_max As Double
    ''' <summary>
    ''' Each _max/_min scalar pair is stored as written; nothing enforces _M_max &gt;= _M_min, so a
    ''' caller that swaps them gets them back swapped.
    ''' </summary>
    Private _M_max As Double
    Private _V_max As Double
    Private _T_max As Double

    Private _N_min As Double
    Private _M_min As Double
    Private _V_min As Double
    Private _T_min As Double
    ''' <summary>
    ''' Plain envelope arrays, kept separate from the total, effective and F3 envelope arrays below;
    ''' writing one family leaves the others untouched.
    ''' </summary>
    Private _Sigma_max(8) As Double
    Private _Tau_max(8) As Double
    Private _Sigma_min(8) As Double
    Private _Tau_min(8) As Double       'Valori TOTALI

    Private _Sigma_maxEff(8) As Double
    Private _Tau_maxEff(8) As Double
    Private _Sigma_minEff(8) As Double
    Private _Tau_minEff(8) As Double    'Solo i valori EFFICACI per la verifica a fatica. 

    ''' <summary>
    ''' The total envelope arrays are filled independently of _Sigma_max and _Tau_max; the class
    ''' does not form totals from the plain values.
    ''' </summary>
    Private _SigmaTot_max(8) As Double
    Private _TauTot_max(8) As Double
    Private _SigmaTot_min(8) As Double
    Private _TauTot_min(8) As Double

    ''' <summary>
    ''' The effective total envelopes mirror the total ones slot for slot but are written
    ''' separately.
    ''' </summary>
    Private _SigmaEffTot_max(8) As Double
    Private _TauEffTot_max(8) As Double
    Private _SigmaEffTot_min(8) As Double
    Private _TauEffTot_min(8) As Double

    ''' <summary>
    ''' The F3 envelope arrays are the only envelope family for F-suffixed values; their Delta
    ''' counterparts are declared just below.
    ''' </summary>
    Private _SigmaTotF3_max(8) As Double
    Private _TauTotF3_max(8) As Double
    Private _SigmaTotF3_min(8) As Double
    Private _TauTotF3_min(8) As Double

    Private _SigmaEffTotF3_max(8) As Double
    Private _TauEffTotF3_max(8) As Double
    Private _SigmaEffTotF3_min(8) As Double
    Private _TauEffTotF3_min(8) As Double

    ''' <summary>
    ''' The Delta arrays are not computed from the _max/_min arrays in this class, so after an
    ''' envelope slot is changed the matching Delta slot keeps its old value until the caller
    ''' rewrites it.
    ''' </summary>
    Private _DeltaSigmaTotF3(8) As Double
    Private _DeltaTauTotF3(8) As Double
    Private _DeltaSigmaEffTotF3(8) As Double
    Private _DeltaTauEffTotF3(8) As Double

    ''' <summary>
    ''' _DeltaTauEff has no matching _DeltaSigmaEff here; effective normal-stress ranges exist only
    ''' in the F3 form, _DeltaSigmaEffTotF3.
    ''' </summary>
    Private _DeltaSigma(8) As Double
    Private _DeltaTau(8) As Double
    Private _DeltaTauEff(8) As Double

    ''' <summary>
    ''' Non-cyclic parts are stored apart from both the envelopes and the Delta arrays; any split of
    ''' a total into cyclic and non-cyclic parts is done by the caller.
    ''' </summary>
    Private _SigmaTotNonCiclici(8) As Double
    Private _TauTotNonCiclici(8) As Double
    Private _SigmaEffTotNonCiclici(8) As Double
    Private _TauEffTotNonCiclici(8) As Double

    '################################################################################################################################

    Private _McEdmin As Double
    ''' <summary>
    ''' _McEdmin and _McEdmax are plain stored moments; no other member reads them.
    ''' </summary>
    Private _McEdmax As Double
    ''' <summary>
    ''' Not recomputed when _McEdmin or _McEdmax change, and no division happens here, so a zero
    ''' _McEdmax cannot raise anything in this class; the caller must keep the ratio in step.
    ''' </summary>
    Private _McEdminMcEdmaxRatio As Double

    ''' <summary>
    ''' All four flags start False, so a section whose flags were never set reads as not
    ''' tension-stiffened.
    ''' </summary>
    Private _IsTensionStiffening_max As Boolean
    Private _IsTensionStiffening_min As Boolean
    Private _IsTensionStiffening_maxEff As Boolean
    Private _IsTensionStiffening_minEff As Boolean

    ''' <summary>
    ''' A plain string accessor; returns Nothing if never assigned.
    ''' </summary>
    Public Property Descrizione() As String
        Get
            Return cDescrizione
        End Get
        Set(ByVal value As String)
            cDescrizione = value
        End Set
    End Property

    ''' <summary>
    ''' Current-state axial action; see N_max and N_min for the envelope values.
    ''' </summary>
    Public Property N() As Double
        Get
            Return cN
        End Get
        Set(ByVal value As Double)
            cN = value
        End Set
    End Property

    Public Property M() As Double
        Get
            Return cM
        End Get
        Set(ByVal value As Double)
            cM = value
        End Set
    End Property

    Public Property V() As Double
        Get
            Return cV
        End Get
        Set(ByVal value As Double)
            cV = value
        End Set
    End Property

    Public Property T() As Double
        Get
            Return cT
        End Get
        Set(ByVal value As Double)
            cT = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored value only; it does not track later writes to M.
    ''' </summary>
    Public Property DeltaM() As Double
        Get
            Return _DeltaM
        End Get
        Set(ByVal value As Double)
            _DeltaM = value
        End Set
    End Property

    ''' <summary>
    ''' Backing array for the default property below, declared with it rather than with the other
    ''' arrays; nine slots, 0 to 8.
    ''' </summary>
    Private _Sigma(8) As Double
    ''' <summary>
    ''' Being the Default property, an instance can be indexed directly: s(2) = 5.0 writes
    ''' _Sigma(2), and s(2) reads it back as 5.0, while s(9) or s(-1) throws
    ''' IndexOutOfRangeException because the index goes to the array unchecked.
    ''' </summary>
    Default Public Property Sigma(ByVal i As Integer) As Double
        Get
            Return _Sigma(i)
        End Get
        Set(ByVal value As Double)
            _Sigma(i) = value
        End Set
    End Property

    Private _Tau(8) As Double
    ''' <summary>
    ''' Same index rule as Sigma: 0 to 8, with no check before the array access.
    ''' </summary>
    Public Property Tau(ByVal i As Integer) As Double
        Get
            Return _Tau(i)
        End Get
        Set(ByVal value As Double)
            _Tau(i) = value
        End Set
    End Property

    Private _TauEff(8) As Double    'Valore Efficace per la tau prodotta da taglio e torsione nella parete della sezione
    ''' <summary>
    ''' Independent of _Tau; writing TauEff(i) leaves Tau(i) unchanged.
    ''' </summary>
    Public Property TauEff(ByVal i As Integer) As Double
        Get
            Return _TauEff(i)
        End Get
        Set(ByVal value As Double)
            _TauEff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes cSigmaTot; no total is formed from Sigma here, so the caller must compute
    ''' it before storing.
    ''' </summary>
    Public Property SigmaTot(ByVal i As Integer) As Double
        Get
            Return cSigmaTot(i)
        End Get
        Set(ByVal value As Double)
            cSigmaTot(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the value given; it does not add Tau(i) to a torsion term, and TauMediaWeb reads
    ''' the F3 variant, not this array.
    ''' </summary>
    Public Property TauTot(ByVal i As Integer) As Double    'Valore tau + Tau(T)
        Get
            Return _TauTot(i)
        End Get
        Set(ByVal value As Double)
            _TauTot(i) = value
        End Set
    End Property

    Public Property TauTotEff(ByVal i As Integer) As Double    'Valore tau + Tau(T) efficace
        Get
            Return _TauTotEff(i)
        End Get
        Set(ByVal value As Double)
            _TauTotEff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' One value for the whole object, not per index like Wyeff and SsyEff.
    ''' </summary>
    Public Property Aeff() As Double
        Get
            Return cAeff
        End Get
        Set(ByVal value As Double)
            cAeff = value
        End Set
    End Property

    Public Property zGeff() As Double
        Get
            Return czGeff
        End Get
        Set(ByVal value As Double)
            czGeff = value
        End Set
    End Property

    Public Property DeltazG() As Double
        Get
            Return cDeltazG
        End Get
        Set(ByVal value As Double)
            cDeltazG = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; not recomputed from Aeff or zGeff.
    ''' </summary>
    Public Property Jyeff() As Double
        Get
            Return cJyeff
        End Get
        Set(ByVal value As Double)
            cJyeff = value
        End Set
    End Property

    ''' <summary>
    ''' Indexed 0 to 8, unlike Jyeff; nothing ties Wyeff(i) to Jyeff, so each slot must be written
    ''' on its own.
    ''' </summary>
    Public Property Wyeff(ByVal i As Integer) As Double
        Get
            Return cWyeff(i)
        End Get
        Set(ByVal value As Double)
            cWyeff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Indexed like Wyeff, with the same unchecked 0 to 8 range.
    ''' </summary>
    Public Property SsyEff(ByVal i As Integer) As Double
        Get
            Return _SsyEff(i)
        End Get
        Set(ByVal value As Double)
            _SsyEff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Stores effective normal stress separately from SigmaEffTot; neither is derived from the
    ''' other.
    ''' </summary>
    Public Property SigmaEff(ByVal i As Integer) As Double
        Get
            Return cSigmaEff(i)
        End Get
        Set(ByVal value As Double)
            cSigmaEff(i) = value
        End Set
    End Property

    Public Property SigmaEffTot(ByVal i As Integer) As Double
        Get
            Return cSigmaEffTot(i)
        End Get
        Set(ByVal value As Double)
            cSigmaEffTot(i) = value
        End Set
    End Property

    ''' <summary>
    ''' F2 values have only this current-state form; there are no F2 envelope or Delta properties.
    ''' </summary>
    Public Property SigmaTotF2(ByVal i As Integer) As Double
        Get
            Return cSigmaTotF2(i)
        End Get
        Set(ByVal value As Double)
            cSigmaTotF2(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Current-state F3 value, separate from SigmaTotF3_max and SigmaTotF3_min, which are written
    ''' independently.
    ''' </summary>
    Public Property SigmaTotF3(ByVal i As Integer) As Double
        Get
            Return cSigmaTotF3(i)
        End Get
        Set(ByVal value As Double)
            cSigmaTotF3(i) = value
        End Set
    End Property

    Public Property TauTotF2(ByVal i As Integer) As Double
        Get
            Return _TauTotF2(i)
        End Get
        Set(ByVal value As Double)
            _TauTotF2(i) = value
        End Set
    End Property

    ''' <summary>
    ''' TauMediaWeb averages slots 1 to 3 of this array, so those slots must be filled before that
    ''' property is read.
    ''' </summary>
    Public Property TauTotF3(ByVal i As Integer) As Double
        Get
            Return _TauTotF3(i)
        End Get
        Set(ByVal value As Double)
            _TauTotF3(i) = value
        End Set
    End Property

    Public Property TauTotEffF2(ByVal i As Integer) As Double
        Get
            Return _TauTotEffF2(i)
        End Get
        Set(ByVal value As Double)
            _TauTotEffF2(i) = value
        End Set
    End Property

    Public Property TauTotEffF3(ByVal i As Integer) As Double
        Get
            Return _TauTotEffF3(i)
        End Get
        Set(ByVal value As Double)
            _TauTotEffF3(i) = value
        End Set
    End Property

    Public Property SigmaEffTotF2(ByVal i As Integer) As Double
        Get
            Return cSigmaEffTotF2(i)
        End Get
        Set(ByVal value As Double)
            cSigmaEffTotF2(i) = value
        End Set
    End Property

    Public Property SigmaEffTotF3(ByVal i As Integer) As Double
        Get
            Return cSigmaEffTotF3(i)
        End Get
        Set(ByVal value As Double)
            cSigmaEffTotF3(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until assigned.
    ''' </summary>
    Public Property NomeSezione() As String
        Get
            Return _NomeSezione
        End Get
        Set(ByVal value As String)
            _NomeSezione = value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the factor; no stress in this class is scaled by it.
    ''' </summary>
    Public Property GammaPsiRit() As Double
        Get
            Return _GammaPsiRit
        End Get
        Set(ByVal value As Double)
            _GammaPsiRit = value
        End Set
    End Property

    Public Property GammaPsiTerm() As Double
        Get
            Return _GammaPsiTerm
        End Get
        Set(ByVal value As Double)
            _GammaPsiTerm = value
        End Set
    End Property

    ''' <summary>
    ''' Pairs with zANelEff; both are set and read independently.
    ''' </summary>
    Public Property zANel() As Double
        Get
            Return _zANel
        End Get
        Set(ByVal value As Double)
            _zANel = value
        End Set
    End Property

    Public Property zANelEff() As Double
        Get
            Return _zANelEff
        End Get
        Set(ByVal value As Double)
            _zANelEff = value
        End Set
    End Property

    ''' <summary>
    ''' One of three independent scalars with vLEd1 and vLEd3; none is derived from another.
    ''' </summary>
    Public Property vLEd4() As Double
        Get
            Return _vLEd4
        End Get
        Set(ByVal value As Double)
            _vLEd4 = value
        End Set
    End Property

    Public Property vLEd1() As Double
        Get
            Return _vLEd1
        End Get
        Set(ByVal value As Double)
            _vLEd1 = value
        End Set
    End Property

    Public Property vLEd3() As Double
        Get
            Return _vLEd3
        End Get
        Set(ByVal value As Double)
            _vLEd3 = value
        End Set
    End Property

    '################################################################################################################################
    '###  VERSIONE EC 4 - 5
    '################################################################################################################################
    ' Versione senza vLEd4 (stessi valori calcolati alla massima sollecitazione mobile), 
    ' vLEd1 (valori calcolati solo al variare di VL1) 
    '   vLEd3 (valori calcolati solo al variare di VL3) 

    Public Property N_max() As Double
        Get
            Return _N_max
        End Get
        Set(ByVal value As Double)
            _N_max = value
        End Set
    End Property

    ''' <summary>
    ''' Envelope scalars such as M_max are stored as written; their ordering against M_min is not
    ''' checked.
    ''' </summary>
    Public Property M_max() As Double
        Get
            Return _M_max
        End Get
        Set(ByVal value As Double)
            _M_max = value
        End Set
    End Property

    Public Property V_max() As Double
        Get
            Return _V_max
        End Get
        Set(ByVal value As Double)
            _V_max = value
        End Set
    End Property

    Public Property T_max() As Double
        Get
            Return _T_max
        End Get
        Set(ByVal value As Double)
            _T_max = value
        End Set
    End Property

    Public Property N_min() As Double
        Get
            Return _N_min
        End Get
        Set(ByVal value As Double)
            _N_min = value
        End Set
    End Property

    Public Property M_min() As Double
        Get
            Return _M_min
        End Get
        Set(ByVal value As Double)
            _M_min = value
        End Set
    End Property

    Public Property V_min() As Double
        Get
            Return _V_min
        End Get
        Set(ByVal value As Double)
            _V_min = value
        End Set
    End Property

    Public Property T_min() As Double
        Get
            Return _T_min
        End Get
        Set(ByVal value As Double)
            _T_min = value
        End Set
    End Property

    ''' <summary>
    ''' Envelope array, same unchecked 0 to 8 index as the rest.
    ''' </summary>
    Public Property Sigma_max(ByVal i As Integer) As Double
        Get
            Return _Sigma_max(i)
        End Get
        Set(ByVal value As Double)
            _Sigma_max(i) = value
        End Set
    End Property

    Public Property Tau_max(ByVal i As Integer) As Double
        Get
            Return _Tau_max(i)
        End Get
        Set(ByVal value As Double)
            _Tau_max(i) = value
        End Set
    End Property

    Public Property Sigma_min(ByVal i As Integer) As Double
        Get
            Return _Sigma_min(i)
        End Get
        Set(ByVal value As Double)
            _Sigma_min(i) = value
        End Set
    End Property

    Public Property Tau_min(ByVal i As Integer) As Double
        Get
            Return _Tau_min(i)
        End Get
        Set(ByVal value As Double)
            _Tau_min(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Effective envelope values, kept apart from Sigma_max, so writing one does not change the
    ''' other.
    ''' </summary>
    Public Property Sigma_maxEff(ByVal i As Integer) As Double
        Get
            Return _Sigma_maxEff(i)
        End Get
        Set(ByVal value As Double)
            _Sigma_maxEff(i) = value
        End Set
    End Property

    Public Property Tau_maxEff(ByVal i As Integer) As Double
        Get
            Return _Tau_maxEff(i)
        End Get
        Set(ByVal value As Double)
            _Tau_maxEff(i) = value
        End Set
    End Property

    Public Property Sigma_minEff(ByVal i As Integer) As Double
        Get
            Return _Sigma_minEff(i)
        End Get
        Set(ByVal value As Double)
            _Sigma_minEff(i) = value
        End Set
    End Property

    Public Property Tau_minEff(ByVal i As Integer) As Double
        Get
            Return _Tau_minEff(i)
        End Get
        Set(ByVal value As Double)
            _Tau_minEff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Total envelope values; no total is formed here from Sigma_max.
    ''' </summary>
    Public Property SigmaTot_max(ByVal i As Integer) As Double
        Get
            Return _SigmaTot_max(i)
        End Get
        Set(ByVal value As Double)
            _SigmaTot_max(i) = value
        End Set
    End Property

    Public Property TauTot_max(ByVal i As Integer) As Double
        Get
            Return _TauTot_max(i)
        End Get
        Set(ByVal value As Double)
            _TauTot_max(i) = value
        End Set
    End Property

    Public Property SigmaTot_min(ByVal i As Integer) As Double
        Get
            Return _SigmaTot_min(i)
        End Get
        Set(ByVal value As Double)
            _SigmaTot_min(i) = value
        End Set
    End Property

    Public Property TauTot_min(ByVal i As Integer) As Double
        Get
            Return _TauTot_min(i)
        End Get
        Set(ByVal value As Double)
            _TauTot_min(i) = value
        End Set
    End Property

    Public Property SigmaEffTot_max(ByVal i As Integer) As Double
        Get
            Return _SigmaEffTot_max(i)
        End Get
        Set(ByVal value As Double)
            _SigmaEffTot_max(i) = value
        End Set
    End Property

    Public Property TauEffTot_max(ByVal i As Integer) As Double
        Get
            Return _TauEffTot_max(i)
        End Get
        Set(ByVal value As Double)
            _TauEffTot_max(i) = value
        End Set
    End Property

    Public Property SigmaEffTot_min(ByVal i As Integer) As Double
        Get
            Return _SigmaEffTot_min(i)
        End Get
        Set(ByVal value As Double)
            _SigmaEffTot_min(i) = value
        End Set
    End Property

    Public Property TauEffTot_min(ByVal i As Integer) As Double
        Get
            Return _TauEffTot_min(i)
        End Get
        Set(ByVal value As Double)
            _TauEffTot_min(i) = value
        End Set
    End Property

    ''' <summary>
    ''' F3 envelope; the matching range DeltaSigmaTotF3 is stored separately and is not recalculated
    ''' when this changes.
    ''' </summary>
    Public Property SigmaTotF3_max(ByVal i As Integer) As Double
        Get
            Return _SigmaTotF3_max(i)
        End Get
        Set(ByVal value As Double)
            _SigmaTotF3_max(i) = value
        End Set
    End Property

    Public Property TauTotF3_max(ByVal i As Integer) As Double
        Get
            Return _TauTotF3_max(i)
        End Get
        Set(ByVal value As Double)
            _TauTotF3_max(i) = value
        End Set
    End Property

    Public Property SigmaTotF3_min(ByVal i As Integer) As Double
        Get
            Return _SigmaTotF3_min(i)
        End Get
        Set(ByVal value As Double)
            _SigmaTotF3_min(i) = value
        End Set
    End Property

    Public Property TauTotF3_min(ByVal i As Integer) As Double
        Get
            Return _TauTotF3_min(i)
        End Get
        Set(ByVal value As Double)
            _TauTotF3_min(i) = value
        End Set
    End Property

    Public Property SigmaEffTotF3_max(ByVal i As Integer) As Double
        Get
            Return _SigmaEffTotF3_max(i)
        End Get
        Set(ByVal value As Double)
            _SigmaEffTotF3_max(i) = value
        End Set
    End Property

    Public Property TauEffTotF3_max(ByVal i As Integer) As Double
        Get
            Return _TauEffTotF3_max(i)
        End Get
        Set(ByVal value As Double)
            _TauEffTotF3_max(i) = value
        End Set
    End Property

    Public Property SigmaEffTotF3_min(ByVal i As Integer) As Double
        Get
            Return _SigmaEffTotF3_min(i)
        End Get
        Set(ByVal value As Double)
            _SigmaEffTotF3_min(i) = value
        End Set
    End Property

    Public Property TauEffTotF3_min(ByVal i As Integer) As Double
        Get
            Return _TauEffTotF3_min(i)
        End Get
        Set(ByVal value As Double)
            _TauEffTotF3_min(i) = value
        End Set
    End Property

    '''' Ampiezze di tensione

    Public Property DeltaSigmaTotF3(ByVal i As Integer) As Double
        Get
            Return _DeltaSigmaTotF3(i)
        End Get
        Set(ByVal value As Double)
            _DeltaSigmaTotF3(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored range only; it does not subtract TauTotF3_min from TauTotF3_max.
    ''' </summary>
    Public Property DeltaTauTotF3(ByVal i As Integer) As Double
        Get
            Return _DeltaTauTotF3(i)
        End Get
        Set(ByVal value As Double)
            _DeltaTauTotF3(i) = value
        End Set
    End Property

    Public Property DeltaSigmaEffTotF3(ByVal i As Integer) As Double
        Get
            Return _DeltaSigmaEffTotF3(i)
        End Get
        Set(ByVal value As Double)
            _DeltaSigmaEffTotF3(i) = value
        End Set
    End Property

    Public Property DeltaTauEffTotF3(ByVal i As Integer) As Double
        Get
            Return _DeltaTauEffTotF3(i)
        End Get
        Set(ByVal value As Double)
            _DeltaTauEffTotF3(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Stored range, not computed from Sigma_max and Sigma_min; a caller that updates those must
    ''' rewrite this slot too.
    ''' </summary>
    Public Property DeltaSigma(ByVal i As Integer) As Double
        Get
            Return _DeltaSigma(i)
        End Get
        Set(ByVal value As Double)
            _DeltaSigma(i) = value
        End Set
    End Property

    Public Property DeltaTau(ByVal i As Integer) As Double
        Get
            Return _DeltaTau(i)
        End Get
        Set(ByVal value As Double)
            _DeltaTau(i) = value
        End Set
    End Property

    ''' <summary>
    ''' There is no DeltaSigmaEff counterpart; the effective normal-stress range exists only as
    ''' DeltaSigmaEffTotF3.
    ''' </summary>
    Public Property DeltaTauEff(ByVal i As Integer) As Double
        Get
            Return _DeltaTauEff(i)
        End Get
        Set(ByVal value As Double)
            _DeltaTauEff(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Non-cyclic total, stored independently of the envelope and Delta arrays.
    ''' </summary>
    Public Property SigmaTotNonCiclici(ByVal i As Integer) As Double
        Get
            Return _SigmaTotNonCiclici(i)
        End Get
        Set(ByVal value As Double)
            _SigmaTotNonCiclici(i) = value
        End Set
    End Property

    Public Property TauTotNonCiclici(ByVal i As Integer) As Double
        Get
            Return _TauTotNonCiclici(i)
        End Get
        Set(ByVal value As Double)
            _TauTotNonCiclici(i) = value
        End Set
    End Property

    Public Property SigmaEffTotNonCiclici(ByVal i As Integer) As Double
        Get
            Return _SigmaEffTotNonCiclici(i)
        End Get
        Set(ByVal value As Double)
            _SigmaEffTotNonCiclici(i) = value
        End Set
    End Property

    Public Property TauEffTotNonCiclici(ByVal i As Integer) As Double
        Get
            Return _TauEffTotNonCiclici(i)
        End Get
        Set(ByVal value As Double)
            _TauEffTotNonCiclici(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Plain stored moment; reading it has no effect on McEdminMcEdmaxRatio.
    ''' </summary>
    Public Property McEdmin() As Double
        Get
            Return _McEdmin
        End Get
        Set(ByVal value As Double)
            _McEdmin = value
        End Set
    End Property
    Public Property McEdmax() As Double
        Get
            Return _McEdmax
        End Get
        Set(ByVal value As Double)
            _McEdmax = value
        End Set
    End Property
    ''' <summary>
    ''' Returns whatever ratio was last stored, even if McEdmin or McEdmax were changed afterwards.
    ''' </summary>
    Public Property McEdminMcEdmaxRatio() As Double
        Get
            Return _McEdminMcEdmaxRatio
        End Get
        Set(ByVal value As Double)
            _McEdminMcEdmaxRatio = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False until a caller sets it; the four flags are independent of each other.
    ''' </summary>
    Public Property IsTensionStiffening_max() As Boolean
        Get
            Return _IsTensionStiffening_max
        End Get
        Set(ByVal value As Boolean)
            _IsTensionStiffening_max = value
        End Set
    End Property
    Public Property IsTensionStiffening_min() As Boolean
        Get
            Return _IsTensionStiffening_min
        End Get
        Set(ByVal value As Boolean)
            _IsTensionStiffening_min = value
        End Set
    End Property
    Public Property IsTensionStiffening_maxEff() As Boolean
        Get
            Return _IsTensionStiffening_maxEff
        End Get
        Set(ByVal value As Boolean)
            _IsTensionStiffening_maxEff = value
        End Set
    End Property
    Public Property IsTensionStiffening_minEff() As Boolean
        Get
            Return _IsTensionStiffening_minEff
        End Get
        Set(ByVal value As Boolean)
            _IsTensionStiffening_minEff = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without an As clause, so its type is Object and callers receive the Double result
    ''' as Object; it is the only member that computes a value rather than returning a field.
    ''' </summary>
    Public ReadOnly Property TauMediaWeb()
        Get
            ' Averages the absolute values of TauTotF3 slots 1, 2 and 3 only, so slots 0 and 4 to
            ' 8 never count and signs are discarded: with values 10, -20 and 30 the result is (10
            ' + 20 + 30) / 3 = 20, and unwritten slots count as 0.
            Return (Math.Abs(Me.TauTotF3(1)) + Math.Abs(Me.TauTotF3(2)) + Math.Abs(Me.TauTotF3(3))) / 3
        End Get
    End Property

End Class
