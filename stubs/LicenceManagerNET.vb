' Stand-in for the licence manager (LicenceManagerNET.LorvilorLicenceManager) that
' LorvilorLicensing asks for its key file and licence. It is a licence server: here it always
' refuses. As in the callers, a True return means failure.
Namespace LicenceManagerNET

    Public Enum productsNET
        FEA
    End Enum

    Public Class LorvilorLicenceManager

        Public Shared Function GetLicenceLocations(ByRef keyFilePath As String, ByRef lservrcPath As String, ByRef licenceFromMajor As UInteger, ByRef licenceFromMinor As UInteger) As Boolean
            Return True
        End Function

        Public Shared Function InitLicenceManager(ByVal keyFilePath As String, ByVal a As String, ByVal lservrcPath As String, ByVal b As String, ByVal product As productsNET) As Boolean
            Return True
        End Function

        Public Shared Function GetLicence() As Boolean
            Return True
        End Function

        Public Shared Function GetExpireDate(ByRef expireDate As Date) As Boolean
            Return True
        End Function

    End Class

End Namespace
