' Adds to FormPrincipale a check that reports the PcAbilitato value of a stored failed Lorvilor
' licence, but only when that record says no valid licence was found.
Imports System.Drawing.Printing
Imports System.Math
Imports PontiEC4.Input_Bridge_Data
Imports PontiEC4.Bridge_Data_Collection
Imports PontiEC4.Materials
Imports PontiEC4.Common_Functions
Imports PontiEC4.PrintOut_Utilities
Imports PontiEC4.userMsgboxs
Imports QuadeTro.WinAGr


Partial Public Class FormPrincipale

    Inherits System.Windows.Forms.Form

    Public Function GetFailedLorvilorLicenceErrors() As Boolean
        ' AndAlso short-circuits, so validLorvilorLicenceFound is never read when the field is
        ' Nothing.
        If FailedLorvilorLicence IsNot Nothing AndAlso Not FailedLorvilorLicence.validLorvilorLicenceFound Then
            Return FailedLorvilorLicence.PcAbilitato
        Else
            ' Covers both no stored failed licence and one whose valid flag is set; in either case
            ' the check reports False.
            Return False
        End If
    End Function
End Class
