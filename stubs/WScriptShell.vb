' Stand-in for WScript.Shell (Windows Script Host), reached through CreateObject: registry values kept
' in memory for the process, and Run starting a program.
Imports System.Runtime.InteropServices

Namespace WScript

    <ProgId("WScript.Shell")>
    Public Class Shell
        Private Shared registry As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Function RegRead(ByVal name As String) As Object
            If Not registry.ContainsKey(name) Then Throw New ArgumentException("Unable to open registry key for reading: " & name)
            Return registry(name)
        End Function

        Public Sub RegWrite(ByVal name As String, ByVal value As Object, Optional ByVal type As String = "REG_SZ")
            registry(name) = If(type = "REG_DWORD", CObj(CInt(value)), value)
        End Sub

        Public Sub RegDelete(ByVal name As String)
            If Not registry.Remove(name) Then Throw New ArgumentException("Unable to remove registry key: " & name)
        End Sub

        Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
            ' Gives the process ID when not waiting and zero after waiting, where WScript.Shell's
            ' Run gives zero and the exit code.
            Return Interaction.Shell(command, CType(windowStyle, AppWinStyle), waitOnReturn)
        End Function
    End Class

End Namespace
