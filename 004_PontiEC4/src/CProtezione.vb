' Base licence-check type whose members return neutral defaults (empty text, False, the stored
' expiry date, fixed HASP labels), all Overridable apart from IdHaspKey, so a derived class can
' supply real checks. Callers read PcAbilitato or HASP_CHECK and then MsgPcNonAbilitato or
' ExpireDate. Both branches of this conditional set the constant to True, so the HASP members and
' the protected constructor are compiled in debug and release builds alike.
#If DEBUG Then
#Const USA_PROTEZIONE_AD_HASP = True
#Else
#Const USA_PROTEZIONE_AD_HASP = True
#End If
Friend Class CProtezione

#If USA_PROTEZIONE_AD_HASP = True Then
    Private Hasp As Aladdin.HASP.Hasp
    ''' <summary>
    ''' Protected, so only derived classes can construct an instance.
    ''' </summary>
    Protected Sub New()
    End Sub
#End If
    Public Overridable ReadOnly Property licenceFromVersion() As String
        Get
            Return ""
        End Get
    End Property

    Public Overridable ReadOnly Property PcAbilitato() As Boolean
        Get
            ' Nothing converted to Boolean is False, so the base type reports the PC as not
            ' enabled.
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' get the expire date for the licence
    ''' this is used to show how much time you have left
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property ExpireDate() As Date
        Get
            Return _ExpireDate
        End Get
    End Property
    Public Overridable ReadOnly Property MsgPcNonAbilitato() As String
        Get
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' Public backing field for ExpireDate; it stays Date.MinValue unless a caller assigns it.
    ''' </summary>
    Public _ExpireDate As Date

#If USA_PROTEZIONE_AD_HASP Then

    Dim _IdHaspKey As Integer
    Public Property IdHaspKey() As Integer
        Get
            Return _IdHaspKey
        End Get
        Set(ByVal value As Integer)
            _IdHaspKey = value
        End Set
    End Property
    Public Overridable Function HASP_CHECK() As Boolean
        ' Like PcAbilitato, this yields False in the base type.
        Return Nothing
    End Function
    Public Overridable ReadOnly Property HaspInfoId() As String
        Get
            ' Reports the stored key id as text, for example "0" when IdHaspKey was never set.
            Return _IdHaspKey.ToString
        End Get
    End Property
    Public Overridable ReadOnly Property HaspInfoType() As String
        Get
            Return "HASP HL (0)"
        End Get
    End Property
    Public Overridable ReadOnly Property HaspInfoIp() As String
        Get
            Return "N/A"
        End Get
    End Property
#End If
End Class
