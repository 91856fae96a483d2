' Keeps four on/off print flags for one named connection and turns them into a semicolon-separated
' string and back. StringaSalvataggio writes the flags in the fixed order IsMmax, IsMmin, IsVmax,
' IsVmin, and SplitStringaDaFileInput reads them back by position in that same order. The
' connection name is not part of that string, so it must be set separately through the constructor
' or ConnectionName. Clone gives an independent copy of all five fields.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Permissions
''' <summary>
''' Classe che  tiene i valore degli elemnti da stampare
''' </summary>
''' <remarks></remarks>
Public Class CReportConnectOptions
    Implements ICloneable
    Private _ConnectionName As String
    Private _IsMmax As Boolean
    Private _IsMmin As Boolean
    Private _IsVmax As Boolean
    Private _IsVmin As Boolean

    Property ConnectionName() As String
        Get
            Return _ConnectionName
        End Get
        Set(ByVal value As String)
            _ConnectionName = value
        End Set
    End Property

    Property IsMmax() As Boolean
        Get
            Return _IsMmax
        End Get
        Set(ByVal value As Boolean)
            _IsMmax = value
        End Set
    End Property

    Property IsMmin() As Boolean
        Get
            Return _IsMmin
        End Get
        Set(ByVal value As Boolean)
            _IsMmin = value
        End Set
    End Property

    Property IsVmax() As Boolean
        Get
            Return _IsVmax
        End Get
        Set(ByVal value As Boolean)
            _IsVmax = value
        End Set
    End Property

    Property IsVmin() As Boolean
        Get
            Return _IsVmin
        End Get
        Set(ByVal value As Boolean)
            _IsVmin = value
        End Set
    End Property

    ReadOnly Property StringaSalvataggio() As String
        Get
            ' Booleans concatenate as "True"/"False", so setting only IsMmax gives
            ' "True;False;False;False".
            Return _IsMmax & ";" & _IsMmin & ";" & _IsVmax & ";" & _IsVmin
        End Get
    End Property

    ''' <summary>
    ''' True when at least one flag is set.
    ''' </summary>
    ReadOnly Property IsAnyOptionTrue() As Boolean
        Get
            ' False only when all four flags are False; any single True flag makes the result
            ' True.
            If Not _IsMmax And Not _IsMmin And Not _IsVmax And Not _IsVmin Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Sub SplitStringaDaFileInput(ByVal StringaDaFileInput As String)
        ' Declared as Object, so the indexing and the String-to-Boolean assignments below are
        ' late-bound and converted at run time.
        Dim Stringa As Object
        ' An empty input splits into one empty field, which the Len checks skip, leaving every
        ' flag unchanged.
        Stringa = Split(StringaDaFileInput, ";")
        If UBound(Stringa) >= 0 Then
            ' Missing or empty fields keep the current value: "True;;False" sets IsMmax True and
            ' IsVmax False and leaves IsMmin and IsVmin as they were.
            If Len(Stringa(0)) > 0 Then
                ' The text is converted to Boolean at run time, so "True"/"False" round-trip,
                ' while text that cannot be converted throws InvalidCastException.
                _IsMmax = Stringa(0)
            End If
        End If
        If UBound(Stringa) >= 1 Then
            If Len(Stringa(1)) > 0 Then
                _IsMmin = Stringa(1)
            End If
        End If
        If UBound(Stringa) >= 2 Then
            If Len(Stringa(2)) > 0 Then
                _IsVmax = Stringa(2)
            End If
        End If
        If UBound(Stringa) >= 3 Then
            If Len(Stringa(3)) > 0 Then
                _IsVmin = Stringa(3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the name is set here; all four flags start False.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        _ConnectionName = Name
    End Sub

    Public Sub New()
    End Sub

    ' implement method to support cloning 
    Public Function Clone() As Object Implements ICloneable.Clone
        ' MemberwiseClone copies every field; the name string is shared, but strings are
        ' immutable, so changing the copy does not affect the original.
        Return Me.MemberwiseClone
    End Function


End Class
