' Stand-in for the Sentinel HASP runtime (Aladdin.HASP), the hardware licence key that
' CProtezione and TeldezoNewLicensing log in to. It is a device: here no key is ever present,
' so every Login and session query fails with HaspStatus.HaspNotFound.
Namespace Aladdin.HASP

    Public Enum HaspStatus
        StatusOk = 0
        HaspNotFound = 7
    End Enum

    Public Class HaspFeature
        Public ReadOnly Feature As Integer

        Private Sub New(ByVal feature As Integer)
            Me.Feature = feature
        End Sub

        Public Shared Function FromFeature(ByVal feature As Integer) As HaspFeature
            Return New HaspFeature(feature)
        End Function
    End Class

    Public Class Hasp
        Public Const KeyInfo As String = "<haspformat format=""keyinfo""/>"

        Public Sub New(ByVal feature As HaspFeature)
        End Sub

        Public Function Login(ByVal vendorCode As String) As HaspStatus
            Return HaspStatus.HaspNotFound
        End Function

        Public Function GetSessionInfo(ByVal format As String, ByRef info As String) As HaspStatus
            info = Nothing
            Return HaspStatus.HaspNotFound
        End Function
    End Class

End Namespace
